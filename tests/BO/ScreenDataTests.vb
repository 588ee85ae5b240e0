Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.Tests.PB

Namespace BO
    ''' <summary>
    ''' What the screens ask of the business objects across owners, on the SQL Server stand-in,
    ''' entity XC2: the user's staff (timesheets, leaves), the event, payroll and asset inquiries'
    ''' queries, and the journal screen's commands and report definitions.
    ''' </summary>
    Public Class ScreenDataTests
        Implements IDisposable

        Private Const Entity As String = "XC2"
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

        Private Shared Sub Assign(ByVal employee As String, ByVal location As String, ByVal effective As Integer, Optional ByVal expiry As String = "", Optional ByVal suspend As String = "")
            Dim assignment = Global.velvatix.BO.HR.EAW.NewEAW("0")
            assignment.EmplCode = employee
            assignment.WloId = location
            assignment.EffectiveDate = New SmartDate(Today.AddDays(effective)).Text
            assignment.ExpiryDate = expiry
            assignment.Suspend = suspend
            assignment.Save()
        End Sub

        <Fact>
        Public Sub The_users_staff_are_the_employees_assigned_today_where_the_users_employee_is()
            ItemMasterTests.Execute("DELETE FROM velvatix_EAW WHERE DTB = @p0; DELETE FROM velvatix_EMP WHERE DTB = @p0; DELETE FROM velvatix_WLO WHERE DTB = @p0", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_EMP (DTB, EMPL_CODE, FIRST_NAME) VALUES (@p0, 'BOSS', 'Ann'), (@p0, 'E2', 'Bob'), (@p0, 'E3', 'Cid'), (@p0, 'E4', 'Dan'), (@p0, 'E5', 'Eve')", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_WLO (DTB, WLO_ID) VALUES (@p0, 'HQ'), (@p0, 'BR')", Entity)
            Global.velvatix.BO.HR.WLOInfoList.InvalidateCache()
            Assign("BOSS", "HQ", -5)
            Assign("E2", "HQ", -1)
            Assign("E3", "BR", -1)
            Assign("E3", "HQ", 3)
            Assign("E4", "HQ", -9, New SmartDate(Today.AddDays(-2)).Text)
            Assign("E5", "HQ", -1, "", "Y")
            Using New ClientContextScope("EmplCode", "BOSS")
                Assert.Equal({"BOSS", "E2"}, MyCompany.MyStaff(True).OrderBy(Function(c) c))
                Assert.Equal({"Ann", "Bob"}, MyCompany.MyStaffInfos(False).Select(Function(e) e.FirstName).OrderBy(Function(n) n))
            End Using
            Using New ClientContextScope("EmplCode", "")
                Assert.Empty(MyCompany.MyStaff(False))
            End Using
        End Sub

        <Fact>
        Public Sub The_event_payroll_and_asset_inquiries_read_their_tables_for_their_screens()
            For Each table In {"velvatix_EEV", "velvatix_EPR", "velvatix_FA_AR"}
                ItemMasterTests.Execute("DELETE FROM " & table & " WHERE DTB = @p0", Entity)
            Next
            ItemMasterTests.Execute("INSERT INTO velvatix_EEV (DTB, EMPL_CODE, EVENT_TYPE) VALUES (@p0, 'E1', 'HIRE'), (@p0, 'E2', 'LEAVE')", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_EPR (DTB, JRNAL_NO, JRNAL_LINE, EMPL_CODE) VALUES (@p0, 7, 1, 'E1'), (@p0, 7, 2, 'E2')", Entity)
            ItemMasterTests.Execute("INSERT INTO velvatix_FA_AR (DTB, ASSET_CODE, NAME) VALUES (@p0, 'A1', 'Van'), (@p0, 'A2', 'Desk')", Entity)
            Global.velvatix.BO.HR.EEVInfoList.InvalidateCache()
            Dim events = QDFactory.BuildEventInquiry()
            events.AddFilter("_EEV\EVENT_TYPE", "", "HIRE", "")
            Assert.Equal({"E1"}, Global.velvatix.BO.HR.EEVInfoList.GetEEVInfoListByQD(events).Select(Function(e) e.EmplCode))
            Dim payroll = QDFactory.BuildPayrollInquiry()
            payroll.AddFilter("_EPR\EMPL_CODE", "", "E2", "")
            Assert.Equal({2}, Global.velvatix.BO.HR.EPRList.GetByQD(payroll).Select(Function(e) e.JrnalLine))
            Dim assets = DataSetFactory.GetSLDataset(QDFactory.BuildAssetListing())
            Assert.Equal({"A1", "A2"}, assets(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ASSET_CODE")).Trim).OrderBy(Function(c) c))
        End Sub

        <Fact>
        Public Sub The_journal_screen_offers_live_commands_with_their_buttons_and_the_global_report_definitions()
            For Each id In {"XC2A", "XC2B", "XC2C"}
                If CMD.KeyDuplicated(id, "10") Then CMD.DeleteCMD(id, "10")
            Next
            For Each entry In {New String() {"XC2A", "Check", ""}, New String() {"XC2B", "", ""}, New String() {"XC2C", "Stop", "S"}}
                Dim item = CMD.NewCMD(entry(0), "10")
                item.CmdContext = "velvatix.BO.LA.JLine"
                item.CmdText = "Mail"
                item.ButtonName = entry(1)
                item.Suspend = entry(2)
                item.Save()
            Next
            Dim live = CMDInfoList.GetCMDInfoListByObjType("velvatix.BO.LA.JLine").Where(Function(c) c.CL).ToList
            Assert.Equal({"XC2A", "XC2B"}, live.Select(Function(c) c.CmdId).OrderBy(Function(c) c))
            Assert.Equal({"Check"}, live.Where(Function(c) c.ShowInToolBarConditionObjAJM).Select(Function(c) c.ButtonName))
            For Each definition In {"XC2ANY", "XC2ML"}
                If RD.KeyDuplicated(definition) Then RD.DeleteRD(definition)
            Next
            RD.NewRD("XC2ANY").Save()
            Dim movements = RD.NewRD("XC2ML")
            movements.LayoutType = "ML"
            movements.Save()
            Assert.Equal({"XC2ANY"}, RDInfoList.GetRDInfoList().Where(Function(r) r.IsGlobal).Select(Function(r) r.Code))
        End Sub

    End Class
End Namespace
