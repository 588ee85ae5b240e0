Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary

Public Class Base64Serializer

    Public Shared Function SerializeObject(Of T)(ByVal oObject As T) As String

        If (oObject Is Nothing) Then Return String.Empty
        ' create new formatter
        Dim oBinaryFormatter As New BinaryFormatter
        ' create "in memory" stream
        Dim oMemoryStream As New MemoryStream
        Try
            ' serialize object to memory stream
            oBinaryFormatter.Serialize(oMemoryStream, oObject)
            ' convert to Base64 string, return
            Return Convert.ToBase64String(oMemoryStream.ToArray)
        Catch
            Return String.Empty
        Finally
            oMemoryStream.Close()
        End Try
    End Function

    Public Shared Function DeserializeObject(Of T)(ByVal Base64Str As String) As T
        'Returns default value if string is null/empty
        If String.IsNullOrEmpty(Base64Str) Then Return Nothing

        Dim oBinaryFormatter As New BinaryFormatter
        Dim oMemoryStream As New MemoryStream(Convert.FromBase64String(Base64Str))

        Try
            Return DirectCast(oBinaryFormatter.Deserialize(oMemoryStream), T)
        Finally
            If Not (oMemoryStream Is Nothing) Then oMemoryStream.Close()
        End Try
    End Function

    Public Shared Function DeserializeString(ByVal Base64Str As String) As String
        If String.IsNullOrEmpty(Base64Str) Then Return Nothing
        Dim Base64Bytes() As Byte = Convert.FromBase64String(Base64Str)
        Dim StringOut As String = Encoding.UTF8.GetString(Base64Bytes)
        Return StringOut
    End Function

End Class
