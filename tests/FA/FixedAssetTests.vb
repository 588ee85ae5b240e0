Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.LA

Namespace FA
    ''' <summary>
    ''' The fixed assets of velvatix.BO.FA on the SQL Server stand-in, entity FA1: each family saved,
    ''' fetched, changed, deleted and read back from its cached Info list, then the rules the
    ''' depreciation and disposal screens rely on (asset values, templates, ledgers, plans, run
    ''' profiles).
    ''' </summary>
    Public Class FixedAssetTests
        Implements IDisposable

        Friend Const Entity As String = "FA1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "LDG", "A")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        ''' <summary>Each test starts on ledger A defined anew: twelve periods, current period 3/2024, no asset settings.</summary>
        Public Sub New()
            For Each key In {"CP", "MNP"}
                _context.Set(key, Csla.ApplicationContext.ClientContext(key))
            Next
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            Ledger.Define("A", "2024003")
        End Sub

        ''' <summary>Changes the definition of ledger A.</summary>
        Private Shared Sub Settings(ByVal configure As Action(Of LD))
            Dim definition = LD.GetLD()
            configure(definition)
            definition.Save()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>A new asset record on file under code (any old one replaced).</summary>
        Friend Shared Function SaveAsset(ByVal code As String, ByVal configure As Action(Of AR)) As AR
            If AR.KeyDuplicated(code) Then AR.DeleteAR(code)
            Dim asset = AR.NewAR(code)
            asset.Name = "Asset " & code
            configure(asset)
            Return asset.Save()
        End Function

        <Fact>
        Public Sub AR_saved_fetched_changed_deleted_and_listed()
            SaveAsset("FT-1", Sub(a)
                                  a.BaseGross = 1200
                                  a.BaseDep = 200
                                  a.StartPerd = "1/2024"
                                  a.BaseMeth = "S"
                              End Sub)
            Dim fetched = AR.GetAR("FT-1")
            Assert.False(fetched.IsNew)
            Assert.Equal(1000D, fetched.BaseNet)
            Assert.Equal(SmartPeriod.StringToPeriod("2024001").Text, fetched.StartPerd)
            fetched.BaseDep = 300
            fetched.Name = "Lathe"
            fetched.Save()
            Dim info = ARInfoList.GetARInfo("FT-1")
            Assert.Equal(900D, info.BaseNet)
            Assert.Equal("Lathe", ARInfoList.GetDescription("FT-1"))
            Assert.True(info.Depreciable)
            Assert.Throws(Of LanletecException)(Function() AR.NewAR("FT-1"))
            AR.DeleteAR("FT-1")
            Assert.False(AR.Exists("FT-1"))
            Assert.False(ARInfoList.GetARInfo("FT-1").Depreciable)
        End Sub

        <Fact>
        Public Sub AR_values_keep_their_rules()
            Dim asset = AR.BlankAR()
            Assert.Contains("Name", asset.BrokenRulesCollection.Select(Function(rule) rule.Property))
            asset = AR.NewAR("FT-R")
            asset.Name = "Rules"
            Assert.True(asset.IsValid)
            asset.BaseMeth = "X"
            asset.Status = "Q"
            asset.BasePerc = 120
            asset.StartPerd = "6/2024"
            asset.EndPerd = "5/2024"
            asset.BaseActiveDays = 30
            asset.BaseDays1stPd = 31
            Dim broken = asset.BrokenRulesCollection.Select(Function(rule) rule.Property).ToList
            For Each name In {"BaseMeth", "Status", "BasePerc", "EndPerd", "BaseDays1stPd"}
                Assert.Contains(name, broken)
            Next
            asset.StartPerd = "4/2024"
            asset.BaseActiveDays = 31
            Assert.DoesNotContain("EndPerd", asset.BrokenRulesCollection.Select(Function(rule) rule.Property))
            Assert.DoesNotContain("BaseDays1stPd", asset.BrokenRulesCollection.Select(Function(rule) rule.Property))
        End Sub

        <Fact>
        Public Sub ART_saved_fetched_changed_deleted_and_listed_and_a_new_asset_made_from_it()
            If ART.KeyDuplicated("PCS") Then ART.DeleteART("PCS")
            Dim template = ART.NewART("PCS")
            template.AssetCode = "TPC-##"
            template.Name = "Computer"
            template.BaseMeth = "S"
            template.StartPerd = "+0"
            template.EndPerd = "+35"
            template.Save()
            template = ART.GetART("PCS")
            template.BsAc = "1290"
            template.Save()
            Dim info As ARTInfo = Nothing
            Assert.True(ARTInfoList.ContainsCode("PCS", info))
            Assert.Equal("1290", info.BsAc)
            SaveAsset("TPC-07", Sub(a) a.BaseMeth = "S")
            Dim asset = AR.NewAR(info)
            Assert.Equal("TPC-08", asset.AssetCode)
            Assert.Equal("Computer", asset.Name)
            Assert.Equal("1290", asset.BsAc)
            Assert.Equal(36, SmartPeriod.StringToPeriod(asset.EndPerd) - SmartPeriod.StringToPeriod(asset.StartPerd))
            template.AssetCode = "TPC"
            template.Save()
            ARTInfoList.ContainsCode("PCS", info)
            Assert.Throws(Of LanletecException)(Function() AR.NewAR(info))
            template.EndPerd = "soon"
            Assert.False(template.IsValid)
            AR.DeleteAR("TPC-07")
            ART.DeleteART("PCS")
            Assert.False(ART.Exists("PCS"))
        End Sub

        <Fact>
        Public Sub AB_saved_fetched_changed_deleted_and_listed_by_ledger()
            SaveAsset("FT-B", Sub(a) a.BaseMeth = "S")
            If AB.KeyDuplicated("FT-B", "B") Then AB.DeleteAB("FT-B", "B")
            Dim budget = AB.NewAB("FT-B", "B")
            budget.BaseGross = 500
            budget.Save()
            budget = AB.GetAB("FT-B", "B")
            Assert.Equal(500D, budget.BaseNet)
            budget.BaseDep = 100
            budget.Save()
            Dim listed = ABInfoList.GetABInfoListByLedgerCode("B", New List(Of String) From {"FT-B"})
            Assert.Equal(400D, Assert.Single(listed).BaseNet)
            Assert.Equal("Asset FT-B", listed(0).Description)
            Assert.Empty(ABInfoList.GetABInfoListByLedgerCode("C", Nothing))
            Assert.True(AB.KeyDuplicated("FT-B", "B"))
            AB.DeleteAB("FT-B", "B")
            Assert.False(AB.KeyDuplicated("FT-B", "B"))
            Dim stray = AB.NewAB("NO-SUCH", "A")
            Assert.Contains("AssetCode", stray.BrokenRulesCollection.Select(Function(rule) rule.Property))
            Assert.Contains("Budget", stray.BrokenRulesCollection.Select(Function(rule) rule.Property))
        End Sub

        <Fact>
        Public Sub Disposed_assets_leave_the_disposal_lists()
            SaveAsset("FT-D1", Sub(a) a.BaseMeth = "S")
            SaveAsset("FT-D2", Sub(a) a.Disposed = "Y")
            SaveAsset("FT-D3", Sub(a) a.Status = "D")
            SaveAsset("FT-D4", Sub(a) a.Status = "S")
            Dim ids As New List(Of String) From {"FT-D1", "FT-D2", "FT-D3", "FT-D4"}
            Assert.Equal(4, ARInfoList.GetARInfoList(ids).Count)
            Assert.Equal({"FT-D1", "FT-D4"}, ARInfoList.GetDisposableList(ids).Select(Function(info) info.AssetCode).ToArray)
            Assert.Equal(SatResourceProxy.ResStr("Suspended"), ARInfoList.GetARInfo("FT-D4").LiveStatus)
            Assert.False(ARInfoList.GetARInfo("FT-D4").Depreciable)
            For Each code In ids
                If AB.KeyDuplicated(code, "B") Then AB.DeleteAB(code, "B")
                Dim budget = AB.NewAB(code, "B")
                budget.Disposed = If(code = "FT-D2", "Y", String.Empty)
                budget.Save()
            Next
            Assert.Equal(3, ABInfoList.GetDisposableListByLedgerCode("B", ids).Count)
            Dim codes As List(Of String) = ABInfoList.GetDisposableListByLedgerCode("B", ids).Select(Function(info) info.Code).ToList
            Assert.DoesNotContain("FT-D2", codes)
        End Sub

        <Fact>
        Public Sub AA_saved_fetched_changed_deleted_and_listed()
            SaveAsset("FT-A", Sub(a) a.BaseMeth = "S")
            If AA.Exists("FT-A", "01") Then AA.DeleteAA("FT-A", "01")
            Dim share = AA.NewAA("FT-A", "01")
            share.Factor = 0
            Assert.False(share.IsValid)
            share.Factor = 0.6D
            share.AnalT0 = "CC1"
            share.Save()
            share = AA.GetAA("FT-A", "01")
            share.AnalT0 = "CC2"
            share.Save()
            Dim info As AAInfo = Nothing
            Assert.True(AAInfoList.ContainsCode("FT-A", "01", info))
            Assert.Equal("CC2", info.AnalT0)
            Dim copy = share.CloneAA("FT-A", "02")
            Assert.True(copy.IsNew)
            Assert.Throws(Of LanletecException)(Function() share.CloneAA("FT-A", "01"))
            AA.DeleteAA("FT-A", "01")
            Assert.False(AA.Exists("FT-A", "01"))
        End Sub

        <Fact>
        Public Sub AD_saved_fetched_changed_deleted_and_listed_by_asset()
            SaveAsset("FT-P", Sub(a) a.BaseMeth = "S")
            For Each page In {"1", "2"}
                If AD.Exists("FT-P", page) Then AD.DeleteAD("FT-P", page)
                Dim details = AD.NewAD("FT-P", page)
                details.SerialNo = "SN-" & page
                details.PurchaseDate = "20240115"
                details.Save()
            Next
            Dim fetched = AD.GetAD("FT-P", "2")
            Assert.Equal(New Date(2024, 1, 15), SmartDate.StringToDate(fetched.PurchaseDate))
            fetched.InsureValue = 900
            fetched.Save()
            Dim pages = ADInfoList.GetADInfoListByAssetCode("FT-P")
            Assert.Equal({"1", "2"}, pages.Select(Function(info) info.Page).ToArray)
            Assert.Equal(900D, pages(1).InsureValue)
            AD.DeleteAD("FT-P", "1")
            Assert.False(AD.Exists("FT-P", "1"))
            Assert.True(AD.Exists("FT-P", "2"))
        End Sub

        <Fact>
        Public Sub SR_saved_fetched_changed_deleted_and_listed()
            If SR.KeyDuplicated("SEAS") Then SR.DeleteSR("SEAS")
            Dim ratios = SR.NewSR("SEAS")
            ratios.RatioName = "Seasonal"
            ratios.Ratio1 = 10
            ratios.Ratio60 = 2.5D
            ratios.Save()
            ratios = SR.GetSR("SEAS")
            Assert.Equal(2.5D, ratios.Ratio60)
            ratios.Ratio2 = 20
            ratios.Save()
            Dim info As SRInfo = Nothing
            Assert.True(SRInfoList.ContainsCode("SEAS", info))
            Assert.Equal(20D, info.Ratio2)
            Dim copy = ratios.CloneSR("SEAS2")
            Assert.Equal(10D, copy.Ratio1)
            SR.DeleteSR("SEAS")
            Assert.False(SR.Exists("SEAS"))
        End Sub

        <Fact>
        Public Sub Straight_line_plan_spreads_the_depreciable_amount_over_the_life()
            SaveAsset("FT-S", Sub(a)
                                  a.BaseGross = 1300
                                  a.BasePostFinVal = 100
                                  a.FvOver = True
                                  a.BaseMeth = "S"
                                  a.StartPerd = "1/2024"
                                  a.EndPerd = "12/2024"
                                  a.BaseDays1stPd = 15
                                  a.BaseActiveDays = 30
                                  a.OtherGros = 650
                              End Sub)
            Dim plan = CDPlan.GetCDPlan("FT-S")
            Assert.Equal(12, plan.Count)
            ' 1200 over 11.5 full periods: the half first period carries 52.17, the others 104.35.
            Assert.Equal(0.5D, plan(0).Factor)
            Assert.Equal(52.17D, plan(0).PlanAmount)
            Assert.Equal(104.35D, plan(1).PlanAmount)
            Assert.Equal(1200D, plan(11).PlanAmountCummulative)
            Assert.Equal(2024, plan(11).Year)
            Assert.Equal(26.09D, plan(0).PlanOtherAmt)
            ' Without FvOver the final value is depreciated too; without an end period the rate runs it.
            SaveAsset("FT-S", Sub(a)
                                  a.BaseGross = 1200
                                  a.BaseMeth = "S"
                                  a.BasePerc = 50
                                  a.StartPerd = "7/2024"
                              End Sub)
            plan = CDPlan.GetCDPlan("FT-S")
            Assert.Equal(24, plan.Count)
            Assert.All(plan, Sub(line) Assert.Equal(50D, line.PlanAmount))
            Assert.Equal(SmartPeriod.StringToPeriod("6/2026").Text, plan(23).Period)
        End Sub

        <Fact>
        Public Sub Declining_plans_work_from_what_is_left()
            ' Two periods a year: 20% a year is 10% a period, 100% a year 50% a period.
            Settings(Sub(definition)
                         definition.CurrentPeriod = "2024002"
                         definition.MaxPeriod = 2
                     End Sub)
            For Each run In {New With {.Method = "D", .Perc = 20D, .Expected = {100D, 90D, 81D, 729D}},
                             New With {.Method = "B", .Perc = 20D, .Expected = {250D, 250D, 250D, 250D}},
                             New With {.Method = "B", .Perc = 100D, .Expected = {500D, 250D, 125D, 125D}}}
                SaveAsset("FT-DB", Sub(a)
                                       a.BaseGross = 1000
                                       a.BaseMeth = run.Method
                                       a.BasePerc = run.Perc
                                       a.StartPerd = "1/2024"
                                       a.EndPerd = "2/2025"
                                   End Sub)
                ' D: 10% of what is left, the end period the rest. B: declining balance while it
                ' gives more than straight line over the rest of the life (500, then 250 against
                ' 166.67), then straight line.
                Assert.Equal(run.Expected, CDPlan.GetCDPlan("FT-DB").Select(Function(line) line.PlanAmount).ToArray)
            Next
        End Sub

        <Fact>
        Public Sub Plans_are_empty_for_what_is_not_depreciated()
            SaveAsset("FT-N", Sub(a)
                                  a.BaseGross = 1200
                                  a.BaseMeth = "M"
                                  a.StartPerd = "1/2024"
                                  a.EndPerd = "12/2024"
                              End Sub)
            Assert.Empty(CDPlan.GetCDPlan("FT-N"))
            Assert.False(ARInfoList.GetARInfo("FT-N").Depreciable)
            Assert.Empty(CDPlan.GetCDPlan("NO-SUCH"))
        End Sub

        <Fact>
        Public Sub The_ledger_keeps_final_values_extends_the_first_period_and_gives_the_ratio_table()
            SaveAsset("FT-L", Sub(a)
                                  a.BaseGross = 1300
                                  a.BasePostFinVal = 100
                                  a.BaseMeth = "S"
                                  a.StartPerd = "1/2024"
                                  a.EndPerd = "12/2024"
                                  a.BaseDays1stPd = 15
                                  a.BaseActiveDays = 30
                              End Sub)
            Assert.Equal(1300D, CDPlan.GetCDPlan("FT-L").Last.PlanAmountCummulative)
            Settings(Sub(definition)
                         definition.ExcludeFinalValue = True
                         definition.ExtendDepnPeriodForRemainingOfTheFirstPeriod = True
                     End Sub)
            ' 1200 over twelve full periods: half of 100 in the first, the other half in 1/2025.
            Dim plan = CDPlan.GetCDPlan("FT-L")
            Assert.Equal(13, plan.Count)
            Assert.Equal({50D, 100D, 50D}, {plan(0).PlanAmount, plan(1).PlanAmount, plan(12).PlanAmount})
            Assert.Equal(0.5D, plan(12).Factor)
            Assert.Equal(1200D, plan(12).PlanAmountCummulative)

            If SR.KeyDuplicated("R4") Then SR.DeleteSR("R4")
            Dim ratios = SR.NewSR("R4")
            ratios.Ratio1 = 1
            ratios.Ratio2 = 2
            ratios.Ratio3 = 3
            ratios.Ratio4 = 4
            ratios.Save()
            SaveAsset("FT-T", Sub(a)
                                  a.BaseGross = 1000
                                  a.BaseMeth = "T"
                                  a.StartPerd = "1/2024"
                              End Sub)
            Assert.Empty(CDPlan.GetCDPlan("FT-T"))
            Settings(Sub(definition) definition.RatioCode = "R4")
            Assert.Equal({100D, 200D, 300D, 400D}, CDPlan.GetCDPlan("FT-T").Select(Function(line) line.PlanAmount).ToArray)
        End Sub

        <Fact>
        Public Sub Depreciation_runs_book_what_the_plan_has_due_and_asset_values_follow_the_ledger()
            Ledger.Account("6800", "Depreciation")
            Ledger.Account("1290", "Accumulated depreciation")
            Ledger.JournalType("DPRCN", "Depreciation")
            If SN.KeyDuplicated("DEP", "A") Then SN.DeleteSN("DEP", "A")
            Dim sequence = SN.NewSN("DEP", "A")
            sequence.Format = "DEP{0:000}"
            sequence.NextNumber = 7
            sequence.Save()
            Settings(Sub(definition) definition.CdSequence = "DEP")
            PB.ItemMasterTests.Execute("DELETE FROM velvatix_LA_LEDGER WHERE DTB=@p0 AND ASSET_CODE='FT-RUN'", Entity)
            SaveAsset("FT-RUN", Sub(a)
                                    a.BaseGross = 1200
                                    a.BaseMeth = "S"
                                    a.StartPerd = "1/2024"
                                    a.EndPerd = "12/2024"
                                    a.PlAc = "6800"
                                End Sub)
            SaveAsset("FT-MAN", Sub(a) a.BaseMeth = "M")
            SaveAsset("FT-NOAC", Sub(a)
                                     a.BaseGross = 100
                                     a.BaseMeth = "S"
                                     a.StartPerd = "1/2024"
                                     a.EndPerd = "2/2024"
                                 End Sub)
            For Each share In {({"01", "3", "HN"}), ({"02", "1", "SG"})}
                If AA.Exists("FT-RUN", share(0)) Then AA.DeleteAA("FT-RUN", share(0))
                Dim part = AA.NewAA("FT-RUN", share(0))
                part.Factor = CDec(share(1))
                part.AnalT0 = share(2)
                part.Save()
            Next
            Dim profile = velvatix.BO.FA.CD.GetCDTemplate()
            profile.BSAC = "1290"
            profile.PLAC = String.Empty
            profile.DepnPeriod = "3/2024"
            profile.TransDate = "31/03/2024"
            profile.Descriptn = "Depreciation"
            Dim journal = JI.NewSystemGeneratedJI("DPRCN")
            Dim msg As String = String.Empty
            profile.CalculateDepn(New List(Of String) From {"FT-RUN", "FT-MAN", "FT-NOAC"}, journal, msg)
            Assert.Contains("FT-MAN", msg)
            Assert.Contains("FT-NOAC", msg)
            ' 300 due by March, split 3:1 by the analysis lines; the P&L account is the asset's, the
            ' balance-sheet account the run's.
            Dim credits = journal.Where(Function(line) line.D_C = "C").ToList
            Assert.Equal(4, journal.Count)
            Assert.Equal({225D, 75D}, credits.Select(Function(line) line.Amount).ToArray)
            Assert.Equal({"01", "02"}, credits.Select(Function(line) line.AssetSub).ToArray)
            Assert.All(credits, Sub(line)
                                    Assert.Equal("FT-RUN", line.AssetCode)
                                    Assert.Equal("D", line.AssetInd)
                                    Assert.Equal("1290", line.AccntCode)
                                End Sub)
            Assert.All(journal, Sub(line) Assert.Equal("DEP007", line.Treference))
            Assert.Equal({"6800", "HN", "003/2024"}, {journal(0).AccntCode, journal(0).AnalT0, journal(0).Period})
            journal.Post()

            ' Once posted, the asset's values follow the ledger, and the next run books the rest.
            DI.UpdateAssetRecord(New List(Of String) From {"'FT-RUN'"})
            Dim asset = ARInfoList.GetARInfo("FT-RUN")
            Assert.Equal({1200D, 300D, 900D}, {asset.BaseGross, asset.BaseDep, asset.BaseNet})
            Assert.Equal(SmartPeriod.StringToPeriod("3/2024").Text, asset.LastPerd)
            Dim plan = CDPlan.GetCDPlan("FT-RUN")
            Assert.Equal({0D, 300D, 300D}, {plan(1).ActualAmountCummulative, plan(2).ActualAmountCummulative, plan(11).ActualAmountCummulative})
            profile.DepnPeriod = "4/2024"
            Dim nextRun = JI.NewSystemGeneratedJI("DPRCN")
            profile.CalculateDepn(New List(Of String) From {"FT-RUN"}, nextRun, msg)
            Assert.Equal(100D, nextRun.Where(Function(line) line.D_C = "C").Sum(Function(line) line.Amount))
            profile.DepnPeriod = String.Empty
            Assert.Throws(Of LanletecException)(Sub() profile.CalculateDepn(New List(Of String) From {"FT-RUN"}, JI.NewSystemGeneratedJI("DPRCN"), msg))
        End Sub

        <Fact>
        Public Sub Run_profiles_read_the_templates_the_dialogs_keep()
            Dim repository As New RFMSCRepository
            repository.SaveToRepository("CDTemplate", "<CD><DepnOption>A</DepnOption><BSAC>1290</BSAC><PLAC>6800</PLAC></CD>", False)
            Dim profile = velvatix.BO.FA.CD.GetCDTemplate()
            Assert.Equal("1290", profile.BSAC)
            Assert.Equal("6800", profile.PLAC)
            Assert.Equal("A", profile.DepnOption)
            Assert.False(profile.IsValid)
            profile.DepnPeriod = "3/2024"
            profile.TransDate = "31/03/2024"
            Assert.True(profile.IsValid)
            profile.DepnPeriod = "March"
            Assert.False(profile.IsValid)

            repository.DeleteItem("DITemplate")
            Dim disposal = DI.GetDITemplate("B")
            Assert.Equal("B", disposal.Ledger)
            Assert.Equal(String.Empty, disposal.PlDisposalAccount)
            repository.SaveToRepository("DITemplate", "<DI><PlDisposalAccount>7900</PlDisposalAccount><DisposalSuspenseAccount>1299</DisposalSuspenseAccount><AnalT3>CC3</AnalT3></DI>", False)
            disposal = DI.GetDITemplate("A")
            Assert.Equal("CC3", disposal.AnalT3)
            disposal.TransDate = "31/03/2024"
            Assert.True(disposal.IsValid)
            disposal.DisposalPeriodFrom = "5/2024"
            disposal.DisposalPeriodTo = "4/2024"
            Assert.False(disposal.IsValid)
            disposal.DisposalPeriodFrom = "4/2024"
            Assert.True(disposal.IsValid)
        End Sub
    End Class
End Namespace
