Namespace CodeAnnotations
    ''' <summary>
    ''' Marks a member that is meant to be used from outside, though nothing in the program calls
    ''' it yet (read by code-analysis tools; no effect at run time).
    ''' </summary>
    <AttributeUsage(AttributeTargets.All, Inherited:=False)> _
    Public NotInheritable Class PublicAPIAttribute
        Inherits Attribute
    End Class
End Namespace
