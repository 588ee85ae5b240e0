Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.LA
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.Tests.LA
Imports velvatix.UI

Namespace UI.LA
    ''' <summary>
    ''' The ledger's inquiries on the lines of a posted journal: the ledger inquiry of a selection
    ''' (LQ, LQUI), the journal inquiry (JQ) and its reversal, the account, debtor and creditor
    ''' inquiries (AQ, DRQ, CRQ), the selections of the journal and account listings (JL, AL).
    ''' </summary>
    Public Class InquiryScreenTests
        Inherits LedgerScreens

        Private ReadOnly _journal As Integer

        Public Sub New()
            Ledger.Account("1311", "Receivable")
            Dim receivable = CA.GetCA("1311")
            receivable.AccntType = "D"
            receivable.Save()
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            For Each values In {({"1311", "D"}), ({"5111", "C"})}
                Dim line = CType(entry.Lines.AddNew(), JLine)
                line.AccntCode = values(0)
                line.D_C = values(1)
                line.Amount = 40D
                line.Treference = "UQ1"
            Next
            entry.RecalculateBalance()
            _journal = entry.Post()
        End Sub

        ''' <summary>The ledger lines an inquiry sheet holds, its total line left out.</summary>
        Private Shared Function Lines(part As UIPart) As List(Of LQ)
            Dim grid = DialogAnswer.Find(Of DataGridView)(part, "GridEX1")
            Return CType(grid.DataSource, BindingSource).List.OfType(Of LQ).Where(Function(l) l.JrnalNo <> 0).ToList
        End Function

        <Fact>
        Public Sub The_ledger_inquiry_lists_the_lines_its_selection_asks_for()
            Dim selection = Open("LQ")
            Command(selection, "Extract")
            Assert.Equal("You need to specify filter criteria first", Told(selection))

            Dim query = QDFactory.BuildLQByDic(New Dictionary(Of String, String) From {{"AccntCode", "1311"}})
            Dim sheet = Open("LQUI", New velvatixCmdArgs("LQUI", query))
            Assert.NotEmpty(Lines(sheet))
            Assert.All(Lines(sheet), Sub(l) Assert.Equal("1311", l.AccntCode))
        End Sub

        <Fact>
        Public Sub The_journal_inquiry_shows_a_journal_and_posts_its_reversal()
            Dim sheet = Open("JQ", New velvatixCmdArgs("JQ", _journal))
            Assert.Equal({"1311", "5111"}, Lines(sheet).Select(Function(l) l.AccntCode))

            DialogAnswer.Next(Of ReversalPeriod)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick())
            ConfirmNext()
            Command(sheet, "PostReversal")
            JInfoTable.InvalidateCache()
            Dim reversal = JInfoTable.HighestJournal()
            Assert.NotEqual(_journal, reversal)
            Dim reversed = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", reversal.ToString}}).Cast(Of LQ)
            Assert.Equal({"1311 C", "5111 D"}, reversed.Select(Function(l) l.AccntCode & " " & l.D_C).OrderBy(Function(s) s))
        End Sub

        <Fact>
        Public Sub The_account_and_debtor_inquiries_list_the_lines_of_their_accounts()
            Dim account = Open("AQ", New velvatixCmdArgs("AQ", "5111"))
            Assert.NotEmpty(Lines(account))
            Assert.All(Lines(account), Sub(l) Assert.Equal("5111", l.AccntCode))

            Dim debtors = Open("DRQ")
            Assert.Contains(Lines(debtors), Function(l) l.JrnalNo = _journal)
            Assert.All(Lines(debtors), Sub(l) Assert.Equal("D", CAInfoList.GetCAInfo(l.AccntCode).AccntType))
            Dim creditors = Open("CRQ")
            Assert.DoesNotContain(Lines(creditors), Function(l) l.JrnalNo = _journal)
        End Sub

        <Fact>
        Public Sub The_listing_selections_hand_the_ledger_query_on()
            For Each code In {"JL", "AL"}
                Dim selection = Open(code)
                Dim extracted As UIPart = Nothing
                NextScreen(Sub(screen) extracted = screen)
                Command(selection, "Extract")
                Assert.NotNull(extracted)
            Next
        End Sub
    End Class
End Namespace
