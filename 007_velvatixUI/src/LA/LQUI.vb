' Grid part that lists ledger lines and lets the user amend, split, post and export them. The
' constructor records either a query or a transaction reference. RefreshUIPart turns whichever
' source is set into an LQList and binds it, and it builds a matching query where none was given,
' so export and layout naming can work from _qd. RouteCommand dispatches the action-bar commands.
' Split and lock clearing open dialogs whose results come back through DialogClosed, and the same
' is true of the unsaved-changes confirmation that Close raises.
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UI.LA
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Namespace LA
Public Class LQUI
    Inherits UISheetDGV

    ''' <summary>The transaction reference whose lines are shown, when no query or values select them.</summary>
    Private _tReference As String = String.Empty

    ''' <summary>
    ''' The query built on LQSUI comes as the arguments' object; otherwise the id is a transaction
    ''' reference. Values of line properties among the arguments (_dic) select before a reference.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' The part starts with an empty list so there is something to bind before RefreshUIPart
        ' loads data. A Nothing args leaves both query and reference unset.
        _List = LQList.EmptyLQList()
        If args Is Nothing Then Return
        ' Any other object type is ignored, and the id is then taken as the transaction reference.
        If TypeOf args.BO Is QD Then
            _qd = args.BO
        Else
            _tReference = args.ID
        End If
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "LQUI"
    End Function

    Private Sub LQUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If loading or applying the saved layout throws, the fixed Decor_LQ decoration is used
        ' instead. Filters are cleared and the first cell is made current either way.
        Try
            LoadLayout()
            velvatix.UI.DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_LQ)
        Catch ex As Exception
            velvatix.UI.DGVExtension.Decor_LQ(GridEX1)
        End Try
        velvatix.UI.DGVExtension.RemoveAllFilters(GridEX1)
        velvatix.UI.DGVExtension.SetFirstCurrentCell(GridEX1)
        ' These commands are removed before MakeupMyButtons builds the buttons, so they never
        ' appear on this bar.
        ActionBar1.RemoveCommand("GenerateDebit")
        ActionBar1.RemoveCommand("GeneratePayment")
        ActionBar1.RemoveCommand("Report")
        ActionBar1.MakeupMyButtons()
        velvatix.UI.DGVExtension.Decorate_LQ_EXT_Labels(GridEX1)
        DGVExtension.HookLedgerDGVFormat(GridEX1)
    End Sub

    ''' <summary>
    ''' Runs once before the first use of LQUI and fills the column set that DecorateMeWithLayout
    ''' applies. Debit, Credit, OtherAmt and ReportAmt are summed, and ConvRate is averaged.
    ''' </summary>
    Shared Sub New()
        GridExCol_LQ = {
        New GridExCol("Treference", False),
        New GridExCol("TransDate", String.Empty, velvatixContext.FormatStr_Date, False),
        New GridExCol("DueDate", "Calendar", True),
        New GridExCol("AccntCode", "CA", False),
        New GridExCol("Descriptn", True),
        New GridExCol("ExtDesc0", True),
        New GridExCol("Debit", String.Empty, velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
        New GridExCol("Credit", String.Empty, velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
        New GridExCol("AccntCode", "CA", False),
        New GridExCol("AssetCode", "AR", False) With {._hide = True},
        New GridExCol("OtherAmt", String.Empty, velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.Average, False) With {._hide = True},
        New GridExCol("ReportAmt", String.Empty, velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("AnalT0", "T0", True),
        New GridExCol("AnalT1", "T1", True),
        New GridExCol("AnalT2", "T2", True),
        New GridExCol("AnalT3", "T3", True),
        New GridExCol("AnalT4", "T4", True),
        New GridExCol("AnalT5", "T5", True),
        New GridExCol("AnalT6", "T6", True),
        New GridExCol("AnalT7", "T7", True),
        New GridExCol("AnalT8", "T8", True),
        New GridExCol("AnalT9", "T9", True),
        New GridExCol("ExtDesc1", True) With {._hide = True},
        New GridExCol("ExtDesc2", True) With {._hide = True},
        New GridExCol("ExtDesc3", True) With {._hide = True},
        New GridExCol("ExtDesc4", True) With {._hide = True}
    }
    End Sub

    ''' <summary>
    ''' Shared by every LQUI instance and set only by the shared constructor.
    ''' </summary>
    Public Shared GridExCol_LQ As GridExCol()

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Ledger Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "LQ"
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' A reference takes priority over the query, so a part opened with reference R keeps
            ' the title "Transactions with reference: R" even after RefreshUIPart has built _qd
            ' from R.
            If Not String.IsNullOrEmpty(_tReference) Then
                Return String.Format(velvatix.Helper.SatResourceProxy.ResStr("Transactions with reference: {0}"), _tReference)
            Else
                If _qd IsNot Nothing Then
                    Return _qd.Description
                Else
                    Return String.Empty
                End If
            End If
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()
        Cursor = Cursors.WaitCursor
        ' The order of the checks matters. The _dic and reference branches also set _qd, so every
        ' later refresh takes the first branch. For example, opening with reference R loads
        ' through GetByTreference(R) and sets _qd from R, and the next refresh reloads through
        ' GetByQD(_qd).
        If _qd IsNot Nothing Then
            _List = LQList.GetByQD(_qd, Nothing)
        ElseIf _dic IsNot Nothing Then
            _List = LQList.GetByDic(_dic)
            _qd = QDFactory.BuildLQByDic(_dic)
        ElseIf Not String.IsNullOrEmpty(_tReference) Then
            _List = LQList.GetByTreference(_tReference)
            _qd = QDFactory.BuildLQByTReference(_tReference)
        Else
            _List = LQList.EmptyLQList
        End If
        ' The cast holds because every branch assigns an LQList. EnableDAG is applied before
        ' binding.
        CType(_List, LQList).EnableDAG()
        BindBO()
        velvatix.UI.DGVExtension.SetFirstCurrentCell(GridEX1)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub FlexcelOuput()
        Cursor = Cursors.WaitCursor
        Dim _reportName As String = "LedgerInquiry"
        ' The export uses the query rather than the grid rows, so hidden or filtered grid state
        ' does not affect it. The file path returned by CreateReport is then opened.
        Dim ds = velvatix.BO.DataSetFactory.GetLQDataset(_qd)
        Dim fn = velvatix.BO.FlexelReporter.CreateReport(ds, _reportName, Nothing)
        Process_Start(fn)
        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _reportName)
        Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd

                Case "ExtendedDescriptn"
                    ' Without a current bound line, the command does nothing.
                    If GridEX1.CurrentRow Is Nothing OrElse velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then Exit Try
                    Dim curLQ As LQ = velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow)
                    Dim anESR As ESR = curLQ.GetMyESR
                    Dim esrTemplate = curLQ.GetMyESRTemplate
                    Dialog("ESR", anESR, Nothing)

                Case "ZView"
                    SendCmd("DTVIEWER", LedgerPosting.GetTemporaryTable)

                Case "ClearDown", "Clear"
                    ' After clearing the table, the user picks from the users still locking ledger
                    ' lines. The choice comes back to DialogClosed under the name "SelectUser",
                    ' which unlocks that user's transactions.
                    LedgerPosting.ClearAllocationTemporaryTable()
                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Temporary table for ledger posting is cleared"))
                    Dim lst = LQList.GetUsersWhoLockingLedger
                    ValueSelector.SelectValue(lst, Me, "Select user, whose transactions are still locked", "SelectUser", Nothing, Nothing, "")

                Case "Print"

                Case "Report"

                Case "Excel", "Word"
                    FlexcelOuput()

                Case "Split"
                    Dim aLQ = GetCurrentLQLine()
                    ' If any line in the journal's family is locked, the split is refused and the
                    ' message names the journal and the locking user. Otherwise the whole family
                    ' is locked before the dialog opens, and its result is handled in
                    ' DialogClosed.
                    If aLQ.isLockedsomeWhereInFamily Then
                        ExceptionThower.BusinessRuleStop("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing", aLQ.JrnalNo, aLQ.isLockedBy)
                        Exit Try
                    End If
                    aLQ.LockMyFamily()
                    Using _d = New LQSplitDialog(aLQ)
                        AddHandler _d.FormClosing, AddressOf DialogClosed
                        _d.ShowDialog()
                    End Using

                Case "AmendAllocation"
                    _uiStage = PartStages.Amend
                    DGVExtension.LQGridAAUIMode(GridEX1)

                ' Posts the revision and reloads from the same source so the grid shows the posted
                ' state.
                Case "zPost"
                    _List.PostRevision(True)
                    RefreshUIPart()

                ' Each analysis column stays editable only with its matching permission. For
                ' example, "velvatix.BO.LA.LQ.AmendT3" controls AnalT3. Allocation is read-only in
                ' this mode.
                Case "Amend", "AmendDetails"
                    _uiStage = PartStages.Amend
                    DGVExtension.UISheetDGV_Amend(GridEX1)
                    ' Checks permissions AmendT0 to AmendT9, one for each column AnalT0 to AnalT9.
                    For i As Integer = 0 To 9 Step 1
                        If Not velvatix.UsrMan.Permission.isPermited("velvatix.BO.LA.LQ.AmendT" & i) Then
                            DGVExtension.MakeColumnReadOnly(GridEX1, "AnalT" & i)
                        End If
                    Next
                    DGVExtension.MakeColumnReadOnly(GridEX1, "Allocation")

                Case "cmnSaveLayout"
                    SaveGridLayout()
                Case "cmnResetLayout"
                    ResetLayout()


                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub Close()
        ' With unsaved changes, a ConfirmDialog named "Close" is shown. The part only closes when
        ' DialogClosed receives OK from it.
        If Not CType(_List, LQList).IsDirty Then
            MyBase.Close()
        Else
            ConfirmDialog.Confirm1("Close", Nothing, Me, velvatix.Helper.SatResourceProxy.ResStr("PartLeaveWithoutSaving"))
        End If
    End Sub

    ''' <summary>
    ''' Returns the bound line of the current row. Otherwise it calls BusinessRuleStop with a prompt
    ''' and returns Nothing if that call returns.
    ''' </summary>
    Private Function GetCurrentLQLine() As LQ
        If GridEX1.CurrentRow IsNot Nothing AndAlso velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return velvatix.UI.DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            velvatix.Helper.ExceptionThower.BusinessRuleStop("Please select a journal line to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Checked rows take priority. With none checked, the result falls back to the single current
    ''' line.
    ''' </summary>
    Private Function GetSelectedLQLines() As List(Of LQ)
        Dim ret As New List(Of LQ)
        For Each aRow As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If aRow IsNot Nothing AndAlso velvatix.UI.DGVExtension.DataRow(aRow) IsNot Nothing Then
                ret.Add(velvatix.UI.DGVExtension.DataRow(aRow))
            End If
        Next
        If ret.Count = 0 Then
            ret.Add(GetCurrentLQLine)
        End If
        Return ret
    End Function

    ''' <summary>
    ''' The layout key is chosen in this order, and SaveGridLayout and ResetLayout use the same
    ''' order. An explicit _layoutCode comes first. Next, a query whose DAG is "SYSTM" uses
    ''' "Layout_QD_" plus its QdId, so QdId 42 gives "Layout_QD_42". Otherwise the key is
    ''' IsolatedFileName, "LQ".
    ''' </summary>
    Private Sub LoadLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            velvatix.UI.DGVExtension.LoadLayout(GridEX1, _layoutCode)
            Return
        End If
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            velvatix.UI.DGVExtension.LoadLayout(GridEX1, $"Layout_QD_{_qd.QdId}")
        Else
            velvatix.UI.DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
        End If
    End Sub

    Protected Sub SaveGridLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            velvatix.UI.DGVExtension.SaveLayout(GridEX1, _layoutCode)
            Return
        End If
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            velvatix.UI.DGVExtension.SaveLayout(GridEX1, $"Layout_QD_{_qd.QdId}")
        Else
            velvatix.UI.DGVExtension.SaveLayout(GridEX1, IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same keys as LoadLayout, except that the default case hands "cmnResetLayout"
    ''' to the base handler instead of resetting "LQ" here.
    ''' </summary>
    Private Sub ResetLayout()
        If Not String.IsNullOrEmpty(_layoutCode) Then
            velvatix.UI.DGVExtension.ResetLayout(GridEX1, _layoutCode)
            Return
        End If
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            velvatix.UI.DGVExtension.ResetLayout(GridEX1, $"Layout_QD_{_qd.QdId}")
        Else
            MyBase.RouteCommand("cmnResetLayout")
        End If
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        ' Each recognised dialog type is handled and then leaves. A cancelled ValueSelector is
        ' dropped, and only an accepted one with a different name reaches the base handler.
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim _aVS As ValueSelector = Sender
                If _aVS.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If _aVS.Name = "SelectUser" Then
                        Dim _userID = _aVS.ReturnID
                        LQList.UnlockTransForUser(_userID)
                        SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Locking transactions of user {0} are cleared"), _userID)
                        RefreshUIPart()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
                Exit Sub
            End If

            ' On OK the split dialog's message is shown, the grid is updated and the part is put
            ' in the Amend stage.
            If TypeOf (Sender) Is LQSplitDialog Then
                Dim _LQSplitDialog As LQSplitDialog = Sender
                If _LQSplitDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    SendMsg(_LQSplitDialog.msg)
                    GridEX1.Update()
                    _uiStage = PartStages.Amend
                Else
                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("SplitAbort"))
                End If
                Exit Sub
            End If

            If TypeOf (Sender) Is ConfirmDialog Then
                Dim _b As ConfirmDialog = Sender
                ' OK on the "Close" confirmation calls MyBase.Close directly, skipping the dirty
                ' check in this class's Close.
                If _b.Name = "Close" AndAlso _b.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    MyBase.Close()
                End If
                Exit Sub
            End If

            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
