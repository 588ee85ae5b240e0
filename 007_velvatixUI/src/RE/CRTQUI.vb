' Shows the contract list in a grid sheet and acts on the current or checked contracts. On load it
' restores a saved grid layout, or builds one from the shared column definitions, and then applies
' field authorization and configured column labels. RouteCommand handles the commands: Examine,
' plan preview and Print or Excel output act at once. Release and Issue first open a confirmation
' dialog that carries the selected contracts, and DialogClosed does the state change once the user
' confirms. After each batch action RefreshUIPart reloads the list from a cleared cache, so the
' grid shows the new states.
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.BO.RE

Namespace RE
Partial Public Class CRTQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column definitions for the contract grid, read in the Load handler both for decorating a
    ''' restored layout and for building the default one.
    ''' </summary>
    Friend Shared GridExCol_CTRQ As GridExCol()
    ''' <summary>
    ''' Column definitions for journal lines, used only by the PreviewPlan selector dialog.
    ''' </summary>
    Friend Shared GridExCol_ARJQ As GridExCol()

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Contract")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Contract List")
        End Get
    End Property

    ''' <summary>
    ''' Returns a fixed identifier for this sheet, the same whatever contract is selected.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "CTRQUI"
    End Function

    ''' <summary>
    ''' Runs once, before the class is first used, so both shared arrays are filled before any
    ''' instance loads its grid.
    ''' </summary>
    Shared Sub New()
        ' Only Amount carries an aggregate, a sum in the business value format; PropertyId and
        ' EmplId pass an extra code argument ("PRO", "EMP") that the other columns lack.
        GridExCol_CTRQ = {
               New GridExCol("ContrStatus", False),
               New GridExCol("Trans", False),
               New GridExCol("ContractId", False),
               New GridExCol("Title", False),
               New GridExCol("ContrDate", False),
               New GridExCol("ClientId", False),
               New GridExCol("ClientName", False),
               New GridExCol("PropertyId", "PRO", False),
               New GridExCol("EmplId", "EMP", False),
               New GridExCol("StartDate", False),
               New GridExCol("EndDate", False),
               New GridExCol("Amount", String.Empty, velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False),
               New GridExCol("ConvCode", False),
               New GridExCol("AnalO0", False),
               New GridExCol("AnalO1", False),
               New GridExCol("AnalO2", False),
               New GridExCol("AnalO3", False),
               New GridExCol("AnalO4", False),
               New GridExCol("AnalO5", False),
               New GridExCol("AnalO6", False),
               New GridExCol("AnalO7", False),
               New GridExCol("AnalO8", False),
               New GridExCol("AnalO9", False),
               New GridExCol("PaymtTerms", False),
               New GridExCol("PaymtDesc", False)
                }

        ' JrnalLine uses the .NET sections positive;negative;zero, so 7 shows as "007" and 0 as
        ' "-", and it aggregates as a count; ConvRate is averaged, not summed, while both amount
        ' columns are summed.
        GridExCol_ARJQ = {
            New GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count, False),
            New GridExCol("Treference", False),
           New GridExCol("Period", False),
           New GridExCol("TransDate", String.Empty, velvatixContext.FormatStr_Date(), False),
           New GridExCol("DueDate", True),
           New GridExCol("Descriptn", True),
           New GridExCol("D_C", False),
           New GridExCol("SAmount", String.Empty, velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
           New GridExCol("SOtherAmt", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False),
           New GridExCol("ConvCode", False),
           New GridExCol("ConvRate", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Average, False),
           New GridExCol("PropertyId", False),
           New GridExCol("ContractId", False),
           New GridExCol("ClientId", False)
           }
    End Sub

    ''' <summary>
    ''' A failure anywhere while restoring the saved layout drops to the default build: global
    ''' properties, column order, localized headers, then decoration; a failure there is only
    ''' logged. The steps after the Try always run, so the configured labels are applied last and
    ''' replace any saved or localized header text.
    ''' </summary>
    Private Sub CTRQUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, CRTQUI.GridExCol_CTRQ)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, CRTQUI.GridExCol_CTRQ)
                Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, CRTQUI.GridExCol_CTRQ)
            Catch exx As Exception
                TextLogger.Log(exx)
            End Try
        End Try
        DGVExtension.SetFirstCurrentCell(GridEX1)
        _specButtons.btnQuery.Visible = False
        UIFieldAuthorizator.Apply(GridEX1)
        DecorateColLabel()
        GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
    End Sub

    ''' <summary>
    ''' Maps the label fields CtrExtDesc0 to CtrExtDesc9 onto columns ExtDesc01 to ExtDesc10, so
    ''' field n goes to column n+1, two digits wide. An empty label keeps the current header.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim lbl As RELAB = RELAB.GetLBL()
            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc0)) Then
                GridEX1.Columns("ExtDesc01").HeaderText = lbl.CtrExtDesc0
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc1)) Then
                GridEX1.Columns("ExtDesc02").HeaderText = lbl.CtrExtDesc1
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc2)) Then
                GridEX1.Columns("ExtDesc03").HeaderText = lbl.CtrExtDesc2
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc3)) Then
                GridEX1.Columns("ExtDesc04").HeaderText = lbl.CtrExtDesc3
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc4)) Then
                GridEX1.Columns("ExtDesc05").HeaderText = lbl.CtrExtDesc4
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc5)) Then
                GridEX1.Columns("ExtDesc06").HeaderText = lbl.CtrExtDesc5
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc6)) Then
                GridEX1.Columns("ExtDesc07").HeaderText = lbl.CtrExtDesc6
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc7)) Then
                GridEX1.Columns("ExtDesc08").HeaderText = lbl.CtrExtDesc7
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc8)) Then
                GridEX1.Columns("ExtDesc09").HeaderText = lbl.CtrExtDesc8
            End If

            If (Not String.IsNullOrEmpty(lbl.CtrExtDesc9)) Then
                GridEX1.Columns("ExtDesc10").HeaderText = lbl.CtrExtDesc9
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The cache is cleared first so that the next call reads the list again and shows the
        ' states just changed by Release, Issue or PaymentPlan.
        CTRInfoList.InvalidateCache()
        _List = CTRInfoList.GetCTRInfoList()
        BindBO()
        DGVExtension.SetFirstCurrentCell(GridEX1)

        UIReset()
        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the bound CTRInfo of the current row. With no current row, or a row without data, it
    ''' calls BusinessRuleStop with a message; rtn is assigned only in the first branch.
    ''' </summary>
    Private Function GetCurrentContract() As CTRInfo
        Dim rtn As CTRInfo
        If Not GridEX1.CurrentRow Is Nothing AndAlso Not DGVExtension.DataRow(GridEX1.CurrentRow) Is Nothing Then
            rtn = DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            Call ExceptionThower.BusinessRuleStop("Please select a Contract to work with")
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Collects the checked rows that are bound to a CTRInfo. For example, three checked rows with
    ''' one unbound give two contracts.
    ''' </summary>
    Private Function GetSelectedContracts() As List(Of CTRInfo)
        Dim rtn As New List(Of CTRInfo)

        Dim m As List(Of Gizmox.WebGUI.Forms.DataGridViewRow) = DGVExtension.GetCheckedRows(GridEX1)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In m
            If Not row Is Nothing AndAlso Not DGVExtension.DataRow(row) Is Nothing AndAlso TypeOf DGVExtension.DataRow(row) Is CTRInfo Then
                rtn.Add(DGVExtension.DataRow(row))
            End If
        Next

        ' With nothing checked, the current row becomes the only entry, so batch commands also
        ' work on a single highlighted contract.
        If rtn.Count = 0 Then
            rtn.Add(GetCurrentContract())
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' Loads the full contract to read its template name; a null or empty template ends with a
    ''' message and no output. The overload below loads the current contract again on its own.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim row As CTRInfo = GetCurrentContract()
        Dim obj As CTR = CTR.GetCTR(row.ContractId)

        Dim template As String = obj.ContrTemplate
        If String.IsNullOrEmpty(template) Then
            Call SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
            Exit Sub
        End If

        Call FlexcelOuput(cmd, template)

    End Sub

    ''' <summary>
    ''' Print sends the template code and the report tables on as a DGUI command. Excel builds a
    ''' file from the same tables, opens it and reports the template name. Any other cmd does
    ''' nothing but set the cursor.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim row As CTRInfo = GetCurrentContract()
        Dim obj As CTR = CTR.GetCTR(row.ContractId)
        Dim dataSet As List(Of DataTable) = obj.GetMyReportDataset(True)
        If cmd = "Print" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = dataSet})
        ElseIf cmd = "Excel" Then
            Dim x As String = FlexelReporter.CreateReport(dataSet, _template)
            Process_Start(x)
            Call SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        End If

        ' This reset is reached only when nothing throws; on an exception the caller's final
        ' cursor line does the reset.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Every exception from a command is caught and passed to SendMsg, and the cursor is set to
    ''' Arrow both before and after. Release and Issue pass cmd with the contract list to Confirm1,
    ''' and DialogClosed matches the same strings against the dialog name.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

        Try
            Select Case cmd
                Case "Examine"
                    SendCmd("CTR", GetCurrentContract().ContractId)
                Case "Release"
                    Dim infList As List(Of CTRInfo) = GetSelectedContracts()
                    ' The contract ids are joined with commas for the prompt, so contracts A1 and
                    ' A2 become "A1,A2" in place of {0}.
                    Dim str As String = String.Join(",", (From inf As CTRInfo In infList Select inf.ContractId).ToArray())
                    ConfirmDialog.Confirm1(cmd, infList, Me, SatResourceProxy.ResStr("Release contract(s) {0} to issuing stage?"), str)
                Case "Issue"
                    Dim infList As List(Of CTRInfo) = GetSelectedContracts()
                    Dim str As String = String.Join(",", (From inf As CTRInfo In infList Select inf.ContractId).ToArray())
                    ConfirmDialog.Confirm1(cmd, infList, Me, SatResourceProxy.ResStr("Issuing will close contract# {0} for further editing. Process ?"), str)
                Case "PaymentPlan"
                    Dim infList As List(Of CTRInfo) = GetSelectedContracts()
                    Dim str As String = String.Join(",", (From inf As CTRInfo In infList Select inf.ContractId).ToArray())

                    Dim msg As String = String.Empty
                    Dim month As ARJ = Nothing

                    ' Each contract is checked and planned on its own. The first plan that
                    ' succeeds becomes the container, and the lines of every later plan are
                    ' inserted into it. If the second of three contracts fails, the result holds
                    ' the lines of the first and third, and msg holds one error.
                    For Each inf As CTRInfo In infList
                        Try
                            CTRStateMachine.CheckIfPaymentPosted(inf)
                            CTRStateMachine.CheckIfCanGenerateARJ(inf)
                            Dim sub_arj As ARJ = inf.CreatePaymentPlan()
                            If month Is Nothing Then
                                month = sub_arj
                            Else
                                For Each sl As ARJLine In sub_arj.Lines
                                    month.Lines.InsertExistedLine(sl)
                                Next
                            End If
                        Catch ex As Exception
                            ' The arguments are id, newline and error text, so the message comes
                            ' before the newline even though it is argument {2}.
                            msg &= (String.Format(SatResourceProxy.ResStr("Can not process contract#{0}: {2}{1}"), inf.ContractId, Environment.NewLine, ex.Message))
                        End Try

                    Next

                    ' Collected errors are shown before the combined plan is sent; with no contract
                    ' planned, no plan is sent.
                    If Not String.IsNullOrEmpty(msg) Then
                        Call ConfirmDialog.ShowError(msg)
                    End If

                    ' One combined journal is sent for every contract that succeeded. The list is
                    ' refreshed in every case, even when all contracts failed.
                    If month IsNot Nothing Then SendCmd("ARJE", month)
                    RefreshUIPart()
                Case "PreviewPlan"
                    ' Unlike PaymentPlan, the preview skips the state checks and sends nothing on.
                    ' It only shows the plan's lines in a modal selector with the journal-line
                    ' layout, and Using disposes the selector when it closes.
                    Dim inf As CTRInfo = GetCurrentContract()
                    Dim month As ARJ = inf.CreatePaymentPlan()
                    Using selector As New ListSelector() With {.IconID = "JEUI", .ListTitle = SatResourceProxy.ResStr("All journal lines"), .LayoutCode = "STR_ARJE_PREVIEW", ._theList = month.Lines, .GridExCol_Layout = CRTQUI.GridExCol_ARJQ}
                        selector.ShowDialog()
                    End Using

                    RefreshUIPart()

                ' Both commands share the template lookup and differ only inside the overload.
                Case "Print", "Excel"
                    FlexcelOuput(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Call SendMsg(ex)
        End Try

        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Colors the whole row by contract state; states not listed keep whatever color the row
    ''' already has. Header cells have a negative row index and are skipped.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim row As Gizmox.WebGUI.Forms.DataGridViewRow = GridEX1.Rows.Item(e.RowIndex)
            Dim inf As CTRInfo = DGVExtension.DataRow(row)

            ' The approved state is matched by the literal 2, while the others use CTRStatus
            ' members.
            Select Case inf.ContrStatus
                Case 2 'approved
                    row.DefaultCellStyle.ForeColor = Drawing.Color.DarkOliveGreen
                Case CTRStatus.Closed
                    row.DefaultCellStyle.ForeColor = Drawing.Color.Maroon
                Case CTRStatus.Quoted
                    row.DefaultCellStyle.ForeColor = Drawing.Color.DarkGray
                Case CTRStatus.Released
                    row.DefaultCellStyle.ForeColor = Drawing.Color.LimeGreen
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles only confirmation dialogs named Release or Issue; other dialogs, and any other
    ''' sender, go to the base class. Closing with any result other than OK changes nothing.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Not Sender Is Nothing AndAlso TypeOf Sender Is velvatix.UI.ConfirmDialog Then
            Dim dlg As ConfirmDialog = Sender
            Select Case dlg.Name
                Case "Release"
                    If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The attached list is the one GetSelectedContracts built when the dialog
                        ' was opened.
                        Dim infList As List(Of CTRInfo) = dlg.GetAttachedData()
                        Dim msg As String = String.Empty

                        For Each inf As CTRInfo In infList
                            Try
                                ' Each contract is loaded again by id, so the state machine works
                                ' on the stored record rather than on the grid row. A failure
                                ' affects only that contract.
                                Dim contr As CTR = CTR.GetCTR(inf.ContractId)
                                CTRStateMachine.ReleaseCTR(contr)

                                msg &= String.Format(SatResourceProxy.ResStr("Contract {0} has been marked as released.{1}"), inf.ContractId, Environment.NewLine)

                            Catch ex As Exception
                                msg &= (String.Format(SatResourceProxy.ResStr("Can not process contract {0}: {2}.{1}"), inf.ContractId, Environment.NewLine, ex.Message))
                            End Try
                        Next
                        ' The refresh comes before the summary, so the grid already shows the new
                        ' states when the message appears. Two contracts with one failure give one
                        ' success line and one error line.
                        RefreshUIPart()
                        SendMsg(msg)
                    End If
                Case "Issue"
                    If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim infList As List(Of CTRInfo) = dlg.GetAttachedData()
                        Dim msg As String = String.Empty
                        For Each inf As CTRInfo In infList
                            Try
                                ' Same pattern as Release: each contract is loaded again and
                                ' issued on its own, and errors are collected per contract instead
                                ' of stopping the batch.
                                Dim contr As CTR = CTR.GetCTR(inf.ContractId)
                                CTRStateMachine.IssueCTR(contr)

                                msg &= (String.Format(SatResourceProxy.ResStr("Contract# {0} has been issued.{1}"), inf.ContractId, Environment.NewLine))
                            Catch ex As Exception
                                msg &= (String.Format(SatResourceProxy.ResStr("Can not process contract#{0}: {2}{1}"), inf.ContractId, Environment.NewLine, ex.Message))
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
