' Shows the lines of one journal, identified by the shared field _jrnalNo, in the grid GridEX1 and
' drives the actions on it. On load the grid takes a saved layout or the column set GridExCol_JQ,
' and the action bar is trimmed to the commands this part supports. RouteCommand acts on each
' command. Many commands only open a dialog, and the real work happens in DialogClosed, which
' chooses its branch by the dialog's type and Name. For example, a reversal runs RouteCommand,
' then ReversalPeriod, then DialogClosed, then ConfirmDialog, then DialogClosed again, and only
' then posts. Navigation and amending share _uiStage, so moving to another journal is refused
' while the part is not in the NAV stage.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Gateways


Namespace LA
Partial Public Class JQUI

    ''' <summary>
    ''' Default grid columns, applied by DecorateMeWithLayout on load. JrnalLine is counted, and the
    ''' money columns are summed. Entries marked With {._hide = True} start hidden. This includes
    ''' the amount and conversion columns and ExtDesc1 to ExtDesc4, so the visible grid shows debit
    ''' and credit but not the raw Amount.
    ''' </summary>
    Friend Shared GridExCol_JQ As ListViewExtension.GridExCol() = New ListViewExtension.GridExCol() { _
        New ListViewExtension.GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count, False), _
        New ListViewExtension.GridExCol("Treference", False), _
        New ListViewExtension.GridExCol("Period", False), _
        New ListViewExtension.GridExCol("TransDate", String.Empty, False), _
        New ListViewExtension.GridExCol("AccntCode", "CA", False), _
        New ListViewExtension.GridExCol("Descriptn", True), _
        New ListViewExtension.GridExCol("ExtDesc0", True), _
        New ListViewExtension.GridExCol("Debit", String.Empty, Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("Credit", String.Empty, Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("AccntCode", "CA", False), _
        New ListViewExtension.GridExCol("Amount", String.Empty, Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False) With {._hide = True}, _
        New ListViewExtension.GridExCol("OtherAmt", String.Empty, Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True}, _
        New ListViewExtension.GridExCol("ConvCode", String.Empty, Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True}, _
        New ListViewExtension.GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False) With {._hide = True}, _
        New ListViewExtension.GridExCol("ReportAmt", String.Empty, Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True}, _
        New ListViewExtension.GridExCol("AnalT0", "T0", True), _
        New ListViewExtension.GridExCol("AnalT1", "T1", True), _
        New ListViewExtension.GridExCol("AnalT2", "T2", True), _
        New ListViewExtension.GridExCol("AnalT3", "T3", True), _
        New ListViewExtension.GridExCol("AnalT4", "T4", True), _
        New ListViewExtension.GridExCol("AnalT5", "T5", True), _
        New ListViewExtension.GridExCol("AnalT6", "T6", True), _
        New ListViewExtension.GridExCol("AnalT7", "T7", True), _
        New ListViewExtension.GridExCol("AnalT8", "T8", True), _
        New ListViewExtension.GridExCol("AnalT9", "T9", True), _
        New ListViewExtension.GridExCol("ExtDesc1", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc2", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc3", True) With {._hide = True}, _
        New ListViewExtension.GridExCol("ExtDesc4", True) With {._hide = True}}

#Region " Part Properties "
    ''' <summary>
    ''' The id is the fixed "JQ" whichever journal is shown.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "JQ"
    End Function

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' Builds the localised label for "JrnalNo" followed by the current journal number, for
            ' example "<label>: 1234". An empty _jrnalNo leaves nothing after the colon.
            Return String.Format("{0}: {1}", SatResourceProxy.ResStr("JrnalNo"), _jrnalNo)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Journal Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JQ", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Also serves as the key for GridEX1.LoadLayout in JQUI_Load, so a saved layout is looked up
    ''' under "JQUI".
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "JQUI"
        End Get
    End Property
#End Region

#Region " Private Method & Function "
    Private Sub JQUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In the designer, neither layout nor action bar work runs.
        If Me.DesignMode Then Exit Sub
        GridEX1.HookLedgerDGVFormat()

        ' The steps are ordered: commands are adjusted first, then any saved layout is loaded,
        ' then columns are decorated. If any of these steps throws, Decor_JQ is applied to the
        ' grid instead. CustomizeAdditionalcmdButtons catches its own errors, so they never reach
        ' this fallback.
        Try
            CustomizeAdditionalcmdButtons()      'Adjust AB layout if necessary
            GridEX1.LoadLayout(IsolatedFileName)                        'Choose a previous saved layout if exists
            GridEX1.DecorateMeWithLayout(GridExCol_JQ)          'Decorate my DGV with latest settings or hand-coded
            ' Recall was added in CustomizeAdditionalcmdButtons and is disabled here.
            ' MakeupMyButtons is called again so the bar shows the disabled state.
            ActionBar1.DisableCommand("Recall")
            ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            Decor_JQ(Me.GridEX1)
        End Try

        ' These lines sit outside the Try, so the navigation and query buttons appear even when
        ' the layout fails to load.
        _specButtons.btnFirst.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnQuery.Visible = True

    End Sub

    ''' <summary>
    ''' Removes the commands this part does not route and adds Recall, PostReversal and TransferOut.
    ''' SpecCmd3 is blanked. Errors are only reported by message, so loading carries on.
    ''' </summary>
    Private Sub CustomizeAdditionalcmdButtons()
        Try
            ActionBar1.RemoveCommand("Report")
            ActionBar1.RemoveCommand("GenerateDebit")
            ActionBar1.RemoveCommand("GeneratePayment")
            ActionBar1.RemoveCommand("Select")
            ActionBar1.RemoveCommand("AmendAllocation")
            ActionBar1.AddCommand("Recall")
            ActionBar1.AddCommand("PostReversal")
            ActionBar1.AddCommand("TransferOut")
            ActionBar1.SpecCmd3 = String.Empty
            ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            SendMsg(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The template comes from the journal definition of the first line whose JrnalType is not
    ''' "SYSTM". For example, with line types SYSTM, SYSTM, X, the template is the ReportDefinition
    ''' of the third line. If the list is empty, holds only SYSTM lines, or the definition is blank,
    ''' a ValueSelector named "FlexcelSelectTemplate" is shown instead. It lists the layouts of type
    ''' "JL" or "eBanking" and carries cmd as attached data. DialogClosed then finishes the job
    ''' through FlexcelOuput_2.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        'Journal can contain any thing, no business object validating, add a seletor to allow user select template
        '=================================================
        Dim template As String = String.Empty
        For Each _LQ As LQ In CType(_List, LQList)
            If _LQ.JrnalType <> "SYSTM" Then  'System journals may be prepared in any layout.....
                template = _LQ.GetJDInfo.ReportDefinition
                Exit For
            End If
        Next
        '==================================================
        Dim layoutList As List(Of RDInfo) = RDInfoList.GetRDInfoList.Where( _
             Function(info) (info.LayoutType = "JL" OrElse info.LayoutType = "eBanking")).ToList
        If String.IsNullOrEmpty(template) Then
            ValueSelector.SelectValue(layoutList, Me, SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
            Exit Sub
        End If
        '================================================
        FlexcelOuput_2(cmd, template)  'Use default layout
    End Sub

    ''' <summary>
    ''' The wait cursor is reset in Finally, so it returns to the arrow even when the dataset fetch
    ''' or the report fails. CInt(_jrnalNo) needs a numeric journal number; RouteCommand only checks
    ''' that it is not empty.
    ''' </summary>
    Private Sub FlexcelOuput_2(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Cursors.WaitCursor
        Try
        Dim datasetList As List(Of System.Data.DataTable) = DataSetFactory.GetJQDataset(CInt(_jrnalNo), Integer.MaxValue)

        ' Report and Print both open the "DGUI" part with the template and datasets. Excel and
        ' Word write a file through their reporter, open it, and tell the user. Any other cmd
        ' fetches data and does nothing more.
        If cmd = "Report" OrElse cmd = "Print" Then
            PopUp("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = datasetList}, Nothing)  'v4
        ElseIf cmd = "Excel" Then
            Dim v As String = FlexelReporter.CreateReport(datasetList, _template, Nothing)
            Process_Start(v)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            Dim v As String = RtfReporter.CreateReport(datasetList, _template, Nothing)
            Process_Start(v)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub


    ''' <summary>
    ''' Every exception from any case is caught and shown by SendMsg, and the cursor is set back to
    ''' the arrow afterwards. Commands not matched here go to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ExtendedDescriptn"
                    ' Needs both a current row and a bound LQ behind it. The row's ESR is opened
                    ' in the "ESR" dialog.
                    If GridEX1.CurrentRow IsNot Nothing AndAlso DataRow(GridEX1.CurrentRow) IsNot Nothing Then
                        Dim _lq As LQ = CType(DataRow(GridEX1.CurrentRow), LQ)
                        Dim myESR As ESR = _lq.GetMyESR
                        Dim template As String = _lq.GetMyESRTemplate
                        Dialog("ESR", myESR, Nothing)
                    End If

                Case "ZView"
                    SendCmd("DTVIEWER", LedgerPosting.GetTemporaryTable)

                Case "ClearDown", "Clear"
                    ' The ledger posting temporary table is cleared first. Then users who still
                    ' hold locks are offered in a "SelectUser" selector, which DialogClosed uses
                    ' to unlock that user's transactions.
                    LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))

                    '------------------------------------------------------------
                    'Add a valueSelector to select user whose transactions are still locked.
                    '-------------------------------------------------------------
                    Dim userList As List(Of SimpleInfo) = LQList.GetUsersWhoLockingLedger()
                    ValueSelector.SelectValue(userList, Me, "Select user, whose transactions are still locked", "SelectUser", Nothing, Nothing, "")

                ' Matched with no action, so "Select" never reaches the base RouteCommand.
                Case "Select"

                Case "Excel", "Report", "Print", "Word"

                    ' Output needs a journal number; FlexcelOuput may still end in the template
                    ' selector rather than output.
                    If String.IsNullOrEmpty(_jrnalNo) Then
                        SendMsg(SatResourceProxy.ResStr("Journal Number is empty"))
                    Else
                        FlexcelOuput(cmd)
                    End If

                Case "Split"                    'Create multiple lines for a business request
                    ' GetCurrentLQLine stops with a business rule message when no line is
                    ' selected. If any line of the journal family is locked by someone, splitting
                    ' stops. Otherwise the family is locked before the split dialog opens, and its
                    ' result is handled in DialogClosed.
                    Dim _lq As LQ = GetCurrentLQLine()
                    If _lq.isLockedsomeWhereInFamily Then
                        ExceptionThower.BusinessRuleStop("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing", _lq.JrnalNo, _lq.isLockedBy)
                        Exit Sub
                    End If

                    _lq.LockMyFamily()
                    Using dlg As New LQSplitDialog(_lq)
                        AddHandler dlg.FormClosing, AddressOf DialogClosed
                        dlg.ShowDialog()
                    End Using

                Case "PostReversal"             'Post full reversal
                    ' An empty number or "-1" means no journal is loaded. The journal is loaded
                    ' for the current ledger. A journal that CheckReversable rejects is refused
                    ' with a message. Otherwise ReversalPeriod asks for the period, and its
                    ' closing continues in DialogClosed.
                    If String.IsNullOrEmpty(_jrnalNo) Or _jrnalNo = "-1" Then Exit Sub
                    Dim _J As J = J.GetJ(CInt(_jrnalNo), CChar(Helper.Context.velvatixContext.CurrentLDG))
                    If _J.CheckReversable = False Then
                        SendMsg(String.Format(SatResourceProxy.ResStr("CANNOTREVERSEALLOCATED"), _J.JrnalNo))
                        Exit Sub
                    End If

                    ReversalPeriod.GetPeriod(New Helper.SmartPeriod, Me, _J.JrnalNo)

                Case "zPostRevision"
                    _List.PostRevision(True)
                    RefreshUIPart()

                Case "Recall"
                    If String.IsNullOrEmpty(_jrnalNo) Or _jrnalNo = "-1" Then Exit Sub
                    ' Recall only proceeds if LQ.LockJournal succeeds; the recalled journal is
                    ' then sent to the "JED" part. Otherwise the user is told the journal is
                    ' locked.
                    Dim local_JrnalNo As Integer = CInt(_jrnalNo)
                    If LQ.LockJournal(local_JrnalNo) Then
                        Dim _J As J = J.Recall(local_JrnalNo)
                        SendCmd("JED", _J)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Journal {0} is locked"), _jrnalNo)
                    End If


                Case "Escape"
                    UIReset()
                    ActionBar1.FocusActionBox(False)
                    SendMsg(SatResourceProxy.ResStr("Result_ESC"))

                Case "Next"
                    ' Navigation is allowed only in the NAV stage. Nz turns a missing _jrnalNo
                    ' into 0 before CInt, so with no journal loaded NextJournal is asked for the
                    ' journal after 0.
                    If _uiStage = velvatix.UI.PartStages.NAV Then
                        Dim J As Integer = JInfoTable.NextJournal(CInt(StrUtilities.Nz(_jrnalNo, 0)))
                        _jrnalNo = CStr(J)
                        RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If

                Case "Previous"
                    If _uiStage = velvatix.UI.PartStages.NAV Then
                        Dim J As Integer = JInfoTable.PreviousJournal(CInt(StrUtilities.Nz(_jrnalNo, 0)))
                        _jrnalNo = CStr(J)
                        RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If

                Case "Last"
                    If _uiStage = velvatix.UI.PartStages.NAV Then
                        _jrnalNo = CStr(JInfoTable.HighestJournal())
                        RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If

                Case "First"
                    If _uiStage = velvatix.UI.PartStages.NAV Then
                        _jrnalNo = CStr(JInfoTable.LowestJournal())
                        RefreshUIPart()
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If

                Case "Query"
                    '==============================================
                    'v4
                    If _uiStage = velvatix.UI.PartStages.NAV Then
                        ' Lists the cached journal info keyed on JRNAL_NO. DialogClosed loads the
                        ' chosen journal on OK and, on Retry, invalidates the cache and reopens
                        ' this list.
                        Using list As New PreviewList(JInfoTable.GetJInfoTable(), STR_JINFOTABLE, "")
                            With list
                                .KeyColumns = New String() {"JRNAL_NO"}
                            End With
                            list.StartPosition = FormStartPosition.CenterScreen
                            AddHandler list.FormClosing, AddressOf DialogClosed
                            list.ShowDialog()
                        End Using
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "TransferOut"          'return a file to user to move journal to somewhere else
                    Cursor = Cursors.Arrow
                    ' The file name joins the journal number, the current BE code and a timestamp,
                    ' and the file is placed in the user's folder. Export returns the number of
                    ' lines written, which the message reports. The file is then offered for
                    ' download.
                    Dim fileName As String = String.Format("Jrnal_{0}_{1}_{2}.xml", _jrnalNo, Helper.Context.velvatixContext.CurrentBECode, Now.ToDateTimeString)
                    fileName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, fileName)
                    Dim count As Integer = CType(_List, LQList).Export(fileName)
                    SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_Out"), count, fileName))
                    DownloadGateway.Start(fileName, Me)
                Case "Amend", "AmendDetails"
                    ' Switches to the AMENDD stage, which blocks navigation. Each column AnalT0 to
                    ' AnalT9 stays editable only with its matching permission; for example, tIndex
                    ' 3 checks "velvatix.BO.LA.LQ.AmendT3" and locks "AnalT3" when it is missing.
                    ' Allocation is always read-only.
                    _uiStage = velvatix.UI.PartStages.AMENDD
                    UISheetDGV_Amend(GridEX1)
                    For tIndex As Integer = 0 To 9
                        If velvatix.UsrMan.Permission.isPermited("velvatix.BO.LA.LQ.AmendT" & tIndex) = False Then GridEX1.MakeColumnReadOnly("AnalT" & tIndex)
                    Next
                    GridEX1.MakeColumnReadOnly("Allocation")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the LQ bound to the current grid row. Without one, it raises the "select a journal
    ''' line" business rule and returns Nothing.
    ''' </summary>
    Private Function GetCurrentLQLine() As velvatix.BO.LA.LQ
        If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataBoundItem IsNot Nothing Then
            Return CType(GridEX1.CurrentRow.DataBoundItem, velvatix.BO.LA.LQ)
        Else
            ExceptionThower.BusinessRuleStop("Please select a journal line to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Continues the work started by dialogs opened from RouteCommand and FlexcelOuput. It matches
    ''' on the dialog type, and for selectors and confirmations also on the Name given when the
    ''' dialog was opened. Unmatched cases go to the base class, and any exception is reported by
    ''' SendMsg.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim x As ValueSelector = CType(Sender, ValueSelector)
                If x.DialogResult = DialogResult.OK Then
                    ' ReturnID is the chosen layout code, and the attached data is the cmd that
                    ' FlexcelOuput passed to the selector.
                    If x.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = x.ReturnID
                        Dim cmd As String = x.GetAttachedDataAsString      'v4
                        FlexcelOuput_2(cmd, _template)
                    ElseIf x.Name = "SelectUser" Then
                        'Current user has finished ledger posting. Reset his transactions from locked status
                        Dim userID As String = x.ReturnID
                        ' The chosen user's locked transactions are released, and the part
                        ' refreshes to show the change.
                        LQList.UnlockTransForUser(userID)
                        SendMsg(SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), userID)
                        RefreshUIPart()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If

            ElseIf TypeOf (Sender) Is LQSplitDialog Then
                Dim dlg As LQSplitDialog = CType(Sender, LQSplitDialog)
                ' After a successful split the grid is updated and the part moves to AMENDD, so
                ' navigation is refused until editing ends. A cancelled split only reports
                ' SplitAbort.
                If dlg.DialogResult = DialogResult.OK Then
                    SendMsg(dlg.msg)
                    GridEX1.Update()
                    _uiStage = velvatix.UI.PartStages.AMENDD
                Else
                    SendMsg(SatResourceProxy.ResStr("SplitAbort"))
                End If

                'v4
            ElseIf TypeOf (Sender) Is PreviewList Then
                Dim box As PreviewList = CType(Sender, PreviewList)
                If box.DialogResult = DialogResult.OK Then
                    ' The returned id becomes the current journal, with a missing id mapped to 0,
                    ' and the part refreshes.
                    _jrnalNo = CInt(StrUtilities.Nz(box._ReturnID, 0))
                    RefreshUIPart()
                ElseIf box.DialogResult = DialogResult.Retry Then
                    ' Retry drops the cached journal info and reopens the query list through
                    ' RouteCommand.
                    JInfoTable.InvalidateCache()
                    RouteCommand("Query")        'v4
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf (Sender) Is ReversalPeriod Then
                Dim dlg As ReversalPeriod = CType(Sender, ReversalPeriod)
                If dlg.DialogResult = DialogResult.OK Then
                    Dim _selectedPeriod As Helper.SmartPeriod = dlg._selectedPeriod
                    ' This local variable shadows the field of the same name; the journal shown in
                    ' the part is not changed here.
                    Dim _jrnalNo As Integer = dlg._jrnalNo
                    If _selectedPeriod Is Nothing Then Exit Sub
                    Dim msg As String = String.Empty
                    ' A period of 0 means the reversal goes into the same period as the original
                    ' journal, as the confirmation text says. Any other period is named by its
                    ' Text.
                    If _selectedPeriod.Period = 0 Then
                        msg = String.Format( _
                        SatResourceProxy.ResStr("Journal No {0} will be reversed by a new journal in the same period as original journal.{1}Use this option to reversed a hard-posted errorneous journal{1}. Process?"), _jrnalNo, Environment.NewLine)
                    Else
                        msg = String.Format(SatResourceProxy.ResStr("Journal No {0} will be reversed by a new journal in period {1}. Process ?"), _jrnalNo, _selectedPeriod.Text)
                    End If

                    ' The confirmation is named "PostReversal" and carries the journal and period.
                    ' Its closing comes back to the ConfirmDialog branch below, where the reversal
                    ' is actually posted.
                    ConfirmDialog.ConfirmNonDialog("PostReversal", New ReversalParameter With {._jrnalNo = _jrnalNo, ._reversalPeriod = _selectedPeriod}, Me, msg)
                End If

            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                Dim x As ConfirmDialog = CType(Sender, ConfirmDialog)
                If x.Name = "PostReversal" Then
                    If x.DialogResult = DialogResult.OK Then
                        Dim local_Param As ReversalParameter = CType(x.GetAttachedData, ReversalParameter)
                        ' PostReversalJ returns the number of the new reversing journal, which is
                        ' reported before the refresh.
                        Dim reversalJrnal As Integer = J.PostReversalJ(local_Param._jrnalNo, local_Param._reversalPeriod)
                        SendMsg(SatResourceProxy.ResStr("JPosted"), reversalJrnal)
                        RefreshUIPart()
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Carries the journal number and chosen period from the ReversalPeriod result to the
    ''' confirmation step that posts the reversal.
    ''' </summary>
    Public Class ReversalParameter
        Public _jrnalNo As Integer
        Public _reversalPeriod As Helper.SmartPeriod
    End Class
End Class
End Namespace
