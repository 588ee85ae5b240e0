Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' Read-only list of the CER rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class CERInfoList
    Inherits ReadOnlyListBase(Of CERInfoList, CERInfo)

    Private Shared _list As CERInfoList
    Private Shared _dic As Dictionary(Of String, CERInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetCERInfoList() As CERInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As CERInfoList = DataPortal.Fetch(Of CERInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, CERInfo)
                For Each info As CERInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, CERInfo)
        GetCERInfoList()
        Return _dic
    End Function

    ''' <summary>RetInfo is filled when the key is found and left as it was otherwise.</summary>
    Public Shared Function ContainsCode(ByVal cerNo As String, Optional ByRef RetInfo As CERInfo = Nothing) As Boolean
        Dim found As CERInfo = Nothing
        If Not GetDic().TryGetValue(cerNo, found) Then Return False
        RetInfo = found
        Return True
    End Function

    ''' <summary>The rows as stored now (the cache is reloaded first), as one table.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of CERInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetCERInfoList(), Nothing, LoadOption.OverwriteChanges)}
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
                cm.CommandText = "SELECT * FROM velvatix_EAM_CER WHERE DTB=@DTB ORDER BY CER_NO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(CERInfo.GetCERInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
