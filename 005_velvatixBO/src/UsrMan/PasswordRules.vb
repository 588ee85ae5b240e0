Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Csla
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' The password rules of the server: one row of velvatix_PASSWORD_RULES. Until they are saved
''' every rule is off and the age is not limited.
''' </summary>
<Serializable()> _
Public Class PasswordRules
    Inherits BusinessBase(Of PasswordRules)
    Implements IGenPartObject

    Private Const RulesId As String = "DEFAULT"

    Private _minimumPasswordLength As Integer
    Private _maximumPasswordAge As Integer
    Private _mustHaveLowerCaseLetter As Boolean
    Private _mustHaveUpperCaseLetter As Boolean
    Private _mustHaveNumber As Boolean
    Private _mustHaveSpecialSymbol As Boolean
    Private _donotUseOldPassword As Boolean
    Private _changePasswordInTheFirstLogin As Boolean

#Region " Business Properties "
    Public Property MinimumPasswordLength() As Integer
        Get
            Return _minimumPasswordLength
        End Get
        Set(ByVal value As Integer)
            If _minimumPasswordLength <> value Then
                _minimumPasswordLength = value
                PropertyHasChanged("MinimumPasswordLength")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Days after which a password must be changed; 0 for no limit.
    ''' </summary>
    Public Property MaximumPasswordAge() As Integer
        Get
            Return _maximumPasswordAge
        End Get
        Set(ByVal value As Integer)
            If _maximumPasswordAge <> value Then
                _maximumPasswordAge = value
                PropertyHasChanged("MaximumPasswordAge")
            End If
        End Set
    End Property

    Public Property MustHaveLowerCaseLetter() As Boolean
        Get
            Return _mustHaveLowerCaseLetter
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_mustHaveLowerCaseLetter, value, "MustHaveLowerCaseLetter")
        End Set
    End Property

    Public Property MustHaveUpperCaseLetter() As Boolean
        Get
            Return _mustHaveUpperCaseLetter
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_mustHaveUpperCaseLetter, value, "MustHaveUpperCaseLetter")
        End Set
    End Property

    Public Property MustHaveNumber() As Boolean
        Get
            Return _mustHaveNumber
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_mustHaveNumber, value, "MustHaveNumber")
        End Set
    End Property

    Public Property MustHaveSpecialSymbol() As Boolean
        Get
            Return _mustHaveSpecialSymbol
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_mustHaveSpecialSymbol, value, "MustHaveSpecialSymbol")
        End Set
    End Property

    Public Property DonotUseOldPassword() As Boolean
        Get
            Return _donotUseOldPassword
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_donotUseOldPassword, value, "DonotUseOldPassword")
        End Set
    End Property

    Public Property ChangePasswordInTheFirstLogin() As Boolean
        Get
            Return _changePasswordInTheFirstLogin
        End Get
        Set(ByVal value As Boolean)
            SetFlag(_changePasswordInTheFirstLogin, value, "ChangePasswordInTheFirstLogin")
        End Set
    End Property

    Private Sub SetFlag(ByRef field As Boolean, ByVal value As Boolean, ByVal propertyName As String)
        If field <> value Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return RulesId
    End Function

    ''' <summary>
    ''' Stops with the first rule the password breaks. The least length is the larger of the rules'
    ''' and the one of the user's operator group.
    ''' </summary>
    Public Sub CheckPassword(ByVal pPassword As String, ByVal pRoleId As String)
        If pPassword Is Nothing Then pPassword = String.Empty
        Dim minLength As Integer = Math.Max(_minimumPasswordLength, OGInfoList.GetOGInfo(pRoleId).PassLen)
        If pPassword.Length < minLength Then ExceptionThower.BusinessRuleStop("The password must have at least {0} characters", minLength)
        If _mustHaveLowerCaseLetter AndAlso Not pPassword.Any(AddressOf Char.IsLower) Then ExceptionThower.BusinessRuleStop("The password must have a lower case letter")
        If _mustHaveUpperCaseLetter AndAlso Not pPassword.Any(AddressOf Char.IsUpper) Then ExceptionThower.BusinessRuleStop("The password must have an upper case letter")
        If _mustHaveNumber AndAlso Not pPassword.Any(AddressOf Char.IsDigit) Then ExceptionThower.BusinessRuleStop("The password must have a number")
        If _mustHaveSpecialSymbol AndAlso Not pPassword.Any(Function(c) Not Char.IsLetterOrDigit(c)) Then ExceptionThower.BusinessRuleStop("The password must have a special symbol")
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' The stored rules, read afresh on each call.
    ''' </summary>
    Public Shared Function GetPasswordRules() As PasswordRules
        Return DataPortal.Fetch(Of PasswordRules)(New Criteria())
    End Function

    Public Shared Function Exists() As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PASSWORD_RULES WHERE RULES_ID=@RULES_ID"
                cm.Parameters.AddWithValue("@RULES_ID", RulesId)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' An edit still open is applied first.
    ''' </summary>
    Public Overrides Function Save() As PasswordRules
        ApplyEdit()
        Return MyBase.Save()
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Amend}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "PasswordRules"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return New List(Of PasswordRules) From {Me}
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetPasswordRules()
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return Clone()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PASSWORD_RULES WHERE RULES_ID=@RULES_ID"
                cm.Parameters.AddWithValue("@RULES_ID", RulesId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _minimumPasswordLength = dr.GetInt32("MIN_LENGTH")
                        _maximumPasswordAge = dr.GetInt32("MAX_AGE")
                        _mustHaveLowerCaseLetter = dr.GetString("MUST_LOWER") = "Y"
                        _mustHaveUpperCaseLetter = dr.GetString("MUST_UPPER") = "Y"
                        _mustHaveNumber = dr.GetString("MUST_NUMBER") = "Y"
                        _mustHaveSpecialSymbol = dr.GetString("MUST_SYMBOL") = "Y"
                        _donotUseOldPassword = dr.GetString("NO_OLD_PASSWORD") = "Y"
                        _changePasswordInTheFirstLogin = dr.GetString("CHANGE_FIRST_LOGIN") = "Y"
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_PasswordRules_InsertUpdate"
                cm.Parameters.AddWithValue("@RULES_ID", RulesId)
                cm.Parameters.AddWithValue("@MIN_LENGTH", _minimumPasswordLength)
                cm.Parameters.AddWithValue("@MAX_AGE", _maximumPasswordAge)
                cm.Parameters.AddWithValue("@MUST_LOWER", Flag(_mustHaveLowerCaseLetter))
                cm.Parameters.AddWithValue("@MUST_UPPER", Flag(_mustHaveUpperCaseLetter))
                cm.Parameters.AddWithValue("@MUST_NUMBER", Flag(_mustHaveNumber))
                cm.Parameters.AddWithValue("@MUST_SYMBOL", Flag(_mustHaveSpecialSymbol))
                cm.Parameters.AddWithValue("@NO_OLD_PASSWORD", Flag(_donotUseOldPassword))
                cm.Parameters.AddWithValue("@CHANGE_FIRST_LOGIN", Flag(_changePasswordInTheFirstLogin))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Private Shared Function Flag(ByVal value As Boolean) As String
        Return If(value, "Y", String.Empty)
    End Function
#End Region
End Class
End Namespace
