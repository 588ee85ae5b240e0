Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' A data access group: a row of velvatix_DA. Items that name the group are seen by the operator
''' groups it lists (Ei "I", include) or by all but those (Ei "E", exclude); the listed roles are
''' kept in ROLES, separated by commas.
''' </summary>
<Serializable()> _
Public Class DA
    Inherits BusinessBase(Of DA)
    Implements IGenPartObject

    Private _dagId As String = String.Empty
    Private _name As String = String.Empty
    Private _ei As String = "I"
    Private _roles As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property DagId() As String
        Get
            Return _dagId
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _name.Equals(value) Then
                _name = value
                PropertyHasChanged("Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "I" when the listed groups are the ones that see the items, "E" when they are the ones that
    ''' do not.
    ''' </summary>
    Public Property Ei() As String
        Get
            Return _ei
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            value = value.Trim.ToUpper
            If Not _ei.Equals(value) Then
                _ei = value
                PropertyHasChanged("Ei")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The operator groups the group lists, as OGInfoList has them (a group no longer defined
    ''' shows only its id).
    ''' </summary>
    Public ReadOnly Property Og() As List(Of OGInfo)
        Get
            Return RoleList(_roles).Select(Function(role) OGInfoList.GetOGInfo(role)).ToList
        End Get
    End Property

    Public Sub AddDAOG(ByVal pRoleId As String)
        If String.IsNullOrEmpty(pRoleId) OrElse String.IsNullOrEmpty(pRoleId.Trim) Then Exit Sub
        Dim roles As List(Of String) = RoleList(_roles)
        If roles.Contains(pRoleId.Trim, StringComparer.OrdinalIgnoreCase) Then Exit Sub
        roles.Add(pRoleId.Trim)
        _roles = String.Join(",", roles)
        PropertyHasChanged("Og")
    End Sub

    Public Sub RemoveDAOG(ByVal pRoleId As String)
        Dim roles As List(Of String) = RoleList(_roles)
        If roles.RemoveAll(Function(role) role.Equals(If(pRoleId, String.Empty).Trim, StringComparison.OrdinalIgnoreCase)) = 0 Then Exit Sub
        _roles = String.Join(",", roles)
        PropertyHasChanged("Og")
    End Sub

    Friend Shared Function RoleList(ByVal pRoles As String) As List(Of String)
        Return If(pRoles, String.Empty).Split(","c).Select(Function(role) role.Trim).Where(Function(role) role.Length > 0).ToList
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _dagId
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "DagId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DagId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Ei", "^[IE]$"))
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function BlankDA() As DA
        Dim item As New DA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewDA(ByVal pDagId As String) As DA
        If KeyDuplicated(pDagId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pDagId)
        Return DataPortal.Create(Of DA)(New Criteria(pDagId))
    End Function

    Public Shared Function GetDA(ByVal pDagId As String) As DA
        Return DataPortal.Fetch(Of DA)(New Criteria(pDagId))
    End Function

    Public Shared Sub DeleteDA(ByVal pDagId As String)
        DataPortal.Delete(New Criteria(pDagId))
        DAInfoList.InvalidateCache()
    End Sub

    Public Shared Function Exists(ByVal pDagId As String) As Boolean
        Return DAInfoList.ContainsCode(pDagId)
    End Function

    Public Shared Function KeyDuplicated(ByVal pDagId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_DA WHERE DAG_ID=@DAG_ID"
                cm.Parameters.AddWithValue("@DAG_ID", If(pDagId, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As DA
        Save = MyBase.Save()
        DAInfoList.InvalidateCache()
    End Function

    Public Function CloneDA(ByVal pDagId As String) As DA
        If KeyDuplicated(pDagId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pDagId)
        CloneDA = Clone()
        CloneDA._dagId = pDagId
        CloneDA.MarkNew()
        CloneDA.ValidationRules.CheckRules()
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "DA"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return DAInfoList.GetDAInfoList
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetDA(id)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneDA(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public DagId As String
        Public Sub New(ByVal pDagId As String)
            DagId = If(pDagId, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _dagId = criteria.DagId
        ValidationRules.CheckRules()
    End Sub

    ' A group that is not stored comes back new, with only its id.
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _dagId = criteria.DagId
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_DA WHERE DAG_ID=@DAG_ID"
                cm.Parameters.AddWithValue("@DAG_ID", criteria.DagId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _name = dr.GetString("NAME").Trim
                        _ei = dr.GetString("EI").Trim
                        _roles = dr.GetString("ROLES").Trim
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
                cm.CommandText = "velvatix_DA_InsertUpdate"
                cm.Parameters.AddWithValue("@DAG_ID", _dagId.Trim)
                cm.Parameters.AddWithValue("@NAME", _name.Trim)
                cm.Parameters.AddWithValue("@EI", _ei)
                cm.Parameters.AddWithValue("@ROLES", _roles)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_dagId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_DA WHERE DAG_ID=@DAG_ID"
                cm.Parameters.AddWithValue("@DAG_ID", criteria.DagId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region
End Class
End Namespace
