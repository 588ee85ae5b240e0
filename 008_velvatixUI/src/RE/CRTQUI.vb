' Shows the contract list in a grid and runs contract commands on the current row or on the
' checked rows. The shared constructor builds two column sets. GridExCol_CTRQ lays out the main
' grid, and GridExCol_ARJQ lays out the journal-line preview dialog. Release and Issue work in two
' steps: RouteCommand opens a ConfirmDialog named after the command, with the selected contracts
' attached, and DialogClosed performs the state change once the user confirms. After each
' state-changing command, RefreshUIPart reloads the list and rebinds the grid.
Imports System
Imports System.Collections.Generic
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.RE


Namespace RE

Partial Public Class CRTQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Runs once for the type, before any instance loads, so every instance of the part shares the
    ''' same column definitions.
    ''' </summary>
    Shared Sub New()
        ' Only Amount has a format and an aggregate (Sum); the other columns take just a name, or
        ' a name and a second code.
        GridExCol_CTRQ = {
                        New GridExCol("ContrStatus"),
                        New GridExCol("Trans"),
                        New GridExCol("ContractId"),
                        New GridExCol("Title"),
                        New GridExCol("ContrDate"),
                        New GridExCol("ClientId"),
                        New GridExCol("ClientName"),
                        New GridExCol("PropertyId", "PRO"),
                        New GridExCol("EmplId", "EMP"),
                        New GridExCol("StartDate"),
                        New GridExCol("EndDate"),
                        New GridExCol("Amount", String.Empty, Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum),
                        New GridExCol("ConvCode"),
                        New GridExCol("AnalO0"),
                        New GridExCol("AnalO1"),
                        New GridExCol("AnalO2"),
                        New GridExCol("AnalO3"),
                        New GridExCol("AnalO4"),
                        New GridExCol("AnalO5"),
                        New GridExCol("AnalO6"),
                        New GridExCol("AnalO7"),
                        New GridExCol("AnalO8"),
                        New GridExCol("AnalO9"),
                        New GridExCol("PaymtTerms"),
                        New GridExCol("PaymtDesc")
                   }

        ' The columns for the PreviewPlan dialog. JrnalLine is counted, not summed, and its format
        ' "000;000;-" pads counts to three digits and shows "-" for zero (for example, 7 becomes
        ' "007"). ConvRate is averaged, because a sum of rates has no meaning.
        GridExCol_ARJQ = {
                        New GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count),
                        New GridExCol("Treference"),
                        New GridExCol("Period"),
                        New GridExCol("TransDate", String.Empty, Context.velvatixContext.FormatStr_Date()),
                        New GridExCol("DueDate", True),
                        New GridExCol("Descriptn", True),
                        New GridExCol("D_C"),
                        New GridExCol("SAmount", String.Empty, Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum),
                        New GridExCol("SOtherAmt", String.Empty, Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum),
                        New GridExCol("ConvCode"),
                        New GridExCol("ConvRate", String.Empty, Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Average),
                        New GridExCol("PropertyId"),
                        New GridExCol("ContractId"),
                        New GridExCol("ClientId")
                    }

    End Sub

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Contract", False)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Contract List")
        End Get
    End Property

    ''' <summary>
    ''' Returns the same constant for every instance, whatever list is loaded.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "CTRQUI"
    End Function

    ''' <summary>
    ''' Tries the saved layout first. If loading or decorating it throws, the grid is rebuilt from
    ''' GridExCol_CTRQ and then localized. Failures in that fallback are only logged, and the rest
    ''' of the method still runs.
    ''' </summary>
    Private Sub CTRQUI_Load(sender As Object, e As System.EventArgs)
        Try
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_CTRQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_CTRQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_CTRQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell()
        Me._specButtons.btnQuery.Visible = False
        UIFieldAuthorizator.Apply(Me.GridEX1)
        ' Runs after the layout steps, so label headers are assigned last.
        DecorateColLabel()
        Me.GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
    End Sub

    ''' <summary>
    ''' Copies label text from RELAB onto the extension columns. The index is shifted by one:
    ''' CtrExtDesc0 goes to ExtDesc01, and CtrExtDesc9 goes to ExtDesc10. An empty label leaves the
    ''' existing header. An exception, such as a missing column, skips every rename after it and is
    ''' swallowed.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim theLabels As BO.RE.RELAB = BO.RE.RELAB.GetLBL()
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc0) Then Me.GridEX1.Columns("ExtDesc01").HeaderText = theLabels.CtrExtDesc0
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc1) Then Me.GridEX1.Columns("ExtDesc02").HeaderText = theLabels.CtrExtDesc1
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc2) Then Me.GridEX1.Columns("ExtDesc03").HeaderText = theLabels.CtrExtDesc2
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc3) Then Me.GridEX1.Columns("ExtDesc04").HeaderText = theLabels.CtrExtDesc3
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc4) Then Me.GridEX1.Columns("ExtDesc05").HeaderText = theLabels.CtrExtDesc4
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc5) Then Me.GridEX1.Columns("ExtDesc06").HeaderText = theLabels.CtrExtDesc5
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc6) Then Me.GridEX1.Columns("ExtDesc07").HeaderText = theLabels.CtrExtDesc6
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc7) Then Me.GridEX1.Columns("ExtDesc08").HeaderText = theLabels.CtrExtDesc7
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc8) Then Me.GridEX1.Columns("ExtDesc09").HeaderText = theLabels.CtrExtDesc8
            If Not String.IsNullOrEmpty(theLabels.CtrExtDesc9) Then Me.GridEX1.Columns("ExtDesc10").HeaderText = theLabels.CtrExtDesc9
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Invalidates the CTRInfoList cache before fetching, then rebinds, resets the current cell and
    ''' UI state, and restores the normal cursor.
    ''' </summary>
    Public Overloads Overrides Sub RefreshUIPart()
        BO.RE.CTRInfoList.InvalidateCache()
        Me._List = BO.RE.CTRInfoList.GetCTRInfoList()
        BindBO()
        GridEX1.SetFirstCurrentCell()
        UIReset()
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

#Region "Command"

    ''' <summary>
    ''' Returns the grid's current row as CTRInfo. If there is no row, or the row has no data item,
    ''' it calls BusinessRuleStop with the prompt and returns Nothing.
    ''' </summary>
    Private Function GetCurrentContract() As BO.RE.CTRInfo
        If Me.GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
            Return CType(GridEX1.CurrentRow.DataRow, BO.RE.CTRInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a Contract to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Checked rows take precedence, and rows whose data item is not CTRInfo are skipped. If
    ''' nothing usable is checked, the current contract is used, so the list always holds exactly
    ''' one entry from GetCurrentContract in that case. For example, three checked rows give three
    ''' contracts, and zero checked rows give the current one.
    ''' </summary>
    Private Function GetSelectedContracts() As List(Of BO.RE.CTRInfo)
        Dim lst As New List(Of BO.RE.CTRInfo)

        For Each nr As Gizmox.WebGUI.Forms.DataGridViewRow In Me.GridEX1.GetCheckedRows
            If nr IsNot Nothing AndAlso nr.DataRow IsNot Nothing AndAlso TypeOf nr.DataRow Is BO.RE.CTRInfo Then
                lst.Add(CType(nr.DataRow, BO.RE.CTRInfo))
            End If
        Next
        If lst.Count = 0 Then
            lst.Add(GetCurrentContract())
        End If
        Return lst
    End Function

    ''' <summary>
    ''' Loads the full CTR only to read its template. An empty template sends a message and produces
    ''' no output.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim theContractInfo As BO.RE.CTRInfo = GetCurrentContract()
        Dim cc As BO.RE.CTR = BO.RE.CTR.GetCTR(theContractInfo.ContractId)
        Dim tpl As String = cc.ContrTemplate
        If String.IsNullOrEmpty(tpl) Then
            SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Exit Sub
        End If
        FlexcelOuput(cmd, tpl)
    End Sub

    ''' <summary>
    ''' The current contract and its CTR are fetched again here, because this overload receives only
    ''' the command and the template. Any cmd other than "Print" or "Excel" just toggles the cursor.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim theContractInfo As BO.RE.CTRInfo = GetCurrentContract()
        Dim cc As BO.RE.CTR = BO.RE.CTR.GetCTR(theContractInfo.ContractId)
        ' The same report data serves both outputs: it goes to the DGUI command for Print and to
        ' FlexelReporter for Excel.
        Dim data As List(Of DataTable) = cc.GetMyReportDataset(True)
        Dim fileName As String
        If cmd = "Print" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = data})
        ElseIf cmd = "Excel" Then
            fileName = BO.FlexelReporter.CreateReport(data, _template, Nothing)
            ' Opens the generated file, then reports it using the template name for {0}.
            Process_Start(fileName)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        End If
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Any exception from a case is caught and sent as a message, and the cursor is reset
    ''' afterwards. This also clears the wait cursor if FlexcelOuput throws midway.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

        Try
            Select Case cmd
                Case "Examine"
                    SendCmd("CTR", GetCurrentContract.ContractId)
                Case "Release"
                    Dim cis As List(Of BO.RE.CTRInfo) = GetSelectedContracts()
                    ' Joins the contract ids for the confirmation text, for example ids C1 and C2
                    ' give "C1,C2".
                    Dim signature As String = String.Join(",", cis.Select(Function(inf) inf.ContractId).ToArray())

                    ' Nothing is released here. The dialog carries cmd as its name and cis as
                    ' attached data, and DialogClosed picks both up.
                    ConfirmDialog.Confirm1(cmd, cis, Me,
                                           SatResourceProxy.ResStr("Release contract(s) {0} to issuing stage?"),
                                           signature)
                Case "Issue"
                    Dim cis As List(Of BO.RE.CTRInfo) = GetSelectedContracts()
                    Dim signature As String = String.Join(",", cis.Select(Function(inf) inf.ContractId).ToArray())

                    ConfirmDialog.Confirm1(cmd, cis, Me,
                                        SatResourceProxy.ResStr("Issuing will close contract# {0} for further editing. Process ?"),
                                        signature)
                ' Builds payment plans for every selected contract and merges them into one ARJ.
                ' The first successful plan becomes ARJT, and the lines of later plans are
                ' inserted into it. A contract that fails a check or plan creation adds an error
                ' line and does not stop the others. For example, with A, B and C where B fails,
                ' ARJT holds A's and C's lines, and msg names B.
                Case "PaymentPlan"
                    Dim cis As List(Of BO.RE.CTRInfo) = GetSelectedContracts()
                    Dim signature As String = String.Join(",", cis.Select(Function(inf) inf.ContractId).ToArray())
                    Dim msg As String = String.Empty
                    Dim ARJT As BO.RE.ARJ = Nothing
                    For Each ci As BO.RE.CTRInfo In cis
                        Try
                            BO.RE.CTRStateMachine.CheckIfPaymentPosted(ci)
                            BO.RE.CTRStateMachine.CheckIfCanGenerateARJ(ci)
                            Dim arjPayment As BO.RE.ARJ = ci.CreatePaymentPlan
                            If ARJT Is Nothing Then
                                ARJT = arjPayment
                            Else
                                For Each l As BO.RE.ARJLine In arjPayment.Lines
                                    ARJT.Lines.InsertExistedLine(l)
                                Next
                            End If
                        Catch ex As Exception
                            ' In the format, {2} is the exception message and {1} the newline, so
                            ' each failure ends on its own line.
                            msg = msg & String.Format(SatResourceProxy.ResStr("Can not process contract#{0}: {2}{1}"), ci.ContractId, Environment.NewLine, ex.Message)
                        End Try

                    Next

                    If Not String.IsNullOrEmpty(msg) Then
                        ConfirmDialog.ShowError(msg)
                    End If

                    ' ARJE opens only if at least one contract produced a plan, but the list is
                    ' refreshed in every case.
                    If ARJT IsNot Nothing Then SendCmd("ARJE", ARJT)
                    RefreshUIPart()
                ' Builds the plan for the current contract only, without the posting checks
                ' PaymentPlan runs, and shows its lines in a modal list with the ARJQ columns. The
                ' plan is not sent to ARJE.
                Case "PreviewPlan"
                    Dim ci As BO.RE.CTRInfo = GetCurrentContract()
                    Dim ARJT As BO.RE.ARJ = ci.CreatePaymentPlan
                    ' Using disposes the selector once ShowDialog returns.
                    Using ls As New ListSelector()
                        ls.IconID = "JEUI"
                        ls.ListTitle = SatResourceProxy.ResStr("All journal lines")
                        ls.LayoutCode = "STR_ARJE_PREVIEW"
                        ls._theList = ARJT.Lines
                        ls.GridExCol_Layout = GridExCol_ARJQ
                        ls.ShowDialog()
                    End Using
                    RefreshUIPart()
                Case "Print", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        MyBase.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Colors the whole row by contract status. Statuses not listed keep the default color.
    ''' Negative row indexes, such as the header, are skipped. Exceptions, for example from a data
    ''' item that is not CTRInfo, are swallowed so formatting never stops drawing.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim gridRow As Gizmox.WebGUI.Forms.DataGridViewRow = Me.GridEX1.Rows(e.RowIndex)


            Dim cci As BO.RE.CTRInfo = CType(gridRow.DataRow, BO.RE.CTRInfo)
            Select Case cci.ContrStatus
                Case BO.RE.CTRStatus.Promise : gridRow.DefaultCellStyle.ForeColor = Drawing.Color.DarkOliveGreen
                Case BO.RE.CTRStatus.Expired : gridRow.DefaultCellStyle.ForeColor = Drawing.Color.Maroon
                Case BO.RE.CTRStatus.Close : gridRow.DefaultCellStyle.ForeColor = Drawing.Color.DarkGray
                Case BO.RE.CTRStatus.Active : gridRow.DefaultCellStyle.ForeColor = Drawing.Color.LimeGreen
                Case Else
            End Select
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Matches the confirm dialog by its control name, which RouteCommand set to the command. Only
    ''' an OK result acts, and anything else from that dialog is ignored. Dialogs that are not
    ''' ConfirmDialog, and unknown names, go to the base handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
            Dim cnf As ConfirmDialog = CType(Sender, ConfirmDialog)
            Select Case CType(cnf, Gizmox.WebGUI.Forms.Control).Name
                Case "Release"
                    If cnf.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The attached list is the same one GetSelectedContracts built before the
                        ' dialog opened.
                        Dim actions As List(Of BO.RE.CTRInfo) = CType(cnf.GetAttachedData, List(Of BO.RE.CTRInfo))

                        Dim msg As String = String.Empty
                        For Each ci As BO.RE.CTRInfo In actions
                            Try
                                ' Each contract is reloaded as a full CTR before the transition. A
                                ' failure is recorded and the loop moves on to the next contract.
                                Dim theContract As BO.RE.CTR = BO.RE.CTR.GetCTR(ci.ContractId)
                                BO.RE.CTRStateMachine.ReleaseCTR(theContract)
                                msg = msg & String.Format(SatResourceProxy.ResStr("Contract {0} has been marked as released.{1}"), ci.ContractId, Environment.NewLine)
                            Catch ex As Exception
                                msg = msg & String.Format(SatResourceProxy.ResStr("Can not process contract {0}: {2}.{1}"), ci.ContractId, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        ' Refreshes before sending the message, so the grid already shows the new
                        ' statuses when the summary appears.
                        RefreshUIPart()
                        SendMsg(msg)
                    End If
                Case "Issue"
                    If cnf.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim actions As List(Of BO.RE.CTRInfo) = CType(cnf.GetAttachedData(), List(Of BO.RE.CTRInfo))
                        Dim msg As String = String.Empty
                        ' Follows the same per-contract pattern as Release, but calls IssueCTR and
                        ' uses the issue wording.
                        For Each ci As BO.RE.CTRInfo In actions
                            Try
                                Dim theContract As BO.RE.CTR = BO.RE.CTR.GetCTR(ci.ContractId)
                                BO.RE.CTRStateMachine.IssueCTR(theContract)
                                msg = msg & String.Format(SatResourceProxy.ResStr("Contract# {0} has been issued.{1}"), ci.ContractId, Environment.NewLine)
                            Catch ex As Exception
                                msg = msg & String.Format(SatResourceProxy.ResStr("Can not process contract#{0}: {2}{1}"), ci.ContractId, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        RefreshUIPart()
                        SendMsg(msg)
                    End If
                Case Else
                    MyBase.DialogClosed(Sender, e)
            End Select
        Else
            MyBase.DialogClosed(Sender, e)
        End If
    End Sub


End Class
End Namespace
