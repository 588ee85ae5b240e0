' Shows the lines of one posted journal in a grid, lets the user step from journal to journal, and
' routes action-bar commands to reporting, export, splitting, recall, reversal and amendment. The
' shared state is the journal number in _jrnalNo: the constructor sets it, navigation commands and
' dialog callbacks change it, and each change is followed by RefreshUIPart, which reloads _List
' for that number and rebinds the grid. Many commands only open a dialog and finish later in
' DialogClosed, which tells dialogs apart by their type and, for ValueSelector and ConfirmDialog,
' by the Name given when they were opened. Navigation works only in the View stage; Amend and a
' completed split move the part to Amend, and RefreshUIPart sets View again.
Imports Gizmox.WebGUI.Forms

Namespace LA
Partial Class JQUI

    ''' <summary>
    ''' Column layout shared by every instance, applied to the grid in the Load handler through
    ''' DecorateMeWithLayout.
    ''' </summary>
    Public Shared GridExCol_JQ As velvatix.UI.GridExCol()

    Shared Sub New()
        ' The format strings come from velvatixContext when this shared constructor runs, once per
        ' application domain, so a later change to those formats does not reach the array. AnalT0
        ' to AnalT9 are the names that the Amend command makes read-only one by one, by permission
        ' index 0 to 9.
        GridExCol_JQ = New velvatix.UI.GridExCol() {New velvatix.UI.GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count, False),
                                           New velvatix.UI.GridExCol("Treference", False),
                                           New velvatix.UI.GridExCol("Period", False),
                                           New velvatix.UI.GridExCol("TransDate", String.Empty, False),
                                           New velvatix.UI.GridExCol("AccntCode", "CA", False),
                                           New velvatix.UI.GridExCol("Descriptn", True),
                                           New velvatix.UI.GridExCol("ExtDesc0", True),
                                           New velvatix.UI.GridExCol("Debit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
                                           New velvatix.UI.GridExCol("Credit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
                                           New velvatix.UI.GridExCol("AccntCode", "CA", False),
                                           New velvatix.UI.GridExCol("Amount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False) With {._hide = True},
                                           New velvatix.UI.GridExCol("OtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True},
                                           New velvatix.UI.GridExCol("ConvCode", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.None, False) With {._hide = True},
                                           New velvatix.UI.GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False) With {._hide = True},
                                           New velvatix.UI.GridExCol("ReportAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True},
                                           New velvatix.UI.GridExCol("AnalT0", "T0", True),
                                           New velvatix.UI.GridExCol("AnalT1", "T1", True),
                                           New velvatix.UI.GridExCol("AnalT2", "T2", True),
                                           New velvatix.UI.GridExCol("AnalT3", "T3", True),
                                           New velvatix.UI.GridExCol("AnalT4", "T4", True),
                                           New velvatix.UI.GridExCol("AnalT5", "T5", True),
                                           New velvatix.UI.GridExCol("AnalT6", "T6", True),
                                           New velvatix.UI.GridExCol("AnalT7", "T7", True),
                                           New velvatix.UI.GridExCol("AnalT8", "T8", True),
                                           New velvatix.UI.GridExCol("AnalT9", "T9", True),
                                           New velvatix.UI.GridExCol("ExtDesc1", True) With {._hide = True},
                                           New velvatix.UI.GridExCol("ExtDesc2", True) With {._hide = True},
                                           New velvatix.UI.GridExCol("ExtDesc3", True) With {._hide = True},
                                           New velvatix.UI.GridExCol("ExtDesc4", True) With {._hide = True}}
    End Sub

    ''' <summary>The number of the journal shown, as text ("-1" or empty: none).</summary>
    Private _jrnalNo As String = String.Empty
    ''' <summary>The layout of the posted journals' list that Query opens.</summary>
    Private Const STR_JINFOTABLE As String = "JInfoTable"

    ''' <summary>Opens on the journal the id numbers, else on the last one posted.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' _List holds an empty list until RefreshUIPart loads the journal's lines.
        _List = velvatix.BO.LA.LQList.EmptyLQList()
        ' args.ID is used only when it passes isInteger; with no args or a non-numeric ID such as
        ' "abc", the highest journal number is used.
        If args IsNot Nothing AndAlso velvatix.Helper.spcExtensions.isInteger(args.ID) Then
            _jrnalNo = args.ID
        Else
            _jrnalNo = velvatix.BO.LA.JInfoTable.HighestJournal().ToString
        End If
    End Sub

    ''' <summary>The lines of the journal, the part then in its View stage where it navigates.</summary>
    Public Overrides Sub RefreshUIPart()
        ' The journal number goes in as text under the key "JrnalNo" and is the only filter.
        _List = velvatix.BO.LA.LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", _jrnalNo}})
        ' Each reload creates a new list, so EnableDAG is called again each time, before binding.
        CType(_List, velvatix.BO.LA.LQList).EnableDAG()
        BindBO()
        velvatix.UI.DGVExtension.SetFirstCurrentCell(GridEX1)
        UIReset()
        ' The stage is set last, after binding and reset, so the navigation commands accept input
        ' again.
        _uiStage = velvatix.UI.PartStages.View
    End Sub

    Overrides Function GetIdValue() As Object
        Return "JQ"
    End Function
    Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Pairs the localized label with the current journal number, so the text follows every
            ' navigation step.
            Return String.Format("{0}: {1}", velvatix.Helper.SatResourceProxy.ResStr("JrnalNo"), _jrnalNo)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get

            Return velvatix.Helper.SatResourceProxy.ResStr("Journal Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatix.UI.velvatixRes.ResImg("JQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' Key under which LoadLayout reads the grid layout in the Load handler.
            Return "JQUI"
        End Get
    End Property

    Private Sub JQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If DesignMode Then Return
        ' Hooked before the Try, so it is in place even when the layout steps below fail.
        velvatix.UI.DGVExtension.HookLedgerDGVFormat(GridEX1)
        Try
            CustomizeAdditionalcmdButtons()
            ' If any step in this Try throws, the Catch applies Decor_JQ to the grid instead of
            ' the saved layout.
            velvatix.UI.DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            velvatix.UI.DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_JQ)
            ' Must follow CustomizeAdditionalcmdButtons, which is what adds Recall to the bar.
            ActionBar1.DisableCommand("Recall")
            ActionBar1.MakeupMyButtons()
        Catch ex As Exception
            velvatix.UI.DGVExtension.Decor_JQ(GridEX1)
        End Try

        ' Set after the Try/Catch, so these buttons show whether or not the layout loaded.
        With Me._specButtons
            .btnFirst.Visible = True
            .btnLast.Visible = True
            .btnNext.Visible = True
            .btnPrevious.Visible = True
            .btnQuery.Visible = True
        End With
    End Sub
    ''' <summary>
    ''' Drops the action-bar commands this part doesn't use and adds Recall, PostReversal and
    ''' TransferOut. Errors are sent as a message rather than rethrown, so a command-bar failure
    ''' alone does not push Load into its fallback decoration.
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
    ''' Takes the template from the report definition of the first line whose JrnalType is not
    ''' "SYSTM". If every line is "SYSTM" or the definition is empty, the user picks from the "JL"
    ''' and "eBanking" layouts. That selector is named "FlexcelSelectTemplate" and carries cmd as
    ''' attached data, so DialogClosed can finish through the two-argument overload.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        'find a template file from cache. 
        Dim _template As String = String.Empty
        Dim _item As BO.LA.LQ
        Dim _jrdList As List(Of velvatix.BO.RDInfo)
        For Each _item In DirectCast(_List, velvatix.BO.LA.LQList)
            If _item.JrnalType <> "SYSTM" Then
                _template = _item.GetJDInfo().ReportDefinition
                Exit For
            End If
        Next
        _jrdList = (From _jrd As velvatix.BO.RDInfo In velvatix.BO.RDInfoList.GetRDInfoList()
                    Where _jrd.LayoutType = "JL" OrElse _jrd.LayoutType = "eBanking").ToList()
        If String.IsNullOrEmpty(_template) Then
            velvatix.UI.ValueSelector.SelectValue(_jrdList, Me,
                                   velvatix.Helper.SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below"),
                                   "FlexcelSelectTemplate", cmd, Nothing, "")

        Else
            FlexcelOuput(cmd, _template)
        End If
        Return
    End Sub
    ''' <summary>
    ''' Loads the journal's data for the current _jrnalNo. Report and Print open the DGUI part with
    ''' the template and data. Excel and Word write a file, open it, and put the template name in
    ''' the message's {0}. The wait cursor set here is reset by the caller, at the end of
    ''' RouteCommand or in DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)

        Me.Cursor = Cursors.WaitCursor
        Dim _result As List(Of DataTable) = velvatix.BO.DataSetFactory.GetJQDataset(_jrnalNo, Integer.MaxValue)
        If cmd = "Report" OrElse cmd = "Print" Then
            PopUp("DGUI", New RD_ParamsBag() With {.RdCode = _template, .Data = _result}, Nothing)
        ElseIf cmd = "Excel" Then
            Dim _file As String = velvatix.BO.FlexelReporter.CreateReport(_result, _template, Nothing)
            Process_Start(_file)
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            Dim _file As String = velvatix.BO.RtfReporter.CreateReport(_result, _template, Nothing)
            Process_Start(_file)
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If
    End Sub
    ''' <summary>
    ''' Every branch runs inside the Try, so an exception becomes a message, and the cursor goes
    ''' back to an arrow after any command, failed or not. Commands not matched here go to the base
    ''' class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ExtendedDescriptn"
                    ' Does nothing unless the grid has a current row bound to a data row;
                    ' otherwise it opens the ESR dialog for that line.
                    If GridEX1.CurrentRow Is Nothing OrElse velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Select
                    Dim _in As BO.LA.LQ = DirectCast(velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow), BO.LA.LQ)
                    Dim _esr As BO.LA.ESR = _in.GetMyESR()
                    Dim _templateFile As String = _in.GetMyESRTemplate()
                    Dialog("ESR", _esr, Nothing)
                Case "ZView"
                    SendCmd("DTVIEWER", BO.LA.LedgerPosting.GetTemporaryTable)
                Case "ClearDown", "Clear"
                    ' After clearing the temporary table, it lists the users who still hold ledger
                    ' locks. The user picked there is unlocked in DialogClosed under "SelectUser".
                    velvatix.BO.LA.LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))
                    Dim userList As List(Of velvatix.BO.SimpleInfo) = BO.LA.LQList.GetUsersWhoLockingLedger()
                    velvatix.UI.ValueSelector.SelectValue(userList, Me, "Select user, whose transactions are still locked", "SelectUser",
                                                 Nothing, Nothing, "")
                ' Matched with no action, so "Select" never reaches the base class.
                Case "Select"
                Case "Excel", "Report", "Print", "Word"
                    ' An empty journal number stops reporting with a message; otherwise
                    ' FlexcelOuput finds or asks for the template.
                    If String.IsNullOrEmpty(_jrnalNo) Then
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Journal Number is empty"))
                        Exit Select
                    End If
                    FlexcelOuput(cmd)
                Case "Split"
                    ' GetCurrentLQLine raises a business-rule stop when no line is selected, and
                    ' that lands in the Catch below.
                    Dim _lvnjournal As velvatix.BO.LA.LQ = GetCurrentLQLine()

                    ' Refuses the split when any line of the journal's family is locked, naming
                    ' the user who holds the lock; otherwise it locks the family before the dialog
                    ' opens.
                    If _lvnjournal.isLockedsomeWhereInFamily Then
                        velvatix.Helper.ExceptionThower.BusinessRuleStop("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing",
                                                                    _lvnjournal.JrnalNo, _lvnjournal.isLockedBy)
                        Exit Select
                    End If
                    _lvnjournal.LockMyFamily()
                    Using frm As New velvatix.UI.LQSplitDialog(_lvnjournal)
                        ' The handler routes the dialog's closing result to DialogClosed, which
                        ' reports it and moves the part to Amend on OK.
                        AddHandler frm.FormClosing, AddressOf DialogClosed
                        frm.ShowDialog()
                    End Using

                Case "PostReversal"
                    ' Reversal runs as a chain: this branch checks CheckReversable and opens
                    ' ReversalPeriod. Closing that opens a ConfirmDialog named "PostReversal", and
                    ' confirming it posts the reversal in DialogClosed.
                    If String.IsNullOrEmpty(_jrnalNo) Or _jrnalNo = "-1" Then Exit Select
                    ' The journal is fetched with the current ledger code converted to Char.
                    Dim _jrnal As BO.LA.J = BO.LA.J.GetJ(CInt(_jrnalNo), CType(velvatix.Helper.Context.velvatixContext.CurrentLDG, Char))
                    If Not _jrnal.CheckReversable Then
                        SendMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("CANNOTREVERSEALLOCATED"), _jrnal.JrnalNo))
                        Exit Select
                    End If
                    velvatix.UI.ReversalPeriod.GetPeriod(New velvatix.Helper.SmartPeriod(), Me, _jrnal.JrnalNo)
                Case "zPostRevision"
                    ' Posts the revision and then reloads the same journal.
                    _List.PostRevision(True)
                    RefreshUIPart()

                Case "Recall"
                    If String.IsNullOrEmpty(_jrnalNo) Or _jrnalNo = "-1" Then Exit Select
                    Dim _jrnalNoi As Integer = CInt(_jrnalNo)
                    ' The journal must be locked before Recall; the recalled journal is then
                    ' handed to the JED part. If the lock fails, the user is only told it is
                    ' locked.
                    If BO.LA.LQ.LockJournal(_jrnalNoi) Then
                        Dim _jrnal As BO.LA.J = BO.LA.J.Recall(_jrnalNoi)
                        SendCmd("JED", _jrnal)
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Journal {0} is locked"), _jrnalNo)
                    End If
                Case "Escape"
                    UIReset()
                    ActionBar1.FocusActionBox(False)
                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Result_ESC"))
                Case "Next"
                    If _uiStage = velvatix.UI.PartStages.View Then
                        ' "0" is the fallback given to Nz before CInt. For example, "125" gives
                        ' NextJournal(125), and the Integer result is stored back into the text
                        ' field.
                        Dim _jno As Integer = velvatix.BO.LA.JInfoTable.NextJournal(CInt(velvatix.Helper.StrUtilities.Nz(_jrnalNo, "0")))
                        _jrnalNo = _jno
                        RefreshUIPart()
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "Previous"
                    If _uiStage = velvatix.UI.PartStages.View Then
                        Dim _jno As Integer = velvatix.BO.LA.JInfoTable.PreviousJournal(CInt(velvatix.Helper.StrUtilities.Nz(_jrnalNo, "0")))
                        _jrnalNo = _jno
                        RefreshUIPart()
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "Last"
                    If _uiStage = velvatix.UI.PartStages.View Then
                        ' The Integer result is converted to text when stored in _jrnalNo.
                        _jrnalNo = velvatix.BO.LA.JInfoTable.HighestJournal()
                        RefreshUIPart()
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "First"
                    If _uiStage = velvatix.UI.PartStages.View Then
                        _jrnalNo = velvatix.BO.LA.JInfoTable.LowestJournal()
                        RefreshUIPart()
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "Query"
                    If _uiStage = velvatix.UI.PartStages.View Then
                        ' Opens the list of posted journals with JRNAL_NO as key column. In
                        ' DialogClosed, OK loads the chosen journal and Retry invalidates the
                        ' cache and reopens this query.
                        Using frm As New PreviewList(velvatix.BO.LA.JInfoTable.GetJInfoTable, STR_JINFOTABLE, "")
                            With frm
                                .KeyColumns = New String() {"JRNAL_NO"}
                                .StartPosition = FormStartPosition.CenterScreen
                                AddHandler frm.FormClosing, AddressOf DialogClosed
                                .ShowDialog()
                            End With
                        End Using
                    Else
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Please finished editing before navigate to other journal"))
                    End If
                Case "TransferOut"
                    Me.Cursor = Cursors.Arrow
                    ' The file name joins journal number, current BE code and a timestamp; journal
                    ' 125 gives "Jrnal_125_<BE code>_<timestamp>.xml" in the user's folder.
                    Dim xment As String = String.Format("Jrnal_{0}_{1}_{2}.xml", _jrnalNo, velvatix.Helper.Context.velvatixContext.CurrentBECode, velvatix.Helper.spcExtensions.ToDateTimeString(Now))
                    xment = My.Computer.FileSystem.CombinePath(velvatix.Helper.FileRepository.UserFolder, xment)
                    ' Export returns the row count shown in the message; the file is then offered
                    ' through DownloadGateway.
                    Dim rowcounts As Integer = DirectCast(_List, velvatix.BO.LA.LQList).Export(xment)
                    SendMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Result_Transfer_Out"), rowcounts, xment))
                    velvatix.UI.DownloadGateway.Start(xment, Me)

                Case "Amend", "AmendDetails"
                    ' Setting the Amend stage makes the navigation commands refuse until
                    ' RefreshUIPart sets View again.
                    _uiStage = velvatix.UI.PartStages.Amend
                    velvatix.UI.DGVExtension.UISheetDGV_Amend(GridEX1)
                    For i As Integer = 0 To 9
                        ' Checks the permission "<LQ full type name>.AmendT<i>", so a user without
                        ' ".AmendT3" cannot edit AnalT3. The Allocation column below is read-only
                        ' in every case.
                        If Not velvatix.UsrMan.Permission.isPermited(GetType(velvatix.BO.LA.LQ).FullName & ".Amend" & "T" & i.ToString) Then
                            velvatix.UI.DGVExtension.MakeColumnReadOnly(GridEX1, "AnalT" & i.ToString)
                        End If
                    Next
                    velvatix.UI.DGVExtension.MakeColumnReadOnly(GridEX1, "Allocation")

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the LQ bound to the grid's current row, or raises a business-rule stop when there is
    ''' none.
    ''' </summary>
    Private Function GetCurrentLQLine() As velvatix.BO.LA.LQ
        If Not GridEX1.CurrentRow Is Nothing AndAlso Not GridEX1.CurrentRow.DataBoundItem Is Nothing Then
            Return DirectCast(GridEX1.CurrentRow.DataBoundItem, velvatix.BO.LA.LQ)
        Else
            velvatix.Helper.ExceptionThower.BusinessRuleStop("Please select a journal line to work with")
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Finishes the commands that opened a dialog. A null sender is ignored, dialogs not handled
    ''' here go to the base class, and any exception is sent as a message.
    ''' </summary>
    Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim _vs As velvatix.UI.ValueSelector = DirectCast(Sender, velvatix.UI.ValueSelector)
                ' A ValueSelector closed with any result other than OK falls through without
                ' reaching the base class.
                If _vs.DialogResult = DialogResult.OK Then
                    If _vs.Name = "FlexcelSelectTemplate" Then
                        Dim _id As String = _vs.ReturnID
                        Dim _out As String = _vs.GetAttachedDataAsString
                        ' _out is the command attached in FlexcelOuput and _id the chosen
                        ' template, matching the overload's (cmd, template) order.
                        FlexcelOuput(_out, _id)
                        Me.Cursor = Cursors.Arrow
                    ElseIf _vs.Name = "SelectUser" Then
                        Dim _selectedUser As String = _vs.ReturnID
                        velvatix.BO.LA.LQList.UnlockTransForUser(_selectedUser)
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), _selectedUser)
                        ' Reloads so the grid reflects the cleared locks.
                        RefreshUIPart()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If

            ElseIf TypeOf Sender Is velvatix.UI.LQSplitDialog Then
                Dim frm As velvatix.UI.LQSplitDialog = DirectCast(Sender, velvatix.UI.LQSplitDialog)
                If frm.DialogResult = DialogResult.OK Then
                    SendMsg(frm.msg)
                    GridEX1.Update()
                    ' A completed split leaves the part in Amend, so navigation is refused until
                    ' the next refresh.
                    _uiStage = velvatix.UI.PartStages.Amend
                Else
                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("SplitAbort"))
                End If
            ElseIf TypeOf Sender Is velvatix.UI.PreviewList Then
                Dim frm As velvatix.UI.PreviewList = DirectCast(Sender, PreviewList)
                If frm.DialogResult = DialogResult.OK Then
                    ' CInt throws on a return value that isn't a number, and the Catch reports it;
                    ' on success the Integer is stored as text.
                    _jrnalNo = CInt(velvatix.Helper.StrUtilities.Nz(frm._ReturnID, "0"))
                    RefreshUIPart()
                ElseIf frm.DialogResult = DialogResult.Retry Then
                    ' Retry clears the cached journal list and reopens the query through
                    ' RouteCommand, so the list is read again.
                    velvatix.BO.LA.JInfoTable.InvalidateCache()
                    RouteCommand("Query")
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf Sender Is velvatix.UI.ReversalPeriod Then
                Dim frm As velvatix.UI.ReversalPeriod = DirectCast(Sender, velvatix.UI.ReversalPeriod)
                If frm.DialogResult = DialogResult.OK Then
                    Dim period As velvatix.Helper.SmartPeriod = frm._selectedPeriod
                    Dim jrnalNo As Integer = frm._jrnalNo
                    ' Without a selected period no confirmation is shown.
                    If period Is Nothing Then Return
                    Dim msg As String = String.Empty
                    ' Period 0 selects the same-period wording; any other period is named by its
                    ' Text in the message.
                    If period.Period = 0 Then
                        msg = String.Format(velvatix.Helper.SatResourceProxy.ResStr("Journal No {0} will be reversed by a new journal in the same period as original journal.{1}Use this option to reversed a hard-posted errorneous journal{1}. Process?"), jrnalNo, Environment.NewLine)
                    Else
                        msg = String.Format(velvatix.Helper.SatResourceProxy.ResStr("Journal No {0} will be reversed by a new journal in period {1}. Process ?"), jrnalNo, period.Text)
                    End If
                    ' The number and period travel as data attached to the ConfirmDialog and are
                    ' read back under the name "PostReversal".
                    Dim _param As New ReversalParameter : _param._jrnalNo = jrnalNo : _param._reversalPeriod = period
                    velvatix.UI.ConfirmDialog.ConfirmNonDialog("PostReversal", _param, Me, msg)
                End If
            ElseIf TypeOf Sender Is velvatix.UI.ConfirmDialog Then
                Dim _conFirm As velvatix.UI.ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                If _conFirm.Name = "PostReversal" Then
                    If _conFirm.DialogResult = DialogResult.OK Then
                        Dim _param As ReversalParameter = DirectCast(_conFirm.GetAttachedData, ReversalParameter)
                        ' PostReversalJ returns the number of the new reversing journal for the
                        ' message; the refresh that follows reloads the journal still held in
                        ' _jrnalNo, not the new one.
                        Dim jnumber As Integer = velvatix.BO.LA.J.PostReversalJ(_param._jrnalNo, _param._reversalPeriod)
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("JPosted"), jnumber)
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

    ''' <summary>
    ''' Carries the journal number and reversal period from the ReversalPeriod dialog, through the
    ''' confirmation, to PostReversalJ.
    ''' </summary>
    Public Class ReversalParameter
        Public _jrnalNo As Integer
        Public _reversalPeriod As velvatix.Helper.SmartPeriod
    End Class
End Class
End Namespace
