Imports System.Data.SqlClient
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

        ''' <summary>A form of that code, stored afresh with no documents.</summary>
        Private Shared Sub SaveForm(ByVal code As String)
            If PBF.KeyDuplicated(code) Then PBF.DeletePBF(code)
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Dim cm As New SqlCommand("DELETE FROM velvatix_PFD WHERE DTB = 'R1B' AND PBF_CODE = @PBF_CODE", cn)
                cm.Parameters.AddWithValue("@PBF_CODE", code)
                cm.ExecuteNonQuery()
            End Using
            Dim form = PBF.NewPBF(code)
            form.Descriptn = "Leave request"
            form.FormFormat = "X"
            form.FormRange = "Form"
            form.Flag1Name = "Approved"
            form.Save()
        End Sub

        Private Shared Sub SaveAction(ByVal form As String, ByVal code As String, ByVal visibleIn As String, ByVal buttonCmd As String,
                                      Optional ByVal flag1 As String = "", Optional ByVal followUp As String = "", Optional ByVal suspend As String = "")
            If PFA.KeyDuplicated(form, code) Then PFA.DeletePFA(form, code)
            Dim action = PFA.NewPFA(form, code)
            action.VisibleIn = visibleIn
            action.ButtonCmd = buttonCmd
            action.Flag1 = flag1
            action.FollowUpAction = followUp
            action.Suspend = suspend
            action.Save()
        End Sub

        <Fact>
        Public Sub PBF_saved_fetched_changed_deleted_and_its_parent_checked()
            SaveForm("LEAVE")
            Dim fetched = PBF.GetPBF("LEAVE")
            Assert.Equal("Approved", fetched.Flag1Name)
            Assert.Equal("TESTER", fetched.UpdatedBy)
            Assert.Equal(Today.ToString("yyyy-MM-dd"), fetched.Updated)
            fetched.ReportTemplate = "LEAVE_FORM"
            fetched.P1 = "Employee"
            fetched.ParentPbfCode = "LEAVE"
            Assert.Contains("ParentPbfCode", BrokenProperties(fetched))
            fetched.ParentPbfCode = "NOSUCH"
            Assert.Contains("ParentPbfCode", BrokenProperties(fetched))
            fetched.ParentPbfCode = String.Empty
            fetched.Save()
            Dim info = PBFInfoList.GetPBFInfo("LEAVE")
            Assert.True(info.IsTemplateBased)
            Assert.True(info.NeedToAskUser)
            Assert.True(info.IsExcelFormat)
            Assert.Equal("X", info._formFormat)
            PBF.DeletePBF("LEAVE")
            Assert.False(PBF.Exists("LEAVE"))
            Assert.False(PBFInfoList.GetPBFInfo("LEAVE").IsTemplateBased)
        End Sub

        <Fact>
        Public Sub PFA_saved_and_offered_where_it_is_visible_its_follow_up_and_arguments_read()
            SaveForm("LEAVE")
            SaveAction("LEAVE", "APPROVE", "F", "JI?ref=[Reference]&closeafterprocessing=y", "A", "NOTIFY")
            SaveAction("LEAVE", "NOTIFY", "L", "Mail?to=[Manager]")
            SaveAction("LEAVE", "COPY", "S", "Setting?x=1")
            SaveAction("LEAVE", "OLD", "F", "Run", suspend:="S")
            Dim fetched = PFA.GetPFA("LEAVE", "NOTIFY")
            Assert.Equal("L", fetched.VisibleIn)
            fetched.Confirmation = "Send the mail?"
            fetched.Save()
            Dim form = PBFInfoList.GetPBFInfo("LEAVE")
            Assert.Equal({"act_APPROVE", "Seperator", "Submit", "Workflow"}, form.GetMyActions("F"))
            Assert.Equal({"act_NOTIFY", "Seperator", "Submit", "Workflow"}, form.GetMyActions("L"))
            Assert.Equal({"COPY"}, form.AfterSaveActions.Select(Function(a) a.ActionCode))
            Dim approve As PFAInfo = Nothing
            Assert.True(PFAInfoList.ContainsCode("leave", "approve", approve))
            Assert.Equal("JI", approve.MyCommand)
            Assert.Equal("ref=[Reference]&closeafterprocessing=y", approve.MyArgs)
            Assert.True(approve.CloseAfterProcessing)
            Assert.False(approve.NeedConfirmation)
            Assert.True(approve.GetFollowUpAction.NeedConfirmation)
            Assert.Null(PFAInfoList.GetPFAInfoListByFormId("LEAVE").Single(Function(a) a.ActionCode = "NOTIFY").GetFollowUpAction)
            PFA.DeletePFA("LEAVE", "OLD")
            Assert.Equal(3, PFAInfoList.GetPFAInfoListByFormId("LEAVE").Count)
        End Sub

        <Fact>
        Public Sub PFA_refuses_an_unknown_form_and_an_action_that_follows_itself()
            Dim action = PFA.NewPFA("NOFORM", "A1")
            action.FollowUpAction = "a1"
            Assert.Equal({"FollowUpAction", "PbfCode"}, BrokenProperties(action))
        End Sub

        <Fact>
        Public Sub PFD_numbered_on_save_fetched_changed_navigated_and_deleted()
            SaveForm("LEAVE")
            Dim first = PFD.NewPFD(0)
            first.PbfCode = "LEAVE"
            first.Reference = "LV-1"
            first.DocValue1 = 2.5D
            first = first.Save()
            Assert.True(first.FormDataId > 0)
            Dim second = first.ClonePFD()
            Assert.True(second.IsNew)
            Assert.Equal(String.Empty, second.Reference)
            second = second.Save()
            Assert.True(second.FormDataId > first.FormDataId)
            Dim fetched = PFD.GetPFD(first.FormDataId)
            Assert.Equal(2.5D, fetched.DocValue1)
            Assert.Equal(second.FormDataId, fetched.GetMyNextFormId)
            Assert.Equal(0, fetched.GetMyPreviousFormId)
            Assert.Equal(first.FormDataId, second.GetMyPreviousFormId)
            fetched.Descriptn = "Annual leave"
            fetched.Save()
            Assert.Equal("Annual leave", PFDInfoList.GetPFDInfo(first.FormDataId).Descriptn)
            Assert.Equal("LEAVE", PFDInfoList.GetPFDInfo(first.FormDataId).GetFormInfo.PbfCode)
            PFD.DeletePFD(first.FormDataId)
            PFD.DeletePFD(second.FormDataId)
            Assert.False(PFD.Exists(first.FormDataId))
            Assert.Equal(0, PFDInfoList.GetPFDInfo(first.FormDataId).FormDataId)
        End Sub

        <Fact>
        Public Sub PFD_marked_by_its_actions_locked_submitted_and_then_kept_from_deletion()
            SaveForm("LEAVE")
            SaveAction("LEAVE", "APPROVE", "F", "Run", "A")
            Dim document = PFD.NewPFD(0)
            document.PbfCode = "LEAVE"
            Dim id = document.Save().FormDataId
            Dim approve = PFAInfoList.GetPFAInfoListByFormId("LEAVE").Single(Function(a) a.ActionCode = "APPROVE")
            approve.CheckIfAlreadyProcessed(id)
            approve.MarkingPFD(id)
            Assert.Equal("A", PFD.GetPFD(id).Flag1)
            Assert.ThrowsAny(Of Exception)(Sub() approve.CheckIfAlreadyProcessed(id))
            Assert.Equal("APPROVE", ALOGInfoList.GetLogForRecord(GetType(PFD).ToString, id.ToString).First.Activity)
            PFAInfo.LockPFD(id)
            Assert.True(PFD.GetPFD(id).IsLocked)
            Assert.ThrowsAny(Of Exception)(Sub() PFDInfoList.GetPFDInfo(id).CheckBeforeDelete())
            PFAInfo.UnLockPFD(id)
            PFDInfo.Update_Status(id, "Working")
            Assert.Equal("Working", PFDInfo.GetFormStatus(id))
            Assert.True(PFD.GetPFD(id).IsSubmitted)
            Assert.ThrowsAny(Of Exception)(Sub() PFDInfoList.GetPFDInfo(id).CheckBeforeDelete())
            PFDInfo.Update_Status(id, String.Empty)
            PFDInfoList.GetPFDInfo(id).CheckBeforeDelete()
            PFD.DeletePFD(id)
        End Sub

        <Fact>
        Public Sub PFD_reads_its_mapping_cells_and_refuses_a_value_that_is_not_a_number()
            Dim document = PFD.NewPFD(0)
            Assert.True(PFD.ReadMappingRanges2PFD(document, New Dictionary(Of String, String) From {
                {"reference", "LV-9"}, {"DOCVALUE2", "1234.5"}, {"Flag3", "Y"}, {"Other", "x"}}))
            Assert.Equal("LV-9", document.Reference)
            Assert.Equal(1234.5D, document.DocValue2)
            Assert.Equal("Y", document.Flag3)
            Assert.False(PFD.ReadMappingRanges2PFD(document, New Dictionary(Of String, String) From {{"Other", "x"}}))
            Assert.ThrowsAny(Of Exception)(Function() PFD.ReadMappingRanges2PFD(document, New Dictionary(Of String, String) From {{"DocValue1", "ten"}}))
        End Sub

        <Fact>
        Public Sub PFD_imported_from_a_workbook_keeps_it_and_its_named_cells_and_is_found_by_a_query()
            SaveForm("LEAVE")
            Dim fileName = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "leave.xls")
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim sheet = book.CreateSheet("Form")
            sheet.CreateRow(0).CreateCell(0).SetCellValue("LV-7")
            sheet.CreateRow(1).CreateCell(0).SetCellValue(3.0)
            For Each name In {"Reference:$A$1", "DocValue1:$A$2"}
                Dim definedName = book.CreateName()
                definedName.NameName = name.Split(":"c)(0)
                definedName.RefersToFormula = "Form!" & name.Split(":"c)(1)
            Next
            Using file = IO.File.Create(fileName)
                book.Write(file)
            End Using
            Assert.ThrowsAny(Of Exception)(Function() PFD.TransferIn(fileName, "NOFORM", True))
            Dim document = PFD.TransferIn(fileName, "LEAVE", True)
            Assert.Equal("LV-7", document.Reference)
            Assert.Equal(3D, document.DocValue1)
            Assert.Equal("X", PFD.GetPFD(document.FormDataId)._dataFormat)
            Dim xf As Integer
            Assert.Equal("LV-7", PFD.GetPFD(document.FormDataId).GetXls.GetCellValue(1, 1, 1, xf))

            Call New RFMSCRepository("QD").SaveToRepository("LEAVES", "SELECT * FROM velvatix_PFD WHERE DTB = 'R1B' AND PBF_CODE = 'LEAVE'")
            Dim found = PFDInfoList.GetPFDInfoListByQd(SQLBuilder.QD.GetQD("LEAVES"))
            Assert.Contains(document.FormDataId, found.Select(Function(d) d.FormDataId))
            Assert.Equal(3D, found.Single(Function(d) d.FormDataId = document.FormDataId).DocValue1)
            PFD.DeletePFD(document.FormDataId)
        End Sub

        <Fact>
        Public Sub TPL_makes_objects_of_its_sample_under_its_next_key_and_counts_them()
            Dim sample = LOOKUP.BlankLOOKUP("TC")
            sample.Descriptn = "From template"
            Dim aliasId = GetType(LOOKUP).ToString.GetHashCode.ToString
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Call New SqlCommand("DELETE FROM velvatix_TPL WHERE DTB = 'R1B'", cn).ExecuteNonQuery()
                Dim cm As New SqlCommand("INSERT INTO velvatix_TPL (DTB, ALIAS_ID, CODE, DESCRIPTN, ID_FORMAT, CURRENT_NO, DATA) VALUES ('R1B', @ALIAS_ID, 'T1', 'Codes', 'TC:L{0:000}', 7, @DATA)", cn)
                cm.Parameters.AddWithValue("@ALIAS_ID", aliasId)
                cm.Parameters.AddWithValue("@DATA", velvatix.Helper.Base64Serializer.SerializeObject(sample))
                cm.ExecuteNonQuery()
            End Using
            TPLInfoList.InvalidateCache()
            Assert.Empty(TPLInfoList.GetTPLInfoListOf("0"))
            Dim template As TPLInfo = Nothing
            Assert.True(TPLInfoList.ContainsCode(aliasId, "T1", template))
            Dim made = DirectCast(template.CreateBO(), LOOKUP)
            Assert.True(made.IsNew)
            Assert.Equal("TC:L008", made.ToString)
            Assert.Equal("From template", made.Descriptn)
            template.UpdateCurrentNo()
            Assert.Equal(8, TPLInfoList.GetTPLInfoListOf(aliasId).Single.CurrentNo)
            Assert.Equal("TC:L009", TPLInfoList.GetTPLInfoListOf(aliasId).Single.CreateBO().ToString)
        End Sub

        <Fact>
        Public Sub CD_switches_the_entity_drops_the_cached_lists_and_keeps_the_default()
            Dim before = RDInfoList.GetRDInfoList()
            Assert.Same(before, RDInfoList.GetRDInfoList())
            Assert.Equal(String.Empty, CD.ChangeDB(Entity, True))
            Assert.NotSame(before, RDInfoList.GetRDInfoList())
            Assert.Equal(Entity, CD.GetMyDefaultDatabaseCode())
            Assert.Contains("R1X", CD.ChangeDB("R1X", False))
            Assert.Equal("R1X", Context.velvatixContext.CurrentBECode)
            Assert.Equal(Entity, CD.GetMyDefaultDatabaseCode())
            Assert.ThrowsAny(Of Exception)(Function() CD.ChangeDB(" ", False))
        End Sub

        <Fact>
        Public Sub WorkingDay_keeps_the_holidays_in_date_order_and_the_weekend()
            WorkingDay.SaveHolidays(New List(Of Holiday) From {
                New Holiday With {.Day = "2", .Month = "9", .Descriptn = "National day"},
                New Holiday With {.Day = "01", .Month = "01"}})
            Assert.Equal({"01/01", "02/09"}, WorkingDay.LoadHolidays.Select(Function(h) h.Day & "/" & h.Month))
            Assert.Equal("National day", WorkingDay.LoadHolidays(1).Descriptn)
            Assert.ThrowsAny(Of Exception)(Sub() WorkingDay.SaveHolidays(New List(Of Holiday) From {New Holiday With {.Day = "30", .Month = "02"}}))
            WorkingDay.SaveWeekend(New List(Of DayOfWeek) From {DayOfWeek.Sunday, DayOfWeek.Friday})
            Assert.Equal("Sunday Friday", String.Join(" ", WorkingDay.GetWeekEnd()))
        End Sub

        <Fact>
        Public Sub CLSInfoList_lists_the_classes_a_screen_can_host()
            Dim classes = CLSInfoList.GetCLSInfoList.Select(Function(c) c.Code).ToList
            Assert.Contains(GetType(CMD).ToString, classes)
            Assert.Contains(GetType(LOOKUP).ToString, classes)
            Assert.DoesNotContain(GetType(CMDInfo).ToString, classes)
        End Sub

    End Class
End Namespace
