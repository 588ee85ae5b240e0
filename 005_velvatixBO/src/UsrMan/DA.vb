Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Global.velvatix.UsrMan
''' <summary>
''' Read-only copy of one data access group: a velvatix_RFMSC row of the server (empty VELVATIX_DB)
''' with table code DA, whose KEY_FIELDS is the group id, LOOKUP its name and PSM_DATA the roles
''' that may see its items, separated by commas.
''' </summary>
<Serializable()> _
Public Class DAInfo
    Inherits ReadOnlyBase(Of DAInfo)

    Private _dagId As String = String.Empty
    Private _name As String = String.Empty
    Private _roles As String = String.Empty

    Public ReadOnly Property DagId() As String
        Get
            Return _dagId
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    ''' <summary>
    ''' True when the role is one of the group's roles.
    ''' </summary>
    Public Function HasRole(ByVal pRoleId As String) As Boolean
        For Each role As String In _roles.Split(","c)
            If role.Trim.Equals(pRoleId, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _dagId
    End Function

    Friend Shared Function GetDAInfo(ByVal dr As SafeDataReader) As DAInfo
        Return New DAInfo() With {._dagId = dr.GetString("KEY_FIELDS").Trim, ._name = dr.GetString("LOOKUP").Trim, ._roles = dr.GetString("PSM_DATA").Trim}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class

''' <summary>
''' The data access groups, cached in a shared field until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class DAInfoList
    Inherits ReadOnlyListBase(Of DAInfoList, DAInfo)

    Friend Const VELVATIX_TB As String = "DA"
    Private Shared _list As DAInfoList
    Private Shared _lockObj As New Object

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetDAInfoList() As DAInfoList
        If _list Is Nothing Then _list = DataPortal.Fetch(Of DAInfoList)(New FilterCriteria())
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pDagId As String, Optional ByRef RetInfo As DAInfo = Nothing) As Boolean
        For Each info As DAInfo In GetDAInfoList()
            If info.DagId.Equals(If(pDagId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Validation rule: an empty group passes; any other must be a defined group.
    ''' </summary>
    Public Shared Function ContainsDAG(ByVal Target As Object, ByVal e As Csla.Validation.RuleArgs) As Boolean
        Dim value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(value) OrElse ContainsCode(value) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("DAG"), value)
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
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", String.Empty)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(DAInfo.GetDAInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class

''' <summary>
''' Data access check of the current user.
''' </summary>
Public Module DAG
    ''' <summary>
    ''' An item with no group, or with a group that is not defined, is seen by everyone; a defined
    ''' group's items are seen by the roles the group lists.
    ''' </summary>
    Public Function CanAccess(ByVal pDag As String) As Boolean
        If String.IsNullOrEmpty(pDag) OrElse String.IsNullOrEmpty(pDag.Trim) Then Return True
        Dim info As DAInfo = Nothing
        If Not DAInfoList.ContainsCode(pDag, info) Then Return True
        Return info.HasRole(ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId)
    End Function
End Module
End Namespace
