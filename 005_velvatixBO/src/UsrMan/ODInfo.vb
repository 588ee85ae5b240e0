Imports Csla
Imports Csla.Data

Namespace Global.velvatix.UsrMan
''' <summary>
''' Read-only copy of one user, an item of ODInfoList.
''' </summary>
<Serializable()> _
Public Class ODInfo
    Inherits ReadOnlyBase(Of ODInfo)

    Private _userId As String = String.Empty
    Private _name As String = String.Empty
    Private _roleId As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _email As String = String.Empty
    Private _defaultDashboard As String = String.Empty
    Private _lang As String = String.Empty

    Public ReadOnly Property UserId() As String
        Get
            Return _userId
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property DefaultDashboard() As String
        Get
            Return _defaultDashboard
        End Get
    End Property

    Public ReadOnly Property Lang() As String
        Get
            Return _lang
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _userId
    End Function

    Friend Shared Function GetODInfo(ByVal dr As SafeDataReader) As ODInfo
        Return New ODInfo() With {._userId = dr.GetString("USER_ID").Trim, ._name = dr.GetString("NAME").Trim,
            ._roleId = dr.GetString("ROLE_ID").Trim, ._emplCode = dr.GetString("EMPL_CODE").Trim,
            ._email = dr.GetString("EMAIL").Trim, ._defaultDashboard = dr.GetString("DEFAULT_DASHBOARD").Trim,
            ._lang = dr.GetString("LANG").Trim}
    End Function

    ''' <summary>
    ''' A user with no definition: only the id, no role and no name.
    ''' </summary>
    Friend Shared Function EmptyODInfo(ByVal pUserId As String) As ODInfo
        Return New ODInfo() With {._userId = If(pUserId, String.Empty)}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
