Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace BO
    ''' <summary>
    ''' velvatix.BO's root objects on the database (the SQL Server stand-in that test.sh starts,
    ''' the schema installed by DBO for entity R1B): each family saved, fetched, changed, deleted
    ''' and read back through its Info list, then the rules its callers rest on.
    ''' </summary>
    Public Class RootObjectsTests
        Implements IDisposable

        Private Const Entity As String = "R1B"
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

        Private Shared Function BrokenProperties(ByVal item As Csla.Core.BusinessBase) As String()
            Return item.BrokenRulesCollection.Select(Function(r) r.Property).OrderBy(Function(n) n).ToArray()
        End Function

        Private Shared Sub SaveCommand(ByVal id As String, ByVal sequence As String, ByVal context As String, ByVal text As String, Optional ByVal suspend As String = "")
            If CMD.KeyDuplicated(id, sequence) Then CMD.DeleteCMD(id, sequence)
            Dim item = CMD.NewCMD(id, sequence)
            item.CmdContext = context
            item.CmdText = text
            item.Suspend = suspend
            item.Save()
        End Sub

        <Fact>
        Public Sub CMD_saved_fetched_changed_deleted_and_read_back_with_its_parameters()
            If CMD.KeyDuplicated("MAILJ", "10") Then CMD.DeleteCMD("MAILJ", "10")
            Dim item = CMD.NewBO("MAILJ:10")
            item.Descriptn = "Mail the journal"
            item.CmdContext = "velvatix.BO.LA.J"
            item.CmdText = "Mail?ref=[JrnalNo]"
            item.P1 = "Receiver"
            item.RegexP1 = "@"
            item.P1MultiValue = True
            item.RefreshAfterRunning = "Y"
            item.Save()
            Dim fetched = CMD.GetBO("MAILJ:10")
            Assert.False(fetched.IsNew)
            Assert.Equal("Mail?ref=[JrnalNo]", fetched.CmdText)
            Assert.True(fetched.P1MultiValue)
            fetched.P2 = "Subject"
            fetched.Save()
            Dim info = CMDInfoList.GetCMDInfoByID("MAILJ:10")
            Assert.Equal("MAILJ:10", info.ToString)
            Assert.Equal("Subject", info.P2)
            Assert.Equal("@", info.RegexP1)
            Assert.True(info.NeedToAskUser)
            Assert.True(info.RefreshAfterRunning)
            Assert.Equal("Mail", info.MyCommand)
            Assert.Contains(info, CMDInfoList.GetCMDInfoListByObjType("VELVATIX.BO.LA.J"))
            CMD.DeleteCMD("MAILJ", "10")
            Assert.False(CMD.Exists("MAILJ", "10"))
            Assert.Equal(String.Empty, CMDInfoList.GetCMDInfoByID("MAILJ:10").CmdId)
        End Sub

        <Fact>
        Public Sub CMD_of_a_CmdId_alone_stands_for_its_sub_commands_and_status_follows_Suspend()
            SaveCommand("POST", "10", "velvatix.BO.PI.M", "Update?status=P", "S")
            SaveCommand("POST", "20", "velvatix.BO.PI.M", "Mail")
            SaveCommand("POST", "30", "velvatix.BO.PI.M", "Run?file=a.bat", "C")
            Assert.Equal({"10", "20", "30"}, CMDInfoList.GetSubCMDInfos("post").Select(Function(c) c.CmdSequence))
            Assert.Equal(New Byte() {CMDInfoStatus.Suspended, CMDInfoStatus.Enable, CMDInfoStatus.Closed},
                         CMDInfoList.GetSubCMDInfos("POST").Select(Function(c) c.Status))
            Dim whole As CMDInfo = Nothing
            Assert.True(CMDInfoList.ContainsCode("POST", whole))
            Assert.Equal(String.Empty, whole.CmdSequence)
            Assert.Equal(CByte(CMDInfoStatus.Enable), whole.Status)
            Assert.Equal("Mail", whole.MyCommand)
            Assert.False(CMDInfoList.ContainsCode("POST:40", whole))
            Assert.False(CMDInfoList.ContainsCode("NOSUCH", whole))
            Assert.Equal(3, CMDInfoList.GetCMDInfoListByObjType("velvatix.bo.pi.m").Count)
            For Each sequence In {"10", "20", "30"}
                CMD.DeleteCMD("POST", sequence)
            Next
        End Sub

        <Fact>
        Public Sub CMD_parameters_parse_from_the_command_text_and_merge()
            Dim info = CMDInfo.GetDashboardCMDInfo("ADHOC", "Run?file=[Code].pdf&Who=[Owner]&mode=quiet")
            Assert.Equal("Run", info.MyCommand)
            Assert.False(info.NeedToAskUser)
            Dim parsed = info.ParseParams(New Dictionary(Of String, String) From {{"CODE", "A1"}})
            Assert.Equal("A1.pdf", parsed("file"))
            Assert.Equal("[Owner]", parsed("Who"))
            Dim merged = info.ParseAndMergeParams(New Dictionary(Of String, String) From {{"mode", "loud"}, {"P1", "x"}})
            Assert.Equal("[Code].pdf", merged("file"))
            Assert.Equal("loud", merged("mode"))
            Assert.Equal("x", merged("P1"))
            Assert.Equal({"file", "Who", "mode"}, info.ParseAndMergeParams(Nothing).Keys)
        End Sub

        <Fact>
        Public Sub CMD_rules_refuse_a_missing_id_a_bad_pattern_and_a_duplicate_key()
            Dim item = CMD.BlankCMD()
            Assert.Equal({"CmdId"}, BrokenProperties(item))
            item.RegexP3 = "([a-z"
            item.RefreshAfterRunning = "X"
            Assert.Equal({"CmdId", "RefreshAfterRunning", "RegexP3"}, BrokenProperties(item))
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() item.Save())
            SaveCommand("DUP", "", "X", "Mail")
            Assert.ThrowsAny(Of Exception)(Function() CMD.NewCMD("DUP", ""))
            Assert.ThrowsAny(Of Exception)(Function() CMD.GetCMD("DUP", "").CloneCMD("DUP", ""))
            CMD.DeleteCMD("DUP", "")
        End Sub

        <Fact>
        Public Sub CMD_runs_are_logged_and_read_back_as_its_audit_trail()
            SaveCommand("LOGGED", "1", "X", "SQL")
            ALOG.DeleteALOG(GetType(CMD).ToString)
            Dim info = CMDInfoList.GetCMDInfoByID("LOGGED:1")
            info.Log("UPDATE T SET A = 1")
            Dim trail = info.GetAuditTrail()
            Assert.Equal(1, trail.Rows.Count)
            Assert.Equal("UPDATE T SET A = 1", trail.Rows(0)("Log"))
            Assert.Equal("SQL", trail.Rows(0)("Activity"))
            Assert.Equal("TESTER", trail.Rows(0)("Operator"))
            CMD.DeleteCMD("LOGGED", "1")
        End Sub

        <Fact>
        Public Sub RD_saved_fetched_changed_deleted_and_listed_by_layout_type()
            If RD.KeyDuplicated("INVOICE") Then RD.DeleteRD("INVOICE")
            Dim item = RD.NewRD("INVOICE")
            item.Descriptn = "Invoice"
            item.LayoutType = "SL"
            item.OutputFormat = "P"
            item.Save()
            Dim fetched = RD.GetRD("INVOICE")
            Assert.False(fetched.IsNew)
            Assert.Equal("Invoice", fetched.Descriptn)
            fetched.OutputFormat = "X"
            fetched.Save()
            Assert.Equal("X", RDInfoList.GetRDInfo("invoice").OutputFormat)
            Assert.Equal({"INVOICE"}, RDInfoList.GetRDInfoList_ByLayoutType("sl").Select(Function(i) i.Code))
            Assert.Empty(RDInfoList.GetRDInfoList_ByLayoutType("ML"))
            RD.DeleteRD("INVOICE")
            Assert.False(RD.Exists("INVOICE"))
            Assert.Equal(String.Empty, RDInfoList.GetRDInfo("INVOICE").LayoutType)
        End Sub

        <Fact>
        Public Sub FTB_saved_fetched_changed_deleted_and_given_by_screen_and_field()
            If FTB.KeyDuplicated("EMPUI.Name") Then FTB.DeleteFTB("EMPUI.Name")
            Dim item = FTB.NewFTB("EMPUI.Name")
            item.MaxLength = 40
            item.CharacterCasing = "U"
            item.ForeColor = "#FF0000"
            item.Save()
            Dim fetched = FTB.GetFTB("EMPUI.Name")
            Assert.Equal(40, fetched.MaxLength)
            fetched.Width = 120
            fetched.Save()
            Dim info = FTBInfoList.GetFTBDic()("EMPUI.Name")
            Assert.True(info.IsUpper)
            Assert.False(info.IsLower)
            Assert.Equal(120, info.Width)
            Assert.Contains("EMPUI", FTBInfoList.GetCustomizedForms())
            FTB.DeleteFTB("EMPUI.Name")
            Assert.DoesNotContain("EMPUI", FTBInfoList.GetCustomizedForms())
        End Sub

    End Class
End Namespace
