Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only list of the IB rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class IBInfoList
    Inherits ReadOnlyListBase(Of IBInfoList, IBInfo)

    Private Shared _list As IBInfoList
    Private Shared _dic As Dictionary(Of String, IBInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetIBInfoList() As IBInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As IBInfoList = DataPortal.Fetch(Of IBInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, IBInfo)
                For Each info As IBInfo In fresh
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

    Private Shared Function GetDic() As Dictionary(Of String, IBInfo)
        GetIBInfoList()
        Return _dic
    End Function

    ''' <summary>The cache is keyed by "ItemCode:Location"; RetInfo is filled when found.</summary>
    Public Shared Function ContainsCode(ByVal itemCode As String, ByVal location As String, Optional ByRef RetInfo As IBInfo = Nothing) As Boolean
        Return GetDic().TryGetValue(String.Format("{0}:{1}", itemCode, location), RetInfo)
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
                cm.CommandText = "SELECT * FROM velvatix_PB_IB WHERE DTB=@DTB ORDER BY ITEM_CODE, LOCATION"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(IBInfo.GetIBInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
