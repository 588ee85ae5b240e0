' Lists the saved forms of one form type (_pbfCode) in a grid and handles the commands run against
' those forms. On load, a saved grid layout is restored, or default columns are built when that
' fails. The action bar then gets the type's list actions, and the optional Ref, DocValue and Flag
' columns are captioned from the type's info. RefreshUIPart loads rows through _qd and rebinds the
' grid, and most commands call it again afterwards so the list shows the new state. Commands go
' through RouteCommand. Custom "act_" actions go through Run_FormAction, which can chain follow-up
' actions. DialogClosed finishes the delete and create flows that RouteCommand starts.
Imports velvatix.Helper
Imports velvatix.BO
Imports System.Text.RegularExpressions

Namespace Forms
Partial Public Class FormList
    ''' <summary>
    ''' Default column set. Ref, DocValue, Flag and Version start hidden. DecorateColumnName later
    ''' shows the Ref, DocValue and Flag columns by name, so those names must match the ones it
    ''' looks up. DocValue columns use the "#,###.##" format and are summed.
    ''' </summary>
    Private Shared ReadOnly GridExCol_Forms() As ListViewExtension.GridExCol = { _
       New ListViewExtension.GridExCol("FormDataId", False) With {._CaptionKey = "LineNo"}, _
       New ListViewExtension.GridExCol("Reference", False), _
       New ListViewExtension.GridExCol("Ref1", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Ref2", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Ref3", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Ref4", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Ref5", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Descriptn", False), _
       New ListViewExtension.GridExCol("Version", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("DocValue1", "", "#,###.##", AggregateFunction.Sum, False) With {._hide = True}, _
       New ListViewExtension.GridExCol("DocValue2", "", "#,###.##", AggregateFunction.Sum, False) With {._hide = True}, _
       New ListViewExtension.GridExCol("DocValue3", "", "#,###.##", AggregateFunction.Sum, False) With {._hide = True}, _
       New ListViewExtension.GridExCol("DocValue4", "", "#,###.##", AggregateFunction.Sum, False) With {._hide = True}, _
       New ListViewExtension.GridExCol("DocValue5", "", "#,###.##", AggregateFunction.Sum, False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Flag1", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Flag2", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Flag3", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Flag4", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("Flag5", False) With {._hide = True}, _
       New ListViewExtension.GridExCol("UpdatedBy", False), _
       New ListViewExtension.GridExCol("Updated", False), _
       New ListViewExtension.GridExCol("UpdatedTime", False), _
       New ListViewExtension.GridExCol("WorkStation", False), _
       New ListViewExtension.GridExCol("Status", False), _
       New ListViewExtension.GridExCol("PbfCode", False), _
       New ListViewExtension.GridExCol("PbfName", False) _
    }

    ''' <summary>
    ''' Reads the form-type info for _pbfCode on the first call and caches it in _formInfo. Later
    ''' calls return the cached object without reading _pbfCode again.
    ''' </summary>
    Private Function FormInfo() As PBFInfo
        If _formInfo Is Nothing Then
            _formInfo = PBFInfoList.GetPBFInfo(_pbfCode)
        End If
        Return _formInfo
    End Function
    ''' <summary>
    ''' The id joins a fixed prefix with the type code, so lists of different types get different
    ''' ids; for example, code "INV" gives "FormListINV".
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "FormList" & _pbfCode
    End Function
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Image = velvatixRes.ResImg("UserForm")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' The fallback title is the localized "Form List", passed to Nz along with the type's
            ' description.
            Return strUtilities.Nz(FormInfo.Descriptn, SatResourceProxy.ResStr("Form List"))
        End Get
    End Property
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' "FormList" is the fallback layout name passed to Nz along with _layoutCode.
            Return strUtilities.Nz(_layoutCode, "FormList")
        End Get
    End Property

    ''' <summary>
    ''' The type code takes priority. The query description is used only when no code is set, and an
    ''' empty string is returned when neither exists.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If Not String.IsNullOrEmpty(_pbfCode) Then
                Return String.Format(SatResourceProxy.ResStr("Form type: {0}"), _pbfCode)
            End If
            If Not _qd Is Nothing Then
                Return _qd.Description
            End If
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' The layout steps are wrapped so a broken or missing layout cannot stop the form from
    ''' opening.
    ''' </summary>
    Private Sub Formlist_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Any failure while loading or applying the saved layout falls back to the default
            ' setup from GridExCol_Forms. A failure in that fallback is only logged, and loading
            ' continues.
            GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_Forms)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_Forms)
                Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_Forms)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        ' These steps run whatever the layout outcome. DecorateColumnName runs last, so captions
        ' from the form-type info replace the ones DecorateColumnCaption set.
        LoadActionBar()
        GridEX1.SetFirstCurrentCell()
        GridEX1.DecorateColumnCaption()
        DecorateColumnName()
    End Sub
    ''' <summary>
    ''' Each optional column is shown only when the form type supplies a name for it, and that name
    ''' becomes its header. This method only ever sets Visible to True, so a column already made
    ''' visible by a saved layout stays visible.
    ''' </summary>
    Private Sub DecorateColumnName()
        If GridEX1 Is Nothing Then Exit Sub
        'DocValues
        If Not String.IsNullOrEmpty(FormInfo.DocValue1Name) Then
            GridEX1.Columns("DocValue1").HeaderText = FormInfo.DocValue1Name
            GridEX1.Columns("DocValue1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag1Name) Then
            GridEX1.Columns("Flag1").HeaderText = FormInfo.Flag1Name
            GridEX1.Columns("Flag1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue2Name) Then
            GridEX1.Columns("DocValue2").HeaderText = FormInfo.DocValue2Name
            GridEX1.Columns("DocValue2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag2Name) Then
            GridEX1.Columns("Flag2").HeaderText = FormInfo.Flag2Name
            GridEX1.Columns("Flag2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue3Name) Then
            GridEX1.Columns("DocValue3").HeaderText = FormInfo.DocValue3Name
            GridEX1.Columns("DocValue3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag3Name) Then
            GridEX1.Columns("Flag3").HeaderText = FormInfo.Flag3Name
            GridEX1.Columns("Flag3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue4Name) Then
            GridEX1.Columns("DocValue4").HeaderText = FormInfo.DocValue4Name
            GridEX1.Columns("DocValue4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag4Name) Then
            GridEX1.Columns("Flag4").HeaderText = FormInfo.Flag4Name
            GridEX1.Columns("Flag4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.DocValue5Name) Then
            GridEX1.Columns("DocValue5").HeaderText = FormInfo.DocValue5Name
            GridEX1.Columns("DocValue5").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Flag5Name) Then
            GridEX1.Columns("Flag5").HeaderText = FormInfo.Flag5Name
            GridEX1.Columns("Flag5").Visible = True
        End If
        'refs
        If Not String.IsNullOrEmpty(FormInfo.Ref1) Then
            GridEX1.Columns("Ref1").HeaderText = FormInfo.Ref1
            GridEX1.Columns("Ref1").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref2) Then
            GridEX1.Columns("Ref2").HeaderText = FormInfo.Ref2
            GridEX1.Columns("Ref2").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref3) Then
            GridEX1.Columns("Ref3").HeaderText = FormInfo.Ref3
            GridEX1.Columns("Ref3").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref4) Then
            GridEX1.Columns("Ref4").HeaderText = FormInfo.Ref4
            GridEX1.Columns("Ref4").Visible = True
        End If
        If Not String.IsNullOrEmpty(FormInfo.Ref5) Then
            GridEX1.Columns("Ref5").HeaderText = FormInfo.Ref5
            GridEX1.Columns("Ref5").Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The type's list actions ("L") are appended after the action bar's existing commands, so the
    ''' built-in buttons keep their positions. BOFullName is set to the permission id before the
    ''' buttons are made.
    ''' </summary>
    Private Sub LoadActionBar()
        ActionBar1.SuspendLayout()
        Dim bo As String = FormInfo.PermissionId
        ActionBar1.BOFullName = bo
        Dim CmdList As New List(Of String)
        CmdList.AddRange(ActionBar1.Cmds)
        CmdList.AddRange(FormInfo.GetMyActions("L"))
        ActionBar1.Cmds = CmdList.ToArray
        ActionBar1.MakeupMyButtons()
        ActionBar1.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Runs when a popup opened by "Select" closes. Errors from the refresh are logged, not shown.
    ''' </summary>
    Protected Overrides Sub RefreshUICallBack(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            Me.RefreshUIPart()
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Three outcomes: the literal token runs the Query command, an empty code gives an empty list,
    ''' and a known code loads rows. After any of them the grid is rebound and its columns
    ''' redecorated.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' For this token no rows are loaded here, so _List keeps whatever it held before BindBO.
        If _pbfCode = "_#FormCode#_" Then
            Me.RouteCommand("Query")
        ElseIf String.IsNullOrEmpty(_pbfCode) Then
            _List = PFDInfoList.EmptyPFDInfoList
        Else
            Dim key As String = _pbfCode
            Dim fm As PBFInfo = Nothing
            ' When the type code is not found, the list is emptied and the NOACCESS message is
            ' shown.
            If Not PBFInfoList.ContainsCode(key, fm) Then
                _List = PFDInfoList.EmptyPFDInfoList
                SendMsg(SatResourceProxy.ResStr("NOACCESS"), _pbfCode)
            Else
                ' On the first refresh an unfiltered inquiry is built for the type, and
                ' SwapNonCriticalFilter runs right after it.
                If _qd Is Nothing Then
                    'brute force inquiry. no filter
                    _qd = velvatix.BO.SQLBuilder.QDFactory.BuildPFD_Inquiry(_pbfCode)
                    Me.SwapNonCriticalFilter()
                End If
                ' Only when _dic holds more than one entry are the noncritical filters replaced by
                ' its entries. With zero or one entry, _qd's current filters are used as they are.
                If Not _dic Is Nothing AndAlso _dic.Count > 1 Then
                    _qd.RemoveNoncriticalFilters()
                    _qd.AddFilterDictionary(_dic)
                    _List = velvatix.BO.PFDInfoList.GetPFDInfoListByQd(_qd)
                Else
                    _List = velvatix.BO.PFDInfoList.GetPFDInfoListByQd(_qd)
                End If
                ' Every loaded row is unlocked before binding.
                _List.UnlockAll()
            End If
        End If
        miniQueryEditor.Visible = True
        ' Captions and the current cell are reapplied after each bind, not only at load.
        BindBO()
        Me.DecorateColumnName()
        GridEX1.SetFirstCurrentCell()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Needs an existing query. The whole result of _qd.Extract goes out as one table, with
    ''' "UDFormList" as the output name.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        If _qd Is Nothing Then
            SendMsg("Query is empty. nothing to report")
            Exit Sub
        End If
        Dim xlsName As String = "UDFormList"
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim tables As New List(Of DataTable)
        tables.Add(_qd.Extract())
        Me.FlexcelOuput_WithData(tables, xlsName, cmd)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Attach"
                    ' The current form's reference and the type code are passed as a query string,
                    ' for example "reference=R1&keywords=INV".
                    Me.RunURLCommand("docupload", String.Format("reference={0}&keywords={1}", GetCurrentForm.Reference, _pbfCode))
                Case "Workflow"
                    Dim p As velvatix.BO.PFDInfo = GetCurrentForm()
                    ' The workflow view opens only for forms already in workflow, in view mode
                    ' ("viewmode"="Y") with the form id as the item.
                    If WF.WFTInfoList.ContainsDocument(p.FormDataId) Then
                        Dim dic As New Generic.Dictionary(Of String, String)
                        dic.Add("viewmode", "Y")
                        dic.Add("WORKFLOW_ITEM", p.FormDataId)
                        SendCmd(New velvatixCmdArgs("WFTQ") With {._RelatedData = dic, ._window = 1})
                    Else
                        SendMsg(SatResourceProxy.ResStr("Form '{0}' hasn't been submitted to workflow yet."), p.FormDataId)
                    End If
                Case "Submit"
                    Dim p As velvatix.BO.PFDInfo = GetCurrentForm()
                    ' Order: submit and get the task sequence, run the type's live-workflow submit
                    ' actions, refresh so the new status shows, then report the sequence.
                    Dim seq As Integer = p.SubmitToWorkFlow()
                    Me.RunSubmitActions()
                    Me.RefreshUIPart()
                    SendMsg(SatResourceProxy.ResStr("Form '{0}' has been submitted to workflow. Task {1} created"), p.FormDataId, seq)
                ' For a known type, either a parameter dialog opens (DialogClosed then opens the
                ' form with the entered values) or the user form opens directly. Exit Select skips
                ' the error messages below.
                Case "Create"
                    If Not String.IsNullOrEmpty(_pbfCode) Then
                        Dim key As String = _pbfCode
                        Dim fm As PBFInfo = Nothing
                        If PBFInfoList.ContainsCode(key, fm) Then
                            Dim _relatedData As New Generic.Dictionary(Of String, String)
                            If FormInfo.NeedToAskUser Then
                                Dim frmDocUploadDEF As DocParameterDlg = New DocParameterDlg(FormInfo, _relatedData)
                                AddHandler frmDocUploadDEF.FormClosing, AddressOf Me.DialogClosed
                                frmDocUploadDEF.ShowDialog()
                            Else
                                SendCmd(New velvatixCmdArgs("USERFORM", _pbfCode))
                            End If
                            Exit Select
                        End If
                    End If
                    ' Reached only when the code is empty or not found.
                    If String.IsNullOrEmpty(_pbfCode) Then
                        SendMsg(SatResourceProxy.ResStr("The form type is empty"))
                    Else
                        SendMsg(SatResourceProxy.ResStr("The form type {0} is not defined yet"), _pbfCode)
                    End If
                Case "Copy"
                    ' The full record is reloaded by id and cloned, and the clone opens in the
                    ' user form. Nothing is saved at this point.
                    Dim p As velvatix.BO.PFD = PFD.GetPFD(Me.GetCurrentForm.FormDataId)
                    Dim pnew As velvatix.BO.PFD = p.ClonePFD(Nothing)
                    SendCmd("USERFORM", pnew)
                Case "Delete"
                    Dim p As velvatix.BO.PFDInfo = GetCurrentForm()
                    ' CheckBeforeDelete runs before asking the user. cmd ("Delete") is passed to
                    ' Confirm1, and the delete itself happens in DialogClosed, which matches a
                    ' dialog named "Delete".
                    p.CheckBeforeDelete()
                    ConfirmDialog.Confirm1(cmd, p, Me, SatResourceProxy.ResStr("Delete form {0} with id =  '{1}' ? Process"), p.Descriptn, p.FormDataId)
                ' Both commands open a single-file Excel picker. The upload is handled by
                ' UploadDataFileConfirmed on FileOk.
                Case "TransferIn", "Import"
                    Using dlg As New Gizmox.WebGUI.Forms.OpenFileDialog
                        dlg.Multiselect = False
                        dlg.Filter = "Excel File|*.xls;*.xlsx"
                        dlg.CheckFileExists = True
                        dlg.SupportMultiDottedExtensions = True
                        dlg.ValidateNames = True
                        dlg.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler dlg.FileOk, AddressOf UploadDataFileConfirmed
                        dlg.ShowDialog()
                    End Using
                Case "TransferIn"
                    Dim filenames() As String = FileName.AskUploadFileNames("Select file name(s) for uploading")
                    Dim msg As String = String.Empty
                    For Each f As String In filenames
                        Try
                            Dim p As velvatix.BO.PFD = velvatix.BO.PFD.TransferIn(f, _pbfCode)
                            msg &= String.Format(SatResourceProxy.ResStr("File {0} imported to form # {1}.{2}"), f, p, Environment.NewLine)
                        Catch ex As Exception
                            msg &= String.Format(SatResourceProxy.ResStr("Error importing file {0}.{1}"), f, Environment.NewLine)
                            msg &= String.Format(ex.Message)
                        End Try
                    Next
                    If filenames.Count > 0 Then
                        Me.RefreshUIPart()
                        SendMsg(msg)
                    End If
                Case "Select"
                    ' The selected form opens in a popup, and the list refreshes through
                    ' RefreshUICallBack when the popup closes.
                    PopUp("USERFORM", GetCurrentForm, AddressOf Me.RefreshUICallBack)
                Case "ZView"
                    SendCmd("DTVIEWER", LA.LedgerPosting.GetTemporaryTable)
                Case "Excel", "Word", "Report"
                    FlexcelOuput(cmd)
                Case "Print"
                    ' The form's workbook is built and shown. When there is no workbook, nothing
                    ' happens.
                    Dim p As velvatix.BO.PFD = velvatix.BO.PFD.GetPFD(Me.GetCurrentForm.FormDataId)
                    Dim book As FlexCel.XlsAdapter.XlsFile = p.GetXls
                    If book Is Nothing Then Exit Select
                    SendCmd("DGUI", book)
                Case "ExcelF"
                    ' The report file name is keyed as "code#id"; for example, type "INV" and id
                    ' 42 give "INV#42". Any existing file is overwritten before the file is
                    ' opened.
                    Dim xlsFile As String = FlexcelRepository.GetReportFileName(String.Format("{0}#{1}", _pbfCode, Me.GetCurrentForm.FormDataId))
                    Dim p As velvatix.BO.PFD = velvatix.BO.PFD.GetPFD(Me.GetCurrentForm.FormDataId)
                    Dim book As FlexCel.XlsAdapter.XlsFile = p.GetXls
                    If book Is Nothing Then Exit Select
                    book.AllowOverwritingFiles = True
                    book.Save(xlsFile)
                    Process_Start(xlsFile)
                Case "UnLock"
                    ' Unlocks the current form and refreshes so the list shows its unlocked state.
                    velvatix.BO.PFAInfo.UnLockPFD(Me.GetCurrentForm.FormDataId)
                    SendMsg("Record has been unlocked")
                    Me.RefreshUIPart()
                Case "zPost"
                    Me.RefreshUIPart()
                Case "Amend", "AmendDetails"
                    SendCmd("USERFORM", Me.GetCurrentForm)
                Case "ClearDown"
                    ' Deletes the saved query under the same "user_type" key that SaveUserQuery
                    ' writes (for example "U1_INV"), then closes the list so it reopens without
                    ' that query.
                    Dim k As String = String.Format("{0}_{1}", Context.velvatixContext.CurrentUserCode, _pbfCode)
                    Dim rpo As New BO.RFMSCRepository
                    rpo.DeleteItem(k)
                    SendMsg("User query has been deleted.Re-Open Form {0}", _pbfCode)
                    Me.Close()
                ' Matches commands that sort between these bounds, such as "act_post". The prefix
                ' is removed and the rest is compared case-insensitively with the type's action
                ' codes. The first match runs; with no match the base class handles the command.
                Case "act_" To "act_zzz"
                    Dim cmdAction = Regex.Replace(cmd, "^act_", String.Empty)
                    Dim lst = BO.PFAInfoList.GetPFAInfoListByFormId(_pbfCode)
                    Dim matched = From itm In lst Where itm.ActionCode.ToUpper = cmdAction.ToUpper
                    If matched.Count > 0 Then
                        Me.Run_FormAction(matched(0))
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' An error from any command resets the cursor and is shown as a message. The cursor is
            ' also reset after normal completion below.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Runs one form action against the current form, then any follow-up action it names,
    ''' recursively.
    ''' </summary>
    Private Sub Run_FormAction(pAction As velvatix.BO.PFAInfo)
        Dim l As Integer = GetCurrentForm.FormDataId
        ' This check runs first, before any lock or command.
        pAction.CheckIfAlreadyProcessed(l)
        ' Commands matching "lock" only lock the form and refresh. No workbook is read.
        If pAction.MyCommand.MatchesRegExp("lock", True) Then
            PFAInfo.LockPFD(l)
            Me.RefreshUIPart()
        Else
            ' Other commands fill the action's argument template from a dictionary built from the
            ' form's workbook. The result is split into parameters that drive ExcelReader, and the
            ' table it reads is passed to the command.
            Dim argument As String = pAction.MyArgs
            Dim p As velvatix.BO.PFD = velvatix.BO.PFD.GetPFD(l)
            Dim book As FlexCel.XlsAdapter.XlsFile = p.GetXls
            Dim singlePam As Generic.Dictionary(Of String, String) = XlsExtensions.GetSingleNameRange2Dic(book)
            argument = argument.DecorateWithDictionary(singlePam)
            Dim dr As Object, dic As Generic.Dictionary(Of String, String) = Nothing
            Dim xr As New BO.ExcelReader(book)
            dic = argument.SplitToParaDic(True)
            dr = xr.ReadToDataTable(dic)
            ' Import-like commands get the action context appended after an "&" separator, for
            ' example "x=1&pfaction=A1&pbformcode=INV&pfdataid=42&pfconfirmation=…".
            If pAction.MyCommand.MatchesRegExp("Import|TransferIn|POI|PRHI|SOI|RQHI|JI|MI|ADHI|UserForm|PBSFORM", True) Then
                If Not String.IsNullOrEmpty(argument) Then argument &= "&"
                argument &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, l, pAction.Confirmation)
                Me.RunURLCommand(pAction.MyCommand, argument, String.Empty, dr)
                ' The list refreshes only when a "show" parameter matches N or 0.
                If dic IsNot Nothing AndAlso dic.ContainsKey("show") AndAlso dic.Item("show").MatchesRegExp("N|0", True) Then
                    Me.RefreshUIPart()
                End If
            ElseIf pAction.MyCommand.MatchesRegExp("setting", True) Then
                ' For "setting" commands, the parsed parameters are merged into the workbook
                ' dictionary, and the argument is rebuilt from the merged result before the action
                ' context is appended.
                singlePam.Merge(dic)
                argument = singlePam.ToParametersString
                If Not String.IsNullOrEmpty(argument) Then argument &= "&"
                argument &= String.Format("pfaction={0}&pbformcode={1}&pfdataid={2}&pfconfirmation={3}", pAction.ActionCode, pAction.PbfCode, l, pAction.Confirmation)
                Me.RunURLCommand(pAction.MyCommand, argument, String.Empty, dr)
            Else
                Me.RunURLCommand(pAction.MyCommand, argument, String.Empty, dr)
                ' Other commands mark the form only when it has a nonzero id, then refresh.
                If l <> 0 Then
                    pAction.MarkingPFD(l)
                End If
                Me.RefreshUIPart()
            End If
        End If

        ' The chain ends when GetFollowUpAction returns Nothing.
        Dim nxt As PFAInfo = pAction.GetFollowUpAction
        If Not nxt Is Nothing Then
            Me.Run_FormAction(nxt)
        End If
    End Sub
    ''' <summary>
    ''' Returns the data object behind the current grid row. Without one, BusinessRuleStop is called
    ''' with a message asking the user to select a form.
    ''' </summary>
    Private Function GetCurrentForm() As velvatix.BO.PFDInfo
        If Not GridEX1.CurrentRow Is Nothing AndAlso Not velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then
            Return velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow)
        End If
        ExceptionThower.BusinessRuleStop("Please select a form to work with")
        Return Nothing
    End Function
    ''' <summary>
    ''' Uses the checked rows when any exist, otherwise only the current row. An empty selection
    ''' therefore goes through GetCurrentForm's stop.
    ''' </summary>
    Private Function GetSelectedPFDInfos() As List(Of BO.PFDInfo)
        Dim lst As New List(Of BO.PFDInfo)
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In GridEX1.GetCheckedRows
            If Not r Is Nothing AndAlso Not velvatix.UI.DGVExtension.DataRow(r) Is Nothing Then
                lst.Add(velvatix.UI.DGVExtension.DataRow(r))
            End If
        Next
        If lst.Count = 0 Then lst.Add(GetCurrentForm)
        Return lst
    End Function
    ''' <summary>
    ''' Stores _qd as compressed XML under the "user_type" key, the key ClearDown deletes. Nothing
    ''' is saved without a query or a type code.
    ''' </summary>
    Protected Overrides Sub SaveUserQuery()
        If Not _qd Is Nothing AndAlso Not String.IsNullOrEmpty(_pbfCode) Then
            Dim k As String = String.Format("{0}_{1}", Context.velvatixContext.CurrentUserCode, _pbfCode)
            Dim rpo As New BO.RFMSCRepository
            rpo.SaveToRepository(k, Compressor.Compress(_qd.ToXElement.ToString))
        End If
    End Sub
    ''' <summary>
    ''' Base formatting runs first. Locked rows get a WhiteSmoke background, and the status sets the
    ''' text color; other statuses keep the base color. Exceptions here are ignored.
    ''' </summary>
    Protected Overrides Sub CellFormatting(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                Dim p As BO.PFDInfo = velvatix.UI.DGVExtension.DataRow(GridEX1.Rows(e.RowIndex))
                If p.Locked Then e.CellStyle.BackColor = Drawing.Color.WhiteSmoke
                Select Case p.Status
                    Case "Working"
                        e.CellStyle.ForeColor = Drawing.Color.Blue
                    Case "Cancel"
                        e.CellStyle.ForeColor = Drawing.Color.OrangeRed
                    Case "Done"
                        e.CellStyle.ForeColor = Drawing.Color.Green
                    Case "Error"
                        e.CellStyle.ForeColor = Drawing.Color.Red
                    Case "Submitted"
                        e.CellStyle.ForeColor = Drawing.Color.Maroon
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the base selection message with no action.
    ''' </summary>
    Protected Overrides Sub ShowSelectionMsg()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Completes dialogs opened from this list. A "Delete" confirmation with OK deletes the form
    ''' and refreshes. Other confirmations go to the base class. The parameter dialog with OK opens
    ''' the user form with the entered values. Errors are shown and logged.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = Sender
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If dlg.Name = "Delete" Then
                        Dim p As BO.PFDInfo = dlg.GetAttachedData
                        BO.PFD.DeletePFD(p.FormDataId)
                        Me.RefreshUIPart()
                        SendMsg(SatResourceProxy.ResStr("User Form {0}:{1} has been deleted"), _pbfCode, p.FormDataId)
                        Exit Sub
                    End If
                End If
                MyBase.DialogClosed(Sender, e)
            ElseIf TypeOf Sender Is DocParameterDlg Then
                Dim dlg As DocParameterDlg = Sender
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    SendCmd(New velvatixCmdArgs("USERFORM", _pbfCode) With {._RelatedData = dlg.dic})
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex.Message)
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Imports _IFileName as a new form of this type, appends a line to msg, and attaches the file
    ''' to the new form's reference.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Dim p As PFD = PFD.TransferIn(_IFileName, _pbfCode)
        msg &= String.Format(SatResourceProxy.ResStr("File {0} imported to form # {1}.{2}"), _IFileName, p.FormDataId, Environment.NewLine)
        Dim lst As New List(Of String)
        lst.Add(p.Reference)
        AttacheImportFileAfterSaving(lst, p.Get_TransType)
    End Sub
    ''' <summary>
    ''' Runs the live workflow's submit actions for this type, in order. The first action that
    ''' throws stops the rest, and the error is shown as a message.
    ''' </summary>
    Private Sub RunSubmitActions()
        Dim rec As WF.WHDInfo = Nothing
        Try
            If WF.WHDInfoList.ContainsLiveWF(_pbfCode, rec) Then
                Dim actions As List(Of PFAInfo) = rec.SubmitActions
                If actions.Count > 0 Then
                    For Each act As PFAInfo In actions
                        TextLogger.Debug("Rub submit action {0}", act)
                        Me.Run_FormAction(act)
                    Next
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
