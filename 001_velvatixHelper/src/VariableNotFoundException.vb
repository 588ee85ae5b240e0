''' <summary>
''' A named value (a setting, a variable) that could not be found or read.
''' </summary>
Public Class VariableNotFoundException
    Inherits Exception

    Public Sub New(ByVal variableName As String, ByVal innerException As Exception)
        MyBase.New(String.Format("Variable '{0}' is not found", variableName), innerException)
    End Sub
End Class
