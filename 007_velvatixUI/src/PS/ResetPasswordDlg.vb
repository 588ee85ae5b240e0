Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace PS
''' <summary>
''' Asks an administrator for a user's new password, twice. It closes with OK only when both
''' match; the caller (ODUI) then resets the user's password to it.
''' </summary>
Public Class ResetPasswordDlg

    Private Sub ResetPasswordDlg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.CancelButton = btnCancel
        Me.AcceptButton = btnOK
        Localization.Localize(Me)
        txtNewPass.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If txtNewPass.Text <> txtNewPass2.Text Then
            ErrorProvider1.SetError(txtNewPass2, SatResourceProxy.ResStr("CPUIRetypeNotMatch"))
            DialogResult = DialogResult.None
            Return
        End If
        ErrorProvider1.SetError(txtNewPass2, "")
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
End Namespace
