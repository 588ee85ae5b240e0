Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.Tests.LA
Imports velvatix.UI

Namespace UI.LA
    ''' <summary>
    ''' The ledger's definition (LD) amended, the budget (ledger) changed (CB), a journal imported
    ''' and posted (JI) or only looked at (its preview), a loan's transaction entered from its
    ''' contract's inquiry (LTNQ, LTN) and locked there, a ledger interface asked to test its source's
    ''' periods (LI).
    ''' </summary>
    Public Class SetupScreenTests
        Inherits LedgerScreens

        <Fact>
        Public Sub The_ledger_definition_is_amended_to_another_current_period()
            Dim part = Open("LD")
            Command(part, "Amend")
            Type(part, "CurrentPeriodTextBox", "004/2024")
            Commit(part)
            LDInfo.InvalidateCache()
            Assert.Equal("004/2024", LDInfo.GetLDInfo.CurrentPeriod.Text)
        End Sub

        <Fact>
        Public Sub The_budget_changes_to_another_ledger_and_refuses_the_hold_ledger()
            Ledger.Define("B", "2024003")
            Ledger.Define("A", "2024003")
            Dim part = Open("CB")
            Type(part, "LDGTextBox", "H")
            DialogAnswer.Find(Of Button)(part, "btnCHANGELEDGER").PerformClick()
            Assert.Equal("A", velvatixContext.CurrentLDG)
            Type(part, "LDGTextBox", "B")
            DialogAnswer.Find(Of Button)(part, "btnCHANGELEDGER").PerformClick()
            Assert.Equal("B", velvatixContext.CurrentLDG)
        End Sub

        <Fact>
        Public Sub A_client_is_set_up_for_the_address_picked_on_create()
            Ledger.Address("UCL", "1 Quay")
            If CL.KeyDuplicated("UCL") Then CL.DeleteCL("UCL")
            CLInfoList.InvalidateCache()
            Dim part = Open("CL")
            DialogAnswer.Next(Of ValueSelector)(
                Sub(d)
                    DialogAnswer.Find(Of ListView)(d, "ListView1").Items.Cast(Of ListViewItem)().First(
                        Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Any(Function(s) s.Text = "UCL")).Selected = True
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Command(part, "Create")
            Type(part, "AccntCodeTextBox", "1111")
            Commit(part)
            Assert.Equal("1111", CL.GetCL("UCL").AccntCode)
        End Sub

        Private Shared Function Lines(ParamArray rows()() As Object) As DataTable
            Dim data As New DataTable
            For Each name In {"AccntCode", "D_C", "Amount", "Treference", "JrnalType"}
                data.Columns.Add(name)
            Next
            For Each row In rows
                data.Rows.Add(row)
            Next
            Return data
        End Function

        Private Shared Function Highest() As Integer
            JInfoTable.InvalidateCache()
            Return JInfoTable.HighestJournal()
        End Function

        <Fact>
        Public Sub A_journal_import_is_posted_and_a_preview_is_not()
            Dim data = Lines({"1111", "D", "30", "UI1", "JV"}, {"5111", "C", "30", "UI1", "JV"})
            Dim preview = Open("JI", New velvatixCmdArgs("JI", New velvatix.UI.LA.JIWrapper With {._JI = JI.Import(data), ._Source = JISource.PreviewOnly}))
            Dim before = Highest()
            Command(preview, "Post")
            Assert.Equal(before, Highest())

            Dim import = Open("JI", New velvatixCmdArgs("JI", data))
            Assert.Equal(2, CType(DialogAnswer.Find(Of DataGridView)(import, "GridEX1").DataSource, BindingSource).List.OfType(Of JILine).Count)
            Command(import, "Post")
            Dim posted = Highest()
            Assert.NotEqual(before, posted)
            Assert.Equal({"1111", "5111"}, LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", posted.ToString}}).Cast(Of LQ).Select(Function(l) l.AccntCode))
        End Sub

        <Fact>
        Public Sub A_loan_transaction_is_entered_from_its_contracts_inquiry()
            If Not velvatix.BO.RE.CTR.Exists("UL1") Then velvatix.BO.RE.CTR.NewCTR("UL1").Save()
            For Each earlier As LTNInfo In LTNInfoList.GetLTNInfoListByContract("UL1").ToList
                LTN.DeleteLTN(earlier.LineId)
            Next
            Dim inquiry = Open("LTNQ", New velvatixCmdArgs("LTNQ", "UL1"))
            NextScreen(Sub(entry)
                           Type(entry, "TransDateKryptonTextBox", "2024-03-15")
                           Type(entry, "TransAmountKryptonTextBox", "500")
                           Commit(entry)
                       End Sub)
            Command(inquiry, "Create")
            LTNInfoList.InvalidateCache()
            Dim entered = LTNInfoList.GetLTNInfoListByContract("UL1").Cast(Of LTNInfo).Single
            Assert.Equal(500D, entered.TransAmount)
        End Sub

        <Fact>
        Public Sub A_loan_transaction_is_locked_from_its_contracts_inquiry()
            If Not velvatix.BO.RE.CTR.Exists("UL2") Then velvatix.BO.RE.CTR.NewCTR("UL2").Save()
            For Each earlier As LTNInfo In LTNInfoList.GetLTNInfoListByContract("UL2").ToList
                LTN.DeleteLTN(earlier.LineId)
            Next
            Dim loan = LTN.NewLTN(0)
            loan.CtrNo = "UL2"
            loan.TransDate = "2024-03-15"
            loan.TransAmount = 300D
            loan.Save()
            LTNInfoList.InvalidateCache()
            Dim entered = LTNInfoList.GetLTNInfoListByContract("UL2").Cast(Of LTNInfo).Single

            Dim inquiry = Open("LTNQ", New velvatixCmdArgs("LTNQ", "UL2"))
            Dim grid = DialogAnswer.Find(Of DataGridView)(inquiry, "GridEX1")
            grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
            ConfirmNext()
            Command(inquiry, "Lock")
            Dim approval = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().
                SelectMany(Function(w) w.Controls.OfType(Of ApprovalDlg)()).Single
            DialogAnswer.Find(Of Button)(approval, "btnOK").PerformClick()
            Assert.Equal("L", LTN.GetLTN(entered.LineId).Status)
        End Sub

        <Fact>
        Public Sub A_ledger_interface_tests_the_periods_of_its_source()
            If LI.KeyDuplicated("UT") Then LI.DeleteLI("UT")
            Dim part = Open("LI")
            Command(part, "Test")
            Assert.Equal("For testing ,you need to select an interface line first", Told(part))

            Dim definition = LI.NewLI("UT")
            definition.LookUp = "_LEDGER"
            definition.Save()
            ' A line of the ledger in its current period (003/2024), the source's period to offer.
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            For Each side In {"D", "C"}
                Dim line = CType(entry.Lines.AddNew(), JLine)
                line.AccntCode = If(side = "D", "1111", "5111")
                line.D_C = side
                line.Amount = 10D
            Next
            entry.Post()
            Command(part, "Examine")
            Type(part, "LiCodeTextBox", "UT")
            Commit(part)
            Dim offered As List(Of String) = Nothing
            DialogAnswer.Next(Of RangeSelector)(
                Sub(selector)
                    offered = selector._List.OfType(Of IInfo).Select(Function(p) p.Code).ToList
                    DialogAnswer.Find(Of Button)(selector, "btnCancel").PerformClick()
                End Sub)
            Command(part, "Test")
            Assert.Contains("003/2024", offered)
        End Sub
    End Class
End Namespace
