''' <summary>
''' Exposes a read-only value and its .NET type, and declares a ValueChanged event with the standard
''' sender and EventArgs signature.
''' </summary>
Public Interface iEvalValue
    Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    ReadOnly Property Value As Object
    ReadOnly Property SystemType As Type
End Interface
