' Stand-in for Microsoft SQL Server, which can't be had here. It listens on 127.0.0.1 and speaks TDS
' to the program's own System.Data.SqlClient (Mono's), unchanged: no encryption, SQL logins, SQL
' batches, sp_executesql and stored procedure calls with output parameters, transactions. Every
' statement is parsed as T-SQL, translated where MariaDB would not take it (TSqlTranslator) and run
' on a private MariaDB instance; every result comes from MariaDB.
'   mono SqlServer.exe [--port N] --mariadb <socket>
'   mono SqlServer.exe --register "<connection string>"
' The second stores the connection string for the current user where the program reads it
' (HKCU\Software\SPC-Technology\Lanletec, value C1VELVATIX, encrypted) and makes the key of the
' named connections beside it (Lanletec\Cons, which the query and command screens list), as a
' setup would.
' services.sh starts and stops it with its MariaDB.
Imports System.Net
Imports System.Net.Sockets

Namespace SqlServer

    Module Program

        Sub Main(args As String())
            Dim port = CInt(System.Configuration.ConfigurationManager.AppSettings("Port"))
            Dim mariaDbSocket As String = Nothing
            For i = 0 To args.Length - 2
                Select Case args(i)
                    Case "--port" : port = CInt(args(i + 1))
                    Case "--mariadb" : mariaDbSocket = args(i + 1)
                    Case "--register"
                        Call New velvatix.Helper.RegRepository().SaveToRepository("C1VELVATIX", args(i + 1), True)
                        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec\Cons").Close()
                        Return
                End Select
            Next
            Dim listener As New TcpListener(IPAddress.Loopback, port)
            listener.Start()
            Console.WriteLine("Listening on 127.0.0.1:{0}", port)
            Do
                Dim session As New TdsSession(listener.AcceptTcpClient, mariaDbSocket)
                Dim thread As New Threading.Thread(AddressOf session.Run) With {.IsBackground = True}
                thread.Start()
            Loop
        End Sub

    End Module

End Namespace
