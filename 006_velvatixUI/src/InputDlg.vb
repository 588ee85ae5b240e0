'To call this modal form to enter a text : 
'Dim pDlg As New InputDlg
'pDlg.ShowDialog(Me)

Public Class InputDlg
    Public _original As Gizmox.WebGUI.Forms.Label = Nothing
    Public _attachedData As Object = Nothing
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Set before Close so the caller's ShowDialog returns OK.
        DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
