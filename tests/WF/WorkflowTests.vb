Imports System.Data.SqlClient
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.WF
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace WF
    ''' <summary>
    ''' velvatix.BO.WF on the SQL Server stand-in (entity TM1): workflow definitions, conditions,
    ''' steps and tasks saved and read back, then the moves of a business-form document through its
    ''' workflow.
    ''' </summary>
    Public Class WorkflowTests
        Implements IDisposable

        Friend Const Entity As String = "TM1"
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

        Friend Shared Sub Execute(ByVal sql As String)
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Call New SqlCommand(sql, cn).ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' Form TMLEAVE with action NOTE, its workflow TMWF: step 10 (starting, due in 3 days) goes
        ''' to 30 when condition BIG holds, and a rejection there cancels; step 20 may be released
        ''' only when APPROVED holds and sends rejections back; step 30 ends and sends rejections to
        ''' the first step.
        ''' </summary>
        Private Shared Sub SaveWorkflow()
            Execute("DELETE FROM velvatix_WFT WHERE DTB = 'TM1'; DELETE FROM velvatix_PFD WHERE DTB = 'TM1'; DELETE FROM velvatix_WDT WHERE DTB = 'TM1'; " &
                    "DELETE FROM velvatix_WDE WHERE DTB = 'TM1'; DELETE FROM velvatix_WHD WHERE DTB = 'TM1'; DELETE FROM velvatix_PFA WHERE DTB = 'TM1'; " &
                    "DELETE FROM velvatix_PBF WHERE DTB = 'TM1'")
            WFTInfoList.InvalidateCache()
            WDTInfoList.InvalidateCache()
            WDEInfoList.InvalidateCache()
            WHDInfoList.InvalidateCache()
            PFAInfoList.InvalidateCache()
            PBFInfoList.InvalidateCache()
            Dim form = PBF.NewPBF("TMLEAVE")
            form.Descriptn = "Leave request"
            form.DocValue1Name = "Days"
            form.Save()
            Dim note = PFA.NewPFA("TMLEAVE", "NOTE")
            note.ButtonCmd = "Mail"
            note.Save()
            Dim wf = WHD.NewWHD("TMWF")
            wf.PbfCode = "TMLEAVE"
            wf.SubmitAction1 = "NOTE"
            wf.CompleteAction2 = "NOTE"
            wf.CancelAction1 = "NOSUCH"
            wf.Save()
            SaveCondition("BIG", "[DocValue1] > 1000")
            SaveCondition("APPROVED", "[Flag1] = 'Y'")
            Dim first = WDT.NewWDT("TMWF", "10")
            first.IsStarting = True
            first.ProcessBy = "HQ"
            first.AssignedTo = "<Requester>"
            first.TimeOut = 3
            first.If1 = "BIG" : first.Goto1 = "30"
            first.If2 = "<Reject>"
            first.ReleaseAction1 = "NOTE"
            first.Actions = "<<NOTE,PRINT"
            first.Save()
            Dim second = WDT.NewWDT("TMWF", "20")
            second.ReleaseCondition1 = "APPROVED"
            second.If1 = "<Reject>" : second.Goto1 = "<Back>"
            second.Save()
            Dim last = WDT.NewWDT("TMWF", "30")
            last.IsEnding = True
            last.If1 = "<Reject>" : last.Goto1 = "<First>"
            last.Save()
        End Sub

        Private Shared Sub SaveCondition(ByVal code As String, ByVal expression As String)
            Dim condition = WDE.NewWDE(code)
            condition.Whd = "TMWF"
            condition.Expression = expression
            condition.Save()
        End Sub

        Private Shared Function SaveDocument(ByVal days As Decimal, Optional ByVal flag1 As String = "") As Integer
            Dim doc = PFD.NewPFD(0)
            doc.PbfCode = "TMLEAVE"
            doc.Reference = "LV-" & days
            doc.DocValue1 = days
            doc.Flag1 = flag1
            Return doc.Save().FormDataId
        End Function

        Private Shared Function OpenTask(ByVal formDataId As Integer) As WFTInfo
            Return WFTInfoList.GetWFTInfoList().Single(Function(t) t.WorkflowItem = formDataId AndAlso Not t.IsDone)
        End Function

        <Fact>
        Public Sub WHD_saved_fetched_changed_deleted_and_offering_its_forms_actions()
            SaveWorkflow()
            Dim fetched = WHD.GetWHD("TMWF")
            Assert.False(fetched.IsNew)
            Assert.Equal("NOTE", fetched.SubmitAction1)
            fetched.Descriptn = "Leave approval"
            fetched.Save()
            Dim info As WHDInfo = Nothing
            Assert.True(WHDInfoList.ContainsLiveWF("tmleave", info))
            Assert.Equal("Leave approval", info.Descriptn)
            Assert.Equal({"NOTE"}, info.SubmitActions.Select(Function(a) a.ActionCode))
            Assert.Equal({"NOTE"}, info.CompleteActions.Select(Function(a) a.ActionCode))
            Assert.Empty(info.CancelActions)
            Assert.Equal({"NOTE"}, info.GetFormActions.Select(Function(a) a.ActionCode))
            Assert.Contains(info.GetVariables, Function(v) v.Code = "[DocValue1]" AndAlso v.Description = "Days")
            fetched.Suspend = "Y"
            fetched.Save()
            Assert.False(WHDInfoList.ContainsLiveWF("TMLEAVE"))
            Dim copy = fetched.CloneWHD("TMWF2")
            copy.Save()
            Assert.True(WHD.Exists("TMWF2"))
            WHD.DeleteWHD("TMWF2")
            Assert.False(WHD.Exists("TMWF2"))
        End Sub

        <Fact>
        Public Sub WHD_and_WDT_refuse_an_unknown_form_or_workflow_and_a_duplicate_key()
            SaveWorkflow()
            Dim wf = WHD.NewWHD("TMBAD")
            wf.PbfCode = "NOFORM"
            wf.Suspend = "X"
            Assert.Equal({"PbfCode", "Suspend"}, wf.BrokenRulesCollection.Select(Function(r) r.Property).OrderBy(Function(p) p))
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() wf.Save())
            Assert.False(WDT.NewWDT("NOWF", "10").IsValid)
            Assert.ThrowsAny(Of Exception)(Function() WDT.NewWDT("TMWF", "10"))
            Assert.ThrowsAny(Of Exception)(Function() WHD.NewWHD("TMWF"))
        End Sub

        <Fact>
        Public Sub WDE_and_WDT_saved_fetched_changed_deleted_and_listed_by_workflow()
            SaveWorkflow()
            Dim condition = WDE.GetWDE("BIG")
            Assert.Equal("TMWF", condition.MyWHDInfo.Code)
            condition.Descriptn = "More than 1000 days"
            condition.Save()
            Assert.Equal({"APPROVED", "BIG"}, WDEInfoList.GetWDEInfoListByWHDCode("tmwf").Select(Function(c) c.WdeCode))
            Dim stepTwo = WDT.GetWDT("TMWF", "20")
            stepTwo.Descriptn = "Manager"
            stepTwo.Save()
            Assert.Equal("Manager", WDTInfoList.GetDescription("TMWF:20"))
            Assert.Equal({"10", "20", "30"}, WDTInfoList.GetWDTInfoListByWHD("TMWF").Select(Function(s) s.WfStep))
            Dim first = WDTInfoList.GetWDTInfo("TMWF", "10")
            Assert.Equal({"NOTE", "PRINT"}, first.GetMyActions)
            Assert.Empty(first.EditableArea)
            WDT.DeleteWDT("TMWF", "20")
            WDE.DeleteWDE("APPROVED")
            Assert.False(WDT.Exists("TMWF", "20"))
            Assert.False(WDE.Exists("APPROVED"))
            Assert.Equal("<Back>", WDTInfo.EmptyWDTInfo("TMWF", "<Back>").WfStep)
        End Sub

        <Fact>
        Public Sub WFT_saved_fetched_changed_deleted_marked_and_tagged()
            SaveWorkflow()
            Dim task = WFT.NewWFT(0)
            task.WfCode = "TMWF"
            task.WfStep = "10"
            task.Descriptn = "By hand"
            task = task.Save()
            Assert.True(task.TaskId > 0)
            Dim fetched = WFT.GetWFT(task.TaskId)
            fetched.Notes = "checked"
            fetched.Save()
            Dim info = WFTInfoList.GetWFTInfo(task.TaskId)
            Assert.Equal("checked", info.Notes)
            Assert.Equal("10", info.WfStepInfo.WfStep)
            Assert.Equal("TMLEAVE", info.PbfCode)
            info.MarkAsImportant()
            info.UpdateTags("HR")
            info.UpdateTags("URGENT")
            info.UpdateUnTags("HR")
            info = WFTInfoList.GetWFTInfo(task.TaskId)
            Assert.Equal("Y", info.Important)
            Assert.Equal({"URGENT"}, info.TagList)
            Call New RFMSCRepository("QD").SaveToRepository("TMTASKS", "SELECT TASK_ID FROM velvatix_WFT WHERE DTB = 'TM1' AND IMPORTANT = 'Y'")
            Assert.Equal({task.TaskId}, WFTInfoList.GetWFTInfoListByQD(SQLBuilder.QD.GetQD("TMTASKS")).Select(Function(t) t.TaskId))
            WFT.DeleteWFT(task.TaskId)
            Assert.False(WFT.Exists(task.TaskId))
        End Sub

        <Fact>
        Public Sub A_submitted_document_is_released_step_by_step_sent_back_and_cancelled()
            SaveWorkflow()
            Dim doc As Integer = SaveDocument(5)
            Dim taskId As Integer = PFDInfoList.GetPFDInfo(doc).SubmitToWorkFlow()
            Assert.Equal("Submitted", PFDInfo.GetFormStatus(doc))
            Assert.True(WFTInfoList.ContainsDocument(doc))
            Assert.ThrowsAny(Of Exception)(Function() PFDInfoList.GetPFDInfo(doc).SubmitToWorkFlow())
            Dim first = WFTInfoList.GetWFTInfo(taskId)
            Assert.Equal({"10", WorkFlow.Pending, "HQ", "TESTER", "TESTER"}, {first.WfStep, first.TaskStatus, first.WloId, first.AssignedTo, first.RequestedBy})
            Assert.Equal(Today.AddDays(3), SmartDate.StringToDate(first.DueDate))
            Assert.Equal({"NOTE"}, first.ReleaseActions.Select(Function(a) a.ActionCode))

            first.Approve("ok")
            Dim released = WFTInfoList.GetWFTInfo(taskId)
            Assert.True(released.IsDone)
            Assert.Equal({WorkFlow.Released, "TESTER", "ok"}, {released.TaskStatus, released.ProcessedBy, released.Notes})
            Assert.ThrowsAny(Of Exception)(Sub() released.Approve("again"))
            Dim second = OpenTask(doc)
            Assert.Equal("20", second.WfStep)
            Dim msg As String = String.Empty
            Assert.False(second.IsReadyForApproval(msg))
            Assert.Contains("APPROVED", msg)
            Assert.ThrowsAny(Of Exception)(Sub() second.Approve("no flag"))

            second.Reject("back to you")
            Assert.Equal(WorkFlow.Rejected, WFTInfoList.GetWFTInfo(second.TaskId).TaskStatus)
            Dim again = OpenTask(doc)
            Assert.Equal("10", again.WfStep)
            Assert.Equal("Submitted", PFDInfo.GetFormStatus(doc))
            again.Reject("cancelled")
            Assert.Equal("Cancel", PFDInfo.GetFormStatus(doc))
            Assert.True(WFTInfoList.GetWFTInfoList().Where(Function(t) t.WorkflowItem = doc).All(Function(t) t.IsDone))
        End Sub

        <Fact>
        Public Sub A_condition_that_holds_leads_to_its_step_and_the_ending_step_completes_the_document()
            SaveWorkflow()
            Dim doc As Integer = SaveDocument(1500, "Y")
            PFDInfoList.GetPFDInfo(doc).SubmitToWorkFlow()
            OpenTask(doc).Approve(String.Empty)
            Dim last = OpenTask(doc)
            Assert.Equal("30", last.WfStep)
            last.Reject("again from the start")
            Dim first = OpenTask(doc)
            Assert.Equal("10", first.WfStep)
            first.Approve(String.Empty)
            OpenTask(doc).Approve("done")
            Assert.Equal("Done", PFDInfo.GetFormStatus(doc))
            Assert.Empty(WFTInfoList.GetWFTInfoList().Where(Function(t) t.WorkflowItem = doc AndAlso Not t.IsDone))
            Dim small As Integer = SaveDocument(5, "Y")
            PFDInfoList.GetPFDInfo(small).SubmitToWorkFlow()
            OpenTask(small).Approve(String.Empty)
            Assert.True(OpenTask(small).IsReadyForApproval())
            WDT.DeleteWDT("TMWF", "10")
            WDT.DeleteWDT("TMWF", "20")
            WDT.DeleteWDT("TMWF", "30")
            Assert.ThrowsAny(Of Exception)(Function() PFDInfoList.GetPFDInfo(SaveDocument(1)).SubmitToWorkFlow())
        End Sub

        <Fact>
        Public Sub Each_new_task_is_handed_to_the_mail_profile_of_its_step()
            SaveWorkflow()
            Execute("DELETE FROM velvatix_MSGO WHERE DTB = 'TM1'; DELETE FROM velvatix_MCD WHERE DTB = 'TM1'")
            Global.velvatix.BO.Mail.MSGOInfoList.InvalidateCache()
            Global.velvatix.BO.Mail.MCDInfoList.InvalidateCache()
            Dim profile = Global.velvatix.BO.Mail.MCD.NewMCD("TMWFMAIL")
            profile.Descriptn = "Task [TaskId] for [Reference]"
            profile.Email = "[RequestedBy]@example.com"
            profile.Save()
            Dim first = WDT.GetWDT("TMWF", "10")
            first.MailProfile = "TMWFMAIL"
            first.Save()
            Dim taskId As Integer = PFDInfoList.GetPFDInfo(SaveDocument(5)).SubmitToWorkFlow()
            Dim message = Global.velvatix.BO.Mail.MSGOInfoList.GetMSGOInfoList().Single()
            Assert.Equal({"TESTER@example.com", String.Format("Task {0} for LV-5", taskId)}, {message.Receipient, message.Title})
        End Sub

        Private Shared Sub SaveLocation(ByVal id As String, Optional ByVal closed As String = "")
            Dim location = Global.velvatix.BO.HR.WLO.NewWLO(id)
            location.Descriptn = id
            location.Closed = closed
            location.Save()
        End Sub

        Private Shared Sub Assign(ByVal employee As String, ByVal location As String, ByVal effective As Date, Optional ByVal expiry As String = "")
            Dim assignment = Global.velvatix.BO.HR.EAW.NewEAW("0")
            assignment.EmplCode = employee
            assignment.WloId = location
            assignment.EffectiveDate = New SmartDate(effective).Text
            assignment.ExpiryDate = expiry
            assignment.Save()
        End Sub

        <Fact>
        Public Sub The_user_processes_tasks_of_the_open_working_locations_their_employee_is_assigned_to_today()
            Execute("DELETE FROM velvatix_EAW WHERE DTB = 'TM1'; DELETE FROM velvatix_WLO WHERE DTB = 'TM1'")
            Global.velvatix.BO.HR.WLOInfoList.InvalidateCache()
            SaveLocation("HQ")
            SaveLocation("BR")
            SaveLocation("OLD", "Y")
            Assign("E1", "HQ", Today.AddDays(-1))
            Assign("E1", "OLD", Today.AddDays(-1))
            Assign("E1", "BR", Today.AddDays(-9), New SmartDate(Today.AddDays(-2)).Text)
            Assign("E2", "BR", Today.AddDays(-1))
            Assign("E1", "BR", Today.AddDays(2))
            Using New ClientContextScope("EmplCode", "E1")
                Assert.Equal({"HQ"}, MyCompany.MyWLOs_WorkFlow(True))
            End Using
            Using New ClientContextScope("EmplCode", "")
                Assert.Empty(MyCompany.MyWLOs_WorkFlow(False))
            End Using
        End Sub

    End Class
End Namespace
