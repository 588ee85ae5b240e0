Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.RE
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace RE
    ''' <summary>
    ''' Contracts on the SQL Server stand-in, for entity PO1: saved, fetched, changed and deleted,
    ''' moved through their states, their payment plan, and the captions of their descriptions.
    ''' </summary>
    Public Class ContractTests
        Implements IDisposable

        Private Const Entity As String = "PO1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub CTR_saved_fetched_changed_deleted_and_listed()
            Dim contract = NewContract("PO1-C1")
            Dim fetched = CTR.GetBO("PO1-C1")
            Assert.Equal("Flat 4", fetched.Title)
            Assert.Equal(1000D, fetched.Amount)
            Assert.Equal(CTRStatus.Draft, fetched.ContrStatus)
            fetched.ContrStatus = CTRStatus.Suspend
            fetched.Save()
            Dim found As CTRInfo = Nothing
            Assert.True(CTRInfoList.ContainsCode("PO1-C1", found))
            Assert.Equal(CTRStatus.Suspended, found.ContrStatus)
            Assert.Equal("Flat 4", CTRInfoList.GetMyReportDataset.Single.Select("ContractId = 'PO1-C1'").Single()("Title"))
            CTR.DeleteCTR("PO1-C1")
            Assert.False(CTR.Exists("PO1-C1"))
            Assert.Equal("", CTRInfoList.GetCTRInfo("PO1-C1").ContractId)
        End Sub

        <Fact>
        Public Sub CTRStateMachine_releases_and_issues_and_plans_the_payments_of_active_contracts_only()
            Dim contract = NewContract("PO1-C2")
            Assert.True(CTRStateMachine.IsEditable(contract))
            Assert.Throws(Of LanletecException)(Sub() CTRStateMachine.IssueCTR(contract))
            Assert.Throws(Of LanletecException)(Sub() CTRStateMachine.CheckIfCanGenerateARJ(CTRInfoList.GetCTRInfo("PO1-C2")))
            CTRStateMachine.ReleaseCTR(contract)
            Assert.False(CTRStateMachine.IsEditable(contract))
            Assert.Throws(Of LanletecException)(Sub() CTRStateMachine.ReleaseCTR(contract))
            CTRStateMachine.IssueCTR(CTR.GetCTR("PO1-C2"))
            Dim info = CTRInfoList.GetCTRInfo("PO1-C2")
            Assert.Equal(CTRStatus.Active, info.ContrStatus)
            CTRStateMachine.CheckIfPaymentPosted(info)
            CTRStateMachine.CheckIfCanGenerateARJ(info)
            Dim plan = info.CreatePaymentPlan
            Assert.Equal({1, 2, 3}, plan.Lines.Select(Function(l) l.JrnalLine).ToArray)
            Assert.Equal({333.33D, 333.33D, 333.34D}, plan.Lines.Select(Function(l) l.SAmount).ToArray)
            Assert.Equal({"2024001", "2024002", "2024003"}, plan.Lines.Select(Function(l) l.Period).ToArray)
            Assert.Equal(New Date(2024, 3, 15), plan.Lines.Last.DueDate)
            plan.Lines.InsertExistedLine(plan.Lines(0))
            Assert.Equal(4, plan.Lines.Last.JrnalLine)
            Dim printed = CTR.GetCTR("PO1-C2").GetMyReportDataset(True)
            Assert.Equal({"CTR", "ARJ"}, printed.Select(Function(t) t.TableName).ToArray)
            Assert.Equal(3, printed(1).Rows.Count)
            Dim paid = CTR.GetCTR("PO1-C2")
            paid.ContrStatus = CTRStatus.PastDeposit
            paid.Save()
            Assert.Throws(Of LanletecException)(Sub() CTRStateMachine.CheckIfPaymentPosted(CTRInfoList.GetCTRInfo("PO1-C2")))
            CTR.DeleteCTR("PO1-C2")
        End Sub

        <Fact>
        Public Sub RELAB_captions_are_field_captions_of_the_entity()
            Dim labels = RELAB.GetLBL()
            labels.CtrExtDesc0 = "Floor"
            labels.CtrExtDesc9 = ""
            labels.Save()
            Assert.Equal("Floor", RELAB.GetLBL().CtrExtDesc0)
            Assert.Equal("", RELAB.GetLBL().CtrExtDesc9)
            Assert.Equal("Floor", velvatix.BO.PO.LBLInfo.GetLabel("CtrExtDesc0"))
            Assert.Equal(SatResourceProxy.ResStr("CtrExtDesc9"), velvatix.BO.PO.LBLInfo.GetLabel("CtrExtDesc9"))
        End Sub

        Private Shared Function NewContract(contractId As String) As CTR
            If CTR.Exists(contractId) Then CTR.DeleteCTR(contractId)
            Dim contract = CTR.NewCTR(contractId)
            contract.Title = "Flat 4"
            contract.ClientId = "CL1"
            contract.Amount = 1000
            contract.StartDate = "2024-01-15"
            contract.EndDate = "2024-03-31"
            Return contract.Save()
        End Function

    End Class
End Namespace
