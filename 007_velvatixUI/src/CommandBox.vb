' Shows a small command picker and records the user's choice in _cmd before the form closes.
' Pressing Enter in the search box stores its trimmed text, and each button stores a fixed keyword
' ("Refresh", "CP" or "Exit"). Pressing Escape stores an empty string. Every handler sets _cmd
' first and then calls Close, so whoever reads _cmd after the form closes sees the final choice.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Partial Public Class CommandBox
    ''' <summary>
    ''' Starts empty, so a form closed without any handler running reads the same as Escape.
    ''' </summary>
    Public _cmd As String = String.Empty

    Private Sub SearchTextBox1_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        _cmd = Me.SearchTextBox1.Text.Trim
        Me.Close()
    End Sub

    Private Sub CommandBox_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = velvatixRes.ResImg("miniCmd.png", True, Nothing)
        Me.btnRefresh.Image = velvatixRes.ResImg("Refresh.png", True, Nothing)
        Me.btnRefresh.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextAlign = Drawing.ContentAlignment.MiddleCenter

        Me.btnCP.Image = velvatixRes.ResImg("imgPassword.png", True, Nothing)
        Me.btnCP.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        Me.btnCP.TextAlign = Drawing.ContentAlignment.MiddleCenter

        Me.btnLogOut.Image = velvatixRes.ResImg("LogOut.png", True, Nothing)
        Me.btnLogOut.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        Me.btnLogOut.TextAlign = Drawing.ContentAlignment.MiddleCenter

        Localization.Localize(Me)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As System.EventArgs) Handles btnRefresh.Click
        _cmd = "Refresh"
        Me.Close()
    End Sub

    Private Sub btnCP_Click(sender As Object, e As System.EventArgs) Handles btnCP.Click
        _cmd = "CP"
        Me.Close()
    End Sub

    Private Sub btnLogOut_Click(sender As Object, e As System.EventArgs) Handles btnLogOut.Click
        _cmd = "Exit"
        Me.Close()
    End Sub

    Private Sub SearchTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SearchTextBox1.KeyPress
        ' Chr(27) is the Escape character; it cancels by resetting _cmd, and any other key falls
        ' through unhandled.
        If e.KeyChar = Chr(27) Then
            _cmd = String.Empty
            Me.Close()
        End If
    End Sub
End Class 'CommandBox
