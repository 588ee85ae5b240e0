' Lists report templates in a grid and runs the Upload, Delete and Download commands on them.
' RefreshUIPart clears the template info cache, reloads the list and rebinds the grid. Delete and
' Download choose a store by each template's LookUp value: "RTF" goes to RtfRepository and any
' other value goes to FlexcelRepository. Upload opens a multi-select file dialog whose FileOk
' handler saves each file to the template folder, first renaming any existing file of the same
' name. It then stores the file in the repository that matches its extension.
Imports velvatix.BO
Imports velvatix.Data
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Public Class TVQUI

  ''' <summary>
  ''' The returned key also serves as the vocabulary key that the Load handler passes to
  ''' ApplyUserVocabulary.
  ''' </summary>
  Public Overrides Function GetIdValue() As Object
    Return "TVQUI"
  End Function

  Public Overrides ReadOnly Property PartTitle As String
    Get
      Return SatResourceProxy.ResStr("Report Templates")
    End Get
  End Property

  Private Sub TVQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try
      ' No saved layout exists on the first run, so the exception is ignored and the grid keeps
      ' its default layout.
      GridEX1.LoadLayout(Me.IsolatedFileName)
    Catch ex As Exception
      'first time executed
    End Try
    ' The select column gives the rows checkboxes, and GetSelectedLines reads those checked rows.
    GridEX1.ShowSelectColumn

    GridEX1.DecorateColumnCaption(True)
    Localization.ApplyUserVocabulary(GridEX1, GetIdValue.ToString)
  End Sub

  Public Overrides Sub RefreshUIPart()
    MyBase.RefreshUIPart()
    ' The cache is cleared before the reload so that GetTMPLInfoList does not return the cached
    ' list from before an upload or delete.
    TMPLInfoList.InvalidateCache()
    _List = TMPLInfoList.GetTMPLInfoList()
    Me.BindBO()
  End Sub

  Protected Overrides Sub RouteCommand(cmd As String)
    Try

      Select Case cmd
        Case "Upload"
          UploadReportTemplates()

        Case "Delete"
          Dim fr As New FlexcelRepository
          Dim rtf As New RtfRepository
          ' GetSelectedLines returns the checked rows, or the current row alone when no row is
          ' checked.
          For Each tr As TMPLInfo In GetSelectedLines()
            If tr.LookUp = "RTF" Then
              If rtf.DataExists(tr.TemplateCode) Then
                rtf.DeleteTemplate(tr.TemplateCode)
              End If
            Else
              If fr.DataExists(tr.TemplateCode) Then
                fr.DeleteTemplate(tr.TemplateCode)
              End If
            End If
          Next
          ' The grid refreshes once, after all the selected templates have been handled.
          Me.RefreshUIPart()

        Case "Download"
          Dim fr As New FlexcelRepository
          Dim Code As String = GetCurrentLine.TemplateCode
          ' As in Delete, only "RTF" comes from the RTF store.
          If GetCurrentLine.LookUp = "RTF" Then
            Dim rtf As New RtfRepository
            rtf.DownLoadTemplate(Code)
            Process_Start(RtfRepository.GetTemplateName(Code))
          Else
            Dim fileRef As FlexCel.XlsAdapter.XlsFile = fr.LoadTemplate(Code)
            Dim templateFileName As String = FlexcelRepository.GetTemplateName(Code)

            ' Saving with FileFormatWhenOpened keeps the file's own format, so an .xls template
            ' stays .xls and an .xlsx template stays .xlsx.
            fileRef.Save(templateFileName, fileRef.FileFormatWhenOpened)
            Process_Start(templateFileName)
          End If

        Case "Version"

        Case Else
          MyBase.RouteCommand(cmd)
      End Select
    Catch ex As Exception
      SendMsg(ex)
    End Try
    ' The cursor is reset after the Try block, so it runs whether the command succeeded or failed.
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Function GetCurrentLine() As TMPLInfo
    ' The row must exist and must be bound to a data item. If not, BusinessRuleStop is called with
    ' a prompt and the function returns Nothing.
    If Me.GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(Me.GridEX1.CurrentRow) IsNot Nothing Then
      Return DirectCast(DGVExtension.DataRow(Me.GridEX1.CurrentRow), TMPLInfo)
    Else
      ExceptionThower.BusinessRuleStop("Please select a line to work with")
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Three checked rows give three items. With no checked rows, the list holds a single item taken
  ''' from GetCurrentLine.
  ''' </summary>
  Private Function GetSelectedLines() As List(Of TMPLInfo)
    Dim lst As List(Of TMPLInfo) = New List(Of TMPLInfo)
    For Each xrow As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
      ' Checked rows that have no bound data item are skipped.
      If xrow IsNot Nothing AndAlso DGVExtension.DataRow(xrow) IsNot Nothing Then
        lst.Add(DirectCast(DGVExtension.DataRow(xrow), TMPLInfo))
      End If
    Next
    If lst.Count = 0 Then
      lst.Add(GetCurrentLine)
    End If
    Return lst
  End Function

  Private Shared Sub UploadReportTemplates()
    Using ofd As OpenFileDialog = New OpenFileDialog()
      ofd.Multiselect = True
      ofd.Filter = "Templates (*.xls;*.xlsx;*.rtf)|*.xls;*.xlsx;*.rtf"
      ofd.CheckFileExists = True
      ofd.SupportMultiDottedExtensions = True
      ofd.ValidateNames = True

      ofd.Title = SatResourceProxy.ResStr("Select template for uploading")
      ofd.Tag = "ReportTemplate"
      ' The dialog does no upload itself; all saving and storing happens in the FileOk handler.
      AddHandler ofd.FileOk, AddressOf UploadConfirmed1

      ofd.ShowDialog()
    End Using
  End Sub

  Private Shared Sub UploadConfirmed1(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Dim ofd As OpenFileDialog = DirectCast(sender, OpenFileDialog)
    If sender IsNot Nothing AndAlso ofd.Files IsNot Nothing Then
      If ofd.Files.Count = 0 Then
        Exit Sub
      End If
      Dim errList As List(Of String) = New List(Of String)
      ' Each file has its own Try block, so a failed file shows its error and the loop goes on to
      ' the next file.
      For i As Integer = 0 To ofd.Files.Count - 1
        Try
          Dim fName As String = CType(ofd.Files(i), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName.FileName

          ' Only the bare file name is kept, so the client's directory part is dropped and the
          ' file is saved inside the template folder. Empty names, "." and ".." are rejected.
          fName = IO.Path.GetFileName(fName)
          If String.IsNullOrEmpty(fName) OrElse fName = "." OrElse fName = ".." Then
            Throw New ArgumentException("Invalid file name")
          End If

          fName = My.Computer.FileSystem.CombinePath(FlexcelRepository.GetTemplateFolder(), fName)

          If My.Computer.FileSystem.FileExists(fName) Then
            ' An existing template with the same name is renamed to a timestamped ".old" name
            ' before the new file is saved over its path.
            My.Computer.FileSystem.RenameFile(fName, fName.ShortFileName(True) & Now.ToDateTimeString & ".old")
          End If

          ofd.Files(i).SaveAs(fName)

          ' The extension check ignores case, so ".RTF" also goes to RtfRepository. Every other
          ' file goes to FlexcelRepository, and its cached template is cleared using the ID
          ' derived from the file name.
          If fName.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then
            Dim rr As RtfRepository = New RtfRepository
            rr.UploadFile(fName)
          Else
            Dim frrr As FlexcelRepository = New FlexcelRepository
            frrr.UploadFile(fName)
            FlexelReporter.InvalidateTemplateCached(FlexcelRepository.FileNameToTemplateID(fName))
          End If

          ' The list holds the saved paths; they are shown in the closing dialog.
          errList.Add(fName)
        Catch ex As Exception
          ConfirmDialog.ShowError(ex.Message)
        End Try
      Next i
      If errList.Count > 0 Then
        ConfirmDialog.Confirm(SatResourceProxy.ResStr("Uploaded templates: {0}"), String.Join(Environment.NewLine, errList.ToArray))
      Else
        ConfirmDialog.Confirm("No file uploaded")
      End If
    End If
  End Sub

End Class
