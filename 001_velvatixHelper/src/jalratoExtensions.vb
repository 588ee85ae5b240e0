''' <summary>
''' Conversions the main form calls by this module's name (password age, help and selector window
''' sizes read from the settings). They read values as spcExtensions does.
''' </summary>
Public Module jalratoExtensions

    ''' <summary>
    ''' A whole number written as text (or a number), signed or not; empty or not a whole number
    ''' gives 0.
    ''' </summary>
    Public Function ToInteger(IntStr As String) As Integer
        Return spcExtensions.ToInteger(IntStr)
    End Function

End Module
