' Stands in for a gadget that failed to load, showing one stored error message in its settings
' dialog and, under a localized title, in its text box.
Namespace Gadget
Public Class ErrorGadget
    Inherits velvatix.UI.Gadget.UIGadget

    Public _errorMessage As String

    Public Overrides Sub OpenSettingsDialog()
        ConfirmDialog.Confirm(_errorMessage)
    End Sub
    ''' <summary>
    ''' Ignores both parameters, so new settings never change what is shown.
    ''' </summary>
    Public Overrides Sub RefreshUI(Optional ByVal NewSettings As System.Xml.Linq.XElement = Nothing, Optional GetLatestParameters As Boolean = True)
        Me._title = velvatix.Helper.SatResourceProxy.ResStr("Error Loading Gadget")
        Me.TextBox2.Text = _errorMessage
    End Sub

End Class
End Namespace
