Imports System.IO
Imports System.Net.Security
Imports System.Net.Sockets

Namespace Mail
''' <summary>
''' A connection to a POP3 mailbox (PopServer and Port, SSL when UseSSL): Connect signs in with
''' Username and Password (USER and PASS) and Disconnect signs out (QUIT). Each line sent and
''' received is raised as Trace.
''' </summary>
<Serializable()> _
Public Class Pop3MailClient
    Public Property PopServer As String = String.Empty
    Public Property Port As Integer = 110
    Public Property Username As String = String.Empty
    Public Property Password As String = String.Empty
    Public Property UseSSL As Boolean

    Public Event Trace As TraceHandler

    <NonSerialized()> Private _client As TcpClient
    <NonSerialized()> Private _reader As StreamReader
    <NonSerialized()> Private _writer As StreamWriter
    Private _state As Pop3ConnectionStateEnum = Pop3ConnectionStateEnum.None

    Public ReadOnly Property Pop3ConnectionState As Pop3ConnectionStateEnum
        Get
            Return _state
        End Get
    End Property

    ''' <summary>Connects and signs in; a reply other than +OK throws with the server's answer.</summary>
    Public Sub Connect()
        _client = New TcpClient(PopServer, Port)
        Dim stream As Stream = _client.GetStream()
        If UseSSL Then
            Dim ssl As New SslStream(stream, False)
            ssl.AuthenticateAsClient(PopServer)
            stream = ssl
        End If
        _reader = New StreamReader(stream, Text.Encoding.ASCII)
        _writer = New StreamWriter(stream, Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        _state = Pop3ConnectionStateEnum.Authorization
        ExpectOk(Nothing)
        ExpectOk("USER " & Username)
        ExpectOk("PASS " & Password)
        _state = Pop3ConnectionStateEnum.Connected
    End Sub

    ''' <summary>Signs out and closes the connection.</summary>
    Public Sub Disconnect()
        If _client Is Nothing Then Return
        Try
            If _client.Connected Then ExpectOk("QUIT")
        Finally
            _client.Close()
            _client = Nothing
            _state = Pop3ConnectionStateEnum.Disconnected
        End Try
    End Sub

    Private Sub ExpectOk(ByVal command As String)
        If command IsNot Nothing Then
            _writer.WriteLine(command)
            RaiseEvent Trace(If(command.StartsWith("PASS "), "PASS ****", command))
        End If
        Dim response As String = _reader.ReadLine()
        RaiseEvent Trace(response)
        If response Is Nothing OrElse Not response.StartsWith("+OK") Then
            Throw New IOException(String.Format("POP3 server {0}: {1}", PopServer, response))
        End If
    End Sub
End Class
End Namespace
