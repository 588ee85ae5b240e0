Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' The permissions of an operator group in one business entity: a row of velvatix_OP with its
''' default permission, and its lines (OPDList) in velvatix_OPD. The lines offer every function of
''' the business objects (each class that a screen edits, and its standard commands) and keep
''' any other key stored before; only lines with a permission are stored.
''' </summary>
<Serializable()> _
Public Class OP
    Inherits BusinessBase(Of OP)
    Implements IGenPartObject

    Private _roleId As String = String.Empty
    Private _dtb As String = String.Empty
    Private _defaultPermission As String = "Y"
    Private _opdList As New OPDList

    <DataObjectField(True, False)> _
    Public ReadOnly Property RoleId() As String
        Get
            Return _roleId
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Dtb() As String
        Get
            Return _dtb
        End Get
    End Property

    ''' <summary>
    ''' "Y" or "N": the permission of a key that has no line or whose line has none.
    ''' </summary>
    Public Property DefaultPermission() As String
        Get
            Return _defaultPermission
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            value = value.Trim.ToUpper
            If Not _defaultPermission.Equals(value) Then
                _defaultPermission = value
                PropertyHasChanged("DefaultPermission")
            End If
        End Set
    End Property

    Public ReadOnly Property OPDList() As OPDList
        Get
            Return _opdList
        End Get
    End Property

    Public Overrides ReadOnly Property IsDirty() As Boolean
        Get
            Return MyBase.IsDirty OrElse _opdList.IsDirty
        End Get
    End Property

    Public Overrides ReadOnly Property IsValid() As Boolean
        Get
            Return MyBase.IsValid AndAlso _opdList.IsValid
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _roleId, _dtb)
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RoleId")
        ValidationRules.AddRule(AddressOf OGInfoList.ContainsOG, "RoleId")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Dtb")
        ValidationRules.AddRule(AddressOf BO.PS.DBInfoList.ContainsDB, "Dtb")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("DefaultPermission", "^[YN]$"))
    End Sub

    ''' <summary>
    ''' The functions of the business objects: for each class a screen edits (an IGenPartObject of
    ''' velvatix.BO), the class itself and each of the standard commands on it.
    ''' </summary>
    Private Shared Function Functions() As List(Of OPD)
        Dim lines As New List(Of OPD)
        Dim actions = {String.Empty}.Concat(Action.StandardReferenceCommands().Where(Function(cmd) cmd <> "|")).ToList
        For Each t As Type In GetType(OP).Assembly.GetTypes().Where(Function(c) c.IsClass AndAlso Not c.IsAbstract AndAlso GetType(IGenPartObject).IsAssignableFrom(c)).OrderBy(Function(c) c.FullName)
            Dim moduleName As String = t.Namespace.Split("."c).Last
            For Each cmd As String In actions
                lines.Add(OPD.NewOPD(moduleName, t.FullName, cmd))
            Next
        Next
        Return lines
    End Function

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function BlankOP() As OP
        Dim item As New OP
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewOP(ByVal pRoleId As String, ByVal pDtb As String) As OP
        If KeyDuplicated(pRoleId, pDtb) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pRoleId & ":" & pDtb)
        Return DataPortal.Create(Of OP)(New Criteria(pRoleId, pDtb))
    End Function

    Public Shared Function GetOP(ByVal pRoleId As String, ByVal pDtb As String) As OP
        Return DataPortal.Fetch(Of OP)(New Criteria(pRoleId, pDtb))
    End Function

    Public Shared Sub DeleteOP(ByVal pRoleId As String, ByVal pDtb As String)
        DataPortal.Delete(New Criteria(pRoleId, pDtb))
        OPInfoList.InvalidateCache()
        Permission.InvalidateCache()
    End Sub

    Public Shared Function Exists(ByVal pRoleId As String, ByVal pDtb As String) As Boolean
        Return OPInfoList.ContainsCode(pRoleId, pDtb)
    End Function

    Public Shared Function KeyDuplicated(ByVal pRoleId As String, ByVal pDtb As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_OP WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
                cm.Parameters.AddWithValue("@ROLE_ID", If(pRoleId, String.Empty).Trim)
                cm.Parameters.AddWithValue("@DTB", If(pDtb, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As OP
        Save = MyBase.Save()
        OPInfoList.InvalidateCache()
        Permission.InvalidateCache()
    End Function

    Public Function CloneOP(ByVal pRoleId As String, ByVal pDtb As String) As OP
        If KeyDuplicated(pRoleId, pDtb) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pRoleId & ":" & pDtb)
        CloneOP = Clone()
        CloneOP._roleId = If(pRoleId, String.Empty).Trim
        CloneOP._dtb = If(pDtb, String.Empty).Trim
        CloneOP.MarkNew()
        CloneOP.ValidationRules.CheckRules()
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "OP"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return OPInfoList.GetOPInfoList
    End Function

    ''' <summary>
    ''' The id is "role:entity".
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = (id & ":").Split(":"c)
        Return GetOP(parts(0), parts(1))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim parts As String() = (newId & ":").Split(":"c)
        Return CloneOP(parts(0), parts(1))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public RoleId As String
        Public Dtb As String
        Public Sub New(ByVal pRoleId As String, ByVal pDtb As String)
            RoleId = If(pRoleId, String.Empty).Trim
            Dtb = If(pDtb, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _roleId = criteria.RoleId
        _dtb = criteria.Dtb
        FillLines(New List(Of OPD))
        ValidationRules.CheckRules()
    End Sub

    ' Permissions that are not stored come back new, with the key and every function.
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _roleId = criteria.RoleId
        _dtb = criteria.Dtb
        Dim stored As New List(Of OPD)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_OP WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
                cm.Parameters.AddWithValue("@ROLE_ID", _roleId)
                cm.Parameters.AddWithValue("@DTB", _dtb)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _defaultPermission = dr.GetString("DEFAULT_PERMISSION").Trim
                        MarkOld()
                    End If
                End Using
            End Using
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_OPD WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB ORDER BY POS"
                cm.Parameters.AddWithValue("@ROLE_ID", _roleId)
                cm.Parameters.AddWithValue("@DTB", _dtb)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        stored.Add(OPD.GetOPD(dr))
                    End While
                End Using
            End Using
        End Using
        FillLines(stored)
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>
    ''' Every function, with the stored line where there is one, then the stored keys that are no
    ''' function of this build; numbered in that order.
    ''' </summary>
    Private Sub FillLines(ByVal stored As List(Of OPD))
        Dim byKey As Dictionary(Of String, OPD) = stored.GroupBy(Function(line) line.Id, StringComparer.OrdinalIgnoreCase).ToDictionary(Function(g) g.Key, Function(g) g.First, StringComparer.OrdinalIgnoreCase)
        _opdList = New OPDList
        For Each line As OPD In Functions()
            Dim found As OPD = Nothing
            If byKey.TryGetValue(line.Id, found) Then
                _opdList.Add(found)
                byKey.Remove(line.Id)
            Else
                _opdList.Add(line)
            End If
        Next
        For Each line As OPD In stored.Where(Function(l) byKey.ContainsKey(l.Id))
            _opdList.Add(line)
        Next
        For i As Integer = 0 To _opdList.Count - 1
            _opdList(i).SetPos(i + 1)
        Next
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_OP_InsertUpdate"
                cm.Parameters.AddWithValue("@ROLE_ID", _roleId)
                cm.Parameters.AddWithValue("@DTB", _dtb)
                cm.Parameters.AddWithValue("@DEFAULT_PERMISSION", _defaultPermission)
                cm.ExecuteNonQuery()
            End Using
            DeleteLines(cn, _roleId, _dtb)
            For Each line As OPD In _opdList.Where(Function(l) Not String.IsNullOrEmpty(l.Permission))
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_OPD_InsertUpdate"
                    cm.Parameters.AddWithValue("@ROLE_ID", _roleId)
                    cm.Parameters.AddWithValue("@DTB", _dtb)
                    cm.Parameters.AddWithValue("@PERMISSION_KEY", line.Id)
                    cm.Parameters.AddWithValue("@POS", line.Pos)
                    cm.Parameters.AddWithValue("@V_MODULE", line.velvatixModule)
                    cm.Parameters.AddWithValue("@V_FUNCTION", line.velvatixFunction)
                    cm.Parameters.AddWithValue("@V_ACTION", line.Action)
                    cm.Parameters.AddWithValue("@PERMISSION", line.Permission)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' The list tells its grid once, not once a line.
        _opdList.RaiseListChangedEvents = False
        For Each line As OPD In _opdList
            line.MarkSaved()
        Next
        _opdList.RaiseListChangedEvents = True
        _opdList.ResetBindings()
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_roleId, _dtb))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_OP WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
                cm.Parameters.AddWithValue("@ROLE_ID", criteria.RoleId)
                cm.Parameters.AddWithValue("@DTB", criteria.Dtb)
                cm.ExecuteNonQuery()
            End Using
            DeleteLines(cn, criteria.RoleId, criteria.Dtb)
        End Using
    End Sub

    Private Shared Sub DeleteLines(ByVal cn As ConnectionManager, ByVal pRoleId As String, ByVal pDtb As String)
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = "DELETE FROM velvatix_OPD WHERE ROLE_ID=@ROLE_ID AND DTB=@DTB"
            cm.Parameters.AddWithValue("@ROLE_ID", pRoleId)
            cm.Parameters.AddWithValue("@DTB", pDtb)
            cm.ExecuteNonQuery()
        End Using
    End Sub
#End Region
End Class
End Namespace
