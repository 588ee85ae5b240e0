' Lets the user choose a backup zip and restore it into a chosen database, with options for what
' to restore. A file arrives either from the server's backup folder through a ValueSelector or by
' upload through an OpenFileDialog; both paths set _IFileName and then run
' RouteCommand("Preview"). Preview guesses the database code from the file name and loads
' _ldgList, which DecorateLedgers uses to set up the ledger boxes. "Run" only raises a
' confirmation dialog. The restore itself happens in DialogClosed once that dialog returns OK, and
' a final "Restore_Result" dialog closes the form.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports velvatix.BO
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common
Imports System.Text.RegularExpressions
Imports velvatix.BO.ENU
Imports System.ComponentModel

Public Class RestoreUI
    Inherits UIPart

    Public Overrides ReadOnly Property SystemCalledOnly() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "RestoreUI"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Restore")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Upload")
        End Get
    End Property

    Private Sub Restore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _specButtons.btnQuery.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False

        ' Only the user whose code is "VELVATIX" can tick these options; for everyone else they
        ' stay disabled.
        Dim bIsVELVATIXPerson As Boolean = velvatixContext.CurrentUserCode = "VELVATIX"

        chkEverything.Enabled = bIsVELVATIXPerson
        chkFL.Enabled = bIsVELVATIXPerson
        chkFR.Enabled = bIsVELVATIXPerson
        chkFH.Enabled = bIsVELVATIXPerson
        chkFG.Enabled = bIsVELVATIXPerson
        chkSys.Enabled = bIsVELVATIXPerson
        chkQD.Enabled = bIsVELVATIXPerson
        chkDOC.Enabled = bIsVELVATIXPerson
    End Sub


    Protected Overrides Sub UIReset()
        MyBase.UIReset()
    End Sub

    ''' <summary>
    ''' _ldgList is a plain string, so each test is a substring check: a value of "ABD" hides C and
    ''' shows B and D. Before any preview _ldgList is Nothing, and Contains then throws.
    ''' </summary>
    Private Sub DecorateLedgers()
        ' "Actual" is greyed out rather than hidden when the backup has no "A" ledger. The other
        ' ledgers are hidden when their letter is absent.
        chkLDGA.Enabled = _ldgList.Contains("A")

        chkLDGB.Visible = _ldgList.Contains("B")
        chkLDGC.Visible = _ldgList.Contains("C")
        chkLDGD.Visible = _ldgList.Contains("D")
        chkLDGE.Visible = _ldgList.Contains("E")
        chkLDGF.Visible = _ldgList.Contains("F")

        chkLDGG.Visible = _ldgList.Contains("G")
        chkLDGH.Visible = _ldgList.Contains("H")
        chkLDGI.Visible = _ldgList.Contains("I")
        chkLDGJ.Visible = _ldgList.Contains("J")
        chkLDGK.Visible = _ldgList.Contains("K")
    End Sub


    ''' <summary>
    ''' Before any file is chosen _IFileName is Nothing, so GetFileName returns Nothing and
    ''' Regex.Match throws; RouteCommand's Catch turns that into a message.
    ''' </summary>
    Private Function DetectedDBFromBackupFile() As String
        Dim result As String
        Dim fName As String = Path.GetFileName(_IFileName)
        ' The search runs right to left over the file name, so this takes the text after the last
        ' underscore. The second match then cuts it at the first dot, so "daily_ABC.zip" gives
        ' "ABC". A name with no underscore falls back to its whole text up to the first dot.
        result = Regex.Match(fName, "[^_]+", RegexOptions.RightToLeft).Value
        result = Regex.Match(result, "[^\.]+").Value
        Return result
    End Function

    ''' <summary>
    ''' Every exception in a command ends in SendMsg, and the cursor is reset to the arrow in every
    ''' case, including after a failure.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try

            Select Case cmd
                Case "Preview"
                    Dim fn As String = _IFileName
                    DbIdTextBox.Text = DetectedDBFromBackupFile()

                    _ldgList = BR.GetLedgers(fn)
                    DecorateLedgers()

                Case "Run"
                    ' The check trims the text, but the comparison further down does not.
                    If String.IsNullOrEmpty(DbIdTextBox.Text.Trim) _
                        OrElse DbIdTextBox.Text.Trim.Equals("***") _
                    Then
                        ExceptionThower.BusinessRuleStop("CDUIInvalidDTB")
                    End If

                    Dim dbCode As String = DetectedDBFromBackupFile()
                    Dim msg As String = String.Empty
                    ' The untrimmed text is compared with the code taken from the file name, so
                    ' "ABC " against a detected "ABC" shows the cross-database warning.
                    If DbIdTextBox.Text = dbCode Then
                        msg = SatResourceProxy.ResStr("Restore backup data from file, old data will be lost. Process?")
                    Else
                        msg = String.Format(SatResourceProxy.ResStr("Warning!!! The backup file of DB {0} will be restore to DB {1}{2}."), dbCode, DbIdTextBox.Text, vbCrLf)
                        msg &= SatResourceProxy.ResStr("Restore backup data from file, old data will be lost. Process?")
                    End If
                    ' The first argument is the name DialogClosed checks for, so nothing is
                    ' restored here; the restore starts only when that dialog closes with OK.
                    ConfirmDialog.Confirm1("Restore", Nothing, Me, msg)

                Case "Escape"
                    Close()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Escape")
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Run")
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' Pressing "v" acts like the OK button and goes through the same validation.
        If e.KeyChar = "v"c Then
            RouteCommand("Run")
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Full server path of the chosen backup; the upload, server-list and restore paths all read or
    ''' write it.
    ''' </summary>
    Private _IFileName As String

    ''' <summary>
    ''' Lists only the top-level zip files in the backup folder, using bare file names as codes. The
    ''' folder is joined back on when the selection comes back through DialogClosed's ValueSelector
    ''' branch.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try
            Dim pFolder As String = GetBackupFolder()

            Dim siList As New List(Of SimpleInfo)
            For Each fn As String In My.Computer.FileSystem.GetFiles(pFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.zip")
                Dim si As New SimpleInfo
                si._Code = fn.FileName()
                si._Description = "Lanletec Backup File"
                siList.Add(si)
            Next
            ' An empty folder gives a message instead of an empty selector.
            If siList.Count > 0 Then
                ValueSelector.SelectValue(siList, Me, "Select backup file on the server")
            Else
                SendMsg(SatResourceProxy.ResStr("No backup file on the server"))
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With "everything" ticked, the detail boxes are locked and DialogClosed sends R=ALL whatever
    ''' they show.
    ''' </summary>
    Private Sub chkEverything_CheckedChanged(sender As Object, e As EventArgs) Handles chkEverything.CheckedChanged
        DetailPanel.Enabled = Not chkEverything.Checked
    End Sub

    ''' <summary>
    ''' Reloads the ledger list with the typed database code as a second argument, so the boxes
    ''' follow the target database rather than the one guessed from the file name.
    ''' </summary>
    Private Sub DbIdTextBox_Validated(sender As Object, e As EventArgs) Handles DbIdTextBox.Validated
        _ldgList = BR.GetLedgers(_IFileName, DbIdTextBox.Text)
        DecorateLedgers()
    End Sub

    ''' <summary>
    ''' Handles three dialogs: the restore confirmation, the result dialog and the backup-file
    ''' selector. Any other sender goes to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Return

            If TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                If dlg.Name = "Restore_Result" Then
                    Close()
                    Exit Try
                End If

                If dlg.Name = "Restore" Then
                    ' Exit Sub is fine here because the cursor has not yet been changed.
                    If dlg.DialogResult <> DialogResult.OK Then Exit Sub
                    Dim paramList As New List(Of String)
                    paramList.Add("DB=" & DbIdTextBox.Text.Trim)
                    paramList.Add("S=" & _IFileName)

                    ' With nothing ticked, no R= entry is added at all. With LDGA and BUS ticked,
                    ' the entry is "R=LDGA,BUS", in the fixed order of the checks below.
                    If chkEverything.Checked Then
                        paramList.Add("R=ALL")
                    Else

                        Dim lstRanks As New List(Of String)
                        If chkLDGA.Checked Then lstRanks.Add("LDGA")
                        If chkLDGB.Checked Then lstRanks.Add("LDGB")
                        If chkLDGC.Checked Then lstRanks.Add("LDGC")
                        If chkLDGD.Checked Then lstRanks.Add("LDGD")
                        If chkLDGE.Checked Then lstRanks.Add("LDGE")
                        If chkLDGF.Checked Then lstRanks.Add("LDGF")
                        If chkLDGG.Checked Then lstRanks.Add("LDGG")
                        If chkLDGH.Checked Then lstRanks.Add("LDGH")
                        If chkLDGI.Checked Then lstRanks.Add("LDGI")
                        If chkLDGJ.Checked Then lstRanks.Add("LDGJ")
                        If chkLDGK.Checked Then lstRanks.Add("LDGK")

                        If chkBUS.Checked Then lstRanks.Add("BUS")
                        If chkMAIL.Checked Then lstRanks.Add("MAIL")
                        If chkRef.Checked Then lstRanks.Add("REF")
                        If chkQD.Checked Then lstRanks.Add("QD")
                        If chkSys.Checked Then lstRanks.Add("SYS")
                        If chkDOC.Checked Then lstRanks.Add("DOC")

                        If chkFG.Checked Then lstRanks.Add("FG")

                        If chkFH.Checked Then lstRanks.Add("FH")
                        If chkFR.Checked Then lstRanks.Add("FR")
                        If chkFL.Checked Then lstRanks.Add("FL")

                        If lstRanks.Count > 0 Then paramList.Add("R=" & String.Join(",", lstRanks.ToArray))
                    End If

                    ' The wait cursor stays until the arrow reset at the end of this method, which
                    ' also runs after an exception.
                    Me.Cursor = Cursors.WaitCursor
                    Dim msg As String = String.Empty
                    Dim reqID As String = DbIdTextBox.Text.Trim
                    ' A target other than the current one must appear in BO.PS.DBInfoList. The
                    ' text returned by DBO.Install_Entity_DBOs_If_Needed goes at the front of the
                    ' result message.
                    If Not velvatixContext.CurrentBECode.Equals(reqID) Then
                        If Not BO.PS.DBInfoList.ContainsCode(reqID) Then
                            ExceptionThower.BusinessRuleStop("CDUIInvalidDTB")
                        End If
                        msg = DBO.Install_Entity_DBOs_If_Needed(reqID)
                        msg &= Environment.NewLine
                    End If
                    msg &= BR.Launch(paramList)

                    ' Runs on the trimmed target code after BR.Launch returns.
                    IntegrityProcessing.Process(DbIdTextBox.Text.Trim)

                    SendMsg(SatResourceProxy.ResStr("Restore complete. Details: {0}{1}"), Environment.NewLine, msg)
                    ' Naming this dialog "Restore_Result" makes its closing take the first branch
                    ' above, which closes the form.
                    ConfirmDialog.Confirm1("Restore_Result", Nothing, Me, msg)
                    Exit Try
                End If
                MyBase.DialogClosed(Sender, e)
            ElseIf TypeOf Sender Is ValueSelector Then
                Dim pDialog As ValueSelector = DirectCast(Sender, ValueSelector)

                ' A cancelled selection leaves _IFileName and the form unchanged.
                If pDialog.DialogResult <> DialogResult.OK Then Exit Try

                ' ReturnID is the bare file name chosen in btnPreview_Click, so joining it with
                ' the backup folder gives the full path again.
                _IFileName = My.Computer.FileSystem.CombinePath(GetBackupFolder, pDialog.ReturnID)

                Label1.Text = String.Format(SatResourceProxy.ResStr("Backup file '{0}' loaded"), _IFileName.FileName)
                RouteCommand("Preview")
                DbIdTextBox.Focus()
                Exit Try
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Ledger letters as a single string; only DecorateLedgers reads it, and Preview and
    ''' DbIdTextBox_Validated refresh it.
    ''' </summary>
    Private _ldgList As String

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        ' The selected file is handled in UploadDataFileConfirmed through the FileOk handler, not
        ' after ShowDialog returns.
        Using ofd As New OpenFileDialog
            ofd.Multiselect = False
            ofd.Filter = "Lanletec backup file|*.zip"
            ofd.CheckFileExists = True
            ofd.SupportMultiDottedExtensions = True
            ofd.ValidateNames = True
            ofd.Title = SatResourceProxy.ResStr("Select data file for uploading")
            AddHandler ofd.FileOk, AddressOf UploadDataFileConfirmed
            ofd.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Creates the folder on first use, so every caller gets an existing directory path.
    ''' </summary>
    Private Shared Function GetBackupFolder() As String
        Dim bckFolder As String = My.Computer.FileSystem.CombinePath(FileRepository.GetAppFolder, "Backup")

        If Not My.Computer.FileSystem.DirectoryExists(bckFolder) Then
            My.Computer.FileSystem.CreateDirectory(bckFolder)
        End If

        Return bckFolder
    End Function


    Private Sub UploadDataFileConfirmed(sender As Object, e As CancelEventArgs)
        Dim pDialog As OpenFileDialog = sender

        ' A missing sender or an empty file list clears _IFileName, so a later Run has no file to
        ' restore.
        If sender Is Nothing OrElse _
            pDialog.Files Is Nothing OrElse pDialog.Files.Count = 0 _
        Then
            _IFileName = String.Empty
            SendMsg("Cancel Upload")
            Exit Sub
        End If

        With pDialog
            ' Multiselect is off, but the loop still handles each file; each one overwrites
            ' _IFileName, so the last saved file is the one previewed.
            For i As Integer = 0 To .Files.Count - 1
                Try
                    _IFileName = My.Computer.FileSystem.CombinePath(GetBackupFolder, .Files(i).OriginalFileName.FileName)

                    If My.Computer.FileSystem.FileExists(_IFileName) Then
                        ' An earlier upload with the same name is kept, renamed from its short
                        ' name, the current time and ".old", so SaveAs does not hit an existing
                        ' file.
                        My.Computer.FileSystem.RenameFile(_IFileName, _IFileName.ShortFileName & Now.ToDateTimeString & ".old")
                    End If

                    .Files(i).SaveAs(_IFileName)

                    Label1.Text = String.Format(SatResourceProxy.ResStr("Backup file '{0}' loaded"), _IFileName.FileName)
                    RouteCommand("Preview")
                Catch ex As Exception
                    ' A failed file shows its error and the loop goes on to the next one; the
                    ' preview for that file is skipped.
                    ConfirmDialog.ShowError(ex.Message)
                End Try
            Next
        End With
    End Sub
End Class
