Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
    ''' <summary>
    ''' Journals entered, held, posted, reversed and recalled on the stand-in, and the posting rules
    ''' they must meet: lines, balance, open periods and dates, rough mode, target ledger, analysis,
    ''' unique references.
    ''' </summary>
    Public Class JournalTests
        Inherits LedgerScope

        Public Sub New()
            Ledger.Define("A", "2024003")
            Ledger.Account("1111", "Cash")
            Ledger.Account("5111", "Sales")
            Ledger.Analysis("T0", "HN", "SG")
            Ledger.Account("6421", "Salaries", requiredT0:="Y")
            Ledger.JournalType("JV", "Journal voucher")
        End Sub

        ''' <summary>A journal of the given type with one line a (account, side, amount, reference).</summary>
        Private Shared Function Journal(jrnalType As String, ParamArray lines()() As Object) As J
            Dim entry = J.NewJ()
            entry.JrnalType = jrnalType
            For Each values In lines
                Dim line = CType(entry.Lines.AddNew(), JLine)
                line.AccntCode = CStr(values(0))
                line.D_C = CStr(values(1))
                line.Amount = CDec(values(2))
                line.Treference = CStr(values(3))
            Next
            entry.RecalculateBalance()
            Return entry
        End Function

        <Fact>
        Public Sub Journal_held_taken_up_and_posted_to_the_ledger()
            Dim entry = Journal("JV", {"1111", "D", 100D, "R1"}, {"5111", "C", 100D, "R1"})
            Assert.Equal(100D, entry.Debit)
            Assert.Equal(0D, entry.UnBalance)
            Assert.Equal("003/2024", entry.Lines(0).Period)
            Dim holdNo = entry.Hold()
            Assert.Contains(JInfoList.GetJInfoList, Function(h) h.JrnalNo = holdNo AndAlso h.Lines = 2 AndAlso h.Amount = 100D)

            Dim held = J.GetHoldJ(holdNo)
            Assert.Equal("A", held._LDG)
            held.Lines(1).Descriptn = "Cash sale"
            Assert.Equal(holdNo, held.Hold())
            Dim number = J.GetHoldJ(holdNo).Post()
            Assert.DoesNotContain(JInfoList.GetJInfoList, Function(h) h.JrnalNo = holdNo)

            Dim posted = J.GetJ(number, "A"c)
            Assert.Equal({1, 2}, posted.Lines.Select(Function(l) l.JrnalLine))
            Assert.Equal("Cash sale", posted.Lines(1).Descriptn)
            Assert.Equal(-100D, posted.Lines(1).SAmount)
            Assert.Equal(number, JInfoTable.HighestJournal)
            Assert.Equal(number, JInfoTable.NextJournal(number))
            Assert.Contains(ALOGInfoList.GetLogForRecord("Journal", number.ToString), Function(l) l.Activity = "Post")
        End Sub

        <Fact>
        Public Sub Posting_refuses_an_empty_unbalanced_or_invalid_journal()
            Assert.Throws(Of LanletecException)(Function() J.NewJ().Post())
            Dim unbalanced = Journal("JV", {"1111", "D", 100D, "R2"}, {"5111", "C", 90D, "R2"})
            Assert.False(unbalanced.IsBalanceByAmount)
            Assert.Throws(Of LanletecException)(Function() unbalanced.Post())
            Dim noAnalysis = Journal("JV", {"6421", "D", 10D, "R3"}, {"1111", "C", 10D, "R3"})
            Assert.False(noAnalysis.IsValid)
            Assert.NotNull(noAnalysis.Lines(0).BrokenRulesCollection.GetFirstBrokenRule("AnalT0"))
            Assert.True(noAnalysis.Lines(0).NeedT("T0"))
            Assert.Throws(Of LanletecException)(Function() noAnalysis.Post())
            noAnalysis.Lines(0).AnalT0 = "XX"
            Assert.False(noAnalysis.Lines(0).IsValid)
            noAnalysis.Lines(0).AnalT0 = "HN"
            Assert.True(noAnalysis.IsValid)
            Assert.True(noAnalysis.Post() > 0)
        End Sub

        <Fact>
        Public Sub Posting_keeps_to_the_open_periods_and_dates_and_the_rough_mode()
            Ledger.Define("A", "2024003", fromPeriod:="2024003", toPeriod:="2024004", fromDate:="20240301")
            Dim early = Journal("JV", {"1111", "D", 5D, "R4"}, {"5111", "C", 5D, "R4"})
            early.Lines(0).Period = "2024002"
            Assert.Throws(Of LanletecException)(Function() early.Post())
            early.Lines(0).Period = "2024003"
            early.Lines(1).TransDate = "20240228"
            Assert.Throws(Of LanletecException)(Function() early.Post())
            early.Lines(1).TransDate = "20240305"
            Assert.Throws(Of LanletecException)(Function() early.PostRough())
            Dim number = early.Post()
            Assert.Equal(2, J.GetJ(number, "A"c).Lines.Count)

            Ledger.Define("A", "2024003", roughMode:="1")
            Dim rough = Journal("JV", {"1111", "D", 7D, "R5"}, {"5111", "C", 7D, "R5"})
            Assert.Throws(Of LanletecException)(Function() rough.Post())
            Dim roughNo = rough.PostRough()
            Assert.Equal("Y", JInfoTable.GetJInfoTable.Select("JRNAL_NO = " & roughNo)(0)("ROUGH"))
        End Sub

        <Fact>
        Public Sub Posting_goes_to_the_current_ledger_only_and_a_unique_reference_once()
            Dim entry = Journal("JV", {"1111", "D", 1D, "U1"}, {"5111", "C", 1D, "U1"})
            Ledger.Define("B", "2024003")
            Assert.Throws(Of LanletecException)(Function() entry.Post())
            Csla.ApplicationContext.ClientContext("LDG") = "A"
            Ledger.JournalType("JU", "Unique", uniqueReference:=True)
            Dim first = Journal("JU", {"1111", "D", 1D, "U" & Guid.NewGuid().ToString("N").Substring(0, 12)}, {"5111", "C", 1D, ""})
            first.Lines(1).Treference = first.Lines(0).Treference
            first.Post()
            Dim again = Journal("JU", {"1111", "D", 1D, first.Lines(0).Treference}, {"5111", "C", 1D, first.Lines(0).Treference})
            Assert.Throws(Of LanletecException)(Function() again.Post())
        End Sub

        <Fact>
        Public Sub Ledger_balances_by_reference_and_other_amounts_when_its_definition_says_so()
            Ledger.Define("A", "2024003", balanceBy:="T", otherAmountBalancing:="Y")
            Ledger.Currency("USD", 2)
            Dim byReference = Journal("JV", {"1111", "D", 10D, "X1"}, {"5111", "C", 10D, "X2"})
            Assert.Equal(0D, byReference.UnBalance)
            Assert.False(byReference.IsBalanceByAmount)
            Dim currencies = Journal("JV", {"1111", "D", 10D, "X3"}, {"5111", "C", 10D, "X3"})
            currencies.Lines(0).ConvCode = "USD"
            currencies.Lines(0).OtherAmt = 1D
            Assert.False(currencies.IsBalanceByAmount)
            currencies.Lines(1).ConvCode = "USD"
            currencies.Lines(1).OtherAmt = 1D
            Assert.True(currencies.IsBalanceByAmount)
        End Sub

        <Fact>
        Public Sub Reversal_posts_the_other_side_and_recall_replaces_the_original()
            Dim number = Journal("JV", {"1111", "D", 30D, "V1"}, {"5111", "C", 30D, "V1"}).Post()
            Dim reversal = J.PostReversalJ(number, New SmartPeriod("2024004"))
            Dim reversed = J.GetJ(reversal, "A"c)
            Assert.Equal({"C", "D"}, reversed.Lines.Select(Function(l) l.D_C))
            Assert.Equal("004/2024", reversed.Lines(0).Period)

            Dim recalled = J.Recall(number)
            Assert.True(recalled.IsNew)
            Assert.Equal(velvatix.UsrMan.JOrigin.RECNo, recalled.MyOrigin)
            recalled.Lines(0).Amount = 35D
            recalled.Lines(1).Amount = 35D
            Assert.Equal(number, recalled.Post())
            Assert.Equal(35D, J.GetJ(number, "A"c).Debit)
        End Sub

        <Fact>
        Public Sub A_journal_with_an_allocated_line_is_not_reversed()
            Dim number = Journal("JV", {"1111", "D", 3D, "V2"}, {"5111", "C", 3D, "V2"}).Post()
            Dim lines = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number.ToString}})
            lines(0).Allocation = "A"
            lines.PostRevision(False)
            Assert.False(J.GetJ(number, "A"c).CheckReversable)
            Assert.Throws(Of LanletecException)(Function() J.PostReversalJ(number, New SmartPeriod()))
            Assert.Throws(Of LanletecException)(Function() J.Recall(number))
        End Sub

        <Fact>
        Public Sub A_journal_type_reversing_in_the_next_period_posts_its_reversal_once_confirmed()
            Ledger.JournalType("JR", "Accrual", autoReverse:=True)
            Dim entry = Journal("JR", {"1111", "D", 4D, "A1"}, {"5111", "C", 4D, "A1"})
            entry._ReverseInNextPeriodConfirmed = True
            Dim number = entry.Post()
            Dim reversal = J.GetJ(number + 1, "A"c)
            Assert.Equal("004/2024", reversal.Lines(0).Period)
            Assert.Equal("C", reversal.Lines(0).D_C)
            Dim unconfirmed = Journal("JR", {"1111", "D", 4D, "A2"}, {"5111", "C", 4D, "A2"}).Post()
            Assert.Equal(unconfirmed, JInfoTable.HighestJournal)
        End Sub
    End Class
End Namespace
