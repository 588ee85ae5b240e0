' Lists the loan transactions of one contract in a grid and routes toolbar commands that open,
' create, delete, lock, transfer in or export them. The constructor fixes the contract in _ctr and
' loads _List, the Load handler restores the grid layout, and RefreshUIPart reloads and rebinds
' whenever the contract changes or a command finishes. Several commands run as chains of dialogs:
' RouteCommand opens a ValueSelector or ConfirmDialog, and DialogClosed acts on its result.
' Locking takes two steps, ConfirmDialog then ApprovalDlg, before each transaction is approved.
' _ctr and _List are the state every step shares.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports System.Linq
Imports velvatix.BO.LA
Imports velvatix.BO.RE

Namespace LA
Public Partial Class LTNQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column layout used when none is saved. The three-part formats show positives, negatives and
    ''' zero in turn, so 1234.5 shows as "1,234.50" and 0 as "-"; Interest has no thousands
    ''' grouping. Value1 to Value5 start hidden, and SetLevelLabel renames them.
    ''' </summary>
    Public Shared GridExCol_LTN As GridExCol() = {
        New GridExCol("Treference"), New GridExCol("InterestPrd"), New GridExCol("InterestDate"), New GridExCol("PayDate"),
        New GridExCol("Interest", "", "#.00;-#.00;-", AggregateFunction.None),
        New GridExCol("Amount", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("TransAmount", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum), New GridExCol("ConvCode"), New GridExCol("Descriptn"),
        New GridExCol("TxnStatus"),
        New GridExCol("Value1", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("Value2", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("Value3", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("Value4", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("Value5", "", "#,###.00;-#,###.00;-", AggregateFunction.Sum) With {._hide = True},
        New GridExCol("Nclt0"), New GridExCol("Nclt1"), New GridExCol("Nclt2"), New GridExCol("Nclt3"), New GridExCol("Nclt4"),
        New GridExCol("Nclt5"), New GridExCol("Nclt6"), New GridExCol("Nclt7"),
        New GridExCol("Nclt8"), New GridExCol("Nclt9")}

    ''' <summary>The contract whose transactions are shown ("_#NA#_": none chosen yet).</summary>
    Private _ctr As String

    ''' <summary>Opens on the contract the id names; without one, the contract is asked for.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' With no args or an empty ID, _ctr gets the "_#NA#_" marker, and the next line still
        ' loads the list for that value.
        _ctr = If(args Is Nothing OrElse String.IsNullOrEmpty(args.ID), "_#NA#_", args.ID)
        _List = LTNInfoList.GetLTNInfoListByContract(_ctr)
    End Sub

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Loan Transaction Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' For contract C001 this gives "Contract:C001"; with none chosen it gives
            ' "Contract:_#NA#_".
            Return String.Format("Contract:{0}", _ctr)
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LTN")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' The same fixed id is the localization key used by the layout fallback in the Load
        ' handler.
        Return "LTNQUI"
    End Function

    Public ReadOnly Property GetCtrInfo As CTRInfo
        Get
            ' Looks the contract up again on every read, so it follows later changes to _ctr.
            Return CTRInfoList.GetCTRInfo(_ctr)
        End Get
    End Property

    Private Sub LTNQUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Tries the saved layout first. If loading or decorating throws, the default layout is
        ' rebuilt from GridExCol_LTN and localized; a failure there is only logged, and loading
        ' goes on.
        Try
            DGVExtension.LoadLayout(GridEX1, Me.IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_LTN)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_LTN)
                Localization.Localize(GridEX1, Me.GetIdValue.ToString)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_LTN)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try

        ' Runs after the layout step, so filters are cleared and the first cell selected whichever
        ' layout was used. SetLevelLabel comes last, so its captions replace the localized
        ' headers.
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        SetLevelLabel()
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnQuery.Visible = True
    End Sub

    ''' <summary>
    ''' Sets header captions from the LEX settings, and an empty setting keeps the current header.
    ''' One try covers every line, so the first exception skips all later captions and is only
    ''' logged.
    ''' </summary>
    Private Sub SetLevelLabel()
        Try
            Dim aLex As LEX = LEX.GetLEX()

            'Now set the columns labels
            If String.IsNullOrEmpty(aLex.Value1) = False Then GridEX1.Columns("Value1").HeaderText = aLex.Value1
            If String.IsNullOrEmpty(aLex.Value2) = False Then GridEX1.Columns("Value2").HeaderText = aLex.Value2
            If String.IsNullOrEmpty(aLex.Value3) = False Then GridEX1.Columns("Value3").HeaderText = aLex.Value3
            If String.IsNullOrEmpty(aLex.Value4) = False Then GridEX1.Columns("Value4").HeaderText = aLex.Value4
            If String.IsNullOrEmpty(aLex.Value5) = False Then GridEX1.Columns("Value5").HeaderText = aLex.Value5
            If String.IsNullOrEmpty(aLex.LexExtDate1) = False Then GridEX1.Columns("ExtDate1").HeaderText = aLex.LexExtDate1
            If String.IsNullOrEmpty(aLex.LexExtDate2) = False Then GridEX1.Columns("ExtDate2").HeaderText = aLex.LexExtDate2
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' With no contract chosen, the contract selector opens instead. Its OK result comes back
        ' through DialogClosed, which sets _ctr and calls this method again.
        If _ctr = "_#NA#_" Then
            RouteCommand("Query")
        Else
            Dim ctrCode As String = _ctr
            Dim foundCtr As CTRInfo = Nothing
            ' A code that is not a known contract loads the list from _dic instead of by contract.
            If CTRInfoList.ContainsCode(ctrCode, foundCtr) Then
                _List = LTNInfoList.GetLTNInfoListByContract(_ctr)
            Else 'UnderlyingINs Enquiry
                _List = LTNInfoList.GetLTNInfoListByDic(_dic)
            End If

            BindBO()
            DGVExtension.SetFirstCurrentCell(GridEX1)
            UIReset()
        End If
        ' Resets the cursor in both branches, undoing the wait cursor set by FlexcelOuput.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' If no current row is bound to data, raises the business rule stop with a message. Any
    ''' exception from here is caught in RouteCommand or DialogClosed and shown with SendMsg.
    ''' </summary>
    Private Function GetCurrentLTN() As LTNInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DirectCast(DGVExtension.DataRow(GridEX1.CurrentRow), LTNInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a transaction to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Checked rows win over the current row: three checked rows give three items. With none
    ''' checked, the list holds just the current-row result.
    ''' </summary>
    Private Function GetSelectedLTNs() As List(Of LTNInfo)
        Dim lstLTNs As New List(Of LTNInfo)
        For Each grow In DGVExtension.GetCheckedRows(GridEX1)
            If grow IsNot Nothing AndAlso DGVExtension.DataRow(grow) IsNot Nothing AndAlso
                TypeOf (DGVExtension.DataRow(grow)) Is LTNInfo Then
                lstLTNs.Add(DirectCast(DGVExtension.DataRow(grow), LTNInfo))
            End If
        Next

        If lstLTNs.Count = 0 Then lstLTNs.Add(GetCurrentLTN())
        Return lstLTNs
    End Function

    ''' <summary>
    ''' Exports the whole list, not only the selection, to the contract's template. An empty list or
    ''' a contract with no template stops with a message before the cursor changes.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        If DirectCast(_List, LTNInfoList).Count = 0 Then
            SendMsg("The list is empty")
            Exit Sub
        End If

        Dim ContrTmpltName As String = CTRInfoList.GetCTRInfo(_ctr).ContrTemplate
        If String.IsNullOrEmpty(ContrTmpltName) Then
            SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Turns the list into one table named "LTN" and passes it, with the template name and the
        ' command ("Report" or "Excel"), to FlexcelOuput_WithData.
        Dim LtnTable As DataTable = List2Table.CreateTable(DirectCast(_List, LTNInfoList))
        LtnTable.TableName = "LTN"

        Dim DtList As New List(Of DataTable)
        DtList.Add(LtnTable)
        FlexcelOuput_WithData(DtList, ContrTmpltName, cmd)
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        ' Any exception in a branch ends the command and is shown with SendMsg, so the checks in
        ' Examine, Amend and the others act as guards.
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Query", "NavPosition"
                    ' The selector is named after cmd, which is how DialogClosed later tells a
                    ' contract choice apart from other selectors.
                    ValueSelector.SelectValue("CTR", CType(Me, Control), SatResourceProxy.ResStr("Select a contract"), cmd)
                Case "Examine"
                    SendCmd("LTN", GetCurrentLTN().LineId)
                Case "Amend", "AmendDetails"
                    Dim aLTNInfo As LTNInfo = GetCurrentLTN()
                    ' The cut-off check on the list item runs before the full transaction is
                    ' loaded. If either check throws, the editor is never opened.
                    aLTNInfo.CheckOpenTimeBeforeEditing() 'raise error if amending is rejected due to the cut off closing process             
                    Dim toAmend As LTN = LTN.GetLTN(aLTNInfo.LineId)
                    toAmend.CheckStatusBeforeEditing()
                    SendCmd("LTN", toAmend)
                Case "Create"
                    ' Needs a chosen contract, because the new transaction takes _ctr as its CtrNo
                    ' and is committed with ApplyEdit before it goes to the editor.
                    If _ctr = "_#NA#_" Then Exit Sub 'not suitable for underlying ins enquiry                                                                
                    Dim toCreate As LTN = LTN.NewLTN(0)
                    toCreate.CtrNo = _ctr
                    toCreate.ApplyEdit()
                    SendCmd("LTN", toCreate)
                Case "Delete"
                    Dim aLstConvInfo As List(Of LTNInfo) = GetSelectedLTNs()
                    ' Only asks for confirmation; the deleting is done in DialogClosed under the
                    ' "Delete" name. The count fills {0}, so 3 rows read "Delete 3 selected
                    ' transactions ?".
                    ConfirmDialog.Confirm1(cmd, aLstConvInfo, Me, SatResourceProxy.ResStr("Delete {0} selected transactions ?"), aLstConvInfo.Count)
                Case "TransferIn"
                    ' The transfer-in dialog is keyed on LineId, with the auto-index start and
                    ' seed set to -1. The list is refreshed after ShowDialog.
                    Dim aTIDL As TIDL(Of LTN) = New TIDL(Of LTN)("LineId", LTN.BlankLTN, SatResourceProxy.ResStr("TransferInPrompt"))
                    aTIDL._autoIndexColumn = "LineId"
                    aTIDL._start = -1
                    aTIDL._seed = -1
                    aTIDL.ShowDialog()
                    RefreshUIPart()
                Case "Lock"
                    Dim aLstLTNInfo As List(Of LTNInfo) = GetSelectedLTNs()
                    ' First step of locking: on OK, DialogClosed opens the ApprovalDlg with the
                    ' same list.
                    ConfirmDialog.Confirm1(cmd, aLstLTNInfo, Me, SatResourceProxy.ResStr("Locking a transaction means close it for further editing. Process?"))
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Dispatches on the dialog type. A ValueSelector that returns anything other than OK is
    ''' dropped without reaching the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                With DirectCast(Sender, ValueSelector)
                    If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        If .Name = "Query" OrElse .Name = "NavPosition" Then
                            Dim strRet As String = .ReturnID
                            ' An empty return or the contract already shown changes nothing; any
                            ' other id replaces _ctr and reloads.
                            If Not String.IsNullOrEmpty(strRet) AndAlso Not strRet.Equals(_ctr) Then
                                _ctr = strRet
                                RefreshUIPart()
                            End If
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                        Exit Sub
                    End If
                End With
            ElseIf TypeOf Sender Is ApprovalDlg Then
                ' Reloads each transaction and approves it with the entered notes. Each item has
                ' its own try, so one failure adds a "Cannot lock" text plus the error and the
                ' rest still run; all results are joined into one message.
                Dim aApproveDlg As ApprovalDlg = DirectCast(Sender, ApprovalDlg)
                If aApproveDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim retMsg As String = String.Empty
                    Dim lstApproveData As List(Of LTNInfo) = DirectCast(aApproveDlg.GetAttachedData(), List(Of LTNInfo))
                    For Each aLTNInfo As LTNInfo In lstApproveData
                        Try
                            Dim aLTN As LTN = LTN.GetLTN(aLTNInfo.LineId)
                            aLTN.Approve(aApproveDlg.NotesTextBox.Text) 'approve LTN raise error if not authorised
                            retMsg &= String.Format(SatResourceProxy.ResStr("Transaction '{0}' has been locked."), aLTNInfo.LineId)
                        Catch ex As Exception
                            retMsg &= String.Format(SatResourceProxy.ResStr("Cannot lock transaction '{0}'."), aLTNInfo.LineId)
                            retMsg &= ex.Message
                        End Try
                    Next
                    SendMsg(retMsg)
                    RefreshUIPart()
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                ' Lock and Delete act only on OK. Any other name, or a cancelled dialog, falls
                ' through to the base handler after the With block.
                With DirectCast(Sender, ConfirmDialog)
                    Select Case .Name
                        Case "Lock"
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim lstLTNToApprove As List(Of LTNInfo) = DirectCast(.GetAttachedData, List(Of LTNInfo))
                                ' The approval dialog gets the confirmed list and a default note,
                                ' and its result comes back to the ApprovalDlg branch above.
                                Dim aApprovalDlg As ApprovalDlg = New ApprovalDlg(Me)
                                aApprovalDlg._attachedData = lstLTNToApprove
                                aApprovalDlg.NotesTextBox.Text = "Lock transaction"
                                aApprovalDlg.Show()
                                Exit Sub
                            End If
                        Case "Delete"
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                Dim lstConvInfo As List(Of LTNInfo) = DirectCast(.GetAttachedData, List(Of LTNInfo))
                                ' Each selected transaction is checked again against the cut-off
                                ' and its status before deletion. A failure is only logged, so the
                                ' user sees no message for rows that were not deleted.
                                For Each aConvInfo As LTNInfo In lstConvInfo
                                    Try
                                        aConvInfo.CheckOpenTimeBeforeEditing() 'raise error if amending is rejected due to the cut off closing process
                                        Dim toDelete As LTN = LTN.GetLTN(aConvInfo.LineId)
                                        toDelete.CheckStatusBeforeEditing()
                                        LTN.DeleteLTN(toDelete.LineId)
                                    Catch ex As Exception
                                        TextLogger.Log(ex)
                                    End Try
                                Next
                                RefreshUIPart()
                                Exit Sub
                            End If
                    End Select
                End With
                MyBase.DialogClosed(Sender, e)
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
