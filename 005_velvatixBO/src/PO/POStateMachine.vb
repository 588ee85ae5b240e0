Imports velvatix.Helper

Namespace PO
''' <summary>
''' The moves of a purchase order: a draft is released, a released order is issued. Each move
''' saves the order; any other move is refused.
''' </summary>
Public NotInheritable Class POStateMachine
    Private Sub New()
    End Sub

    Public Shared Sub ReleasePO(ByVal po As POH)
        Move(po, POHStatus.Draft, POHStatus.Released)
    End Sub

    Public Shared Sub IssuePO(ByVal po As POH)
        Move(po, POHStatus.Released, POHStatus.Issued)
    End Sub

    Private Shared Sub Move(ByVal po As POH, ByVal fromStatus As POHStatus, ByVal toStatus As POHStatus)
        If po.Status <> fromStatus Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("PO# {0} is {1}, not {2}"), po.OrderRef, po.Status, fromStatus)
        End If
        po.SetStatus(toStatus)
        po.Save()
    End Sub
End Class
End Namespace
