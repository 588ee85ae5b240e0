Imports velvatix.Helper

Namespace RE
''' <summary>
''' The moves of a contract: a contract whose terms may still change (draft, quoted or promised) is
''' released, a released one is issued and so becomes active. A payment plan is made for an active
''' contract whose payments have not been posted yet.
''' </summary>
Public NotInheritable Class CTRStateMachine
    Private Sub New()
    End Sub

    ''' <summary>True while the contract's amount, client, property and payment terms may change.</summary>
    Public Shared Function IsEditable(ByVal contract As CTR) As Boolean
        Return IsEditable(contract.ContrStatus)
    End Function

    Public Shared Sub ReleaseCTR(ByVal contract As CTR)
        If Not IsEditable(contract.ContrStatus) Then Refuse(contract.ContractId, contract.ContrStatus)
        Move(contract, CTRStatus.Released)
    End Sub

    Public Shared Sub IssueCTR(ByVal contract As CTR)
        If contract.ContrStatus <> CTRStatus.Released Then Refuse(contract.ContractId, contract.ContrStatus)
        Move(contract, CTRStatus.Active)
    End Sub

    ''' <summary>Refuses a contract whose deposit or whole amount has been paid.</summary>
    Public Shared Sub CheckIfPaymentPosted(ByVal contract As CTRInfo)
        If contract.ContrStatus = CTRStatus.PastDeposit OrElse contract.ContrStatus = CTRStatus.Completed Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Payments of contract# {0} have been posted"), contract.ContractId)
        End If
    End Sub

    ''' <summary>Refuses a contract that is not active, or whose term has no start or ends before it starts.</summary>
    Public Shared Sub CheckIfCanGenerateARJ(ByVal contract As CTRInfo)
        If contract.ContrStatus <> CTRStatus.Active Then Refuse(contract.ContractId, contract.ContrStatus)
        If String.IsNullOrEmpty(contract.StartDate) OrElse SmartDate.StringToDate(contract.EndDate, SmartDate.EmptyValue.MaxDate) < SmartDate.StringToDate(contract.StartDate) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Contract# {0} has no term to plan payments for"), contract.ContractId)
        End If
    End Sub

    Private Shared Function IsEditable(ByVal status As CTRStatus) As Boolean
        Return status = CTRStatus.Draft OrElse status = CTRStatus.Quoted OrElse status = CTRStatus.Promise
    End Function

    Private Shared Sub Move(ByVal contract As CTR, ByVal status As CTRStatus)
        contract.ContrStatus = status
        contract.Save()
    End Sub

    Private Shared Sub Refuse(ByVal contractId As String, ByVal status As CTRStatus)
        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Contract# {0} is {1}"), contractId, SatResourceProxy.ResStr(status.ToString))
    End Sub
End Class
End Namespace
