' Stores FlexCel workbooks as templates in the velvatix_RFMSC table and builds the local file
' paths used for templates and generated reports. A workbook is saved to a memory stream,
' Base64-encoded and compressed before it goes into the repository row, and LoadTemplate and
' LoadBackupTemplate run the same chain backwards. UploadFile reads a template from disk and keeps
' its last write date and time in _fileDate and _fileTime. It then hands the workbook to
' SaveTemplate, which backs up the old row, writes the new content and stamps the date. The Shared
' path helpers share the _XLSX flag for choosing between old and Open XML extensions, and each
' report path goes through GetReportFolder, which creates the folder on demand.
Imports FlexCel.XlsAdapter
Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports System.IO
Imports FlexCel.Core
Imports velvatix.FR.MRU

''' <summary>
''' Template store over velvatix_RFMSC. Normal instances read and write rows of table FLX. Each
''' SaveTemplate first copies the existing FLX row into table FLB under a timestamped key.
''' </summary>
Public Class FlexcelRepository
    Inherits RFMSCRepository

#Region " Members "
    ''' <summary>
    ''' Business entity code read once in the constructor; every query on this instance is limited
    ''' to rows whose VELVATIX_DB equals it.
    ''' </summary>
    Private _DTB As String = String.Empty
    ''' <summary>
    ''' Set only by UploadFile from the file's last write time; it stays on the instance, so a later
    ''' SaveTemplate on the same object reuses it.
    ''' </summary>
    Private _fileDate As String = String.Empty
    ''' <summary>
    ''' HHmmss part of the uploaded file's last write time, passed to SaveTemplate as the lookup
    ''' value; when unset, SaveTemplate falls back to the current time.
    ''' </summary>
    Private _fileTime As String = String.Empty
    ''' <summary>
    ''' Switches TBL from FLX to FLB; only LoadBackupTemplate sets it, on its own private instance.
    ''' </summary>
    Private _backup As Boolean = False
    ''' <summary>
    ''' Retention for RemoveOldReport: a positive value keeps that many days of reports, while zero
    ''' or less wipes the whole report folder.
    ''' </summary>
    Public Shared _KeepReportDays As Integer = 1
    ''' <summary>
    ''' Process-wide switch: when True, template and report names prefer the .xlsx/.xltx forms over
    ''' .xls/.xlt.
    ''' </summary>
    Public Shared _XLSX As Boolean = False

    Private Shared _templateFolder As String = "ReportTemplates"
    Private Shared _reportFolder As String = "Reports"

    ''' <summary>
    ''' Table code used in VELVATIX_TB by the inherited repository calls and by the SQL in this
    ''' class.
    ''' </summary>
    Protected Overrides ReadOnly Property TBL() As String
        Get
            If _backup Then Return "FLB"
            Return "FLX"
        End Get
    End Property
#End Region
    Public Sub New()
        MyBase.New()
        _DTB = Context.velvatixContext.CurrentBECode()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Copies the current row for key into a new FLB row keyed as key, an underscore and the
    ''' current date-time string, keeping LOOKUP, UPDATED and PSM_DATA. Errors are only logged, so a
    ''' failed backup does not stop the save that follows.
    ''' </summary>
    Private Sub BackupTemplate(ByVal key As String)
        Try
            Dim insert = <Script>INSERT INTO velvatix_RFMSC (VELVATIX_DB, VELVATIX_TB, KEY_FIELDS, LOOKUP, UPDATED, PSM_DATA)
                             SELECT VELVATIX_DB, 'FLB' AS VELVATIX_TB,'<%= SqlText(key + "_" + Now.ToDateTimeString) %>'  AS KEY_FIELDS, LOOKUP, UPDATED, PSM_DATA FROM velvatix_RFMSC 
                             WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlText(key) %>'</Script>.Value.Trim

            SQLCommander.RunInsertUpdate(insert, "", 0)

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns UPDATED and LOOKUP joined by the SQL + operator, so a change in either the stored
    ''' file date or the lookup time changes the result.
    ''' </summary>
    Public Function GetTimeStamp(ByVal key As String) As String
        Dim update = <Script>
                             SELECT UPDATED + LOOKUP FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlText(key) %>'
                         </Script>.Value.Trim
        Return SQLCommander.GetScalarString(update, "")


    End Function

    Private Sub WriteUpdatedDate(ByVal key As String)
        ' Without a file date, as when a template is saved directly rather than through
        ' UploadFile, the UPDATED column is left as the save wrote it.
        If String.IsNullOrEmpty(_fileDate) Then Return
        Dim update = <Script>
                             UPDATE velvatix_RFMSC SET UPDATED='<%= _fileDate %>' WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlText(key) %>'
                         </Script>.Value.Trim
        SQLCommander.RunInsertUpdate(update, "", 0)
    End Sub

    ''' <summary>
    ''' Removes every case-insensitive '.template' from the short file name, so 'Sales.Template' and
    ''' 'Sales' give the same ID.
    ''' </summary>
    Public Shared Function FileNameToTemplateID(ByVal filename As String) As String
        Dim name As String = filename.ShortFileName(True)
        name = Regex.Replace(name, "\.template", String.Empty, RegexOptions.IgnoreCase)
        Return name
    End Function

    Public Overloads Sub SaveTemplate(ByVal _xls As XlsFile, ByVal key As String)

        If _xls Is Nothing Then Return

        ' Same stripping as FileNameToTemplateID, so a key with or without '.template' addresses
        ' the same row.
        key = Regex.Replace(key, "\.template", String.Empty, RegexOptions.IgnoreCase)
        Using ms As New MemoryStream()

            Try
                ' Content goes from workbook to bytes to Base64 text to compressed text;
                ' LoadTemplate undoes these steps in reverse order.
                _xls.Save(ms)
                Dim rez As String = Convert.ToBase64String(ms.ToArray())
                Dim compressed As String = Compressor.Compress(rez)

                ' The backup must run before the write, while the row still holds the previous
                ' content; UPDATED is stamped after the write so it lands on the new row.
                BackupTemplate(key)
                SaveToRepositoryWithLookup(key, compressed, False, StrUtilities.Nz(_fileTime, String.Format("{0:HHmmss}", Now)))
                WriteUpdatedDate(key)

            Catch ex As Exception
                ' Errors are logged and passed on to the caller.
                TextLogger.Log(ex)
                Throw
            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Resolves the name to a file path through GetTemplateName, so the stored key comes from that
    ''' file's name.
    ''' </summary>
    Public Sub UploadTemplate(ByVal TemplateName As String)
        Dim FileName As String = GetTemplateName(TemplateName)
        UploadFile(FileName)
    End Sub

    Public Sub UploadFile(ByVal FileName As String)
        If My.Computer.FileSystem.FileExists(FileName) Then
            ' In FlexCel the constructor flag controls whether Save may overwrite files; this
            ' workbook is only saved to a stream.
            Dim _xls As New XlsFile(False)
            _xls.Open(FileName)
            Dim lastTime As Date = My.Computer.FileSystem.GetFileInfo(FileName).LastWriteTime
            ' Date and time come from the file's last write time, so the row records when the
            ' template was edited rather than when it was uploaded.
            _fileDate = lastTime.ToSunDate
            _fileTime = String.Format("{0:HHmmss}", lastTime)
            ' The key is the short file name; SaveTemplate strips '.template' from it.
            SaveTemplate(_xls, FileName.ShortFileName(True))
            ALOG.Log(GetType(TMPLInfo).ToString, "Uploaded", String.Format("User {0} has uploaded template '{1}'", Context.velvatixContext.CurrentUserCode(), FileName), "Upload")
        Else
            ' A missing file is reported through BusinessRuleStop and nothing is saved.
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("File {0} doesn't exists"), FileName)
        End If


    End Sub

    Public Function LoadTemplate(ByVal key As String) As XlsFile
        Dim retXls As XlsFile = Nothing
        Dim strTemplate As String = LoadFromRepository(key, False)
        ' Decompresses and then Base64-decodes, the reverse of SaveTemplate; Open reads the
        ' workbook into memory, so the stream can be disposed before the workbook is returned.
        Using ms As New MemoryStream(Convert.FromBase64String(Compressor.Decompress(strTemplate)))
            retXls = New XlsFile(True)
            retXls.Open(ms)
        End Using
        Return retXls
    End Function
    ''' <summary>
    ''' Reads from FLB instead of FLX, so key must be a full backup key as built by BackupTemplate:
    ''' the template key, an underscore and the timestamp.
    ''' </summary>
    Public Shared Function LoadBackupTemplate(ByVal key As String) As XlsFile
        Dim def As New FlexcelRepository
        def._backup = True
        Dim retXls As XlsFile = Nothing
        Dim strTemplate As String = def.LoadFromRepository(key, False)
        Using ms As New MemoryStream(Convert.FromBase64String(Compressor.Decompress(strTemplate)))
            retXls = New XlsFile(True)
            retXls.Open(ms)
        End Using
        Return retXls
    End Function

    ''' <summary>
    ''' Deletes only the row in the current table; FLB backups of the same template stay.
    ''' </summary>
    Public Sub DeleteTemplate(ByVal key As String)
        Dim delete = <Script>
                             DELETE velvatix_RFMSC WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlText(key) %>'
                         </Script>.Value.Trim
        SQLCommander.RunInsertUpdate(delete, "", 0)

        ALOG.Log(GetType(TMPLInfo).ToString, "Deleted", String.Format("User {0} has deleted template '{1}'", Context.velvatixContext.CurrentUserCode(), key), "Delete")
    End Sub


    ''' <summary>
    ''' Returns the local template path and creates the file when it is missing, first from the
    ''' repository copy and, if there is none, from the embedded DefaultTemplate resource.
    ''' </summary>
    Public Shared Function CreateTemplateIfNotExists(ByVal template As String) As String
        Dim fileName As String = GetTemplateName(template)
        If Not My.Computer.FileSystem.FileExists(fileName) Then
            Dim r As New FlexcelRepository
            If r.DataExists(template) Then
                Dim _xls As XlsFile = r.LoadTemplate(template)
                _xls.Save(fileName)
            End If
        End If
        ' Checked again because the repository may have had no row for the template.
        If Not My.Computer.FileSystem.FileExists(fileName) Then
            Dim _xls As New XlsFile
            Dim template1 As Byte() = My.Resources.DefaultTemplate
            Using ms As New MemoryStream(template1)
                _xls.Open(ms)

            End Using
            ' Appends one sheet after the last by using insert position SheetCount + 1 with count
            ' 1, so a two-sheet resource ends up with three sheets.
            _xls.InsertAndCopySheets(0, _xls.SheetCount + 1, 1)
            _xls.Save(fileName)
        End If

        Return fileName
    End Function
#Region " Save/Load File "
    ''' <summary>
    ''' Folder name is the template folder, an underscore and the business entity code, e.g.
    ''' 'ReportTemplates_AB' for code AB; FileRepository resolves it to a full path.
    ''' </summary>
    Public Overloads Shared Function GetTemplateFolder() As String
        Dim FolderName As String = String.Format("{0}_{1}", _templateFolder, Context.velvatixContext.CurrentBECode())
        Return FileRepository.GetTemplateFolder(FolderName)
    End Function

    Public Shared Sub CopyTemplateFromCommonFolder(ByVal fileName As String)
        Dim FolderName As String = String.Format("{0}_{1}", _templateFolder, Context.velvatixContext.CurrentBECode())
        ' Swaps the per-entity folder segment for the common one; a path without that segment maps
        ' to itself, so no copy happens.
        Dim commonFolderFileName As String = fileName.Replace("\" + FolderName + "\", "\" + _templateFolder + "\")
        ' Never overwrites an existing per-entity template.
        If My.Computer.FileSystem.FileExists(commonFolderFileName) AndAlso Not My.Computer.FileSystem.FileExists(fileName) Then
            My.Computer.FileSystem.CopyFile(commonFolderFileName, fileName)
        End If
    End Sub

    Public Shared Function GetTemplateName(ByVal pTemplateName As String) As String
        Dim Ext As String = String.Empty
        ' A name that already carries a template extension is used as given, without checking
        ' which file exists.
        If pTemplateName.MatchesRegExp("\.template\.xls$|\.template\.xlsx$", True) Then
            Ext = pTemplateName
            Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, Ext)

        End If
        Dim IsExistLocalXlsFile As Boolean = IsExistLocal_Xls_Template(pTemplateName)
        Dim IsExistLocalXlsxFile As Boolean = IsExistLocal_Xlsx_Template(pTemplateName)

        ' Preference follows _XLSX, and the other format is used only when just that file exists.
        ' For example, with _XLSX False and only 'Sales.template.xlsx' present, the .xlsx path is
        ' returned; with neither file present, the preferred extension is returned.
        If _XLSX Then
            If IsExistLocalXlsxFile Then
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xlsx")
            ElseIf IsExistLocalXlsFile Then
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xls")
            Else
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xlsx")
            End If
        Else
            If IsExistLocalXlsFile Then
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xls")
            ElseIf IsExistLocalXlsxFile Then
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xlsx")
            Else
                Return My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xls")
            End If
        End If
    End Function


    Public Shared Function GetReportFileName(ByVal ReportName As String, Optional ByVal ForceXLSX As Boolean = False) As String
        ' ForceXLSX lets a caller get .xlsx even when the shared _XLSX flag is off.
        If ForceXLSX OrElse _XLSX Then
            TextLogger.Debug("Output as xlsx. Force xlsx={0}. Global _xlsx = {1}", ForceXLSX, _XLSX)
            ReportName = ReportName + ".xlsx"
        Else
            ReportName = ReportName + ".xls"
        End If

        With My.Computer.FileSystem
            ReportName = .CombinePath(GetReportFolder(), ReportName)
        End With
        Return ReportName
    End Function

    Public Shared Function GetReportFileNameWithTimeStamp(ByVal ReportName As String, Optional ByVal ForceXLSX As Boolean = False) As String
        If ForceXLSX OrElse _XLSX Then
            TextLogger.Debug("Output as xlsx. Force xlsx={0}. Global _xlsx = {1}", ForceXLSX, _XLSX)
            ' The timestamp is precise to the second, giving 'Sales_yyyy_MM_dd_HHmmss.xlsx' filled
            ' with the current time, so two calls in the same second produce the same name.
            ReportName = String.Format("{0}_{1:yyyy_MM_dd_HHmmss}.{2}", ReportName, Now, "xlsx")
        Else
            ReportName = String.Format("{0}_{1:yyyy_MM_dd_HHmmss}.{2}", ReportName, Now, "xls")
        End If

        With My.Computer.FileSystem
            ReportName = .CombinePath(GetReportFolder(), ReportName)
        End With
        Return ReportName
    End Function

    ''' <summary>
    ''' The report folder is Reports under FileRepository.UserFolder; each report path helper calls
    ''' this, so the folder exists before a file is written there.
    ''' </summary>
    Public Shared Function GetReportFolder() As String
        Dim FolderName As String
        With My.Computer.FileSystem
            FolderName = FileRepository.UserFolder()
            FolderName = .CombinePath(FolderName, _reportFolder)
            Dim create As Boolean = Not .DirectoryExists(FolderName)

            ' Creation failures are logged and the log is flushed before the exception is rethrown
            ' to the caller.
            If create Then
                Try
                    TextLogger.Log("Attempt to create folder {0}", FolderName)
                    .CreateDirectory(FolderName)
                Catch ex As Exception
                    TextLogger.Log(ex)
                    TextLogger.Flush()
                    Throw
                End Try
            End If
        End With
        Return FolderName
    End Function
    ''' <summary>
    ''' Goes through GetReportFolder, so both Reports and Reports\Images are created when missing.
    ''' </summary>
    Public Shared Function GetReportImageFolder() As String
        Dim FolderName As String
        With My.Computer.FileSystem
            FolderName = GetReportFolder()
            FolderName = .CombinePath(FolderName, "Images")
            Dim create As Boolean = Not .DirectoryExists(FolderName)

            If create Then
                Try
                    TextLogger.Log("Attemp to create folder {0}", FolderName)
                    .CreateDirectory(FolderName)
                Catch ex As Exception
                    TextLogger.Log(ex)
                    TextLogger.Flush()
                    Throw
                End Try
            End If
        End With
        Return FolderName
    End Function

    Private Shared Function IsExistLocal_Xls_Template(ByVal pTemplateName As String) As Boolean
        Dim TemplateFile As String = My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xls")
        Return My.Computer.FileSystem.FileExists(TemplateFile)
    End Function
    Private Shared Function IsExistLocal_Xlsx_Template(ByVal pTemplateName As String) As Boolean
        Dim TemplateFile As String = My.Computer.FileSystem.CombinePath(GetTemplateFolder, pTemplateName + ".template.xlsx")
        Return My.Computer.FileSystem.FileExists(TemplateFile)
    End Function

    Public Shared Function GetReportFileName_Xlt(ByVal ReportName As String) As String
        ' Only the shared _XLSX flag decides here; there is no ForceXLSX option.
        If _XLSX Then
            ReportName = ReportName + ".xltx"
        Else
            ReportName = ReportName + ".xlt"
        End If
        With My.Computer.FileSystem
            ReportName = .CombinePath(GetReportFolder(), ReportName)
        End With
        Return ReportName
    End Function

    Public Shared Function GetReportHtmFileName(ByVal ReportName As String) As String
        With My.Computer.FileSystem
            ReportName = .CombinePath(GetReportFolder(), ReportName + ".htm")
        End With
        Return ReportName
    End Function

    Public Shared Function GetReportHtmFileNameWithTimeStamp(ByVal ReportName As String) As String
        With My.Computer.FileSystem
            ' The format puts Now at index 2 and the extension at index 1, giving
            ' 'name_yyyy_MM_dd_HHmmss.htm'.
            ReportName = .CombinePath(GetReportFolder(), String.Format("{0}_{2:yyyy_MM_dd_HHmmss}.{1}", ReportName, "htm", Now))

        End With
        Return ReportName
    End Function

    Public Shared Function GetReportPdfFileNameWithTimeStamp(ByVal ReportName As String) As String
        With My.Computer.FileSystem
            ReportName = .CombinePath(GetReportFolder(), String.Format("{0}_{2:yyyy_MM_dd_HHmmss}.{1}", ReportName, "pdf", Now))
        End With
        Return ReportName
    End Function

    Public Shared Sub RemoveOldReport()
        Try
            ' Only files directly in the report folder are checked, so the Images subfolder is
            ' kept. With 1 day the cutoff is yesterday at midnight, so a file created yesterday
            ' afternoon survives and one from the day before is removed.
            If _KeepReportDays > 0 Then
                Dim lstFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(GetReportFolder())
                For Each f As String In lstFiles
                    Dim fileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(f)
                    If fileInfo.CreationTime < Date.Today.AddDays(-1 * _KeepReportDays) Then
                        My.Computer.FileSystem.DeleteFile(f)
                    End If
                Next
            Else
                ' Zero or less removes the whole folder including Images; the next GetReportFolder
                ' call recreates Reports.
                My.Computer.FileSystem.DeleteDirectory(GetReportFolder(), FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If

        Catch ex As Exception
            ' Any failure ends the cleanup at that point and only a fixed message is logged; the
            ' exception is not passed on.
            TextLogger.Log("Clear old reports")
        End Try

    End Sub
#End Region

End Class
