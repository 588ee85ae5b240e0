Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Mail
    ''' <summary>
    ''' The tests' own mail servers on 127.0.0.1 (a free port): an SMTP server that keeps the text of
    ''' each message it receives, and a POP3 server that accepts one user and password. Each serves
    ''' one connection at a time on a background thread until disposed.
    ''' </summary>
    Friend Class MailServer
        Implements IDisposable

        Private ReadOnly _listener As New TcpListener(IPAddress.Loopback, 0)
        Private ReadOnly _pop3Password As String
        Public ReadOnly Messages As New List(Of String)

        ''' <param name="pop3Password">Nothing for an SMTP server, else the password a POP3 server accepts.</param>
        Public Sub New(Optional ByVal pop3Password As String = Nothing)
            _pop3Password = pop3Password
            _listener.Start()
            Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
            serving.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(_listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Private Sub Serve()
            Try
                Do
                    Using client As TcpClient = _listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                        Dim reader As New StreamReader(stream)
                        Dim writer As New StreamWriter(stream) With {.NewLine = vbCrLf, .AutoFlush = True}
                        If _pop3Password Is Nothing Then Smtp(reader, writer) Else Pop3(reader, writer)
                    End Using
                Loop
            Catch ex As Exception
                ' The listener was stopped.
            End Try
        End Sub

        Private Sub Smtp(ByVal reader As StreamReader, ByVal writer As StreamWriter)
            writer.WriteLine("220 localhost")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Return
                Select Case line.Split(" "c)(0).ToUpperInvariant
                    Case "DATA"
                        writer.WriteLine("354 go on")
                        Dim text As New Text.StringBuilder
                        Do
                            line = reader.ReadLine()
                            If line = "." Then Exit Do
                            text.AppendLine(line)
                        Loop
                        SyncLock Messages
                            Messages.Add(text.ToString)
                        End SyncLock
                        writer.WriteLine("250 kept")
                    Case "QUIT"
                        writer.WriteLine("221 bye")
                        Return
                    Case Else
                        writer.WriteLine("250 ok")
                End Select
            Loop
        End Sub

        Private Sub Pop3(ByVal reader As StreamReader, ByVal writer As StreamWriter)
            writer.WriteLine("+OK ready")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Return
                If line = "PASS " & _pop3Password OrElse line.StartsWith("USER ") Then
                    writer.WriteLine("+OK")
                ElseIf line = "QUIT" Then
                    writer.WriteLine("+OK bye")
                    Return
                Else
                    writer.WriteLine("-ERR refused")
                End If
            Loop
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _listener.Stop()
        End Sub
    End Class
End Namespace
