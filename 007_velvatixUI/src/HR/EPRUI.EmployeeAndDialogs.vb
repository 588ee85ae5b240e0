' Tracks the employee whose payroll entries the screen shows, held in _emp, and displays that
' employee's name in the miniEmployee label. When no employee is chosen, queries fall back to the
' employee code of the current context and the report dataset is empty. DialogClosed sets _emp
' from selector dialogs named "EMP", "Create" or "Select" and then refreshes the label through
' UpdateEmp. An approval dialog closed with OK approves and saves the current entry, _EPR.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.HR

Namespace HR
Partial Public Class EPRUI

    ''' <summary>
    ''' Builds the label as "first middle last-(code)"; for example, names F, M, L with code E01
    ''' give "F M L-(E01)".
    ''' </summary>
    Private Sub UpdateEmp()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("N/A")
        End If
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' With no chosen employee, the list comes from the context's own employee code.
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            Return EPRInfoList.GetByEmpl(velvatix.Helper.Context.velvatixContext.EmplCode())
        End If

        Return EPRInfoList.GetByEmpl(_emp.EmplCode)
    End Function

    Protected Overrides Sub FocusFirstKey()
        PeriodKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()

        PeriodKryptonTextBox.Focus()

    End Sub

    Protected Overrides Sub CancelEdit()
        _EPR.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Dim gltranlist As New List(Of DataTable)()
        ' Returns an empty list when no employee is chosen; otherwise it returns one table of that
        ' employee's entries.
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            Return gltranlist
        End If
        gltranlist.Add(EPRList.GetByEmpl(_emp.EmplCode).BO2Table)
        Return gltranlist
    End Function

    Protected Overrides Sub TransferIn()
        ' Asks for navigation to the "EPI" part with the Create_and_Fill action.
        SendCmd(NavigatePartOption.Create_and_Fill.NaviAction, "EPI")
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            ' The "!" key moves the navigator back one page and the """" key moves it forward one
            ' page; any other key goes to the base handler.
            Case "!"c
                Me.KryptonNavigator1.SelectPreviousPage(True)


            Case """"c
                Me.KryptonNavigator1.SelectNextPage(True)

            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

    Private Sub MarketKryptonTextBox_Enter(sender As Object, e As EventArgs) Handles PeriodKryptonTextBox.Enter
        ' Switches to the tab holding the focused box, except while the content layout is
        ' changing.
        If _uiStage <> PartStages.ContentLayoutChanging Then
            TabControlExtension.ShowPageContainsControl(CType(sender, Control))
        End If
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim Selector As velvatix.UI.ValueSelector = CType(Sender, velvatix.UI.ValueSelector)
                ' Selector results other than OK are ignored entirely.
                If Selector.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim dlg As String = Selector.Name
                    Select Case dlg
                        Case "EMP"
                            Dim s As String = Selector.Code
                            ' An empty code does not load an employee; instead it raises a confirm
                            ' dialog keyed "ShowAll".
                            If Not String.IsNullOrEmpty(s) Then
                                If Not String.IsNullOrEmpty(s) Then
                                    _emp = EMPInfoList.GetEMPInfo(s)
                                    UpdateEmp()
                                End If
                            Else
                                velvatix.UI.ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show CV for all employees ?"))
                            End If

                        Case "Create"
                            ' "Create" and "Select" read ReturnID rather than Code.
                            Dim s As String = Selector.ReturnID
                            If Not String.IsNullOrEmpty(s) Then
                                _emp = EMPInfoList.GetEMPInfo(s)
                                UpdateEmp()
                            End If

                        Case "Select"
                            Dim s As String = Selector.ReturnID
                            ' The employee is reloaded only when the returned id differs from the
                            ' current one. An empty id replaces the employee with
                            ' EmptyEMPInfo("").
                            If Not String.IsNullOrEmpty(s) Then
                                If _emp Is Nothing Then
                                    _emp = EMPInfoList.GetEMPInfo(s)
                                Else
                                    If Not _emp.EmplCode.Equals(s) Then
                                        _emp = EMPInfoList.GetEMPInfo(s)
                                    End If
                                End If

                            Else
                                _emp = EMPInfo.EmptyEMPInfo("")
                            End If
                            UpdateEmp()

                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select

                End If

            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is velvatix.UI.ApprovalDlg Then
                Dim dlg = CType(Sender, velvatix.UI.ApprovalDlg)
                If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The wait cursor is restored in Finally even when approving or saving fails.
                    ' A failure is passed to ExceptionThower.BusinessRuleStop together with the
                    ' entry numbers and the error text.
                    Me.Cursor = Cursors.WaitCursor
                    Try
                        _EPR.Approve(dlg.NotesTextBox.Text)
                        _EPR.Save()
                        SendMsg(SatResourceProxy.ResStr("Payroll entry {0}-{1} has been approved."), _EPR.Treference, _EPR.JrnalLine)

                    Catch ex As Exception
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Cannot process payroll entry {0}-{1}: {2}."), _EPR.JrnalNo, _EPR.JrnalLine, ex.Message)
                    Finally
                        Me.Cursor = Cursors.Arrow
                    End Try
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
