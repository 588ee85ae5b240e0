Namespace Extensions
''' <summary>
''' Base for the per-object state classes; it declares no members.
''' </summary>
Public Class ComponentDefinitions

End Class
End Namespace
