Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
    ''' <summary>
    ''' The ledger's set-up and reference data on the SQL Server stand-in: each family saved,
    ''' fetched, changed, deleted and read back from its list, then the rules its callers rely on.
    ''' </summary>
    Public Class SetupTests
        Inherits LedgerScope

        <Fact>
        Public Sub BK_saved_fetched_changed_deleted_and_listed()
            If BK.KeyDuplicated("HSBC", "01") Then BK.DeleteBK("HSBC", "01")
            Dim bank = BK.NewBK("HSBC", "01")
            bank.Bank = "HSBC"
            bank.TransLimit = 1234.5D
            bank.Save()
            Dim fetched = BK.GetBK("HSBC", "01")
            Assert.Equal(1234.5D, fetched.TransLimit)
            fetched.AccName = "Operating"
            fetched.Save()
            Assert.Equal("Operating", BKInfoList.GetBKInfo("HSBC", "01").AccName)
            BK.DeleteBK("HSBC", "01")
            Assert.False(BK.Exists("HSBC", "01"))
        End Sub

        <Fact>
        Public Sub NA_CNT_and_CL_saved_listed_and_deleted_and_a_duplicate_key_refused()
            Ledger.Address("NA01", "1 Main Street", "Hanoi")
            Assert.Throws(Of LanletecException)(Function() NA.NewNA("NA01"))
            Dim address = NA.GetNA("NA01")
            Assert.Equal("https://maps.google.com/maps?q=1%20Main%20Street%2C%20Hanoi", address.MyGooggelMapsURL)
            address.Contact = "Mai"
            address.Save()
            Assert.Equal("Mai", NAInfoList.GetNAInfo("NA01").Contact)

            If CNT.KeyDuplicated("C1") Then CNT.DeleteCNT("C1")
            Dim person = CNT.NewCNT("C1")
            person.DisplayName = "Mai Anh"
            person.HPhone = "0901"
            person.Save()
            Dim found As CNTInfo = Nothing
            Assert.True(CNTInfoList.ContainsCode("C1", found))
            Assert.Equal("0901", found.HPhone)
            Assert.Equal("Mai Anh", CNTInfoList.GetDescription("C1"))
            Assert.Equal("Mai Anh", CNTInfoList.GetMyReportDataset.Single.Select("ContactId = 'C1'")(0)("DisplayName"))
            CNT.DeleteCNT("C1")
            Assert.False(CNT.Exists("C1"))

            Ledger.Account("1311", "Receivable Mai")
            If CL.KeyDuplicated("NA01") Then CL.DeleteCL("NA01")
            Assert.Contains(CLInfoList.GetCLInfoList_NotCreatedYet, Function(a) a.Code = "NA01")
            Dim client = CL.NewCL("NA01")
            client.AccntCode = "1311"
            client.Save()
            Assert.DoesNotContain(CLInfoList.GetCLInfoList_NotCreatedYet, Function(a) a.Code = "NA01")
            Dim report = CL.GetCL("NA01").GetMyReportDataset
            Assert.Equal({"CL", "NA", "CA"}, report.Select(Function(t) t.TableName))
            Assert.Equal("Receivable Mai", report(2).Rows(0)("AccntName"))
            CL.DeleteCL("NA01")
            Assert.False(CL.Exists("NA01"))
        End Sub

        <Fact>
        Public Sub CL_needs_an_address_and_a_live_account()
            Ledger.Account("1312", "Closed receivable", suspend:="C")
            If CL.KeyDuplicated("NOADDR") Then CL.DeleteCL("NOADDR")
            Dim client = CL.NewCL("NOADDR")
            client.AccntCode = "1312"
            Assert.False(client.IsValid)
            Assert.NotNull(client.BrokenRulesCollection.GetFirstBrokenRule("AdbCode"))
            Assert.NotNull(client.BrokenRulesCollection.GetFirstBrokenRule("AccntCode"))
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() client.Save())
        End Sub

        <Fact>
        Public Sub CA_saved_fetched_changed_deleted_and_its_analysis_and_currency_checked()
            Ledger.Analysis("A0", "HN")
            If CA.KeyDuplicated("6421") Then CA.DeleteCA("6421")
            Dim account = CA.NewCA("6421")
            account.AccntName = "Salaries"
            account.AccntType = "P"
            account.RequiredT1 = "Y"
            account.ConvCode = "XXX"
            Assert.NotNull(account.BrokenRulesCollection.GetFirstBrokenRule("ConvCode"))
            account.ConvCode = String.Empty
            account.AnalA0 = "NOPE"
            Assert.NotNull(account.BrokenRulesCollection.GetFirstBrokenRule("AnalA0"))
            account.AnalA0 = String.Empty
            account.Save()
            Dim fetched = CA.GetCA("6421")
            Assert.Equal("Salaries", fetched.AccntName)
            fetched.Suspend = "S"
            fetched.Save()
            Dim info = CAInfoList.GetCAInfo("6421")
            Assert.True(info.RequiresT("T1"))
            Assert.False(info.RequiresT("T2"))
            Assert.Equal(CByte(InfoStatus.Suspend), info.Status)
            CA.DeleteCA("6421")
            Assert.False(CA.Exists("6421"))
        End Sub

        <Fact>
        Public Sub CN_CV_and_DC_saved_and_rates_found_for_period_day_and_account()
            Ledger.Currency("USD", 2)
            Assert.Equal("#,##0.00", CNInfo.getFormatString("USD"))
            Assert.Equal("#,##0.00", CNInfo.getFormatString("NONE"))
            If CV.KeyDuplicated("USD", "2024003", "", "") Then CV.DeleteCV("USD", "2024003", "", "")
            Dim monthly = CV.NewCV("USD", "2024003", "", "")
            monthly.[Operator] = "x"
            Assert.NotNull(monthly.BrokenRulesCollection.GetFirstBrokenRule("Operator"))
            Assert.NotNull(monthly.BrokenRulesCollection.GetFirstBrokenRule("Rate"))
            monthly.[Operator] = "*"
            monthly.Rate = 25000D
            monthly.Save()
            Assert.Equal(25000D, CV.GetCV("USD", "2024003", "", "").Rate)
            Assert.Equal(250000D, CVInfoList.FindRate("USD", New SmartPeriod("2024003"), "1121").ToBase(10D))
            Assert.Null(CVInfoList.FindRate("USD", New SmartPeriod("2024004"), "1121"))

            For Each rateDay In {"20240301", "20240310"}
                If DC.KeyDuplicated("USD", rateDay, "1000", "1999") Then DC.DeleteDC("USD", rateDay, "1000", "1999")
                Dim daily = DC.NewDC("USD", rateDay, "1000", "1999")
                daily.[Operator] = "/"
                daily.Rate = If(rateDay = "20240301", 0.5D, 0.25D)
                daily.Save()
            Next
            Assert.Equal(40D, DCInfoList.FindRate("USD", #3/12/2024#, "1121", 5).ToBase(10D))
            Assert.Equal(20D, DCInfoList.FindRate("USD", #3/9/2024#, "1121", 10).ToBase(10D))
            Assert.Null(DCInfoList.FindRate("USD", #3/9/2024#, "1121", 3))
            Assert.Null(DCInfoList.FindRate("USD", #3/12/2024#, "2111", 5))
            CV.DeleteCV("USD", "2024003", "", "")
            Assert.False(CV.Exists("USD", "2024003", "", ""))
        End Sub

        <Fact>
        Public Sub SN_hands_out_formatted_references_and_refuses_a_bad_format()
            If SN.KeyDuplicated("INV", "A") Then SN.DeleteSN("INV", "A")
            Dim sequence = SN.NewSN("INV", "A")
            sequence.Format = "INV{0"
            Assert.NotNull(sequence.BrokenRulesCollection.GetFirstBrokenRule("Format"))
            sequence.Format = "INV{0:00000}"
            sequence.NextNumber = 41
            sequence.Save()
            Assert.Equal("INV00041", SN.TakeReference("INV", "A"))
            Assert.Equal("INV00042", SN.TakeReference("INV", "A"))
            Assert.Equal(43, SNInfoList.GetSNInfo("INV", "A").NextNumber)
            Assert.Throws(Of LanletecException)(Function() SN.TakeReference("NONE", "A"))
            SN.DeleteSN("INV", "A")
        End Sub

        <Fact>
        Public Sub LD_defines_the_ledger_and_its_periods_reach_the_session()
            Ledger.Define("A", "2024003")
            Dim definition = LD.GetLD()
            Assert.False(definition.IsNew)
            Assert.Throws(Of LanletecException)(Function() LD.NewLD())
            definition.CurrentPeriod = "2024013"
            Assert.NotNull(definition.BrokenRulesCollection.GetFirstBrokenRule("CurrentPeriod"))
            definition.CurrentPeriod = "2024004"
            definition.RoughMode = "3"
            Assert.False(definition.IsValid)
            definition.RoughMode = "2"
            definition.Save()
            Assert.Equal("2", LDInfo.GetLDInfo.RoughMode)
            Assert.Equal("004/2024", LDInfo.CurrentPeriod.Text)
            Assert.Equal("2024004", CStr(Csla.ApplicationContext.ClientContext("CP")))
            Assert.Equal(12, LDInfo.MaxNumOfPeriod)
        End Sub

        <Fact>
        Public Sub NewPeriod_moves_the_ledger_and_restarts_resetting_sequences_in_a_new_year()
            Ledger.Define("A", "2024012")
            For Each code In {"RST", "KEEP"}
                If SN.KeyDuplicated(code, "A") Then SN.DeleteSN(code, "A")
                Dim sequence = SN.NewSN(code, "A")
                sequence.NextNumber = 7
                sequence.AutoReset = (code = "RST")
                sequence.Save()
            Next
            LD.NewPeriod("+1")
            Assert.Equal("001/2025", LDInfo.CurrentPeriod.Text)
            Assert.Equal(1, SN.GetSN("RST", "A").NextNumber)
            Assert.Equal(7, SN.GetSN("KEEP", "A").NextNumber)
            Assert.Throws(Of Exception)(Sub() LD.NewPeriod("nonsense"))
        End Sub

        <Fact>
        Public Sub SwitchLedger_takes_a_letter_other_than_the_hold_ledger()
            Ledger.Define("B", "2023006")
            Ledger.Define("A", "2024003")
            BD.SwitchLedger("b")
            Assert.Equal("B", Context.velvatixContext.CurrentLDG)
            Assert.Equal("006/2023", LDInfo.CurrentPeriod.Text)
            Assert.Throws(Of LanletecException)(Sub() BD.SwitchLedger("H"))
            Assert.Throws(Of LanletecException)(Sub() BD.SwitchLedger("AB"))
            Assert.Equal("B", Context.velvatixContext.CurrentLDG)
            BD.SwitchLedger("A")
            Assert.Equal("003/2024", LDInfo.CurrentPeriod.Text)
        End Sub

        <Fact>
        Public Sub LTN_takes_the_next_line_id_and_is_locked_once_approved()
            Ledger.Define("A", "2024003", fromDate:="20240301")
            Dim loan = LTN.NewLTN(0)
            loan.CtrNo = "CTR-9"
            loan.TransDate = "20240315"
            loan.Amount = 1000D
            loan = loan.Save()
            Assert.True(loan.LineId > 0)
            Assert.Equal("TESTER", loan.EntryBy)
            Dim fetched = LTN.GetLTN(loan.LineId)
            fetched.Descriptn = "Drawdown"
            fetched.Save()
            Assert.Contains(LTNInfoList.GetLTNInfoListByContract("CTR-9"), Function(i) i.LineId = loan.LineId)
            Assert.Contains(LTNInfoList.GetLTNInfoListByDic(New Dictionary(Of String, String) From {{"ctrno", "ctr-9"}, {"nosuch", "x"}}), Function(i) i.LineId = loan.LineId)
            LTNInfoList.GetLTNInfoListByContract("CTR-9").Single(Function(i) i.LineId = loan.LineId).CheckOpenTimeBeforeEditing()

            LTN.GetLTN(loan.LineId).Approve("checked")
            Dim locked = LTN.GetLTN(loan.LineId)
            Assert.True(locked.isLocked)
            Assert.Throws(Of LanletecException)(Sub() locked.CheckStatusBeforeEditing())
            Assert.False(locked.CloneLTN(0).isLocked)

            Dim early = LTN.NewLTN(0)
            early.TransDate = "20240220"
            early = early.Save()
            LTNInfoList.InvalidateCache()
            Dim earlyInfo = LTNInfoList.GetLTNInfoList.Single(Function(i) i.LineId = early.LineId)
            Assert.Throws(Of LanletecException)(Sub() earlyInfo.CheckOpenTimeBeforeEditing())
            LTN.DeleteLTN(loan.LineId)
            LTN.DeleteLTN(early.LineId)
            Assert.False(LTN.Exists(loan.LineId))
        End Sub

        <Fact>
        Public Sub ESR_kept_per_journal_line_of_the_current_ledger_and_empty_ones_cleared_down()
            If ESR.Exists("1121", "R1", 5, 1) Then ESR.DeleteESR("1121", "R1", 5, 1)
            Dim texts = ESR.NewESR("1121", "R1", 5, 1)
            texts.ExtDescriptn1 = "Invoice 77"
            texts.Save()
            Assert.True(ESR.Exists("1121", "R1", 5, 1, "A", ""))
            Assert.False(ESR.Exists("1121", "R1", 5, 1, "B", ""))
            Assert.Equal("Invoice 77", ESR.GetESR("1121", "R1", 5, 1, "").ExtDescriptn1)
            Dim blank = ESR.GetESR("1121", "R1", 5, 1).CloneESR("1121", "R1", 5, 2, "")
            blank.ExtDescriptn1 = String.Empty
            blank.Save()
            Assert.True(ESR.ClearDown() >= 1)
            Assert.False(ESR.Exists("1121", "R1", 5, 2))
            Assert.Contains(ESRInfoList.GetESRInfoList, Function(i) i.JrnalNo = 5 AndAlso i.JrnalLine = 1)
            ESR.DeleteESR("1121", "R1", 5, 1)
            Assert.False(ESR.Exists("1121", "R1", 5, 1))
        End Sub

        <Fact>
        Public Sub SDD_templates_read_from_their_table()
            Ledger.Template("TPL1", "Invoice no")
            SDDInfoList.InvalidateCache()
            Dim template As SDDInfo = SDDInfo.EmptySDDInfo("")
            Assert.True(SDDInfoList.ContainsCode("TPL1", template))
            Assert.Equal("Invoice no", template.Desc1)
            Assert.True(template.ShowExtendedLedgerInfo)
            Assert.False(SDDInfoList.ContainsCode("NONE", template))
            Assert.Equal("NONE", template.Code)
        End Sub

        <Fact>
        Public Sub JD_and_JP_saved_listed_and_deleted()
            Ledger.JournalType("JV", "Journal voucher", t0:="Y")
            Dim info = JDInfoList.GetJDInfo("JV")
            Assert.True(info.NeedT("T0"))
            Assert.False(info.NeedT("T1"))
            Assert.Contains(JDInfoList.GetJDInfoListForJE, Function(i) i.Code = "JV")
            Dim journalType = JD.GetJD("JV")
            journalType.SuppressJournalEntry = True
            journalType.T1 = "X"
            Assert.NotNull(journalType.BrokenRulesCollection.GetFirstBrokenRule("T1"))
            journalType.T1 = String.Empty
            journalType.Save()
            Assert.DoesNotContain(JDInfoList.GetJDInfoListForJE, Function(i) i.Code = "JV")
            Assert.Contains(JDInfoList.GetJDInfoListForAA, Function(i) i.Code = "JV")

            If JP.KeyDuplicated("JVP", 1) Then JP.DeleteJP("JVP", 1)
            Dim preset = JP.NewJP("JVP", 1)
            preset.AccntCode = "1121"
            preset.LinePrompt = ">Rent"
            preset.Save()
            Assert.Equal(">Rent", JPInfoList.GetJPInfo("JVP", 1).LinePrompt)
            JP.DeleteJP("JVP", 1)
            Assert.False(JP.Exists("JVP", 1))
            JD.DeleteJD("JV")
            Assert.False(JD.Exists("JV"))
        End Sub

        <Fact>
        Public Sub LEX_labels_of_the_current_ledger()
            If LEX.KeyDuplicated("A") Then LEX.DeleteLEX("A")
            Dim empty = LEX.GetLEX()
            Assert.True(empty.IsNew)
            Assert.Equal("A", empty.Ledger)
            empty.LexExtDesc0 = "Project"
            empty.AttachedToJournal = True
            empty.Save()
            Dim labels = LEX.GetLEX()
            Assert.Equal("Project", labels.LexExtDesc0)
            Assert.True(labels.AttachedToJournal)
            LEX.DeleteLEX("A")
        End Sub

        <Fact>
        Public Sub LI_and_its_lines_saved_listed_and_deleted()
            If LI.KeyDuplicated("MV") Then LI.DeleteLI("MV")
            Dim interfaceDef = LI.NewLI("MV")
            interfaceDef.Descriptn = "Movements"
            interfaceDef.Save()
            If LILine.KeyDuplicated("MV", 1) Then LILine.DeleteLILine("MV", 1)
            Dim line = LILine.NewLILine("MV", 1)
            line.AccntCode = "1561"
            line.D_C = "D"
            line.Save()
            Assert.Equal("MV 1", LILineInfoList.GetLILineInfo("MV", 1).ToString)
            Dim fetched = LI.GetLI("MV")
            Assert.Equal("Movements", fetched.Descriptn)
            Assert.Equal({"MV 1"}, fetched.Lines.Select(Function(l) l.ToString))
            Assert.Equal("MV", LILine.GetLILine("MV", 1).GetMyLI.LiCode)
            LILine.DeleteLILine("MV", 1)
            LI.DeleteLI("MV")
            Assert.False(LI.Exists("MV"))
        End Sub
    End Class
End Namespace
