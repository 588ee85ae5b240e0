Namespace Mail
''' <summary>
''' A received mail message: the MailMessage fields plus the header values that ParseMailHeader
''' reads into it.
''' </summary>
Public Class RxMailMessage
    Inherits System.Net.Mail.MailMessage

    Public Property ContentDescription As String
    Public Property ContentId As String
    Public Property ContentType As System.Net.Mime.ContentType
    Public Property DeliveredTo As System.Net.Mail.MailAddress
    Public Property MessageId As String
    Public Property MimeVersion As String
    Public Property Size As Long
    Public Property ReturnPath As System.Net.Mail.MailAddress
    ''' <summary>
    ''' Values of the header lines that have no field of their own.
    ''' </summary>
    Public ReadOnly Property UnknowHeaderlines As New List(Of String)

    ''' <summary>
    ''' Reads a Content-Type value ("text/plain; charset=utf-8"); a value that does not parse
    ''' leaves ContentType as it was.
    ''' </summary>
    Public Sub SetContentTypeFields(ByVal contentTypeText As String)
        Try
            ContentType = New System.Net.Mime.ContentType(contentTypeText.Trim().TrimEnd(";"c))
        Catch ex As FormatException
        End Try
    End Sub
End Class
End Namespace
