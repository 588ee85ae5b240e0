Imports velvatix.Helper

Namespace SO
''' <summary>
''' The moves of a sales order (SOH.Status): a draft (empty status) may be verified; any order not
''' released yet may be released or rejected. Verifying, releasing and rejecting close the order's
''' lines to changes; verified and released orders are not deleted. A move saves the order; a move
''' or change that its status does not allow is refused.
''' </summary>
Public NotInheritable Class SO_StateMachine
    Private Sub New()
    End Sub

    Private Const Verified As String = "Verified"
    Private Const Released As String = "Released"
    Private Const Rejected As String = "Reject"

    Public Shared Sub VerifySO(ByVal order As SOH)
        If order.Status = Released OrElse order.Status = Verified Then Refuse(order.TransRef, order.Status)
        Move(order, Verified)
    End Sub

    Public Shared Sub ReleaseSO(ByVal order As SOH)
        If order.Status = Released Then Refuse(order.TransRef, order.Status)
        Move(order, Released)
    End Sub

    Public Shared Sub RejectSO(ByVal order As SOH)
        If order.Status = Released Then Refuse(order.TransRef, order.Status)
        Move(order, Rejected)
    End Sub

    Public Shared Sub VerifySO(ByVal order As SOHInfo)
        VerifySO(SOH.GetSOH(order.TransRef))
    End Sub

    Public Shared Sub ReleaseSO(ByVal order As SOHInfo)
        ReleaseSO(SOH.GetSOH(order.TransRef))
    End Sub

    Public Shared Sub RejectSO(ByVal order As SOHInfo)
        RejectSO(SOH.GetSOH(order.TransRef))
    End Sub

    ''' <summary>Refuses to change the lines of an order that is no longer a draft.</summary>
    Public Shared Sub CheckBeforeAmendingSO(ByVal order As SOHInfo)
        CheckBeforeAmending(order.TransRef, order.Status)
    End Sub

    Public Shared Sub CheckBeforeAmendingSO(ByVal order As SOH)
        CheckBeforeAmending(order.TransRef, order.Status)
    End Sub

    ''' <summary>Refuses to delete a verified or released order.</summary>
    Public Shared Sub CheckBeforeDeleteSO(ByVal order As SOHInfo)
        CheckBeforeDelete(order.TransRef, order.Status)
    End Sub

    Public Shared Sub CheckBeforeDeleteSO(ByVal order As SOH)
        CheckBeforeDelete(order.TransRef, order.Status)
    End Sub

    Private Shared Sub CheckBeforeAmending(ByVal transRef As String, ByVal status As String)
        If Not String.IsNullOrEmpty(status) Then Refuse(transRef, status)
    End Sub

    Private Shared Sub CheckBeforeDelete(ByVal transRef As String, ByVal status As String)
        If status = Released OrElse status = Verified Then Refuse(transRef, status)
    End Sub

    Private Shared Sub Move(ByVal order As SOH, ByVal status As String)
        order.SetStatus(status)
        order.Save()
    End Sub

    Private Shared Sub Refuse(ByVal transRef As String, ByVal status As String)
        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Sales order {0} is {1}"), transRef, SatResourceProxy.ResStr(status))
    End Sub
End Class
End Namespace
