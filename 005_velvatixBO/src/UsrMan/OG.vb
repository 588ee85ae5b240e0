Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' An operator group (role): a row of velvatix_OG. A user's RoleId names one; its permissions
''' in each business entity are an OP.
''' </summary>
<Serializable()> _
Public Class OG
    Inherits BusinessBase(Of OG)
    Implements IGenPartObject

    Private _roleId As String = String.Empty
    Private _roleName As String = String.Empty
    Private _passLen As Integer
    Private _pasInterval As Integer
    Private _defaultDashboard As String = String.Empty
    Private _defaultEntity As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    Public Property RoleName() As String
        Get
            Return _roleName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _roleName.Equals(value) Then
                _roleName = value
                PropertyHasChanged("RoleName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The least length of the passwords of the group's users.
    ''' </summary>
    Public Property PassLen() As Integer
        Get
            Return _passLen
        End Get
        Set(ByVal value As Integer)
            If _passLen <> value Then
                _passLen = value
                PropertyHasChanged("PassLen")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The days a password of the group's users stays valid.
    ''' </summary>
    Public Property PasInterval() As Integer
        Get
            Return _pasInterval
        End Get
        Set(ByVal value As Integer)
            If _pasInterval <> value Then
                _pasInterval = value
                PropertyHasChanged("PasInterval")
            End If
        End Set
    End Property

    Public Property DefaultDashboard() As String
        Get
            Return _defaultDashboard
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _defaultDashboard.Equals(value) Then
                _defaultDashboard = value
                PropertyHasChanged("DefaultDashboard")
            End If
        End Set
    End Property

    Public Property DefaultEntity() As String
        Get
            Return _defaultEntity
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _defaultEntity.Equals(value) Then
                _defaultEntity = value
                PropertyHasChanged("DefaultEntity")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _roleId
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RoleId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("RoleId", 10))
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function BlankOG() As OG
        Dim item As New OG
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewOG(ByVal pRoleId As String) As OG
        If KeyDuplicated(pRoleId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pRoleId)
        Return DataPortal.Create(Of OG)(New Criteria(pRoleId))
    End Function

    Public Shared Function GetOG(ByVal pRoleId As String) As OG
        Return DataPortal.Fetch(Of OG)(New Criteria(pRoleId))
    End Function

    Public Shared Sub DeleteOG(ByVal pRoleId As String)
        DataPortal.Delete(New Criteria(pRoleId))
        OGInfoList.InvalidateCache()
    End Sub

    Public Shared Function Exists(ByVal pRoleId As String) As Boolean
        Return OGInfoList.ContainsCode(pRoleId)
    End Function

    Public Shared Function KeyDuplicated(ByVal pRoleId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_OG WHERE ROLE_ID=@ROLE_ID"
                cm.Parameters.AddWithValue("@ROLE_ID", If(pRoleId, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As OG
        Save = MyBase.Save()
        OGInfoList.InvalidateCache()
    End Function

    Public Function CloneOG(ByVal pRoleId As String) As OG
        If KeyDuplicated(pRoleId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pRoleId)
        CloneOG = Clone()
        CloneOG._roleId = pRoleId
        CloneOG.MarkNew()
        CloneOG.ValidationRules.CheckRules()
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "OG"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return OGInfoList.GetOGInfoList
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetOG(id)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneOG(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public RoleId As String
        Public Sub New(ByVal pRoleId As String)
            RoleId = If(pRoleId, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _roleId = criteria.RoleId
        ValidationRules.CheckRules()
    End Sub

    ' A role that is not stored comes back new, with only its id.
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _roleId = criteria.RoleId
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_OG WHERE ROLE_ID=@ROLE_ID"
                cm.Parameters.AddWithValue("@ROLE_ID", criteria.RoleId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _roleName = dr.GetString("ROLE_NAME").Trim
                        _passLen = dr.GetInt32("PASS_LEN")
                        _pasInterval = dr.GetInt32("PAS_INTERVAL")
                        _defaultDashboard = dr.GetString("DEFAULT_DASHBOARD").Trim
                        _defaultEntity = dr.GetString("DEFAULT_ENTITY").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_OG_InsertUpdate"
                cm.Parameters.AddWithValue("@ROLE_ID", _roleId.Trim)
                cm.Parameters.AddWithValue("@ROLE_NAME", _roleName.Trim)
                cm.Parameters.AddWithValue("@PASS_LEN", _passLen)
                cm.Parameters.AddWithValue("@PAS_INTERVAL", _pasInterval)
                cm.Parameters.AddWithValue("@DEFAULT_DASHBOARD", _defaultDashboard.Trim)
                cm.Parameters.AddWithValue("@DEFAULT_ENTITY", _defaultEntity.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_roleId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_OG WHERE ROLE_ID=@ROLE_ID"
                cm.Parameters.AddWithValue("@ROLE_ID", criteria.RoleId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region
End Class
End Namespace
