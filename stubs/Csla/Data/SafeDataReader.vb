' Stand-in for CSLA .NET's SafeDataReader: reads a data reader's columns by name and gives a
' database null as an empty value (empty string, 0, DateTime.MinValue).
Namespace Csla.Data
    Public Class SafeDataReader
        Implements IDisposable

        Private ReadOnly _reader As IDataReader

        Public Sub New(dataReader As IDataReader)
            _reader = dataReader
        End Sub

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public Function GetOrdinal(name As String) As Integer
            Return _reader.GetOrdinal(name)
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Public Function GetString(name As String) As String
            Return GetString(_reader.GetOrdinal(name))
        End Function

        Public Function GetString(i As Integer) As String
            If _reader.IsDBNull(i) Then Return String.Empty
            Return _reader.GetValue(i).ToString()
        End Function

        Public Function GetInt32(name As String) As Integer
            Dim i = _reader.GetOrdinal(name)
            If _reader.IsDBNull(i) Then Return 0
            Return Convert.ToInt32(_reader.GetValue(i))
        End Function

        Public Function GetDecimal(name As String) As Decimal
            Dim i = _reader.GetOrdinal(name)
            If _reader.IsDBNull(i) Then Return 0D
            Return Convert.ToDecimal(_reader.GetValue(i))
        End Function

        Public Function GetDateTime(name As String) As DateTime
            Dim i = _reader.GetOrdinal(name)
            If _reader.IsDBNull(i) Then Return DateTime.MinValue
            Return _reader.GetDateTime(i)
        End Function

        ''' <summary>The date of the column (its .Date is the day); a null is DateTime.MinValue.</summary>
        Public Function GetSmartDate(name As String) As DateTime
            Return GetDateTime(name)
        End Function

        Public Sub Close()
            _reader.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _reader.Dispose()
        End Sub
    End Class
End Namespace
