' Shows leave-request entries in a grid and lets a reviewer filter them by employee, approve,
' reject, delete, reopen or export them. RefreshUIPart rebuilds the query from the shared
' _emplCode and _dic, reloads _List and rebinds the grid, and every action that changes data ends
' by calling it. Commands arrive in RouteCommand, which mostly just opens a dialog. The real work
' runs in DialogClosed once that dialog closes, matched by the dialog's type and Name.
' DialogClosed re-reads the checked rows through GetSelectedTSHEntries and filters them by status
' again, so the entries acted on are those selected when the dialog closes.
#Region "Imports"

Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.UI.DGVExtension
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder

#End Region

Namespace HR
Partial Public Class LVAUI


#Region "Properties"

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Leaves Request Approval")
        End Get
    End Property

    ''' <summary>
    ''' The employee filter wins over the query description. With _emplCode "E01" the text is the
    ''' localized "EmplCode" label, a colon and "E01". With no employee but a built query it is the
    ''' query's Description, and when neither is set the result is empty.
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "LVAQUI"
    End Function


    ''' <summary>
    ''' Also the key under which the Load handler loads the saved grid layout.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "LeavesApproval"
        End Get
    End Property

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Default column set and order for the grid. It is used both to decorate a saved layout and to
    ''' arrange columns when no saved layout loads, and two timesheet fields get leave-specific
    ''' captions.
    ''' </summary>
    Shared GridExCol_TSHQ() As GridExCol =
        {New GridExCol("TsStatus"), New GridExCol("EmplCode"),
         New GridExCol("EmplName"), New GridExCol("TimesheetNo") With {._Caption = "Leave_Request_No"}, New GridExCol("Period"),
         New GridExCol("TimesheetDate") With {._Caption = "LeaveDate"}, New GridExCol("Descriptn"),
         New GridExCol("Qty"), New GridExCol("Unit"),
         New GridExCol("Ts0"), New GridExCol("Ts1"), New GridExCol("Ts2"), New GridExCol("Ts3"), New GridExCol("Ts4"),
         New GridExCol("Ts5"), New GridExCol("Ts6"), New GridExCol("Ts7"), New GridExCol("Ts8"), New GridExCol("Ts9"),
         New GridExCol("ApprBy"), New GridExCol("ApprNotes")}

#End Region

#Region "Standard stuff for Activation, Ressource, etc"

    ''' <summary>
    ''' A saved layout is tried first. If loading or decorating it throws, the grid is rebuilt from
    ''' GridExCol_TSHQ with global settings and localization, and a failure there is only logged so
    ''' the part still opens. The steps after the outer Try run in every case.
    ''' </summary>
    Private Sub TVAUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            LoadLayout(GridEX1, IsolatedFileName)
            DecorateMeWithLayout(GridEX1, GridExCol_TSHQ)
        Catch ex As Exception
            Try
                SetGridGlobalProperties(GridEX1)
                ArrangeMyColumnsWithLayout(GridEX1, GridExCol_TSHQ)
                Localization.Localize(GridEX1)
                DecorateMeWithLayout(GridEX1, GridExCol_TSHQ)
            Catch ex2 As Exception
                TextLogger.Log(ex2)
            End Try
        End Try
        RemoveAllFilters(GridEX1)
        SetFirstCurrentCell(GridEX1)
        ' The Query button opens the employee picker, which RouteCommand starts and DialogClosed
        ' handles.
        _specButtons.btnQuery.Visible = True
        DecorateColLabel()
    End Sub

    ''' <summary>
    ''' Renames the Value1 to Value5 headers to the configured labels when a label is non-empty. Any
    ''' exception is swallowed, so a failure on one column leaves it and the later ones with their
    ''' existing headers.
    ''' </summary>
    Private Sub DecorateColLabel()
        Try
            Dim _lbl As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL
            If Not String.IsNullOrEmpty(_lbl.TshValue1) Then GridEX1.Columns("Value1").HeaderText = _lbl.TshValue1
            If Not String.IsNullOrEmpty(_lbl.TshValue2) Then GridEX1.Columns("Value2").HeaderText = _lbl.TshValue2
            If Not String.IsNullOrEmpty(_lbl.TshValue3) Then GridEX1.Columns("Value3").HeaderText = _lbl.TshValue3
            If Not String.IsNullOrEmpty(_lbl.TshValue4) Then GridEX1.Columns("Value4").HeaderText = _lbl.TshValue4
            If Not String.IsNullOrEmpty(_lbl.TshValue5) Then GridEX1.Columns("Value5").HeaderText = _lbl.TshValue5
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' With no employee chosen the query is built for "MyStaff", so clearing the filter shows
    ''' entries for all staff. The extended description is set before rebinding so it reflects the
    ''' new _qd.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor
        If Not String.IsNullOrEmpty(_emplCode) Then
            _qd = QDFactory.BuildLeavesQD(_emplCode, _dic)
            _List = BO.HR.TSHInfoList.GetTSHInfoListByQD(_qd)
        Else
            _qd = QDFactory.BuildLeavesQD("MyStaff", _dic)
            _List = BO.HR.TSHInfoList.GetTSHInfoListByQD(_qd)
        End If
        _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        BindBO()
        UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


    ''' <summary>
    ''' Returns the TSHInfo bound to the grid's current row. When no row is current it calls
    ''' ExceptionThower.BusinessRuleStop, and the Nothing after it is reached only if that call
    ''' returns.
    ''' </summary>
    Private Function GetCurrentTSHInfo() As BO.HR.TSHInfo
        If GridEX1.CurrentRow IsNot Nothing AndAlso GridEX1.CurrentRow.DataRow IsNot Nothing Then
            Dim info As BO.HR.TSHInfo = GridEX1.CurrentRow.DataRow
            Return info
        Else
            ExceptionThower.BusinessRuleStop("Please select a row to work with")
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Checked rows win over the current row. With three checked rows bound to TSHInfo the list
    ''' holds those three; with none checked it holds just the current row, so an action on an
    ''' unchecked grid targets the row under the cursor.
    ''' </summary>
    Private Function GetSelectedTSHEntries() As List(Of BO.HR.TSHInfo)
        Dim tsInfoSelected As New List(Of BO.HR.TSHInfo)
        For Each row In GridEX1.GetCheckedRows
            If row IsNot Nothing AndAlso row.DataRow IsNot Nothing AndAlso TypeOf row.DataRow Is BO.HR.TSHInfo Then
                tsInfoSelected.Add(DirectCast(row.DataRow, BO.HR.TSHInfo))
            End If
        Next
        If tsInfoSelected.Count = 0 Then
            tsInfoSelected.Add(GetCurrentTSHInfo())
        End If
        Return tsInfoSelected
    End Function

#Region "TSH Outputs"

    ''' <summary>
    ''' Picks the export template among report layouts of type "TSH". With two or more, a
    ''' ValueSelector named "FlexcelSelectTemplate" carries cmd as attached data, and DialogClosed
    ''' resumes in FlexcelOuput2. With one, its Code is used directly; with none, the empty template
    ''' makes FlexcelOuput2 report that no template is defined.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String)
        Dim _liloTpls As List(Of BO.RDInfo) = BO.RDInfoList.GetRDInfoList.Where(Function(info As BO.RDInfo) info.LayoutType = "TSH").ToList
        Dim _template As String = String.Empty
        If _liloTpls.Count > 1 Then
            UI.ValueSelector.SelectValue(_liloTpls, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd)
        Else
            If _liloTpls.Count > 0 Then _template = _liloTpls.Item(0).Code
            Me.FlexcelOuput2(cmd, _template)
        End If
    End Sub

    Private Sub FlexcelOuput2(cmd As String, _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
            Exit Sub
        End If

        Dim listSelected As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
        Me.Cursor = Cursors.WaitCursor
        ' The selected entries become one DataTable named after the TSHInfo type, wrapped in a
        ' list because the reporters and the popup take a list of tables.
        Dim TSHTable As DataTable = BO.List2Table.CreateTable(listSelected, GetType(BO.HR.TSHInfo).ToString.Leaf)

        Dim DTTable As New List(Of DataTable)
        DTTable.Add(TSHTable)

        ' Print, Preview and Report open the "DGUI" part with the template and data. Excel builds
        ' a file and starts it, and Word builds a file and hands it to the download gateway. Any
        ' other cmd produces no output.
        If cmd = "Print" OrElse cmd = "Preview" OrElse cmd = "Report" Then
            Me.PopUp("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = DTTable})
        ElseIf cmd = "Excel" Then
            Dim filepath As String = BO.FlexelReporter.CreateReport(DTTable, _template)
            Me.Process_Start(filepath)
            ' The message is formatted with the template code, not with the file path the reporter
            ' returned.
            Me.SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            Dim filepath As String = BO.RtfReporter.CreateReport(DTTable, _template)
            UI.DownloadGateway.Start(filepath, Me)
            Me.SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "Route Commands"


    ''' <summary>
    ''' Dispatches toolbar commands, and anything unknown goes to the base class. An exception from
    ''' any branch, including a missing current row, is shown through SendMsg instead of
    ''' propagating, and the cursor is reset afterwards.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd
                Case "Create"
                    Me.SendCmd("TSH", BO.HR.TSH.NewTSM)
                Case "Amend"
                    ' The full TSH is reloaded by LineNo and its status checked before it is sent
                    ' for editing, so an entry that may no longer be edited stops here.
                    Dim info As BO.HR.TSH = BO.HR.TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    info.CheckStatusBeforeEditing()
                    Me.SendCmd("TSH", info)
                Case "Delete"
                    Dim selectedItemEntries As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
                    ' Only entries whose status is not exactly "Approved" count, and when none
                    ' qualify the command ends without asking. After confirmation, DialogClosed
                    ' does the deletion for a ConfirmDialog named "Delete".
                    Dim listDeletable As List(Of BO.HR.TSHInfo) = selectedItemEntries.Where(Function(info As BO.HR.TSHInfo) info.TsStatus <> "Approved").ToList
                    If listDeletable.Count = 0 Then Exit Sub
                    ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr("Delete selected time sheet entries?"))
                Case "Approve"
                    Dim selectedItemEntries As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
                    ' Approved entries are excluded case-insensitively. The dialog's Name, set to
                    ' cmd, is what DialogClosed uses to run approval with the notes text.
                    Dim listApprovable As List(Of BO.HR.TSHInfo) = selectedItemEntries.Where(Function(info As BO.HR.TSHInfo) Not info.TsStatus.Equals("Approved", StringComparison.OrdinalIgnoreCase)).ToList
                    Dim strMessage As String = String.Empty
                    If listApprovable.Count = 0 Then Exit Sub
                    Using approvalDlg As New UI.ApprovalDlg(Me)
                        With approvalDlg
                            .Name = cmd 'Control Approve process
                            .NotesTextBox.Text = "Approve:"
                            .ShowDialog()
                        End With
                    End Using
                Case "Reject"
                    Dim selectedItemEntries As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
                    ' Here the dialog opens only when some entry has an empty status. The
                    ' rejection itself in DialogClosed applies its own status filter.
                    Dim listApprovable As List(Of BO.HR.TSHInfo) = selectedItemEntries.Where(Function(info As BO.HR.TSHInfo) String.IsNullOrEmpty(info.TsStatus)).ToList
                    Dim strMessage As String = String.Empty
                    If listApprovable.Count = 0 Then Exit Sub
                    Using approvalDlg As New UI.ApprovalDlg(Me)
                        With approvalDlg
                            .Name = cmd 'Control Approve process
                            .NotesTextBox.Text = "Reject :"
                            .ShowDialog()
                        End With
                    End Using

                Case "Reset" 'Re-Open timesheet for amending
                    Dim info As BO.HR.TSH = BO.HR.TSH.GetTSH(GetCurrentTSHInfo.LineNo)
                    ' Only an entry whose status is exactly "Approved" is unapproved. Any other
                    ' status ends the command without a message.
                    If info.TsStatus <> "Approved" Then Exit Sub
                    info.UnApprove()
                    Me.RefreshUIPart()
                Case "Report", "Excel", "Preview", "Word"
                    Me.FlexcelOuput(cmd)

                Case "Query"
                    ' Cancelling the picker clears the employee filter in DialogClosed, which then
                    ' shows all staff.
                    Dim liEmp As List(Of BO.HR.EMPInfo) = MyCompany.MyStaffInfos(True)
                    UI.ValueSelector.SelectValue(liEmp, Me, "Select one Employee. Cancel to select all", cmd, Nothing)

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "Grid Actions"
    ''' <summary>
    ''' Colours each row's cells by its entry's status, compared in lower case: "approved" and
    ''' "approved.lr" give green, "reject" gives red, and anything else the default colour. A row
    ''' that fails, for example with a null status, keeps the base formatting because the exception
    ''' is swallowed.
    ''' </summary>
    Protected Overrides Sub CellFormatting(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs)
        MyBase.CellFormatting(sender, e)
        Try
            If e.RowIndex >= 0 Then
                Dim currentStatus As String = DirectCast(GridEX1.Rows(e.RowIndex).DataRow, BO.HR.TSHInfo).TsStatus
                Select Case currentStatus.ToLower
                    Case "approved.lr", "approved"
                        e.CellStyle.ForeColor = System.Drawing.Color.Green
                    Case "reject"
                        e.CellStyle.ForeColor = System.Drawing.Color.Red
                    Case Else
                        e.CellStyle.ForeColor = Nothing 'Without Foreground color
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "For Dialog"
    ''' <summary>
    ''' Handles the results of the dialogs this part opens, matched first by type and then by Name.
    ''' Value selectors and confirm dialogs it does not recognise go to the base class, and errors
    ''' are reported through SendMsg.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf (Sender) Is UI.ValueSelector Then
                Dim dlg As UI.ValueSelector = DirectCast(Sender, UI.ValueSelector)
                If dlg.Name = "FlexcelSelectTemplate" Then
                    If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim template As String = dlg.Code
                        Dim cmd As String = dlg.GetAttachedDataAsString
                        Me.FlexcelOuput2(cmd, template)
                    End If
                ElseIf dlg.Name = "Query" Then
                    If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim strData As String = dlg.Code
                        ' OK stores the chosen employee code as the filter and cancel clears it.
                        ' Either way the list is refreshed.
                        If _emplCode <> strData Then _emplCode = strData
                    Else
                        _emplCode = String.Empty
                    End If
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
                ' Exiting here keeps a ValueSelector from reaching the later branches.
                Exit Sub
            ElseIf TypeOf (Sender) Is UI.ApprovalDlg Then
                Dim approvalDlg As UI.ApprovalDlg = DirectCast(Sender, UI.ApprovalDlg)
                If approvalDlg.Name = "Approve" Then
                    If approvalDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        ' Each approvable entry is reloaded and approved on its own, so a failure
                        ' on one adds a "Cannot process" line and the loop goes on. The grid is
                        ' refreshed before the combined message is shown, and a cancelled dialog
                        ' does nothing.
                        Dim listEntries As List(Of BO.HR.TSHInfo) = GetSelectedTSHEntries()
                        Dim listApprovable As List(Of BO.HR.TSHInfo) = listEntries.Where(Function(info As BO.HR.TSHInfo) Not info.TsStatus.Equals("Approved", StringComparison.OrdinalIgnoreCase)).ToList
                        Dim strMessage As String = String.Empty
                        For Each item As BO.HR.TSHInfo In listApprovable
                            Try
                                Dim tsh As BO.HR.TSH = BO.HR.TSH.GetTSH(item.LineNo)
                                tsh.ApproveLeavesRequest(approvalDlg.NotesTextBox.Text)
                                strMessage = strMessage & String.Format(SatResourceProxy.ResStr("Timesheet entry {0} has been approved.{1}"), item.LineNo, Environment.NewLine)
                            Catch ex As Exception
                                ' In this resource string {0} is the line number, {1} the line
                                ' break and {2} the error message.
                                strMessage = strMessage & String.Format(SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), item.LineNo, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        Me.Cursor = Cursors.Arrow
                        Me.RefreshUIPart()
                        Me.SendMsg(strMessage)
                        Exit Sub
                    End If
                ElseIf approvalDlg.Name = "Reject" Then
                    If approvalDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        Dim listEntries As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
                        ' Entries already approved or rejected are skipped, both compared
                        ' case-insensitively.
                        Dim listApprovable As List(Of BO.HR.TSHInfo) = listEntries.Where(Function(info As BO.HR.TSHInfo) Not info.TsStatus.Equals("Approved", StringComparison.OrdinalIgnoreCase) AndAlso Not info.TsStatus.Equals("Reject", StringComparison.OrdinalIgnoreCase)).ToList
                        Dim strMessage As String = String.Empty
                        For Each item As BO.HR.TSHInfo In listApprovable
                            Try
                                Dim tsh As BO.HR.TSH = BO.HR.TSH.GetTSH(item.LineNo)
                                tsh.Reject(approvalDlg.NotesTextBox.Text)
                                strMessage = strMessage & String.Format(SatResourceProxy.ResStr("Timesheet entry {0} has been rejected.{1}"), item.LineNo, Environment.NewLine)
                            Catch ex As Exception
                                strMessage = strMessage & String.Format(SatResourceProxy.ResStr("Cannot process Timesheet Entry {0}: {2}.{1}"), item.LineNo, Environment.NewLine, ex.Message)
                            End Try
                        Next
                        Me.Cursor = Cursors.Arrow
                        Me.RefreshUIPart()
                        Me.SendMsg(strMessage)
                        Exit Sub
                    End If
                End If
            ElseIf TypeOf (Sender) Is UI.ConfirmDialog Then
                Dim dlg As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                ' The delete repeats the status filter on the rows selected when the dialog
                ' closes, removes each non-approved entry by LineNo, then refreshes. Other confirm
                ' dialogs and a cancelled delete go to the base class.
                If dlg.Name = "Delete" AndAlso dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim selectedItemEntries As List(Of BO.HR.TSHInfo) = Me.GetSelectedTSHEntries()
                    Dim listDeletable As List(Of BO.HR.TSHInfo) = selectedItemEntries.Where(Function(info As BO.HR.TSHInfo) info.TsStatus <> "Approved").ToList
                    For Each info As BO.HR.TSHInfo In listDeletable
                        BO.HR.TSH.DeleteTSH(info.LineNo)
                    Next
                    RefreshUIPart()
                    Exit Sub
                End If
                MyBase.DialogClosed(Sender, e)
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
