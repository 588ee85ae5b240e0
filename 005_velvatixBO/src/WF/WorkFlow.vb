Imports velvatix.Helper

Namespace WF

''' <summary>
''' How a document of a business form moves through the workflow of its form (WHD): submitting it
''' opens a task (WFT) at the starting step; releasing or rejecting a task closes it and opens the
''' next one where the step's branches lead (If1..If9 with Goto1..Goto9: a condition of the
''' workflow that holds for the document, "&lt;Release&gt;" or "&lt;Reject&gt;"; a step code,
''' "&lt;First&gt;" or "&lt;Back&gt;"). A released task whose branches lead nowhere ends the
''' workflow at an ending step or the last step (the document's status becomes Done), a rejected one
''' cancels it (Cancel). Each new task, release and rejection hands the task on to the mail profile
''' the step names.
''' </summary>
Public Module WorkFlow

    Public Const Pending As String = "Pending"
    Public Const Released As String = "Released"
    Public Const Rejected As String = "Rejected"

    ''' <summary>The codes of a multi-value field ("A,B", "A;B" or the selector's "&lt;&lt;A,B").</summary>
    Public Function SplitCodes(ByVal value As String) As String()
        If String.IsNullOrEmpty(value) Then Return New String() {}
        Return (From code In value.Trim.TrimStart("<"c).Split(","c, ";"c) Where code.Trim.Length > 0 Select code.Trim).ToArray
    End Function

    ''' <summary>
    ''' Opens the first task of a stored document in the live workflow of its form and marks the
    ''' document Submitted; the number of the task. A document with an open task is refused.
    ''' </summary>
    Public Function Submit(ByVal pFormDataId As Integer) As Integer
        Dim doc As PFDInfo = PFDInfoList.GetPFDInfo(pFormDataId)
        If doc.FormDataId = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} is not stored"), pFormDataId)
        Dim wf As WHDInfo = Nothing
        If Not WHDInfoList.ContainsLiveWF(doc.PbfCode, wf) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} has no workflow"), doc.PbfCode)
        If WFTInfoList.GetTasksOfDocument(pFormDataId).Any(Function(t) Not t.IsDone) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} has been submitted ({1})"), pFormDataId, doc.Status)
        End If
        Dim first As WDTInfo = FirstStep(wf.Code)
        If first Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Workflow {0} has no step"), wf.Code)
        Dim taskId As Integer = OpenTask(first, doc, Context.velvatixContext.CurrentUserCode)
        PFDInfo.Update_Status(pFormDataId, "Submitted")
        Return taskId
    End Function

    ''' <summary>Closes a task as released and moves its document on.</summary>
    Friend Sub Release(ByVal pTask As WFTInfo, ByVal pNotes As String)
        Dim msg As String = String.Empty
        If Not pTask.IsReadyForApproval(msg) Then ExceptionThower.BusinessRuleStop(msg)
        MoveOn(pTask, True, pNotes)
    End Sub

    ''' <summary>Closes a task as rejected and moves its document where the step sends rejections.</summary>
    Friend Sub Reject(ByVal pTask As WFTInfo, ByVal pNotes As String)
        MoveOn(pTask, False, pNotes)
    End Sub

    Private Sub MoveOn(ByVal pTask As WFTInfo, ByVal pReleased As Boolean, ByVal pNotes As String)
        If pTask.IsDone Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), pTask.TaskId, pTask.Descriptn)
        Dim doc As PFDInfo = PFDInfoList.GetPFDInfo(pTask.WorkflowItem)
        Dim here As WDTInfo = pTask.WfStepInfo
        Dim target As WDTInfo = NextStep(pTask, here, doc, pReleased)
        Dim task As WFT = WFT.GetWFT(pTask.TaskId)
        task.TaskStatus = If(pReleased, Released, Rejected)
        task.ProcessedBy = Context.velvatixContext.CurrentUserCode
        task.ProcessedDate = New SmartDate(Today).Text
        task.Notes = If(pNotes, String.Empty)
        task.Save()
        HandOnToMail(If(pReleased, here.ApprovedMail, here.RejectedMail), WFTInfoList.GetWFTInfo(pTask.TaskId), doc)
        If target IsNot Nothing Then
            OpenTask(target, doc, pTask.RequestedBy)
        Else
            PFDInfo.Update_Status(doc.FormDataId, If(pReleased, "Done", "Cancel"))
            End If
    End Sub

    ''' <summary>
    ''' Where the task goes from its step: the target of the first branch that holds (a condition of
    ''' the workflow holds for a released task when it is true for the document); Nothing when the
    ''' workflow ends there.
    ''' </summary>
    Private Function NextStep(ByVal pTask As WFTInfo, ByVal pHere As WDTInfo, ByVal pDoc As PFDInfo, ByVal pReleased As Boolean) As WDTInfo
        Dim values As Dictionary(Of String, Object) = Variables(pDoc)
        For Each branch In pHere.Branches()
            Dim holds As Boolean
            Select Case branch.Key
                Case "<Release>" : holds = pReleased
                Case "<Reject>" : holds = Not pReleased
                Case Else : holds = pReleased AndAlso WDEInfoList.GetWDEInfo(branch.Key).IsTrue(values)
            End Select
            If holds Then Return Target(branch.Value, pTask)
        Next
        If Not pReleased OrElse pHere.IsEnding Then Return Nothing
        Return (From s In WDTInfoList.GetWDTInfoListByWHD(pHere.WfCode) Where String.CompareOrdinal(s.WfStep, pHere.WfStep) > 0).FirstOrDefault
    End Function

    Private Function Target(ByVal pGoto As String, ByVal pTask As WFTInfo) As WDTInfo
        Select Case pGoto
            Case String.Empty : Return Nothing
            Case "<First>" : Return FirstStep(pTask.WfCode)
            Case "<Back>"
                Dim previous As WFTInfo = (From t In WFTInfoList.GetTasksOfDocument(pTask.WorkflowItem) Where t.TaskId < pTask.TaskId).LastOrDefault
                Return If(previous Is Nothing, FirstStep(pTask.WfCode), previous.WfStepInfo)
        End Select
        Dim found As WDTInfo = Nothing
        If Not WDTInfoList.ContainsCode(pTask.WfCode, pGoto, found) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Step {0} of workflow {1} is not defined"), pGoto, pTask.WfCode)
        End If
        Return found
    End Function

    ''' <summary>The starting step of the workflow, else its first step; Nothing when it has none.</summary>
    Private Function FirstStep(ByVal pWfCode As String) As WDTInfo
        Dim steps As WDTInfoList = WDTInfoList.GetWDTInfoListByWHD(pWfCode)
        Return If(steps.FirstOrDefault(Function(s) s.IsStarting), steps.FirstOrDefault)
    End Function

    ''' <summary>
    ''' A pending task of the document at the step, processed by the step's working location and
    ''' assigned to its employee (the requester for "&lt;Requester&gt;"), due after the step's time-out
    ''' in days.
    ''' </summary>
    Private Function OpenTask(ByVal pStep As WDTInfo, ByVal pDoc As PFDInfo, ByVal pRequester As String) As Integer
        Dim task As WFT = WFT.NewWFT(0)
        task.WfCode = pStep.WfCode
        task.WfStep = pStep.WfStep
        task.WorkflowItem = pDoc.FormDataId
        task.Descriptn = If(pDoc.Descriptn.Length > 0, pDoc.Descriptn, pDoc.Reference)
        task.TaskDate = New SmartDate(Today).Text
        If pStep.TimeOut > 0 Then task.DueDate = New SmartDate(Today.AddDays(pStep.TimeOut)).Text
        task.TaskStatus = Pending
        task.WloId = pStep.ProcessBy
        task.AssignedTo = If(pStep.AssignedTo = "<Requester>", pRequester, pStep.AssignedTo)
        task.RequestedBy = pRequester
        task = task.Save()
        HandOnToMail(pStep.MailProfile, WFTInfoList.GetWFTInfo(task.TaskId), pDoc)
        Return task.TaskId
    End Function

    ''' <summary>
    ''' Runs the step's mail profile over the task and its document (their values as the profile's
    ''' parameters). A failure is logged, as the task has moved on.
    ''' </summary>
    Private Sub HandOnToMail(ByVal pProfile As String, ByVal pTask As WFTInfo, ByVal pDoc As PFDInfo)
        Dim profile As Global.velvatix.BO.Mail.MCDInfo = Nothing
        If String.IsNullOrEmpty(pProfile) OrElse Not Global.velvatix.BO.Mail.MCDInfoList.ContainsCode(pProfile, profile) Then Return
        Try
            Dim values As Dictionary(Of String, String) = BOFactory.Obj2Dictionary(pTask)
            For Each variable In Variables(pDoc)
                values(variable.Key) = Convert.ToString(variable.Value)
            Next
            profile.Run(values, Nothing)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>The values of a document that a workflow's conditions may name.</summary>
    Friend Function Variables(ByVal pDoc As PFDInfo) As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"FormDataId", pDoc.FormDataId}, {"PbfCode", pDoc.PbfCode}, {"Reference", pDoc.Reference}, {"Descriptn", pDoc.Descriptn},
            {"DocValue1", pDoc.DocValue1}, {"DocValue2", pDoc.DocValue2}, {"DocValue3", pDoc.DocValue3}, {"DocValue4", pDoc.DocValue4},
            {"DocValue5", pDoc.DocValue5}, {"Flag1", pDoc.Flag1}, {"Flag2", pDoc.Flag2}, {"Flag3", pDoc.Flag3}, {"Flag4", pDoc.Flag4},
            {"Flag5", pDoc.Flag5}, {"Ref1", pDoc.Ref1}, {"Ref2", pDoc.Ref2}, {"Ref3", pDoc.Ref3}, {"Ref4", pDoc.Ref4}, {"Ref5", pDoc.Ref5}}
    End Function

    ''' <summary>The names of those values, described by the captions the business form gives them.</summary>
    Friend Function VariableNames(ByVal pForm As PBFInfo) As List(Of SimpleInfo)
        Dim captions As New Dictionary(Of String, String) From {
            {"DocValue1", pForm.DocValue1Name}, {"DocValue2", pForm.DocValue2Name}, {"DocValue3", pForm.DocValue3Name},
            {"DocValue4", pForm.DocValue4Name}, {"DocValue5", pForm.DocValue5Name}, {"Flag1", pForm.Flag1Name}, {"Flag2", pForm.Flag2Name},
            {"Flag3", pForm.Flag3Name}, {"Flag4", pForm.Flag4Name}, {"Flag5", pForm.Flag5Name}, {"Ref1", pForm.Ref1}, {"Ref2", pForm.Ref2},
            {"Ref3", pForm.Ref3}, {"Ref4", pForm.Ref4}, {"Ref5", pForm.Ref5}}
        Return (From name In {"FormDataId", "PbfCode", "Reference", "Descriptn"}.Concat(captions.Keys)
                Select New SimpleInfo With {._Code = "[" & name & "]",
                                            ._Description = If(captions.ContainsKey(name) AndAlso captions(name).Length > 0, captions(name), name)}).ToList
    End Function

End Module

End Namespace
