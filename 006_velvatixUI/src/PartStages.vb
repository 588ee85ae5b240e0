Public Enum PartStages
    ' Start KeyEntry
    KeyEntry = 1
    ' Amend as part of KeyEntry
    Amend = 2
    ''' <summary>
    ''' Ready is 0, so an unset PartStages value reads as Ready.
    ''' </summary>
    Ready = 0
    ' The stages the screens of 007 mark.
    PartView = 3
    ViewStage = 4
    Normal = 5
    View = 6
    UIAmended = 7
    Running = 8
    StartEdit = 9
    Dirty = 10
    Amending = 11
    TabShown = 12
    Selecting = 13
    Reset = 14
    PartContent = 15
    None = 16
    [New] = 17
    Final = 18
    Filter = 19
    EditStage = 20
    Edit = 21
    DtlDataBindingCompleted = 22
    Draft = 23
    DataLoaded = 24
    DataEntry = 25
    Data_Entry = 26
    ContentLayoutChanging = 27
    BindedData = 28
    BO_EDITABLE = 29
    AmendStage = 30
    NEW_BO_DEFINE_KEY = 31
End Enum
