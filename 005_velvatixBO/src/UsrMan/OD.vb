Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Global.velvatix.UsrMan
''' <summary>
''' A user (operator): a row of velvatix_OD. The password is kept as a digest of the user id and
''' the password. Each change of a user's own password is dated in the user's password history, a
''' velvatix_RFMSC row of the server with table code PAH (UPDATED the date, PSM_DATA the digests
''' used before), which PS.UTR.GetPasswordAge reads; a reset by the administrator leaves the date
''' empty, so the user counts as never having logged in.
''' </summary>
<Serializable()> _
Public Class OD
    Inherits BusinessBase(Of OD)
    Implements IGenPartObject

    Friend Const HistoryTable As String = "PAH"

    Private _userId As String = String.Empty
    Private _name As String = String.Empty
    Private _roleId As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _email As String = String.Empty
    Private _defaultDashboard As String = String.Empty
    Private _isWebUser As String = String.Empty
    Private _ldapUserId As String = String.Empty
    Private _lang As String = String.Empty
    Private _printDrv As String = String.Empty
    Private _transDrv As String = String.Empty
    Private _workDrv As String = String.Empty

#Region " Business Properties "
    <DataObjectField(True, False)> _
    Public ReadOnly Property UserId() As String
        Get
            Return _userId
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            SetText(_name, value, "Name")
        End Set
    End Property

    Public Property RoleId() As String
        Get
            Return _roleId
        End Get
        Set(ByVal value As String)
            SetText(_roleId, value, "RoleId")
        End Set
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            SetText(_emplCode, value, "EmplCode")
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            SetText(_email, value, "Email")
        End Set
    End Property

    Public Property DefaultDashboard() As String
        Get
            Return _defaultDashboard
        End Get
        Set(ByVal value As String)
            SetText(_defaultDashboard, value, "DefaultDashboard")
        End Set
    End Property

    ''' <summary>
    ''' Stored as "Y" when set and as an empty string when clear.
    ''' </summary>
    Public Property IsWebUser() As Boolean
        Get
            Return _isWebUser = "Y"
        End Get
        Set(ByVal value As Boolean)
            SetText(_isWebUser, If(value, "Y", String.Empty), "IsWebUser")
        End Set
    End Property

    Public Property LDAPUserId() As String
        Get
            Return _ldapUserId
        End Get
        Set(ByVal value As String)
            SetText(_ldapUserId, value, "LDAPUserId")
        End Set
    End Property

    Public Property Lang() As String
        Get
            Return _lang
        End Get
        Set(ByVal value As String)
            SetText(_lang, value, "Lang")
        End Set
    End Property

    Public Property PrintDrv() As String
        Get
            Return _printDrv
        End Get
        Set(ByVal value As String)
            SetText(_printDrv, value, "PrintDrv")
        End Set
    End Property

    Public Property TransDrv() As String
        Get
            Return _transDrv
        End Get
        Set(ByVal value As String)
            SetText(_transDrv, value, "TransDrv")
        End Set
    End Property

    Public Property WorkDrv() As String
        Get
            Return _workDrv
        End Get
        Set(ByVal value As String)
            SetText(_workDrv, value, "WorkDrv")
        End Set
    End Property

    Private Sub SetText(ByRef field As String, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Equals(value) Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _userId
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "UserId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("UserId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RoleId")
        ValidationRules.AddRule(AddressOf OGInfoList.ContainsOG, "RoleId")
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function BlankOD() As OD
        Dim item As New OD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewOD(ByVal pUserId As String) As OD
        If KeyDuplicated(pUserId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pUserId)
        Return DataPortal.Create(Of OD)(New Criteria(pUserId))
    End Function

    Public Shared Function GetOD(ByVal pUserId As String) As OD
        Return DataPortal.Fetch(Of OD)(New Criteria(pUserId))
    End Function

    ''' <summary>
    ''' Deletes the user and the user's password history.
    ''' </summary>
    Public Shared Sub DeleteOD(ByVal pUserId As String)
        DataPortal.Delete(New Criteria(pUserId))
        ODInfoList.InvalidateCache()
    End Sub

    Public Shared Function Exists(ByVal pUserId As String) As Boolean
        Return ODInfoList.ContainsCode(pUserId)
    End Function

    Public Shared Function KeyDuplicated(ByVal pUserId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_OD WHERE USER_ID=@USER_ID"
                cm.Parameters.AddWithValue("@USER_ID", If(pUserId, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As OD
        Save = MyBase.Save()
        ODInfoList.InvalidateCache()
    End Function

    Public Function CloneOD(ByVal pUserId As String) As OD
        If KeyDuplicated(pUserId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pUserId)
        CloneOD = Clone()
        CloneOD._userId = pUserId
        CloneOD.MarkNew()
        CloneOD.ValidationRules.CheckRules()
    End Function
#End Region

#Region " Passwords "
    ''' <summary>
    ''' The current user changes the own password: the old one must be the stored one, the new one
    ''' must keep the password rules, and the change is dated in the user's password history.
    ''' </summary>
    Public Shared Sub ApplyNewPassword(ByVal pOldPassword As String, ByVal pNewPassword As String)
        Dim user As String = velvatixContext.CurrentUserCode
        If Not VerifyPassword(user, pOldPassword) Then ExceptionThower.BusinessRuleStop("The old password is not correct")
        Dim newDigest As String = Digest(user, pNewPassword)
        Dim rules As PasswordRules = PasswordRules.GetPasswordRules
        rules.CheckPassword(pNewPassword, ODInfoList.GetODInfo(user).RoleId)
        Dim history As List(Of String) = ReadHistory(user)
        Dim current As String = StoredDigest(user)
        If rules.DonotUseOldPassword AndAlso (newDigest = current OrElse history.Contains(newDigest)) Then
            ExceptionThower.BusinessRuleStop("The new password was used before")
        End If
        If Not String.IsNullOrEmpty(current) Then history.Add(current)
        WritePassword(user, newDigest, history, Today.ToSunDate)
    End Sub

    ''' <summary>
    ''' The administrator gives the user a new password, which must keep the password rules. The
    ''' history loses its date, so the user is asked to change it at the next login.
    ''' </summary>
    Public Sub ResetPassword(ByVal pNewPassword As String)
        If IsNew Then ExceptionThower.BusinessRuleStop("Please save the user first")
        PasswordRules.GetPasswordRules.CheckPassword(pNewPassword, _roleId)
        Dim history As List(Of String) = ReadHistory(_userId)
        Dim current As String = StoredDigest(_userId)
        If Not String.IsNullOrEmpty(current) Then history.Add(current)
        WritePassword(_userId, Digest(_userId, pNewPassword), history, String.Empty)
    End Sub

    ''' <summary>
    ''' True when the user is stored and the password is the user's; a user who never got a
    ''' password has none to match.
    ''' </summary>
    Friend Shared Function VerifyPassword(ByVal pUserId As String, ByVal pPassword As String) As Boolean
        Dim stored As String = StoredDigest(pUserId)
        Return Not String.IsNullOrEmpty(stored) AndAlso stored = Digest(pUserId, If(pPassword, String.Empty))
    End Function

    ''' <summary>
    ''' The date (yyyyMMdd) the user last changed the own password; empty when never.
    ''' </summary>
    Friend Shared Function PasswordChangedOn(ByVal pUserId As String) As String
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT UPDATED FROM velvatix_RFMSC WHERE VELVATIX_DB='' AND VELVATIX_TB=@TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@TB", HistoryTable)
                cm.Parameters.AddWithValue("@KEY_FIELDS", If(pUserId, String.Empty).Trim)
                Return StrUtilities.DNz(cm.ExecuteScalar, String.Empty).ToString.Trim
            End Using
        End Using
    End Function

    Private Shared Function Digest(ByVal pUserId As String, ByVal pPassword As String) As String
        Using sha As SHA256 = SHA256.Create()
            Dim bytes = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(If(pUserId, String.Empty).Trim.ToUpperInvariant & ":" & pPassword))
            Return String.Concat(bytes.Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    Private Shared Function StoredDigest(ByVal pUserId As String) As String
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PASSWORD FROM velvatix_OD WHERE USER_ID=@USER_ID"
                cm.Parameters.AddWithValue("@USER_ID", If(pUserId, String.Empty).Trim)
                Return StrUtilities.DNz(cm.ExecuteScalar, String.Empty).ToString.Trim
            End Using
        End Using
    End Function

    Private Shared Function ReadHistory(ByVal pUserId As String) As List(Of String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PSM_DATA FROM velvatix_RFMSC WHERE VELVATIX_DB='' AND VELVATIX_TB=@TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@TB", HistoryTable)
                cm.Parameters.AddWithValue("@KEY_FIELDS", pUserId.Trim)
                Dim data As String = StrUtilities.DNz(cm.ExecuteScalar, String.Empty).ToString
                Return data.Split({","c}, StringSplitOptions.RemoveEmptyEntries).ToList
            End Using
        End Using
    End Function

    Private Shared Sub WritePassword(ByVal pUserId As String, ByVal pDigest As String, ByVal pHistory As List(Of String), ByVal pChangedOn As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_OD SET PASSWORD=@PASSWORD WHERE USER_ID=@USER_ID"
                cm.Parameters.AddWithValue("@PASSWORD", pDigest)
                cm.Parameters.AddWithValue("@USER_ID", pUserId.Trim)
                If cm.ExecuteNonQuery = 0 Then ExceptionThower.BusinessRuleStop("User {0} is not defined", pUserId)
            End Using
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                cm.Parameters.AddWithValue("@VELVATIX_DB", String.Empty)
                cm.Parameters.AddWithValue("@VELVATIX_TB", HistoryTable)
                cm.Parameters.AddWithValue("@KEY_FIELDS", pUserId.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", String.Empty)
                cm.Parameters.AddWithValue("@UPDATED", pChangedOn)
                cm.Parameters.AddWithValue("@PSM_DATA", String.Join(",", pHistory))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "OD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ODInfoList.GetODInfoList
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetOD(id)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneOD(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public UserId As String
        Public Sub New(ByVal pUserId As String)
            UserId = If(pUserId, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _userId = criteria.UserId
        ValidationRules.CheckRules()
    End Sub

    ' A user who is not stored comes back new, with only the id.
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _userId = criteria.UserId
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_OD WHERE USER_ID=@USER_ID"
                cm.Parameters.AddWithValue("@USER_ID", criteria.UserId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _name = dr.GetString("NAME").Trim
                        _roleId = dr.GetString("ROLE_ID").Trim
                        _emplCode = dr.GetString("EMPL_CODE").Trim
                        _email = dr.GetString("EMAIL").Trim
                        _defaultDashboard = dr.GetString("DEFAULT_DASHBOARD").Trim
                        _isWebUser = dr.GetString("IS_WEB_USER").Trim
                        _ldapUserId = dr.GetString("LDAP_USER_ID").Trim
                        _lang = dr.GetString("LANG").Trim
                        _printDrv = dr.GetString("PRINT_DRV").Trim
                        _transDrv = dr.GetString("TRANS_DRV").Trim
                        _workDrv = dr.GetString("WORK_DRV").Trim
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
                cm.CommandText = "velvatix_OD_InsertUpdate"
                cm.Parameters.AddWithValue("@USER_ID", _userId.Trim)
                cm.Parameters.AddWithValue("@NAME", _name.Trim)
                cm.Parameters.AddWithValue("@ROLE_ID", _roleId.Trim)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@DEFAULT_DASHBOARD", _defaultDashboard.Trim)
                cm.Parameters.AddWithValue("@IS_WEB_USER", _isWebUser)
                cm.Parameters.AddWithValue("@LDAP_USER_ID", _ldapUserId.Trim)
                cm.Parameters.AddWithValue("@LANG", _lang.Trim)
                cm.Parameters.AddWithValue("@PRINT_DRV", _printDrv.Trim)
                cm.Parameters.AddWithValue("@TRANS_DRV", _transDrv.Trim)
                cm.Parameters.AddWithValue("@WORK_DRV", _workDrv.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_userId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_OD WHERE USER_ID=@USER_ID"
                cm.Parameters.AddWithValue("@USER_ID", criteria.UserId)
                cm.ExecuteNonQuery()
            End Using
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RFMSC WHERE VELVATIX_DB='' AND VELVATIX_TB=@TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@TB", HistoryTable)
                cm.Parameters.AddWithValue("@KEY_FIELDS", criteria.UserId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region
End Class
End Namespace
