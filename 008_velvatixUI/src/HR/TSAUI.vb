' Shows a grid of TSAInfo rows for one period, scoped to a single employee code or, when that code
' is empty, to a scope labelled "ALL" for HR admins and "MyDepartment" for everyone else.
' RefreshUIPart reloads _List through TSAInfoList.GetTSAInfoList(_emplCode, _period), and BindBO
' then redraws the header and the D01–D31 day columns from the loaded list. RouteCommand handles
' toolbar commands, and most of them only open a ValueSelector, ApprovalDlg or ConfirmDialog whose
' Name is the command. DialogClosed does the real work when that dialog closes with OK, matching
' on sender type and Name, and then reloads the list. ReadFile saves the rows imported from a
' spreadsheet for employees in the user's staff list.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR

Namespace HR
Partial Public Class TSAUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Default column set, used when no saved layout can be loaded and to decorate the grid after
    ''' loading: TsStatus, Name, AnalE0–AnalE9 and one column per day, D01–D31, which makes 43
    ''' entries in this order.
    ''' </summary>
    Private Shared GridExCol_TSAQ() As ListViewExtension.GridExCol = {
        New ListViewExtension.GridExCol("TsStatus", False),
        New ListViewExtension.GridExCol("Name", False),
        New ListViewExtension.GridExCol("AnalE0", False),
        New ListViewExtension.GridExCol("AnalE1", False),
        New ListViewExtension.GridExCol("AnalE2", False),
        New ListViewExtension.GridExCol("AnalE3", False),
        New ListViewExtension.GridExCol("AnalE4", False),
        New ListViewExtension.GridExCol("AnalE5", False),
        New ListViewExtension.GridExCol("AnalE6", False),
        New ListViewExtension.GridExCol("AnalE7", False),
        New ListViewExtension.GridExCol("AnalE8", False),
        New ListViewExtension.GridExCol("AnalE9", False),
        New ListViewExtension.GridExCol("D01", False),
        New ListViewExtension.GridExCol("D02", False),
        New ListViewExtension.GridExCol("D03", False),
        New ListViewExtension.GridExCol("D04", False),
        New ListViewExtension.GridExCol("D05", False),
        New ListViewExtension.GridExCol("D06", False),
        New ListViewExtension.GridExCol("D07", False),
        New ListViewExtension.GridExCol("D08", False),
        New ListViewExtension.GridExCol("D09", False),
        New ListViewExtension.GridExCol("D10", False),
        New ListViewExtension.GridExCol("D11", False),
        New ListViewExtension.GridExCol("D12", False),
        New ListViewExtension.GridExCol("D13", False),
        New ListViewExtension.GridExCol("D14", False),
        New ListViewExtension.GridExCol("D15", False),
        New ListViewExtension.GridExCol("D16", False),
        New ListViewExtension.GridExCol("D17", False),
        New ListViewExtension.GridExCol("D18", False),
        New ListViewExtension.GridExCol("D19", False),
        New ListViewExtension.GridExCol("D20", False),
        New ListViewExtension.GridExCol("D21", False),
        New ListViewExtension.GridExCol("D22", False),
        New ListViewExtension.GridExCol("D23", False),
        New ListViewExtension.GridExCol("D24", False),
        New ListViewExtension.GridExCol("D25", False),
        New ListViewExtension.GridExCol("D26", False),
        New ListViewExtension.GridExCol("D27", False),
        New ListViewExtension.GridExCol("D28", False),
        New ListViewExtension.GridExCol("D29", False),
        New ListViewExtension.GridExCol("D30", False),
        New ListViewExtension.GridExCol("D31", False)
        }

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("TSA")
        End Get
    End Property
    ''' <summary>
    ''' With an employee code, the text is the "Employees" resource, a colon and the code, passed
    ''' through FitLeft with width 50 and a space fill, then trimmed; "..." is appended whatever the
    ''' length. Without a code it gives only a scope label from the admin check and does not filter
    ''' anything itself.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Dim ed As String = SatResourceProxy.ResStr("Employees") & ":" & _emplCode
                Return StrUtilities.FitLeft(ed, 50, " "c).Trim & "..."
            Else
                If HRBDInfo.GetHRBDInfo().ImHRAdmin() Then
                    Return SatResourceProxy.ResStr("ALL")
                Else
                    Return SatResourceProxy.ResStr("MyDepartment")
                End If
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' Key under which the grid layout is saved and read back by LoadLayout in the Load
            ' handler.
            Return "TSALayout"
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "TSAQUI"
    End Function

    ''' <summary>
    ''' Tries the saved layout first. If reading or decorating it throws, it rebuilds the grid from
    ''' GridExCol_TSAQ and localizes it instead, and a failure there is only logged, so the form
    ''' still opens with whatever columns exist.
    ''' </summary>
    Private Sub TSHQUI_Load(sender As Object, e As EventArgs)
        Try
            'Reading the saved layout
            GridEX1.LoadLayout(IsolatedFileName)
            'Decoration must be reset
            GridEX1.DecorateMeWithLayout(GridExCol_TSAQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_TSAQ)
                GridEX1.DecorateMeWithLayout(GridExCol_TSAQ)
                Localize(GridEX1)
            Catch ex1 As Exception
                Log(ex1)
            End Try
        End Try
        'then set focus on the first row and make decoration
        GridEX1.SetFirstCurrentCell()
        ' Runs after any layout is applied, so its per-day visibility, widths and headers replace
        ' whatever the stored layout held for those columns.
        DecorateDGV()
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnFirst.Visible = True
        _specButtons.ExtendedDesc.Visible = True
        _specButtons.ExtendedDesc.AutoSize = False
        _specButtons.ExtendedDesc.Width = 270
        _specButtons.btnNavPosition.AutoSize = False
        _specButtons.btnNavPosition.Width = 80
        Me.GridEX1.RowHeadersVisible = True
        ' Clicking a header selects the whole column, not a row.
        GridEX1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.GridEX1.AlternatingRowsDefaultCellStyle.BackColor = Nothing
    End Sub

    ''' <summary>
    ''' Typed view of the base _List. Every caller assumes RefreshUIPart has already loaded it for
    ''' the current _period.
    ''' </summary>
    Private ReadOnly Property _TSAs As TSAInfoList
        Get
            Return _List
        End Get
    End Property

    Private Sub DecorateHeader()
        ' The period string is parsed once, and its display Text is used for both the form title
        ' and the navigation-position button caption.
        Dim p As SmartPeriod = SmartPeriod.StringToPeriod(_period)
        Me.Text = String.Format(SatResourceProxy.ResStr("TimeSheets {0}"), p.Text)
        _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        _specButtons.btnNavPosition.Text = p.Text
    End Sub

    Private Sub DecorateDGV()
        ' Freezing Name keeps the employee name in view while the day columns scroll sideways.
        For Each col As Gizmox.WebGUI.Forms.DataGridViewColumn In GridEX1.Columns
            If col.DataPropertyName = "Name" Then
                col.Frozen = True
            End If
        Next
        GridEX1.ColumnHeadersHeight = 40
        GridEX1.AllowUserToOrderColumns = True
        GridEX1.AllowUserToResizeColumns = True
        GridEX1.AllowUserToResizeRows = True
        Dim i As Integer
        For Each col As Gizmox.WebGUI.Forms.DataGridViewColumn In GridEX1.Columns
            ' Only day columns match, for example "D07". Removing "D" leaves "07", which converts
            ' to 7, and that day index drives visibility, the header date and the working-day
            ' check.
            If col.DataPropertyName.MatchesRegExp("^D[0-9][0-9]$", True) Then
                i = col.DataPropertyName.Replace("D", String.Empty).ToInteger
                col.Visible = _TSAs.IsShowColumn(i)
                col.Width = 35
                Dim d As DateTime = _TSAs.DateOfColumn(i)
                ' The header is the day number over the abbreviated weekday name from the "ddd"
                ' format. A 7th falling on a Thursday shows "7", a line break and "Thu" in an
                ' English culture.
                col.HeaderText = String.Format("{0}{1}{2:ddd}", d.Day, System.Environment.NewLine, d)
                col.DefaultCellStyle.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
                col.HeaderCell.Style.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.TopCenter
                ' Non-working days get a Lavender cell background. Working days clear both cell
                ' and header colours, so a column that changes type after a period switch does not
                ' keep its old shading.
                If Not _TSAs.IsWorkingDay(i) Then
                    col.DefaultCellStyle.BackColor = System.Drawing.Color.Lavender
                Else
                    col.DefaultCellStyle.BackColor = Nothing
                    col.HeaderCell.Style.BackColor = Nothing
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colours each cell by the state of its row. Locked rows are grey whatever their status.
    ''' Otherwise a status of "approved" shows green and "reject" shows red, matched exactly but
    ''' ignoring case, and anything else gets the default colour. The empty Catch means a failing
    ''' row, such as one whose status is Nothing and so throws on ToLower, keeps the style the base
    ''' method set.
    ''' </summary>
    Protected Overrides Sub CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                If CType(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), TSAInfo).IsLocked Then
                    e.CellStyle.ForeColor = System.Drawing.Color.LightGray
                Else
                    Dim s As String = CType(DGVExtension.DataRow(GridEX1.Rows(e.RowIndex)), TSAInfo).TsStatus
                    Select Case s.ToLower
                        Case "approved"
                            e.CellStyle.ForeColor = System.Drawing.Color.Green
                        Case "reject"
                            e.CellStyle.ForeColor = System.Drawing.Color.Red
                        Case Else
                            e.CellStyle.ForeColor = Nothing
                    End Select
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The list is fetched first, then BindBO binds and decorates it, the first
    ''' cell is made current, and the base UIReset runs last on the new data.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        _List = TSAInfoList.GetTSAInfoList(_emplCode, _period)
        BindBO()
        GridEX1.SetFirstCurrentCell()
        UIReset()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Sub BindBO()
        ' The base binding runs first so the columns exist before DecorateHeader and DecorateDGV
        ' style them.
        MyBase.BindBO()
        DecorateHeader()
        DecorateDGV()
    End Sub
    Protected Overrides Sub UIReset()
        MyBase.UIReset()
    End Sub

    ''' <summary>
    ''' Gives the bound TSAInfo behind the current grid row. With no current row, it calls
    ''' BusinessRuleStop with a prompt, and RouteCommand's Try turns anything raised there into a
    ''' message.
    ''' </summary>
    Private Function GetCurrentRow() As TSAInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), TSAInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Uses the rows whose check box is ticked. If none are ticked, it falls back to the current
    ''' row, so callers get at least that one row unless GetCurrentRow stops.
    ''' </summary>
    Private Function GetSelectedRows() As List(Of TSAInfo)
        GetSelectedRows = New List(Of TSAInfo)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If row IsNot Nothing AndAlso DGVExtension.DataRow(row) IsNot Nothing Then
                GetSelectedRows.Add(CType(DGVExtension.DataRow(row), TSAInfo))
            End If
        Next
        If GetSelectedRows.Count = 0 Then
            GetSelectedRows.Add(GetCurrentRow)
        End If
    End Function


    ''' <summary>
    ''' Chooses the report template for the output commands. With no RDInfo layouts of type "TSA",
    ''' the fixed code "TSA" is used. With exactly one, its Code is used. With several, a
    ''' ValueSelector named "FlexcelOuput" carries cmd as attached data, and DialogClosed finishes
    ''' the job by calling FlexcelOuput1 with the chosen code.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim _template As String = String.Empty
        Dim LayoutList As List(Of RDInfo) = RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "TSA").ToList

        If LayoutList.Count = 0 Then
            _template = "TSA"
            FlexcelOuput1(cmd, _template)
        ElseIf LayoutList.Count = 1 Then
            _template = LayoutList(0).Code
            FlexcelOuput1(cmd, _template)
        Else
            ValueSelector.SelectValue(LayoutList, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelOuput", cmd, Nothing, "")
        End If
    End Sub

    ''' <summary>
    ''' Builds the report tables from the loaded list and the period parameters, then sends them to
    ''' the report viewer for Report or Print, writes and opens an Excel file, or writes and
    ''' downloads a Word file. It sets the wait cursor but does not restore it; RouteCommand and
    ''' DialogClosed set the arrow after returning.
    ''' </summary>
    Private Sub FlexcelOuput1(ByVal cmd As String, ByVal _template As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim prm As Dictionary(Of String, String)
        Dim Ds As List(Of System.Data.DataTable) = _TSAs.GetReportDataSet
        prm = Me.GetParamDic()
        If cmd = "Report" OrElse cmd = "Print" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = Ds, .Dic = prm})
        ElseIf cmd = "Excel" Then
            Dim t As String = FlexelReporter.CreateReport(Ds, _template, prm)
            Process_Start(t)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            Dim t As String = RtfReporter.CreateReport(Ds, _template, prm)
            DownloadGateway.Start(t, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If
    End Sub

    ''' <summary>
    ''' Report parameters: the raw period string under PERIOD and the list's StartDate under
    ''' START_DATE.
    ''' </summary>
    Private Function GetParamDic() As Dictionary(Of String, String)
        GetParamDic = New Dictionary(Of String, String)
        GetParamDic.Add("PERIOD", _period)
        GetParamDic.Add("START_DATE", _TSAs.StartDate)
    End Function

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Each command starts from the arrow cursor. Dialogs opened below finish their work in
        ' DialogClosed.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Try
            Select Case cmd
                Case "Select"
                    ' Opens the "TSM" command for the current row's employee and the current
                    ' period, passing them as emplcode and period.
                    Dim tn As TSAInfo = GetCurrentRow()
                    Dim dic As New Dictionary(Of String, String)
                    dic.Add("emplcode", tn.EmplCode)
                    dic.Add("period", _period)
                    SendCmd(New velvatixCmdArgs("TSM") With {._RelatedData = dic, ._window = 1}, Nothing)
                Case "Query", "NavPosition"
                    ' The selector is named after the command, so DialogClosed's
                    ' "Query"/"NavPosition" case applies the chosen period.
                    ValueSelector.SelectValue("Period", Me, SatResourceProxy.ResStr("Select Period"), cmd, Nothing, Nothing, "")
                Case "Next"
                    ' Steps one period forward from the loaded list's own period, converted with
                    ' toSunPeriod, then reloads. "Previous" does the same with -1.
                    _period = _TSAs.SPeriod.PeriodSpan(1).toSunPeriod
                    RefreshUIPart()
                Case "Previous"
                    _period = _TSAs.SPeriod.PeriodSpan(-1).toSunPeriod
                    RefreshUIPart()
                Case "First"
                    ' First and Last ask TSAInfoList for the earliest or latest period stored for
                    ' _emplCode and reload at it.
                    _period = TSAInfoList.GetFirstPeriodOfList(_emplCode)
                    RefreshUIPart()
                Case "Last"
                    _period = TSAInfoList.GetLastPeriodOfList(_emplCode)
                    RefreshUIPart()
                Case "Approve"
                    Dim tl As List(Of TSAInfo) = GetSelectedRows()
                    ' Only unlocked rows not already approved, with case ignored, are sent to the
                    ' dialog. The approval itself happens in DialogClosed's "Approve" case, which
                    ' reads these rows back from _attachedData.
                    Dim tl1 As List(Of TSAInfo) = tl.Where(Function(info) Not info.IsLocked AndAlso Not info.TsStatus.Equals("Approved", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim msgStr As String = String.Empty
                    If tl1.Count > 0 Then
                        Using d2 As New ApprovalDlg(Me)
                            d2.NotesTextBox.Text = "Approved Timesheet."
                            d2._attachedData = tl1
                            d2.Name = cmd
                            d2.ShowDialog()
                        End Using
                    End If
                    ' Reloads whether or not any selected row qualified for the dialog.
                    RefreshUIPart()
                Case "Reject"
                    Dim tl As List(Of TSAInfo) = GetSelectedRows()
                    ' Reject only accepts unlocked rows with an empty status. With selected rows
                    ' having an empty status, "Approved", and a locked empty status, only the
                    ' first one is sent.
                    Dim tl1 As List(Of TSAInfo) = tl.Where(Function(info) Not info.IsLocked AndAlso String.IsNullOrEmpty(info.TsStatus)).ToList
                    Dim msgStr As String = String.Empty
                    If tl1.Count > 0 Then
                        Using d2 As New ApprovalDlg(Me)
                            d2.NotesTextBox.Text = "Reject :"
                            d2._attachedData = tl1
                            d2.Name = cmd
                            d2.ShowDialog()
                        End Using
                    End If
                    RefreshUIPart()
                Case "UnLock"
                    Dim tl As List(Of TSAInfo) = GetSelectedRows()
                    ' Only locked rows can be unlocked. The confirmation is named "UnLock" so
                    ' DialogClosed can find it, and it shows how many rows will change.
                    Dim tl1 As List(Of TSAInfo) = tl.Where(Function(info) info.IsLocked).ToList
                    If tl1.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, tl1, Me, SatResourceProxy.ResStr _
                                               ("UnLock {0} selected records ? Timesheet may be used for payroll calculation. Please confirm you want to unlock."), tl1.Count)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please select not locked lines to process"))
                    End If
                Case "Lock"
                    Dim tl As List(Of TSAInfo) = GetSelectedRows()
                    ' Mirror of UnLock: only unlocked rows go into the "Lock" confirmation.
                    Dim tl1 As List(Of TSAInfo) = tl.Where(Function(info) Not info.IsLocked).ToList
                    If tl1.Count > 0 Then
                        ConfirmDialog.Confirm1(cmd, tl1, Me, SatResourceProxy.ResStr _
                                               ("Lock {0} selected records ? Locked timesheet can not be changed anymore"), tl1.Count)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Please select not locked lines to process"))
                    End If
                Case "Reset"
                    Dim tn As TSAInfo = GetCurrentRow()
                    ' Acts on the current row only, and only when its status is exactly
                    ' "Approved". Unlike the Approve filter, this comparison is case-sensitive.
                    If tn.TsStatus = "Approved" Then
                        tn.UnApprove()
                        RefreshUIPart()
                    End If
                Case "Report", "Excel", "Print", "Word"
                    FlexcelOuput(cmd)
                Case "Import", "TransferIn"
                    Dim d As New Gizmox.WebGUI.Forms.OpenFileDialog()
                    Using d
                        d.Multiselect = False
                        d.Filter = "Excel File|*.xls;*.xlsx"
                        d.CheckFileExists = True
                        d.SupportMultiDottedExtensions = True
                        d.ValidateNames = True
                        d.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        ' The handler is attached before the dialog is shown, so a chosen file
                        ' goes to UploadDataFileConfirmed.
                        AddHandler d.FileOk, AddressOf UploadDataFileConfirmed
                        d.ShowDialog()
                    End Using
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finishes the work started by RouteCommand and FlexcelOuput. Only an OK result acts,
    ''' dispatched on the sender type and then on the dialog Name. Unmatched dialogs go to the base
    ''' class.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim d2 As ValueSelector = Sender
                If d2.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case d2.Name
                        Case "FlexcelOuput"
                            ' The chosen layout code comes from the selector, and the output
                            ' command is the cmd string attached in FlexcelOuput.
                            Dim code As String = d2.Code
                            Dim cmd As String = d2.GetAttachedDataAsString
                            FlexcelOuput1(cmd, code)
                        Case "Query", "NavPosition"
                            Dim prd As String = d2.Code
                            ' Reloads only when a period was picked and its display text differs
                            ' from the loaded list's Period, so picking the current period again
                            ' does nothing.
                            If Not String.IsNullOrEmpty(prd) AndAlso
                            New SmartPeriod(prd).Text <> _TSAs.Period Then
                                _period = prd
                                'Reload the list from BO
                                RefreshUIPart()
                            End If
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                End If
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim d1 As ApprovalDlg = Sender
                If d1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case d1.Name
                        Case "Approve"
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                            Dim tlist As List(Of TSAInfo) = CType(d1.GetAttachedData, List(Of TSAInfo))
                            Dim msgStr As String = String.Empty
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                            ' Each row is handled on its own. A status matching "Leaves" skips the
                            ' approval, and an exception is added to the summary without stopping
                            ' the loop, so one bad row does not block the rest.
                            For Each tn As TSAInfo In tlist
                                Try
                                    If tn.TsStatus.MatchesRegExp("Leaves", True) Then
                                        msgStr += String.Format(SatResourceProxy.ResStr("Timesheet of {0} for {1} has leaves request pending. Approval skipped.{2}."), tn.Name, _period, System.Environment.NewLine)
                                    Else
                                        tn.Approve(d1.NotesTextBox.Text)
                                        msgStr += String.Format(SatResourceProxy.ResStr("Timesheet of {0} for {1} has been approved.{2}."), tn.Name, _period, System.Environment.NewLine)
                                    End If
                                Catch ex As Exception
                                    msgStr += String.Format(SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), tn.Name, System.Environment.NewLine, ex.Message)
                                End Try
                            Next
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                            ' The combined per-row results appear in one confirmation box after
                            ' the loop.
                            ConfirmDialog.Confirm(msgStr)
                        Case "Reject"
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                            Dim tlist As List(Of TSAInfo) = CType(d1.GetAttachedData, List(Of TSAInfo))
                            Dim msgStr As String = String.Empty
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                            For Each tn As TSAInfo In tlist
                                Try
                                    ' Every attached row is rejected with the dialog's note. Its
                                    ' eligibility was already checked in RouteCommand.
                                    tn.Reject(d1.NotesTextBox.Text)
                                    msgStr += String.Format(SatResourceProxy.ResStr("Timesheet of {0} in {1} has been rejected.{2}"), tn.Name, _period, System.Environment.NewLine)
                                Catch ex As Exception
                                    msgStr += String.Format(SatResourceProxy.ResStr("Cannot process Timesheet of {0}: {2}.{1}"), tn.Name, System.Environment.NewLine, ex.Message)
                                End Try
                            Next
                            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
                            SendMsg(msgStr)
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                    ' Reloads after any OK ApprovalDlg, including names passed to the base class.
                    RefreshUIPart()
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim d1 As ConfirmDialog = Sender
                ' Unlocks each attached row and writes an audit entry keyed by employee code
                ' followed by the period string. There is no per-row Try, so an exception ends the
                ' loop at that row, skips the reload and reaches the outer Catch.
                If d1.Name = "UnLock" AndAlso d1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim tlist As List(Of TSAInfo) = CType(d1.GetAttachedData, List(Of TSAInfo))
                    For Each ts As TSAInfo In tlist
                        ts.UnLockMe()
                        BO.ALOG.Log("UserAction", String.Format("{0}{1}", ts.EmplCode, _period), "User unlocked timesheet", "Unlock")
                    Next
                    RefreshUIPart()
                ElseIf d1.Name = "Lock" AndAlso d1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Locking follows the same sequence and failure behaviour as unlocking, with
                    ' "Lock" in the audit entry.
                    Dim tlist As List(Of TSAInfo) = CType(d1.GetAttachedData, List(Of TSAInfo))
                    For Each ts As TSAInfo In tlist
                        ts.LockMe()
                        BO.ALOG.Log("UserAction", String.Format("{0}{1}", ts.EmplCode, _period), "User Locked timesheet", "Lock")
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
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Imports the chosen spreadsheet for the current period into a dictionary keyed by employee
    ''' code. Only codes in MyCompany.MyStaff(True) are saved, and the rest are noted as skipped.
    ''' The reload and the accumulated message run even when the import throws.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            If My.Computer.FileSystem.FileExists(_IFileName) Then
                Dim tll As Dictionary(Of String, TSMs) = BO.HR.TSMs.Import(_IFileName, _period)
                Dim utl As List(Of String) = New List(Of String)
                Dim l As List(Of String) = MyCompany.MyStaff(True)
                For Each it As KeyValuePair(Of String, TSMs) In tll
                    If l.Contains(it.Key) Then
                        msg += String.Format(SatResourceProxy.ResStr("Transfer in timesheet of {0} for {1}"), it.Key, _period)
                        msg += System.Environment.NewLine
                        it.Value.Save()
                        ' Collects "TSM#" plus each saved employee code so the source file can be
                        ' attached to every saved record.
                        utl.Add(String.Format("TSM#{0}", it.Key))
                    Else
                        msg += String.Format("Employees {0} is not in my department. Skip {0}", it.Key)
                        msg += System.Environment.NewLine
                    End If
                Next
                ' The count passed here is every imported entry, skipped ones included, not just
                ' the number saved.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), tll.Count, _IFileName.FileName))
                AttacheImportFileAfterSaving(utl, "TSM")
            End If

        Catch ex As Exception
            msg += ex.Message & System.Environment.NewLine
            Log(ex)
        End Try

        RefreshUIPart()
        SendMsg(msg)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class
End Namespace
