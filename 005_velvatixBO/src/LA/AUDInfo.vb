Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The audit settings of the ledger, as the audit trail set-up (PS.AuditList) keeps them for the
''' business entity: a class marked for auditing has its actions written to the audit log.
''' </summary>
<Serializable()> _
Public Class AUDInfo
    Inherits ReadOnlyBase(Of AUDInfo)

    Private _audHoldJournal As Boolean

    ''' <summary>Actions on held journals (opening, printing, deleting) are written to the audit log.</summary>
    Public ReadOnly Property AudHoldJournal() As Boolean
        Get
            Return _audHoldJournal
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return Context.velvatixContext.CurrentBECode
    End Function

    Private Sub New()
    End Sub

    ''' <summary>The settings of the current business entity, as they stand.</summary>
    Public Shared Function GetAUDInfo() As AUDInfo
        Return New AUDInfo With {._audHoldJournal = PS.AuditList.Audit(GetType(J).ToClassSchemaName)}
    End Function
End Class
End Namespace
