Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The user commands of the current entity, cached until a command is saved or deleted.
''' </summary>
<Serializable()> _
Public Class CMDInfoList
    Inherits ReadOnlyListBase(Of CMDInfoList, CMDInfo)

    Private Shared _list As CMDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetCMDInfoList() As CMDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of CMDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of CMDInfo)) As CMDInfoList
        Dim result As New CMDInfoList
        result.IsReadOnly = False
        For Each item As CMDInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of CMDInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetCMDInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pCmdId As String, ByVal pCmdSequence As String, Optional ByRef RetInfo As CMDInfo = Nothing) As Boolean
        For Each info As CMDInfo In GetCMDInfoList()
            If String.Equals(info.CmdId, pCmdId, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(info.CmdSequence, pCmdSequence, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = CMDInfo.EmptyCMDInfo(pCmdId, pCmdSequence)
        Return False
    End Function

    ''' <summary>The commands of the objects of one class (case ignored, as ToClassSchemaName gives it upper case).</summary>
    Public Shared Function GetCMDInfoListByObjType(ByVal pObjType As String) As CMDInfoList
        Return ListOf(From info In GetCMDInfoList() Where String.Equals(info.CmdContext, pObjType, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The sub commands of one command, by CmdSequence.</summary>
    Public Shared Function GetSubCMDInfos(ByVal pCmdId As String) As List(Of CMDInfo)
        Return (From info In GetCMDInfoList() Where String.Equals(info.CmdId, pCmdId, StringComparison.OrdinalIgnoreCase) Order By info.CmdSequence).ToList
    End Function

    ''' <summary>
    ''' The command of an ID "CmdId:CmdSequence". An ID of a CmdId alone that has no entry of an empty
    ''' CmdSequence gives the whole command: its first enabled sub command (else its first) with no
    ''' CmdSequence. RetInfo gets an entry with no CmdId (which runs nothing) when there is no such
    ''' command.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal ID As String, ByRef RetInfo As CMDInfo) As Boolean
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        If ContainsCode(parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty), RetInfo) Then Return True
        Dim subs As List(Of CMDInfo) = If(parts.Length > 1, New List(Of CMDInfo), GetSubCMDInfos(parts(0).Trim))
        If subs.Count > 0 Then
            RetInfo = If(subs.FirstOrDefault(Function(c) Not c.IsSuspended), subs(0)).WholeCommand
            Return True
        End If
        RetInfo = CMDInfo.EmptyCMDInfo(String.Empty, String.Empty)
        Return False
    End Function

    Public Shared Function GetCMDInfoByID(ByVal ID As String) As CMDInfo
        Dim info As CMDInfo = Nothing
        ContainsCode(ID, info)
        Return info
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_CMD WHERE DTB = @DTB ORDER BY CMD_ID, CMD_SEQUENCE"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(CMDInfo.GetCMDInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
