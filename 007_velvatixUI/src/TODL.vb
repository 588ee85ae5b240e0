' Modal dialog that collects a from-code and a to-code. The caller reads _codeFrom and _codeTo
' after DialogResult is OK. The Escape key and CloseButton both close the dialog with Cancel.
Imports velvatix.Helper
Imports velvatix.Data.Configuration
Imports Gizmox.WebGUI.Forms

Partial Public Class TODL

    Public Sub New(ByVal prompt As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = prompt
        Me.CancelButton = CloseButton
        Me.Icon = velvatixRes.ResIco("TransferOut", False)
    End Sub

    Public _filename As String = String.Empty
    Public _codeFrom As String = String.Empty
    Public _codeTo As String = String.Empty

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        ' Both values are trimmed and are not validated, so either one may be empty.
        _codeFrom = FromTextBox.Text.Trim
        _codeTo = ToTextBox.Text.Trim

        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Close_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TransferOut_KeyDown(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
