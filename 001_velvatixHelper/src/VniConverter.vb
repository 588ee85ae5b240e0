Imports System.Text

''' <summary>
''' VNI (Vietnamese 8-bit font) text to Unicode: the inverse of StrUtilities.Uni2Vni, whose
''' table it reads. A two-character VNI sequence is matched before a single character. A class,
''' not a module, so that its Convert does not hide System.Convert in this namespace.
''' </summary>
Public NotInheritable Class VniConverter
    Private Shared _vni2Uni As Dictionary(Of String, Char)

    Private Shared Function Table() As Dictionary(Of String, Char)
        If _vni2Uni Is Nothing Then
            Dim map As New Dictionary(Of String, Char)
            For code = 192 To 7929
                Dim uni = ChrW(code)
                Dim vni = StrUtilities.Uni2Vni(uni)
                If vni <> uni AndAlso Not map.ContainsKey(vni) Then map.Add(vni, uni)
            Next
            _vni2Uni = map
        End If
        Return _vni2Uni
    End Function

    Public Shared Function Convert(ByVal vniText As String) As String
        If String.IsNullOrEmpty(vniText) Then Return vniText
        Dim map = Table()
        Dim sb As New StringBuilder()
        Dim i = 0
        Dim uni As Char
        While i < vniText.Length
            If i + 1 < vniText.Length AndAlso map.TryGetValue(vniText.Substring(i, 2), uni) Then
                sb.Append(uni)
                i += 2
            ElseIf map.TryGetValue(vniText(i).ToString(), uni) Then
                sb.Append(uni)
                i += 1
            Else
                sb.Append(vniText(i))
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function
End Class
