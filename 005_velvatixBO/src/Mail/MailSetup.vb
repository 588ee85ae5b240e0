Imports velvatix.Helper
Imports velvatix.Helper.Mail

Namespace Mail

''' <summary>
''' The mail set-up of the business entity: the SMTP server mail leaves through, the POP3 mailbox
''' it is read from, the sender and copy addresses and the mail domain. It is kept as one entry of
''' the entity's MLS repository (velvatix_RFMSC), saved with the repository's Encrypt flag. The
''' mail set-up screen edits it as its business object.
''' </summary>
<Serializable()> _
Public Class MailSetup
    Inherits Csla.Core.BusinessBase
    Implements IGenPartObject

    Private Const Key As String = "MailSetup"

    Public Property SMTP As New SMTPProxy
    Public Property POP3 As New Pop3MailClient
    Public Property SenderEmail As String = String.Empty
    Public Property CcEmail As String = String.Empty
    Public Property Domain As String = String.Empty

    Private Sub New()
    End Sub

    Private Shared Function Repository() As RFMSCRepository
        Return New RFMSCRepository("MLS")
    End Function

    Public Shared Function Exists() As Boolean
        Return Repository.DataExists(Key)
    End Function

    ''' <summary>The stored set-up of the current entity, or an empty one.</summary>
    Public Shared Function GetMailSetup() As MailSetup
        Dim setup As New MailSetup
        If Not Exists() Then Return setup
        Dim x As XElement = XElement.Parse(Repository.LoadFromRepository(Key, True))
        setup.SenderEmail = x.@SenderEmail
        setup.CcEmail = x.@CcEmail
        setup.Domain = x.@Domain
        setup.SMTP = New SMTPProxy With {.Host = x.@SmtpHost, .Port = CInt(x.@SmtpPort), .UserName = x.@SmtpUser, .Password = x.@SmtpPassword,
                                         .UsingSSL = CBool(x.@SmtpSSL), .AuthenticationRequired = CBool(x.@SmtpAuthentication)}
        setup.POP3 = New Pop3MailClient With {.PopServer = x.@PopServer, .Port = CInt(x.@PopPort), .Username = x.@PopUser,
                                              .Password = x.@PopPassword, .UseSSL = CBool(x.@PopSSL)}
        Return setup
    End Function

    Public Function Save() As MailSetup
        Dim x As XElement = <MailSetup SenderEmail=<%= SenderEmail %> CcEmail=<%= CcEmail %> Domain=<%= Domain %>
                                SmtpHost=<%= SMTP.Host %> SmtpPort=<%= SMTP.Port %> SmtpUser=<%= SMTP.UserName %> SmtpPassword=<%= SMTP.Password %>
                                SmtpSSL=<%= SMTP.UsingSSL %> SmtpAuthentication=<%= SMTP.AuthenticationRequired %>
                                PopServer=<%= POP3.PopServer %> PopPort=<%= POP3.Port %> PopUser=<%= POP3.Username %>
                                PopPassword=<%= POP3.Password %> PopSSL=<%= POP3.UseSSL %>/>
        Repository.SaveToRepository(Key, x.ToString, True)
        Return Me
    End Function

    ''' <summary>The address mail is sent from: the current user's, else the sender's, else the SMTP account.</summary>
    Public Function SenderAddress() As String
        Dim own As String = UsrMan.ODInfoList.GetODInfo(Context.velvatixContext.CurrentUserCode).Email.Trim
        Return own.Nz(SenderEmail).Nz(SMTP.UserName)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return Key
    End Function

#Region " IGenPartObject "
    ''' <summary>The set-up is amended and its connections tested; there is one for the entity.</summary>
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return New String() {"Amend", "|", "Test"}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MailSetup"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetMailSetup()
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return GetMailSetup()
    End Function
#End Region

End Class

End Namespace
