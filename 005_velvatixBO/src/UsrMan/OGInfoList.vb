Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO

Namespace Global.velvatix.UsrMan
''' <summary>
''' The operator groups, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class OGInfoList
    Inherits ReadOnlyListBase(Of OGInfoList, OGInfo)

    Private Shared _list As OGInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetOGInfoList() As OGInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of OGInfoList)(New FilterCriteria())
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pRoleId As String, Optional ByRef RetInfo As OGInfo = Nothing) As Boolean
        For Each info As OGInfo In GetOGInfoList()
            If info.RoleId.Equals(If(pRoleId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = OGInfo.EmptyOGInfo(pRoleId)
        Return False
    End Function

    ''' <summary>
    ''' Never Nothing: a role that is not defined gets an empty info.
    ''' </summary>
    Public Shared Function GetOGInfo(ByVal pRoleId As String) As OGInfo
        Dim info As OGInfo = Nothing
        ContainsCode(pRoleId, info)
        Return info
    End Function

    ''' <summary>
    ''' Validation rule: an empty role passes; any other must be a defined group.
    ''' </summary>
    Public Shared Function ContainsOG(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(Helper.SatResourceProxy.ResStr("NOSUCHITEM"), Helper.SatResourceProxy.ResStr("OG"), value)
        Return False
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
                    cm.CommandText = "SELECT * FROM velvatix_OG ORDER BY ROLE_ID"
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(OGInfo.GetOGInfo(dr))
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
