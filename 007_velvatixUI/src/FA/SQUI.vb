' Shows the ledger lines of one fixed asset in a grid and launches its reports and depreciation
' runs. The constructor stores the asset code, or a "_#AST#_" placeholder when none is given.
' RefreshUIPart loads the ledger lines for that code, binds them, and enables the depreciation
' commands only for a depreciable asset. Each command that opens a dialog (asset picker, layout
' picker, depreciation form) finishes in DialogClosed. DialogClosed tells dialogs apart by type
' and by selector name, then changes the asset, produces the output, or posts the generated
' journal.
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

Namespace FA
Partial Public Class SQUI
    Inherits UISheetDGV

    ''' <summary>The depreciation plan's columns (the depreciation screen shows them too) and the inquiry's.</summary>
    Friend Shared GridExCol_CDPlan As GridExCol()
    ''' <summary>
    ''' Grid columns for the ledger lines. Money columns total with Sum while ConvRate uses Average.
    ''' OtherAmt, ConvCode and ConvRate start hidden, and the ten analysis columns get the headers
    ''' T0 to T9.
    ''' </summary>
    Private Shared GridExCol_SQ As GridExCol()

    ''' <summary>The asset whose ledger lines are shown; "_#AST#_" until one is picked.</summary>
    Private _assetCode As String

    ''' <summary>
    ''' The asset code among the arguments opens its ledger lines; without one the asset picker
    ''' opens first. The sheet starts on an empty list of ledger lines, whose commands the action
    ''' bar takes.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Until RefreshUIPart runs, the sheet holds an empty ledger list.
        _List = velvatix.BO.LA.LQList.EmptyLQList()
        ' An ID of only spaces passes this test and trims to "", so RefreshUIPart then binds an
        ' empty list and never opens the picker.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _assetCode = args.ID.Trim
        Else
            ' RefreshUIPart checks for this exact placeholder and routes "Query" to open the asset
            ' picker.
            _assetCode = "_#AST#_"
        End If
    End Sub

    ''' <summary>
    ''' Runs once for the type, so every instance shares both arrays, and the number formats are
    ''' read from the context at that moment.
    ''' </summary>
    Shared Sub New()
        GridExCol_CDPlan = New GridExCol() _
        {New GridExCol("Year", False), _
        New GridExCol("Period", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date(), False), _
        New GridExCol("PlanAmount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("PlanAmountCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("ActualAmountCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("PlanOtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
        New GridExCol("PlanOtherAmtCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
        New GridExCol("ActualOtherAmtCummulative", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False), _
        New GridExCol("Factor", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False)}



        GridExCol_SQ = New GridExCol() _
        {New GridExCol("Period", False), _
        New GridExCol("TransDate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_Date(), False), _
        New GridExCol("Descriptn", True), _
        New GridExCol("AssetInd", False), _
        New GridExCol("AssetSub", False), _
        New GridExCol("Debit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("Credit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False), _
        New GridExCol("AccntCode", False), _
        New GridExCol("JrnalNo", False), _
        New GridExCol("JrnalLine", False), _
        New GridExCol("OtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True}, _
        New GridExCol("ConvCode", False) With {._hide = True}, _
        New GridExCol("ConvRate", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Average, False) With {._hide = True}, _
        New GridExCol("AnalT0", "T0", True), _
        New GridExCol("AnalT1", "T1", True), _
        New GridExCol("AnalT2", "T2", True), _
        New GridExCol("AnalT3", "T3", True), _
        New GridExCol("AnalT4", "T4", True), _
        New GridExCol("AnalT5", "T5", True), _
        New GridExCol("AnalT6", "T6", True), _
        New GridExCol("AnalT7", "T7", True), _
        New GridExCol("AnalT8", "T8", True), _
        New GridExCol("AnalT9", "T9", True)}

    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Asset Inquiry")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SQ")
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            ' This name keys the saved grid layout that the Load handler reads into GridEX1.
            Return "SQUI"
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' The asset description is looked up again on each read. RefreshUIPart writes the same
            ' "code - description" text into ExtendedDesc.
            Return String.Format("{0} - {1}", _assetCode, velvatix.BO.FA.ARInfoList.GetDescription(_assetCode))
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "SQUI"
    End Function

    Private Sub SQUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try
            ' Inherited commands this sheet does not offer are removed and the two depreciation
            ' commands are added. MakeupMyButtons must come after these changes so the buttons
            ' reflect them.
            ActionBar1.RemoveCommand("GenerateDebit")
            ActionBar1.RemoveCommand("GeneratePayment")
            ActionBar1.RemoveCommand("AmendAllocation")
            ActionBar1.RemoveCommand("PostRough")
            ActionBar1.RemoveCommand("Split")
            ActionBar1.RemoveCommand("Select")

            ActionBar1.AddCommand("CalculateDepn")
            ActionBar1.AddCommand("PreviewDepnPlan")

            ActionBar1.MakeupMyButtons()

            ' Any exception in this block, including one from the command changes above, sends the
            ' grid through the fallback below.
            GridEX1.LoadLayout(IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_SQ)

        Catch ex As Exception
            ' Fallback: the layout is built from GridExCol_SQ and localized. Errors here are
            ' ignored so the sheet still opens.
            Try
                SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_SQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_SQ)
            Catch ex_inner As Exception
                'skip it
            End Try
        End Try


        ' Runs after either path.
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
        Me._specButtons.btnQuery.Visible = True

        Me.GridEX1.HookAssetDGVFormat()
    End Sub


    Public Overrides Sub RefreshUIPart()
        ' With the placeholder the picker opens, but the lines below are still fetched for the
        ' placeholder code. A pick handled in DialogClosed sets the real code and calls this
        ' method again.
        If _assetCode = "_#AST#_" Then
            Me.RouteCommand("Query")
        End If

        If Not String.IsNullOrEmpty(_assetCode) Then
            _List = velvatix.BO.LA.LQList.GetByAsset(_assetCode)
        Else
            _List = velvatix.BO.LA.LQList.EmptyLQList()
        End If

        Me.BindBO()

        _specButtons.ExtendedDesc.Text = String.Format("{0} - {1}", _assetCode, velvatix.BO.FA.ARInfoList.GetDescription(_assetCode))

        Dim objARInfo As velvatix.BO.FA.ARInfo = velvatix.BO.FA.ARInfoList.GetARInfo(_assetCode)

        ' A non-depreciable asset cannot run or preview depreciation.
        If Not objARInfo.Depreciable Then
            Me.ActionBar1.DisableCommand("CalculateDepn")
            Me.ActionBar1.DisableCommand("PreviewDepnPlan")
        Else
            Me.ActionBar1.EnableCommand("CalculateDepn")
            Me.ActionBar1.EnableCommand("PreviewDepnPlan")
        End If

        MyBase.UIReset()
        Me.GridEX1.SetFirstCurrentCell()
    End Sub

    ''' <summary>
    ''' First of two steps: offers the layouts of type "ASL" in a selector named
    ''' "FlexcelSelectTemplate", with cmd attached. DialogClosed reads the chosen layout code and
    ''' cmd back and passes them to FlexcelOuput_2.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)


        If String.IsNullOrEmpty(_assetCode) Then
            Me.SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Asset Code is empty"))
        Else
            Dim _ARIList As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ASL")
            ValueSelector.SelectValue(_ARIList, Me, velvatix.Helper.SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing)
        End If

    End Sub


    ''' <summary>
    ''' Second step, reached only from DialogClosed with cmd "Excel" or "Report" and the picked
    ''' layout code as the template.
    ''' </summary>
    Private Sub FlexcelOuput_2(cmd As String, _template As String)

        Dim l_DataTable As List(Of System.Data.DataTable)

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Both outputs use the same data tables, built for the current asset.
            l_DataTable = DataSetFactory.GetSQDataset(_assetCode, "")

            If cmd = "Excel" Then

                Dim _xlsFullPath As String = FlexelReporter.CreateReport(l_DataTable,
                                                                         _template,
                                                                        Nothing)
                ' The generated workbook is opened before the message that names the template is
                ' sent.
                Process_Start(_xlsFullPath)

                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), {_template})

            ElseIf cmd = "Report" Then

                ' The template and tables go to the DGUI part, which produces the report.
                SendCmd("DGUI", New RD_ParamsBag() With {.RdCode = _template, .Data = l_DataTable})

            End If
        Finally
            ' The cursor is restored even when the report fails. The exception itself reaches the
            ' catch in DialogClosed, which shows it.
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Commands that need a dialog only open it here and finish in DialogClosed. Unknown commands
    ''' go to the base sheet.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)

        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case cmd
                Case "Report", "Excel"
                    Me.FlexcelOuput(cmd)

                Case "Query"
                    ' The selector's name is the command, "Query", which DialogClosed matches to
                    ' take the picked asset code.
                    ValueSelector.SelectValue("AR", Me, SatResourceProxy.ResStr("Select Assets Code from the list"), cmd, Nothing)

                Case "CalculateDepn"

                    Dim _theGU As velvatix.BO.LA.JI = velvatix.BO.LA.JI.NewJI()
                    ' The depreciation form starts with the default depreciation profile and the
                    ' current asset. The assets actually depreciated are the ones the form
                    ' returns.
                    Dim _cdProfile As velvatix.BO.FA.CD = velvatix.BO.FA.CD.GetCDTemplate()

                    Dim l_asset As New List(Of String)
                    l_asset.Add(_assetCode)

                    Using _f As New DepreciateAsset(_cdProfile, l_asset)
                        ' Closing the form calls DialogClosed, which runs the calculation on OK.
                        AddHandler _f.FormClosing, AddressOf Me.DialogClosed
                        _f.ShowDialog()
                    End Using


                Case "PreviewDepnPlan"

                    Dim _cdplan As CDPlan = CDPlan.GetCDPlan(_assetCode)


                    ' Shows the plan in a list with the shared GridExCol_CDPlan columns and the
                    ' "FACD_PLAN" layout. The list is given CDPlan.InvalidateAssetReference as its
                    ' refresh delegate.
                    Using _f As New ListSelector With {
                        .IconID = "FACD",
                        .ListTitle = String.Format(SatResourceProxy.ResStr("Asset Depreciation Plan for {0}"), _assetCode),
                        .LayoutCode = "FACD_PLAN",
                        ._theList = _cdplan,
                        .GridExCol_Layout = GridExCol_CDPlan,
                        ._refreshDelegate = AddressOf CDPlan.InvalidateAssetReference}

                        _f.ShowDialog()

                    End Using

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

        ' The catch above swallows command errors, so the cursor is reset after every command.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Dialogs are told apart by type, and selectors also by name. A cancelled selector or
    ''' depreciation form falls through and changes nothing.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim _vs As ValueSelector = CType(Sender, ValueSelector)
                If _vs.DialogResult = DialogResult.OK Then
                    If _vs.Name = "FlexcelSelectTemplate" Then
                        Dim _template As String = _vs.Code
                        Dim cmd As String = _vs.GetAttachedDataAsString
                        Me.FlexcelOuput_2(cmd, _template)
                    ElseIf _vs.Name = "Query" Then
                        Dim _aset As String = _vs.Code
                        ' Both codes are compared trimmed. For example, picking "A01 " while "A01"
                        ' is shown causes no reload, and an empty pick is ignored.
                        If Not String.IsNullOrEmpty(_aset) AndAlso _aset.Trim <> _assetCode.Trim Then
                            _assetCode = _aset
                            RefreshUIPart()
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            ElseIf TypeOf Sender Is DepreciateAsset Then

                Dim _f As DepreciateAsset = CType(Sender, DepreciateAsset)

                If _f.DialogResult = DialogResult.OK Then

                    'Depreciate the Asset
                    Me.Cursor = Cursors.WaitCursor

                    'Flush the TextLogger
                    velvatix.Helper.TextLogger.Flush()

                    Dim _aList As List(Of String) = _f.GetSelectedAssets()
                    Dim _theCD As velvatix.BO.FA.CD = _f._cdProfile
                    ' The calculation writes its lines into this new "DPRCN" journal and reports
                    ' problems through _errMSG.
                    Dim _ji As velvatix.BO.LA.JI = velvatix.BO.LA.JI.NewSystemGeneratedJI("DPRCN")
                    Dim _errMSG As String = String.Empty
                    _theCD.CalculateDepn(_aList, _ji, _errMSG)

                    ' Errors are shown, but any lines already generated are still passed on below.
                    If Not String.IsNullOrEmpty(_errMSG) Then
                        velvatix.UI.ConfirmDialog.ShowError(_errMSG)
                    End If

                    'Flush the TextLogger
                    velvatix.Helper.TextLogger.Flush()

                    Me.Cursor = Cursors.Arrow

                    ' A run that produced no lines only reports so. Otherwise the journal opens in
                    ' the JI part, marked as coming from depreciation.
                    If _ji.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("No transaction generated"))
                    Else
                        SendCmd("JI", New LA.JIWrapper() With {._JI = _ji, ._Source = velvatix.BO.LA.JISource.Calculate_Depreciation})
                    End If

                    Return

                End If

            ElseIf TypeOf Sender Is LQSplitDialog Then
                Dim _splitter As LQSplitDialog = CType(Sender, LQSplitDialog)

                ' After an OK split, the grid is refreshed and the sheet is set back to the
                ' detail-bound stage.
                If _splitter.DialogResult = DialogResult.OK Then
                    Me.SendMsg(_splitter.msg)
                    Me.GridEX1.Update()
                    _uiStage = PartStages.DtlDataBindingCompleted
                Else
                    Me.SendMsg(SatResourceProxy.ResStr("SplitAbort"))
                End If

                Return
            Else
                ' Any other dialog type is handled by the base sheet.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
