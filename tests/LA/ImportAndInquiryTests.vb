Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
    ''' <summary>
    ''' Journal import, presets, currency lines, ledger inquiry (split, revision, locks), generated
    ''' payments and the posting work table, on the stand-in.
    ''' </summary>
    Public Class ImportAndInquiryTests
        Inherits LedgerScope

        Public Sub New()
            Ledger.Define("A", "2024003")
            Ledger.Account("1111", "Cash")
            Ledger.Account("1121", "Bank")
            Ledger.Account("5111", "Sales")
            Ledger.Account("1311", "Receivable")
            Ledger.JournalType("JV", "Journal voucher", preset:="JVP", sequence:="JVS")
            Ledger.JournalType("JM", "Imported")
        End Sub

        Private Shared Function Table(ParamArray rows()() As Object) As DataTable
            Dim data As New DataTable
            For Each name In {"ACCNT_CODE", "D_C", "Amount", "Treference", "JrnalType", "LDG"}
                data.Columns.Add(name)
            Next
            For Each row In rows
                data.Rows.Add(row)
            Next
            Return data
        End Function

        <Fact>
        Public Sub JI_imported_from_a_table_and_a_file_held_and_posted()
            Dim import = JI.Import(Table({"1111", "D", "50", "I1", "JM", "A"}, {"5111", "C", "50", "I1", "JM", "A"}))
            Assert.Equal(2, import.Count)
            Assert.True(import.IsValid)
            Assert.Equal("5111", import(1).AccntCode)
            Assert.Equal(50D, import(1).Amount)
            import(0).ExtDescriptn1 = "Imported"
            Dim number = import.Post()
            Assert.Equal("Imported", ESR.GetESR("1111", "I1", number, 1).ExtDescriptn1)
            Assert.Equal("I1", SNInfo.DetectLedgerLatestRef("JM"))

            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "la1_journal.xml")
            Assert.Equal(2, J.GetJ(number, "A"c).Export(file))
            Dim again = JI.Import(file)
            Assert.Equal({"D", "C"}, again.Select(Function(l) l.D_C))
            Assert.True(again.Hold() > 0)

            Dim elsewhere = JI.Import(Table({"1111", "D", "1", "I2", "JV", "B"}, {"5111", "C", "1", "I2", "JV", "B"}))
            Assert.Equal("B", elsewhere.LDG)
            Assert.Throws(Of LanletecException)(Sub() elsewhere.CheckTargetBeforeHolding())
            Assert.Throws(Of LanletecException)(Function() elsewhere.Post())
            Assert.True(elsewhere.Hold() > 0)
        End Sub

        <Fact>
        Public Sub System_generated_JI_lines_carry_its_type_and_source_and_take_currency_rates()
            Ledger.Currency("EUR", 2)
            If CV.KeyDuplicated("EUR", "2024003", "", "") Then CV.DeleteCV("EUR", "2024003", "", "")
            Dim rate = CV.NewCV("EUR", "2024003", "", "")
            rate.[Operator] = "*"
            rate.Rate = 2D
            rate.Save()
            Dim depreciation = JI.NewSystemGeneratedJI("jv")
            Dim line = CType(depreciation.AddNew(), JILine)
            Assert.Equal("JV", line.JrnalType)
            Assert.Equal("SYSTM", line.JrnalSrce)
            Assert.Equal("003/2024", line.Period)

            Dim data = Table({"1121", "D", "0", "C1", "JV", "A"})
            data.Columns.Add("ConvCode")
            data.Columns.Add("OtherAmt")
            data.Rows(0)("ConvCode") = "EUR"
            data.Rows(0)("OtherAmt") = "15"
            Dim converted = JI.Import(data)
            Assert.Equal(2D, converted(0).ConvRate)
            Assert.Equal(30D, converted(0).Amount)
            Assert.Equal(0D, JI.Import(data, False)(0).Amount)

            Ledger.Account("1122", "Bank EUR", convCode:="EUR")
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            Dim euroLine = CType(entry.Lines.AddNew(), JLine)
            euroLine.AccntCode = "1122"
            euroLine.SetConvByAccountCode()
            euroLine.OtherAmt = 7D
            Assert.Equal("EUR", euroLine.ConvCode)
            Assert.Equal(14D, euroLine.Amount)
        End Sub

        <Fact>
        Public Sub Presets_give_new_lines_their_values_the_base_line_amount_analysis_and_due_date()
            Ledger.Analysis("T1", "P1", "P2")
            For Each lineNo In {1, 2}
                If JP.KeyDuplicated("JVP", lineNo) Then JP.DeleteJP("JVP", lineNo)
            Next
            Dim first = JP.NewJP("JVP", 1)
            first.AccntCode = "1311"
            first.D_C = "D"
            first.Amount = 80D
            first.LinePrompt = ">Invoice"
            first.DueDate = "30"
            first.AnalT1 = "P1"
            first.Save()
            Dim second = JP.NewJP("JVP", 2)
            second.AccntCode = "5111"
            second.BaseLineNo = 1
            second.Amount = 50D
            second.AnalT1 = "P2"
            second.Force = True
            second.Save()

            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            Dim lineOne = CType(entry.Lines.AddNew(), JLine)
            JPLInfoList.GetJPLInfo(entry.JrnalTypeInfo.JournalPresetCode, entry.Lines.PrevLine.ReferenceLine + 1).ApplyPreset(lineOne)
            lineOne.TransDate = "20240310"
            JPLInfoList.GetJPLInfo("JVP", lineOne.ReferenceLine).ApplyDueDatePreset(lineOne)
            Assert.Equal(">Invoice", lineOne.Prompt)
            Assert.Equal(80D, lineOne.Amount)
            Assert.Equal(New velvatix.Helper.SmartDate("20240409").Text, lineOne.DueDate)
            Dim lineTwo = CType(entry.Lines.AddNew(), JLine)
            lineTwo.AnalT1 = "P1"
            JPLInfoList.GetJPLInfo("JVP", entry.Lines.PrevLine.ReferenceLine + 1).ApplyPreset(lineTwo)
            Assert.Equal(2, lineTwo.ReferenceLine)
            Assert.Equal("C", lineTwo.D_C)
            Assert.Equal(40D, lineTwo.Amount)
            Assert.Equal("P2", lineTwo.AnalT1)
            Dim suppressed = CType(entry.Lines.AddNew(), JLine)
            suppressed._SuppressPreset = True
            JPLInfoList.GetJPLInfo("JVP", 1).ApplyPreset(suppressed)
            Assert.Equal(String.Empty, suppressed.AccntCode)
            Assert.Equal({1, 2}, JPLInfoList.GetJPInfoListByJrnalType("JVP").Select(Function(p) p.LineNo))
        End Sub

        <Fact>
        Public Sub TakeTreference_hands_out_the_journal_types_sequence()
            If SN.KeyDuplicated("JVS", "A") Then SN.DeleteSN("JVS", "A")
            Dim sequence = SN.NewSN("JVS", "A")
            sequence.Format = "JV{0:000}"
            sequence.NextNumber = 5
            sequence.Save()
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            Assert.Equal("JV005", entry.TakeTreference(True))
            CType(entry.Lines.AddNew(), JLine).Treference = "JV005"
            Assert.Equal("JV005", entry.TakeTreference(False))
            Assert.Equal("JV006", entry.TakeTreference(True))
        End Sub

        Private Shared Function Posted(reference As String, amount As Decimal, Optional debitAccount As String = "1311") As Integer
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            For Each side In {"D", "C"}
                Dim line = CType(entry.Lines.AddNew(), JLine)
                line.AccntCode = If(side = "D", debitAccount, "5111")
                line.D_C = side
                line.Amount = amount
                line.Treference = reference
            Next
            Return entry.Post()
        End Function

        <Fact>
        Public Sub Ledger_lines_split_revised_totalled_and_exported()
            Dim number = Posted("S" & Guid.NewGuid().ToString("N").Substring(0, 12), 100D)
            Dim lines = LQList.GetByTreference(J.GetJ(number, "A"c).Treference)
            Assert.Equal(2, lines.Count)
            Dim creditLine = lines(1)
            Dim part = lines(0).SplitByBase(30D)
            part.Descriptn = "Split"
            Assert.Equal(70D, lines(0).Amount)
            Assert.Equal(3, part.JrnalLine)
            Assert.Equal(1, lines.IndexOf(part))
            Assert.Throws(Of LanletecException)(Function() creditLine.SplitByBase(100D))
            Ledger.Analysis("T0", "HN")
            creditLine.AnalT0 = "NOPE"
            Assert.Throws(Of LanletecException)(Function() lines.PostRevision(False))
            creditLine.AnalT0 = "HN"
            Assert.Equal(3, CInt(lines.PostRevision(False)))
            Dim stored = J.GetJ(number, "A"c)
            Assert.Equal({70D, 100D, 30D}, stored.Lines.Select(Function(l) l.Amount))
            Assert.Equal(0D, stored.UnBalance)
            Assert.Equal("HN", stored.Lines(1).AnalT0)
            Assert.Contains(ALOGInfoList.GetLogForRecord("Journal", number.ToString), Function(l) l.Activity = "Revision")

            Dim inquiry = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number.ToString}, {"NoSuchProperty", "x"}})
            inquiry.AddTotalLine()
            Dim total = inquiry.Last
            Assert.True(total.IsTotalLine)
            Assert.Equal(100D, total.Debit)
            Assert.Equal(100D, total.Credit)
            Assert.False(inquiry.IsDirty)
            Assert.Equal(3, inquiry.Export(IO.Path.Combine(IO.Path.GetTempPath(), "la1_lq.xml")))
        End Sub

        <Fact>
        Public Sub A_journal_locked_by_another_user_is_not_revised_until_its_locks_are_cleared()
            Dim number = Posted("K" & Guid.NewGuid().ToString("N").Substring(0, 12), 5D)
            Dim lines = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number.ToString}})
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("OTHER"), {})
            Assert.True(LQ.LockJournal(number))
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            Assert.True(lines(0).isLockedsomeWhereInFamily)
            Assert.Equal("OTHER", lines(0).isLockedBy)
            Assert.False(lines(0).LockMyFamily)
            Assert.False(LQ.LockJournal(number))
            lines(0).Descriptn = "Mine"
            Assert.Throws(Of LanletecException)(Function() lines.PostRevision(False))
            Assert.Contains(LQList.GetUsersWhoLockingLedger, Function(u) u.Code = "OTHER")
            LQList.UnlockTransForUser("OTHER")
            Assert.False(lines(0).isLocked)
            Assert.Equal(1, CInt(lines.PostRevision(True)))
        End Sub

        <Fact>
        Public Sub Ledger_lines_read_through_a_saved_query()
            Dim number = Posted("Q" & Guid.NewGuid().ToString("N").Substring(0, 12), 9D)
            Dim repo As New RFMSCRepository("QD")
            repo.SaveToRepository("LA1_TEST", "SELECT * FROM velvatix_LA_LEDGER WHERE JRNAL_NO = " & number & " AND LDG = 'A'")
            Dim lines = LQList.GetByQD(SQLBuilder.QD.GetQD("LA1_TEST"), Nothing)
            Assert.Equal(2, lines.Count)
            Assert.Equal(9D, lines(0).Debit)
            repo.DeleteItem("LA1_TEST")
        End Sub

        <Fact>
        Public Sub GP_settles_the_lines_marked_for_payment_with_the_difference_entered_on_its_own()
            Dim earlier = LQList.GetByDic(New Dictionary(Of String, String) From {{"Allocation", "P"}})
            For Each marked In earlier
                marked.Allocation = String.Empty
            Next
            earlier.PostRevision(True)
            Dim numbers = {Posted("G" & Guid.NewGuid().ToString("N").Substring(0, 12), 100D), Posted("H" & Guid.NewGuid().ToString("N").Substring(0, 12), 50D)}
            For Each number In numbers
                Dim lines = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number.ToString}})
                lines(0).Allocation = "P"
                lines.PostRevision(True)
            Next

            Dim generation = GP.NewGP()
            generation.Code = "JV"
            generation.PaymentAccnt = "1121"
            generation.Treference = "GP1"
            generation.Amount = 160D
            Assert.True(generation.IsValid)
            generation.ForexDifference = True
            Assert.NotNull(generation.BrokenRulesCollection.GetFirstBrokenRule("GainAccount"))
            generation.ForexDifference = False
            Dim journal = generation.GenerateByBaseAmt(True, False)
            Assert.Equal({"C", "C", "D"}, journal.Lines.Select(Function(l) l.D_C))
            Assert.Equal(160D, journal.Lines(2).Amount)
            Assert.Equal(10D, generation.AmountDifference)
            Assert.Throws(Of LanletecException)(Function() generation.Post(False))

            Dim adjustment As New SimpleLedgerTrans
            Assert.False(adjustment.IsValid)
            adjustment.JrnalType = "JV"
            adjustment.AccntCode = "5111"
            adjustment.Treference = "GP1"
            adjustment.Period = "C"
            adjustment.TransDate = New velvatix.Helper.SmartDate(Today).Text
            adjustment.D_C = "C"
            adjustment.Amount = 10D
            Assert.True(adjustment.IsValid)
            generation.AddSimpleTrans(adjustment)
            Dim payment = generation.Post(False)
            Assert.Equal(0D, J.GetJ(payment, "A"c).UnBalance)
            For Each number In numbers
                Assert.Equal("A", J.GetJ(number, "A"c).Lines(0).Allocation)
            Next

            generation.StoreMeInRepository("GP_Test")
            Dim stored = GP.NewGP()
            stored.ReadFromRepository("GP_Test")
            Assert.Equal("1121", stored.PaymentAccnt)
            Assert.Equal(String.Empty, stored.Treference)
        End Sub

        <Fact>
        Public Sub Posting_work_table_shown_and_cleared_for_its_user()
            LedgerPosting.ClearAllocationTemporaryTable()
            Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
                cn.Open()
                Dim cm As New SqlClient.SqlCommand("INSERT INTO velvatix_LA_POSTING (DTB, USER_ID, LDG, JRNAL_NO, JRNAL_LINE, ACCNT_CODE) VALUES ('LA1', 'TESTER', 'A', 0, 1, '1111')", cn)
                cm.ExecuteNonQuery()
            End Using
            Assert.Equal("1111", LedgerPosting.GetTemporaryTable.Rows(0)("ACCNT_CODE"))
            Assert.Equal(1, LedgerPosting.ClearAllocationTemporaryTable())
            Assert.Equal(0, LedgerPosting.GetTemporaryTable.Rows.Count)
        End Sub

        <Fact>
        Public Sub Hold_journal_audit_follows_the_audit_trail_set_up()
            Dim repo As New RFMSCRepository()
            repo.SaveToRepository("Auditing", Compressor.Compress(<Auditing><aud t=<%= GetType(J).ToClassSchemaName %> a="Y"/></Auditing>.ToString))
            velvatix.BO.PS.AuditList.InvalidateCache()
            Assert.True(AUDInfo.GetAUDInfo.AudHoldJournal)
            repo.SaveToRepository("Auditing", Compressor.Compress(<Auditing/>.ToString))
            velvatix.BO.PS.AuditList.InvalidateCache()
            Assert.False(AUDInfo.GetAUDInfo.AudHoldJournal)
        End Sub
    End Class
End Namespace
