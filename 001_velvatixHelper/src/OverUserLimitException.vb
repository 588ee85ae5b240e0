''' <summary>
''' Adds no state of its own; it exists only so this case can be caught by type.
''' </summary>
<Serializable()> _
 Public Class OverUserLimitException
    Inherits LanletecException

    Public Sub New(ByVal format As String, ByVal ParamArray params() As Object)

        MyBase.New(format, params)
    End Sub
End Class
