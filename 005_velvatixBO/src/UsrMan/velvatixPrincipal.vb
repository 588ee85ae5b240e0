Imports System.Security.Principal
Imports Csla
Imports velvatix.Helper

Namespace Global.velvatix.UsrMan
''' <summary>
''' The user of the session. velvatixContext.CurrentUserCode reads the name of the principal kept
''' in the client context as "_Principal_" (on the desktop, of ApplicationContext.User); Login puts
''' one there, Logout takes it away. Its role is the user's operator group.
''' </summary>
<Serializable()> _
Public Class velvatixPrincipal
    Implements IPrincipal

    Private Const PrincipalKey As String = "_Principal_"
    Private ReadOnly _identity As IIdentity

    Private Sub New(ByVal identity As IIdentity)
        _identity = identity
    End Sub

    Public ReadOnly Property Identity() As IIdentity Implements IPrincipal.Identity
        Get
            Return _identity
        End Get
    End Property

    Public Function IsInRole(ByVal role As String) As Boolean Implements IPrincipal.IsInRole
        Return _identity.IsAuthenticated AndAlso ODInfoList.GetODInfo(_identity.Name).RoleId.Equals(role, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Makes the user the one of the session when the password is the user's. A user who has not
    ''' yet chosen the own password counts as never logged in (LocalContext "NeverLogin").
    ''' </summary>
    Public Shared Function Login(ByVal pUserId As String, ByVal pPassword As String) As Boolean
        If Not OD.VerifyPassword(pUserId, pPassword) Then Return False
        Dim user As String = ODInfoList.GetODInfo(pUserId).UserId
        SetPrincipal(New velvatixPrincipal(New GenericIdentity(user, "velvatix")))
        ApplicationContext.LocalContext(Database.NeverLogin) = String.IsNullOrEmpty(OD.PasswordChangedOn(user))
        Return True
    End Function

    ''' <summary>
    ''' Ends the session's user: the principal left is anonymous, and what was read for the user
    ''' (employee code, e-mail, permissions) is dropped.
    ''' </summary>
    Public Shared Sub Logout()
        SetPrincipal(New velvatixPrincipal(New GenericIdentity(String.Empty)))
        ApplicationContext.ClientContext.Remove(Database.EmplCode)
        ApplicationContext.ClientContext.Remove(Database.Email)
        ApplicationContext.LocalContext.Remove(Database.NeverLogin)
        Permission.InvalidateCache()
    End Sub

    Private Shared Sub SetPrincipal(ByVal principal As velvatixPrincipal)
        ApplicationContext.ClientContext(PrincipalKey) = principal
        ApplicationContext.User = principal
    End Sub
End Class
End Namespace
