Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Shows upload file dialogs and does the work in their FileOk handlers, saving each posted file on
''' the server and first renaming any file already at the target path. Instance methods rely on
''' _caller for follow-up; the shared methods handle report templates and do not use it.
''' </summary>
Public Class Uploader
    ''' <summary>
    ''' pUploadedFileName travels in Tag and becomes the fixed target name inside the user folder,
    ''' whatever the uploaded file is called.
    ''' </summary>
    Public Sub UploadExcelDataFile(pUploadedFileName As String)
        Using openDialog As New OpenFileDialog
            openDialog.Multiselect = False
            openDialog.Filter = "Excel Files|*.xls,*.xlsx"
            openDialog.CheckFileExists = True
            openDialog.SupportMultiDottedExtensions = True
            openDialog.ValidateNames = True
            openDialog.Title = SatResourceProxy.ResStr("Select Excel data file for uploading")
            openDialog.Tag = pUploadedFileName
            ' Nothing is saved here; the FileOk handler reads the target name back from Tag.
            AddHandler openDialog.FileOk, AddressOf UploadExcelDataFileConfirmed
            openDialog.ShowDialog()
        End Using
    End Sub

    Private Sub UploadExcelDataFileConfirmed(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim openDialog As OpenFileDialog = sender
        If sender IsNot Nothing AndAlso openDialog.Files IsNot Nothing Then
            If openDialog.Files.Count = 0 Then Return
            Dim uploadFileName As String = openDialog.Tag.ToString
            Dim i As Integer = 0
            While i < openDialog.Files.Count
                Try
                    ' Every posted file resolves to this same path, so an existing file there is
                    ' moved aside rather than overwritten.
                    Dim targetFileName As String = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, uploadFileName)
                    If My.Computer.FileSystem.FileExists(targetFileName) Then
                        ' The old file is renamed within its folder to the ShortFileName(True)
                        ' result, followed by the current timestamp and ".old".
                        My.Computer.FileSystem.RenameFile(targetFileName, targetFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                    End If
                    openDialog.Files(i).SaveAs(targetFileName)
                    ' Only a UIGenPart caller imports the saved file; for any other caller, or
                    ' none, the file is just stored.
                    If _caller IsNot Nothing AndAlso TypeOf (_caller) Is UIGenPart Then
                        DirectCast(_caller, UIGenPart).Import(targetFileName)
                    End If
                Catch ex As Exception
                    ' A failure is shown to the user, and the loop goes on to the next file.
                    ConfirmDialog.ShowError(ex.Message)
                Finally
                End Try
                i += 1
            End While
        End If
    End Sub

    Public Shared Sub UploadReportTemplate(ByVal TemplateID As String)
        Using openDialog As New OpenFileDialog
            openDialog.Multiselect = False
            openDialog.DefaultExt = "*.xls,*.xlsx"
            openDialog.CheckFileExists = True
            ' TemplateID only prefills the dialog as "<id>.template."; the save path is derived
            ' from the posted file's own name.
            openDialog.FileName = String.Format("{0}.template.", TemplateID)
            openDialog.SupportMultiDottedExtensions = True
            openDialog.ValidateNames = True
            openDialog.Title = SatResourceProxy.ResStr("Select template for uploading")
            openDialog.Tag = "ReportTemplate"
            AddHandler openDialog.FileOk, AddressOf UploadConfirmed
            openDialog.ShowDialog()
        End Using
    End Sub

    Private Shared Sub UploadConfirmed(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim openDialog As OpenFileDialog = sender
        If sender IsNot Nothing AndAlso openDialog.Files IsNot Nothing Then
            If openDialog.Files.Count = 0 Then Return
            Dim i As Integer = 0
            Dim msg As New List(Of String)
            While i < openDialog.Files.Count
                Try
                    ' The save path comes from FlexcelRepository.GetTemplateName, applied to the
                    ' posted file name after ShortFileName(True).
                    Dim upFileName As String = FlexcelRepository.GetTemplateName(DirectCast(openDialog.Files(i), HttpPostedFileHandle).PostedFileName.ShortFileName(True))
                    If My.Computer.FileSystem.FileExists(upFileName) Then
                        My.Computer.FileSystem.RenameFile(upFileName, upFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                    End If
                    openDialog.Files(i).SaveAs(upFileName)
                    ' Only files that saved without an exception are collected, for the
                    ' comma-joined summary after the loop.
                    msg.Add(upFileName)
                Catch ex As Exception
                    ConfirmDialog.ShowError(ex.Message)
                Finally
                End Try
                i += 1
            End While
            If msg.Count > 0 Then
                ConfirmDialog.Confirm(SatResourceProxy.ResStr("Uploaded templates: {0}"), String.Join(",", msg.ToArray))
            Else
                ConfirmDialog.Confirm("No file uploaded")
            End If
        End If
    End Sub

    Public Shared Sub UploadReportTemplates()
        Using openDialog As New OpenFileDialog
            ' Several files can be chosen at once, with no filter, so RTF and Flexcel templates
            ' can be mixed in one upload.
            openDialog.Multiselect = True
            openDialog.CheckFileExists = True
            openDialog.SupportMultiDottedExtensions = True
            openDialog.ValidateNames = True
            openDialog.Title = SatResourceProxy.ResStr("Select template for uploading")
            openDialog.Tag = "ReportTemplate"
            AddHandler openDialog.FileOk, AddressOf UploadConfirmed1
            openDialog.ShowDialog()
        End Using
    End Sub

    Private Shared Sub UploadConfirmed1(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim openDialog As OpenFileDialog = sender
        If sender IsNot Nothing AndAlso openDialog.Files IsNot Nothing Then
            If openDialog.Files.Count = 0 Then Return
            Dim i As Integer = 0
            Dim msg As New List(Of String)
            While i < openDialog.Files.Count
                Try
                    ' Only the file-name part of the posted name is used, joined to the template
                    ' folder, and checked by EnsureWithinFolder before anything is written; a
                    ' rejected name throws into the Catch, so that file is skipped.
                    Dim upFileName As String = DirectCast(openDialog.Files(i), HttpPostedFileHandle).PostedFileName.FileName
                    upFileName = My.Computer.FileSystem.CombinePath(FlexcelRepository.GetTemplateFolder, upFileName)
                    EnsureWithinFolder(FlexcelRepository.GetTemplateFolder, upFileName)
                    If My.Computer.FileSystem.FileExists(upFileName) Then
                        My.Computer.FileSystem.RenameFile(upFileName, upFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                    End If
                    openDialog.Files(i).SaveAs(upFileName)
                    ' Files ending in ".rtf" (any case) go to RtfRepository; all others go to
                    ' FlexcelRepository, and the cached template is invalidated under the ID
                    ' derived from the file name.
                    If upFileName.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then
                        Dim rtfRepo = New RtfRepository()
                        rtfRepo.UploadFile(upFileName)
                    Else
                        Dim flexRepository = New FlexcelRepository()
                        flexRepository.UploadFile(upFileName)
                        FlexelReporter.InvalidateTemplateCached(FlexcelRepository.FileNameToTemplateID(upFileName))
                    End If
                    msg.Add(upFileName)
                Catch ex As Exception
                    ConfirmDialog.ShowError(ex.Message)
                Finally
                End Try
                i += 1
            End While
            If msg.Count > 0 Then
                ' Saved paths are listed one per line here.
                ConfirmDialog.Confirm(SatResourceProxy.ResStr("Uploaded templates: {0}"), String.Join(Environment.NewLine, msg.ToArray))
            Else
                ConfirmDialog.Confirm("No file uploaded")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws UnauthorizedAccessException unless fileName resolves to a path under folder. The
    ''' folder is normalized to end in exactly one separator, so a prefix match needs a whole
    ''' directory segment. For example, "C:\Tpl" becomes "C:\Tpl\"; "C:\Tpl\..\x.xls" resolves to
    ''' "C:\x.xls" and "C:\Tpl2\a.xls" does not start with "C:\Tpl\", so both throw. The comparison
    ''' ignores case.
    ''' </summary>
    Private Shared Sub EnsureWithinFolder(ByVal folder As String, ByVal fileName As String)
        Dim baseFull As String = System.IO.Path.GetFullPath(folder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Dim fileFull As String = System.IO.Path.GetFullPath(fileName)
        If Not fileFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
            Throw New UnauthorizedAccessException(String.Format("Invalid file name: {0}", fileName))
        End If
    End Sub

    ''' <summary>
    ''' Set by the constructor and may be Nothing; the instance handlers check it before use.
    ''' </summary>
    Private _caller As UIPart = Nothing
    Public Sub New(caller As UIPart)
        _caller = caller
    End Sub
    ''' <summary>
    ''' upload any document to doclinks
    ''' </summary>
    Public Sub UploadDoclink(ByVal LinkRef As String, ByVal DocType As String)
        ' LinkRef travels in Title, where the user also sees it, and DocType travels in Tag;
        ' UploadDocLinkConfirmed reads both back.
        Using openDialog As New OpenFileDialog
            openDialog.Multiselect = True
            openDialog.CheckFileExists = True
            openDialog.Title = LinkRef
            openDialog.SupportMultiDottedExtensions = True
            openDialog.ValidateNames = True
            openDialog.Tag = DocType
            AddHandler openDialog.FileOk, AddressOf UploadDocLinkConfirmed
            openDialog.ShowDialog()
        End Using
    End Sub

    Public Sub UploadDocLinkConfirmed(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim openDialog As OpenFileDialog = sender
        If sender IsNot Nothing AndAlso openDialog.Files IsNot Nothing Then
            If openDialog.Files.Count = 0 Then Return
            Dim linkRef As String = openDialog.Title
            Dim i As Integer = 0
            Dim msg As New List(Of String)
            ' Flushed before the loop so that TextLogger.Text at the end holds only this upload's
            ' messages; it is flushed again when done.
            TextLogger.Flush()
            While i < openDialog.Files.Count
                Try
                    ' The storage folder is read for each file and created if it is missing.
                    Dim folder As String = BO.DM.DMD.GetDMDInfo.StorageLoc
                    If Not My.Computer.FileSystem.DirectoryExists(folder) Then
                        My.Computer.FileSystem.CreateDirectory(folder)
                    End If
                    ' The name is folder\<title>_<timestamp>_<posted file name>, with characters
                    ' invalid in file names replaced by "_"; a Title of "INV#1/2" becomes
                    ' "INV#1_2".
                    Dim upFileName As String = String.Format("{0}\{1}_{2}_{3}", folder, String.Join("_", If(openDialog.Title, String.Empty).Split(System.IO.Path.GetInvalidFileNameChars())), Now.ToDateTimeString, DirectCast(openDialog.Files(i), HttpPostedFileHandle).PostedFileName.FileName)
                    EnsureWithinFolder(folder, upFileName)
                    If My.Computer.FileSystem.FileExists(upFileName) Then
                        My.Computer.FileSystem.RenameFile(upFileName, upFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                    End If
                    openDialog.Files(i).SaveAs(upFileName)
                    ' The DOC record pointing at the saved file is saved before any link, so it
                    ' remains even if linking then fails.
                    Dim newDoc As BO.DM.DOC = BO.DM.DOC.NewDOC
                    newDoc.Url = upFileName
                    newDoc.Save()
                    Dim docLink As BO.DM.DOL = BO.DM.DOL.NewDOL(True)
                    Try
                        If Not String.IsNullOrEmpty(linkRef) Then
                            ' A link is made only when a reference was given and this document is
                            ' not already linked to it.
                            If Not BO.DM.DOL.Exists(newDoc.Id, linkRef) Then
                                docLink.Reference = linkRef
                                ' Each DNz call is given the value so far plus a further
                                ' candidate: Tag, then the text before the first '#' in linkRef,
                                ' then "N\A". For "SO#123" the regex matches "SO#", and the
                                ' Replace leaves "SO".
                                docLink.TransType = StrUtilities.DNz(openDialog.Tag, String.Empty)
                                docLink.TransType = StrUtilities.DNz(docLink.TransType, System.Text.RegularExpressions.Regex.Match(linkRef, "^[^#\|]+#").Value.Replace("#", String.Empty))
                                docLink.TransType = StrUtilities.DNz(docLink.TransType, "N\A")
                                docLink.DocId = newDoc.Id
                                docLink.ApplyEdit()
                                docLink.Save()
                                TextLogger.Log(SatResourceProxy.ResStr("File {0} has been linked to {1}"), upFileName, linkRef)
                            End If
                        End If
                        ' The file is counted even when no link was made because the reference was
                        ' empty or the link already existed.
                        msg.Add(upFileName)
                    Catch
                        ' A link failure is only logged; the file is left out of msg and the loop
                        ' continues.
                        TextLogger.Log(SatResourceProxy.ResStr("Submittion file {0} failed"), upFileName)
                    Finally
                    End Try
                Catch ex As Exception
                    ' A failure while storing the file or creating the DOC is logged, and that
                    ' file is not counted.
                    TextLogger.Log(ex)
                Finally
                End Try
                i += 1
            End While
            ' Without a caller, nothing is refreshed or reported; with one, the message appends
            ' the log text gathered during this upload.
            If Me._caller IsNot Nothing Then
                Me._caller.RefreshUIPart()
                If msg.Count > 0 Then
                    Me._caller.SendMsg(SatResourceProxy.ResStr("Uploaded documents: {0}.{1}"), Environment.NewLine, TextLogger.Text)
                Else
                    Me._caller.SendMsg(String.Format(SatResourceProxy.ResStr("No File uploaded: {0}.{1}"), Environment.NewLine, TextLogger.Text))
                End If
            End If
            TextLogger.Flush()
        End If
    End Sub
End Class
