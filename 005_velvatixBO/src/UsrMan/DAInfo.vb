Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' Read-only copy of one data access group, an item of DAInfoList.
''' </summary>
<Serializable()> _
Public Class DAInfo
    Inherits ReadOnlyBase(Of DAInfo)
    Implements IInfo

    Private _dagId As String = String.Empty
    Private _name As String = String.Empty
    Private _ei As String = String.Empty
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

    Public ReadOnly Property Ei() As String
        Get
            Return _ei
        End Get
    End Property

    ''' <summary>
    ''' True when the role is one of the group's roles.
    ''' </summary>
    Public Function HasRole(ByVal pRoleId As String) As Boolean
        Return DA.RoleList(_roles).Contains(If(pRoleId, String.Empty).Trim, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Whether the role sees the group's items: a listed role does when the group includes, an
    ''' unlisted one when it excludes.
    ''' </summary>
    Public Function CanAccess(ByVal pRoleId As String) As Boolean
        Return HasRole(pRoleId) Xor _ei.Equals("E", StringComparison.OrdinalIgnoreCase)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _dagId
    End Function

#Region " IInfo "
    Private ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _dagId
        End Get
    End Property

    Private ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _dagId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _name
        End Get
    End Property

    Private Sub InvalidateCache() Implements IInfo.InvalidateCache
        DAInfoList.InvalidateCache()
    End Sub

    Private Function Key() As String Implements IInfo.Key
        Return _dagId
    End Function

    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand
#End Region

    Friend Shared Function GetDAInfo(ByVal dr As SafeDataReader) As DAInfo
        Return New DAInfo() With {._dagId = dr.GetString("DAG_ID").Trim, ._name = dr.GetString("NAME").Trim,
            ._ei = dr.GetString("EI").Trim, ._roles = dr.GetString("ROLES").Trim}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
