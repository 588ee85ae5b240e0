' Stores layout text per layout id in three places: a local file, a server repository row under
' table tag "LAY", and resources built into the assembly. GetLayout checks them in that order. A
' local file counts only if it is newer than the server timestamp (when _AlwaysCheckNewLayout is
' set); a layout found on the server is written back to the local file. UploadLayout always writes
' the local file, but writes the compressed server copy only in design mode or when no server copy
' exists, and then stamps the row's UPDATED date.
Imports Csla
Imports System.Xml.Linq
Imports velvatix.Helper

Public Class LayoutRepository
    Inherits RFMSCRepository
    ''' <summary>
    ''' Shared by every instance in the process. When False, an existing local file is used without
    ''' asking the server.
    ''' </summary>
    Public Shared _AlwaysCheckNewLayout As Boolean = True
    ''' <summary>
    ''' Overridable so a subclass can place files elsewhere; GetFullBackupFileName and KeyAtServer
    ''' follow the same pattern.
    ''' </summary>
    Protected Overridable Function GetFullFileName(ByVal LayoutId As String) As String
        Return FileRepository.FullLayoutFileName(LayoutId)
    End Function
    Protected Overridable Function GetFullBackupFileName(ByVal LayoutId As String) As String
        ' The current time text from ToDateTimeString plus ".bak" is appended to the full file
        ' name, so each backup gets its own file next to the original.
        Return GetFullFileName(LayoutId) & Now.ToDateTimeString & ".bak"
    End Function
    Protected Overridable Function KeyAtServer(ByVal LayoutId As String) As String
        Return LayoutId
    End Function
    Public Sub ResetLayout(ByVal LayoutId As String)
        DeleteLayoutFile(LayoutId)
    End Sub
    Public Sub DeleteLayoutFile(ByVal LayoutId As String)
        Try
            ' An empty id is ignored, and delete errors are logged, never thrown.
            If String.IsNullOrEmpty(LayoutId) Then Return
            Dim LocalFileName As String = GetFullFileName(LayoutId)
            If My.Computer.FileSystem.FileExists(LocalFileName) Then
                My.Computer.FileSystem.DeleteFile(LocalFileName)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub BackupLayout(ByVal LayoutId As String)
        Try
            Dim LocalFileName As String = GetFullFileName(LayoutId)
            My.Computer.FileSystem.CopyFile(LocalFileName, GetFullBackupFileName(LayoutId))
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    Public Sub UploadLayout(ByVal LayoutId As String, ByVal layout As String)
        ' Nothing is written when either the id or the layout text is empty.
        If String.IsNullOrEmpty(layout) OrElse String.IsNullOrEmpty(LayoutId) Then Return
        Try
            Dim LocalFileName As String = GetFullFileName(LayoutId)
            My.Computer.FileSystem.WriteAllText(LocalFileName, layout, False)
            Dim key As String = KeyAtServer(LayoutId)
            ' Outside design mode, an existing server copy is left untouched, and only the local
            ' file changes.
            If Not Context.velvatixContext.DesignMode AndAlso DataExists(key) Then Return
            Dim DataCompressed As String = Compressor.Compress(layout)
            ' The current time as HHmmss goes with the compressed text as the lookup value.
            SaveToRepositoryWithLookup(key, DataCompressed, False, String.Format("{0:HHmmss}", Now))
            WriteUpdatedDate(key)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Function GetLayout(ByVal LayoutId As String) As String
        Dim LayoutText As String = GetLayoutFromLocalFolder(LayoutId)
        Dim IsFromServer As Boolean = False
        ' An empty local result means there is no file or the file is stale, so the server is
        ' tried next.
        If String.IsNullOrEmpty(LayoutText) Then
            IsFromServer = True
            LayoutText = GetLayoutFromServer(LayoutId)
        End If

        If String.IsNullOrEmpty(LayoutText) Then
            LayoutText = GetLayoutFromPrebuildResource(KeyAtServer(LayoutId))
        ElseIf IsFromServer Then
            Dim LocalFileName As String = GetFullFileName(LayoutId)
            My.Computer.FileSystem.WriteAllText(LocalFileName, LayoutText, False)
        End If
        Return LayoutText
    End Function
    Protected Overridable Function GetLayoutFromLocalFolder(ByVal LayoutId As String) As String
        Dim LocalFileName As String = GetFullFileName(LayoutId)
        Dim timestamp As String
        Dim msg As String
        If My.Computer.FileSystem.FileExists(LocalFileName) Then
            If _AlwaysCheckNewLayout Then
                timestamp = GetTimeStamp(LayoutId)
                TextLogger.Debug("Server time:{0}", timestamp)
                msg = My.Computer.FileSystem.GetFileInfo(LocalFileName).LastWriteTime.ToDateTimeString
                TextLogger.Debug("Local time:{0}", msg)
                ' Both sides are text, compared with VB string ordering, so they must share a
                ' format for the order to follow time. A local file newer than the server stamp is
                ' used; otherwise it is backed up and the server copy wins.
                If (timestamp < msg) Then
                    Return My.Computer.FileSystem.ReadAllText(LocalFileName)
                Else
                    BackupLayout(LayoutId)
                    Return String.Empty
                End If
            Else
                Return My.Computer.FileSystem.ReadAllText(LocalFileName)

            End If
        Else
            Return String.Empty
        End If
    End Function
    Public Function GetLayoutFromServer(ByVal LayoutId As String) As String
        LayoutId = KeyAtServer(LayoutId)
        If DataExists(LayoutId) Then
            Dim layout As String = LoadFromRepository(LayoutId, False)
            Return Compressor.Decompress(layout)
        Else
            Return String.Empty
        End If

    End Function


    Private Shared Function GetLayoutFromPrebuildResource(ByVal LayoutId As String) As String
        ' Resource names cannot hold dots, so "Orders.Grid" is looked up as "ORDERS_GRID".
        ' IgnoreCase is set on the shared ResourceManager.
        LayoutId = LayoutId.Trim.ToUpper
        Try
            My.Resources.Resources.ResourceManager.IgnoreCase = True
            Return My.Resources.Resources.ResourceManager.GetString(LayoutId.Replace(".", "_"))
        Catch ex As Exception
            TextLogger.Log("Layout {0} does not exists in prebuilt repository", LayoutId)
            TextLogger.Log(ex)
        End Try
        Return String.Empty
    End Function
    Private _DTB As String = String.Empty
    Protected Overrides ReadOnly Property TBL As String
        Get
            ' Table tag that picks this repository's rows in velvatix_RFMSC.
            Return "LAY"
        End Get
    End Property
    Public Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub
    Public Function GetTimeStamp(ByVal key As String) As String
        Dim sql As String
        ' The XElement's Value joins the added text; the key has each single quote doubled. The
        ' result is UPDATED followed by LOOKUP, which GetLayoutFromLocalFolder compares against
        ' the local file time.
        Dim x As New XElement("Script")
        x.Add("
                             SELECT UPDATED + LOOKUP FROM velvatix_RFMSC WHERE VELVATIX_DB='")
        x.Add(_DTB)
        x.Add("' AND VELVATIX_TB='")
        x.Add(TBL)
        x.Add("' AND KEY_FIELDS='")
        x.Add(If(key, String.Empty).Replace("'", "''"))
        x.Add("'
                         ")
        sql = x.Value.Trim
        Return SQLCommander.GetScalarString(sql, "")
    End Function
    Protected Sub WriteUpdatedDate(ByVal key As String)
        Dim sql As String
        Dim x As New XElement("Script")
        x.Add("
                             UPDATE velvatix_RFMSC SET UPDATED='")
        ' Writes today's date as yyyyMMdd for the row matching this business entity, table tag and
        ' key.
        x.Add(String.Format("{0:yyyyMMdd}", Now))
        x.Add("' WHERE VELVATIX_DB='")
        x.Add(_DTB)
        x.Add("' AND VELVATIX_TB='")
        x.Add(TBL)
        x.Add("' AND KEY_FIELDS='")
        x.Add(If(key, String.Empty).Replace("'", "''"))
        x.Add("'
                         ")
        sql = x.Value.Trim
        SQLCommander.RunInsertUpdate(sql, "", 0)
    End Sub

End Class
