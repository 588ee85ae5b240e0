Imports System.Runtime.CompilerServices

Namespace PB
''' <summary>
''' Reads a decimal column the way SafeDataReader reads the others: a database null is 0. The
''' quantities, costs and factors of the item master and the movements are decimal columns.
''' </summary>
Friend Module SafeDataReaderExtensions
    <Extension()> _
    Friend Function GetDecimal(ByVal dr As SafeDataReader, ByVal name As String) As Decimal
        Dim value As Object = dr(name)
        If value Is Nothing OrElse IsDBNull(value) Then Return 0D
        Return Convert.ToDecimal(value)
    End Function
End Module
End Namespace
