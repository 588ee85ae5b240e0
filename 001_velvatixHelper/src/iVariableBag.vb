''' <summary>
''' Looks up a variable by its name and returns it as an iEvalValue.
''' </summary>
Public Interface iVariableBag
    Function GetVariable(ByVal varname As String) As iEvalValue
End Interface
