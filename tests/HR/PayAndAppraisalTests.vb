Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports System.Xml.Linq

Namespace HR
    ''' <summary>
    ''' Payroll entries and their journals, advances with their
    ''' expense lines, appraisals with their topics, allowances, assignments to working locations and
    ''' timesheet presets.
    ''' </summary>
    <Collection("HR")>
    Public Class PayAndAppraisalTests
        Inherits HRDatabaseTest

        Private Shared Function NewPayroll(emplCode As String, period As String, salary As Decimal) As EPR
            Dim entry = EPR.NewEPR(0, 0)
            entry.EmplCode = emplCode
            entry.Period = period
            entry.BaseSalary = salary
            Return entry
        End Function

        <Fact>
        Public Sub EPR_numbered_by_journal_fetched_changed_deleted_and_listed()
            Clear("velvatix_EPR")
            Dim entry = NewPayroll("E1", "2024003", 1000D).Save()
            Assert.True(entry.JrnalNo > 0)
            Assert.Equal(1, entry.JrnalLine)
            Dim fetched = EPR.GetEPR(entry.JrnalNo, entry.JrnalLine)
            Assert.Equal(1000D, fetched.SBaseSalary)
            fetched.Value01 = 50D
            fetched.Save()
            Assert.Equal(50D, EPRInfoList.GetByEmpl("E1").Single.Value01)
            Assert.True(EPR.KeyDuplicated(CStr(entry.JrnalNo), CStr(entry.JrnalLine)))
            EPR.DeleteEPR(entry.JrnalNo, entry.JrnalLine)
            Assert.Empty(EPRList.GetByEmpl("E1"))
        End Sub

        <Fact>
        Public Sub EPR_approval_locks_posting_is_once_and_one_entry_a_period_unless_allowed()
            Clear("velvatix_EPR")
            Dim entry = NewPayroll("E1", "2024003", 1000D).Save()
            entry.Approve("Locking Salary Record")
            entry.Save()
            Dim approved = EPR.GetEPR(entry.JrnalNo, entry.JrnalLine)
            Assert.True(approved.isLocked)
            Assert.Equal("TESTER", approved.isLockedBy)
            Assert.Throws(Of LanletecException)(Sub() approved.Approve("again"))
            approved.Post("Posting Salary")
            approved.Save()
            Dim posted = EPR.GetEPR(entry.JrnalNo, entry.JrnalLine)
            Assert.Equal("TESTER", posted.PostedBy)
            Assert.Throws(Of LanletecException)(Sub() posted.Post("again"))
            Assert.Throws(Of LanletecException)(Sub() posted.UnApprove())
            Dim copy = posted.CloneEPR(Nothing)
            Assert.False(copy.isLocked)
            Assert.Equal(String.Empty, copy.PostedBy)
            Assert.Throws(Of LanletecException)(Function() copy.Save())
            copy.Period = "2024004"
            Assert.NotEqual(entry.JrnalNo, copy.Save().JrnalNo)
        End Sub

        <Fact>
        Public Sub EPRList_imports_a_table_and_posts_it_as_one_journal()
            Clear("velvatix_EPR")
            Dim table As New DataTable
            table.Columns.Add("EMPL_CODE")
            table.Columns.Add("Period")
            table.Columns.Add("BaseSalary", GetType(Decimal))
            table.Rows.Add("E1", "2024003", 1000D)
            table.Rows.Add("E2", "2024003", 1200D)
            table.Rows.Add("", "2024003", 900D)
            Dim list = EPRList.Import(table)
            Assert.Equal(3, list.Count)
            Assert.False(list.IsValid)
            Assert.Equal(2, CInt(list.PostRevision()))
            Dim saved = EPRInfoList.GetEPRInfoList()
            Assert.Equal(2, saved.Count)
            Assert.Single(saved.Select(Function(e) e.JrnalNo).Distinct)
            Assert.Equal({1, 2}, saved.Select(Function(e) e.JrnalLine).OrderBy(Function(l) l))
            Assert.Equal(1200D, CDec(EPRList.GetByEmpl("E2").BO2Table.Rows(0)("BaseSalary")))
            Assert.Equal("velvatix.BO.HR.EPR", list.myFullName)
        End Sub

        <Fact>
        Public Sub ADH_with_its_expense_lines_saved_totalled_approved_and_reported()
            Clear("velvatix_ADH", "velvatix_ADE")
            Dim advance = ADH.NewADH("A-1")
            advance.EmplCode = "E1"
            advance.SubmitBy = "E1"
            advance.Save()
            Assert.Throws(Of LanletecException)(Function() ADH.NewADH("A-1"))
            For Each amount In {100D, 50D}
                Dim line = ADE.NewADE("0")
                line.AdvNo = "A-1"
                line.ConvRate = 2D
                line.TxnAmount = amount
                line.Save()
            Next
            Assert.Equal(300D, ADEInfoList.GetADEInfoListByADH_No("A-1").Sum(Function(l) l.Amount))
            Dim info = ADHInfoList.GetADHInfo("A-1")
            Assert.Equal(150D, info.TxnAmount)
            Assert.Equal("Submitted", info.AdvStatus)
            Dim fetched = ADH.GetADH("A-1")
            fetched.ApprovedBy = "BOSS"
            fetched.Save()
            Assert.Equal("Approved", ADHInfoList.GetADHInfo("A-1").AdvStatus)
            Assert.Throws(Of LanletecException)(Sub() ADE.GetADE(ADEInfoList.GetADEInfoListByADH_No("A-1")(0).LineNo).GetADHInfo.CheckStatusBeforeEditing())
            Dim report = ADHInfoList.GetMyReportDataset(ADHInfoList.GetADHInfoList.ToList)
            Assert.Equal(2, report(1).Rows.Count)
            ADH.DeleteADH("A-1")
            Assert.False(ADH.Exists("A-1"))
            Assert.Empty(ADEInfoList.GetADEInfoListByADH_No("A-1"))
        End Sub

        <Fact>
        Public Sub ADH_and_EAH_imported_from_master_and_detail_tables_post_with_their_lines()
            Clear("velvatix_ADH", "velvatix_ADE", "velvatix_EAH", "velvatix_EAD")
            Dim master As New DataTable
            master.Columns.Add("AdvNo")
            master.Columns.Add("EmplCode")
            master.Rows.Add("A-7", "E1")
            master.Rows.Add("A-8", "")
            Dim detail As New DataTable
            detail.Columns.Add("ADV_NO")
            detail.Columns.Add("TxnAmount", GetType(Decimal))
            detail.Rows.Add("A-7", 20D)
            detail.Rows.Add("A-7", 30D)
            Dim advances = ADH.ImportFromDataTable(master, detail)
            Assert.Equal(50D, advances(0).TxnAmount)
            Assert.False(advances(1).IsValid)
            Assert.Equal({"A-7"}, CType(advances.PostRevision(), List(Of String)))
            Assert.Equal(50D, ADHInfoList.GetADHInfo("A-7").TxnAmount)

            Dim appraisals As New DataTable
            appraisals.Columns.Add("AppraisalNo")
            appraisals.Columns.Add("EmplCode")
            appraisals.Rows.Add("1", "E1")
            Dim topics As New DataTable
            topics.Columns.Add("AppraisalNo")
            topics.Columns.Add("Code")
            topics.Rows.Add("1", "T1")
            topics.Rows.Add("1", "T2")
            Dim posted = CType(EAH.ImportFromDataTable(appraisals, topics).PostRevision(), List(Of String))
            Assert.Equal({"T1", "T2"}, EADInfoList.GetEADInfoListByAppraisalNo(CInt(posted.Single)).Select(Function(t) t.Code))
        End Sub

        <Fact>
        Public Sub EAH_and_EAD_saved_closed_reopened_and_topics_built_from_a_sample()
            Clear("velvatix_EAH", "velvatix_EAD")
            Dim appraisal = EAH.NewEAH("0")
            appraisal.EmplCode = "E1"
            appraisal.AppraisalType = "ANNUAL"
            appraisal = appraisal.Save()
            Dim sample = XElement.Parse("<form><group><item code=""Q1"" description=""Quality""/><item code=""Q2"">Speed</item></group></form>")
            Dim topics = appraisal.BuildTopicsFromSample(sample)
            Assert.Equal({"Quality", "Speed"}, topics.Select(Function(t) t.Descriptn))
            For Each topic In topics
                topic.Save()
            Next
            Dim first = EAD.GetEAD(EADInfoList.GetEADInfoListByAppraisalNo(appraisal.AppraisalNo)(0).LineNo)
            Assert.Equal("TESTER", first.UpdatedBy)
            first.Rating = "A"
            first.Save()
            first.MarkedAsDone()
            Assert.True(EAD.GetEAD(first.LineNo).isLocked)
            Assert.Equal("DONE", EADInfoList.GetEADInfoListByAppraisalNo(appraisal.AppraisalNo)(0).Status)
            Assert.Throws(Of LanletecException)(Sub() EAD.GetEAD(first.LineNo).MarkedAsDone())
            EAD.GetEAD(first.LineNo).MarkedAsUnDone()
            EAH.GetEAH(appraisal.AppraisalNo).MarkedAsDone()
            Assert.Equal("DONE", EAHInfoList.GetEAHInfo(appraisal.AppraisalNo).ApprStatus)
            Assert.Throws(Of LanletecException)(Sub() EAD.GetEAD(first.LineNo).CheckStatusBeforeEditing())
            Assert.Throws(Of LanletecException)(Sub() EAH.GetEAH(appraisal.AppraisalNo).CheckStatusBeforeEditing())
            Assert.Equal(2, EAH.GetEAH(appraisal.AppraisalNo).GetMyReportDataset()(1).Rows.Count)
            EAH.GetEAH(appraisal.AppraisalNo).MarkedAsUnDone()
            EAH.DeleteEAH(appraisal.AppraisalNo)
            Assert.Empty(EAHInfoList.GetEAHInfoListByEmpl("E1"))
            Assert.Empty(EADInfoList.GetEADInfoListByAppraisalNo(appraisal.AppraisalNo))
        End Sub

        <Fact>
        Public Sub ALW_EAW_TPH_and_TPD_saved_fetched_changed_deleted_and_listed()
            Clear("velvatix_ALW", "velvatix_EAW", "velvatix_WLO", "velvatix_TPH", "velvatix_TPD")
            Dim allowance = ALW.NewALW("C1", "MEAL")
            allowance.AlwValue1 = 30D
            allowance.Save()
            Dim alw1 = ALW.GetALW("C1", "MEAL")
            alw1.AlwValue2 = 5D
            alw1.Save()
            Dim found As ALWInfo = Nothing
            Assert.True(ALWInfoList.ContainsCode("C1", "meal", found))
            Assert.Equal(5D, found.AlwValue2)
            Assert.Throws(Of LanletecException)(Function() alw1.CloneALW("C1:MEAL"))
            ALW.DeleteALW("C1", "MEAL")
            Assert.False(ALWInfoList.ContainsCode("C1", "MEAL"))

            Dim location = WLO.NewWLO("HQ")
            location.Descriptn = "Head office"
            location.Save()
            Dim assignment = EAW.NewEAW(0)
            assignment.EmplCode = "E1"
            assignment.WloId = "NOWHERE"
            Assert.False(assignment.IsValid)
            assignment.WloId = "HQ"
            assignment = assignment.Save()
            Dim eaw1 = EAW.GetEAW(assignment.LineId)
            eaw1.Concurrent = True
            eaw1.Save()
            Assert.True(EAWInfoList.GetEAWInfoListByWLO("HQ").Single.Concurrent)
            EAW.DeleteEAW(assignment.LineId)
            Assert.Empty(EAWInfoList.GetEAWInfoListByWLO("HQ"))

            Dim preset = TPH.NewTPH("P1")
            preset.Descriptn = "Office week"
            preset.Save()
            Dim line = TPD.NewTPD("P1", "1")
            line.Ts0 = "WORK"
            line.Save()
            Dim copy = TPD.GetTPD("P1", "1").CloneTPD("P1", "2")
            copy.Save()
            Assert.Equal({"WORK", "WORK"}, TPDInfoList.GetTPDInfoList.Select(Function(l) l.Ts0))
            Assert.Throws(Of LanletecException)(Function() TPD.GetTPD("P1", "1").CloneTPD("P1", "2"))
            Dim tph1 = TPH.GetTPH("P1")
            tph1.Suspend = "Y"
            tph1.Save()
            Assert.Equal("Y", TPHInfoList.GetTPHInfo("P1").Suspend)
            TPD.DeleteTPD("P1", "2")
            Assert.False(TPD.KeyDuplicated("P1", "2"))
            TPH.DeleteTPH("P1")
            Assert.False(TPH.Exists("P1"))
        End Sub
    End Class
End Namespace
