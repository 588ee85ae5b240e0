Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO

Namespace Global.velvatix.UsrMan
''' <summary>
''' The OPs of every group and entity, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class OPInfoList
    Inherits ReadOnlyListBase(Of OPInfoList, OPInfo)

    Private Shared _list As OPInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetOPInfoList() As OPInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of OPInfoList)(New FilterCriteria())
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pRoleId As String, ByVal pDtb As String) As Boolean
        Return GetOPInfoList().Any(Function(info) info.RoleId.Equals(If(pRoleId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) AndAlso
                                       info.Dtb.Equals(If(pDtb, String.Empty).Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_OP ORDER BY ROLE_ID, DTB"
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(OPInfo.GetOPInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
