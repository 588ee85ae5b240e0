Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' Read-only copy of one operator group, an item of OGInfoList.
''' </summary>
<Serializable()> _
Public Class OGInfo
    Inherits ReadOnlyBase(Of OGInfo)
    Implements IInfo

    Private _roleId As String = String.Empty
    Private _roleName As String = String.Empty
    Private _passLen As Integer
    Private _pasInterval As Integer
    Private _defaultDashboard As String = String.Empty
    Private _defaultEntity As String = String.Empty

    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    Public ReadOnly Property RoleName() As String
        Get
            Return _roleName
        End Get
    End Property

    Public ReadOnly Property PassLen() As Integer
        Get
            Return _passLen
        End Get
    End Property

    Public ReadOnly Property PasInterval() As Integer
        Get
            Return _pasInterval
        End Get
    End Property

    Public ReadOnly Property DefaultDashboard() As String
        Get
            Return _defaultDashboard
        End Get
    End Property

    Public ReadOnly Property DefaultEntity() As String
        Get
            Return _defaultEntity
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _roleId
    End Function

#Region " IInfo "
    Private ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _roleId
        End Get
    End Property

    Private ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _roleId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _roleName
        End Get
    End Property

    Private Sub InvalidateCache() Implements IInfo.InvalidateCache
        OGInfoList.InvalidateCache()
    End Sub

    Private Function Key() As String Implements IInfo.Key
        Return _roleId
    End Function

    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand
#End Region

    Private Sub New()
        ' require use of factory methods
    End Sub

    Friend Shared Function GetOGInfo(ByVal dr As SafeDataReader) As OGInfo
        Return New OGInfo() With {._roleId = dr.GetString("ROLE_ID").Trim, ._roleName = dr.GetString("ROLE_NAME").Trim,
            ._passLen = dr.GetInt32("PASS_LEN"), ._pasInterval = dr.GetInt32("PAS_INTERVAL"),
            ._defaultDashboard = dr.GetString("DEFAULT_DASHBOARD").Trim, ._defaultEntity = dr.GetString("DEFAULT_ENTITY").Trim}
    End Function

    ''' <summary>
    ''' A role that is not defined: only its id.
    ''' </summary>
    Friend Shared Function EmptyOGInfo(ByVal pRoleId As String) As OGInfo
        Return New OGInfo() With {._roleId = If(pRoleId, String.Empty)}
    End Function
End Class
End Namespace
