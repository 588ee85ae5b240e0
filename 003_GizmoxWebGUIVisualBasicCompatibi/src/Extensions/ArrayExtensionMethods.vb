Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' The result keeps the source lower bound, so its length is Length plus that bound and lower slots
''' hold default values. Example: a 1-based array of 3 gives 4 slots, with items at 1 to 3.
''' </summary>
Public Module ArrayExtensionMethods
    <Extension()>
    Public Function ToArray(Of T)(ByVal array As System.Array) As T()
        ' Keeps the original lower bound so items stay at the same index
        Dim intLowerBound As Integer = array.GetLowerBound(0)
        Dim intLength As Integer = array.Length + intLowerBound
        Dim arrResult(intLength - 1) As T
        For intIndex As Integer = intLowerBound To intLength - 1
            arrResult(intIndex) = DirectCast(array.GetValue(intIndex), T)
        Next
        Return arrResult
    End Function
End Module
End Namespace
