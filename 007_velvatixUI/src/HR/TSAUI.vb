' Shows one period's timesheet rows in a grid with one column per day, and turns toolbar commands
' into navigation, approval, rejection, locking, reports and spreadsheet import. RefreshUIPart
' loads the list for the current period and employee filter, and BindBO then redraws the header
' and day columns from that list. Commands that need input open a dialog whose Name is the command
' and which carries the affected rows. DialogClosed dispatches on the dialog type and that name to
' finish the work and reload. _period is the state every navigation command rewrites before
' reloading, and the shared column list drives the grid layout.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Namespace HR
''' <summary>
''' Each instance keeps one period and one employee filter, and every reload replaces the whole
''' bound list rather than editing rows in place.
''' </summary>
Public Class TSAUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Built once by the shared constructor. On load it decorates a saved layout, and when that
    ''' layout cannot be read it is also used to arrange the columns from scratch.
    ''' </summary>
    Private Shared GridExCol_TSAQ As GridExCol()

    ''' <summary>The period (yyyyppp) whose timesheets the screen shows.</summary>
    Private _period As String

    ''' <summary>The employees whose timesheets the screen shows; every one with entries where empty.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>
    ''' Shows the timesheets of the period the arguments name, else of the current one, for the
    ''' employees their related data names (emplcode).
    ''' </summary>
    Public Sub New(args As Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Computed before the arguments are read, so missing arguments or an empty ID still leave
        ' a usable period.
        _period = Helper.spcExtensions.ToSunPeriod(Today)
        If args IsNot Nothing Then
            ' A non-empty ID replaces the default period. The emplcode entry defaults to empty,
            ' which means no employee filter.
            If Not String.IsNullOrEmpty(args.ID) Then _period = args.ID
            _emplCode = args.GetValueByKey("emplcode", String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Valid only after RefreshUIPart has assigned _List. Before that the cast yields Nothing, and
    ''' DecorateDGV, GetParamDic and the Next/Previous commands all read from it.
    ''' </summary>
    Private ReadOnly Property _TSAs As BO.HR.TSAInfoList
        Get
            Return DirectCast(_List, BO.HR.TSAInfoList)
        End Get
    End Property
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return Helper.SatResourceProxy.ResStr("TSA")
        End Get
    End Property

    ''' <summary>
    ''' With a filter, the text is the localized "Employees" label, a colon and the codes, passed
    ''' through FitLeft at width 50, trimmed, and always followed by "...". Without a filter the
    ''' label depends on the user: HR admins get ALL and everyone else gets MyDepartment.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return Helper.StrUtilities.FitLeft(Helper.SatResourceProxy.ResStr("Employees") & ":" & _emplCode, 50, " "c).Trim + "..."
            Else
                If Not BO.HR.HRBDInfo.GetHRBDInfo.ImHRAdmin Then
                    Return Helper.SatResourceProxy.ResStr("MyDepartment")
                Else
                    Return Helper.SatResourceProxy.ResStr("ALL")
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Name of the saved layout that the Load handler tries to read first.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "TSALayout"
        End Get
    End Property
    ''' <summary>
    ''' Constant, so every instance reports the same id whatever its period or filter.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "TSAQUI"
    End Function

    Private Sub TSHQUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A saved layout is tried first. Any failure falls back to building the columns from
        ' GridExCol_TSAQ and localizing them. Failures in the fallback are only logged, so the
        ' form still opens.
        Try
            GridEX1.LoadLayout(Me.IsolatedFileName)
            GridEX1.DecorateMeWithLayout(GridExCol_TSAQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_TSAQ)
                GridEX1.DecorateMeWithLayout(GridExCol_TSAQ)
                Localize(GridEX1)
            Catch ex1 As Exception
                Helper.TextLogger.Log(ex1)
            End Try
        End Try
        GridEX1.SetFirstCurrentCell()
        ' Runs here for the initial columns and again after every BindBO, so day headers and
        ' colours always follow the loaded period.
        DecorateDGV()
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnFirst.Visible = True
        ' The description label and position button get fixed widths so that longer texts set by
        ' DecorateHeader do not shift the toolbar.
        _specButtons.ExtendedDesc.Visible = True
        _specButtons.ExtendedDesc.AutoSize = False
        _specButtons.ExtendedDesc.Width = 270
        _specButtons.btnNavPosition.AutoSize = False
        _specButtons.btnNavPosition.Width = 80

        GridEX1.RowHeadersVisible = True
        GridEX1.SelectionMode = DataGridViewSelectionMode.FullColumnSelect
        ' Nothing for a Color is Color.Empty. The alternating-row style takes precedence over a
        ' column's default style, so clearing it lets the Lavender background of non-working days
        ' show on every row.
        GridEX1.AlternatingRowsDefaultCellStyle.BackColor = Nothing
    End Sub
    Private Sub DecorateHeader()
        ' The period string is parsed once, and its display Text feeds both the window title and
        ' the navigation position button.
        Dim _sp As Helper.SmartPeriod = Helper.SmartPeriod.StringToPeriod(_period)
        Me.Text = String.Format(Helper.SatResourceProxy.ResStr("TimeSheets {0}"), _sp.Text)
        _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        _specButtons.btnNavPosition.Text = _sp.Text

    End Sub
    ''' <summary>
    ''' Freezes the Name column, enables user reordering and resizing, then styles every day column
    ''' from the loaded list. The 40-pixel header height leaves room for the two-line day header
    ''' built below.
    ''' </summary>
    Private Sub DecorateDGV()
        ' Reused for each day column as the number taken from its property name.
        Dim _i As Integer = 0
        For Each _col As DataGridViewColumn In GridEX1.Columns
            If _col.DataPropertyName = "Name" Then
                _col.Frozen = True
            End If
        Next
        GridEX1.ColumnHeadersHeight = 40

        GridEX1.AllowUserToOrderColumns = True
        GridEX1.AllowUserToResizeColumns = True
        GridEX1.AllowUserToResizeRows = True

        For Each _col As DataGridViewColumn In GridEX1.Columns
            ' Only D followed by exactly two digits matches, so Name, TsStatus and the AnalE
            ' columns are left alone.
            If Helper.spcExtensions.MatchesRegExp(_col.DataPropertyName, "^D[0-9][0-9]$", True) Then
                ' Removing every "D" leaves the digits, so "D07" gives "07" and then 7, which the
                ' list uses to answer visibility, date and working-day questions.
                _i = _col.DataPropertyName.Replace("D", String.Empty).ToInteger
                _col.Visible = _TSAs.IsShowColumn(_i)
                _col.Width = 35
                Dim _day = _TSAs.DateOfColumn(_i)
                ' Puts the day number and the abbreviated weekday on two lines. A column whose
                ' date is a Monday the 5th shows "5", a line break, then "Mon".
                _col.HeaderText = String.Format("{0}{1}{2:ddd}", _day.Day, Environment.NewLine, _day)
                _col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DirectCast(_col.HeaderCell, DataGridViewColumnHeaderCell).Style.Alignment = DataGridViewContentAlignment.TopCenter
                ' The else branch clears the colours explicitly. The same columns are restyled
                ' after each period change, and a day that was non-working in the last period must
                ' lose its Lavender.
                If Not _TSAs.IsWorkingDay(_i) Then
                    _col.DefaultCellStyle.BackColor = Drawing.Color.Lavender
                Else
                    _col.DefaultCellStyle.BackColor = Nothing
                    DirectCast(_col.HeaderCell, DataGridViewColumnHeaderCell).Style.BackColor = Nothing
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Runs after the base formatting for data rows only, since header cells have a negative
    ''' RowIndex. Locked rows are light grey whatever their status. Otherwise the status is
    ''' lower-cased, so "Approved" and "approved" both turn green, "reject" turns red and any other
    ''' status clears the colour. Any exception during the lookup leaves the base style.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                If (DirectCast(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), BO.HR.TSAInfo).IsLocked) Then
                    e.CellStyle.ForeColor = Color.LightGray
                Else
                    Dim _ts_Status = DirectCast(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), BO.HR.TSAInfo).TsStatus
                    Select Case _ts_Status.ToLower
                        Case "approved"
                            e.CellStyle.ForeColor = Color.Green
                        Case "reject"
                            e.CellStyle.ForeColor = Color.Red
                        Case Else
                            e.CellStyle.ForeColor = Nothing
                    End Select
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The single reload path. It fetches the list for the current filter and period and binds it,
    ''' which also redraws header and columns. It then moves to the first cell and resets the UI.
    ''' Every command that changes the period or the data ends here.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        _List = BO.HR.TSAInfoList.GetTSAInfoList(_emplCode, _period)
        BindBO()
        GridEX1.SetFirstCurrentCell()
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The base binds _List first, so DecorateHeader and DecorateDGV see the new columns and the
    ''' newly loaded list.
    ''' </summary>
    Protected Overrides Sub BindBO()
        MyBase.BindBO()
        DecorateHeader()
        DecorateDGV()
    End Sub
    Protected Overrides Sub UIReset()
        MyBase.UIReset()
    End Sub
    ''' <summary>
    ''' Returns the business object behind the grid's current row. With no current row,
    ''' BusinessRuleStop is called with a message, and Nothing is returned only if that call comes
    ''' back.
    ''' </summary>
    Private Function GetCurrentRow() As BO.HR.TSAInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return DirectCast(DGVExtension.DataRow(GridEX1.CurrentRow), BO.HR.TSAInfo)
        Else
            Helper.ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Checked rows win. With none checked it falls back to the current row, so bulk commands also
    ''' work on a single highlighted line without ticking it.
    ''' </summary>
    Private Function GetSelectedRows() As Generic.List(Of BO.HR.TSAInfo)
        Dim _list As New Generic.List(Of BO.HR.TSAInfo)
        For Each _r In DGVExtension.GetCheckedRows(GridEX1)
            If _r IsNot Nothing AndAlso DGVExtension.DataRow(_r) IsNot Nothing Then
                _list.Add(DirectCast(DGVExtension.DataRow(_r), BO.HR.TSAInfo))
            End If
        Next
        If _list.Count = 0 Then _list.Add(GetCurrentRow)
        Return _list
    End Function
    ''' <summary>
    ''' Picks the template for the output. With no "TSA" layouts the code "TSA" is used, and with
    ''' exactly one its Code is used. With several, a selector named "FlexcelOuput" carries the
    ''' command, and DialogClosed completes the output once a layout is chosen.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim _template As String = String.Empty
        Dim _layouts = BO.RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "TSA").ToList
        If _layouts.Count = 0 Then
            _template = "TSA"
            FlexcelOuput1(cmd, _template)
        ElseIf _layouts.Count = 1 Then
            _template = _layouts(0).Code
            FlexcelOuput1(cmd, _template)
        Else
            ValueSelector.SelectValue(_layouts, Me, Helper.SatResourceProxy.ResStr("Please select one layout below"), "FlexcelOuput", cmd, Nothing, "")
        End If

    End Sub
    ''' <summary>
    ''' Builds the data tables and parameters from the loaded list, then branches on the command.
    ''' Report and Print go through the DGUI command, Excel writes and starts a file, and Word
    ''' writes an RTF file and downloads it. Any other command produces nothing. The wait cursor is
    ''' left on here because both callers set the arrow when they finish.
    ''' </summary>
    Private Sub FlexcelOuput1(cmd As String, _template As String)
        Me.Cursor = Cursors.WaitCursor
        'datasource
        Dim _data As System.Collections.Generic.List(Of DataTable) = _TSAs.GetReportDataSet
        'params
        Dim _paramDic As Generic.Dictionary(Of String, String) = GetParamDic()

        Dim _outputFile As String
        Select Case cmd
            Case "Report", "Print"
                SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = _data, .Dic = _paramDic})
            Case "Excel"
                _outputFile = BO.FlexelReporter.CreateReport(_data, _template, _paramDic)
                Process_Start(_outputFile)
                ' The template code fills both {0} placeholders of the message.
                SendMsg(Helper.SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
            Case "Word"
                Dim _rtfFile As String = BO.RtfReporter.CreateReport(_data, _template, _paramDic)
                DownloadGateway.Start(_rtfFile, Me)
                SendMsg(Helper.SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End Select
    End Sub

    ''' <summary>
    ''' Fixed keys, so Add never meets a duplicate. The start date comes from the loaded list and
    ''' the period from the screen's state.
    ''' </summary>
    Private Function GetParamDic() As Generic.Dictionary(Of String, String)
        Dim _paramDic As New Dictionary(Of String, String)
        _paramDic.Add("PERIOD", _period)
        _paramDic.Add("START_DATE", _TSAs.StartDate)
        Return _paramDic
    End Function
    ''' <summary>
    ''' Every branch runs inside one Try, so any error is shown as a message and the cursor is still
    ''' reset at the end.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Select"

                    ' Opens the TSM detail form for the current row's employee and the shown
                    ' period, passed as related data.
                    Dim _selectedTSA As BO.HR.TSAInfo = GetCurrentRow()
                    Dim _d As New Generic.Dictionary(Of String, String)
                    _d.Add("emplcode", _selectedTSA.EmplCode)
                    _d.Add("period", _period)
                    SendCmd(New Helper.velvatixCmdArgs("TSM") With {._RelatedData = _d, ._window = Dialogwins.DetailForm}, Nothing)

                Case "Query", "NavPosition"
                    ' The selector's name is the command, so DialogClosed handles Query and
                    ' NavPosition the same way.
                    ValueSelector.SelectValue("Period", Me, Helper.SatResourceProxy.ResStr("Select Period"), cmd, Nothing, Nothing, "")
                Case "Next"
                    ' Steps from the loaded list's period rather than from _period, so a list must
                    ' already be loaded.
                    _period = _TSAs.SPeriod.PeriodSpan(1).toSunPeriod
                    RefreshUIPart()
                Case "Previous"
                    _period = _TSAs.SPeriod.PeriodSpan(-1).toSunPeriod
                    RefreshUIPart()
                Case "First"
                    ' First and Last ask the business layer for the edge periods of the same
                    ' employee filter.
                    _period = BO.HR.TSAInfoList.GetFirstPeriodOfList(_emplCode)
                    RefreshUIPart()
                Case "Last"
                    _period = BO.HR.TSAInfoList.GetLastPeriodOfList(_emplCode)
                    RefreshUIPart()

                Case "Approve"
                    Dim _selectedtsas = GetSelectedRows()
                    ' Only unlocked rows that are not already approved, compared
                    ' case-insensitively, reach the dialog. Of three checked rows that are locked,
                    ' "approved" and empty, only the last is sent. With none left no dialog opens,
                    ' but the list is still reloaded.
                    Dim _available = _selectedtsas.Where(Function(info) Not info.IsLocked AndAlso Not info.TsStatus.Equals("Approved", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim _str As String = String.Empty
                    If _available.Count > 0 Then
                        Dim _approval_Dlg As New ApprovalDlg(Me)
                        Try
                            _approval_Dlg.NotesTextBox.Text = "Approved Timesheet."
                            _approval_Dlg._attachedData = _available
                            _approval_Dlg.Name = cmd
                            _approval_Dlg.ShowDialog()
                        Finally
                            If _approval_Dlg IsNot Nothing Then _approval_Dlg.Dispose()
                        End Try
                    End If
                    RefreshUIPart()
                Case "Reject"
                    Dim _selectedtsas = GetSelectedRows()
                    ' Rejection needs an empty status, so rows already approved or rejected are
                    ' left out along with locked ones.
                    Dim _available = _selectedtsas.Where(Function(info) Not info.IsLocked AndAlso String.IsNullOrEmpty(info.TsStatus)).ToList
                    Dim _str As String = String.Empty
                    If _available.Count > 0 Then
                        Dim _approval_Dlg As New ApprovalDlg(Me)
                        Try
                            _approval_Dlg.NotesTextBox.Text = "Reject :"
                            _approval_Dlg._attachedData = _available
                            _approval_Dlg.Name = cmd
                            _approval_Dlg.ShowDialog()
                        Finally
                            If _approval_Dlg IsNot Nothing Then _approval_Dlg.Dispose()
                        End Try
                    End If
                    RefreshUIPart()
                Case "UnLock"
                    Dim _selectedtsas = GetSelectedRows()
                    ' Only locked rows can be unlocked. The confirmation carries them and their
                    ' count, and DialogClosed does the work after OK.
                    Dim _available = _selectedtsas.Where(Function(info) info.IsLocked).ToList
                    If _available.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, _available, Me, Helper.SatResourceProxy.ResStr("UnLock {0} selected records ? Timesheet may be used for payroll calculation. Please confirm you want to unlock."), _available.Count)
                    Else
                        SendMsg(Helper.SatResourceProxy.ResStr("Please select not locked lines to process"))
                    End If
                Case "Lock"
                    Dim _selectedtsas = GetSelectedRows()
                    ' Mirrors UnLock: only unlocked rows can be locked, and they are confirmed
                    ' before anything changes.
                    Dim _available = _selectedtsas.Where(Function(info) Not info.IsLocked).ToList
                    If _available.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, _available, Me, Helper.SatResourceProxy.ResStr("Lock {0} selected records ? Locked timesheet can not be changed anymore"), _available.Count)
                    Else
                        SendMsg(Helper.SatResourceProxy.ResStr("Please select not locked lines to process"))
                    End If
                Case "Reset"
                    ' Acts on the current row only, and only when its status is exactly
                    ' "Approved". This comparison is case-sensitive, unlike the Approve filter.
                    Dim _selectedTSA As BO.HR.TSAInfo = GetCurrentRow()
                    If _selectedTSA.TsStatus = "Approved" Then
                        _selectedTSA.UnApprove()
                        RefreshUIPart()
                    End If
                Case "Report", "Excel", "Print", "Word"
                    FlexcelOuput(cmd)
                Case "Import", "TransferIn"
                    ' Single-file selection limited to .xls and .xlsx. The dialog is disposed in
                    ' Finally even if showing it fails.
                    Dim _dialog As New Gizmox.WebGUI.Forms.OpenFileDialog()
                    Try
                        _dialog.Multiselect = False
                        _dialog.Filter = "Excel File|*.xls;*.xlsx"
                        _dialog.CheckFileExists = True
                        _dialog.SupportMultiDottedExtensions = True
                        _dialog.ValidateNames = True
                        _dialog.Title = Helper.SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler _dialog.FileOk, AddressOf UploadDataFileConfirmed
                        _dialog.ShowDialog()
                    Finally
                        If _dialog IsNot Nothing Then _dialog.Dispose()
                    End Try
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Dispatches on the dialog type, then on its Name. A result other than OK leaves through Exit
    ''' Try, so no work is done but the cursor is still reset.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim _vs As ValueSelector = DirectCast(Sender, ValueSelector)
                If _vs.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Try
                Select Case _vs.Name
                    Case "FlexcelOuput"
                        ' Code is the chosen layout and the attached string is the original output
                        ' command, as stored by FlexcelOuput.
                        Dim _template As String = _vs.Code
                        Dim _cmd As String = _vs.GetAttachedDataAsString
                        FlexcelOuput1(_cmd, _template)
                    Case "Query", "NavPosition"
                        Dim seletedPeriod As String = _vs.Code
                        If Not String.IsNullOrEmpty(seletedPeriod) Then
                            ' The period is compared by display text with the loaded list's
                            ' Period, so choosing the period already shown does not reload.
                            If New Helper.SmartPeriod(seletedPeriod).Text <> _TSAs.Period Then
                                _period = seletedPeriod
                                RefreshUIPart()
                            End If
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim _approve_Dlg As ApprovalDlg = DirectCast(Sender, ApprovalDlg)
                If _approve_Dlg.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Try
                Select Case _approve_Dlg.Name
                    Case "Approve"
                        Me.Cursor = Cursors.WaitCursor
                        Dim _selectedtsas As Generic.List(Of BO.HR.TSAInfo) = DirectCast(_approve_Dlg.GetAttachedData, Generic.List(Of BO.HR.TSAInfo))
                        Dim _str As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        ' Each row is processed in its own Try, so one failure is reported and the
                        ' others continue. Rows whose status matches "Leaves" are skipped, not
                        ' approved. All outcomes are collected in one text, shown in a
                        ' confirmation box.
                        For Each _tsa As BO.HR.TSAInfo In _selectedtsas
                            Try
                                If _tsa.TsStatus.MatchesRegExp("Leaves", True) Then
                                    _str &= String.Format(Helper.SatResourceProxy.ResStr("Timesheet of {0} for {1} has leaves request pending. Approval skipped.{2}."), _tsa.Name, _period, Environment.NewLine)
                                Else
                                    _tsa.Approve(_approve_Dlg.NotesTextBox.Text)
                                    _str &= String.Format(Helper.SatResourceProxy.ResStr("Timesheet of {0} for {1} has been approved.{2}."), _tsa.Name, _period, Environment.NewLine)
                                End If
                            Catch ex As Exception
                                _str &= String.Format(Helper.SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), _tsa.Name, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        Me.Cursor = Cursors.Arrow
                        ConfirmDialog.Confirm(_str)
                    Case "Reject"
                        Me.Cursor = Cursors.WaitCursor
                        Dim _selectedtsas As Generic.List(Of BO.HR.TSAInfo) = DirectCast(_approve_Dlg.GetAttachedData, Generic.List(Of BO.HR.TSAInfo))
                        Dim _str As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        ' Same per-row handling as approval, with no Leaves check. The collected
                        ' text is sent as a message.
                        For Each _tsa As BO.HR.TSAInfo In _selectedtsas
                            Try
                                _tsa.Reject(_approve_Dlg.NotesTextBox.Text)
                                _str &= String.Format(Helper.SatResourceProxy.ResStr("Timesheet of {0} in {1} has been rejected.{2}"), _tsa.Name, _period, Environment.NewLine)
                            Catch ex As Exception
                                _str &= String.Format(Helper.SatResourceProxy.ResStr("Cannot process Timesheet of {0}: {2}.{1}"), _tsa.Name, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        Me.Cursor = Cursors.Arrow
                        SendMsg(_str)
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
                ' Reloads after any OK approval dialog, including names handled by the base.
                RefreshUIPart()
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim _confirm_Dlg As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                ' Each confirmed row is unlocked, then an audit entry is written whose key is the
                ' employee code directly followed by the period. There is no per-row Try here: an
                ' exception stops the loop, rows already done stay done, the outer Catch shows the
                ' error and the reload is skipped.
                If _confirm_Dlg.Name = "UnLock" AndAlso _confirm_Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim _selectedtsas As Generic.List(Of BO.HR.TSAInfo) = DirectCast(_confirm_Dlg.GetAttachedData, Generic.List(Of BO.HR.TSAInfo))
                    For Each _tsa As BO.HR.TSAInfo In _selectedtsas
                        _tsa.UnLockMe()
                        BO.ALOG.Log("UserAction", $"{_tsa.EmplCode}{_period}", "User unlocked timesheet", "Unlock")
                    Next
                    RefreshUIPart()
                ElseIf _confirm_Dlg.Name = "Lock" AndAlso _confirm_Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Same flow as UnLock, calling LockMe and writing a Lock audit entry for each
                    ' row.
                    Dim _selectedtsas As Generic.List(Of BO.HR.TSAInfo) = DirectCast(_confirm_Dlg.GetAttachedData, Generic.List(Of BO.HR.TSAInfo))
                    For Each _tsa As BO.HR.TSAInfo In _selectedtsas
                        _tsa.LockMe()
                        BO.ALOG.Log("UserAction", $"{_tsa.EmplCode}{_period}", "User Locked timesheet", "Lock")
                    Next
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Imports the chosen spreadsheet for the shown period, keyed by employee code. Only codes in
    ''' MyStaff(True) are saved, and the rest are noted as skipped. Saved records are tracked as
    ''' "TSM#" plus the code so the file can be attached to them. Errors are added to msg and
    ''' logged. Reload and the final message happen even if the import failed or the file was
    ''' missing.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            If My.Computer.FileSystem.FileExists(_IFileName) Then
                Dim _TSMImportFromFile = BO.HR.TSMs.Import(_IFileName, _period)
                Dim _recordToSave As New Generic.List(Of String)
                Dim _acceptedEmplCodes = BO.MyCompany.MyStaff(True)
                For Each _value In _TSMImportFromFile
                    If _acceptedEmplCodes.Contains(_value.Key) Then
                        msg &= String.Format(Helper.SatResourceProxy.ResStr("Transfer in timesheet of {0} for {1}"), _value.Key, _period)
                        msg &= Environment.NewLine
                        _value.Value.Save()
                        _recordToSave.Add($"TSM#{_value.Key}")
                    Else
                        msg &= $"Employees {_value.Key} is not in my department. Skip {_value.Key}"
                        msg &= Environment.NewLine

                    End If
                Next
                ' The count is of every imported entry, including those skipped as outside the
                ' department.
                SendMsg(String.Format(Helper.SatResourceProxy.ResStr("Result_Transfer_In"), _TSMImportFromFile.Count, _IFileName.FileName))
                AttacheImportFileAfterSaving(_recordToSave, "TSM")
            End If
        Catch ex As Exception
            msg &= ex.Message
            msg &= Environment.NewLine
            Helper.TextLogger.Log(ex)
        End Try
        RefreshUIPart()
        SendMsg(msg)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs once before the class is first used. It builds 43 entries: status, name, AnalE0 to
    ''' AnalE9, then D01 to D31, the same names DecorateDGV matches with its day-column pattern.
    ''' </summary>
    Shared Sub New()
        GridExCol_TSAQ = {New GridExCol("TsStatus", False),
            New GridExCol("Name", False),
            New GridExCol("AnalE0", False),
            New GridExCol("AnalE1", False),
            New GridExCol("AnalE2", False),
            New GridExCol("AnalE3", False),
            New GridExCol("AnalE4", False),
            New GridExCol("AnalE5", False),
            New GridExCol("AnalE6", False),
            New GridExCol("AnalE7", False),
            New GridExCol("AnalE8", False),
            New GridExCol("AnalE9", False),
            New GridExCol("D01", False),
            New GridExCol("D02", False),
            New GridExCol("D03", False),
            New GridExCol("D04", False),
            New GridExCol("D05", False),
            New GridExCol("D06", False),
            New GridExCol("D07", False),
            New GridExCol("D08", False),
            New GridExCol("D09", False),
            New GridExCol("D10", False),
            New GridExCol("D11", False),
            New GridExCol("D12", False),
            New GridExCol("D13", False),
            New GridExCol("D14", False),
            New GridExCol("D15", False),
            New GridExCol("D16", False),
            New GridExCol("D17", False),
            New GridExCol("D18", False),
            New GridExCol("D19", False),
            New GridExCol("D20", False),
            New GridExCol("D21", False),
            New GridExCol("D22", False),
            New GridExCol("D23", False),
            New GridExCol("D24", False),
            New GridExCol("D25", False),
            New GridExCol("D26", False),
            New GridExCol("D27", False),
            New GridExCol("D28", False),
            New GridExCol("D29", False),
            New GridExCol("D30", False),
            New GridExCol("D31", False)}

    End Sub

End Class
End Namespace
