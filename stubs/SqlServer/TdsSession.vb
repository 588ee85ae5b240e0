' Part of the SQL Server stand-in (see Program.vb): one client connection. It reads TDS requests
' (PRELOGIN, LOGIN7, SQL batch, RPC, transaction manager, attention), runs their statements on its
' own MariaDB connection and answers with TDS tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Data.SqlTypes
Imports MySqlConnector
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Namespace SqlServer

    Friend Class TdsSession
        Private Const PRELOGIN As Byte = &H12
        Private Const LOGIN7 As Byte = &H10
        Private Const SQLBATCH As Byte = &H1
        Private Const RPC As Byte = &H3
        Private Const ATTENTION As Byte = &H6
        Private Const TRANSACTION_MANAGER As Byte = &HE
        Private Const DONE As Byte = &HFD
        Private Const DONEPROC As Byte = &HFE
        Private Const DONEINPROC As Byte = &HFF
        Private Const PACKET_SIZE As Integer = 4096

        Private Shared _lastSpid As Integer = 50
        Private ReadOnly _client As TcpClient
        Private ReadOnly _stream As NetworkStream
        Private ReadOnly _mariaDbSocket As String
        Private ReadOnly _spid As Integer = Threading.Interlocked.Increment(_lastSpid)
        Private _db As MySqlConnection
        Private _tx As MySqlTransaction
        Private _txDescriptor As Byte() = {}
        Private _noCount As Boolean
        Private _reply As TdsWriter

        Public Sub New(client As TcpClient, mariaDbSocket As String)
            _client = client
            _stream = client.GetStream
            _mariaDbSocket = mariaDbSocket
        End Sub

        Public Sub Run()
            Try
                Do
                    Dim type, status As Byte
                    Dim payload = ReadMessage(type, status)
                    If payload Is Nothing Then Exit Do
                    _reply = New TdsWriter
                    If (status And &H18) <> 0 Then ResetSession()
                    Select Case type
                        Case PRELOGIN : PreLoginReply()
                        Case LOGIN7 : If Not Login(New PayloadReader(payload)) Then Send(_reply.ToArray) : Exit Do
                        Case SQLBATCH : Batch(payload)
                        Case RPC : RemoteCall(New PayloadReader(payload))
                        Case TRANSACTION_MANAGER : TransactionRequest(New PayloadReader(payload))
                        Case ATTENTION : _reply.Done(DONE, TdsWriter.DONE_ATTN, 0, 0)
                        Case Else : Exit Do
                    End Select
                    Send(_reply.ToArray)
                Loop
            Catch ex As IOException
            Catch ex As ObjectDisposedException
            Finally
                If _db IsNot Nothing Then _db.Dispose()
                _client.Close()
            End Try
        End Sub

#Region " Packets "

        Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
            Dim data As New MemoryStream
            Dim header(7) As Byte
            Dim first = True
            Do
                If Not ReadFully(header) Then Return Nothing
                If first Then type = header(0) : status = header(1) : first = False
                Dim body((header(2) * 256 + header(3)) - 9) As Byte
                If Not ReadFully(body) Then Return Nothing
                data.Write(body, 0, body.Length)
            Loop Until (header(1) And 1) = 1
            Return data.ToArray
        End Function

        Private Function ReadFully(buffer As Byte()) As Boolean
            Dim got = 0
            While got < buffer.Length
                Dim n = _stream.Read(buffer, got, buffer.Length - got)
                If n = 0 Then Return False
                got += n
            End While
            Return True
        End Function

        Private Sub Send(message As Byte())
            Dim packetId = 1
            Dim offset = 0
            Do
                Dim size = Math.Min(PACKET_SIZE - 8, message.Length - offset)
                Dim isLast = offset + size >= message.Length
                Dim packet(size + 7) As Byte
                packet(0) = 4
                packet(1) = If(isLast, CByte(1), CByte(0))
                packet(2) = CByte((size + 8) >> 8) : packet(3) = CByte((size + 8) And &HFF)
                packet(4) = CByte(_spid >> 8) : packet(5) = CByte(_spid And &HFF)
                packet(6) = CByte(packetId And &HFF)
                Buffer.BlockCopy(message, offset, packet, 8, size)
                _stream.Write(packet, 0, packet.Length)
                offset += size
                packetId += 1
                If isLast Then Exit Do
            Loop
        End Sub

        ''' <summary>Reads the little-endian fields of a request.</summary>
        Private Class PayloadReader
            Public ReadOnly Data As Byte()
            Public Pos As Integer

            Public Sub New(data As Byte())
                Me.Data = data
            End Sub

            Public Sub SkipAllHeaders()
                Pos += BitConverter.ToInt32(Data, Pos)
            End Sub

            Public Function AtEnd() As Boolean
                Return Pos >= Data.Length
            End Function

            Public Function ReadByte() As Byte
                Pos += 1
                Return Data(Pos - 1)
            End Function

            Public Function ReadBytes(n As Integer) As Byte()
                Dim b(n - 1) As Byte
                Buffer.BlockCopy(Data, Pos, b, 0, n)
                Pos += n
                Return b
            End Function

            Public Function ReadUInt16() As Integer
                Pos += 2
                Return BitConverter.ToUInt16(Data, Pos - 2)
            End Function

            Public Function ReadInt32() As Integer
                Pos += 4
                Return BitConverter.ToInt32(Data, Pos - 4)
            End Function

            Public Function ReadUnicode(chars As Integer) As String
                Pos += chars * 2
                Return Encoding.Unicode.GetString(Data, Pos - chars * 2, chars * 2)
            End Function

            Public Function ReadBVarChar() As String
                Return ReadUnicode(ReadByte())
            End Function

            ''' <summary>A string at an offset and length (in characters) kept at position at.</summary>
            Public Function StringAt(at As Integer) As String
                Dim offset = BitConverter.ToUInt16(Data, at)
                Dim length = BitConverter.ToUInt16(Data, at + 2)
                Return Encoding.Unicode.GetString(Data, offset, length * 2)
            End Function
        End Class

#End Region

#Region " PRELOGIN and LOGIN7 "

        Private Sub PreLoginReply()
            ' VERSION, ENCRYPTION = 2 (not supported: no TLS at all), INSTOPT, THREADID, MARS = 0.
            Dim w = _reply.Writer
            Dim options = {New Byte() {0, 6}, New Byte() {1, 1}, New Byte() {2, 1}, New Byte() {3, 0}, New Byte() {4, 1}}
            Dim offset = options.Length * 5 + 1
            For Each o In options
                w.Write(o(0)) : w.Write(CByte(offset >> 8)) : w.Write(CByte(offset And &HFF)) : w.Write(CByte(0)) : w.Write(o(1))
                offset += o(1)
            Next
            w.Write(CByte(&HFF))
            w.Write(New Byte() {15, 0, 7, &HD0, 0, 0, 2, 0, 0})
        End Sub

        Private Function Login(r As PayloadReader) As Boolean
            Dim user = r.StringAt(40)
            Dim passwordBytes = Encoding.Unicode.GetBytes(r.StringAt(44))
            For i = 0 To passwordBytes.Length - 1
                Dim b = passwordBytes(i) Xor &HA5
                passwordBytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
            Next
            Dim database = r.StringAt(68)
            Dim packetSize = BitConverter.ToInt32(r.Data, 8)
            Dim cs As New MySqlConnectionStringBuilder With {
                .Server = _mariaDbSocket, .ConnectionProtocol = MySqlConnectionProtocol.UnixSocket,
                .UserID = user, .Password = Encoding.Unicode.GetString(passwordBytes), .Database = database,
                .AllowUserVariables = True, .CharacterSet = "utf8mb4", .Pooling = False, .NoBackslashEscapes = True}
            Try
                _db = New MySqlConnection(cs.ConnectionString)
                _db.Open()
            Catch ex As MySqlException
                If ex.Number = 1049 Then
                    _reply.Error(4060, 11, String.Format("Cannot open database ""{0}"" requested by the login. The login failed.", database), "")
                End If
                _reply.Error(18456, 14, String.Format("Login failed for user '{0}'.", user), "")
                _reply.Done(DONE, TdsWriter.DONE_ERROR, 0, 0)
                Return False
            End Try
            _reply.EnvChange(1, database, "master")
            _reply.EnvChangeBytes(7, TdsWriter.Collation, New Byte() {})
            _reply.EnvChange(2, "us_english", "")
            _reply.LoginAck()
            _reply.EnvChange(4, packetSize.ToString, PACKET_SIZE.ToString)
            _reply.Done(DONE, 0, 0, 0)
            Return True
        End Function

        ''' <summary>A pooled connection handed out again: nothing of the last user stays.</summary>
        Private Sub ResetSession()
            If _tx IsNot Nothing Then _tx.Rollback() : _tx = Nothing
            _noCount = False
            _reply.EnvChangeBytes(18, New Byte() {}, New Byte() {})
        End Sub

#End Region

#Region " Requests "

        Private Sub Batch(payload As Byte())
            Dim headers = BitConverter.ToInt32(payload, 0)
            Dim sql = Encoding.Unicode.GetString(payload, headers, payload.Length - headers)
            Try
                RunText(sql, Nothing, DONE)
            Catch ex As Exception
                ReplyError(ex, DONE)
            End Try
            _reply.EndWithLastDone()
        End Sub

        ''' <summary>sp_executesql (statement, declarations, values) or a stored procedure by name.</summary>
        Private Sub RemoteCall(r As PayloadReader)
            r.SkipAllHeaders()
            Dim nameLength = r.ReadUInt16
            Dim procName As String = Nothing
            Dim procId = 0
            If nameLength = &HFFFF Then procId = r.ReadUInt16 Else procName = r.ReadUnicode(nameLength)
            r.ReadUInt16() ' option flags
            Dim params As New List(Of KeyValuePair(Of TdsType, Object))
            Dim isOutput As New List(Of Boolean)
            Try
                While Not r.AtEnd AndAlso r.Data(r.Pos) <> &HFF AndAlso r.Data(r.Pos) <> &H80
                    Dim name = r.ReadBVarChar
                    isOutput.Add((r.ReadByte And 1) = 1)
                    Dim type = ReadTypeInfo(r)
                    type.Name = name
                    params.Add(New KeyValuePair(Of TdsType, Object)(type, ReadValue(r, type)))
                End While
                If procId = 10 OrElse String.Equals(procName, "sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    For Each p In params.Skip(2)
                        values(p.Key.Name) = p.Value
                    Next
                    RunText(CStr(params(0).Value), values, DONEINPROC)
                ElseIf procName IsNot Nothing Then
                    CallProcedure(procName, params, isOutput)
                Else
                    Throw New TdsError(2812, 16, String.Format("Could not find stored procedure with id {0}.", procId))
                End If
                _reply.ReturnStatus(0)
                _reply.Done(DONEPROC, 0, 0, 0)
            Catch ex As Exception
                ReplyError(ex, DONEINPROC)
                _reply.Done(DONEPROC, TdsWriter.DONE_ERROR, 0, 0)
            End Try
        End Sub

        Private Sub TransactionRequest(r As PayloadReader)
            r.SkipAllHeaders()
            Dim request = r.ReadUInt16
            Try
                Select Case request
                    Case 5 ' begin
                        Dim isolation = r.ReadByte
                        BeginTransaction(isolation)
                    Case 7, 8 ' commit, rollback
                        If _tx Is Nothing Then Throw New TdsError(3902, 16, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                        If request = 7 Then _tx.Commit() Else _tx.Rollback()
                        _tx = Nothing
                        _reply.EnvChangeBytes(CByte(If(request = 7, 9, 10)), New Byte() {}, _txDescriptor)
                        r.ReadBVarChar()
                        If Not r.AtEnd AndAlso (r.ReadByte And 1) = 1 Then BeginTransaction(r.ReadByte)
                    Case Else
                        Throw New TdsError(50000, 16, String.Format("Transaction request {0} is not supported.", request))
                End Select
                _reply.Done(DONE, 0, 0, 0)
            Catch ex As Exception
                ReplyError(ex, DONE)
            End Try
        End Sub

        Private Sub BeginTransaction(isolation As Byte)
            Dim levels = {Data.IsolationLevel.ReadCommitted, Data.IsolationLevel.ReadUncommitted, Data.IsolationLevel.ReadCommitted,
                          Data.IsolationLevel.RepeatableRead, Data.IsolationLevel.Serializable, Data.IsolationLevel.Snapshot}
            _tx = _db.BeginTransaction(levels(If(isolation < levels.Length, isolation, 0)))
            _txDescriptor = BitConverter.GetBytes(CLng(_spid) << 32 Or Environment.TickCount)
            _reply.EnvChangeBytes(8, _txDescriptor, New Byte() {})
        End Sub

        Private Sub ReplyError(ex As Exception, doneToken As Byte)
            Dim mysql = TryCast(ex, MySqlException)
            Dim tds = If(TryCast(ex, TdsError), If(mysql IsNot Nothing, ToSqlServerError(mysql), New TdsError(50000, 16, ex.Message)))
            If mysql Is Nothing AndAlso Not TypeOf ex Is TdsError Then Console.Error.WriteLine(ex)
            _reply.Error(tds.Number, tds.Class, tds.Message, "")
            _reply.Done(doneToken, TdsWriter.DONE_ERROR, 0, 0)
        End Sub

        ''' <summary>MariaDB's error numbers as SQL Server's, with MariaDB's text.</summary>
        Private Shared Function ToSqlServerError(ex As MySqlException) As TdsError
            Dim numbers As New Dictionary(Of Integer, Integer()) From {
                {1062, {2627, 14}}, {1146, {208, 16}}, {1054, {207, 16}}, {1064, {102, 15}},
                {1305, {2812, 16}}, {1050, {2714, 16}}, {1304, {2714, 16}}, {1048, {515, 16}},
                {1406, {8152, 16}}, {1451, {547, 16}}, {1452, {547, 16}}, {1213, {1205, 13}},
                {1205, {1222, 16}}, {1366, {245, 16}}, {1292, {241, 16}}, {1051, {3701, 11}}}
            Dim found As Integer() = Nothing
            If Not numbers.TryGetValue(ex.Number, found) Then found = {50000, 16}
            Return New TdsError(found(0), CByte(found(1)), ex.Message)
        End Function

#End Region

#Region " Running statements "

        Private Sub RunText(sql As String, params As IDictionary(Of String, Object), doneToken As Byte)
            Dim translator As New TSqlTranslator(params, AddressOf IsStringColumn)
            RunStatements(TSqlTranslator.Parse(sql), translator, params, doneToken)
        End Sub

        ''' <summary>
        ''' IF and BEGIN...END run here, their predicate on MariaDB; every other statement is
        ''' translated and run on MariaDB as it comes.
        ''' </summary>
        Private Sub RunStatements(statements As IEnumerable(Of TSqlStatement), translator As TSqlTranslator, params As IDictionary(Of String, Object), doneToken As Byte)
            For Each stmt In statements
                If TypeOf stmt Is IfStatement Then
                    Dim ifStmt = DirectCast(stmt, IfStatement)
                    Dim sql = "SELECT CASE WHEN " & translator.TranslatePredicate(ifStmt) & " THEN 1 ELSE 0 END"
                    Dim isTrue As Boolean
                    Using cmd = NewCommand(sql, params)
                        isTrue = Convert.ToInt32(cmd.ExecuteScalar) = 1
                    End Using
                    If isTrue Then
                        RunStatements({ifStmt.ThenStatement}, translator, params, doneToken)
                    ElseIf ifStmt.ElseStatement IsNot Nothing Then
                        RunStatements({ifStmt.ElseStatement}, translator, params, doneToken)
                    End If
                ElseIf TypeOf stmt Is BeginEndBlockStatement Then
                    RunStatements(DirectCast(stmt, BeginEndBlockStatement).StatementList.Statements, translator, params, doneToken)
                ElseIf TypeOf stmt Is PredicateSetStatement Then
                    Dim setStmt = DirectCast(stmt, PredicateSetStatement)
                    If (setStmt.Options And SetOptions.NoCount) <> 0 Then _noCount = setStmt.IsOn
                Else
                    Dim curCmd As UShort = 0
                    If TypeOf stmt Is InsertStatement Then curCmd = &HC3
                    If TypeOf stmt Is DeleteStatement Then curCmd = &HC4
                    If TypeOf stmt Is UpdateStatement Then curCmd = &HC5
                    Execute(translator.Translate(stmt), params, curCmd, doneToken)
                End If
            Next
        End Sub

        Private Function NewCommand(sql As String, params As IEnumerable(Of KeyValuePair(Of String, Object))) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, _db, _tx)
            If params IsNot Nothing Then
                For Each p In params
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
            End If
            Return cmd
        End Function

        ''' <summary>Runs one MariaDB statement; its results and its row count go to the reply.</summary>
        Private Sub Execute(sql As String, params As IEnumerable(Of KeyValuePair(Of String, Object)), curCmd As UShort, doneToken As Byte)
            Dim countFlag = If(_noCount, 0US, TdsWriter.DONE_COUNT)
            Dim hadResult = False
            Dim affected As Integer
            Using cmd = NewCommand(sql, params)
                Using reader = cmd.ExecuteReader
                    Do
                        If reader.FieldCount > 0 Then
                            hadResult = True
                            Dim columns = ResultColumns(reader)
                            _reply.ColMetadata(columns)
                            Dim values(reader.FieldCount - 1) As Object
                            Dim rows = 0
                            While reader.Read
                                reader.GetValues(values)
                                _reply.Row(columns, values)
                                rows += 1
                            End While
                            _reply.Done(doneToken, TdsWriter.DONE_MORE Or countFlag, &HC1, rows)
                        End If
                    Loop While reader.NextResult
                    reader.Close()
                    affected = reader.RecordsAffected
                End Using
            End Using
            If curCmd <> 0 Then
                _reply.Done(doneToken, TdsWriter.DONE_MORE Or countFlag, curCmd, Math.Max(0, affected))
            ElseIf Not hadResult Then
                _reply.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
            End If
        End Sub

        Private Shared Function ResultColumns(reader As MySqlDataReader) As List(Of TdsType)
            Dim columns As New List(Of TdsType)
            For Each row As DataRow In reader.GetSchemaTable.Rows
                Dim size = If(IsDBNull(row("ColumnSize")), -1, Convert.ToInt32(row("ColumnSize")))
                Dim precision = If(IsDBNull(row("NumericPrecision")), 18, Convert.ToInt32(row("NumericPrecision")))
                Dim scale = If(IsDBNull(row("NumericScale")), 0, Convert.ToInt32(row("NumericScale")))
                Dim fromTable = Not String.IsNullOrEmpty(Convert.ToString(row("BaseTableName")))
                Dim column = TdsType.ForColumn(DirectCast(row("DataType"), Type), size, precision, scale, fromTable)
                column.Name = CStr(row("ColumnName"))
                columns.Add(column)
            Next
            Return columns
        End Function

        Private Function IsStringColumn(tables As IList(Of String), column As String) As Boolean
            If tables.Count = 0 Then Return False
            Dim names = String.Join(",", tables.Select(Function(t, i) "@t" & i))
            Dim sql = "SELECT COUNT(*) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND COLUMN_NAME = @c AND TABLE_NAME IN (" & names &
                ") AND DATA_TYPE IN ('char','varchar','tinytext','text','mediumtext','longtext')"
            Dim params = tables.Select(Function(t, i) New KeyValuePair(Of String, Object)("@t" & i, t)).ToList
            params.Add(New KeyValuePair(Of String, Object)("@c", column))
            Using cmd = NewCommand(sql, params)
                Return Convert.ToInt32(cmd.ExecuteScalar) > 0
            End Using
        End Function

        ''' <summary>
        ''' CALL with the parameters in the procedure's order; output parameters pass through user
        ''' variables and come back as RETURNVALUE tokens.
        ''' </summary>
        Private Sub CallProcedure(name As String, params As List(Of KeyValuePair(Of TdsType, Object)), isOutput As List(Of Boolean))
            name = name.Split("."c).Last.Trim("["c, "]"c)
            Dim declared As New List(Of String())
            Using cmd = NewCommand("SELECT r.ROUTINE_NAME, p.PARAMETER_NAME, p.PARAMETER_MODE FROM information_schema.ROUTINES r " &
                                   "LEFT JOIN information_schema.PARAMETERS p ON p.SPECIFIC_SCHEMA = r.ROUTINE_SCHEMA AND p.SPECIFIC_NAME = r.ROUTINE_NAME " &
                                   "WHERE r.ROUTINE_SCHEMA = DATABASE() AND r.ROUTINE_TYPE = 'PROCEDURE' AND r.ROUTINE_NAME = @n ORDER BY p.ORDINAL_POSITION",
                                   {New KeyValuePair(Of String, Object)("@n", name)})
                Using reader = cmd.ExecuteReader
                    While reader.Read
                        name = reader.GetString(0)
                        If Not reader.IsDBNull(1) Then declared.Add({reader.GetString(1), reader.GetString(2)})
                    End While
                End Using
            End Using
            If declared.Count = 0 AndAlso params.Count > 0 Then
                Throw New TdsError(2812, 16, String.Format("Could not find stored procedure '{0}'.", name))
            End If
            For Each p In params
                If Not declared.Any(Function(d) String.Equals(d(0), p.Key.Name, StringComparison.OrdinalIgnoreCase)) Then
                    Throw New TdsError(8145, 16, String.Format("{0} is not a parameter for procedure {1}.", p.Key.Name, name))
                End If
            Next
            Dim values As New List(Of KeyValuePair(Of String, Object))
            Dim args As New List(Of String)
            Dim outputs As New List(Of Integer)
            For i = 0 To declared.Count - 1
                Dim index = params.FindIndex(Function(p) String.Equals(p.Key.Name, declared(i)(0), StringComparison.OrdinalIgnoreCase))
                If index < 0 Then
                    Throw New TdsError(201, 16, String.Format("Procedure or function '{0}' expects parameter '{1}', which was not supplied.", name, declared(i)(0)))
                End If
                values.Add(New KeyValuePair(Of String, Object)("@p" & i, params(index).Value))
                If declared(i)(1) = "IN" Then
                    args.Add("@p" & i)
                Else
                    args.Add("@tds_out" & i)
                    Using cmd = NewCommand("SET @tds_out" & i & " = @p" & i, {values.Last})
                        cmd.ExecuteNonQuery()
                    End Using
                    If isOutput(index) Then outputs.Add(index)
                End If
            Next
            Execute("CALL `" & name & "`(" & String.Join(", ", args) & ")", values, &HC3, DONEINPROC)
            If outputs.Count = 0 Then Return
            Dim sql = "SELECT " & String.Join(", ", outputs.Select(Function(index) "@tds_out" & declared.FindIndex(Function(d) String.Equals(d(0), params(index).Key.Name, StringComparison.OrdinalIgnoreCase))))
            Using cmd = NewCommand(sql, Nothing)
                Using reader = cmd.ExecuteReader
                    reader.Read()
                    For i = 0 To outputs.Count - 1
                        _reply.ReturnValue(outputs(i), params(outputs(i)).Key, reader.GetValue(i))
                    Next
                End Using
            End Using
        End Sub

#End Region

#Region " Parameter types and values "

        Private Shared Function ReadTypeInfo(r As PayloadReader) As TdsType
            Dim id = r.ReadByte
            Select Case id
                Case TdsType.INTN, TdsType.BITN, TdsType.FLTN, TdsType.MONEYN, TdsType.DATETIMN, TdsType.GUIDTYPE
                    Return New TdsType(id, r.ReadByte)
                Case TdsType.DECIMALN, TdsType.NUMERICN
                    Return New TdsType(id, r.ReadByte, r.ReadByte, r.ReadByte)
                Case TdsType.BIGVARBIN, TdsType.BIGBINARY
                    Return New TdsType(id, r.ReadUInt16)
                Case TdsType.BIGVARCHR, TdsType.BIGCHAR, TdsType.NVARCHAR, TdsType.NCHAR
                    Dim type As New TdsType(id, r.ReadUInt16)
                    r.ReadBytes(5)
                    Return type
            End Select
            Throw New TdsError(50000, 16, String.Format("The SQL Server stand-in does not take parameters of TDS type 0x{0:X2}.", id))
        End Function

        Private Shared Function ReadValue(r As PayloadReader, type As TdsType) As Object
            Select Case type.TypeId
                Case TdsType.BIGVARBIN, TdsType.BIGBINARY, TdsType.BIGVARCHR, TdsType.BIGCHAR, TdsType.NVARCHAR, TdsType.NCHAR
                    Dim data As Byte()
                    If type.MaxLength = TdsType.MAXLEN Then
                        If BitConverter.ToUInt64(r.Data, r.Pos) = ULong.MaxValue Then r.Pos += 8 : Return DBNull.Value
                        r.Pos += 8
                        Dim chunks As New MemoryStream
                        Do
                            Dim size = r.ReadInt32
                            If size = 0 Then Exit Do
                            chunks.Write(r.ReadBytes(size), 0, size)
                        Loop
                        data = chunks.ToArray
                    Else
                        Dim size = r.ReadUInt16
                        If size = &HFFFF Then Return DBNull.Value
                        data = r.ReadBytes(size)
                    End If
                    If type.TypeId = TdsType.BIGVARBIN OrElse type.TypeId = TdsType.BIGBINARY Then Return data
                    If type.TypeId = TdsType.BIGVARCHR OrElse type.TypeId = TdsType.BIGCHAR Then Return Encoding.GetEncoding(28591).GetString(data)
                    Return Encoding.Unicode.GetString(data)
            End Select
            Dim length = r.ReadByte
            If length = 0 Then Return DBNull.Value
            Dim bytes = r.ReadBytes(length)
            Select Case type.TypeId
                Case TdsType.INTN
                    Select Case length
                        Case 1 : Return bytes(0)
                        Case 2 : Return BitConverter.ToInt16(bytes, 0)
                        Case 4 : Return BitConverter.ToInt32(bytes, 0)
                        Case Else : Return BitConverter.ToInt64(bytes, 0)
                    End Select
                Case TdsType.BITN
                    Return bytes(0) <> 0
                Case TdsType.FLTN
                    Return If(length = 4, CDbl(BitConverter.ToSingle(bytes, 0)), BitConverter.ToDouble(bytes, 0))
                Case TdsType.MONEYN
                    If length = 4 Then Return BitConverter.ToInt32(bytes, 0) / 10000D
                    Return ((CLng(BitConverter.ToInt32(bytes, 0)) << 32) Or BitConverter.ToUInt32(bytes, 4)) / 10000D
                Case TdsType.DATETIMN
                    If length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(bytes, 0)).AddMinutes(BitConverter.ToUInt16(bytes, 2))
                    Dim ticks = CLng(BitConverter.ToUInt32(bytes, 4)) * 100000L \ 3
                    Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(bytes, 0)).AddTicks(((ticks + 5000) \ 10000) * 10000)
                Case TdsType.DECIMALN, TdsType.NUMERICN
                    Dim data(3) As Integer
                    For i = 0 To (length - 1) \ 4 - 1
                        data(i) = BitConverter.ToInt32(bytes, 1 + i * 4)
                    Next
                    Return New SqlDecimal(type.Precision, type.Scale, bytes(0) = 1, data).Value
                Case TdsType.GUIDTYPE
                    Return New Guid(bytes)
            End Select
            Return DBNull.Value
        End Function

#End Region

    End Class

End Namespace
