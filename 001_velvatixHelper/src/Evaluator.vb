''' <summary>
''' Evaluates a typed-in arithmetic or logical expression ("12*3+4", "(1+2)/4") to its value.
''' The work is handed on to DataTable.Compute, whose expression syntax is the Vb one (the only
''' syntax callers ask for).
''' </summary>
Public Class Evaluator
    Private ReadOnly _caseSensitive As Boolean

    Public Sub New(ByVal syntax As eParserSyntax, ByVal caseSensitive As Boolean)
        _caseSensitive = caseSensitive
    End Sub

    ''' <summary>
    ''' An expression that does not parse throws (SyntaxErrorException or EvaluateException).
    ''' </summary>
    Public Function Parse(ByVal expression As String) As iEvalValue
        Using table As New DataTable()
            table.CaseSensitive = _caseSensitive
            Dim result = table.Compute(expression, String.Empty)
            Return New EvalVariable(result, result.GetType())
        End Using
    End Function
End Class
