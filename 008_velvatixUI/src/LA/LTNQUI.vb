' Shows the loan transactions of one contract in a grid and turns menu commands into create,
' examine, amend, delete, lock, transfer-in and report actions on them. The field _ctr holds the
' current contract code; the value "_#NA#_" means no contract is chosen yet, and refreshing then
' opens a contract selector instead of loading data. RouteCommand opens dialogs (ValueSelector,
' ConfirmDialog, ApprovalDlg) and passes the selection along as attached data. DialogClosed
' handles their results: a chosen contract updates _ctr and refreshes, a confirmed Lock opens an
' approval dialog whose OK locks each transaction, and a confirmed Delete removes each one.
Namespace LA
Public Class LTNQUI

#Region "OVERRIDES"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Loan Transaction Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' Shows the raw contract code, so before a contract is picked this reads
            ' "Contract:_#NA#_".
            Return String.Format("Contract:{0}", _ctr)
        End Get
    End Property
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LTN", False, Nothing)
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "LTNQUI"
    End Function

    Public ReadOnly Property GetCtrInfo() As BO.RE.CTRInfo
        Get
            ' Looked up again on every read; nothing is cached here.
            Return velvatix.BO.RE.CTRInfoList.GetCTRInfo(_ctr)
        End Get
    End Property


#End Region
#Region "Ctor"
    ''' <summary>
    ''' Shared column definitions used by both layout paths in the load handler. The format
    ''' "#,###.00;-#,###.00;-" has positive, negative and zero sections, so 1234.5 shows as
    ''' "1,234.50", -1234.5 as "-1,234.50" and 0 as "-". Amount and Value1 to Value5 are summed but
    ''' start hidden.
    ''' </summary>
    Public Shared GridExCol_LTN() As ListViewExtension.GridExCol

    Shared Sub New()

        GridExCol_LTN = {New ListViewExtension.GridExCol("Treference", False), _
                            New ListViewExtension.GridExCol("InterestPrd", False), _
                            New ListViewExtension.GridExCol("InterestDate", False), _
                            New ListViewExtension.GridExCol("PayDate", False), _
                            New ListViewExtension.GridExCol("Interest", "", "#.00;-#.00;-", velvatix.UI.AggregateFunction.None, False), _
                            New ListViewExtension.GridExCol("Amount", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("TransAmount", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False), _
                            New ListViewExtension.GridExCol("ConvCode", False), _
                            New ListViewExtension.GridExCol("Descriptn", False), _
                            New ListViewExtension.GridExCol("TxnStatus", False), _
                            New ListViewExtension.GridExCol("Value1", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("Value2", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("Value3", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("Value4", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("Value5", "", "#,###.00;-#,###.00;-", velvatix.UI.AggregateFunction.Sum, False) With {._hide = True}, _
                            New ListViewExtension.GridExCol("Nclt0", False), _
                            New ListViewExtension.GridExCol("Nclt1", False), _
                            New ListViewExtension.GridExCol("Nclt2", False), _
                            New ListViewExtension.GridExCol("Nclt3", False), _
                            New ListViewExtension.GridExCol("Nclt4", False), _
                            New ListViewExtension.GridExCol("Nclt5", False), _
                            New ListViewExtension.GridExCol("Nclt6", False), _
                            New ListViewExtension.GridExCol("Nclt7", False), _
                            New ListViewExtension.GridExCol("Nclt8", False), _
                            New ListViewExtension.GridExCol("Nclt9", False)}

    End Sub

    Private Sub LTNQUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' First tries the layout saved in the isolated file. If loading or decorating throws, it
        ' builds a default layout instead: global grid settings, columns arranged from
        ' GridExCol_LTN, headers localized under the id "LTNQUI", then decoration. A failure in
        ' the default path is only logged, so the part still opens.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_LTN)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_LTN)
                Localization.Localize(GridEX1, GetIdValue.ToString())
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_LTN)
            Catch exx As Exception
                Helper.TextLogger.Log(exx)
            End Try
        End Try
        ' Runs after either layout path, so filters stored in a saved layout never hide rows when
        ' the part opens.
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)

        ' Runs after layout and localization, so custom header names from LEX replace the
        ' localized headers.
        SetLevelLabel()

        Me._specButtons.btnNavPosition.Visible = True
        Me._specButtons.btnQuery.Visible = True
    End Sub

    Private Sub SetLevelLabel()
        Try
            ' A header changes only when its LEX text is non-empty; otherwise it keeps its
            ' existing text. Any exception, such as a missing column, stops the remaining header
            ' updates and is only logged.
            Dim alex As velvatix.BO.LA.LEX = velvatix.BO.LA.LEX.GetLEX
            If Not String.IsNullOrEmpty(alex.Value1) Then

                GridEX1.Columns("Value1").HeaderText = alex.Value1
            End If
            If Not String.IsNullOrEmpty(alex.Value2) Then
                GridEX1.Columns("Value2").HeaderText = alex.Value2
            End If
            If Not String.IsNullOrEmpty(alex.Value3) Then
                GridEX1.Columns("Value3").HeaderText = alex.Value3
            End If
            If Not String.IsNullOrEmpty(alex.Value4) Then
                GridEX1.Columns("Value4").HeaderText = alex.Value4
            End If
            If Not String.IsNullOrEmpty(alex.Value5) Then
                GridEX1.Columns("Value5").HeaderText = alex.Value5
            End If
            If Not String.IsNullOrEmpty(alex.LexExtDate1) Then
                GridEX1.Columns("ExtDate1").HeaderText = alex.LexExtDate1
            End If
            If Not String.IsNullOrEmpty(alex.LexExtDate2) Then
                GridEX1.Columns("ExtDate2").HeaderText = alex.LexExtDate2
            End If
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
    End Sub

#End Region

#Region "UI"

    Public Overrides Sub RefreshUIPart()

        ' With no contract chosen, this opens the contract selector; once the user picks a
        ' contract, DialogClosed sets _ctr and calls this method again.
        If _ctr = "_#NA#_" Then
            RouteCommand("Query")
        Else
            ' A code found in the contract list loads that contract's transactions. Any other
            ' value loads the list by _dic instead.
            If velvatix.BO.RE.CTRInfoList.ContainsCode(_ctr, Nothing) Then
                _List = velvatix.BO.LA.LTNInfoList.GetLTNInfoListByContract(_ctr)
            Else
                _List = velvatix.BO.LA.LTNInfoList.GetLTNInfoListByDic(_dic)
            End If
            BindBO()
            DGVExtension.SetFirstCurrentCell(GridEX1)
            MyBase.UIReset()
        End If
        ' The cursor is reset on both branches, including after a query or report left it as a
        ' wait cursor.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    Private Function GetCurrentLTN() As BO.LA.LTNInfo
        ' Uses the data object behind the grid's current row. With no current row, a business-rule
        ' stop is raised with the prompt. Callers such as Examine and Amend use the result
        ' directly.
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            Helper.ExceptionThower.BusinessRuleStop("Please select a transaction to work with")
        End If
        Return Nothing
    End Function

    Private Function GetSelectedLTNs() As List(Of BO.LA.LTNInfo)
        Dim l As New List(Of BO.LA.LTNInfo)
        ' Only checked rows whose data object is an LTNInfo are collected; other row types are
        ' skipped.
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing Then
                If TypeOf (DGVExtension.DataRow(row)) Is BO.LA.LTNInfo Then
                    l.Add(DGVExtension.DataRow(row))
                End If
            End If
        Next
        ' With nothing checked, the current row acts as a selection of one, so Delete and Lock
        ' also work on a single focused row.
        If l.Count = 0 Then l.Add(GetCurrentLTN())
        Return l
    End Function

    Private Sub FlexcelOuput(ByVal cmd As String)
        ' Both guards return before the wait cursor is set. The template comes from the current
        ' contract's ContrTemplate.
        If _List.Count = 0 Then SendMsg("The list is empty") : Return
        Dim template As String = velvatix.BO.RE.CTRInfoList.GetCTRInfo(_ctr).ContrTemplate
        If String.IsNullOrEmpty(template) Then
            SendMsg(Helper.SatResourceProxy.ResStr("Contract template is not defined")) : Return
        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' The transaction list becomes the only table handed to the output routine, named "LTN",
        ' together with the template and the command ("Report" or "Excel").
        Dim ltntable As DataTable = velvatix.BO.List2Table.CreateTable(_List, "")
        ltntable.TableName = "LTN"

        Dim dts As New List(Of DataTable)
        dts.Add(ltntable)

        FlexcelOuput_WithData(dts, template, cmd, Nothing)
    End Sub

#End Region

#Region "MENU BAR Etc"

    ''' <summary>
    ''' Every exception raised by a command is shown to the user through SendMsg rather than
    ''' propagated.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Try
            Select Case cmd
                Case "Query", "NavPosition"
                    ' The command is passed to the selector, and DialogClosed recognises the
                    ' returned selector by its Name being "Query" or "NavPosition".
                    velvatix.UI.ValueSelector.SelectValue("CTR", Me, Helper.SatResourceProxy.ResStr("Select a contract"), cmd, Nothing, Nothing, "")
                Case "Examine"
                    Me.SendCmd("LTN", GetCurrentLTN.LineId)
                Case "Amend", "AmendDetails"
                    Dim linfo As BO.LA.LTNInfo = GetCurrentLTN()
                    ' Two checks run before the editor opens: the open time on the grid row, then
                    ' the status on the freshly loaded full transaction.
                    linfo.CheckOpenTimeBeforeEditing()
                    Dim lo = BO.LA.LTN.GetLTN(linfo.LineId)
                    lo.CheckStatusBeforeEditing()
                    Me.SendCmd("LTN", lo)
                Case "Create"
                    ' Create is ignored until a contract is selected. The new transaction is tied
                    ' to the current contract before being sent to the editor.
                    If _ctr = "_#NA#_" Then Return
                    Dim lo = BO.LA.LTN.NewLTN(0)
                    lo.CtrNo = _ctr
                    lo.ApplyEdit()
                    Me.SendCmd("LTN", lo)
                Case "Delete"
                    Dim sel = GetSelectedLTNs()

                    ' The selection travels with the confirmation as attached data; DialogClosed
                    ' reads it back when the dialog closes with OK.
                    ConfirmDialog.Confirm1(cmd, _
                                           sel, Me, Helper.SatResourceProxy.ResStr("Delete {0} selected transactions ?"), _
                                           sel.Count)
                Case "TransferIn"
                    ' Shown modally, so the refresh below runs only after the transfer-in dialog
                    ' closes, whatever its result.
                    Dim ss As New velvatix.UI.TIDL(Of BO.LA.LTN)("LineId", BO.LA.LTN.BlankLTN, Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                    ss._autoIndexColumn = "LineId"
                    ss._start = -1
                    ss._seed = -1
                    ss.ShowDialog()
                    RefreshUIPart()
                Case "Lock"
                    Dim sel = GetSelectedLTNs()
                    ' Confirming only opens the approval dialog; the locking itself happens when
                    ' that dialog returns OK.
                    ConfirmDialog.Confirm1(cmd, sel, Me, Helper.SatResourceProxy.ResStr("Locking a transaction means close it for further editing. Process?"))
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim vv As ValueSelector = Sender
                If vv.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vv.Name = "Query" OrElse vv.Name = "NavPosition" Then
                        Dim r = vv.ReturnID
                        ' Refreshes only when an OK result returns a non-empty code that differs
                        ' from the current one, so picking the same contract again does not
                        ' reload.
                        If Not String.IsNullOrEmpty(r) AndAlso Not r.Equals(_ctr) Then
                            _ctr = r
                            RefreshUIPart()
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
                Return
            ElseIf TypeOf (Sender) Is ApprovalDlg Then
                Dim dlg As ApprovalDlg = Sender
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim msg As String = String.Empty
                    Dim ltnli As List(Of BO.LA.LTNInfo) = dlg.GetAttachedData
                    ' Each transaction is reloaded and approved separately. A failure is added to
                    ' the message and the loop continues, so one summary message reports every
                    ' outcome.
                    For Each li In ltnli
                        Try
                            Dim lo = BO.LA.LTN.GetLTN(li.LineId)
                            lo.Approve(dlg.NotesTextBox.Text)
                            msg &= String.Format(Helper.SatResourceProxy.ResStr("Transaction '{0}' has been locked."), li.LineId)
                        Catch ex As Exception
                            msg &= String.Format(Helper.SatResourceProxy.ResStr("Cannot lock transaction '{0}'."), li.LineId)
                            msg &= ex.Message
                        End Try
                    Next
                    SendMsg(msg)
                    RefreshUIPart()
                End If
                Return
            ElseIf TypeOf (Sender) Is ConfirmDialog Then

                Dim cf As ConfirmDialog = Sender
                If cf.Name = "Lock" AndAlso cf.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                    Dim ltnli As List(Of BO.LA.LTNInfo) = cf.GetAttachedData()
                    ' Created with this part as owner and shown modelessly, so its OK result is
                    ' handled by the ApprovalDlg branch above. The notes box is prefilled with
                    ' "Lock transaction".
                    Dim dlg As New velvatix.UI.ApprovalDlg(Me)
                    dlg._attachedData = ltnli
                    dlg.NotesTextBox.Text = "Lock transaction"
                    dlg.Show()
                ElseIf cf.Name = "Delete" AndAlso cf.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim ltnli As List(Of BO.LA.LTNInfo) = cf.GetAttachedData()
                    ' Each transaction passes the same two checks as Amend before deletion. A
                    ' failed check or delete is only logged, not reported to the user, and the
                    ' list is refreshed afterwards either way.
                    For Each li In ltnli
                        Try
                            li.CheckOpenTimeBeforeEditing()
                            Dim ltn = BO.LA.LTN.GetLTN(li.LineId)
                            ltn.CheckStatusBeforeEditing()
                            BO.LA.LTN.DeleteLTN(ltn.LineId)
                        Catch ex As Exception
                            Helper.TextLogger.Log(ex)
                        End Try
                    Next
                    RefreshUIPart()
                Else

                    MyBase.DialogClosed(Sender, e)
                End If
                Return
            End If
            ' Any other dialog type is left to the base class.
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

#End Region

End Class
End Namespace
