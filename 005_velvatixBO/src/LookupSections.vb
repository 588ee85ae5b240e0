''' <summary>
''' Names of the groups of lookup lists that a screen is opened on. A module's members are reached
''' through the namespace: velvatix.BO.SECTION is the group UIPartFactory hands to UNIUI with the
''' unit code (UNI) and reject code (REJ) lists.
''' </summary>
Public Module LookupSections
    Public Const SECTION As String = "SECTION"
End Module
