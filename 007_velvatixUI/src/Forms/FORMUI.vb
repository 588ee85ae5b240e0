' Shows one stored form record, or a blank template, as an editable spreadsheet view and routes
' every toolbar, key and dialog command for it. Data moves from _formDataId through the lazily
' loaded FormData record into _xlsModel when loading. Saving moves it back: the sheet's mapping
' ranges are read into a PFD record, and the saved id becomes the new _formDataId. Workflow mode
' depends on _taskId: GetWFTInfo resolves the task, and GetActions and GetEditableArea cache the
' step's commands and editable cells. Release and Reject only open an ApprovalDlg, and the real
' approval or rejection happens later in DialogClosed, which matches the dialog by its Name.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SimpleInfo
Imports velvatix.BO.WF
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI.Forms
Imports velvatix.Helper.spcExtensions
Imports System.Text
Imports System.Text.RegularExpressions
Imports FlexCel.XlsAdapter

Namespace Forms
''' <summary>
''' FORMUI
''' </summary>
Partial Public Class FORMUI : Inherits cmdUIPart
    ''' <summary>
    ''' Spreadsheet view model built by LoadSavedForm or LoadEmptyForm. Most commands read it, so a
    ''' form must have been loaded before any command is routed.
    ''' </summary>
    Private WithEvents _xlsModel As XlsModelView
    ''' <summary>
    ''' Cache for the form definition, filled on the first FormInfo call from _pbfCode.
    ''' </summary>
    Private _forminfo As PBFInfo

    ''' <summary>
    ''' Looks up the definition only once, so a later change to _pbfCode is not picked up after the
    ''' first call.
    ''' </summary>
    Private Function FormInfo() As PBFInfo
        If _forminfo Is Nothing Then
            _forminfo = PBFInfoList.GetPBFInfo(_pbfCode)
        End If
        Return _forminfo
    End Function

    Friend Function GetFormDataId() As Integer
        Return _formDataId
    End Function

    ''' <summary>
    ''' Loads the record for _formDataId only while _formData is Nothing. Code that switches records
    ''' clears _formData before changing _formDataId so that the next call reloads it.
    ''' </summary>
    Private Function FormData() As PFD
        If _formData Is Nothing Then
            _formData = PFD.GetPFD(_formDataId)
        End If
        Return _formData
    End Function

    ''' <summary>
    ''' Uses the task icon in workflow mode and the user-form icon otherwise.
    ''' </summary>
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            If IsWorkflowMode Then
                Return velvatixRes.ResImg("Task")
            End If
            Return velvatixRes.ResImg("UserForm")
        End Get
    End Property

    ''' <summary>
    ''' Identity is the form definition code, not the record id, so all records of one form share
    ''' the same id value.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return _pbfCode
    End Function

    ''' <summary>
    ''' Joins code and record id. For example, code EXP with record 42 gives "EXP:42", and an
    ''' unsaved form shows "EXP:0".
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Format("{0}:{1}", _pbfCode, _formDataId)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return FormInfo.Descriptn
        End Get
    End Property

#Region "Load Form"

    ''' <summary>
    ''' Decides read-only first. Outside workflow, a submitted record or one whose Locked value is
    ''' "Y" (any case) is read-only. In workflow mode, only a finished task sets it, and otherwise
    ''' _isReadonly keeps whatever value it already had.
    ''' </summary>
    Private Sub FormPlayer_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsWorkflowMode Then
            If FormData.IsSubmitted OrElse FormData.Locked.Equals("Y", StringComparison.OrdinalIgnoreCase) Then
                _isReadonly = True
            Else
                _isReadonly = False
            End If
        ElseIf Not GetWFTInfo() Is Nothing AndAlso GetWFTInfo().IsDone Then
            _isReadonly = True
        End If

        ' Must run before SetToolTips, because SetToolTips reads the controls of the _xlsModel
        ' built here.
        ManualRefreshUIPart()
        SetToolTips()

        ' Reads _isReadonly, so it has to follow the read-only decision above.
        LoadActionBar()

        miniPrint.Text = ""
        miniPrint.Name = "Print"
        miniPrint.Visible = True
        miniPrint.Image = velvatixRes.ResImg("miniPrint")
        ' Each button is inserted at index 0, so the last one inserted comes first. The final
        ' order is Release, Reject, Print.
        _specButtons.insert(0, miniPrint)

        miniReject.Text = SatResourceProxy.ResStr("Reject")
        miniReject.Name = "RejectDocument"
        miniReject.Visible = False
        miniReject.Image = velvatixRes.ResImg("miniReject")
        _specButtons.insert(0, miniReject)

        miniRelease.Text = SatResourceProxy.ResStr("Release")
        miniRelease.Name = "ReleaseDocument"
        miniRelease.Visible = False
        miniRelease.Image = velvatixRes.ResImg("miniRelease")
        _specButtons.insert(0, miniRelease)

        _specButtons.SetToolTips()
        ' Runs last so it can override the Visible = False defaults given to Release and Reject
        ' above.
        LoadNavigationButtonsIfNeeded()
    End Sub

    ''' <summary>
    ''' Decide whether Navigation buttons should be shown or not, 
    ''' </summary>
    ''' <remarks>In working flow or new form, these buttons will not be shown</remarks>
    Private Sub LoadNavigationButtonsIfNeeded()
        ' True only outside workflow and for a saved record. A new form (id 0) or any workflow
        ' task hides the navigation buttons.
        Dim inWorkingMode As Boolean = If(IsWorkflowMode OrElse _formDataId = 0, False, True)
        Dim workflowList As List(Of String)

        _specButtons.btnFirst.Visible = inWorkingMode
        _specButtons.btnPrevious.Visible = inWorkingMode
        _specButtons.btnNext.Visible = inWorkingMode
        _specButtons.btnLast.Visible = inWorkingMode
        _specButtons.btnNavPosition.Visible = inWorkingMode
        _specButtons.btnQuery.Visible = False

        ' True only when a task exists and is finished. With no task this is False.
        Dim taskIsDone As Boolean = If(GetWFTInfo() Is Nothing OrElse Not GetWFTInfo().IsDone, False, True)
        workflowList = New List(Of String)
        If Not taskIsDone Then
            ' For a finished task the list stays empty, which is harmless because taskIsDone
            ' already hides both buttons.
            workflowList = MyCompany.MyWLOs_WorkFlow(False)
        End If

        ' OrElse short-circuits, so WloId is read only in workflow mode with an existing, unfinished task.
        ' The buttons show only when the task's WloId is in the current user's workflow list.
        miniRelease.Visible = If(Not IsWorkflowMode OrElse taskIsDone OrElse GetWFTInfo() Is Nothing OrElse Not workflowList.Contains(GetWFTInfo().WloId), False, True)
        miniReject.Visible = If(Not IsWorkflowMode OrElse taskIsDone OrElse GetWFTInfo() Is Nothing OrElse Not workflowList.Contains(GetWFTInfo().WloId), False, True)

        ' In workflow mode a finished task hides the whole action bar. Otherwise the bar's
        ' visibility is left as LoadActionBar set it.
        If IsWorkflowMode Then
            If taskIsDone Then
                ActionBar1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the action bar's commands for the current mode, then fills in the special Save and
    ''' Reset slots unless the form is read-only.
    ''' </summary>
    Private Sub LoadActionBar()
        Dim info As PBFInfo = FormInfo()
        ActionBar1.SuspendLayout()

        Dim permissionFormId As String = PBFInfoList.GetPBFInfo(_pbfCode).PermissionId

        ActionBar1.BOFullName = permissionFormId

        If IsWorkflowMode Then
            ' Step actions get the prefix act_ so they land in RouteCommand's act_ range. When the
            ' step has no actions, Cmds is left as it was.
            Dim _wfs As String() = GetActions()
            If _wfs.Count > 0 Then
                ActionBar1.Cmds = (From a In _wfs Select String.Format("act_{0}", a)).ToArray
            End If
        Else
            ' Outside workflow, the bar shows the form's "F" actions without Workflow. Submit is
            ' removed once a workflow task already holds this record, so a record cannot be
            ' submitted twice from here.
            ActionBar1.Cmds = info.GetMyActions("F")
            ActionBar1.RemoveCommand("Workflow")
            If WFTInfoList.ContainsDocument(_formDataId) Then
                ActionBar1.RemoveCommand("Submit")
            End If
        End If

        ActionBar1.SpecCmd1 = String.Empty
        ' A read-only form loses Save and Reset, and the bar is hidden when no command remains.
        If _isReadonly Then
            ActionBar1.SpecCmd3 = String.Empty
            ActionBar1.SpecCmd2 = String.Empty
            If Not Me.ActionBar1.HasCommand Then
                Me.ActionBar1.Visible = False
            End If
        Else
            ' The save slot stays empty when the form definition hides the Save button.
            ActionBar1.SpecCmd3 = If(info.HideSaveButton, String.Empty, "SaveForm")
            ActionBar1.SpecCmd2 = "Reset"
        End If
        ' Buttons are built only after all commands and slots are set, inside the layout
        ' suspension.
        ActionBar1.MakeupMyButtons()
        ActionBar1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Builds a fresh view model from the current record. In workflow mode it is limited to the
    ''' step's editable area, and with no task that area is an empty array.
    ''' </summary>
    Private Sub LoadSavedForm()
        _xlsModel = New XlsModelView(FormData, WP, _isReadonly)
        _xlsModel._editableAreas = GetEditableArea()
        _xlsModel.RenderUI()
        ' Marks the freshly loaded data as unchanged; without this, IsDirty would make Close
        ' prompt and Release save needlessly.
        _xlsModel.MarkOld()
        _specButtons.ExtendedDesc.Text = String.Format("{0}:{1}", _pbfCode, _formDataId)
    End Sub

    ''' <summary>
    ''' Clears the cached record and id so that the next FormData call and the next save treat the
    ''' form as new.
    ''' </summary>
    Private Sub LoadEmptyForm()
        _formData = Nothing
        _formDataId = 0
        _specButtons.ExtendedDesc.Text = String.Format("{0}:{1}", _pbfCode, _formDataId)

        ' Only template-based forms get a new view model here. For other forms, _xlsModel keeps
        ' whatever model it had before.
        If FormInfo.IsTemplateBased Then
            Dim _xlsFile As New XlsFile(True)
            ' Fills the form's report template in memory with _dic, then wraps the result in a new
            ' view model with no stored record behind it.
            FlexelReporter.CreateReportInMemory(_xlsFile, FormInfo.ReportTemplate, _dic)
            _xlsModel = New XlsModelView(_xlsFile, FormInfo, WP, _isReadonly)
            _xlsModel.RenderUI()
        End If

    End Sub

    ''' <summary>
    ''' Pairs each noted cell with its control by the cell's string form. Cells that have no control
    ''' in the dictionary are skipped.
    ''' </summary>
    Private Sub SetToolTips()
        Dim controlDic As Dictionary(Of String, Gizmox.WebGUI.Forms.Control) = _xlsModel.GetMyControlDic()
        For Each ci As BO.Forms.CellInfo In _xlsModel.GetCellWithNotes()
            If controlDic.ContainsKey(ci.ToString) Then
                ToolTip1.SetToolTip(controlDic(ci.ToString), ci.Notes)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reloads the form whenever a closing form triggers this callback.
    ''' </summary>
    Protected Overrides Sub RefreshUICallBack(Sender As Object, e As FormClosingEventArgs)
        ManualRefreshUIPart()
    End Sub

    ''' <summary>
    ''' Picks what to load. With id 0, a copied form that still holds _formData is loaded once as if
    ''' saved, and the flag is then cleared so the next refresh gives a blank form. A positive id
    ''' whose record still exists loads that record. Anything else (id 0, negative, or a deleted
    ''' record) loads an empty form.
    ''' </summary>
    Public Sub ManualRefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        If _formDataId = 0 Then
            If _isCopiedForm AndAlso _formData IsNot Nothing Then
                LoadSavedForm()
                _isCopiedForm = False
            Else
                LoadEmptyForm()
            End If
        ElseIf _formDataId > 0 AndAlso PFD.Exists(_formDataId) Then
            LoadSavedForm()
        Else
            LoadEmptyForm()
        End If

        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Button Handles"

    Dim WithEvents miniPrint As Button

#End Region


#Region "Handle Core Acitons"

    ''' <summary>
    ''' Every action bar command goes through the same router as keys and mini buttons.
    ''' </summary>
    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub

    ''' <summary>
    ''' The action box's "PROPERTY" command becomes ControlProperty. Every other action box command
    ''' is passed to the host through SendCmd.
    ''' </summary>
    Private Sub ActionBox_BarCommand(command As String) Handles ActionBar1.ActionBoxCommand
        If command = "PROPERTY" Then
            RouteCommand("ControlProperty")
        Else
            SendCmd(command)
        End If
    End Sub


    ''' <summary>
    ''' The three mini buttons only translate clicks into router commands.
    ''' </summary>
    Private Sub miniPrint_Click(sender As Object, e As EventArgs) Handles miniPrint.Click
        RouteCommand("Print")
    End Sub

    Private Sub miniRelease_Click(sender As Object, e As EventArgs) Handles miniRelease.Click
        RouteCommand("Release")
    End Sub

    Private Sub miniReject_Click(sender As Object, e As EventArgs) Handles miniReject.Click
        RouteCommand("Reject")
    End Sub

#End Region

    ''' <summary>
    ''' Handle special key
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Any failure in a shortcut is reported through SendMsg rather than raised.
        Try
            Select Case e.KeyChar
                Case "v"c
                    RouteCommand("SaveForm")
                Case Chr(34) '"page down
                    RouteCommand("PageDown")
                Case Chr(33) '! page up
                    RouteCommand("PageUp")
                Case Else
                    MyBase.velvatixKeyDownHandler(sender, e)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#Region "Router Command"

    ''' <summary>
    ''' Central dispatcher for all commands. An exception in any branch is reported through SendMsg,
    ''' and the cursor is reset to the arrow afterwards whether or not a branch failed.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Attach"
                    ' The reference is first read from the sheet's mapping ranges if the record
                    ' has none. If it is still empty, Exit Try skips the upload.
                    If String.IsNullOrEmpty(FormData.Reference) Then
                        _xlsModel.ReadMappingRanges2PFD(FormData)
                    End If
                    If String.IsNullOrEmpty(FormData.Reference) Then
                        SendMsg(SatResourceProxy.ResStr("Document reference is empty. Please enter Document Reference before submit a document"))
                        Exit Try
                    End If
                    RunURLCommand("docupload", String.Format("reference={0}&keywords={1}", FormData.Reference, _pbfCode), "", Nothing, Nothing)

                Case "Next"
                    ' An id of 0 means there is no next record. The same id as the current one
                    ' does nothing. Any other id clears the cache and loads that record.
                    Dim _nextId As Integer = FormData.GetMyNextFormId
                    If (_nextId <> 0) AndAlso (_nextId <> _formDataId) Then
                        _formData = Nothing
                        _formDataId = _nextId
                        LoadSavedForm()
                    ElseIf _nextId = 0 Then
                        SendMsg(SatResourceProxy.ResStr("This is the last form"))
                    End If

                Case "Previous"
                    ' Mirrors Next: 0 means there is no earlier record and reports it, and the
                    ' same id does nothing.
                    Dim _previousId As Integer = FormData.GetMyPreviousFormId
                    If (_previousId <> 0) AndAlso (_previousId <> _formDataId) Then
                        _formData = Nothing
                        _formDataId = _previousId
                        LoadSavedForm()
                    ElseIf _previousId = 0 Then
                        SendMsg(SatResourceProxy.ResStr("This is the first form"))
                    End If

                Case "Last"
                    ' Unlike Next, this shows the message after moving. When the form is already
                    ' on the last record, nothing happens.
                    Dim _lastId As Integer = FormData.GetMyLastFormId
                    If (_lastId <> 0) AndAlso (_lastId <> _formDataId) Then
                        _formData = Nothing
                        _formDataId = _lastId
                        LoadSavedForm()
                        SendMsg(SatResourceProxy.ResStr("This is the last form"))
                    End If

                Case "First"
                    ' Same as Last, but jumps to the first record.
                    Dim _firstId As Integer = FormData.GetMyFirstFormId
                    If (_firstId <> 0) AndAlso (_firstId <> _formDataId) Then
                        _formData = Nothing
                        _formDataId = _firstId
                        LoadSavedForm()
                        SendMsg(SatResourceProxy.ResStr("This is the first form"))
                    End If

                Case "Release"
                    ' Unsaved edits are saved first, so the release works on stored data.
                    If _xlsModel.IsDirty Then
                        Dim _sid As Integer = SaveForm()
                        TextLogger.Log("Form {0} has been saved before releasing", _sid)
                    End If
                    ReleaseToNextStep()

                Case "Reject"
                    ' Unsaved edits are saved first, so the rejection works on stored data.
                    If _xlsModel.IsDirty Then
                        Dim _sid As Integer = SaveForm()
                        TextLogger.Log("Form {0} has been saved before rejection", _sid)
                    End If
                    Reject()

                Case "Close", "Exit"
                    ' Asks to save only outside workflow when a model exists and has edits. Either
                    ' answer closes the form, and in workflow mode it closes without asking.
                    If (Not IsWorkflowMode) AndAlso (Not _xlsModel Is Nothing) AndAlso _xlsModel.IsDirty Then
                        If ConfirmDialog.Confirm(SatResourceProxy.ResStr("The form is not saved. Save before closing?")) = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            SaveForm()
                            Me.Close()
                        Else
                            Me.Close()
                        End If
                    Else
                        Me.Close()
                    End If
                Case "Submit"
                    SubmitToWorkflow()
                    'If there are flaggings need to be run after posting. Run them now
                    RunFormFlaggingAfterPosting(Nothing)
                ' Opens a selector named ControlProperty over the sheet's controls. The choice is
                ' acted on in DialogClosed.
                Case "ControlProperty"
                    Dim controlDic As List(Of SimpleInfo) = _xlsModel.GetMyControlInfoList()
                    ValueSelector.SelectValue(controlDic, Me, "Select control", "ControlProperty", Nothing, Nothing, "")
                Case "Design"
                    ' Opens the stored template file for this form's report template.
                    Dim _tpl As String = FlexcelRepository.GetTemplateName(FormInfo.ReportTemplate)
                    Process_Start(_tpl)
                Case "SaveForm"
                    ' The save runs first. When hosted in a PartHostingForm the part closes before
                    ' the confirmation appears; otherwise the message is sent first and the part
                    ' closes after it.
                    Dim sid As Integer = SaveForm()

                    If TypeOf MyHost() Is PartHostingForm Then
                        MyBase.Close()
                        ConfirmDialog.Confirm(SatResourceProxy.ResStr("Form {0}({1}) No {2} has been saved"), FormInfo.Descriptn, _pbfCode, sid)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Form {0}({1}) No {2} has been saved"), FormInfo.Descriptn, _pbfCode, sid)
                        Me.Close()
                    End If

                Case "Escape"
                    ActionBar1.FocusActionBox(False)
                Case "Create"
                    LoadEmptyForm()
                Case "Print", "Report"
                    ' The wait cursor set here is reset at the end of RouteCommand.
                    Me.Cursor = Cursors.WaitCursor

                    Dim xlstemp As XlsFile = _xlsModel.GetXls()
                    SendCmd("DGUI", xlstemp)

                Case "Excel", "ExcelF"
                    ' The file name is built from "code#id", for example "EXP#42". The sheet is
                    ' saved to that file and then opened.
                    Dim _fileName As String = FlexcelRepository.GetReportFileName_Xlt(String.Format("{0}#{1}", _pbfCode, _formDataId))
                    _xlsModel.Save(_fileName)
                    Process_Start(_fileName)

                Case "Reset", "Refresh"
                    ManualRefreshUIPart()

                ' A string range, so any command sorting between "act_" and "act_zzz" lands here.
                ' For example, "act_APPROVE" qualifies because, after the shared prefix, "A" sorts
                ' before "z".
                Case "act_" To "act_zzz"
                    ' Strips the prefix and matches the rest against this form's action codes,
                    ' ignoring case. The first match runs; with no match, the command falls back
                    ' to the base router.
                    Dim actionCode As String = Regex.Replace(cmd, "^act_", String.Empty)

                    Dim actions As PFAInfoList = PFAInfoList.GetPFAInfoListByFormId(_pbfCode)
                    Dim actionlist As IEnumerable(Of PFAInfo) = From itm As PFAInfo In actions
                                                                Where itm.ActionCode.ToUpper = actionCode.ToUpper
                    If actionlist.Count > 0 Then
                        Me.Process_FormAction(actionlist(0))
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)

            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Form Action"

    ''' <summary>
    ''' Entry point for configured actions. For a saved record it first checks whether the action
    ''' was already processed for that record, then runs it.
    ''' </summary>
    Private Sub Process_FormAction(ByVal pAction As PFAInfo, Optional ByVal NoConfirmation As Boolean = False)
        Dim newDB As Boolean = _formDataId = 0
        If Not newDB Then
            pAction.CheckIfAlreadyProcessed(_formDataId)
        End If

        Run_FormAction(pAction, NoConfirmation)
    End Sub

    Private Sub Run_FormAction(ByVal pAction As PFAInfo, Optional ByVal NoConfirmation As Boolean = False)
        ' Makes sure the record is stored. A new or edited form is saved, and SID takes the saved
        ' id. Saving a new record also runs the after-save actions, which go through this same
        ' method, so they finish before this action continues.
        Dim SID As Integer = _formDataId
        If _formDataId = 0 OrElse _xlsModel.IsDirty Then
            SID = SaveForm()
        Else
            pAction.CheckIfAlreadyProcessed(_formDataId)
        End If

        ' Lock actions only lock the stored record and may close the form. No URL command is run
        ' for them.
        If pAction.MyCommand.MatchesRegExp("lock", True) Then
            PFAInfo.LockPFD(_formDataId)
            If pAction.CloseAfterProcessing Then
                RouteCommand("Exit")
            End If
        Else
            Dim XLSTemp As XlsFile = _xlsModel.GetXls()

            'Get single name ranges into dictionary
            Dim dicNR As Dictionary(Of String, String) = XLSTemp.GetSingleNameRange2Dic

            'Generate Url Parameter String String
            Dim _args As String = pAction.MyArgs.DecorateWithDictionary(dicNR)

            'Make single name ranges into Dictionary. Must be done before create IEnumerable for query string. 
            Dim _dic As Dictionary(Of String, String) = _args.SplitToParaDic(True)

            'Create query interface
            Dim readerRange As New ExcelReader(XLSTemp)
            ' The table read from the multi-cell ranges selected by _dic is passed to every URL
            ' command in the branches below.
            Dim dt As Object = readerRange.ReadToDataTable(_dic)

            ' Setting actions send all single-cell names, updated from _dic, plus action metadata.
            ' For example, "a=1" becomes
            ' "a=1&pfaction=…&pbformcode=…&pfdataid=SID&pfconfirmation=…".
            If pAction.MyCommand.MatchesRegExp("setting", True) Then

                dicNR.Merge(_dic) 'Change the value of single range if it is changed in multi-range
                _args = dicNR.ToParametersString()
                If Not String.IsNullOrEmpty(_args) Then
                    _args += "&"
                End If

                _args += String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, SID, pAction.Confirmation)

                RunURLCommand(pAction.MyCommand, _args, String.Empty, dt, Nothing)

            ElseIf (pAction.MyCommand.MatchesRegExp(ImportUI, True)) Then
                If Not String.IsNullOrEmpty(_args) Then
                    _args += "&"
                End If

                _args += String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, SID, If(NoConfirmation, String.Empty, pAction.Confirmation))

                If pAction.CloseAfterProcessing Then
                    ' window=1 is added together with the close-after-posting flag.
                    _args += "&pfcloseafterposting=y&window=1"
                End If
                RunURLCommand(pAction.MyCommand, _args, String.Empty, dt, Nothing)

                If pAction.CloseAfterProcessing Then
                    RouteCommand("Exit")
                End If
            ElseIf pAction.NeedConfirmation Then
                ' The command runs, and the record is marked, only if the user answers OK. The
                ' marking uses _formDataId, which the save above made equal to SID.
                If ConfirmDialog.Confirm(pAction.Confirmation) = Gizmox.WebGUI.Forms.DialogResult.OK Then

                    RunURLCommand(pAction.MyCommand, _args, String.Empty, dt, Nothing)
                    pAction.MarkingPFD(_formDataId)

                    If pAction.CloseAfterProcessing Then
                        RouteCommand("Exit")
                    End If
                End If
            Else
                If pAction.CloseAfterProcessing Then
                    ' Only actions that close afterwards get window=1 added.
                    _args += "&window=1"
                End If
                RunURLCommand(pAction.MyCommand, _args, String.Empty, dt, Nothing)

                pAction.MarkingPFD(SID)

                If pAction.CloseAfterProcessing Then
                    RouteCommand("Exit")
                End If
            End If
        End If

        ' Follow-up actions chain recursively with the same NoConfirmation value. They run even
        ' after an Exit was routed above.
        Dim followUp As PFAInfo = pAction.GetFollowUpAction
        If Not followUp Is Nothing Then
            Run_FormAction(followUp, NoConfirmation)
        End If
    End Sub

#End Region

#Region "Save Form"

    Private Function SaveForm(Optional ByVal BurnDownFormular As Boolean = False) As Integer
        ' Worked out before saving, because the save clears IsNew and gives _formDataId a value.
        ' Only a new record triggers the after-save actions.
        Dim runningAfterSaveActions As Boolean = (_xlsModel.IsNew OrElse _formDataId = 0)

        ' A form with no edits that is not new skips validation and storage, and simply returns
        ' the current id.
        If _xlsModel.IsDirty OrElse _xlsModel.IsNew Then
            ' All invalid cells are collected into one message, with one line per cell giving its
            ' address and error, before BusinessRuleStop is called.
            Dim invalidControters As List(Of Control) = _xlsModel.GetInvalidControls()
            If invalidControters.Count > 0 Then
                Dim errMsg As StringBuilder = New StringBuilder
                For Each ctl As Control In invalidControters
                    errMsg.AppendFormat(SatResourceProxy.ResStr("Cell {0} has invalid data, {1}"), ctl.Tag.CellAddress, ctl.Tag.GetCellErrorMessage)
                    errMsg.AppendLine()
                Next
                ExceptionThower.BusinessRuleStop(errMsg.ToString)
            End If
            _xlsModel.CheckBusinessRules()

            Me.Cursor = Cursors.WaitCursor
            If BurnDownFormular Then
                _xlsModel.BurnDownFormulas()
            End If

            Dim formdataInfo As PFD = Nothing
            ' Reuses the existing record when it is still stored; otherwise it starts a new one,
            ' so a deleted record is saved again under a new id.
            If _formDataId <> 0 AndAlso PFD.Exists(_formDataId) Then
                formdataInfo = FormData
            Else
                formdataInfo = PFD.NewPFD(0)
            End If
            formdataInfo.PbfCode = _pbfCode

            _xlsModel.ReadMappingRanges2PFD(formdataInfo)
            ' The object returned by Save becomes the cached record, and its id becomes the
            ' current one.
            _formData = formdataInfo.Save
            _formDataId = _formData.FormDataId

            ' Clears the dirty state so Close and Release don't save again, and shows the new
            ' code:id.
            _xlsModel.MarkOld()
            _specButtons.ExtendedDesc.Text = ExtendedDescriptn

        End If

        If runningAfterSaveActions Then
            Run_AfterSaveActions()
        End If
        Me.Cursor = Cursors.Arrow

        Return _formDataId

    End Function

#End Region

#Region "Core Submit/Dialog "

    Dim WithEvents miniRelease As Button
    Dim WithEvents miniReject As Button

    Private _wfs As String() = Nothing
    ''' <summary>
    ''' Zero means no workflow task is attached. GetWFTInfo then always returns Nothing.
    ''' </summary>
    Private _taskId As Integer
    Private _wftInfo As WFTInfo

    ''' <summary>
    ''' Loads the task only when an id is set and the task exists. While it stays Nothing, the
    ''' lookup is retried on every call.
    ''' </summary>
    Private Function GetWFTInfo() As WFTInfo
        If _wftInfo Is Nothing AndAlso _taskId <> 0 Then
            If WFT.Exists(_taskId) Then
                _wftInfo = WFTInfoList.GetWFTInfo(_taskId)
            End If
        End If
        Return _wftInfo
    End Function

    ''' <summary>
    ''' Loads the step's actions and editable area together, so the first call of either GetActions
    ''' or GetEditableArea fills both caches. Without a task it returns an empty array and caches
    ''' nothing.
    ''' </summary>
    Private Function GetActions() As String()
        If _workflowActions Is Nothing Then

            Dim wfd As WDTInfo

            If GetWFTInfo() Is Nothing Then
                Dim _Actions As New List(Of String)
                Return _Actions.ToArray
            Else
                wfd = GetWFTInfo.WfStepInfo
            End If

            _workflowActions = wfd.GetMyActions.ToArray
            _editableArea = wfd.EditableArea

        End If
        Return _workflowActions
    End Function

    ''' <summary>
    ''' Same lookup as GetActions, returning the editable area instead. With no task, LoadSavedForm
    ''' receives an empty array.
    ''' </summary>
    Private Function GetEditableArea() As String()
        If _editableArea Is Nothing Then
            Dim wfd As WDTInfo
            If GetWFTInfo() Is Nothing Then
                Dim _Actions As New List(Of String)
                Return _Actions.ToArray
            Else
                wfd = GetWFTInfo.WfStepInfo
            End If

            _workflowActions = wfd.GetMyActions.ToArray
            _editableArea = wfd.EditableArea
        End If
        Return _editableArea
    End Function
    Private Sub SubmitToWorkflow()
        ' Saves first if the form is new or edited, so the submission refers to a stored record.
        If _formDataId = 0 OrElse _xlsModel.IsDirty Then
            _formDataId = SaveForm()
        End If
        Dim formDataInfo As PFDInfo = PFDInfoList.GetPFDInfo(_formDataId)
        Dim taskId As Integer

        'Run confirmation. Carry out re-routing,  signing and notification
        Run_SubmitActions()
        taskId = formDataInfo.SubmitToWorkFlow

        ' Shows the same close-and-notify ordering as SaveForm, reporting the new task id.
        If TypeOf MyHost() Is PartHostingForm Then
            MyBase.Close()
            ConfirmDialog.Confirm(SatResourceProxy.ResStr("Form '{0}' has been submitted to workflow. Task {1} created"), _formDataId, taskId)
        Else
            SendMsg(SatResourceProxy.ResStr("Form '{0}' has been submitted to workflow. Task {1} created"), _formDataId, taskId)
            MyBase.Close()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when no stored task is attached. A finished task only gets a message. Otherwise
    ''' it opens a dialog named "Approval", and that name is what DialogClosed uses to pick the
    ''' release path.
    ''' </summary>
    Private Sub ReleaseToNextStep()
        'approval dialog
        If _taskId = 0 OrElse Not WFT.Exists(_taskId) Then
            Exit Sub
        End If

        Dim info As WFTInfo = GetWFTInfo()
        If info.IsDone Then
            SendMsg(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), info.TaskId, info.Description)
            Exit Sub
        End If

        Dim _msg As String = String.Empty
        Dim Approval As New ApprovalDlg(Me)
        Approval._attachedData = info
        Approval.Name = "Approval"
        Approval.NotesTextBox.Text = SatResourceProxy.ResStr("Release workflow task:")
        AddHandler Approval.FormClosing, AddressOf DialogClosed
        Approval.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same guard as release, but the task is read fresh from the list rather than from the
    ''' _wftInfo cache. The dialog is named "Reject".
    ''' </summary>
    Private Sub Reject()
        'approval dialog
        If _taskId = 0 OrElse Not WFT.Exists(_taskId) Then
            Exit Sub
        End If

        Dim info As WFTInfo = WFTInfoList.GetWFTInfo(_taskId)
        If info.IsDone Then
            SendMsg(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), info.TaskId, info.Description)
            Exit Sub
        End If

        Dim _msg As String = String.Empty
        Dim rejectDlg As New ApprovalDlg(Me)
        rejectDlg._attachedData = info
        rejectDlg.Name = "Reject"
        rejectDlg.NotesTextBox.Text = SatResourceProxy.ResStr("Reject workflow task:")
        AddHandler rejectDlg.FormClosing, AddressOf DialogClosed
        rejectDlg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Dispatches on the type of the dialog that closed, then on its name. Dialogs cancelled by the
    ''' user fall through without action.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' A confirmation dialog named "Close" closes this part; any other confirmation
                ' goes to the base handler.
                If dlg.Name = "Close" Then
                    Me.Close()
                    Exit Sub
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf Sender Is ValueSelector Then
                Dim valueDlg As ValueSelector = CType(Sender, ValueSelector)
                If valueDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim _val As String = valueDlg.ReturnID
                    ' The selection is the key of a control in the sheet, and its properties are
                    ' shown. An empty or unknown key does nothing.
                    If valueDlg.Name = "ControlProperty" Then
                        If String.IsNullOrEmpty(_val) Then
                            Exit Sub
                        End If
                        Dim controlDic As Dictionary(Of String, Gizmox.WebGUI.Forms.Control) = _xlsModel.GetMyControlDic()
                        If controlDic.ContainsKey(_val) Then
                            Dim ctl As Gizmox.WebGUI.Forms.Control = controlDic(_val)
                            PropertiesDialog.ShowPropertiesOf(ctl)
                        End If
                    Else
                        ' Other selectors fill a target cell control, which is re-validated
                        ' through the model so the picked value is checked like typed input.
                        Dim ctl As Gizmox.WebGUI.Forms.Control = valueDlg._targetControl
                        If Not ctl Is Nothing AndAlso Not ctl.Tag Is Nothing Then
                            _xlsModel.Control_Validated(ctl, Nothing)
                        End If
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is DateSelector Then
                Dim valueDlg As DateSelector = CType(Sender, DateSelector)
                ' Picked dates are re-validated the same way as selector values.
                If valueDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim ctl = valueDlg._targetControl
                    If Not ctl Is Nothing AndAlso Not ctl.Tag Is Nothing Then
                        _xlsModel.Control_Validated(ctl, Nothing)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim approve As ApprovalDlg = CType(Sender, ApprovalDlg)

                If approve.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim info As WFTInfo
                    Dim _msg As String
                    If approve.Name = "Approval" Then
                        info = CType(approve.GetAttachedData(), WFTInfo)
                        _msg = String.Empty

                        ' A task already released or rejected is left alone.
                        If info.TaskStatus.MatchesRegExp("RELEASE|REJECT", True) Then
                            Exit Sub
                        End If

                        Me.Cursor = Cursors.WaitCursor
                        ' Release actions run before the readiness check. Their errors are only
                        ' logged, so approval still proceeds.
                        Run_ReleaseActions(info)
                        Try
                            Dim Message As String = String.Empty
                            ' When the task is not ready, Message holds the reason and is shown to
                            ' the user instead of approving.
                            If info.IsReadyForApproval(Message) Then
                                info.Approve(approve.NotesTextBox.Text)
                                _msg += String.Format(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been approved."), info.TaskId, info.Description)

                                'Run Confirm Actions
                                Run_CompleteActions(info)
                                SendMsg(String.Format(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been approved."), info.TaskId, info.Description))
                            Else
                                ConfirmDialog.Confirm(Message)
                            End If

                        Catch ex As Exception
                            ' A failed release always marks the form status "Error". A
                            ' non-LanletecException is also shown in an error dialog, and every
                            ' failure goes to SendMsg.
                            PFDInfo.Update_Status(info.WorkflowItem, "Error")
                            If Not TypeOf ex Is LanletecException Then
                                ConfirmDialog.ShowError(ex)
                            End If
                            _msg += String.Format(SatResourceProxy.ResStr("Cannot release workflow task {0}-{1}. "), info.TaskId, info.Description)
                            _msg += ex.Message
                            TextLogger.Log(ex)
                            TextLogger.Flush()
                            SendMsg(ex)
                        End Try

                        Me.Cursor = Cursors.Arrow

                        ' The part closes after the release attempt, whether it succeeded or
                        ' failed.
                        Me.Close()
                    ElseIf approve.Name = "Reject" Then
                        Me.Cursor = Cursors.WaitCursor

                        info = CType(approve.GetAttachedData(), WFTInfo)
                        _msg = String.Empty

                        'Run reject actions
                        Run_RejectActions(info)
                        Try
                            'Reject workflow
                            info.Reject(approve.NotesTextBox.Text)
                            _msg += String.Format(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as rejected."), info.TaskId, info.Description)

                            'Run Confirm Actions
                            Run_CompleteActions(info)

                        Catch ex As Exception
                            ' Unlike release, reject marks "Error" only for exceptions other than
                            ' LanletecException.
                            If Not TypeOf ex Is LanletecException Then
                                PFDInfo.Update_Status(info.WorkflowItem, "Error")
                            End If
                            _msg += String.Format(SatResourceProxy.ResStr("Cannot rejected workflow task {0}-{1}.{2}"), info.TaskId, info.Description, ex.Message)
                            TextLogger.Log(ex)
                            TextLogger.Flush()
                        End Try
                        Me.Cursor = Cursors.Arrow
                        ' The collected success or failure text is sent only after the part has
                        ' closed.
                        Me.Close()

                        SendMsg(_msg)
                    End If
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each after-save action runs directly through Run_FormAction, without the already-processed
    ''' check done by Process_FormAction. Any error is shown to the user.
    ''' </summary>
    Private Sub Run_AfterSaveActions()
        Try
            TextLogger.Debug("Run after save actions for the new form: {0}-{1}", _pbfCode, _formDataId)

            Dim afterSaveActionList As List(Of PFAInfo) = FormInfo.AfterSaveActions()
            If afterSaveActionList.Count > 0 Then
                For Each pAction As PFAInfo In afterSaveActionList
                    TextLogger.Debug("Run after save action {0}", pAction)
                    Me.Run_FormAction(pAction)
                Next
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Private Sub Run_SubmitActions()
        Try
            Dim whd As WHDInfo = Nothing
            ' Submit actions exist only when the form code has a live workflow, and ContainsLiveWF
            ' fills whd for that case.
            If WHDInfoList.ContainsLiveWF(_pbfCode, whd) Then
                Dim submitActionList As List(Of PFAInfo) = whd.SubmitActions()
                If submitActionList.Count > 0 Then
                    For Each pAction As PFAInfo In submitActionList
                        TextLogger.Debug("Run submit action {0}", pAction)
                        Me.Process_FormAction(pAction, True)
                    Next
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors are only logged here, so a failing release action never blocks the approval that
    ''' follows.
    ''' </summary>
    Private Sub Run_ReleaseActions(ByVal info As WFTInfo)
        Try
            Dim ActionList As List(Of PFAInfo) = info.ReleaseActions()

            If ActionList.Count > 0 Then
                For Each pAction As PFAInfo In ActionList
                    TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", pAction.Code, info.TaskId, _formDataId)
                    Me.Process_FormAction(pAction, True)
                Next
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Errors are only logged here, so the rejection still goes ahead.
    ''' </summary>
    Private Sub Run_RejectActions(ByVal info As WFTInfo)
        Try
            Dim ActionList As List(Of PFAInfo) = info.RejectActions()

            If ActionList.Count > 0 Then
                For Each pAction As PFAInfo In ActionList
                    TextLogger.Debug("Run reject action {0} for task#{1}. form#{2}", pAction.Code, info.TaskId, _formDataId)
                    Me.Process_FormAction(pAction, True)
                Next
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs only for finished tasks. A form status matching "Done" picks the complete actions and
    ''' one matching "Cancel" picks the cancel actions. Any other status runs nothing.
    ''' </summary>
    Private Sub Run_CompleteActions(ByVal info As WFTInfo)
        Try
            If info.IsDone Then
                Dim cAction As New List(Of PFAInfo)
                Dim FormStatus As String = PFDInfo.GetFormStatus(info.WorkflowItem)
                If FormStatus.MatchesRegExp("Done", True) Then
                    cAction = info.WfInfo.CompleteActions()
                ElseIf FormStatus.MatchesRegExp("Cancel", True) Then
                    cAction = info.WfInfo.CancelActions()
                End If
                If cAction.Count > 0 Then
                    For Each pAction As PFAInfo In cAction
                        TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", pAction.Code, info.TaskId, _formDataId)
                        Me.Process_FormAction(pAction, True)
                    Next
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

#End Region

End Class
End Namespace
