Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PCM
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace PCM
    ''' <summary>
    ''' velvatix.BO.PCM on the SQL Server stand-in (entity TM1): the work breakdown, budget values,
    ''' estimate adjustments, forecasts and commitments saved and read back, approved and locked; the
    ''' labels and the figures of the business definition.
    ''' </summary>
    Public Class ProjectCostTests
        Implements IDisposable

        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", WF.WorkflowTests.Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            WF.WorkflowTests.Execute("DELETE FROM velvatix_WBI WHERE DTB = 'TM1'; DELETE FROM velvatix_BIV WHERE DTB = 'TM1'; " &
                                     "DELETE FROM velvatix_FCA WHERE DTB = 'TM1'; DELETE FROM velvatix_FCV WHERE DTB = 'TM1'; " &
                                     "DELETE FROM velvatix_CMM WHERE DTB = 'TM1'; DELETE FROM velvatix_RFMSC WHERE VELVATIX_DB = 'TM1' AND VELVATIX_TB = 'PCM'")
            WBIInfoList.InvalidateCache()
            BIVInfoList.InvalidateCache()
            FCAInfoList.InvalidateCache()
            FCVInfoList.InvalidateCache()
            CMMInfoList.InvalidateCache()
            LabelInfo.InvalidateCache()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>Project 1 (P1) with budget items 1.1 (P1-A) and 1.2 (P1-B).</summary>
        Private Shared Sub SaveBreakdown()
            Dim project = WBI.NewWBI("1")
            project.WbsCode = "P1"
            project.WbsName = "Plant"
            project.Save()
            For Each code In {"P1-A", "P1-B"}
                Dim item = WBI.NewChildWBI("1")
                item.WbsCode = code
                item.WbsName = "Item " & code
                item.IsBdgItem = True
                item.Save()
            Next
        End Sub

        Private Shared Function SaveBudget(ByVal wbsId As String, ByVal amount As Decimal) As BIV
            Dim value = BIV.NewBudgetItemValue(wbsId)
            value.ReferenceNo = "B-" & wbsId
            value.Amount = amount
            value.EffectiveDate = New SmartDate(Today).Text
            Return value.Save()
        End Function

        <Fact>
        Public Sub WBI_saved_fetched_changed_deleted_numbered_under_its_parent_and_listed()
            SaveBreakdown()
            Assert.Equal({"1", "1.1", "1.2"}, WBIInfoList.GetWBIInfoList().Select(Function(i) i.WbsId))
            Assert.Equal({"1.1", "1.2"}, WBIInfoList.GetWBIInfoList_BI().Select(Function(i) i.WbsId))
            Assert.Equal({"1"}, WBIInfoList.GetWBIInfoList_Non_BI().Select(Function(i) i.WbsId))
            Assert.Equal("1.2", WBIInfoList.GetWBICodeDic()("p1-b").WbsId)
            Assert.Equal("Plant", WBIInfoList.GetDescription("1"))
            Dim item = WBI.GetWBI("1.1")
            item.WbsName = "Civil works"
            item.Save()
            Assert.Equal("Civil works", WBIInfoList.GetWBIDic()("1.1").WbsName)
            Dim copy = item.CloneWBI("1._#Next#_")
            Assert.Equal({"1.3", ""}, {copy.WbsId, copy.WbsCode})
            copy.WbsCode = "P1-C"
            copy.Save()
            Assert.Equal("1.4", WBI.NewChildWBI("1").WbsId)
            Assert.Equal("2", WBI.NewChildWBI("").WbsId)
            WBI.DeleteWBI("1.3")
            Assert.False(WBI.Exists("1.3"))
            Assert.ThrowsAny(Of Exception)(Sub() WBI.DeleteWBI("1"))
        End Sub

        <Fact>
        Public Sub WBI_refuses_a_used_code_and_a_missing_parent_and_keeps_a_locked_item_until_unlocked()
            SaveBreakdown()
            Dim orphan = WBI.NewWBI("9.1")
            orphan.WbsCode = "P1-A"
            Assert.Equal({"WbsCode", "WbsId"}, orphan.BrokenRulesCollection.Select(Function(r) r.Property).OrderBy(Function(p) p))
            Dim item = WBI.GetWBI("1.2")
            item.WbsStatus = WBI.Locked
            item.Save()
            Assert.Equal(CByte(WBIInfo.enuStatus.Locked), WBIInfoList.GetWBIInfo("1.2").Status)
            Dim locked = WBI.GetWBI("1.2")
            locked.WbsName = "changed"
            Assert.ThrowsAny(Of Exception)(Function() locked.Save())
            locked.WbsStatus = String.Empty
            locked.Save(True)
            Dim suspended = WBI.GetWBI("1.2")
            suspended.Suspend = "Y"
            suspended.Save()
            Assert.Equal(CByte(WBIInfo.enuStatus.Suspended), WBIInfoList.GetWBIInfo("1.2").Status)
            Assert.Equal("changed", WBIInfoList.GetWBIInfo("1.2").WbsName)
        End Sub

        <Fact>
        Public Sub BIV_saved_fetched_changed_deleted_approved_cleared_and_listed_under_its_item()
            SaveBreakdown()
            Dim saved = SaveBudget("1.1", 1000)
            Dim fetched = BIV.GetBIV(saved.Id)
            Assert.Equal("P1-A", fetched.BudgetCode)
            fetched.Value1 = 12
            fetched.Save()
            SaveBudget("1.2", 500)
            Assert.Equal({1000D, 500D}, BIVInfoList.GetBIVInfoListByWbsId("1").Select(Function(v) v.Amount))
            Assert.Equal("Item P1-A", BIVInfoList.GetBIVInfoListByWbsId("1.1").Single.WbsName)
            Dim approved = BIV.GetBIV(saved.Id)
            approved.Approve("ok")
            Assert.Equal({BIV.Approved, "TESTER", "ok"}, {BIV.GetBIV(saved.Id).ApprStatus, BIV.GetBIV(saved.Id).ApprBy, BIV.GetBIV(saved.Id).ApprNotes})
            Assert.ThrowsAny(Of Exception)(Sub() BIV.GetBIV(saved.Id).CheckStatusBeforeEditing())
            Dim copy = BIV.GetBIV(saved.Id).CloneBIV("1.2")
            Assert.Equal({"", "1.2"}, {copy.ApprStatus, copy.WbsId})
            Assert.True(copy.Save().Id > saved.Id)
            BIV.GetBIV(saved.Id).ZClear()
            BIV.GetBIV(saved.Id).CheckStatusBeforeEditing()
            Assert.Single(BIVInfoList.GetBIVInfoListByWbsId("1.1").ToReportDataset().Single.Rows)
            BIV.DeleteBIV(saved.Id)
            Assert.False(BIV.Exists(saved.Id))
            Assert.Equal({"WbsId"}, BIV.NewBudgetItemValue("1").BrokenRulesCollection.Select(Function(r) r.Property))
        End Sub

        <Fact>
        Public Sub A_budget_value_before_the_ledgers_open_date_is_kept_from_changes()
            SaveBreakdown()
            Dim value = BIV.NewBudgetItemValue("1.1")
            value.EffectiveDate = New SmartDate(Today.AddDays(-40)).Text
            value = value.Save()
            Dim ledger = Global.velvatix.BO.LA.LD.GetLD()
            Dim openFrom As String = ledger.FromDate
            Try
                ledger.FromDate = New SmartDate(Today.AddDays(-10)).Text
                ledger.Save()
                Assert.ThrowsAny(Of Exception)(Sub() BIVInfoList.GetBIVInfo(value.Id).CheckOpenTimeBeforeEditing())
                BIVInfoList.GetBIVInfo(SaveBudget("1.1", 1).Id).CheckOpenTimeBeforeEditing()
            Finally
                ledger = Global.velvatix.BO.LA.LD.GetLD()
                ledger.FromDate = openFrom
                ledger.Save()
            End Try
        End Sub

        <Fact>
        Public Sub FCA_and_FCV_saved_fetched_changed_deleted_and_a_forecast_marked_done()
            SaveBreakdown()
            Dim adjustment = FCA.NewEFC_Adjustment("1.1")
            adjustment.Amount = 50
            adjustment = adjustment.Save()
            Dim fetchedAdjustment = FCA.GetFCA(adjustment.Id)
            fetchedAdjustment.Amount = 60
            fetchedAdjustment.Save()
            Assert.Equal(60D, FCAInfoList.GetFCAInfo(adjustment.Id).Amount)
            FCA.DeleteFCA(adjustment.Id)
            Assert.Empty(FCAInfoList.GetFCAInfoList())
            Dim forecast = FCV.NewForecastValue("1")
            forecast.Amount = 80
            forecast = forecast.Save()
            Dim finished = FCV.GetFCV(forecast.Id)
            finished.FinishDate = New SmartDate(Today).Text
            finished.ApprNotes = "handed over"
            FCV.GetFCV(forecast.Id).MarkedAsDone(finished)
            Dim done = FCV.GetFCV(forecast.Id)
            Assert.Equal({FCV.Done, "handed over", finished.FinishDate}, {done.ApprStatus, done.ApprNotes, done.FinishDate})
            Assert.ThrowsAny(Of Exception)(Sub() done.Approve("again"))
            FCV.DeleteFCV(forecast.Id)
            Assert.Empty(FCVInfoList.GetFCVInfoList())
        End Sub

        <Fact>
        Public Sub A_budget_item_gets_one_milestone_forecast_a_month_once()
            SaveBreakdown()
            Dim item = WBI.GetWBI("1.1")
            item.StartDate = New SmartDate(New Date(2025, 1, 15)).Text
            item.FinishDate = New SmartDate(New Date(2025, 3, 2)).Text
            item = item.Save()
            item.CreateMyMilestones()
            item.CreateMyMilestones()
            Dim milestones = FCVInfoList.GetFCVInfoList().OrderBy(Function(f) f.ReferenceNo).ToList
            Assert.Equal({"MS 2025-01", "MS 2025-02", "MS 2025-03"}, milestones.Select(Function(f) f.ReferenceNo))
            Assert.Equal(New Date(2025, 2, 28), SmartDate.StringToDate(milestones(1).EffectiveDate))
            Assert.ThrowsAny(Of Exception)(Sub() WBI.GetWBI("1").CreateMyMilestones())
        End Sub

        <Fact>
        Public Sub CMM_saved_fetched_changed_deleted_approved_and_versioned()
            SaveBreakdown()
            Dim line = CMM.NewCMM("PO1", 1)
            line.BudgetCode = "P1-A"
            line.Amount = 300
            line.Save()
            Dim fetched = CMM.GetCMM("PO1", 1)
            Assert.Equal({"Item P1-A", "1"}, {fetched.WbsName, CStr(fetched.Version)})
            fetched.Descriptn = "Pumps"
            fetched.Save()
            CMM.GetCMM("PO1", 1).Approve("signed")
            Assert.ThrowsAny(Of Exception)(Sub() CMM.GetCMM("PO1", 1).CheckStatusBeforeEditing())
            Assert.Equal(2, CMM.GetCMM("PO1", 1).NewVersion())
            Dim current = CMM.GetCMM("PO1", 1)
            Assert.Equal({"2", "", "Pumps"}, {CStr(current.Version), current.ApprStatus, current.Descriptn})
            Assert.Equal(2, CMMInfoList.GetCMMInfoList().Single.Version)
            Dim nextLine = current.CloneCMM()
            Assert.Equal({"PO1", "2", "1"}, {nextLine.PoNo, CStr(nextLine.PoLine), CStr(nextLine.Version)})
            nextLine.Save()
            Assert.Single(current.GetMyReportDataset().Single.Rows)
            Dim unknown = CMM.NewCMM("PO2", 1)
            unknown.BudgetCode = "NOSUCH"
            Assert.Equal({"BudgetCode"}, unknown.BrokenRulesCollection.Select(Function(r) r.Property))
            CMM.DeleteCMM("PO1", 1)
            Assert.False(CMM.KeyDuplicated("PO1", 1))
            Assert.True(CMM.Exists("PO1", 2))
        End Sub

        <Fact>
        Public Sub Labels_name_the_levels_and_values_and_the_business_definition_gives_an_items_figures()
            SaveBreakdown()
            Assert.False(Labels.Exists())
            Dim captions = Labels.NewPCMLabels()
            captions.Level0 = "Project"
            captions.Value1 = "Hours"
            captions.Save()
            LabelInfo.InvalidateCache()
            Assert.True(LabelInfo.HasLabel("V1"))
            Assert.False(LabelInfo.HasLabel("CmmV1"))
            Assert.Equal("Hours", LabelInfo.GetLabel("v1"))
            Assert.Equal({"Project", "Level1"}, {WBIInfoList.GetWBIInfo("1").GetMyLabel, WBIInfoList.GetWBIInfo("1.1").GetMyLabel})
            Dim stored = Labels.GetLabels()
            stored.CmmValue1 = "Retention"
            stored.Save()
            Assert.Equal({"Project", "Retention"}, {Labels.GetLabels().Level0, Labels.GetLabels().CmmValue1})

            SaveBudget("1.1", 1000)
            SaveBudget("1.1", 250)
            SaveBudget("1.2", 7)
            Call New RFMSCRepository("QD").SaveToRepository("TMBUDGET",
                "SELECT AMOUNT FROM velvatix_BIV WHERE DTB = 'TM1' AND WBS_ID IN (SELECT WBS_ID FROM velvatix_WBI WHERE DTB = 'TM1' AND WBS_CODE = @WBS)")
            SQLBuilder.QDInfoList.InvalidateCache()
            Dim definition = CMBD.NewCMBD()
            definition.BudgetQD = "TMBUDGET"
            definition.BudgetSum = "AMOUNT"
            definition.Parameter = "@WBS"
            definition.Save()
            Assert.True(CMBD.Exists())
            Dim item = WBIInfoList.GetWBIInfo("1.1")
            item.SetValues()
            Assert.Equal({1250D, 0D, 0D}, {item.Budget, item.Commitment, item.Payment})
            Dim changed = CMBD.GetCMBD()
            changed.BudgetSum = "NOSUCH"
            changed.Save()
            Assert.ThrowsAny(Of Exception)(Sub() item.SetValues())
        End Sub

    End Class
End Namespace
