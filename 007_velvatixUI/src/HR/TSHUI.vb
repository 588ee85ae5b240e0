' Edits one TSH record bound through TSHBindingSource and keeps a chosen employee in _emp that
' seeds new records and filters lists and reports. The constructor picks the record and employee,
' and Load adds the employee button, binds, and opens in edit or read-only mode. RouteCommand
' stores each command in WP.Tag, which CommitCommand reads to either save and complete it or
' execute it. Dialog results come back through DialogClosed: employee selection, the show-all
' confirmation and approval. The record lives in the base _obj, reached through _TSH.
Option Strict Off

Imports System.Data
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.Parts
Imports velvatix.UsrMan

Namespace HR
Partial Public Class TSHUI

    ''' <summary>
    ''' Built in code rather than the designer; its Name "miniEmployee" is also the command string
    ''' RouteCommand matches to open the employee selector.
    ''' </summary>
    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TSH")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base _obj; the getter's CType throws InvalidCastException if _obj holds
    ''' anything other than a TSH.
    ''' </summary>
    Private Property _TSH() As TSH
        Get
            Return CType(_obj, TSH)
        End Get
        Set(ByVal value As TSH)
            _obj = value
        End Set
    End Property

    ''' <summary>The employee whose timesheet lines the screen lists and new ones are for.</summary>
    Private _emp As EMPInfo

    ''' <summary>
    ''' Opens on the timesheet line the arguments hand over (a leaves request to enter, a line to
    ''' amend) or name, else on a blank one, for the employee the arguments hand over, else for the
    ''' line's own employee.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        ' Starting from a blank record keeps _TSH set when args is Nothing or carries neither a
        ' record nor an ID, since its EmplCode is read below.
        _TSH = TSH.BlankTSH
        If args IsNot Nothing AndAlso TypeOf args.BO Is TSH Then
            _TSH = args.BO
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _obj = _obj.GetBO(args.ID)
        End If
        ' An employee handed in wins over the record's own one; with neither, _emp stays Nothing
        ' and UpdateEmp shows "ALL".
        If args IsNot Nothing AndAlso TypeOf args.BO Is EMPInfo Then
            _emp = args.BO
        ElseIf Not String.IsNullOrEmpty(_TSH.EmplCode) Then
            _emp = EMPInfoList.GetEMPInfo(_TSH.EmplCode)
        End If
    End Sub

    Private Sub TSHUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Index 0 puts the employee button first among the special buttons.
        Me._specButtons.insert(0, Me.miniEmployee)
        Me.miniEmployee.Image = velvatixRes.ResImg("miniLookup", False, Nothing)
        Me.miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
        Me.miniEmployee.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        Me.miniEmployee.TextAlign = ContentAlignment.MiddleLeft
        Me.miniEmployee.AutoEllipsis = True
        Me.miniEmployee.Width = 150

        ' Binding comes before the mode choice so the controls and employee caption already show
        ' the record.
        BindBO()

        ' A new record opens editable, an existing one read-only.
        If Me._TSH.IsNew Then
            Me.UIAmend()
        Else
            Me.UIReset()
        End If
        Me.DecorateLabels()
    End Sub
    ''' <summary>
    ''' Each of the five extra value fields is shown only when HRLAB supplies a caption for it; an
    ''' empty caption hides both its text box and its label, e.g. an empty TshValue3 hides
    ''' Value3KryptonTextBox and Value3Label.
    ''' </summary>
    Private Sub DecorateLabels()
        Dim lbl1 As HRLAB = HRLAB.GetLBL
        If String.IsNullOrEmpty(lbl1.TshValue1) Then
            Value1KryptonTextBox.Visible = False
            Value1Label.Visible = False
        Else
            Me.Value1Label.Text = lbl1.TshValue1
        End If
        If String.IsNullOrEmpty(lbl1.TshValue2) Then
            Value2KryptonTextBox.Visible = False
            Value2Label.Visible = False
        Else
            Me.Value2Label.Text = lbl1.TshValue2
        End If
        If String.IsNullOrEmpty(lbl1.TshValue3) Then
            Value3KryptonTextBox.Visible = False
            Value3Label.Visible = False
        Else
            Me.Value3Label.Text = lbl1.TshValue3
        End If
        If String.IsNullOrEmpty(lbl1.TshValue4) Then
            Value4KryptonTextBox.Visible = False
            Value4Label.Visible = False
        Else
            Me.Value4Label.Text = lbl1.TshValue4
        End If

        If String.IsNullOrEmpty(lbl1.TshValue5) Then
            Value5KryptonTextBox.Visible = False
            Value5Label.Visible = False
        Else
            Me.Value5Label.Text = lbl1.TshValue5
        End If
    End Sub
    Public Overrides Sub RefreshUIPart()
        ' The first refresh after loading is skipped because Load has just bound the record; the
        ' flag is cleared afterwards so every later call refreshes.
        If _isFirstLoad Then
            '页面第一次加载时，不用刷新
        Else
            MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
        Return
    End Sub
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmmand = Me.WP.Tag
        ' In DataAccept the command completes only if SaveTSH returns True, so a failed or refused
        ' save leaves the screen in accept state.
        If Me._state = State.DataAccept Then
            If SaveTSH() Then
                Me.Complete(cmmand)
            End If
        Else
            Me.Execute(cmmand)
        End If
    End Sub
    '***************************************************************************************
    '数据窗口的回调							
    '***************************************************************************************
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Dispatches on dialog type and name; any exception is reported through SendMsg instead of
        ' propagating.
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim Dlg As ValueSelector = CType(Sender, ValueSelector)
                If Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If Dlg.Name = "EMP" Then
                        Dim qCode As String = Dlg.Code
                        ' An empty code from the EMP selector means nothing was picked, so the
                        ' user is asked whether to show all employees.
                        If Not String.IsNullOrEmpty(qCode) Then
                            ' The lookup runs only when the code differs from the current
                            ' employee; the caption is refreshed either way.
                            If _emp Is Nothing Then
                                _emp = EMPInfoList.GetEMPInfo(qCode)
                            ElseIf Not _emp.EmplCode.Equals(qCode) Then
                                _emp = EMPInfoList.GetEMPInfo(qCode)
                            End If
                            UpdateEmp()
                        Else
                            ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show relation for all employees ?"))
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    '什么也没做
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim Dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If Dlg.Name = "ShowAll" Then
                        ' An employee with an empty code makes UpdateEmp show "ALL" and
                        ' myQueryList return the unfiltered list.
                        _emp = EMPInfo.EmptyEMPInfo("")
                        UpdateEmp()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    '什么也没做
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ApprovalDlg Then
                Dim Dlg As ApprovalDlg = CType(Sender, ApprovalDlg)
                If Dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Records the notes typed in the dialog, then GetBO reloads the record by the
                    ' line number on screen so the stored result is shown.
                    _TSH.Approved(Dlg.NotesTextBox.Text)
                    GetBO()
                Else
                    ' Unlike the other dialogs, a cancelled approval is passed on to the base
                    ' class.
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        '在点击了command后，将command存入tag（以此能够在syncronize里，完成command正确的跳转）
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                Case "Delete", "Amend"
                    ' If this check throws, the outer handler reports it and no edit starts;
                    ' errors raised inside the base command are reported and the screen is reset
                    ' to read-only.
                    _TSH.CheckStatusBeforeEditing()
                    Try
                        MyBase.RouteCommand(cmd)
                    Catch ex As Exception
                        Me.SendMsg(ex)
                        Me.UIReset()
                    End Try
                Case "Approve"
                    ' The dialog opens only when a record with the shown line number exists and is
                    ' not yet "Approved"; otherwise the command does nothing.
                    If BOExists() AndAlso _TSH.TsStatus <> "Approved" Then
                        Using dlg As New ApprovalDlg(Me.ApprNotesKryptonTextBox)
                            dlg.ShowDialog()
                        End Using
                    End If

                ' Both the button and "Select" need the ViewOtherEmployee permission under this
                ' screen's SecurityKey; the selector's result returns to DialogClosed under the
                ' name "EMP".
                Case Me.miniEmployee.Name, "Select"
                    If Not Permission.isPermited(String.Format("{0}.ViewOtherEmployee", Me.SecurityKey)) Then  '查看其他员工资料的权限
                        Me.SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                        Return
                    End If
                    ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"), "", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function BOExists() As Boolean
        ' Existence is judged from the trimmed line-number text, not from the bound object.
        Return TSH.Exists(LineNoTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The clone is made with the shown line number, then bound and opened for editing.
            Dim ts As TSH = _TSH.CloneTSH(LineNoTextBox.Text.Trim())
            _TSH = ts
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _TSH = TSH.NewTSH(0)
            ' The new record takes the current employee's code when one is chosen; otherwise
            ' EmplCode stays as NewTSH set it.
            If _emp IsNot Nothing Then
                _TSH.EmplCode = _emp.EmplCode
            End If
            ret = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' CInt throws on empty or non-numeric text; the error is reported, False is returned
            ' and _TSH keeps its previous record.
            _TSH = TSH.GetTSH(CInt(LineNoTextBox.Text.Trim()))
            ret = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' Same CInt rule as GetBO; True is returned only when the delete raised nothing.
            TSH.DeleteTSH(CInt(LineNoTextBox.Text.Trim()))
            ret = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function
    Private Function SaveTSH() As Boolean
        Dim ret As Boolean = False
        Try
            ' A record reporting IsZero is not saved, and the False result stops CommitCommand
            ' from completing the command.
            If _TSH.IsZero Then
                Return False
            End If
            ' ApplyEdit runs before Save, and BindBO after it points the binding source at _TSH as
            ' it stands after saving.
            _TSH.ApplyEdit()
            _TSH.Save()
            ret = True

            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return ret
    End Function
    Protected Overrides Sub BindBO()
        Me.TSHBindingSource.DataSource = _TSH
        ' Rebinding also refreshes the employee caption, since callers change _TSH and _emp
        ' separately.
        UpdateEmp()
    End Sub
    Private Sub UpdateEmp()
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' For first "A", middle "", last "B" and code "E01" the text is "A  B-(E01)", with two
            ' spaces where the middle name is empty.
            Me.miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            Me.miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.LineNoTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.EmplCodeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        Me._TSH.CancelEdit()
    End Sub
    '******************************************************************************
    '生成离线报表
    '******************************************************************************
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The report is one table shredded from the same list the screen queries, so it follows
        ' the employee filter; the DirectCast needs that list to be an IEnumerable(Of TSHInfo).
        Dim tshList As IList = myQueryList()
        Dim myObjectShredder As New BO.ObjectShredder(Of BO.HR.TSHInfo)
        Dim dt As New List(Of DataTable)
        dt.Add(myObjectShredder.Shred(DirectCast(tshList, IEnumerable(Of BO.HR.TSHInfo)), Nothing, LoadOption.OverwriteChanges))
        Return dt
    End Function
    Protected Overrides Function myQueryList() As IList
        ' Filters by employee only when one with a non-empty code is chosen; Nothing or an empty
        ' code returns every record.
        If Me._emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return TSHInfoList.GetTSHInfosByEmpl(Me._emp.EmplCode)
        Else
            Return TSHInfoList.GetTSHInfoList
        End If

    End Function
    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog is keyed on LineNo with a blank record as template, and LineNo
            ' is set as its auto-index column with start and seed of -1 before it is shown; any
            ' error is reported.
            Dim ti As TIDL(Of TSH) = New TIDL(Of TSH)("LineNo", TSH.BlankTSH, SatResourceProxy.ResStr("TransferInPrompt"))
            ti._autoIndexColumn = "LineNo"
            ti._start = -1
            ti._seed = -1
            ti.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
