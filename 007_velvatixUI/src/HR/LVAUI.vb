' Shows leave requests in a grid so a manager can approve, reject, reset, delete or export them,
' either for one employee or for the user's staff. RefreshUIPart builds a query from _emplCode, or
' from "MyStaff" when it is empty, then loads the TSHInfo list and binds it; the Load handler
' prepares the grid columns beforehand. Commands arrive through RouteCommand, and those that need
' user input open a dialog whose Name is the command. DialogClosed dispatches on the dialog's type
' and Name to finish the work, reading the checked rows again at that moment. Each change ends
' with RefreshUIPart so the grid shows the stored statuses.
#Region "Imports block"

Imports velvatix.BO.HR
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

#End Region

Namespace HR
''' <summary>
'''  LeavesApprovalUI
''' </summary>
''' <remarks></remarks>
Partial Public Class LVAUI
    Inherits UISheetDGV

    ''' <summary>
    ''' Gets or sets the Form image.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH")
        End Get
    End Property
    ''' <summary>
    ''' Gets the Part Title to be used as Tab Caption.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Leaves Request Approval")
        End Get
    End Property

    ''' <summary>
    ''' Gets the extented desc. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            ' The employee filter takes precedence over the query description. With _emplCode
            ' "E01" the caption is the localized EmplCode label, a colon, then E01; with neither
            ' set it is empty.
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", _
                         SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property
    ''' <summary>
    ''' LVAUI
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetIdValue() As Object
        Return "LVAQUI"
    End Function
    ''' <summary>
    ''' Key under which the grid layout is loaded in TVAUI_Load.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "LeavesApproval"
        End Get
    End Property
#Region "Private Declaration"

    ''' <summary>
    ''' Column set and order used to build the grid when no saved layout loads, and the decoration
    ''' applied after a saved one loads. TimesheetNo and TimesheetDate get leave captions because
    ''' the rows are TSHInfo entries from a leaves query.
    ''' </summary>
    Private Shared GridExCol_TSHQ As GridExCol() = { _
        New GridExCol("TsStatus", False), _
        New GridExCol("EmplCode", False), _
        New GridExCol("EmplName", False), _
        New GridExCol("TimesheetNo", False) With {._Caption = "Leave_Request_No"}, _
        New GridExCol("Period", False), _
        New GridExCol("TimesheetDate", False) With {._Caption = "LeaveDate"}, _
        New GridExCol("Descriptn", False), _
        New GridExCol("Qty", False), _
        New GridExCol("Unit", False), _
        New GridExCol("Ts0", False), _
        New GridExCol("Ts1", False), _
        New GridExCol("Ts2", False), _
        New GridExCol("Ts3", False), _
        New GridExCol("Ts4", False), _
        New GridExCol("Ts5", False), _
        New GridExCol("Ts6", False), _
        New GridExCol("Ts7", False), _
        New GridExCol("Ts8", False), _
        New GridExCol("Ts9", False), _
        New GridExCol("ApprBy", False), _
        New GridExCol("ApprNotes", False)}

    ''' <summary>The employee whose leaves the screen lists; the user's staff where none.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>
    ''' Lists the leave requests of the employee the arguments name, else of the user's staff.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' A Nothing args leaves _emplCode empty, so the first refresh lists the user's staff.
        If args IsNot Nothing Then _emplCode = args.ID
    End Sub

    ''' <summary>
    ''' TVAUI_Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TVAUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The saved layout is tried first. If loading or decorating it throws, the grid is rebuilt
        ' from GridExCol_TSHQ, localized and decorated; a failure there is only logged, so the
        ' screen still opens.
        Try
            GridEX1.LoadLayout(IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_TSHQ)
        Catch ex As Exception
            Try
                GridEX1.SetGridGlobalProperties
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_TSHQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_TSHQ)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        ' Runs after whichever branch succeeded, so the grid starts unfiltered and with a current
        ' cell, which the single-row commands read through GetCurrentTSHInfo.
        GridEX1.RemoveAllFilters()
        GridEX1.SetFirstCurrentCell()
        '--- Show the Query Button 
        _specButtons.btnQuery.Visible = True
        ' Custom headers are applied last so they override captions set by the layout steps above.
        DecorateColLabel()
    End Sub
    ''' <summary>
    ''' Renames the Value1 to Value5 column headers with the labels from HRLAB, skipping each empty
    ''' label. Any failure, such as a missing column, is swallowed and leaves the remaining headers
    ''' as they are.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim lbl As HRLAB = HRLAB.GetLBL()
            If Not String.IsNullOrEmpty(lbl.TshValue1) Then GridEX1.Columns("Value1").HeaderText = lbl.TshValue1
            If Not String.IsNullOrEmpty(lbl.TshValue2) Then GridEX1.Columns("Value2").HeaderText = lbl.TshValue2
            If Not String.IsNullOrEmpty(lbl.TshValue3) Then GridEX1.Columns("Value3").HeaderText = lbl.TshValue3
            If Not String.IsNullOrEmpty(lbl.TshValue4) Then GridEX1.Columns("Value4").HeaderText = lbl.TshValue4
            If Not String.IsNullOrEmpty(lbl.TshValue5) Then GridEX1.Columns("Value5").HeaderText = lbl.TshValue5
        Catch ex As Exception

        End Try
    End Sub
    
#End Region
#Region "Part Initialisation"

    ''' <summary>
    ''' &RefreshUIPart
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshUIPart()
        ' The query and list are rebuilt from the current _emplCode on each call, which is how the
        ' Query, approval and delete callbacks make the grid reflect new data.
        Me.Cursor = Cursors.WaitCursor
        If Not String.IsNullOrEmpty(_emplCode) Then
            _qd = QDFactory.BuildLeavesQD(_emplCode, _dic)
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        Else
            _qd = QDFactory.BuildLeavesQD("MyStaff", _dic)
            _List = TSHInfoList.GetTSHInfoListByQD(_qd)
        End If
        ' Set after _qd is rebuilt, since ExtendedDescriptn reads both _emplCode and _qd.
        _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        BindBO()
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Specific Functions"
    ''' <summary>
    ''' Gets the TSHInfo object of the current row. 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetCurrentTSHInfo() As TSHInfo
        ' Both the current row and its bound object must exist. Otherwise the user is told through
        ' BusinessRuleStop, and Nothing is returned if that call returns.
        If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow() IsNot Nothing Then
            Return CType(GridEX1.CurrentRow.DataRow(), TSHInfo)
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Gets a list of the TSHInfo objects of the checked rows.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSelectedTSHEntries() As List(Of TSHInfo)
        ' Collects the checked rows and skips any whose bound object is not a TSHInfo.
        Dim list_selected = New List(Of TSHInfo)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In GridEX1.GetCheckedRows()
            If row IsNot Nothing AndAlso row.DataRow IsNot Nothing AndAlso TypeOf (row.DataRow) Is TSHInfo Then
                list_selected.Add(CType(row.DataRow, TSHInfo))
            Else
                '--- continue
            End If
        Next
        ' Falls back to the current row. With three rows checked the list holds those three; with
        ' none checked it holds one entry, so commands work without ticking a box.
        If list_selected.Count = 0 Then
            list_selected.Add(GetCurrentTSHInfo())
        End If
        Return list_selected
    End Function


    ''' <summary>
    ''' Report command execution
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Private Sub FlexcelOuput(ByVal cmd As String)
        ''--- Show up the Excel template available
        Dim ListTp = RDInfoList.GetRDInfoList.Where(Function(info As RDInfo) info.LayoutType = "TSH").ToList
        ' Only layouts of type "TSH" are offered as templates.
        Dim _template As String = String.Empty
        ' With two or more templates the user picks one, and the work resumes in DialogClosed
        ' under the selector name "FlexcelSelectTemplate" with cmd attached. With one template it
        ' is used directly; with none the template stays empty and FlexcelOuput2 reports it as
        ' undefined.
        If ListTp.Count > 1 Then
            ValueSelector.SelectValue(ListTp, Me, SatResourceProxy.ResStr("Please select one layout below"), _
                                      "FlexcelSelectTemplate", cmd)
        Else
            If ListTp.Count > 0 Then _template = ListTp(0).Code
            FlexcelOuput2(cmd, _template)
        End If
    End Sub

    ''' <summary>
    ''' Report command execution second step
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Private Sub FlexcelOuput2(ByVal cmd As String, ByVal _template As String)
        ' An empty template stops here with a message, before any rows are read or the cursor
        ' changes.
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
        Else
            ''--- Selecting the objects
            Dim list_selected = GetSelectedTSHEntries()

            Me.Cursor = Cursors.WaitCursor

            ''--- Convert objects to DataTable
            Dim dt As DataTable = List2Table.CreateTable(list_selected, _
                                                         GetType(TSHInfo).ToString.Leaf)

            '---- a data table list
            Dim ltb As New List(Of DataTable)
            ' The reporters and the report popup take a list of tables, so the single table is
            ' wrapped in one.
            ltb.Add(dt)

            ''--- report preview & printing
            If cmd = "Print" OrElse cmd = "Preview" OrElse cmd = "Report" Then
                ' Print, Preview and Report open the same report popup with the template code and
                ' the data tables.
                PopUp("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = ltb})
                ''--- open Excel 
            ElseIf cmd = "Excel" Then
                ' The Excel file is opened through Process_Start, while the Word file is handed to
                ' DownloadGateway.Start with this form. Both messages insert the template code as
                ' {0}.
                Dim _file As String = FlexelReporter.CreateReport(ltb, _template)
                Process_Start(_file)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. " & _
                               "Openning {0}.xls ..."), _template)
                ''--- open Word 
            ElseIf cmd = "Word" Then
                Dim _file As String = RtfReporter.CreateReport(ltb, _template)
                DownloadGateway.Start(_file, Me)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. " & _
                                             "Openning {0}.doc ..."), _template)
            End If
            ' Reached only in the non-empty template branch, restoring the cursor set above.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' RouteCommand
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Each case either finishes its work here or opens a dialog whose Name is cmd;
        ' DialogClosed completes the latter.
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    SendCmd("TSH", TSH.NewTSM())
                Case "Amend"
                    ' Loads the full TSH of the current row. If CheckStatusBeforeEditing throws,
                    ' the Catch shows the message and the editor is not opened.
                    Dim aTsh = TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    aTsh.CheckStatusBeforeEditing()
                    SendCmd("TSH", aTsh)
                Case "Delete"
                    Dim list_selected = GetSelectedTSHEntries()
                    Dim oriListTSHInfo = (From info As TSHInfo In list_selected _
                     Where Not info.TsStatus = "Approved").ToList
                    ' When every selected entry is Approved, no confirmation is shown. Deletion
                    ' itself happens in DialogClosed after OK, with the same filter.
                    If oriListTSHInfo.Count <= 0 Then Exit Select
                    ConfirmDialog.Confirm1(cmd, Nothing, Me, _
                                              SatResourceProxy.ResStr("Delete selected time sheet entries?"))
                Case "Approve"
                    ''--- Open Approval Form
                    Dim list_selected = GetSelectedTSHEntries()
                    '--- Double checking 
                    Dim listTshInfoFiltered = (From info As TSHInfo In list_selected _
                                              Where Not info.TsStatus.Equals("Approved", _
                                                StringComparison.OrdinalIgnoreCase)).ToList
                    Dim _reason As String = String.Empty
                    ' The dialog opens only if at least one selected entry is not Approved,
                    ' compared case-insensitively. DialogClosed reads the selection again and
                    ' applies the same filter before approving.
                    If listTshInfoFiltered.Count <= 0 Then
                        Exit Select
                    End If
                    ' The dialog Name carries the command so DialogClosed can tell approval from
                    ' rejection. The prefilled notes text is what gets passed to the business
                    ' call.
                    Using dlg As New ApprovalDlg(Me)
                        dlg.Name = cmd
                        dlg.NotesTextBox.Text = "Approve:"
                        dlg.ShowDialog()
                    End Using
                Case "Reject"
                    ''--- Open Approval Form
                    Dim list_selected = GetSelectedTSHEntries()
                    '--- Double checking 
                    Dim listTshInfoFiltered = (From info As TSHInfo In list_selected _
                                              Where String.IsNullOrEmpty(info.TsStatus)).ToList
                    Dim _reason As String = String.Empty
                    ' Here the dialog opens only if some selected entry has an empty status.
                    ' DialogClosed then rejects every selected entry that is neither Approved nor
                    ' Reject.
                    If listTshInfoFiltered.Count <= 0 Then
                        Exit Select
                    End If
                    Using dlg As New ApprovalDlg(Me)
                        dlg.Name = cmd
                        dlg.NotesTextBox.Text = "Reject :"
                        dlg.ShowDialog()
                    End Using
                Case "Reset"
                    ' Reset acts on the current row only, not on checked rows. Entries in any
                    ' status other than "Approved" are left unchanged without a message.
                    Dim aTsh = TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    ''--- Only Approved Timesheet entries can be reset 
                    If Not aTsh.TsStatus = "Approved" Then Exit Select
                    aTsh.UnApprove()
                    Me.RefreshUIPart()
                Case "Report", "Excel", "Preview", "Word"
                    FlexcelOuput(cmd)
                Case "Query"
                    ' The selector is named "Query" through cmd. In DialogClosed an OK picks that
                    ' employee, and Cancel clears the filter so all staff are listed.
                    Dim l = MyCompany.MyStaffInfos(True)
                    velvatix.UI.ValueSelector.SelectValue(l, Me, _
                             "Select one Employee. Cancel to select all", cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' An exception from any case is shown to the user instead of propagating, and the
            ' cursor is still reset below.
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' CellFormatting
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        ''--- getting Review status 
        Try
            ' A negative index is the header row, which has no bound TSHInfo.
            If Not e.RowIndex < 0 Then
                Dim st = CType(GridEX1.Rows(e.RowIndex).DataRow(), TSHInfo)
                ' Lower-casing makes the match case-insensitive. "Approved.LR" becomes
                ' "approved.lr" and turns green, "Reject" turns red, and any other status resets
                ' to the default colour. A failing cast or a Nothing status is swallowed, leaving
                ' the base formatting.
                Select Case (st.TsStatus).ToLower
                    Case "approved.lr", "approved"
                        e.CellStyle.ForeColor = Color.Green
                    Case "reject"
                        e.CellStyle.ForeColor = Color.Red
                    Case Else
                        e.CellStyle.ForeColor = Color.Empty
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region
 
#Region "Screen" 

    ''' <summary>
    ''' RefreshUIPart After Screen Closing
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is ValueSelector Then
                Dim dlg As ValueSelector = CType(Sender, ValueSelector)
                ' dlg.Code is the chosen template code and the attached data is the command stored
                ' by FlexcelOuput. The locals named cmd and att therefore go to FlexcelOuput2 as
                ' template and command respectively.
                If dlg.Name = "FlexcelSelectTemplate" Then
                    If dlg.DialogResult = DialogResult.OK Then
                        Dim cmd As String = dlg.Code
                        Dim att As String = dlg.GetAttachedDataAsString
                        FlexcelOuput2(att, cmd)
                    End If
                ElseIf dlg.Name = "Query" Then
                    If dlg.DialogResult = DialogResult.OK Then
                        Dim _remp As String = dlg.Code
                        ' An OK switches the filter to the chosen employee. A Cancel empties it,
                        ' so RefreshUIPart queries "MyStaff", matching the selector prompt.
                        If _emplCode <> _remp Then
                            _emplCode = _remp
                        Else
                            '--- continue
                        End If
                    Else
                        _emplCode = String.Empty
                    End If
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf (Sender) Is ApprovalDlg Then
                Dim dlg As ApprovalDlg = CType(Sender, ApprovalDlg)
                If dlg.Name = "Approve" AndAlso dlg.DialogResult = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The selection is not stored when the dialog opens, so the checked rows, or
                    ' the current row, at closing time decide what is approved.
                    Dim list_selected = GetSelectedTSHEntries()
                    '--- Double checking 
                    Dim listTshInfoFiltered = (From info As TSHInfo In list_selected _
                                              Where Not info.TsStatus.Equals("Approved", _
                                                StringComparison.OrdinalIgnoreCase)).ToList
                    Dim _reason As String = String.Empty
                    ' Each entry is loaded and approved on its own. A failure is recorded in
                    ' _reason and the loop goes on, so two successes and one failure give a
                    ' three-line message.
                    For Each info As TSHInfo In listTshInfoFiltered
                        '-- Only Review for Not Approved Entries
                        Try
                            Dim oTsh As TSH = TSH.GetTSH(info.LineNo)
                            oTsh.ApproveLeavesRequest(dlg.NotesTextBox.Text)
                            _reason += String.Format(SatResourceProxy.ResStr("Timesheet entry {0} has been approved.{1}"), info.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            _reason += String.Format(SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), info.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    Me.Cursor = Cursors.Arrow
                    ' The grid is refreshed before the summary message, so the new statuses are
                    ' visible when it shows.
                    Me.RefreshUIPart()
                    SendMsg(_reason)
                    '------ Rejecting
                ElseIf dlg.Name = "Reject" AndAlso dlg.DialogResult = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim list_selected = GetSelectedTSHEntries()
                    '--- Double checking 
                    Dim listTshInfoFiltered = (From info As TSHInfo In list_selected _
                                              Where Not info.TsStatus.Equals("Approved", _
                                                StringComparison.OrdinalIgnoreCase) AndAlso _
                                              Not info.TsStatus.Equals("Reject", _
                                                StringComparison.OrdinalIgnoreCase)).ToList
                    Dim _reason As String = String.Empty
                    For Each info As TSHInfo In listTshInfoFiltered
                        '-- Only Review for Not Approved Entries
                        Try
                            Dim oTsh As TSH = TSH.GetTSH(info.LineNo)
                            oTsh.Reject(dlg.NotesTextBox.Text)
                            _reason += String.Format(SatResourceProxy.ResStr("Timesheet entry {0} has been rejected.{1}"), info.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            _reason += String.Format(SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), info.LineNo, Environment.NewLine, ex.Message)
                        End Try
                    Next
                    Me.Cursor = Cursors.Arrow
                    Me.RefreshUIPart()
                    ' As with approval, the summary lists one line per processed entry, and any
                    ' failures do not stop the rest.
                    SendMsg(_reason)
                End If

            ElseIf TypeOf (Sender) Is ConfirmDialog Then
                Dim dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                ''--- Deleting call back
                If dlg.Name = "Delete" AndAlso dlg.DialogResult = DialogResult.OK Then
                    Dim list_selected = GetSelectedTSHEntries()
                    Dim listTshInfoFiltered = (From info As TSHInfo In list_selected _
                                              Where Not info.TsStatus = "Approved").ToList
                    For Each info As TSHInfo In listTshInfoFiltered
                        ' Deletes by LineNo one at a time. An exception stops the loop, skips the
                        ' refresh, and is reported by the outer Catch.
                        TSH.DeleteTSH(info.LineNo)
                    Next
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                ' Dialogs not handled here, and ValueSelector or ConfirmDialog names not matched
                ' above, go to the base class.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


#End Region

End Class
End Namespace
