' Backs a work-order inquiry screen that fills a grid with work-order rows and runs commands on
' them. The constructor stores either a QD or a trimmed reference, and RefreshUIPart later uses it
' to load _List: a stored QD wins, then the _dic filters, then the reference, else an empty list.
' RouteCommand handles toolbar commands. Anything needing a choice or a confirmation opens a
' ValueSelector or ConfirmDialog named after the step. DialogClosed matches that name to resume
' the work. Report output uses every listed row, form output uses only the current row, and the
' Finish action uses the checked rows.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.CSM
Imports Gizmox.WebGUI.Forms

Namespace CSM
Partial Public Class WOQUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Column set shared by every instance, built once in the shared constructor and used on Load
    ''' both to rebuild columns and to decorate them.
    ''' </summary>
    Private Shared GridExCol_WOQ As GridExCol()

    ''' <summary>The transaction reference whose work orders are listed, where no query selects them.</summary>
    Private _tReference As String = String.Empty

    ''' <summary>
    ''' Lists the work orders of the query handed over (the inquiry's selection), else of the
    ''' reference the id names; the factory hands the screen's own filters over as _dic.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' _List is given an empty list before the early return, so the grid has something to bind
        ' even when no arguments arrive.
        _List = WOInfoList.EmptyWOInfoList()
        If args Is Nothing Then Return
        ' A QD carried in args takes precedence; the ID is only read when the BO is not a QD.
        If TypeOf args.BO Is BO.SQLBuilder.QD Then
            _qd = DirectCast(args.BO, BO.SQLBuilder.QD)
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            ' The ID is trimmed so a padded reference still matches in GetWOInfoListByRef.
            _tReference = args.ID.Trim
        End If
    End Sub

    ''' <summary>
    ''' Runs once per type, before the first instance, so GridExCol_WOQ is ready before any Load.
    ''' </summary>
    Shared Sub New()
        ' Array order is the column order used when the layout is rebuilt; only the first entry
        ' overrides its caption, to "Status".
        GridExCol_WOQ = New GridExCol() {New GridExCol("WorStatus", False) With {._Caption = "Status"},
                                         New GridExCol("ReferenceNo", False),
                                         New GridExCol("ClientId", False),
                                         New GridExCol("ClientName", False),
                                         New GridExCol("WoDate", False),
                                         New GridExCol("WoTime", False),
                                         New GridExCol("WoDueDate", False),
                                         New GridExCol("WoDueTime", False),
                                         New GridExCol("EquCode", "IR", False),
                                         New GridExCol("EquDesc", False),
                                         New GridExCol("PartNo", False),
                                         New GridExCol("SerialNo", False),
                                         New GridExCol("ReceivedBy", False),
                                         New GridExCol("NcWo0", False),
                                         New GridExCol("NcWo1", False),
                                         New GridExCol("NcWo2", False),
                                         New GridExCol("NcWo3", False),
                                         New GridExCol("NcWo4", False),
                                         New GridExCol("NcWo5", False),
                                         New GridExCol("NcWo6", False),
                                         New GridExCol("NcWo7", False),
                                         New GridExCol("NcWo8", False),
                                         New GridExCol("NcWo9", False)
                                        }

    End Sub
    ''' <summary>
    ''' Localized title shown for this part.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Work Order Inquiry")
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        ' Fixed identity string, so all instances return the same id.
        Return "WOQUI"
    End Function
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("WO", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            ' Uses _tReference even when a query drove the list, in which case it reads
            ' "Reference: " with nothing after it.
            Return String.Format(SatResourceProxy.ResStr("Reference: {0}"), _tReference)
        End Get
    End Property

    Private Sub WOQUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' First tries the layout saved in the isolated file; if that throws for any reason, the
        ' grid is rebuilt from GridExCol_WOQ instead.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_WOQ)
        Catch ex As Exception
            Try
                ' Fallback order matters: grid-wide properties first, then columns arranged from
                ' the shared set, then captions localized, then decoration applied over the
                ' result.
                SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_WOQ)
                Localization.Localize(GridEX1)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_WOQ)
            Catch ex1 As Exception
                ' A failure in the fallback is only logged, so Load still goes on to the steps
                ' below.
                TextLogger.Log(ex1)
            End Try
        End Try
        ' Filters are cleared on every load, so filters kept in a saved layout are not reapplied.
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
        ' The navigation and query buttons are hidden because this screen gets its selection from
        ' its arguments or _dic.
        _specButtons.btnNavPosition.Visible = False
        _specButtons.btnQuery.Visible = False
    End Sub

    ''' <summary>
    ''' Picks the source in a fixed order. Once _dic has been turned into a QD, it is stored in _qd,
    ''' so every later refresh takes the first branch and reuses that query.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        If _qd IsNot Nothing Then
            _List = WOInfoList.GetWOInfoListByQD(_qd)
        ElseIf _dic IsNot Nothing AndAlso _dic.Count > 0 Then
            ' Only reached when no QD exists yet and _dic holds at least one entry.
            _qd = BO.SQLBuilder.QDFactory.BuildWorkOrderInquiryByDic(_dic)
            _List = WOInfoList.GetWOInfoListByQD(_qd)
        ElseIf Not (String.IsNullOrEmpty(_tReference)) Then
            _List = WOInfoList.GetWOInfoListByRef(_tReference)
        Else
            ' With no query, filters or reference, the grid is cleared instead of loading every
            ' work order.
            _List = WOInfoList.EmptyWOInfoList()
        End If
        ' Binding happens before the current cell is set, so the first cell refers to the new
        ' rows.
        BindBO()
        DGVExtension.SetFirstCurrentCell(GridEX1)
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Function GetCurrentWO() As WOInfo
        ' Needs a current row that is bound to data; otherwise the business-rule stop is raised
        ' with the prompt to select a work order.
        If Not GridEX1.CurrentRow Is Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DGVExtension.DataRow(GridEX1.CurrentRow)
        Else
            ExceptionThower.BusinessRuleStop("Please select a Work Order to work with")
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Collects checked rows whose bound item is a WOInfo, skipping rows with no data. If none
    ''' qualify, it falls back to the current row through GetCurrentWO.
    ''' </summary>
    Private Function GetSelectedWOs() As List(Of WOInfo)
        Dim rtnList As New List(Of WOInfo)
        For Each rw As DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If Not rw Is Nothing AndAlso DGVExtension.DataRow(rw) IsNot Nothing AndAlso TypeOf (DGVExtension.DataRow(rw)) Is WOInfo Then
                rtnList.Add(DirectCast(DGVExtension.DataRow(rw), WOInfo))
            End If
        Next
        If rtnList.Count = 0 Then rtnList.Add(GetCurrentWO())
        Return rtnList
    End Function

    ''' <summary>
    ''' 1. Check template, if no, give message and exit
    ''' 2. Get wofData
    ''' 3. Create Excel file
    ''' 4. show Excel file
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Private Sub FlexcelOuput(ByVal cmd As String)

        ' Chooses among report definitions whose LayoutType is "WO": none gives the default code
        ' "WO", exactly one is used directly, and two or more open a selector.
        Dim _templates As List(Of BO.RDInfo) = RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "WO").ToList
        Dim _template As String = String.Empty
        If (_templates.Count = 0) Then
            _template = "WO"
            FlexcelOuput_Asked(cmd, _template)
        ElseIf (_templates.Count = 1) Then
            _template = _templates(0).Code
            FlexcelOuput_Asked(cmd, _template)
        Else
            ' The selector is named "SelectTemplate" and carries cmd as attached data;
            ' DialogClosed reads both back and calls FlexcelOuput_Asked.
            ValueSelector.SelectValue(_templates, Me, SatResourceProxy.ResStr("Please select one layout below"), "SelectTemplate", cmd, Nothing, "")
        End If
    End Sub
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String)
        ' The template can only be empty when it comes back from the selector, since the direct
        ' paths always set a code.
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Work Order template is not defined"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Converts the whole listed set (all of _List, not the checked rows) into the data tables
        ' used by both outputs.
        Dim wofList As List(Of System.Data.DataTable) = DirectCast(_List, WOInfoList).ToReportDataset
        Select Case cmd
            Case "Report"
                ' "Report" hands the tables and template code to the "DGUI" part for display
                ' instead of writing a file.
                SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = wofList})
            Case "Excel"
                Dim _fileName As String = FlexelReporter.CreateReport(wofList, _template, Nothing)

                ' Opens the file named by the repository for this template code; the message below
                ' refers to the same code.
                Process_Start(FlexcelRepository.GetReportFileName(_template, False))

                SendMsg(SatResourceProxy.ResStr("Forecast trans has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        End Select
    End Sub
    ''' <summary>
    ''' 1. Check template, if no, give message and exit
    ''' 2. Get wofData
    ''' 3. Create Excel file
    ''' 4. show Excel file
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Private Sub FlexcelOuput_Form(ByVal cmd As String)

        ' Works like FlexcelOuput but on definitions whose LayoutType is "WOFORM", with its own
        ' default code when none exist.
        Dim _templates As List(Of BO.RDInfo) = RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "WOFORM").ToList
        Dim _template As String = String.Empty
        If (_templates.Count = 0) Then
            _template = "velvatix.BO.MS.WO.FORM"
            FlexcelOuput_Form_Asked(cmd, _template)
        ElseIf (_templates.Count = 1) Then
            _template = _templates(0).Code
            FlexcelOuput_Form_Asked(cmd, _template)
        Else
            ' The selector is named "SelectForm", which routes its result to
            ' FlexcelOuput_Form_Asked in DialogClosed.
            ValueSelector.SelectValue(_templates, Me, SatResourceProxy.ResStr("Please select one layout below"), "SelectForm", cmd, Nothing, "")
        End If

    End Sub
    Private Sub FlexcelOuput_Form_Asked(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Work Order template is not defined"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Form output covers only the current row. Without one, GetCurrentWO raises its
        ' business-rule stop before any output is made.
        Dim _dataSets As List(Of System.Data.DataTable) = GetCurrentWO().MyFormDataSet
        Select Case cmd
            Case "Print"
                SendCmd("DGUI", New RD_ParamsBag With {.Data = _dataSets, .RdCode = _template})
            Case "ExcelF"
                Dim _fileName As String = FlexelReporter.CreateReport(_dataSets, _template, Nothing)
                SendMsg(SatResourceProxy.ResStr("Your report has been written to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
                ' Excel form output is opened through the repository's file name for the template.
                Process_Start(FlexcelRepository.GetReportFileName(_template, False))
            Case "Word"
                Dim _fileName As String = RtfReporter.CreateReport(_dataSets, _template, Nothing)
                SendMsg(SatResourceProxy.ResStr("Your report has been written to the Word file {0}.doc. Openning {0}.doc ..."), _template)
                ' Word output is passed to DownloadGateway using the file name returned by the
                ' reporter, not opened locally.
                DownloadGateway.Start(_fileName, Me)

        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' The cursor is reset before and after, so wait cursors set by the branches below end once
        ' the command returns.
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    ' The number of work-order types decides the flow: one creates the record at
                    ' once, more than one asks the user through a selector named "Create", and
                    ' none does nothing.
                    Dim _infoList As WOTInfoList = WOTInfoList.GetWOTInfoList
                    Dim _code As String = String.Empty
                    If _infoList.Count = 1 Then
                        _code = _infoList(0).WoType
                        ' The new record gets the single type and its preset, and is sent to the
                        ' "WO" part with "mode" set to "i" in its related data.
                        Dim _bo As WO = WO.NewWO(0)
                        _bo.WoType = _code
                        _bo.ApplyPreset()
                        Dim _aDic As New Generic.Dictionary(Of String, String)
                        _aDic.Add("mode", "i")
                        SendCmd(New velvatixCmdArgs("WO") With {._bo = _bo, ._RelatedData = _aDic}, Nothing)
                    ElseIf _infoList.Count > 1 Then
                        ValueSelector.SelectValue(_infoList, Me, SatResourceProxy.ResStr("Select WO type"), cmd, Nothing, Nothing, "")
                    End If
                Case "Examine"
                    ' Opens the current row by id; with no current row, GetCurrentWO stops first.
                    SendCmd("WO", GetCurrentWO().WoId)
                Case "Delete"
                    Dim _wo As WO = WO.GetWO(GetCurrentWO().WoId)
                    ' The status check runs before confirmation. If it raises, the Catch below
                    ' shows the message and no dialog opens.
                    _wo.CheckStatusBeforeEditing()
                    ConfirmDialog.Confirm1(cmd, _wo, Me, SatResourceProxy.ResStr("Delete Work-Order {0}?"), _wo.ReferenceNo)
                Case PCMAction._Finish
                    Dim _selectedList As List(Of WOInfo) = GetSelectedWOs()
                    ' Drops rows whose trimmed status is already "Returned". For example, three
                    ' checked rows with one returned leave two to confirm.
                    Dim _returnedList As List(Of WOInfo) = _selectedList.Where(Function(ByVal info As WOInfo) info.WorStatus.Trim <> "Returned").ToList
                    If _returnedList.Count = 0 Then
                        SendMsg(SatResourceProxy.ResStr("Please select a Work Order to process"))
                        ' Leaves the Select when nothing remains to process, so no dialog opens.
                        Exit Select
                    End If
                    ConfirmDialog.Confirm1(cmd, _returnedList, Me, SatResourceProxy.ResStr("Return the item to client and close the work order?"))
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                Case "Print", "ExcelF", "Word"
                    FlexcelOuput_Form(cmd)

                Case Else
                    ' Commands not handled here go to the base sheet.
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub LoadLayout()
        ' A layout code, when set, takes priority over the isolated file in all three layout
        ' helpers.
        If Not (String.IsNullOrEmpty(_layoutCode)) Then
            DGVExtension.ResetLayout(GridEX1, _layoutCode)
        Else
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
        End If
    End Sub
    Private Sub SaveLayout()
        If Not (String.IsNullOrEmpty(_layoutCode)) Then
            DGVExtension.ResetLayout(GridEX1, _layoutCode)
        Else
            DGVExtension.SaveLayout(GridEX1, IsolatedFileName)
        End If
    End Sub
    Private Sub ResetLayout()
        If Not (String.IsNullOrEmpty(_layoutCode)) Then
            DGVExtension.ResetLayout(GridEX1, _layoutCode)
        Else
            DGVExtension.ResetLayout(GridEX1, IsolatedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Resumes the step named on the closing dialog. A ValueSelector closed without OK is ignored
    ''' and not passed to the base.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)
                If vs.DialogResult = DialogResult.OK Then
                    If vs.Name = "SelectTemplate" Then
                        Dim _template As String = vs.Code
                        ' The command attached when the selector opened decides which output runs.
                        Dim cmd As String = vs.GetAttachedDataAsString
                        FlexcelOuput_Asked(cmd, _template)
                    ElseIf vs.Name = "SelectForm" Then
                        Dim _template As String = vs.Code
                        Dim cmd As String = vs.GetAttachedDataAsString
                        FlexcelOuput_Form_Asked(cmd, _template)
                    ElseIf vs.Name = "Create" Then
                        Dim code As String = vs.Code
                        ' The chosen code is checked again against the type list before the record
                        ' is created the same way as the single-type path in RouteCommand.
                        If WOTInfoList.ContainsCode(code, Nothing) Then
                            Dim _bo As WO = WO.NewWO(0)
                            _bo.WoType = code
                            _bo.ApplyPreset()
                            Dim _aDic As New Generic.Dictionary(Of String, String)
                            _aDic.Add("mode", "i")
                            SendCmd(New velvatixCmdArgs("WO") With {._bo = _bo, ._RelatedData = _aDic}, Nothing)
                        Else
                            SendMsg(SatResourceProxy.ResStr("You need to select a Work Order Type first"))
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                Dim cd As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                If cd.Name = "Delete" AndAlso cd.DialogResult = DialogResult.OK Then
                    ' The attached data is the object given to Confirm1 in the Delete command, and
                    ' WoId is read from it late-bound.
                    Dim obj As Object = cd.GetAttachedData
                    Me.Cursor = Cursors.WaitCursor
                    WO.DeleteWO(obj.WoId)
                    ' Reloads with the same source selection, so the deleted row disappears from
                    ' the grid.
                    Me.RefreshUIPart()
                    Me.Cursor = Cursors.Arrow
                ElseIf cd.Name = PCMAction._Finish AndAlso cd.DialogResult = DialogResult.OK Then
                    Dim listOfWois As List(Of WOInfo) = cd.GetAttachedData
                    Dim msg As String = String.Empty
                    Dim cnt As Integer = 0
                    Me.Cursor = Cursors.WaitCursor
                    ' Each work order is loaded and marked in its own Try, so one failure is added
                    ' to the message and the loop goes on. For example, two successes and one
                    ' failure give a count of 2, two success lines and one error line.
                    For Each cpi As WOInfo In listOfWois
                        Try
                            Dim cp As WO = WO.GetWO(cpi.WoId)
                            cp.MarkedAsDone()
                            cnt += 1
                            msg += String.Format(SatResourceProxy.ResStr("Work Order '{0}' has been marked as 'Returned'."), cpi.ReferenceNo)
                            msg += Environment.NewLine
                        Catch ex As Exception
                            msg += String.Format(SatResourceProxy.ResStr("Cannot mark WorkOrder '{0}' as 'Returned'."), cpi.ReferenceNo)
                            msg += ex.Message
                            msg += Environment.NewLine
                        End Try
                    Next
                    ' The placeholders are filled as count {0}, message lines {1} and a newline
                    ' {2}, so the summary line comes before the details.
                    SendMsg(SatResourceProxy.ResStr("{0} WO has been marked as 'Returned'.{2}{1}"), cnt, msg, Environment.NewLine)
                    ' Refreshes after all items are processed so the grid shows the new statuses.
                    Me.RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Any exception while handling a dialog is shown as a message instead of propagating
            ' out of the close event.
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
