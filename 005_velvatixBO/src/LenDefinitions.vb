Imports velvatix.Helper

''' <summary>
''' The text lengths an installation gives to fields (CA.AccntName=30;CA.Comments=20...), kept
''' for every entity in velvatix_RFMSC under key LenDefinitions; screens set their boxes'
''' MaxLength from them.
''' </summary>
Public NotInheritable Class LenDefinitions

    Private Sub New()
    End Sub

    ''' <summary>Field to length, as stored when the screen asks; Nothing when no lengths are set.</summary>
    Public Shared Function GetDic() As Dictionary(Of String, Integer)
        Dim text As String = New RFMSCRepository().LoadFromRepository("LenDefinitions", False)
        If Compressor.IsCompressedString(text) Then text = Compressor.Decompress(text)
        Dim result As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        For Each part In text.Split(New Char() {";"c, "&"c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim pair = part.Split("="c)
            Dim length As Integer
            If pair.Length = 2 AndAlso Integer.TryParse(pair(1).Trim(), length) Then result(pair(0).Trim()) = length
        Next
        Return If(result.Count = 0, Nothing, result)
    End Function
End Class
