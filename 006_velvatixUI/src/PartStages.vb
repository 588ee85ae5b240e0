Public Enum PartStages
    ' Start KeyEntry
    KeyEntry = 1
    ' Amend as part of KeyEntry
    Amend = 2
    ''' <summary>
    ''' Ready is 0, so an unset PartStages value reads as Ready.
    ''' </summary>
    Ready = 0
End Enum
