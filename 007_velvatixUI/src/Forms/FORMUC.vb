' Hosts a spreadsheet-backed data-entry form inside a UI part. It works out which form definition
' and stored record to open, renders the form as an XlsUserForm in the _WP panel, and offers
' commands on a bottom ActionBar. InitilizeFormContext_XLS or InitilizeFormContext_BO sets
' _pbfCode, _formDataId, _taskId and the mode flags. FormUC_Load then fixes the read-only state
' and calls ManualRefreshUIPart, which loads an empty, copied or saved form and rebuilds the bar.
' Bar commands pass CanExcecute and then RouteCommand, which saves, submits, releases, rejects or
' runs configured form actions. FormInfo, FormData and GetWFTInfo fetch only while their caches
' are Nothing, so changing _pbfCode, _formDataId or _taskId alone does not reload them.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms

Imports velvatix.BO
Imports velvatix.BO.WF
Imports velvatix.BO.WF.WorkFlow
Imports velvatix.UsrMan
Imports System.Text
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Forms
Public Partial Class FORMUC
    Inherits cmdUIPart

#Region "Form data Access Objects"
    ''' <summary>
    ''' Cached form definition for _pbfCode. FormInfo fills it on first use, and
    ''' InitilizeFormContext_BO assigns it directly.
    ''' </summary>
    Private _forminfo As PBFInfo
    ''' <summary>
    ''' Looks up the definition once, so _pbfCode must be set before the first call. A later change
    ''' to _pbfCode is not picked up while the cache is filled.
    ''' </summary>
    Private Function FormInfo() As PBFInfo
        If _forminfo Is Nothing Then
            _forminfo = PBFInfoList.GetPBFInfo(_pbfCode)
        End If
        Return _forminfo
    End Function

    ''' <summary>
    ''' Cached record for the current form. In copy mode it can hold an unsaved clone while
    ''' _formDataId is 0.
    ''' </summary>
    Private _formData As PFD
    ''' <summary>
    ''' Returns 0 for a new or copied form that has not been saved yet. SaveForm replaces the value
    ''' with the stored record's id.
    ''' </summary>
    Public Function GetFormDataId() As Integer
        Return _formDataId
    End Function
    ''' <summary>
    ''' Fetches by _formDataId only when nothing is cached. Callers that switch records must replace
    ''' or clear _formData, as SaveForm and LoadEmptyForm_XLS do.
    ''' </summary>
    Private Function FormData() As PFD
        If _formData Is Nothing Then
            _formData = PFD.GetPFD(_formDataId)
        End If
        Return _formData
    End Function

    ''' <summary>
    ''' The rendered form, either an XlsUserForm or an ErrorForm. It is replaced on every load, and
    ''' most commands read its FormIsDirty flag.
    ''' </summary>
    Private WithEvents _userform As UserForm

#End Region

#Region "Common Usercontrol calback functions"
    ''' <summary>
    ''' Resolves the definition from the argument shortcut and stores both the cache and the code,
    ''' so a later FormInfo call does no second lookup.
    ''' </summary>
    Private Sub InitilizeFormContext_BO()
        _forminfo = PBFInfoList.GetPBFInfo_ForBO(_args.ShortCut)
        _pbfCode = _forminfo.PbfCode
    End Sub

    ''' <summary>
    ''' Picks the form in priority order: a numeric "Workflow" argument (a task id), then args.ID (a
    ''' form code or a numeric record id), then an object passed in args.BO. For example, ID "125"
    ''' that is not a known code opens record 125, and the form code is read from that record.
    ''' </summary>
    Private Sub InitilizeFormContext_XLS()
        If _args.GetValueByKey("Workflow", String.Empty).isInteger() Then
            Dim taskId = _args.GetValueByKey("Workflow", String.Empty).ToInteger()

            _wftInfo = WFTInfoList.GetWFTInfo(taskId)
            ' A task whose workflow carries no form code is logged, debug mode is switched off,
            ' and no id or code is set.
            If String.IsNullOrEmpty(_wftInfo.WfInfo().PbfCode) Then
                TextLogger.Log("Workflow task {0} having empty form code", taskId)
                velvatixContext.DebugMode = False
                Return
            End If
            _taskId = _wftInfo.TaskId
            _formDataId = _wftInfo.WorkflowItem
            _formData = PFD.GetPFD(_formDataId)
            _pbfCode = _formData.PbfCode
            ' With action=copy the task's record is cloned with id 0 and workflow mode stays off,
            ' so the copy opens as a new editable form instead of as the task.
            If _args.GetValueByKey("action", String.Empty).Equals("copy", StringComparison.OrdinalIgnoreCase) Then
                _isCopiedForm = True
                _formDataId = 0
                _formData = FormData.ClonePFD(0, False)
            Else
                IsWorkflowMode = True
            End If
        ElseIf Not String.IsNullOrEmpty(_args.ID) Then
            Dim formId = _args.ID

            Dim code As PBFInfo = Nothing
            ' Checking for a form code first means an ID that names a form type opens an empty
            ' form. Only otherwise is a numeric ID taken as a record id.
            If PBFInfoList.ContainsCode(formId, code) Then
                _pbfCode = _args.ID
            ElseIf _args.ID.isInteger() Then
                _formDataId = _args.ID.ToInteger()
                ' FormData fetches with the id set one line earlier and caches the record that the
                ' copy branch below clones.
                _pbfCode = FormData.PbfCode

                If (_args.GetValueByKey("action", String.Empty).Equals("copy", StringComparison.OrdinalIgnoreCase)) Then
                    _isCopiedForm = True
                    _formDataId = 0
                    ' The clone keeps the field values but gets id 0, so the next SaveForm creates
                    ' a new record instead of overwriting the source.
                    _formData = FormData.ClonePFD(0, False)
                End If
            End If
        ElseIf _args.BO IsNot Nothing Then
            ' Only the id and code are taken here; the full record is fetched lazily later by
            ' FormData.
            If (TypeOf _args.BO Is PFDInfo) Then
                _formDataId = DirectCast(_args.BO, PFDInfo).FormDataId
                _pbfCode = DirectCast(_args.BO, PFDInfo).PbfCode
            ElseIf (TypeOf _args.BO Is PFD) Then
                ' A full record object is used as it stands and flagged as copied; its own
                ' FormDataId is kept.
                _formData = DirectCast(_args.BO, PFD)
                _formDataId = _formData.FormDataId
                _pbfCode = _formData.PbfCode
                _isCopiedForm = True
            ElseIf (TypeOf _args.BO Is WFTInfo) Then
                _wftInfo = DirectCast(_args.BO, WFTInfo)
                _taskId = _wftInfo.TaskId
                _formDataId = _wftInfo.WorkflowItem
                _formData = PFD.GetPFD(_formDataId)
                _pbfCode = _formData.PbfCode
                ' In this branch the copy case keeps the loaded record and sets the id to 0
                ' without cloning it, unlike the Workflow-argument branch.
                If _args.GetValueByKey("action", String.Empty).Equals("copy", StringComparison.OrdinalIgnoreCase) Then
                    _isCopiedForm = True
                    _formDataId = 0
                Else
                    IsWorkflowMode = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Read-only rules: outside workflow, an unsaved copy is editable and any other record is
    ''' read-only once submitted or locked. In workflow mode only a finished task forces read-only;
    ''' otherwise _isReadonly keeps its earlier value.
    ''' </summary>
    Private Sub FormUC_Load(sender As Object, e As EventArgs)

        ' this is for readonly form
        If (Not IsWorkflowMode) Then
            If _formDataId = 0 AndAlso _isCopiedForm Then
                _isReadonly = False
            Else
                If (FormData.IsSubmitted OrElse FormData.IsLocked) Then
                    _isReadonly = True
                Else
                    _isReadonly = False
                End If
            End If
        Else
            If (GetWFTInfo() IsNot Nothing AndAlso GetWFTInfo.IsDone) Then
                _isReadonly = True
            End If
        End If

        ' The bar is docked to the bottom at a fixed 42 pixels, and the scrolling panel docked to
        ' the top holds the rendered form.
        Part.Controls.Add(ActionBar1)
        ActionBar1.Dock = DockStyle.Bottom
        ActionBar1.Height = 42


        Part.Controls.Add(_WP)
        _WP.BringToFront()
        _WP.Dock = DockStyle.Top
        _WP.BackColor = Color.Transparent
        _WP.AutoScroll = True

        ' ManualRefreshUIPart assigns _userform (an ErrorForm on load failure), which the Focus
        ' call relies on.
        ManualRefreshUIPart()
        _userform.Focus()
    End Sub

    ''' <summary>
    ''' Writes only when the form is new (IsNew or id 0) or dirty, and returns the record id either
    ''' way. Invalid editors stop the save with one message line per field. After-save actions run
    ''' only for a form that was new on entry. The saved alert is raised on every call, even when
    ''' nothing was written.
    ''' </summary>
    Private Function SaveForm(Optional BurnDownFormular As Boolean = False) As Integer
        Dim SubmitAction As Boolean = _userform.IsNew OrElse 0 = _formDataId
        Dim savedId As Integer

        If (SubmitAction OrElse _userform.FormIsDirty) Then
            Dim invalids As List(Of IpbsEditor) = _userform.GetInvalidEditors()
            ' Each line gives the mapped field, the cell address and the cell's error; editors
            ' without cell info add nothing to the message.
            If (invalids.Count > 0) Then
                Dim sb As New System.Text.StringBuilder()
                For Each editor As IpbsEditor In invalids
                    Dim cell = editor.MyCellinfo
                    If cell IsNot Nothing Then
                        sb.AppendFormat(ResStr("Field {0} ({1}) has invalid data, {2}"), cell.MappedToField, cell.CellAddress, cell.GetCellErrorMessage())
                        sb.AppendLine()
                    End If
                Next
                ' Reached only when at least one editor reports invalid data.
                ExceptionThower.BusinessRuleStop(sb.ToString())
            End If
            _userform.CheckBusinessRules()
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            ' Calculation, including XLS based formath
            If BurnDownFormular Then
                _userform.BurnDownFormulas()
            End If


            ' Save data to PFD table.  
            Dim pfdObj As PFD = Nothing

            ' The Exists check means an id whose record is gone gets a fresh object with id 0
            ' instead of an update to a missing row.
            If _formDataId <> 0 AndAlso PFD.Exists(_formDataId) Then
                pfdObj = FormData()
            Else
                pfdObj = PFD.NewPFD(0)
            End If
            ' The code is set on every save because a fresh object carries none.
            pfdObj.PbfCode = _pbfCode
            _userform.ReadUserForm2PFD(pfdObj)
            ' The object returned by Save replaces the cache, so later FormData calls see the new
            ' id. MarkOld then clears the dirty state, so a second call without edits writes
            ' nothing.
            _formData = pfdObj.Save()
            _formDataId = _formData.FormDataId
            _userform.MarkOld()
            savedId = _formDataId
        Else
            savedId = _formDataId
        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

        ' SubmitAction was computed before the save, so it still reflects whether the record was
        ' new on entry.
        If SubmitAction Then
            Run_AfterSaveActions()
        End If
        ''**********************************
        ''              alerting
        ''**********************************
        CreateFormAlert(Me, _formData)
        Return savedId
    End Function

    ''' <summary>
    ''' Applies the same rules as FormUC_Load to a given form object. In workflow mode a task that
    ''' is not done leaves the flag unchanged. Outside workflow it reads FormData, so a record must
    ''' be resolvable.
    ''' </summary>
    Private Sub SetReadonlyMode(theForm As UserForm)
        If theForm Is Nothing Then Return

        If IsWorkflowMode Then
            If GetWFTInfo() IsNot Nothing AndAlso GetWFTInfo.IsDone Then
                theForm._isReadonly = True
            End If
        ElseIf (FormData.IsSubmitted OrElse FormData.IsLocked) Then
            theForm._isReadonly = True
        Else
            theForm._isReadonly = False
        End If
    End Sub

    ''' <summary>
    ''' Prompts only for a dirty form outside workflow mode. Any error, including one from saving,
    ''' is logged and the part still closes.
    ''' </summary>
    Private Sub CloseForm()
        Try
            If Not IsWorkflowMode AndAlso _userform.FormIsDirty Then
                If ConfirmDialog.Confirm("The form is not saved. Save before closing?") = DialogResult.OK Then
                    SaveForm()
                End If
            End If
        
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
        MyBase.Close()

    End Sub

    ''' <summary>
    ''' The key is built from the form code alone. For example, code "INV" gives "FORM45:INV", so
    ''' every record of one form type yields the same key.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return String.Format("FORM45:{0}", _pbfCode)
    End Function

    ''' <summary>
    ''' Fills boxed placeholders in the definition's description in up to three passes and stops as
    ''' soon as none remain. The sources are, in order, the part dictionary, the record's
    ''' properties, and, for XLS forms only, the workbook's single-cell named ranges.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Dim header As String = FormInfo.Descriptn
            If (header.GetBoxedVariables(True).Count > 0) Then
                header = header.DecorateWithDictionary(GetPartDictionary(), True, "")

                If (header.GetBoxedVariables(True).Count > 0) Then
                    header = header.DecorateWithDictionary(BOFactory.Obj2Dictionary(FormData()), True, "")

                    If (header.GetBoxedVariables(True).Count > 0) Then
                        Dim uf = TryCast(_userform, XlsUserForm)
                        If (uf IsNot Nothing) Then
                            header = header.DecorateWithDictionary(uf.GetXLS(False).GetSingleNameRange2Dic(), True, "")
                        End If
                    End If
                End If
            End If

            Return header
        End Get
    End Property

#End Region
#Region "Action Bar and commands interface"

    ''' <summary>
    ''' Opts out of the base class's special buttons; commands come from ActionBar1 instead.
    ''' </summary>
    Protected Overrides Function ShowSpecButtons() As Boolean
        Return False
    End Function
    Private WithEvents ActionBar1 As ActionBar

    ''' <summary>
    ''' Builds the candidate list. Four fixed actions come first, then each permitted action is
    ''' inserted at index 0, which reverses their order. For example, permissions A, B give B, A,
    ''' Submit, Release, Reject, SaveForm. Seperator, Workflow and Submit are skipped, so Submit
    ''' appears only once.
    ''' </summary>
    Private Function MyActions() As List(Of String)
        Dim actions As New List(Of String)
        ' Static action first!
        actions.Add("Submit")
        actions.Add("Release")
        actions.Add("Reject")
        actions.Add("SaveForm")

        ' One of the dynamic actions are generated according to form status - readonly mode or edit mode
        Dim myPerms As String()

        ' Permissions come from the current workflow step in workflow mode, from all form actions
        ' in debug mode, and otherwise from those selected by "F".
        If (IsWorkflowMode) Then
            myPerms = GetWFTInfo.WfStepInfo.GetMyActions.ToArray
        ElseIf velvatixContext.DebugMode Then
            myPerms = FormInfo.GetMyActions(String.Empty)
        Else
            myPerms = FormInfo.GetMyActions("F")
        End If

        For Each it As String In myPerms
            If it <> "Seperator" AndAlso it <> "Workflow" AndAlso it <> "Submit" Then
                actions.Insert(0, it)
            End If
        Next
        Return actions
    End Function

    ''' <summary>
    ''' Resets the bar to only the commands CanExcecute allows right now. It runs at the end of
    ''' every ManualRefreshUIPart, so the buttons follow the form's current state.
    ''' </summary>
    Private Sub DecorateActionBar()
        ActionBar1.Cmds = Nothing
        ActionBar1.Cmds = MyActions.Where(Function(act) CanExcecute(act)).ToArray
        ActionBar1.MakeupMyButtons()
    End Sub

    ''' <summary>
    ''' Action-box commands go straight to SendCmd, without the CanExcecute check that bar buttons
    ''' get.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        SendCmd(Shortcommand)
    End Sub
    Private Sub ActionBar1_BarCommand(command As String) Handles ActionBar1.BarCommand
        If (CanExcecute(command)) Then
            RouteCommand(command)
        End If
    End Sub

    ''' <summary>
    ''' With no form, or with an ErrorForm showing, only Close and Template pass. Release and Reject
    ''' follow the task rules, and every other command goes through CanExcecuteWFCommand. Commands
    ''' starting with "act_" are refused in debug mode.
    ''' </summary>
    Protected Function CanExcecute(cmd As String) As Boolean
        If _userform Is Nothing OrElse TypeOf _userform Is ErrorForm Then
            ' For this moment, the only available command is close form and template.
            Return (cmd = "Close" OrElse cmd = "Template")
        End If

        Select Case cmd
            Case "Release",
                "Reject"
                Return CanReleaseReject()

            Case "Submit"
                Return CanExcecuteWFCommand(cmd)

            Case "SaveForm"
                Return CanExcecuteWFCommand(cmd)
            Case Else
                If cmd.StartsWith("act_") Then
                    If velvatixContext.DebugMode Then Return False ' For documentaton purpose only
                End If
                Return CanExcecuteWFCommand(cmd)
        End Select
    End Function


    ''' <summary>
    ''' Setup, Submit, Workflow, SaveForm, Amend and Delete have explicit rules tied to whether a
    ''' live workflow exists for the form code. Any other command falls through to a permission
    ''' check on "SecurityKey.cmd"; for example, Print checks the key "&lt;SecurityKey&gt;.Print".
    ''' </summary>
    Private Function CanExcecuteWFCommand(cmd As String) As Boolean
        Dim wf As WHDInfo = Nothing
        Dim isLiveWF As Boolean = WHDInfoList.ContainsLiveWF(_pbfCode, wf)

        Select Case cmd
            Case "Setup"
                Return (velvatixContext.DebugMode OrElse velvatixContext.DesignMode)
            Case "Submit"
                If isLiveWF Then
                    If (FormData.IsSubmitted) Then
                        Return False
                    End If
                    Return True
                End If
                Return False
            Case "Workflow"
                If isLiveWF Then
                    If Not FormData.IsSubmitted Then
                        Return False
                    End If
                    Return True
                End If
                Return False

            Case "SaveForm"
                If _isReadonly Then
                    Return False
                End If
                If FormInfo.HideSaveButton Then Return False

                If isLiveWF Then
                    ' With a live workflow, saving is allowed only while the record has no status
                    ' yet.
                    Return String.IsNullOrEmpty(FormData.Status)
                Else
                    Return Not FormData.IsLocked()
                End If
            Case "Amend",
                 "Delete"
                If _isReadonly Then
                    Return False
                End If

                If isLiveWF Then
                    Return Not FormData.IsSubmitted
                Else
                    Return Not CBool(FormData.Locked)

                End If
        End Select
        ' Reached for commands without an explicit case above, such as Close, Create, Copy, Print
        ' or the act_ commands.
        Return Permission.isPermited(String.Format("{0}.{1}", SecurityKey, cmd))

    End Function

    ''' <summary>
    ''' True only in workflow mode, with a task that is not done, and when the task's WloId is in
    ''' the current user's workflow list.
    ''' </summary>
    Private Function CanReleaseReject() As Boolean
        Dim gotWF As Boolean = GetWFTInfo() IsNot Nothing AndAlso GetWFTInfo.IsDone
        Dim userWLOs As New List(Of String)
        If Not gotWF Then
            userWLOs = MyCompany.MyWLOs_WorkFlow(False)
        End If

        ' OrElse short-circuits, so GetWFTInfo.WloId is read only when the form is in workflow
        ' mode and gotWF is False.
        If Not IsWorkflowMode OrElse gotWF OrElse Not userWLOs.Contains(GetWFTInfo.WloId) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' True only outside workflow mode when a live workflow exists for the current form code.
    ''' </summary>
    Private Function CanSubmit() As Boolean
        If Not IsWorkflowMode Then
            Dim _wf As WHDInfo = Nothing
            If WHDInfoList.ContainsLiveWF(_pbfCode, _wf) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Central command dispatcher. Validation exceptions and all other exceptions are both reported
    ''' through SendMsg, and the cursor is reset afterwards.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            If String.IsNullOrEmpty(cmd) Then
                Return
            End If


            Select Case cmd
                Case "Attach"
                    ' If the cached record has no reference yet, the form's values are copied into
                    ' it first, without saving, to pick up a reference typed on the form.
                    If (String.IsNullOrEmpty(FormData.Reference)) Then
                        _userform.ReadUserForm2PFD(FormData)
                    End If
                    If (String.IsNullOrEmpty(FormData.Reference)) Then
                        SendMsg(ResStr("Document reference is empty. Please enter Document Reference before submit a document"))
                    Else
                        ' The upload command receives the record's reference and the form code as
                        ' keywords.
                        RunURLCommand("docupload", String.Format("reference={0}&keywords={1}", FormData.Reference, _pbfCode), "", Nothing, Nothing)
                    End If

                Case "Release"

                    ' Dirty edits are saved first so that the release acts on the latest data. The
                    ' part closes afterwards whether or not the approval dialog was confirmed.
                    Dim formDataId As Integer = _formDataId
                    If (_userform.FormIsDirty) Then
                        formDataId = SaveForm()
                    End If

                    WorkflowRelease(_taskId)
                    MyBase.Close()

                Case "Reject"
                    Dim formDataId As Integer = _formDataId
                    If (_userform.FormIsDirty) Then
                        formDataId = SaveForm()
                    End If
                    WorkflowReject(_taskId)
                    MyBase.Close()

                ' SubmitToWorkflow saves first if needed, and the part closes after submission.
                Case "Submit"
                    SubmitToWorkflow()
                    MyBase.Close()

                Case "Design",
                     "Template"

                    ' The template name comes from the definition's ReportTemplate; the alert
                    ' offers that file for download.
                    Dim tmplName = FlexcelRepository.GetTemplateName(FormInfo.ReportTemplate)
                    Alert(velvatixCmdArgs.DownloadTemplateFileAlert(tmplName))


                Case "SaveForm"
                    SaveForm()
                    MyBase.Close()

                Case "Escape"
                    _userform.Focus()

                Case "Create"

                    ' The user is asked only when there are unsaved changes. Declining leaves the
                    ' current form in place and loads no new one.
                    If _userform.FormIsDirty Then

                        If ConfirmDialog.Confirm(ResStr("Current form is not saved. Save it before creation a new form ? ")) = DialogResult.OK Then
                            SaveForm()
                            LoadEmptyForm()
                        End If
                    Else
                        LoadEmptyForm()
                    End If

                Case "Copy"

                    If _userform.FormIsDirty Then

                        If ConfirmDialog.Confirm(ResStr("Current form is not saved. Save it before creation a new form ? ")) = DialogResult.OK Then
                            SaveForm()
                            LoadCopyForm()
                        End If
                    Else
                        LoadCopyForm()
                    End If

                ' All output formats are delegated to the rendered form, together with the
                ' definition.
                Case "Print", "Report", "Preview",
                     "Pdf", "Word", "Excel", "ExcelF"
                    _userform.Output(cmd, FormInfo)

                Case "Reset", "Refresh"
                    ManualRefreshUIPart()

                ' This is a string range under VB comparison, not a prefix test. For example,
                ' "act_Approve" matches because it sorts after "act_" and before "act_zzz".
                Case "act_"  To "act_zzz"
                    ' The prefix is stripped and the rest is compared case-insensitively with
                    ' ActionCode. The first match runs; with no match the command goes to the base
                    ' class.
                    Dim str As String = System.Text.RegularExpressions.Regex.Replace(cmd, "^act_", String.Empty)
                    Dim lstActions As PFAInfoList = PFAInfoList.GetPFAInfoListByFormId(_pbfCode)
                    Dim actions As IEnumerable(Of PFAInfo) = lstActions.Where(Function(itm As PFAInfo) itm.ActionCode.ToUpper = str.ToUpper)

                    If actions.Count > 0 Then
                        Run_FormAction(actions(0))
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                ' Same save prompt as CloseForm, limited to dirty forms outside workflow mode; the
                ' part closes whichever answer is given.
                Case "Close", "Exit"
                    If Not IsWorkflowMode AndAlso _userform IsNot Nothing AndAlso _userform.FormIsDirty Then
                        If ConfirmDialog.Confirm(ResStr("The form is not saved. Save before closing?")) = DialogResult.OK Then
                            SaveForm()
                            Me.Close()
                        Else
                            Me.Close()
                        End If
                    Else
                            Me.Close()
                    End If


                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex1 As Csla.Validation.ValidationException
            ' Handle the validation exceptions in method: MainView1_DialogClosed
            SendMsg(ex1)

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Sub RefreshUICallBack(Sender As Object,
                                          e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        MyBase.RefreshUICallBack(Sender, e)

    End Sub

    ''' <summary>
    ''' Id 0 with a copied record in memory renders that record, and id 0 otherwise gives an empty
    ''' form. A positive id whose record exists loads it; any other id falls back to an empty form.
    ''' The action bar is rebuilt after every load, errors are shown to the user, and the cursor is
    ''' always restored.
    ''' </summary>
    Public Sub ManualRefreshUIPart()
        Try
            Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            If _formDataId = 0 Then
                If _isCopiedForm AndAlso _formData IsNot Nothing Then
                    LoadSavedForm()
                Else
                    LoadEmptyForm()
                End If
            ElseIf _formDataId > 0 AndAlso PFD.Exists(_formDataId) Then
                LoadSavedForm()
            Else
                LoadEmptyForm()
            End If
            DecorateActionBar()
        Catch ex1 As Exception
            SendMsg(ex1)

        Finally
            Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' All three branches use the same XLS loader.
    ''' </summary>
    Private Sub LoadSavedForm()
        If FormInfo.IsWorkSheetForm Then
            LoadSavedForm_XLS()
        ElseIf FormInfo.IsExcelFormat Then
            LoadSavedForm_XLS()
        Else
            LoadSavedForm_XLS()
        End If
    End Sub

    ''' <summary>
    ''' If building the workbook fails, an ErrorForm takes its place, so the part still shows a form
    ''' and CanExcecute then allows only Close and Template.
    ''' </summary>
    Private Sub LoadEmptyForm()
        Try
            LoadEmptyForm_XLS()
        Catch ex As Exception
            LoadErrorForm(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves workflow mode and keeps the current _formData but sets the id to 0. The refresh then
    ''' takes the copied-record branch, and the next save creates a new record.
    ''' </summary>
    Private Sub LoadCopyForm()
        IsWorkflowMode = False
        _isCopiedForm = True
        _formDataId = 0
        _isReadonly = False
        ManualRefreshUIPart()

        _userform.Focus()

    End Sub

    ''' <summary>
    ''' The error form is read-only and fills the panel in place of the user form.
    ''' </summary>
    Private Sub LoadErrorForm(ex As Exception)
        _userform = New ErrorForm(ex, FormInfo)
        _userform._isReadonly = True
        _WP.Controls.Clear()

        _WP.Controls.Add(_userform)
        _userform.Dock = DockStyle.Fill
        _userform.RenderUserForm()
    End Sub
#End Region
#Region "Main Logic"

    ''' <summary>
    ''' Builds the form from the cached record. SetReadonlyMode may change the form's own flag, a
    ''' workflow step limits the editable areas, and Enabled follows the part's _isReadonly. MarkOld
    ''' makes sure a freshly loaded form does not count as dirty.
    ''' </summary>
    Private Sub LoadSavedForm_XLS()
        _userform = New XlsUserForm(FormData, _isReadonly)
        SetReadonlyMode(_userform)

        _userform.Size = Part.Size
        _WP.Controls.Clear()
        _WP.Controls.Add(_userform)

        Dim wfInfo = GetWFTInfo()
        If wfInfo IsNot Nothing Then
            _userform._editableAreas = wfInfo.WfStepInfo.EditableArea
        End If

        _userform.RenderUserForm()

        _userform.Enabled = Not _isReadonly

        _userform.MarkOld()
    End Sub

    ''' <summary>
    ''' Clears the record cache and id, then fills a new in-memory workbook from the definition's
    ''' template, passing the non-empty arguments as parameters. A DataTable in args.BO is passed in
    ''' as a data source.
    ''' </summary>
    Private Sub LoadEmptyForm_XLS()
        _formData = Nothing
        _formDataId = 0

        Dim xls = New FlexCel.XlsAdapter.XlsFile(True)
        Dim args As Dictionary(Of String, String) = Nothing
        If Me._args IsNot Nothing Then
            args = Me._args.GetNonEmptyDictionary()
        End If

        ' Initlize Form
        If _args.BO IsNot Nothing AndAlso TypeOf _args.BO Is DataTable Then
            Dim dts = New List(Of DataTable)
            dts.Add(_args.BO)
            FlexelReporter.CreateReportInMemory(xls, dts, FormInfo.ReportTemplate, args)
        Else
            FlexelReporter.CreateReportInMemory(xls, FormInfo.ReportTemplate, args)
        End If
        SetReadonlyMode(_userform)

        ' The new empty form is built from the workbook and the definition, not from a record, so
        ' it has no record id until saved.
        _userform = New XlsUserForm(xls, FormInfo, _isReadonly)
        _userform.Size = Part.Size

        _WP.Controls.Clear()
        _WP.Controls.Add(_userform)
        _userform.RenderUserForm()
        _userform.SetErrorMessages()

    End Sub
#End Region
#Region "Form workflow"
    ''' <summary>
    ''' The current workflow task, set during initialisation or loaded lazily from _taskId.
    ''' </summary>
    Private _wftInfo As WFTInfo

    ' form is submitted with a mttach workflow
    Private Function GetWFTInfo() As WFTInfo

        ' Loaded only when nothing is cached, _taskId is nonzero and the task exists. Otherwise
        ' Nothing is returned, which callers treat as no active task.
        If _wftInfo Is Nothing AndAlso _taskId <> 0 AndAlso WFT.Exists(_taskId) Then
            _wftInfo = WFTInfoList.GetWFTInfo(_taskId)
        End If

        Return _wftInfo

    End Function
    ''' <summary>
    ''' Saves first when the form is new or dirty, so a stored record is submitted. The task id
    ''' returned by the submission feeds the alert, and submit actions and flagging run after the
    ''' task is created.
    ''' </summary>
    Private Sub SubmitToWorkflow()
        Dim taskId As Integer
        If _formDataId = 0 OrElse _userform.FormIsDirty Then
            _formDataId = SaveForm()
        End If

        Dim info = PFDInfoList.GetPFDInfo(_formDataId)
        taskId = info.SubmitToWorkFlow()
        Run_SubmitActions()
        RunFormFlaggingAfterPosting(Nothing)


        ''**********************************
        ''              alerting
        ''*********************************

        CreateWorkFlowAlert(Me, taskId, info)

    End Sub

    ''' <summary>
    ''' Returns silently for id 0 or a missing task, and reports a task that is already finished.
    ''' After the dialog is confirmed, release actions run, then approval is tried only if the task
    ''' is ready; otherwise its reason is shown. Complete actions, a refresh and the message follow
    ''' whatever the outcome.
    ''' </summary>
    Private Sub WorkflowRelease(ByVal ptaskId As Integer)
        If ptaskId = 0 OrElse Not WFT.Exists(ptaskId) Then Return
        Dim info As WFTInfo = WFTInfoList.GetWFTInfo(ptaskId)

        If info.IsDone Then
            SendMsg(ResStr("Workflow Task No {0}-{1} has been marked as finished."),
                          info.TaskId, info.Description)
            Return
        End If
        Dim msg As String = String.Empty

        Using dlg As ApprovalDlg = New ApprovalDlg(Me)
            dlg.NotesTextBox.Text = ResStr("Release workflow task:")
            If dlg.ShowDialog = Gizmox.WebGUI.Forms.DialogResult.OK Then
                Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                ' Release actions run before the readiness check, so they run even when the
                ' approval then does not happen.
                Run_ReleaseActions(info)
                Try
                    Dim str As String = String.Empty
                    If info.IsReadyForApproval(str) Then
                        info.Approve(dlg.NotesTextBox.Text)
                        msg += String.Format(ResStr("Workflow Task No {0}-{1} has been marked as finished."),
                                                  info.TaskId, info.Description)
                    Else
                        ConfirmDialog.Confirm(str)
                    End If
                Catch ex As Exception
                    ' Errors other than LanletecException also set the form status to "Error".
                    If Not TypeOf ex Is LanletecException Then
                        PFDInfo.Update_Status(info.WorkflowItem, "Error")
                    End If
                    msg += String.Format(ResStr("Cannot release workflow task {0}-{1}. "), info.TaskId, info.Description)
                    msg += ex.Message
                    TextLogger.Log(ex)
                End Try
                ' Run_CompleteActions does nothing unless the task reports itself done.
                Run_CompleteActions(info)
                Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                RefreshUIPart()
                SendMsg(msg)
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Mirrors WorkflowRelease but has no readiness check. Reject actions run before the rejection,
    ''' and a failure other than the excluded exception type sets the record status to "Error".
    ''' </summary>
    Private Sub WorkflowReject(ByVal ptaskId As Integer)
        If ptaskId = 0 OrElse Not WFT.Exists(ptaskId) Then Return
        Dim info As WFTInfo = WFTInfoList.GetWFTInfo(ptaskId)

        If info.IsDone Then
            SendMsg(ResStr(
                "Workflow Task No {0}-{1} has been marked as finished."),
                           info.TaskId, info.Description)
            Return
        End If
        Dim msg = String.Empty

        Using dlg As ApprovalDlg = New ApprovalDlg(Me)
            dlg.NotesTextBox.Text = "Reject workflow task:"

            If dlg.ShowDialog = Gizmox.WebGUI.Forms.DialogResult.OK Then
                Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                Run_RejectActions(info)
                Try
                    info.Reject(dlg.NotesTextBox.Text)
                    msg += String.Format(ResStr(
                        "Workflow Task No {0}-{1} has been marked as rejected."),
                             info.TaskId, info.Description)
                Catch ex As Exception
                    If Not TypeOf ex Is LanletecException Then
                        PFDInfo.Update_Status(info.WorkflowItem, "Error")
                    End If
                    msg += String.Format(ResStr("Cannot rejected workflow task {0}-{1}.{2}"),
                                                       info.TaskId, info.Description, ex.Message)
                    TextLogger.Log(ex)
                End Try
                Run_CompleteActions(info)
                Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                RefreshUIPart()
                SendMsg(msg)
            End If
        End Using

    End Sub
#End Region

#Region "Form Action"
    ''' <summary>
    ''' Only forwards to Run_FormAction.
    ''' </summary>
    Private Sub Process_FormAction(pAction As PFAInfo)
        Run_FormAction(pAction)
    End Sub

    ''' <summary>
    ''' Makes sure a stored record exists, saving when the form is new or dirty; otherwise the
    ''' action checks whether it has already processed the record. For a new form that save also
    ''' runs the after-save actions, before this action itself. Commands matching "lock" lock the
    ''' record and close the part. Any follow-up action then runs recursively.
    ''' </summary>
    Private Sub Run_FormAction(pAction As PFAInfo)
        Dim formId As Integer = _formDataId
        If _formDataId = 0 OrElse _userform.FormIsDirty Then
            formId = SaveForm()
        Else
            pAction.CheckIfAlreadyProcessed(formId)
        End If

        ALOG.Log("USER_FORM_" + _pbfCode, formId,
                 String.Format("Run action {0} over form {1}. Form data Id={2}", pAction.Code, _pbfCode, formId),
                 "Action"
                 )

        If pAction.MyCommand.MatchesRegExp("lock", True) Then
            PFAInfo.LockPFD(formId)
            MyBase.Close()
        Else
            ' Non-lock actions run through the rendered form with the stored record id.
            _userform.PreparedAndRunAction(pAction, formId)
            ' Short cut autmatic for closing form after button run
            If pAction.CloseAfterProcessing Then
                MyBase.Close()
            End If
        End If
        ' Running following up action with the previous action
        Dim follow_up As PFAInfo = pAction.GetFollowUpAction
        If follow_up IsNot Nothing Then
            Run_FormAction(follow_up)
        End If

    End Sub

    ''' <summary>
    ''' The try wraps the whole loop, so one failing action skips the rest and the error is shown to
    ''' the user.
    ''' </summary>
    Private Sub Run_AfterSaveActions()
        ' Script to execute after new form Submition.
        Try
            TextLogger.Debug("Run after save actions for the new form: {0}-{1}", _pbfCode, _formDataId)
            Dim actions As List(Of PFAInfo) = FormInfo.AfterSaveActions()
            If (actions.Count > 0) Then
                For Each pfa In actions
                    TextLogger.Debug("Run after save action {0}", pfa)
                    Run_FormAction(pfa)
                Next

            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Actions come from the form's live workflow; with none found, nothing runs. A failure stops
    ''' the loop and is shown.
    ''' </summary>
    Private Sub Run_SubmitActions()
        Try
            Dim info As WHDInfo = Nothing
            If WHDInfoList.ContainsLiveWF(_pbfCode, info) Then
                Dim actions As List(Of PFAInfo) = info.SubmitActions()
                If (actions.Count > 0) Then
                    For Each pfa In actions
                        TextLogger.Debug("Run submit action {0}", pfa)
                        Run_FormAction(pfa)
                    Next

                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Failures here are only logged, so WorkflowRelease goes on to the approval attempt.
    ''' </summary>
    Private Sub Run_ReleaseActions(info As WFTInfo)
        Try
            Dim actions As List(Of PFAInfo) = info.ReleaseActions()
            If (actions.Count > 0) Then
                For Each pfa In actions
                    TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", pfa.Code, info.TaskId, info.WorkflowItem)
                    Run_FormAction(pfa)
                Next

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub Run_RejectActions(info As WFTInfo)
        Try

            Dim actions As List(Of PFAInfo) = info.RejectActions()
            If (actions.Count > 0) Then
                For Each pfa In actions
                    TextLogger.Debug("Run reject action {0} for task#{1}. form#{2}", pfa.Code, info.TaskId, info.WorkflowItem)
                    Run_FormAction(pfa)
                Next

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for a finished task. A record status matching "Done" picks the workflow's complete
    ''' actions, "Cancel" picks its cancel actions, and any other status runs none.
    ''' </summary>
    Private Sub Run_CompleteActions(info As WFTInfo)

        Try
            If info.IsDone Then
                Dim actions As New List(Of PFAInfo)
                Dim formStatus As String = PFDInfo.GetFormStatus(info.WorkflowItem)
                If formStatus.MatchesRegExp("Done", True) Then
                    actions = info.WfInfo.CompleteActions()
                ElseIf formStatus.MatchesRegExp("Cancel", True) Then
                    actions = info.WfInfo.CancelActions()
                End If
                If (actions.Count > 0) Then
                    For Each pfa In actions
                        TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", pfa.Code, info.TaskId, _formDataId)
                        Run_FormAction(pfa)
                    Next

                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Tooltip hyperlinks are forwarded as commands to the rendered form when one exists.
    ''' </summary>
    Protected Sub ToolTip_HyperlinkCommand(ToolTipOwner As Gizmox.WebGUI.Forms.Control, LinkUrl As String)
        If Me._userform IsNot Nothing Then
            _userform.PrepareAndRunCommand(LinkUrl, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Lets other code run a URL command against the current form; does nothing when no form is
    ''' loaded.
    ''' </summary>
    Public Sub PrepareAndRunCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing)
        If Me._userform IsNot Nothing Then
            _userform.PrepareAndRunCommand(UrlCmd, InitialDictionary)
        End If
    End Sub

#End Region

#Region "Alerting"
 ''**********************************
 ''              alerting
 ''*********************************
    Public Shared Sub CreateFormAlert(part As cmdUIPart, pFormData As PFD)
        ' pFormData is read without a check, so a record must be passed even when part is set. The
        ' link carries the record id.
        If part IsNot Nothing Then
            Dim url As String = String.Format("lanletec://form?id={0}&v45=1", pFormData.FormDataId)
            part.Alert(velvatixCmdArgs.LinkToData(url, ResStr("Saved"), ResStr("Form {0}({1}) No {2} has been saved"),
                                             pFormData.Descriptn, pFormData.PbfCode, pFormData.FormDataId))
        End If
    End Sub

    ''' <summary>
    ''' Builds a link to the new task and an alert naming the form description and task id.
    ''' </summary>
    Public Shared Sub CreateWorkFlowAlert(part As UIPart, pTaskid As Integer, info As PFDInfo)
        If part IsNot Nothing Then
            Dim url As String = String.Format("lanletec://WFTQ?id={0}&v45=1", pTaskid)
            part.Alert(velvatixCmdArgs.LinkToData(url, ResStr("Workflow submition"), ResStr("Form '{0}' has been submitted to workflow. Task {1} created"), info.GetFormInfo.Descriptn, pTaskid, info.PbfCode, info.FormDataId))
        End If
    End Sub
 ''**********************************
 ''              alerting
 ''*********************************
#End Region
    ''' <summary>
    ''' Handles a confirmed ConfirmDialog named "Create" or "Copy" by saving and then loading an
    ''' empty or copied form. Other names or results do nothing, and any other dialog goes to the
    ''' base class. Errors are both logged and shown.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                    Select Case dlg.Name
                        Case "Create"
                            SaveForm()
                            LoadEmptyForm()
                        Case "Copy"
                            SaveForm()
                            LoadCopyForm()
                    End Select
                    Return
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If


        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try


    End Sub

End Class
End Namespace
