' Stores RTF template files gzip-compressed in velvatix_RFMSC and writes them back into the
' template folder. UploadFile reads the file and copies any existing row to a timestamped 'FLB'
' row. It then upserts the compressed data with the file's HHmmss time as LOOKUP and overwrites
' UPDATED with the file's date, so GetTimeStamp returns that date text followed by the time.
' Downloads decompress the stored text into key.rtf, and the shared backup download switches TBL
' to RtfTemplateBackup through the private flag.
Imports velvatix.Helper
Imports velvatix.Helper.Context
''' <summary>
''' Keeps RTF templates compressed in velvatix_RFMSC under RtfTemplateFile, or RtfTemplateBackup
''' when _backup is set.
''' </summary>
Public Class RtfRepository
    Inherits RFMSCRepository

#Region "Access Database"

    ''' <summary>
    ''' This field is separate from the base class's private _DTB. Both take the current entity
    ''' code: the base field feeds the inherited queries and this one feeds the queries below.
    ''' </summary>
    Private _DTB As String = String.Empty

    Private _fileDate As String = String.Empty
    Private _fileTime As String = String.Empty

    Protected Overrides ReadOnly Property TBL As String
        Get
            If (_backup) Then
                Return RFMSC_TB.RtfTemplateBackup
            Else
                Return RFMSC_TB.RtfTemplateFile
            End If
        End Get
    End Property

    Private _backup As Boolean = False

    Public Sub New()
        MyBase.New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    Private Sub BackupTemplate(ByVal key As String)
        Try
            ' INSERT ... SELECT copies nothing when the key has no row yet. Failures are only
            ' logged, so an upload still goes ahead.
            Dim strSql As String = <Script>INSERT INTO velvatix_RFMSC (VELVATIX_DB, VELVATIX_TB, KEY_FIELDS, LOOKUP, UPDATED, PSM_DATA)
                             SELECT VELVATIX_DB, 'FLB' AS VELVATIX_TB,'<%= SqlStr(key & "_" & Now.ToDateTimeString) %>'  AS KEY_FIELDS, LOOKUP, UPDATED, PSM_DATA FROM velvatix_RFMSC 
                             WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlStr(key) %>'</Script>.Value.Trim
            SQLCommander.RunInsertUpdate(strSql, "", 0)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Function GetTimeStamp(key As String) As String
        Dim strSql As String = <Script>
                             SELECT UPDATED + LOOKUP FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlStr(key) %>'
                         </Script>.Value.Trim
        Return SQLCommander.GetScalarString(strSql, "")
    End Function


    Private Sub WriteUpdatedDate(key As String)
        ' Until an upload runs on this instance, _fileDate is empty and the date set by the save
        ' is kept.
        If String.IsNullOrEmpty(_fileDate) Then Return
        Dim strSql As String = <Script>
                             UPDATE velvatix_RFMSC SET UPDATED='<%= _fileDate %>' WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlStr(key) %>'
                         </Script>.Value.Trim
        SQLCommander.RunInsertUpdate(strSql, "", 0)
    End Sub
#End Region

    Public Sub UploadFile(FileName As String)
        If My.Computer.FileSystem.FileExists(FileName) Then
            Dim btArr As Byte()
            ' ReadWrite sharing lets a file that is still open in an editor be read, and CInt
            ' limits the size to the Integer range.
            Using fs As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                btArr = GZip.Stream2ByteArray(fs, CInt(fs.Length))
            End Using
            Dim strData As String = GZip.Compress(btArr)
            Dim mod_date As Date = My.Computer.FileSystem.GetFileInfo(FileName).LastWriteTime
            _fileDate = mod_date.ToSunDate
            _fileTime = String.Format("{0:HHmmss}", mod_date)
            Dim key As String = FileName.ShortFileName(True)
            ' The backup must run before the save so that it copies the previous content.
            ' WriteUpdatedDate must run after the save because the save stamps UPDATED with
            ' today's date.
            BackupTemplate(key)
            Me.SaveToRepositoryWithLookup(key, strData, False, StrUtilities.Nz(_fileTime, String.Format("{0:HHmmss}", Now)))
            WriteUpdatedDate(key)
            ALOG.Log(GetType(TMPLInfo).ToString, "Uploaded", String.Format("User {0} has uploaded word template '{1}'", velvatixContext.CurrentUserCode, FileName), "Upload")
        Else
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("File {0} doesn't exists"), FileName)
        End If
    End Sub

    Public Sub DownLoadTemplate(key As String)
        Dim TemplateName As String = GetTemplateName(key)
        ' An existing local copy is renamed to the key plus a timestamp, with no extension, so the
        ' download does not overwrite it.
        If (My.Computer.FileSystem.FileExists(TemplateName)) Then My.Computer.FileSystem.RenameFile(TemplateName, String.Format("{0}_{1:yyyy_MM_dd_hh_mm_ss}", key, Now))
        Dim encodedString As String = Me.LoadFromRepository(key, False)
        Dim btArr As Byte() = Compressor.Decompress2Bytes(encodedString)
        My.Computer.FileSystem.WriteAllBytes(TemplateName, btArr, False)
    End Sub

    Public Shared Function DownLoadBackupTemplate(key As String) As String
        Dim TemplateName As String = GetTemplateName(key)
        Dim r As New RtfRepository
        ' Only this flag switches TBL. The method reads the backup row but writes to the same path
        ' as a normal download, replacing any file already there.
        r._backup = True
        Dim btArr As Byte() = Compressor.Decompress2Bytes(r.LoadFromRepository(key, False))
        My.Computer.FileSystem.WriteAllBytes(TemplateName, btArr, False)
        Return TemplateName
    End Function


    Public Sub DeleteTemplate(ByVal key As String)
        Dim strSql As String = <Script>
                             DELETE velvatix_RFMSC WHERE VELVATIX_DB='<%= _DTB %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= SqlStr(key) %>'
                         </Script>.Value.Trim
        SQLCommander.RunInsertUpdate(strSql, "", 0)
        ALOG.Log(GetType(TMPLInfo).ToString, "Deleted", String.Format("User {0} has deleted word template '{1}'", velvatixContext.CurrentUserCode, key), "Delete")
    End Sub

    Public Shared Function GetTemplateName(pTemplateName As String) As String
        ' For the key Invoice this yields Invoice.rtf inside the template folder.
        Dim TmplName As String = pTemplateName & ".rtf"
        Return My.Computer.FileSystem.CombinePath(FlexcelRepository.GetTemplateFolder(), TmplName)
    End Function

    Public Shared Function GetReportFileName(ReportName As String) As String
        ' A report named Sales becomes Sales_ followed by the current date and 24-hour time to the
        ' second, with a .doc extension, inside the report folder.
        ReportName = String.Format("{0}_{1:yyyy_MM_dd_HHmmss}.{2}", ReportName, Now, "doc")
        ReportName = My.Computer.FileSystem.CombinePath(FlexcelRepository.GetReportFolder, ReportName)
        Return ReportName
    End Function
End Class
