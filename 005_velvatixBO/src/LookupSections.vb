''' <summary>
''' Names of the groups of lookup lists that a screen is opened on. A module's members are reached
''' through the namespace, so velvatix.BO.SECTION names the group of the lookup lists kept per
''' section (unit codes, reject codes) that UIPartFactory hands to UNIUI.
''' </summary>
Public Module LookupSections
    Public Const SECTION As String = "SECTION"
End Module
