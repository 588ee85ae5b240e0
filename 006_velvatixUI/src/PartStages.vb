Public Enum PartStages
    ' Start KeyEntry
    KeyEntry = 1
    ' Amend as part of KeyEntry
    Amend = 2
    ''' <summary>
    ''' Ready is 0, so an unset PartStages value reads as Ready.
    ''' </summary>
    Ready = 0
    ' The names the screens of 007 give these stages. Each UIReset override names the stage the
    ' base UIReset calls Ready: the screen showing its record.
    PartView = Ready
    ViewStage = Ready
    Normal = Ready
    View = Ready
    Reset = Ready
    Selecting = Ready
    None = Ready
    ' The record being entered or amended, by the screen's own commands (Create, Amend, a split)
    ' or by a user-defined Amend command (cmdUIPart's UIAmended, followed by UIAmend).
    StartEdit = Amend
    UIAmended = Amend
    Amending = Amend
    AmendStage = Amend
    Edit = Amend
    EditStage = Amend
    Running = Amend
    Dirty = Amend
    Draft = Amend
    DataEntry = Amend
    Data_Entry = Amend
    DataLoaded = Amend
    BindedData = Amend
    TabShown = Amend
    PartContent = Amend
    Filter = Amend
    BO_EDITABLE = Amend
    DtlDataBindingCompleted = Amend
    ' The keys of a new record being entered.
    NEW_BO_DEFINE_KEY = KeyEntry
    ' Stages that no screen sets.
    [New] = 17
    Final = 18
    ContentLayoutChanging = 27
End Enum
