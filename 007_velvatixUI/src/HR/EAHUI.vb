' Edits one EAH appraisal record at a time: the record is bound to the form through
' EAHBindingSource, and the toolbar commands are routed either to the base screen or to handlers
' here. The employee picked through an "EMP" value selector is kept in _emp. That employee narrows
' the query list, is stamped on new records, and must be set before navigation, create, copy or
' criteria. A commit saves the record in the DataAccept state, or otherwise runs the command
' stored in WP.Tag. Selector results come back through DialogClosed, which updates _emp and, for a
' deferred create, reruns the command.
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports System.ComponentModel

Namespace HR
Partial Public Class EAHUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EAH")
        End Get
    End Property

    ''' <summary>
    ''' Created in the constructor and put first among the special buttons on load. Its Name is also
    ''' the command that opens employee selection, and its Text shows the current employee or "ALL".
    ''' </summary>
    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' A typed view over the base field _obj. A new value reaches the form only after BindBO.
    ''' </summary>
    Private Property _EAH() As EAH
        Get
            Return _obj
        End Get
        Set(ByVal value As EAH)
            _obj = value
        End Set
    End Property

    ''' <summary>The employee whose appraisals the screen lists and new ones are for; none lists all.</summary>
    Private _emp As EMPInfo

    ''' <summary>
    ''' Opens on the appraisal the arguments name, else on a blank one, for the employee the
    ''' arguments hand over.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        _EAH = EAH.BlankEAH
        ' Starts from a blank record and replaces it with the record for a non-empty ID.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is EMPInfo Then _emp = args.BO
    End Sub
#Region "EVent and constructor"
    Private Sub EAHUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 places the employee button ahead of the other special buttons.
        _specButtons.insert(0, miniEmployee)
        miniEmployee.Width = 150
        ' BindBO also sets the employee button caption, so it runs before the reset.
        BindBO()
        UIReset()
    End Sub
#End Region
#Region "Command Handle"
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' Holds the command that RouteCommand stored on WP.Tag.
        Dim cmd As Object = WP.Tag
        ' Complete runs only when the save succeeds, so a failed save keeps the record in edit for
        ' correction.
        If _state = State.DataAccept Then
            If SaveEAH() Then
                Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    ''' <summary>
    ''' Only commands that change which records exist clear the cached info list.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                EAHInfoList.InvalidateCache()
        End Select
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        'routing commands
        WP.Tag = cmd
        Try
            Select Case cmd
                ' Navigation stops with a business rule error when no employee is chosen; the
                ' Catch below shows it.
                Case "Next", "Previous", "Last", "First"
                    checkCurrentEmployee()
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    ' Without an employee, the create is deferred: a selector named "Create"
                    ' opens, and DialogClosed sets _emp and calls RouteCommand("Create") again,
                    ' which then reaches the base.
                    If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), "Create", Nothing, Nothing, "")
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case "Print", "ExcelF", "Word"
                    ' Output needs a stored record, and the record's AppraisalType picks the
                    ' template.
                    If BOExists() Then
                        FlexcelOutput(cmd, _EAH.AppraisalType)
                    End If
                ' The employee button and the "Select" command open the same selector, named
                ' "Select".
                Case miniEmployee.Name, "Select"
                    ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EPM")), "Select", Nothing, Nothing, "")
                Case "AmendDetails", "Detail"
                    SendCmd("EAD", EAHInfoList.GetEAHInfo(_EAH.AppraisalNo))
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after every command, failures included, undoing the wait cursor that FlexcelOutput
        ' sets.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Private Sub FlexcelOutput(ByVal cmd As String, ByVal pTemplate As String)
        Dim tpn As String = pTemplate
        ' An empty AppraisalType falls back to a template per current entity; for example, entity
        ' code HQ gives "AppraisalForm_HQ".
        If String.IsNullOrEmpty(tpn) Then
            tpn = String.Format("AppraisalForm_{0}", velvatix.Helper.Context.velvatixContext.CurrentBECode())
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim dts As New List(Of DataTable)
        dts = _EAH.GetMyReportDataset
        Dim fn As String
        Dim docn As String
        ' Print hands the template code and tables to the "DGUI" screen, ExcelF builds and opens a
        ' file, and Word builds a document and downloads it. Any other cmd produces nothing.
        If cmd = "Print" Then
            SendCmd("DGUI", New RD_ParamsBag With {.RdCode = tpn, .Data = dts})
        ElseIf cmd = "ExcelF" Then
            fn = BO.FlexelReporter.CreateReport(dts, tpn, Nothing)
            Process_Start(fn)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), tpn)
        ElseIf cmd = "Word" Then
            docn = BO.RtfReporter.CreateReport(dts, tpn, Nothing)
            DownloadGateway.Start(docn, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), tpn)
        End If
    End Sub
    Private Sub checkCurrentEmployee()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            ' The throw ends the caller's work; RouteCommand, Copy and NewBO catch it and show it.
            ExceptionThower.BusinessRuleStop("Please select an employee first. (Command S)")
        End If
    End Sub
#End Region

#Region "EAH business rules implementation"
    Protected Overrides Sub UIAmend()
        ' The status check runs before entering edit mode, and its exception stops the amend.
        If Not _EAH Is Nothing Then _EAH.CheckStatusBeforeEditing()
        MyBase.UIAmend()
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is tested on the trimmed key in the text box, not on the bound object.
        Return EAH.Exists(AppraisalNoKryptonTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            checkCurrentEmployee()
            ' The clone gets key "0", is bound, and opens straight into edit mode.
            _EAH = _EAH.CloneEAH("0")
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            checkCurrentEmployee()
            ' The new record takes the typed key, and the chosen employee's code is stamped on it.
            _EAH = EAH.NewEAH(AppraisalNoKryptonTextBox.Text.Trim)
            If Not _emp Is Nothing Then _EAH.EmplCode = _emp.EmplCode
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Returns False when any step throws, after the error has been shown.
        Return ret
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _EAH = EAH.GetEAH(AppraisalNoKryptonTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            EAH.DeleteEAH(AppraisalNoKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Private Function SaveEAH() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending binding edits before Save. Rebinding afterwards shows the
            ' saved object.
            _EAH.ApplyEdit()
            _EAH.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
#End Region

    Protected Overrides Sub BindBO()
        EAHBindingSource.DataSource = _EAH
        UpdateEmp()
    End Sub
    Private Sub UpdateEmp()
        If Not _emp Is Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' For example, Ann, B, Lee and E01 give "Ann B Lee-(E01)".
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub
#Region "UIGen interface"

    Protected Overrides Sub FocusFirstKey()
        AppraisalNoKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        ' Reverts the uncommitted edits on the bound record.
        _EAH.CancelEdit()
    End Sub
    Protected Overrides Function myQueryList() As System.Collections.IList
        ' With an employee chosen, only that employee's appraisals are listed; otherwise all are.
        If Not _emp Is Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return EAHInfoList.GetEAHInfoListByEmpl(_emp.EmplCode)
        End If
        Return EAHInfoList.GetEAHInfoList()
    End Function
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return EAHInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog works on EAH records and uses AppraisalNo as both the key and
            ' the auto-index column.
            Dim t As New TIDL(Of EAH)("AppraisalNo", EAH.BlankEAH, SatResourceProxy.ResStr("TransferInPrompt"))
            t._autoIndexColumn = "AppraisalNo"
            t._start = -1
            t._seed = -1
            t.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub UIDefineCriteria()
        ' Defining criteria also requires a chosen employee.
        checkCurrentEmployee()
        MyBase.UIDefineCriteria()
    End Sub


#End Region

#Region "Dialog Closed"
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Not Sender Is Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim p As ValueSelector = CType(Sender, ValueSelector)
                If p.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The selector's Name tells which flow opened it.
                    If p.Name = "Select" Then
                        Dim code As String = p.Code
                        If Not String.IsNullOrEmpty(code) Then
                            ' The employee is fetched again only when the code differs from the
                            ' current one.
                            If _emp Is Nothing Then
                                _emp = EMPInfoList.GetEMPInfo(code)
                            ElseIf Not _emp.EmplCode.Equals(code) Then
                                _emp = EMPInfoList.GetEMPInfo(code)
                            End If
                        End If
                        ' The caption is refreshed even when the code is empty.
                        UpdateEmp()
                    ElseIf p.Name = "Create" Then
                        ' This path fetches without checking the code, then resumes the deferred
                        ' create.
                        _emp = EMPInfoList.GetEMPInfo(p.Code)
                        UpdateEmp()
                        RouteCommand("Create")
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    ' Returns after any OK result from a ValueSelector. A ValueSelector closed
                    ' without OK reaches neither branch.
                    Exit Sub
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region
End Class
End Namespace
