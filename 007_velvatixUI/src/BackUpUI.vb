' Backs up the database and lets the user download backup archives from the server. The Run
' command collects the database id and the checked backup sections into "KEY=VALUE" arguments,
' passes them to the launcher and reports the returned text. The Download button lists the .zip
' files in the server backup folder through a value selector named "Download". DialogClosed then
' picks up that selector's choice and starts the file transfer. Both paths resolve the folder
' through GetBackupFolder, so the listed names and the downloaded path refer to the same
' directory.
Imports Microsoft.VisualBasic.FileIO
Imports velvatix.Helper
Public Class BackUpUI
    Inherits UIPart

    Public Overrides Function GetIdValue() As Object
        Return "BackupUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Backup")
        End Get
    End Property


    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SaveQD", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Hides the record navigation and query buttons, which have no use on this screen, and moves
    ''' focus to the database id box.
    ''' </summary>
    Private Sub Backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbIdTextBox.Focus()
        With _specButtons
            .btnQuery.Visible = False
            .btnNext.Visible = False
            .btnPrevious.Visible = False
            .btnFirst.Visible = False
            .btnLast.Visible = False
        End With
        ' CheckStateChanged fires only when the box changes, so the detail panel's initial enabled
        ' state must be set here.
        DetailPanel.Enabled = Not chkEverything.Checked
    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        DbIdTextBox.Select()
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Dim args As List(Of String)
        Dim result, reportMsg As String
        Try
            Select Case cmd
                Case "Run"
                    args = New List(Of String)
                    ' The database argument is always added first and is trimmed, so a blank box
                    ' still sends "DB=".
                    args.Add("DB=" & Me.DbIdTextBox.Text.Trim)
                    ' "Everything" sends B=ALL and ignores the individual section boxes, which the
                    ' disabled DetailPanel also keeps out of reach.
                    If chkEverything.Checked Then
                        args.Add("B=ALL")
                    Else
                        Dim bList = New List(Of String)()
                        If chkLDG.Checked Then bList.Add("LDG")
                        If chkBUS.Checked Then bList.Add("BUS")
                        If chkMail.Checked Then bList.Add("MAIL")
                        If chkRef.Checked Then bList.Add("REF")
                        If chkQD.Checked Then bList.Add("QD")
                        If chkSys.Checked Then bList.Add("SYS")
                        If chkDOC.Checked Then bList.Add("DOC")

                        If chkFG.Checked Then bList.Add("FG")
                        If chkFH.Checked Then bList.Add("FH")
                        If chkFR.Checked Then bList.Add("FR")
                        If chkFL.Checked Then bList.Add("FL")

                        ' If no section is checked, no B argument is sent at all. Checking LDG and
                        ' QD, for example, gives "B=LDG,QD".
                        If bList.Count > 0 Then
                            args.Add("B=" & String.Join(",", bList.ToArray))
                        End If
                    End If

                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                    result = BO.ENU.BR.Launch(args)
                    ' The launcher's returned text is put on a new line after the localized
                    ' heading, and the same message goes both to the message area and to a confirm
                    ' dialog.
                    reportMsg = String.Format(SatResourceProxy.ResStr("Backup completed: {0}{1}"), Environment.NewLine, result)
                    SendMsg(reportMsg)
                    ConfirmDialog.Confirm(reportMsg)
                Case "Escape"
                    Close()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Any failure in a command is reported rather than thrown. The cursor reset after the
            ' Try runs on both the success and the failure path.
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Escape")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Run")
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' The "v" key acts as a shortcut for Run, and every other key falls through to the base
        ' handler.
        If e.KeyChar = "v"c Then
            RouteCommand("Run")
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    Private Sub chkEverything_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEverything.CheckStateChanged
        DetailPanel.Enabled = Not chkEverything.Checked
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Try
            Dim backupFolder As String = BackUpUI.GetBackupFolder()
            Dim fileBO As velvatix.BO.SimpleInfo
            Dim allFiles = New List(Of velvatix.BO.SimpleInfo)()
            ' Only top-level .zip files are listed. Each file name becomes the selector code that
            ' DialogClosed later joins back onto the backup folder.
            For Each item In My.Computer.FileSystem.GetFiles(backupFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.zip")
                fileBO = New BO.SimpleInfo() With {._Code = item.FileName(), ._Description = "Lanletec Backup File"}
                allFiles.Add(fileBO)
            Next

            If allFiles.Count > 0 Then
                ' The selector's name "Download" is the key DialogClosed matches on to recognise
                ' this dialog.
                ValueSelector.SelectValue(allFiles, Me, "Select backup file on the server", "Download", Nothing, Nothing, "")
            Else
                SendMsg(SatResourceProxy.ResStr("No backup file on the server"))
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the folder when it is missing, so the file listing and the combined download path
    ''' never point at an absent directory.
    ''' </summary>
    Private Shared Function GetBackupFolder() As String
        Dim backupFolder As String = My.Computer.FileSystem.CombinePath(FileRepository.GetAppFolder, "Backup")
        If My.Computer.FileSystem.DirectoryExists(backupFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(backupFolder)
        End If
        Return backupFolder
    End Function

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is ValueSelector Then
                Dim selector = DirectCast(Sender, ValueSelector)
                If selector.Name = "Download" Then
                    ' A cancelled selection leaves the Try without downloading, but the cursor is
                    ' still reset below.
                    If selector.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Try
                    Dim backupFile As String = My.Computer.FileSystem.CombinePath(BackUpUI.GetBackupFolder, selector.ReturnID)
                    DownloadGateway.Start(backupFile, Me)
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class
