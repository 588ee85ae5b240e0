' Stand-in for CSLA .NET's ReadOnlyBase(Of T): a read-only business object, filled by its
' list or by the data portal.
Namespace Csla
    <Serializable()>
    Public MustInherit Class ReadOnlyBase(Of T As ReadOnlyBase(Of T))

        ''' <summary>The object's key; ToString gives it as text.</summary>
        Protected MustOverride Function GetIdValue() As Object

        Public Overrides Function ToString() As String
            Dim id = GetIdValue()
            If id Is Nothing Then Return MyBase.ToString()
            Return id.ToString()
        End Function

        ''' <summary>No authorization rules are defined, so every property may be read.</summary>
        Public Overridable Function CanReadProperty(propertyName As String, throwOnFalse As Boolean) As Boolean
            Return True
        End Function

        Protected Overridable Sub DataPortal_Fetch(criteria As Object)
            Throw New NotSupportedException("DataPortal_Fetch is not implemented by " & Me.GetType().Name)
        End Sub
    End Class
End Namespace
