Imports velvatix.Helper

''' <summary>Whether changes to a business object are written to the audit log (ALOG), as set up in PS.AuditList.</summary>
Public NotInheritable Class AuditTrail

    Private Sub New()
    End Sub

    Public Shared Function Audit(ByVal obj As Object) As Boolean
        If obj Is Nothing Then Return False
        Return PS.AuditList.Audit(obj.GetType().ToClassSchemaName())
    End Function
End Class
