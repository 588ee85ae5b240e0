' Sets up a modal dialog for runtime use by giving it a question icon, localizing its controls and
' focusing the input text box; OK and Cancel each set their DialogResult and close it.
Option Explicit On
Option Strict On
Option Infer Off
Imports velvatix.Helper

Namespace PS
Public Class TranslationDialog
    Friend _lb As Gizmox.WebGUI.Forms.Label = Nothing

    Private Sub GetUserInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Returns early in the designer, so only runtime instances load the icon and localize.
        If Me.DesignMode Then
            Exit Sub
        End If

        Me.Icon = velvatixRes.ResIco("icoQuestion", False)

        Localization.Localize(Me)

        OrgTextBox.Select()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Set before Close so the caller sees OK as the result.
        DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
End Namespace
