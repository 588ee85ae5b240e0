' Part of the SQL Server stand-in (see Program.vb): the tokens of a TDS 7.4 reply, and the SQL Server
' column types that results and output parameters are sent with.
Imports System.IO
Imports System.Text
Imports System.Data.SqlTypes

Namespace SqlServer

    ''' <summary>
    ''' A column or parameter type as TDS describes it: the type byte, its maximum length (bytes, or
    ''' &amp;HFFFF for the MAX types), precision and scale.
    ''' </summary>
    Friend Class TdsType
        Public Const INTN As Byte = &H26
        Public Const BITN As Byte = &H68
        Public Const FLTN As Byte = &H6D
        Public Const MONEYN As Byte = &H6E
        Public Const DATETIMN As Byte = &H6F
        Public Const DECIMALN As Byte = &H6A
        Public Const NUMERICN As Byte = &H6C
        Public Const GUIDTYPE As Byte = &H24
        Public Const BIGVARBIN As Byte = &HA5
        Public Const BIGVARCHR As Byte = &HA7
        Public Const BIGBINARY As Byte = &HAD
        Public Const BIGCHAR As Byte = &HAF
        Public Const NVARCHAR As Byte = &HE7
        Public Const NCHAR As Byte = &HEF
        Public Const MAXLEN As Integer = &HFFFF

        Public Name As String = String.Empty
        Public TypeId As Byte
        Public MaxLength As Integer
        Public Precision As Byte
        Public Scale As Byte

        Public Sub New(typeId As Byte, maxLength As Integer, Optional precision As Byte = 0, Optional scale As Byte = 0)
            Me.TypeId = typeId
            Me.MaxLength = maxLength
            Me.Precision = precision
            Me.Scale = scale
        End Sub

        ''' <summary>
        ''' The type SQL Server gives a result column of this CLR type. A computed BIGINT (COUNT(*),
        ''' which MariaDB counts in 64 bits) goes back as int, as SQL Server's COUNT does.
        ''' </summary>
        Public Shared Function ForColumn(clrType As Type, size As Integer, precision As Integer, scale As Integer, fromTable As Boolean) As TdsType
            Select Case Type.GetTypeCode(clrType)
                Case TypeCode.Boolean : Return New TdsType(BITN, 1)
                Case TypeCode.Byte, TypeCode.SByte : Return New TdsType(INTN, 1)
                Case TypeCode.Int16 : Return New TdsType(INTN, 2)
                Case TypeCode.Int32, TypeCode.UInt16 : Return New TdsType(INTN, 4)
                Case TypeCode.Int64 : Return New TdsType(INTN, If(fromTable, 8, 4))
                Case TypeCode.UInt32, TypeCode.UInt64 : Return New TdsType(INTN, 8)
                Case TypeCode.Single : Return New TdsType(FLTN, 4)
                Case TypeCode.Double : Return New TdsType(FLTN, 8)
                Case TypeCode.Decimal
                    Dim p = Math.Max(1, Math.Min(38, precision))
                    Return New TdsType(DECIMALN, 17, CByte(p), CByte(Math.Max(0, Math.Min(p, scale))))
                Case TypeCode.DateTime : Return New TdsType(DATETIMN, 8)
            End Select
            If clrType Is GetType(Byte()) Then
                Return New TdsType(BIGVARBIN, If(size > 0 AndAlso size <= 8000, size, MAXLEN))
            End If
            If clrType Is GetType(Guid) Then Return New TdsType(GUIDTYPE, 16)
            Return New TdsType(NVARCHAR, If(size > 0 AndAlso size <= 4000, size * 2, MAXLEN))
        End Function

        Public Sub WriteTypeInfo(w As BinaryWriter)
            w.Write(TypeId)
            Select Case TypeId
                Case INTN, BITN, FLTN, MONEYN, DATETIMN, GUIDTYPE
                    w.Write(CByte(MaxLength))
                Case DECIMALN, NUMERICN
                    w.Write(CByte(17)) : w.Write(Precision) : w.Write(Scale)
                Case BIGVARBIN, BIGBINARY
                    w.Write(CUShort(MaxLength))
                Case Else
                    w.Write(CUShort(MaxLength))
                    w.Write(TdsWriter.Collation)
            End Select
        End Sub

        Public Sub WriteValue(w As BinaryWriter, value As Object)
            Dim isNull = value Is Nothing OrElse TypeOf value Is DBNull
            Select Case TypeId
                Case INTN
                    If isNull Then w.Write(CByte(0)) : Return
                    w.Write(CByte(MaxLength))
                    Dim n = Convert.ToInt64(value)
                    Select Case MaxLength
                        Case 1 : w.Write(CByte(n And &HFF))
                        Case 2 : w.Write(CShort(n))
                        Case 4 : w.Write(CInt(n))
                        Case Else : w.Write(n)
                    End Select
                Case BITN
                    If isNull Then w.Write(CByte(0)) : Return
                    w.Write(CByte(1)) : w.Write(If(Convert.ToBoolean(value), CByte(1), CByte(0)))
                Case FLTN
                    If isNull Then w.Write(CByte(0)) : Return
                    w.Write(CByte(MaxLength))
                    If MaxLength = 4 Then w.Write(Convert.ToSingle(value)) Else w.Write(Convert.ToDouble(value))
                Case MONEYN
                    If isNull Then w.Write(CByte(0)) : Return
                    Dim m = Decimal.ToInt64(Decimal.Round(Convert.ToDecimal(value) * 10000D))
                    w.Write(CByte(MaxLength))
                    If MaxLength = 4 Then
                        w.Write(CInt(m))
                    Else
                        w.Write(CInt(m >> 32)) : w.Write(CUInt(m And &HFFFFFFFFL))
                    End If
                Case DATETIMN
                    If isNull Then w.Write(CByte(0)) : Return
                    Dim d = Convert.ToDateTime(value)
                    Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                    Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                    If ticks >= 25920000 Then days += 1 : ticks = 0
                    w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
                Case DECIMALN, NUMERICN
                    If isNull Then w.Write(CByte(0)) : Return
                    Dim sd = SqlDecimal.ConvertToPrecScale(New SqlDecimal(Convert.ToDecimal(value)), Precision, Scale)
                    w.Write(CByte(17)) : w.Write(If(sd.IsPositive, CByte(1), CByte(0)))
                    For Each part In sd.Data
                        w.Write(part)
                    Next
                Case GUIDTYPE
                    If isNull Then w.Write(CByte(0)) : Return
                    w.Write(CByte(16)) : w.Write(If(TypeOf value Is Guid, DirectCast(value, Guid), New Guid(value.ToString)).ToByteArray)
                Case Else
                    Dim data As Byte() = Nothing
                    If Not isNull Then
                        If TypeOf value Is Byte() Then
                            data = DirectCast(value, Byte())
                        ElseIf TypeId = BIGVARCHR OrElse TypeId = BIGCHAR Then
                            data = Encoding.GetEncoding(28591).GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                        Else
                            data = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                        End If
                    End If
                    If MaxLength = MAXLEN Then
                        ' PLP: the whole length, one chunk, and the terminating empty chunk.
                        If data Is Nothing Then w.Write(ULong.MaxValue) : Return
                        w.Write(CULng(data.Length))
                        If data.Length > 0 Then w.Write(data.Length) : w.Write(data)
                        w.Write(0)
                    Else
                        If data Is Nothing Then w.Write(UShort.MaxValue) : Return
                        w.Write(CUShort(data.Length)) : w.Write(data)
                    End If
            End Select
        End Sub
    End Class

    ''' <summary>
    ''' One reply message; TdsSession cuts it into packets.
    ''' </summary>
    Friend Class TdsWriter
        ' Latin1_General_CI_AS: LCID 1033, case-insensitive, accent-sensitive.
        Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
        Public Const DONE_MORE As UShort = &H1
        Public Const DONE_ERROR As UShort = &H2
        Public Const DONE_COUNT As UShort = &H10
        Public Const DONE_ATTN As UShort = &H20

        Private ReadOnly _ms As New MemoryStream
        Private ReadOnly _w As New BinaryWriter(_ms, Encoding.Unicode)
        Private _lastDone As Long = -1

        Public ReadOnly Property Writer As BinaryWriter
            Get
                Return _w
            End Get
        End Property

        Public Function ToArray() As Byte()
            _w.Flush()
            Return _ms.ToArray
        End Function

        Public Sub WriteBVarChar(s As String)
            s = If(s, String.Empty)
            _w.Write(CByte(s.Length)) : _w.Write(Encoding.Unicode.GetBytes(s))
        End Sub

        Private Sub WriteUsVarChar(s As String)
            s = If(s, String.Empty)
            _w.Write(CUShort(s.Length)) : _w.Write(Encoding.Unicode.GetBytes(s))
        End Sub

        Private Sub WithLength(token As Byte, body As Action(Of TdsWriter))
            Dim part As New TdsWriter
            body(part)
            Dim bytes = part.ToArray
            _w.Write(token) : _w.Write(CUShort(bytes.Length)) : _w.Write(bytes)
        End Sub

        Public Sub EnvChange(kind As Byte, newValue As String, oldValue As String)
            WithLength(&HE3, Sub(p)
                                 p._w.Write(kind) : p.WriteBVarChar(newValue) : p.WriteBVarChar(oldValue)
                             End Sub)
        End Sub

        Public Sub EnvChangeBytes(kind As Byte, newValue As Byte(), oldValue As Byte())
            WithLength(&HE3, Sub(p)
                                 p._w.Write(kind)
                                 p._w.Write(CByte(newValue.Length)) : p._w.Write(newValue)
                                 p._w.Write(CByte(oldValue.Length)) : p._w.Write(oldValue)
                             End Sub)
        End Sub

        Public Sub LoginAck()
            WithLength(&HAD, Sub(p)
                                 p._w.Write(CByte(1))
                                 p._w.Write(New Byte() {&H74, 0, 0, 4})
                                 p.WriteBVarChar("Microsoft SQL Server")
                                 p._w.Write(New Byte() {15, 0, 7, &HD0})
                             End Sub)
        End Sub

        Public Sub [Error](number As Integer, cls As Byte, message As String, procName As String)
            WithLength(&HAA, Sub(p)
                                 p._w.Write(number) : p._w.Write(CByte(1)) : p._w.Write(cls)
                                 p.WriteUsVarChar(message) : p.WriteBVarChar("127.0.0.1")
                                 p.WriteBVarChar(procName) : p._w.Write(1)
                             End Sub)
        End Sub

        ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF).</summary>
        Public Sub Done(token As Byte, status As UShort, curCmd As UShort, count As Long)
            _w.Write(token)
            _w.Flush()
            _lastDone = _ms.Position
            _w.Write(status) : _w.Write(curCmd) : _w.Write(count)
        End Sub

        ''' <summary>Clears DONE_MORE on the last DONE written, which ends the reply.</summary>
        Public Sub EndWithLastDone()
            If _lastDone < 0 Then Done(&HFD, 0, 0, 0) : Return
            _w.Flush()
            Dim pos = _ms.Position
            _ms.Position = _lastDone
            Dim buf(1) As Byte
            _ms.Read(buf, 0, 2)
            _ms.Position = _lastDone
            _w.Write(CUShort(BitConverter.ToUInt16(buf, 0) And Not DONE_MORE))
            _w.Flush()
            _ms.Position = pos
        End Sub

        Public Sub ReturnStatus(value As Integer)
            _w.Write(CByte(&H79)) : _w.Write(value)
        End Sub

        Public Sub ColMetadata(cols As IList(Of TdsType))
            _w.Write(CByte(&H81)) : _w.Write(CUShort(cols.Count))
            For Each c In cols
                ' Flags: nullable, and updatability unknown (not read-only), as SQL Server tells
                ' of a query's columns.
                _w.Write(0UI) : _w.Write(CUShort(9))
                c.WriteTypeInfo(_w)
                WriteBVarChar(c.Name)
            Next
        End Sub

        Public Sub Row(cols As IList(Of TdsType), values As Object())
            _w.Write(CByte(&HD1))
            For i = 0 To cols.Count - 1
                cols(i).WriteValue(_w, values(i))
            Next
        End Sub

        Public Sub ReturnValue(ordinal As Integer, param As TdsType, value As Object)
            _w.Write(CByte(&HAC)) : _w.Write(CUShort(ordinal))
            WriteBVarChar(param.Name)
            _w.Write(CByte(1)) : _w.Write(0UI) : _w.Write(CUShort(1))
            param.WriteTypeInfo(_w)
            param.WriteValue(_w, value)
        End Sub
    End Class

End Namespace
