Imports velvatix.BO
Imports velvatix.BO.WF
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UI
Imports velvatix.UI.WF

Namespace UI.TM
    ''' <summary>
    ''' The workflow screens: a workflow defined for a business form (WHD), its step
    ''' entered from it (WDT) and a condition (WDE); a document submitted to it and its task released
    ''' from the task list (WFTQ) by a user of the step's working location; a release its condition
    ''' refuses; a document's tasks viewed without release.
    ''' </summary>
    Public Class WorkflowScreenTests
        Inherits TaskScreens

        Private ReadOnly _employee As New ClientContextScope("EmplCode", "UE1")

        Public Sub New()
            Clear("velvatix_WFT", "velvatix_PFD", "velvatix_WDT", "velvatix_WDE", "velvatix_WHD", "velvatix_PBF", "velvatix_EAW", "velvatix_WLO")
            WFTInfoList.InvalidateCache()
            WDTInfoList.InvalidateCache()
            WDEInfoList.InvalidateCache()
            WHDInfoList.InvalidateCache()
            PBFInfoList.InvalidateCache()
            Global.velvatix.BO.HR.WLOInfoList.InvalidateCache()
            Global.velvatix.BO.HR.EAWInfoList.InvalidateCache()
            Dim form = PBF.NewPBF("ULEAVE")
            form.Descriptn = "Leave request"
            form.Save()
            Dim location = Global.velvatix.BO.HR.WLO.NewWLO("UHQ")
            location.Descriptn = "Head office"
            location.Save()
            Dim assignment = Global.velvatix.BO.HR.EAW.NewEAW("0")
            assignment.EmplCode = "UE1"
            assignment.WloId = "UHQ"
            assignment.EffectiveDate = New SmartDate(Today.AddDays(-1)).Text
            assignment.Save()
        End Sub

        Public Overrides Sub Dispose()
            _employee.Dispose()
            MyBase.Dispose()
        End Sub

        Private Shared Sub SaveWorkflow(Optional releaseCondition As String = "")
            Dim wf = WHD.NewWHD("UWF")
            wf.PbfCode = "ULEAVE"
            wf.Save()
            If releaseCondition.Length > 0 Then
                Dim condition = WDE.NewWDE("UOK")
                condition.Whd = "UWF"
                condition.Expression = releaseCondition
                condition.Save()
            End If
            Dim first = WDT.NewWDT("UWF", "10")
            first.IsStarting = True
            first.ProcessBy = "UHQ"
            If releaseCondition.Length > 0 Then first.ReleaseCondition1 = "UOK"
            first.Save()
        End Sub

        Private Shared Function Submit(Optional days As Decimal = 2) As Integer
            Dim doc = PFD.NewPFD(0)
            doc.PbfCode = "ULEAVE"
            doc.Reference = "LV-" & days
            doc.DocValue1 = days
            Dim id = doc.Save().FormDataId
            WorkFlow.Submit(id)
            Return id
        End Function

        <Fact>
        Public Sub A_workflow_is_defined_with_its_step_and_a_submitted_documents_task_is_released()
            Dim header = Open("WHD")
            Command(header, "Create")
            Type(header, "CodeKryptonTextBox", "UWF")
            Commit(header)
            Type(header, "DescriptnKryptonTextBox", "Leave approval")
            Type(header, "PbfCodeTextBox", "ULEAVE")
            Commit(header)
            Assert.Equal("ULEAVE", WHD.GetWHD("UWF").PbfCode)

            Dim opened = InNext(Of WDTUI)(
                Sub(steps)
                    Command(steps, "Create")
                    Type(steps, "WfStepKryptonTextBox", "10")
                    Commit(steps)
                    Type(steps, "DescriptnKryptonTextBox", "Manager")
                    Type(steps, "ProcessByKryptonTextBox", "UHQ")
                    Commit(steps)
                End Sub)
            Command(header, "Detail")
            Assert.True(opened())
            Assert.Equal("UHQ", WDT.GetWDT("UWF", "10").ProcessBy)

            Dim doc = Submit()
            Dim tasks = Open("WFTQ")
            Dim pending = Rows(Of WFTInfo)(tasks)
            Assert.Equal({doc}, pending.Select(Function(t) t.WorkflowItem))
            Current(tasks, 0)
            ApproveNext("fine")
            Command(tasks, "Release")
            Dim task = WFTInfoList.GetWFTInfo(pending.Single.TaskId)
            Assert.Equal({WorkFlow.Released, "fine"}, {task.TaskStatus, task.Notes})
            Assert.Equal("Done", PFDInfo.GetFormStatus(doc))
            Assert.Empty(Rows(Of WFTInfo)(tasks))

            Dim record = Open("WFT", New velvatixCmdArgs("WFT", CStr(task.TaskId)))
            Assert.Equal(CStr(doc), Shown(record, "WorkflowItemKryptonTextBox").Trim)
        End Sub

        <Fact>
        Public Sub A_steps_last_goto_is_kept()
            SaveWorkflow()
            Dim steps = Open("WDT", New velvatixCmdArgs("WDT", "UWF:10"))
            Command(steps, "Amend")
            Type(steps, "txtGoTo9", "10")
            Commit(steps)
            Assert.Equal("10", WDT.GetWDT("UWF", "10").Goto9)
        End Sub

        <Fact>
        Public Sub A_step_is_entered_under_the_workflow_picked_in_the_header()
            SaveWorkflow()
            Dim other = WHD.NewWHD("UWF2")
            other.PbfCode = "ULEAVE"
            other.Save()
            Dim steps = Open("WDT", New velvatixCmdArgs("WDT", "UWF:10"))
            PickNext(Of ValueSelector)("UWF2")
            Command(steps, "WorkflowHeader")
            Command(steps, "Create")
            Type(steps, "WfStepKryptonTextBox", "20")
            Commit(steps)
            Type(steps, "DescriptnKryptonTextBox", "Review")
            Commit(steps)
            Assert.Equal({"20"}, WDTInfoList.GetWDTInfoListByWHD("UWF2").Select(Function(s) s.WfStep.Trim))
        End Sub

        <Fact>
        Public Sub A_condition_is_kept_for_its_workflow()
            SaveWorkflow()
            Dim condition = Open("WDE")
            Command(condition, "Create")
            Type(condition, "WdeCodeKryptonTextBox", "ULONG")
            Commit(condition)
            Type(condition, "WhdKryptonTextBox", "UWF")
            Type(condition, "ExpressionKryptonTextBox", "[DocValue1] > 10")
            Commit(condition)
            Assert.Equal({"UWF", "[DocValue1] > 10"}, {WDE.GetWDE("ULONG").Whd, WDE.GetWDE("ULONG").Expression})
        End Sub

        <Fact>
        Public Sub A_release_its_condition_refuses_leaves_the_task_pending()
            SaveWorkflow("[DocValue1] > 10")
            Submit(2)
            Dim tasks = Open("WFTQ")
            Current(tasks, 0)
            Command(tasks, "Release")
            Dim refused As String = Nothing
            AnswerShown(Of ConfirmDialog)(
                Sub(d)
                    refused = TextOf(d)
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
            Assert.Contains("UOK", refused)
            Assert.Equal(WorkFlow.Pending, Rows(Of WFTInfo)(tasks).Single.TaskStatus)
        End Sub

        <Fact>
        Public Sub A_documents_tasks_are_viewed_without_release_and_other_locations_see_none()
            SaveWorkflow()
            Dim doc = Submit()
            Dim view = Open("WFTQ", New velvatixCmdArgs("WFTQ") With {._RelatedData = New Dictionary(Of String, String) From {{"viewmode", "Y"}, {"WORKFLOW_ITEM", CStr(doc)}}})
            Assert.Single(Rows(Of WFTInfo)(view))
            Dim bar = DialogAnswer.Find(Of ActionBar)(view, "ActionBar1")
            Assert.DoesNotContain("Release", bar.Cmds)
            Assert.DoesNotContain("Reject", bar.Cmds)

            Using New ClientContextScope("EmplCode", "UE2")
                Assert.Empty(Rows(Of WFTInfo)(Open("WFTQ")))
            End Using
        End Sub
    End Class
End Namespace
