Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only list of the ID rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class IDInfoList
    Inherits ReadOnlyListBase(Of IDInfoList, IDInfo)

    Private Shared _list As IDInfoList
    Private Shared _dic As Dictionary(Of String, IDInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetIDInfoList() As IDInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As IDInfoList = DataPortal.Fetch(Of IDInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, IDInfo)
                For Each info As IDInfo In fresh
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

    Private Shared Function GetDic() As Dictionary(Of String, IDInfo)
        GetIDInfoList()
        Return _dic
    End Function

    ''' <summary>The cache is keyed by "ItemCode:RecordNumber"; RetInfo is filled when found.</summary>
    Public Shared Function ContainsCode(ByVal itemCode As String, ByVal recordNumber As String, Optional ByRef RetInfo As IDInfo = Nothing) As Boolean
        Return GetDic().TryGetValue(String.Format("{0}:{1}", itemCode, recordNumber), RetInfo)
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
                cm.CommandText = "SELECT * FROM velvatix_PB_ID WHERE DTB=@DTB ORDER BY ITEM_CODE, RECORD_NUMBER"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(IDInfo.GetIDInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
