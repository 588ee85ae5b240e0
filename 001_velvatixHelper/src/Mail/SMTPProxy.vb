Imports System.Net.Mail

Namespace Mail
''' <summary>
''' The SMTP server that mail leaves through (its host and port, the account it signs in with when
''' AuthenticationRequired, SSL when UsingSSL), handed on to System.Net.Mail's SmtpClient.
''' </summary>
<Serializable()> _
Public Class SMTPProxy
    Public Property Host As String = String.Empty
    Public Property Port As Integer = 25
    Public Property UserName As String = String.Empty
    Public Property Password As String = String.Empty
    Public Property UsingSSL As Boolean
    Public Property AuthenticationRequired As Boolean

    ''' <summary>
    ''' Sends one message (an HTML body when it holds markup) to the addresses of pTo and pCc
    ''' (separated by commas or semicolons), with the files of pAttachments. Failures throw.
    ''' </summary>
    Public Sub Send(ByVal pFrom As String, ByVal pTo As String, ByVal pCc As String, ByVal pSubject As String, ByVal pBody As String,
                    Optional ByVal pAttachments As IEnumerable(Of String) = Nothing)
        Using message As New MailMessage()
            message.From = New MailAddress(pFrom)
            For Each address As MailAddress In If(pTo, String.Empty).Replace(";", ",").ToMailAddresses()
                message.To.Add(address)
            Next
            For Each address As MailAddress In If(pCc, String.Empty).Replace(";", ",").ToMailAddresses()
                message.CC.Add(address)
            Next
            message.Subject = If(pSubject, String.Empty)
            message.Body = If(pBody, String.Empty)
            message.IsBodyHtml = message.Body.Contains("<")
            If pAttachments IsNot Nothing Then
                For Each file As String In pAttachments.Where(Function(f) Not String.IsNullOrEmpty(f))
                    message.Attachments.Add(New Attachment(file))
                Next
            End If
            Send(message)
        End Using
    End Sub

    ''' <summary>Hands a message to the server.</summary>
    Public Sub Send(ByVal message As MailMessage)
        If String.IsNullOrEmpty(Host) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("SMTP host is not set"))
        Using client As New SmtpClient(Host, Port)
            client.EnableSsl = UsingSSL
            If AuthenticationRequired Then client.Credentials = New Net.NetworkCredential(UserName, Password)
            client.Send(message)
        End Using
    End Sub

    ''' <summary>
    ''' Sends a plain-text message whose Message-ID header is pMessageId; False when it could not be
    ''' sent, the reason written to the text log.
    ''' </summary>
    Public Function SendASCII(ByVal pFrom As String, ByVal pTo As String, ByVal pSubject As String, ByVal pBody As String, ByVal pMessageId As String) As Boolean
        Try
            Using message As New MailMessage(pFrom, pTo.Replace(";", ","), pSubject, pBody)
                message.BodyEncoding = Text.Encoding.ASCII
                If Not String.IsNullOrEmpty(pMessageId) Then message.Headers.Add("Message-ID", String.Format("<{0}@{1}>", pMessageId, Host))
                Send(message)
            End Using
            Return True
        Catch ex As Exception
            TextLogger.Log(ex)
            Return False
        End Try
    End Function
End Class
End Namespace
