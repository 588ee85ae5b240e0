' Shows the ledger lines of one asset in a grid and lets the user pick an asset, export or report
' its data, run depreciation and preview its depreciation plan. RouteCommand dispatches action-bar
' commands. Commands that open a selector or dialog finish in DialogClosed, which tells them apart
' by sender type and selector name. _assetCode is the shared state: RefreshUIPart reloads the list
' from it and enables or disables the depreciation commands. The asset query and the output step
' both change or use that state once their selectors close.
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.BO.LA
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.Helper
Imports FlexCel

Imports Gizmox.WebGUI.Common
Imports velvatix.UI.ListViewExtension

Imports Gizmox.WebGUI.Forms

Namespace FA
Partial Public Class SQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column layout for the depreciation plan preview. It is passed to the ListSelector opened by
    ''' the "PreviewDepnPlan" command.
    ''' </summary>
    Private Shared GridExCol_CDPlan As GridExCol()
    ''' <summary>
    ''' Column layout for this part's own grid. SQUI_Load uses it to decorate the grid, or to build
    ''' the grid when no saved layout loads.
    ''' </summary>
    Private Shared GridExCol_SQ As GridExCol()

    ''' <summary>
    ''' A shared constructor runs once, before the class is first used. The format strings are
    ''' therefore read from the context at that moment and kept in both arrays afterwards.
    ''' </summary>
    Shared Sub New()

        GridExCol_CDPlan = New GridExCol() _
             {New GridExCol("Year", False), _
             New GridExCol("Period", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date, False),
             New GridExCol("PlanAmount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
             New GridExCol("PlanAmountCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
             New GridExCol("ActualAmountCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
             New GridExCol("PlanOtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False),
             New GridExCol("PlanOtherAmtCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False),
             New GridExCol("ActualOtherAmtCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False),
             New GridExCol("Factor", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False)}

        ' Amount columns get a footer Sum. ConvRate uses Average instead, since adding rates
        ' together gives no meaningful total. The three currency-conversion columns are marked
        ' _hide, so they start hidden.
        GridExCol_SQ = New GridExCol() _
             {New GridExCol("Period", False), _
             New GridExCol("TransDate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date, False),
             New GridExCol("Descriptn", True),
             New GridExCol("AssetInd", False),
             New GridExCol("AssetSub", False),
             New GridExCol("Debit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
             New GridExCol("Credit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount, AggregateFunction.Sum, False),
             New GridExCol("AccntCode", False),
             New GridExCol("JrnalNo", False),
             New GridExCol("JrnalLine", False),
             New GridExCol("OtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Sum, False) With {._hide = True},
             New GridExCol("ConvCode", False) With {._hide = True},
             New GridExCol("ConvRate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount, AggregateFunction.Average, False) With {._hide = True},
             New GridExCol("AnalT0", "T0", True),
             New GridExCol("AnalT1", "T1", True),
             New GridExCol("AnalT2", "T2", True),
             New GridExCol("AnalT3", "T3", True),
             New GridExCol("AnalT4", "T4", True),
             New GridExCol("AnalT5", "T5", True),
             New GridExCol("AnalT6", "T6", True),
             New GridExCol("AnalT7", "T7", True),
             New GridExCol("AnalT8", "T8", True),
             New GridExCol("AnalT9", "T9", True)}


    End Sub

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Asset Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SQ", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' This value is also the key SQUI_Load passes to DGVExtension.LoadLayout. Changing it means a
    ''' previously saved grid layout is no longer found.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "SQUI"
        End Get
    End Property

    ''' <summary>
    ''' Gives the code followed by its description, e.g. "A001 - Office fitout", the same text
    ''' RefreshUIPart writes into ExtendedDesc.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Format("{0} - {1}", _assetCode, ARInfoList.GetDescription(_assetCode))
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "SQUI"
    End Function

    ''' <summary>
    ''' Strips inherited commands that do not apply here and adds the two depreciation commands. It
    ''' then tries to load the saved layout. If that throws, it falls back to building the columns
    ''' from GridExCol_SQ, then localizing and decorating them. Errors in the fallback are swallowed
    ''' so the part still opens.
    ''' </summary>
    Private Sub SQUI_Load(sender As Object, e As System.EventArgs)

        Try
            ActionBar1.RemoveCommand("GenerateDebit")
            ActionBar1.RemoveCommand("GeneratePayment")
            ActionBar1.RemoveCommand("AmendAllocation")
            ActionBar1.RemoveCommand("PostRough")
            ActionBar1.RemoveCommand("Split")
            ActionBar1.RemoveCommand("Select")
            ActionBar1.AddCommand("CalculateDepn")
            ActionBar1.AddCommand("PreviewDepnPlan")
            ' Rebuilds the buttons so the removals and additions above take effect.
            ActionBar1.MakeupMyButtons()
            DGVExtension.LoadLayout(GridEX1, Me.IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_SQ)
        Catch ex As Exception
            Try
                Call DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_SQ)
                Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_SQ)
            Catch ex1 As Exception
            End Try
        End Try

        ' Runs after either layout path, so the grid always starts unfiltered with a current cell
        ' set.
        Call DGVExtension.RemoveAllFilters(GridEX1)
        Call DGVExtension.SetFirstCurrentCell(GridEX1)
        Me._specButtons.btnQuery.Visible = True
        DGVExtension.HookAssetDGVFormat(GridEX1)
    End Sub
    ''' <summary>
    ''' "_#AST#_" marks that no asset has been chosen yet, so the asset selector is opened. The
    ''' choice comes back through DialogClosed under the name "Query", which sets _assetCode and
    ''' calls this method again.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _assetCode = "_#AST#_" Then
            RouteCommand("Query")
        End If

        ' An empty code binds an empty list instead of querying.
        If Not String.IsNullOrEmpty(_assetCode) Then
            _List = LQList.GetByAsset(_assetCode)
        Else
            _List = LQList.EmptyLQList()
        End If

        BindBO()
        _specButtons.ExtendedDesc.Text = String.Format("{0} - {1}", _assetCode, ARInfoList.GetDescription(_assetCode))
        Dim info As ARInfo = ARInfoList.GetARInfo(_assetCode)
        ' Depreciation commands are only usable for assets flagged Depreciable. Switching assets
        ' re-evaluates this on every refresh.
        If Not info.Depreciable Then
            ActionBar1.DisableCommand("CalculateDepn")
            ActionBar1.DisableCommand("PreviewDepnPlan")
        Else
            ActionBar1.EnableCommand("CalculateDepn")
            ActionBar1.EnableCommand("PreviewDepnPlan")
        End If
        
        Call MyBase.UIReset()


        Call DGVExtension.SetFirstCurrentCell(GridEX1)

    End Sub
    ''' <summary>
    ''' First step of Excel/Report output. It offers the "ASL" layouts in a selector named
    ''' "FlexcelSelectTemplate" and attaches cmd to it. DialogClosed then reads the chosen template
    ''' and cmd back and calls FlexcelOuput_2.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        If String.IsNullOrEmpty(_assetCode) Then
            SendMsg(SatResourceProxy.ResStr("Asset Code is empty"))
            Exit Sub
        End If

        Dim infolist As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ASL")

        ValueSelector.SelectValue(infolist, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate" _
                                  , cmd, Nothing, "")
    End Sub
    ''' <summary>
    ''' Second step of output. It builds the asset's tables once and uses them for either target.
    ''' "Excel" renders the template to a file and opens it. "Report" hands the tables to the "DGUI"
    ''' part with the template as the report code.
    ''' </summary>
    Private Sub FlexcelOuput_2(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Cursors.WaitCursor

        Dim ds As List(Of DataTable) = velvatix.BO.DataSetFactory.GetSQDataset(_assetCode, "")

        ' Any cmd other than "Excel" or "Report" loads the data but produces nothing.
        If cmd = "Excel" Then
            Dim newFile As String = FlexelReporter.CreateReport(ds, _template, Nothing)

            Process_Start(newFile)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Report" Then
            SendCmd("DGUI", New velvatix.UI.RD_ParamsBag With {.RdCode = _template, .Data = ds})
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Exceptions from any command are reported through SendMsg instead of propagating. The cursor
    ''' is restored afterwards in either case.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cmd

                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case "Query"
                    ValueSelector.SelectValue("AR", Me, SatResourceProxy.ResStr("Select Assets Code from the list"), cmd, Nothing, Nothing, "")
                Case "CalculateDepn"
                    Dim _jiProfile As JI = JI.NewJI
                    Dim _cdProfile As CD = CD.GetCDTemplate

                    ' Only the current asset is preselected. The dialog's own selection, read in
                    ' DialogClosed through GetSelectedAssets, is what actually gets depreciated.
                    Dim selectedAssets As New List(Of String)
                    selectedAssets.Add(Me._assetCode)

                    Using dialog As New DepreciateAsset(_cdProfile, selectedAssets)
                        ' The calculation is not done here. Closing the dialog routes to
                        ' DialogClosed, which runs it when the result is OK.
                        AddHandler dialog.FormClosing, AddressOf DialogClosed
                        dialog.ShowDialog()
                    End Using
                Case "PreviewDepnPlan"
                    Dim _cdplan As CDPlan = CDPlan.GetCDPlan(Me._assetCode)
                    ' The plan is shown read-only in a generic list selector. _refreshDelegate
                    ' points it at CDPlan.InvalidateAssetReference for refreshing.
                    Using selector As New ListSelector With {
                        .IconID = "FACD",
                        .ListTitle = String.Format(SatResourceProxy.ResStr("Asset Depreciation Plan for {0}"), Me._assetCode),
                        .LayoutCode = "FACD_PLAN",
                        ._theList = _cdplan,
                        .GridExCol_Layout = GridExCol_CDPlan,
                        ._refreshDelegate = AddressOf CDPlan.InvalidateAssetReference}
                        selector.ShowDialog()
                    End Using
                Case Else
                    ' Commands not handled here fall through to the base sheet.
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Continues whatever command opened the closing dialog, chosen by sender type and, for
    ''' ValueSelector, by its Name. A ValueSelector closed without OK does nothing. Any other sender
    ''' type goes to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return

        Try
            If TypeOf Sender Is ValueSelector Then
                Dim sla As ValueSelector = CType(Sender, ValueSelector)
                If sla.DialogResult = DialogResult.OK Then
                    If sla.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = sla.Code
                        ' This is the cmd ("Excel" or "Report") attached in FlexcelOuput.
                        Dim _cmd As String = sla.GetAttachedDataAsString
                        FlexcelOuput_2(_cmd, _template)
                    ElseIf sla.Name = "Query" Then
                        Dim oc As String = sla.Code
                        ' Reloads only for a non-empty code that differs after trimming. Picking
                        ' "A001 " while "A001" is shown leaves the grid as it is.
                        If Not String.IsNullOrEmpty(oc) AndAlso oc.Trim <> _assetCode.Trim Then
                            _assetCode = oc
                            RefreshUIPart()
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is DepreciateAsset Then
                Dim cdform As DepreciateAsset = CType(Sender, DepreciateAsset)
                If cdform.DialogResult = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The log is flushed before and after the calculation, so its output is kept
                    ' apart from entries written before and after it.
                    TextLogger.Flush()

                    Dim selectedAssets As List(Of String) = cdform.GetSelectedAssets()
                    Dim _cdprofile As CD = cdform._cdProfile
                    ' A fresh system-generated journal with the "DPRCN" prefix collects the
                    ' entries that CalculateDepn produces. Any text it returns in msg is shown as
                    ' an error, but processing continues.
                    Dim _jiProfile As JI = JI.NewSystemGeneratedJI("DPRCN")

                    Dim msg As String = String.Empty
                    _cdprofile.CalculateDepn(selectedAssets, _jiProfile, msg)
                    If Not String.IsNullOrEmpty(msg) Then
                        ConfirmDialog.ShowError(msg)
                    End If

                    TextLogger.Flush()
                    Me.Cursor = Cursors.Arrow
                    ' Zero journal lines means nothing was generated. Otherwise the journal is
                    ' handed to the "JI" part, tagged as coming from depreciation.
                    If _jiProfile.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("No transaction generated"))
                    Else
                        SendCmd("JI", New LA.JIWrapper With {._jI = _jiProfile, ._source = LA.JISource.Calculate_Depreciation})
                    End If


                    Exit Sub
                End If
            ElseIf TypeOf Sender Is LQSplitDialog Then
                Dim ld_sender As LQSplitDialog = CType(Sender, LQSplitDialog)
                ' After a successful split the grid is refreshed and the part is marked
                ' IN_PROCESSING. A cancelled split only shows the "SplitAbort" message.
                If ld_sender.DialogResult = DialogResult.OK Then
                    SendMsg(ld_sender.msg)
                    GridEX1.Update()
                    _uiStage = PartStages.IN_PROCESSING
                    Exit Sub
                Else
                    SendMsg(SatResourceProxy.ResStr("SplitAbort"))
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
