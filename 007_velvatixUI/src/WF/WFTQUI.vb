' Lists workflow tasks in a grid and lets the user tag, untag or flag them as important, release
' or reject them, or open the form behind a task. The show mode fixed in the constructor picks the
' part's title, its id and the query built on the first RefreshUIPart. Commands come through
' RouteCommand, from the action bar or from the three mini buttons added on load. Tag choices and
' the release or reject dialogs report back through DialogClosed, which changes the tasks, runs
' the form actions attached to them and reloads the list. Release and reject actions run before
' the task changes state, and completion or cancel actions run after a release.
Imports velvatix.Helper
Imports velvatix.BO.SqlBuilder
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms
Namespace WF
Partial Public Class WFTQUI
    Inherits UISheetDGV

    ''' <summary>The tasks shown: PEN pending, DON released or rejected, ALL every task.</summary>
    Private _showMode As String = "PEN"
    ''' <summary>
    ''' Column layout shared by every instance and built once in the shared constructor. Columns
    ''' with _hide set start hidden. Load uses the list both to decorate a saved layout and to
    ''' arrange the columns when no layout loads.
    ''' </summary>
    Private Shared GridExCol_WFT() As GridExCol

    ''' <summary>
    ''' The tasks of the user's working locations, in the mode the id names (PEN, DON or ALL;
    ''' pending where it names none); the arguments' data (WORKFLOW_ITEM, viewmode) narrow them.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Rights are keyed to the full name of the task business type, not to this screen's class.
        SecurityKey = GetType(BO.WF.WFT).ToString
        ' The part starts with an empty list, and rows arrive only through RefreshUIPart.
        _List = BO.WF.WFTInfoList.EmptyWFTInfoList()
        ' The id is upper-cased before the anchored match, so "don" selects DON. Any other id, or
        ' no arguments, keeps the PEN default.
        If args IsNot Nothing AndAlso args.ID.ToUpper.MatchesRegExp("^(PEN|DON|ALL)$") Then _showMode = args.ID.ToUpper
    End Sub

    ''' <summary>
    ''' Runs once for the type, so all instances share the same GridExCol objects.
    ''' </summary>
    Shared Sub New()
        GridExCol_WFT = {New GridExCol("From", False), _
                         New GridExCol("Descriptn", False), _
                         New GridExCol("TaskFDate", False), _
                         New GridExCol("ProcessedTime", False), _
                         New GridExCol("DueDate", False) With {._hide = True}, _
                         New GridExCol("WfCode", False), _
                         New GridExCol("WorkflowItem", False) With {._hide = True}, _
                         New GridExCol("TaskId", False) With {._hide = True}, _
                         New GridExCol("AssignedTo", False) With {._hide = True}, _
                         New GridExCol("WfStep", False) With {._hide = True}, _
                         New GridExCol("TaskStatus", False), _
                         New GridExCol("Processed", False), _
                         New GridExCol("ProcessedDate", False), _
                         New GridExCol("Notes", False)}
    End Sub
    Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Task")
        End Get
    End Property

    ''' <summary>
    ''' The suffix is a localized word for the mode. Any value other than DON, PEN or ALL falls back
    ''' to the Pending text.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            If _showMode = "DON" Then
                Return MyBase.PartTitle & "-" & SatResourceProxy.ResStr("Done")
            ElseIf _showMode = "PEN" Then
                Return MyBase.PartTitle & "-" & SatResourceProxy.ResStr("Pending")
            ElseIf _showMode = "ALL" Then
                Return MyBase.PartTitle & "-" & SatResourceProxy.ResStr("All")
            Else
                Return MyBase.PartTitle & "-" & SatResourceProxy.ResStr("Pending")
            End If

        End Get
    End Property
    ''' <summary>
    ''' The mode is part of the id, so a pending part ("WFTQUIPEN") and a done part ("WFTQUIDON")
    ''' are kept apart. Load also uses this id as the localization key for the grid.
    ''' </summary>
    Overrides Function GetIdValue() As Object
        Return "WFTQUI" & _showMode
    End Function

    Private Sub WFIQUI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' A saved layout is tried first. If loading or decorating it throws, the grid is built
        ' from GridExCol_WFT and localized under this part's id, and a failure there is only
        ' logged, so the part still opens.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_WFT)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_WFT)
                Localize(GridEX1, Me.GetIdValue.ToString)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_WFT)
            Catch ex0 As Exception
                TextLogger.Log(ex0)
            End Try
        End Try
        DGVExtension.SetFirstCurrentCell(GridEX1)
        ' The query button is hidden here; the query is built from the show mode in RefreshUIPart.
        _specButtons.btnQuery.Visible = False
        miniUnTags.Text = String.Empty
        miniUnTags.Name = "UnTag"
        miniUnTags.Visible = True
        miniUnTags.Image = velvatixRes.ResImg("miniUnTags")
        _specButtons.insert(0, miniUnTags)

        miniTags.Name = "AttachTag"
        miniTags.Text = String.Empty
        miniTags.Visible = True
        miniTags.Image = velvatixRes.ResImg("miniTags")
        _specButtons.insert(0, miniTags)

        miniImportant.Name = "MarkAsImportant"
        miniImportant.Text = String.Empty
        miniImportant.Visible = True
        miniImportant.Image = velvatixRes.ResImg("miniImportant")
        ' Each button goes in at index 0, ahead of those inserted before it. The bar therefore
        ' ends up as Important, Tags, UnTags, then the existing buttons.
        _specButtons.insert(0, miniImportant)



        _specButtons.SetToolTips()
        UIFieldAuthorizator.Apply(GridEX1)
    End Sub
    ''' <summary>
    ''' Callback for the form window opened by Examine or Select. It reloads the list when that
    ''' window closes.
    ''' </summary>
    Protected Overrides Sub RefreshUICallBack(Sender As Object, e As FormClosingEventArgs)
        Me.RefreshUIPart()
    End Sub
    Overrides Sub RefreshUIPart()

        Me.Cursor = Cursors.WaitCursor
        ' The query is built only on the first call and kept in _qd. Later calls skip this block
        ' and rerun the stored query.
        If _qd Is Nothing Then
            _qd = QDFactory.BuildWF_Base(_showMode)
            Dim ViewMode As Boolean = False
            If Not _dic Is Nothing Then
                ' Both spellings of the location key are dropped before the dictionary becomes
                ' filters, so no location filter from the arguments reaches the query.
                If _dic.ContainsKey("WLO_ID") Then _dic.Remove("WLO_ID")
                If _dic.ContainsKey("wlo_id") Then _dic.Remove("wlo_id")
                ' Only the presence of the key matters, not its value. Noncritical filters are
                ' removed before the dictionary filters are added, and the viewmode entry itself
                ' stays in _dic and is passed on with the rest.
                If _dic.ContainsKey("viewmode") Then ViewMode = True : _qd.RemoveNoncriticalFilters()
                _qd.AddFilterDictionary(_dic)
            End If
            ' Outside view mode the fixed task filters are added. In view mode they are left out,
            ' the Release and Reject commands are removed and the buttons are rebuilt.
            If Not ViewMode Then
                QDFactory.AddFixedFilters_WorkFlowTask(_qd)
            Else
                ActionBar1.RemoveCommand("Release")
                ActionBar1.RemoveCommand("Reject")
                ActionBar1.MakeupMyButtons()
            End If
        End If
        ' The list is fetched again on every call, so changes made by tags, importance or approval
        ' show after a refresh.
        _List = BO.WF.WFTInfoList.GetWFTInfoListByQD(_qd)
        BindBO()
        DGVExtension.SetFirstCurrentCell(GridEX1)
        UIReset()
        DGVExtension.ShowSelectColumn(GridEX1)
        Me.Cursor = Cursors.Arrow
    End Sub
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        ' Any exception from a command, including the one raised when no row is selected, ends up
        ' as a message through SendMsg.
        Try
            Select Case cmd
                Case "Important"
                    Me.MarkImportancy()
                Case "Tags"
                    DiscretSelector.SelectValues("WF_TAGS", Me, SatResourceProxy.ResStr("Select your tags"), "Tags")
                Case "UnTags"
                    DiscretSelector.SelectValues("WF_TAGS", Me, SatResourceProxy.ResStr("Select tags to remove"), "UnTags")
                ' Approve and Release share one path. The dialog is always named "Approve", which
                ' DialogClosed handles the same as "Release". Readiness is checked here before the
                ' dialog opens and again when it closes.
                Case "Approve", "Release"
                    Dim INFO As BO.WF.WFTInfo = Me.GetCurrentWFT
                    Dim msg As String = String.Empty
                    ' A task that is already done gets only a message, and no dialog opens.
                    If INFO.IsDone Then
                        SendMsg(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), INFO.TaskId, INFO.Description)
                    ElseIf Not INFO.IsReadyForApproval(msg) Then
                        ConfirmDialog.ShowError(msg)
                    Else
                        Dim dlg As New ApprovalDlg(Me)
                        dlg._attachedData = INFO
                        dlg.Name = "Approve"
                        dlg.NotesTextBox.Text = "Release workflow task:"
                        dlg.ShowDialog()
                    End If
                ' Unlike release, reject opens its dialog with no readiness check.
                Case "Reject"
                    Dim INFO As BO.WF.WFTInfo = Me.GetCurrentWFT
                    If INFO.IsDone Then
                        SendMsg(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), INFO.TaskId, INFO.Description)
                    Else
                        Dim dlg As New ApprovalDlg(Me)
                        dlg._attachedData = INFO
                        dlg.Name = "Reject"
                        dlg.NotesTextBox.Text = "Reject workflow task:"
                        dlg.ShowDialog()
                    End If
                Case "Examine", "Select"
                    Dim info As BO.WF.WFTInfo = Me.GetCurrentWFT
                    ' When the task's workflow has no form code, the command does nothing.
                    If String.IsNullOrEmpty(info.WfInfo.PbfCode) Then
                    Else
                        Dim Pars As New Generic.Dictionary(Of String, String)
                        ' CStr of the Boolean gives "True" or "False", telling the form window
                        ' whether the form layout is v45. The task goes in as _bo, and
                        ' RefreshUICallBack reloads the list when the window closes.
                        Pars.Add("v45", CStr(PBFInfoList.GetPBFInfo(info.PbfCode).FormLayoutVersion = BO.Forms.FormVersion.v45))
                        SendCmd(New velvatixCmdArgs("PBSFORM") With {._bo = info, ._window = CStr(2), ._RelatedData = Pars}, AddressOf RefreshUICallBack)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the WFTInfo bound to the current row. When there is no current row or no bound item,
    ''' BusinessRuleStop is called with a prompt to select an item.
    ''' </summary>
    Private Function GetCurrentWFT() As BO.WF.WFTInfo

        If Not Me.GridEX1.CurrentRow Is Nothing AndAlso Not DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then
            Return DGVExtension.DataRow(Me.GridEX1.CurrentRow)
        Else
            ExceptionThower.BusinessRuleStop("Please select a Work Item to work with")
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Checked rows win, and the current row is used only when none are checked. Example: three
    ''' checked rows give those three tasks; no checked rows give just the current row.
    ''' </summary>
    Private Function GetSelectedWFTInfos() As List(Of BO.WF.WFTInfo)
        Dim _selectedWFT As New List(Of BO.WF.WFTInfo)
        For Each row As DataGridViewRow In DGVExtension.GetCheckedRows(Me.GridEX1)
            If Not row Is Nothing AndAlso Not DGVExtension.DataRow(row) Is Nothing Then
                _selectedWFT.Add(DGVExtension.DataRow(row))
            End If
        Next
        If _selectedWFT.Count = 0 Then
            _selectedWFT.Add(Me.GetCurrentWFT)
        End If
        Return _selectedWFT
    End Function
    Protected Overrides Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            ' Header cells (row index -1) are skipped. The colours take priority in order: done is
            ' green, then any status starting with REJECT (such as "REJECTED") is red, then
            ' important is orange-red.
            If e.RowIndex >= 0 Then
                Dim info As BO.WF.WFTInfo = DGVExtension.DataRow(Me.GridEX1.Rows(e.RowIndex))
                If info.IsDone Then
                    e.CellStyle.ForeColor = Drawing.Color.Green
                ElseIf info.TaskStatus.MatchesRegExp("^REJECT") Then
                    e.CellStyle.ForeColor = Drawing.Color.Red
                ElseIf info.Important = "Y" Then
                    e.CellStyle.ForeColor = Drawing.Color.OrangeRed
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "mini Tags magic"
    ''' <summary>
    ''' Created with the form and wired through Handles, then set up and inserted into the bar in
    ''' the Load handler.
    ''' </summary>
    Private WithEvents miniTags As New Gizmox.WebGUI.Forms.Button
    Private WithEvents miniUnTags As New Gizmox.WebGUI.Forms.Button
    Private WithEvents miniImportant As New Gizmox.WebGUI.Forms.Button

    Private Sub miniTags_Click(sender As Object, e As EventArgs) Handles miniTags.Click
        RouteCommand("Tags")
    End Sub

    Private Sub miniImportant_Click(sender As Object, e As EventArgs) Handles miniImportant.Click
        RouteCommand("Important")
    End Sub

    Private Sub miniUnTags_Click(sender As Object, e As EventArgs) Handles miniUnTags.Click
        RouteCommand("UnTags")
    End Sub

    ''' <summary>
    ''' Toggles importance over the selection. If every selected task is important, all become
    ''' unimportant; otherwise only the unimportant ones are marked. Example: with 2 of 3 important,
    ''' only the third is marked, and all 3 end up important.
    ''' </summary>
    Private Sub MarkImportancy()
        Dim selectedWFT As List(Of BO.WF.WFTInfo) = Me.GetSelectedWFTInfos
        Dim selectedImportant As List(Of BO.WF.WFTInfo) = (From item As BO.WF.WFTInfo In selectedWFT Where item.Important = "Y").ToList
        ' Nothing assigned to a Boolean is False, so the list reloads only after at least one
        ' change.
        Dim HasChange As Boolean = Nothing
        If selectedImportant.Count = selectedWFT.Count Then
            For Each wft As BO.WF.WFTInfo In selectedImportant
                wft.MarkAsUnImportant()
                HasChange = True
            Next
        Else
            For Each wf As BO.WF.WFTInfo In selectedWFT
                If wf.Important <> "Y" Then
                    wf.MarkAsImportant()
                    HasChange = True
                End If
            Next
        End If
        If HasChange Then RefreshUIPart()
    End Sub

#End Region

    ''' <summary>
    ''' CheckIfAlreadyProcessed runs before anything else. A command matching "lock" only locks the
    ''' form data. Otherwise the sheet is read into a table and a dictionary, and the dictionary
    ''' values fill the placeholders in the action's arguments.
    ''' </summary>
    Private Sub Run_Action(pAction As PFAInfo, _formDataId As Integer, _Xls As FlexCel.XlsAdapter.XlsFile)
        pAction.CheckIfAlreadyProcessed(_formDataId)
        If pAction.MyCommand.MatchesRegExp("lock") Then
            PFAInfo.LockPFD(_formDataId)
            Return
        End If
        Dim Params As Dictionary(Of String, String) = pAction.MyParams
        Dim _Reader As New ExcelReader(_Xls)
        Dim _rd As Object = _Reader.ReadToDataTable(Params)
        Dim args As String = pAction.MyArgs
        Dim Dic As Generic.Dictionary(Of String, Object) = _Reader.ReadToDictionary(True)
        args = args.DecorateWithDictionary(Dic)
        ' The pattern is not anchored, so any command containing one of these names matches. Those
        ' commands get the action, form code and data id appended (for example "a=1" becomes
        ' "a=1&pfaction=...") and are not marked here. All other commands are marked as soon as
        ' they have run.
        If pAction.MyCommand.MatchesRegExp("Import|TransferIn|POI|PRHI|SOI|RQHI|JI|MI|ADHI|UserForm|PBSFORM") Then
            If Not String.IsNullOrEmpty(args) Then args &= "&"
            args &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, _formDataId, String.Empty)
            Me.RunURLCommand(pAction.MyCommand, args, String.Empty, _rd)
        Else
            Me.RunURLCommand(pAction.MyCommand, args, String.Empty, _rd)
            pAction.MarkingPFD(_formDataId)
        End If
    End Sub

    ''' <summary>
    ''' One workbook from the task is shared by all its release actions. The first failure is logged
    ''' and skips the remaining actions, but it never reaches the caller, so the approval still goes
    ''' ahead.
    ''' </summary>
    Private Sub Run_ReleaseActions(info As BO.WF.WFTInfo)
        Try
            Dim ReleaseActions As List(Of BO.PFAInfo) = info.ReleaseActions
            If ReleaseActions.Count > 0 Then
                Dim fdid As Integer = info.WorkflowItem
                Dim _FCXls As FlexCel.XlsAdapter.XlsFile = info.GetXlsFile()
                For Each ra As BO.PFAInfo In ReleaseActions
                    TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", ra.Code, info.TaskId, fdid)
                    Run_Action(ra, fdid, _FCXls)
                Next
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the release actions, using the task's reject actions. It runs before Reject,
    ''' and its failures are only logged.
    ''' </summary>
    Private Sub Run_RejectActions(info As BO.WF.WFTInfo)
        Try
            Dim RejectActions As List(Of BO.PFAInfo) = info.RejectActions
            If RejectActions.Count > 0 Then
                Dim fdid As Integer = info.WorkflowItem
                Dim _FCXls As FlexCel.XlsAdapter.XlsFile = info.GetXlsFile()
                For Each ra As BO.PFAInfo In RejectActions
                    TextLogger.Debug("Run reject action {0} for task#{1}. form#{2}", ra.Code, info.TaskId, fdid)
                    Run_Action(ra, fdid, _FCXls)
                Next
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Acts only on tasks that are done. A form status matching "Done" runs the workflow's complete
    ''' actions, and one matching "Cancel" runs its cancel actions. Any other status leaves the list
    ''' empty, so nothing runs.
    ''' </summary>
    Private Sub Run_CompleteActions(info As BO.WF.WFTInfo)
        Try
            If info.IsDone Then
                Dim CompleteActions As New List(Of BO.PFAInfo)
                Dim FormStatus As String = PFDInfo.GetFormStatus(info.WorkflowItem)
                If FormStatus.MatchesRegExp("Done") Then
                    CompleteActions = info.WfInfo.CompleteActions
                ElseIf FormStatus.MatchesRegExp("Cancel") Then
                    CompleteActions = info.WfInfo.CancelActions
                End If
                If CompleteActions.Count > 0 Then
                    Dim fdid As Integer = info.WorkflowItem
                    Dim _FCXls As FlexCel.XlsAdapter.XlsFile = info.GetXlsFile()
                    For Each ra As BO.PFAInfo In CompleteActions
                        TextLogger.Debug("Run release action {0} for task#{1}. form#{2}", ra.Code, info.TaskId, fdid)
                        Run_Action(ra, fdid, _FCXls)
                    Next
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Return
            If TypeOf (Sender) Is DiscretSelector Then
                Dim ds As DiscretSelector = Sender
                If ds.Name = "UnTags" Then
                    Dim HasChange As Boolean = Nothing
                    ' For each chosen tag, the selection is read again and only tasks that carry
                    ' the tag are updated. The list reloads once, at the end.
                    For Each i As IInfo In ds._returnList
                        Dim tagCode As String = i.Code
                        For Each wft As BO.WF.WFTInfo In Me.GetSelectedWFTInfos
                            If wft.TagList.Contains(tagCode) Then
                                wft.UpdateUnTags(tagCode)
                                HasChange = True
                            End If
                        Next
                    Next
                    If HasChange Then Me.RefreshUIPart()
                ElseIf ds.Name = "Tags" Then
                    Dim HasChange As Boolean = Nothing
                    For Each i As IInfo In ds._returnList
                        Dim tagCode As String = i.Code
                        ' Only tasks that lack the tag get it, so a tag already present is not
                        ' added twice.
                        For Each wft As BO.WF.WFTInfo In Me.GetSelectedWFTInfos
                            If Not wft.TagList.Contains(tagCode) Then
                                wft.UpdateTags(tagCode)
                                HasChange = True
                            End If
                        Next
                    Next
                    If HasChange Then Me.RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf (Sender) Is ApprovalDlg Then
                Dim dlg As ApprovalDlg = Sender
                Dim info As BO.WF.WFTInfo = dlg.GetAttachedData
                Dim msg As String = String.Empty
                ' A dialog closed with anything other than OK changes nothing and does not reload
                ' the list.
                If dlg.DialogResult() = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    If dlg.Name = "Release" OrElse dlg.Name = "Approve" Then
                        ' Release actions run before the readiness check. A failing check replaces
                        ' msg with its reason, and the task is not approved.
                        Run_ReleaseActions(info)
                        Try
                            Dim errormsg As String = String.Empty
                            If info.IsReadyForApproval(errormsg) Then
                                info.Approve(dlg.NotesTextBox.Text)
                                msg &= String.Format(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as finished."), info.TaskId, info.Description)
                            Else
                                msg = errormsg
                            End If
                        Catch ex As Exception
                            ' Only exceptions that are not LanletecException set the form status to
                            ' "Error". Business-rule exceptions leave the status as it was, and
                            ' both kinds add to the message.
                            If Not TypeOf (ex) Is LanletecException Then PFDInfo.Update_Status(info.WorkflowItem, "Error")
                            msg &= String.Format(SatResourceProxy.ResStr("Cannot release workflow task {0}-{1}. "), info.TaskId, info.Description)
                            msg &= ex.Message
                            TextLogger.Log(ex)
                        End Try
                        ' Runs after every release attempt, whether or not the approval succeeded.
                        ' It acts only if the task now reports done.
                        Run_CompleteActions(info)
                    ElseIf dlg.Name = "Reject" Then
                        Run_RejectActions(info)
                        Try
                            ' A failed reject follows the same status rule as a failed release;
                            ' the reject actions have already run by then.
                            info.Reject(dlg.NotesTextBox.Text)
                            msg &= String.Format(SatResourceProxy.ResStr("Workflow Task No {0}-{1} has been marked as rejected."), info.TaskId, info.Description)
                        Catch ex As Exception
                            If Not TypeOf (ex) Is LanletecException Then PFDInfo.Update_Status(info.WorkflowItem, "Error")
                            msg &= String.Format(SatResourceProxy.ResStr("Cannot rejected workflow task {0}-{1}.{2}"), info.TaskId, info.Description, ex.Message)
                            TextLogger.Log(ex)
                        End Try
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Me.Cursor = Cursors.Arrow
                    ' The list is reloaded before the message is shown, and msg may be empty when
                    ' no branch added text.
                    Me.RefreshUIPart()
                    SendMsg(msg)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Any other failure in handling the dialog result is shown and logged instead of being
            ' thrown.
            SendMsg(ex.Message)
            TextLogger.Log(ex)
        End Try

    End Sub
End Class

End Namespace
