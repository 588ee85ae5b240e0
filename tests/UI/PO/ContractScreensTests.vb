Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.RE
Imports velvatix.Tests.Helper
Imports velvatix.UI

Namespace UI.PO
    ''' <summary>
    ''' The contract screens opened by their codes (entity UPO): a contract made, suspended and
    ''' recalled; the list releasing and issuing it and showing its payment plan; the plan refused
    ''' before the contract is active.
    ''' </summary>
    Public Class ContractScreensTests
        Implements IDisposable

        Private Const Entity As String = "UPO"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            For Each contract In CTRInfoList.GetCTRInfoList.ToList
                CTR.DeleteCTR(contract.ContractId)
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        Private Shared Function NewContract(ByVal s As Screen, ByVal contractId As String) As Screen
            s.Run("Create")
            s.Type("ContractIdKryptonTextBox", contractId)
            s.Commit()
            s.Type("TitleKryptonTextBox", "Flat 4")
            s.Type("ClientIdKryptonTextBox", "CL1")
            s.Type("AmountKryptonTextBox", "1000")
            s.Type("StartDateKryptonTextBox", "2024-01-15")
            s.Type("EndDateKryptonTextBox", "2024-03-31")
            s.Commit()
            Return s
        End Function

        <Fact>
        Public Sub A_contract_is_made_suspended_and_recalled_on_its_screen()
            Dim contracts = NewContract(Screen.Open("CTR"), "UPO-C1")
            Assert.Equal(1000D, CTR.GetCTR("UPO-C1").Amount)
            Assert.Equal(CTRStatus.Draft, CTR.GetCTR("UPO-C1").ContrStatus)
            Screen.Answer(True)
            contracts.Run("Suspend")
            Assert.Equal(CTRStatus.Suspended, CTRInfoList.GetCTRInfo("UPO-C1").ContrStatus)
            Screen.Answer(True)
            contracts.Run("Recall")
            Assert.Equal(CTRStatus.Draft, CTRInfoList.GetCTRInfo("UPO-C1").ContrStatus)
        End Sub

        ''' <summary>What the property lookup (its link lnkPRO) offers, the selector cancelled.</summary>
        Private Shared Function PropertyLookupOffers(ByVal contracts As Screen) As String()
            Dim offered As String() = Nothing
            DialogAnswer.Next(Of Global.velvatix.UI.ModalDialog.ValueSelector)(
                Sub(d)
                    offered = DialogAnswer.Find(Of Gizmox.WebGUI.Forms.ListView)(d, "ListView1").Items.Cast(Of Gizmox.WebGUI.Forms.ListViewItem)().SelectMany(Function(i) i.SubItems.Cast(Of Gizmox.WebGUI.Forms.ListViewItem.ListViewSubItem)().Select(Function(c) c.Text)).ToArray
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnCancel").PerformClick()
                End Sub)
            Dim lookup = contracts.Find(Of QueryLink)("lnkPRO")
            Call GetType(QueryLink).GetMethod("RouteCommand", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lookup, {"Query"})
            Assert.NotNull(offered)
            Return offered
        End Function

        <Fact>
        Public Sub The_property_lookup_of_a_new_contract_offers_no_contracts()
            Dim contracts = NewContract(Screen.Open("CTR"), "UPO-C3")
            contracts.Run("Create")
            contracts.Type("ContractIdKryptonTextBox", "UPO-C4")
            contracts.Commit()
            Assert.DoesNotContain("UPO-C3", PropertyLookupOffers(contracts))
        End Sub

        <Fact>
        Public Sub The_property_lookup_mapped_to_the_contracts_offers_the_contracts()
            If CATMAP.Exists("CTR.PropertyId") Then CATMAP.DeleteCATMAP("CTR.PropertyId")
            Dim map = CATMAP.NewCATMAP("CTR.PropertyId")
            map.LookupCategory = "CTR"
            map.Save()
            CATMAPInfoList.InvalidateCache()
            Try
                Dim contracts = NewContract(Screen.Open("CTR"), "UPO-C5")
                contracts.Run("Create")
                contracts.Type("ContractIdKryptonTextBox", "UPO-C6")
                contracts.Commit()
                Assert.Contains("UPO-C5", PropertyLookupOffers(contracts))
            Finally
                CATMAP.DeleteCATMAP("CTR.PropertyId")
                CATMAPInfoList.InvalidateCache()
            End Try
        End Sub

        <Fact>
        Public Sub The_contract_list_releases_and_issues_a_contract_and_shows_its_payment_plan()
            Dim contracts = NewContract(Screen.Open("CTR"), "UPO-C2")
            contracts.Run("PaymentPlan")
            Assert.Contains("Contract# UPO-C2 is", contracts.Message)

            Dim list = Screen.Open("CTRQ")
            Screen.Answer(True)
            list.Run("Release")
            Assert.Contains("UPO-C2", list.Message)
            Screen.Answer(True)
            list.Run("Issue")
            Assert.Equal(CTRStatus.Active, CTRInfoList.GetCTRInfo("UPO-C2").ContrStatus)

            Dim amounts As Decimal() = Nothing
            DialogAnswer.Next(Of ListSelector)(
                Sub(selector)
                    amounts = CType(selector._theList, IEnumerable(Of ARJLine)).Select(Function(l) l.SAmount).ToArray
                    selector.Close()
                End Sub)
            list.Run("PreviewPlan")
            Assert.Equal({333.33D, 333.33D, 333.34D}, amounts)
        End Sub
    End Class
End Namespace
