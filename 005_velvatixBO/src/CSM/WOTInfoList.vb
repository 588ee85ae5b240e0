Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only list of the WOT rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class WOTInfoList
    Inherits ReadOnlyListBase(Of WOTInfoList, WOTInfo)

    Private Shared _list As WOTInfoList
    Private Shared _dic As Dictionary(Of String, WOTInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Shared Function GetWOTInfoList_Full() As WOTInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As WOTInfoList = DataPortal.Fetch(Of WOTInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, WOTInfo)
                For Each info As WOTInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    ''' <summary>The types the current user's data access group lets him see (see velvatix.UsrMan.DAG).</summary>
    Public Shared Function GetWOTInfoList() As WOTInfoList
        Dim result As New WOTInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each info As WOTInfo In GetWOTInfoList_Full()
            If UsrMan.DAG.CanAccess(info.Dag) Then result.Add(info)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    ''' <summary>The type of that code, seen or not; an empty one when it is not on file.</summary>
    Public Shared Function GetWOTInfo(ByVal woType As String) As WOTInfo
        Dim found As WOTInfo = Nothing
        If GetDic().TryGetValue(If(woType, String.Empty).Trim, found) Then Return found
        Return WOTInfo.EmptyWOTInfo()
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, WOTInfo)
        GetWOTInfoList_Full()
        Return _dic
    End Function

    ''' <summary>
    ''' Whether the type is on file and the user may see it; RetInfo is filled when it is on file and
    ''' left as it was otherwise.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal woType As String, Optional ByRef RetInfo As WOTInfo = Nothing) As Boolean
        Dim found As WOTInfo = Nothing
        If Not GetDic().TryGetValue(woType, found) Then Return False
        RetInfo = found
        Return UsrMan.DAG.CanAccess(found.Dag)
    End Function

    ''' <summary>The rows as stored now (the cache is reloaded first), as one table.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of WOTInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetWOTInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOT WHERE DTB=@DTB ORDER BY WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(WOTInfo.GetWOTInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
