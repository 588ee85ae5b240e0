' A small command picker form: every way of leaving it through its own controls stores a command
' string in the public _cmd field and then closes the form. The code that opened it reads _cmd
' after the form has closed. The result is the typed text on Enter, a fixed word from one of the
' three buttons, or an empty string on Escape.
Imports Gizmox.WebGUI.Forms

Public Class CommandBox
    Inherits Gizmox.WebGUI.Forms.Form
    ''' <summary>
    ''' Starts empty, so a form closed without any of these handlers reports no command.
    ''' </summary>
    Public _cmd As String = ""
    Private Sub SearchTextBox1_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        ' Trimmed, so typing "  Refresh " gives "Refresh"; whitespace-only input gives an empty
        ' string.
        _cmd = SearchTextBox1.Text.Trim()
        Me.Close()
    End Sub


    Private Sub CommandBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = velvatixRes.ResImg("miniCmd.png", True, Nothing)
        With btnRefresh
            .Image = velvatixRes.ResImg("Refresh.png", True, Nothing)
            .ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        End With
        With btnCP
            .Image = velvatixRes.ResImg("imgPassword.png", True, Nothing)
            .ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        End With
        With btnLogOut
            .Image = velvatixRes.ResImg("LogOut.png", True, Nothing)
            .ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        _cmd = "Refresh"
        Me.Close()
    End Sub

    Private Sub btnCP_Click(sender As Object, e As EventArgs) Handles btnCP.Click
        _cmd = "CP"
        Me.Close()
    End Sub

    Private Sub btnLogOut_Click(sender As Object, e As EventArgs) Handles btnLogOut.Click
        _cmd = "Exit"
        Me.Close()
    End Sub

    Private Sub SearchTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SearchTextBox1.KeyPress
        ' Character 27 is Escape; it cancels by resetting _cmd to empty before closing.
        If e.KeyChar = ChrW(27) Then
            _cmd = ""
            Me.Close()
        End If
    End Sub
End Class
