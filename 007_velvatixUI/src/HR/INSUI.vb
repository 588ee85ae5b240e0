' A screen for insurance records that belong to one employee, built on UIGenPart. The current
' record lives in the inherited _obj, read and written through _INS, and the employee lives in
' _emp, whose name is shown on the miniEmployee button. Load binds the record and then opens it in
' amend mode if it is new, or in reset mode otherwise. Get, new, delete and copy all key on the
' registration-number box and rebind afterwards. RouteCommand stores each command in WP.Tag, and
' CommitCommand reads it back from there. Picking an employee, or confirming "ShowAll", replaces
' _emp, which is what myQueryList filters on.
Imports velvatix.Helper

Namespace HR

  Public Class INSUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' The caption is looked up in the resources under the key "INS".
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
      Get
        Return SatResourceProxy.ResStr("INS")
      End Get
    End Property

    ''' <summary>
    ''' The button is built in code, not by the designer. Its Name is the command string that
    ''' RouteCommand matches, so renaming it changes the routing.
    ''' </summary>
    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button

    ''' <summary>The employee whose records the screen lists and new ones belong to.</summary>
    Private _emp As velvatix.BO.HR.EMPInfo

    ''' <summary>
    ''' Opens on the insurance the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button), else for the record's own employee.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The button must exist before Load runs, because Load inserts it into _specButtons.
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _INS = velvatix.BO.HR.INS.GetINS(args.ID)
        Else
            _INS = velvatix.BO.HR.INS.BlankINS
        End If
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            ' No employee was handed over, so the employee is found from the record's own
            ' EmplCode. For a blank record, this is whatever BlankINS carries.
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_INS.EmplCode)
        End If
    End Sub

    ''' <summary>
    ''' This is a typed view over the base class's _obj. Assigning it replaces the record that every
    ''' inherited command works on.
    ''' </summary>
    Private Property _INS() As velvatix.BO.HR.INS
      Get
        Return CType(_obj, velvatix.BO.HR.INS)
      End Get
      Set(ByVal value As velvatix.BO.HR.INS)
        _obj = value
      End Set
    End Property

        Private Sub INSUI_Load(ByVal sender As Object, _
                           ByVal e As System.EventArgs) Handles MyBase.Load

            ' Inserting at index 0 puts the employee button ahead of the other special buttons.
            _specButtons.insert(0, miniEmployee)
            miniEmployee.Image = velvatixRes.ResImg("miniLookup")
            miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
            miniEmployee.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
            miniEmployee.TextAlign = ContentAlignment.MiddleLeft
            miniEmployee.AutoEllipsis = True
            miniEmployee.Width = 200

            ' Binding also runs UpdateEmp, so the button shows the employee before the edit mode
            ' is chosen.
            BindBO()

            If _INS.IsNew Then
                UIAmend()
            Else
                UIReset()
            End If
            DecorateLabels()


        End Sub

        ''' <summary>
        ''' The captions for fifteen extra fields (five dates, five descriptions, five values) come
        ''' from HRLAB.GetLBL. An empty caption hides both the text box and its label; any other
        ''' caption becomes the label's text.
        ''' </summary>
        Private Sub DecorateLabels()
            Dim mylabinfo As velvatix.BO.HR.HRLAB = velvatix.BO.HR.HRLAB.GetLBL
            If String.IsNullOrEmpty(mylabinfo.insExtDate1) Then
                ExtDate1KryptonTextBox.Visible = False
                ExtDate1Label.Visible = False
            Else
                ExtDate1Label.Text = mylabinfo.insExtDate1
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDate2) Then
                ExtDate2KryptonTextBox.Visible = False
                ExtDate2Label.Visible = False
            Else
                ExtDate2Label.Text = mylabinfo.insExtDate2
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDate3) Then
                ExtDate3KryptonTextBox.Visible = False
                ExtDate3Label.Visible = False
            Else
                ExtDate3Label.Text = mylabinfo.insExtDate3
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDate4) Then
                ExtDate4KryptonTextBox.Visible = False
                ExtDate4Label.Visible = False
            Else
                ExtDate4Label.Text = mylabinfo.insExtDate4
            End If


            If String.IsNullOrEmpty(mylabinfo.insExtDate5) Then
                ExtDate5KryptonTextBox.Visible = False
                ExtDate5Label.Visible = False
            Else
                ExtDate5Label.Text = mylabinfo.insExtDate5
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDesc1) Then
                ExtDesc1KryptonTextBox.Visible = False
                ExtDesc1Label.Visible = False
            Else
                ExtDesc1Label.Text = mylabinfo.insExtDesc1
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDesc2) Then
                ExtDesc2KryptonTextBox.Visible = False
                ExtDesc2Label.Visible = False
            Else
                ExtDesc2Label.Text = mylabinfo.insExtDesc2
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDesc3) Then
                ExtDesc3KryptonTextBox.Visible = False
                ExtDesc3Label.Visible = False
            Else
                ExtDesc3Label.Text = mylabinfo.insExtDesc3
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtDesc4) Then
                ExtDesc4KryptonTextBox.Visible = False
                ExtDesc4Label.Visible = False
            Else
                ExtDesc4Label.Text = mylabinfo.insExtDesc4
            End If


            If String.IsNullOrEmpty(mylabinfo.insExtDesc5) Then
                ExtDesc5KryptonTextBox.Visible = False
                ExtDesc5Label.Visible = False
            Else
                ExtDesc5Label.Text = mylabinfo.insExtDesc5
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtValue1) Then
                ExtValue1KryptonTextBox.Visible = False
                ExtValue1Label.Visible = False
            Else
                ExtValue1Label.Text = mylabinfo.insExtValue1
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtValue2) Then
                ExtValue2KryptonTextBox.Visible = False
                ExtValue2Label.Visible = False
            Else
                ExtValue2Label.Text = mylabinfo.insExtValue2
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtValue3) Then
                ExtValue3KryptonTextBox.Visible = False
                ExtValue3Label.Visible = False
            Else
                ExtValue3Label.Text = mylabinfo.insExtValue3
            End If


            If String.IsNullOrEmpty(mylabinfo.insExtValue4) Then
                ExtValue4KryptonTextBox.Visible = False
                ExtValue4Label.Visible = False
            Else
                ExtValue4Label.Text = mylabinfo.insExtValue4
            End If

            If String.IsNullOrEmpty(mylabinfo.insExtValue5) Then
                ExtValue5KryptonTextBox.Visible = False
                ExtValue5Label.Visible = False
            Else
                ExtValue5Label.Text = mylabinfo.insExtValue5
            End If
        End Sub

        ''' <summary>
        ''' The base refresh is skipped on the first call only. Every later call passes through to
        ''' the base.
        ''' </summary>
        Public Overrides Sub RefreshUIPart()
            If Not _isFirstLoad Then
                MyBase.RefreshUIPart()
      End If
      _isFirstLoad = False
    End Sub

        Private Sub CommitCommand() Handles MyBase.onCommandCommit
            ' RouteCommand stored this command in WP.Tag before it was committed.
            Dim cmd = WP.Tag
            ' In the accept state, the record is saved first. Complete runs only if the save
            ' succeeded, so a failed save leaves the screen where it was.
            If _state = UIGenPart.state.DataAccept Then
                If SaveINS() Then
                    Complete(cmd)
                End If
            Else
                Execute(cmd)
            End If
        End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
      Select Case cmd
        ' Only these commands clear the cached INSInfoList; any other command leaves the cache as
        ' it is.
        Case "Create", "Delete", "Copy", "Amend"
          velvatix.BO.HR.INSInfoList.InvalidateCache()
      End Select
    End Sub

        Protected Overrides Sub RouteCommand(ByVal cmd As String)
            WP.Tag = cmd
            Try
                Select Case cmd
                    ' The employee button and "Select" both open the employee picker, but only
                    ' with the ViewOtherEmployee permission under SecurityKey. The picker is named
                    ' "EMP", and DialogClosed uses that name to recognise its result.
                    Case miniEmployee.Name, "Select"
                        If Not velvatix.UsrMan.Permission.isPermited(String.Format("{0}.ViewOtherEmployee", SecurityKey)) Then
                            SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                            Return
                        End If
                        ValueSelector.SelectValue("EMP", Me, _
                                                  String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"))
                        ' Returning here keeps the base routing from also handling these two
                        ' commands.
                        Return
                End Select
                MyBase.RouteCommand(cmd)
            Catch ex As Exception
                ' Any exception from routing is shown as a message instead of being propagated.
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Function BOExists() As Boolean
            ' Existence is checked against the line-number box, while get, new, copy and delete
            ' key on the registration-number box.
            Return velvatix.BO.HR.INS.Exists(LineNoTextBox.Text.Trim)
        End Function

        Protected Overrides Sub Copy()
            Try
                ' The clone becomes the current record, is bound, and is opened for editing.
                Dim objClone As velvatix.BO.HR.INS = _INS.CloneINS(InsRegNoKryptonTextBox.Text.Trim)
                _INS = objClone
                BindBO()
                UIAmend()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Function NewBO() As Boolean
            Dim res As Boolean = False
            Try
                ' The new record is keyed by the registration number. It is given the selected
                ' employee's code only when an employee is known.
                _INS = velvatix.BO.HR.INS.NewINS(InsRegNoKryptonTextBox.Text.Trim)
                If _emp IsNot Nothing Then
                    _INS.EmplCode = _emp.EmplCode
                End If
                res = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            ' The result is False when creating the record fails; the error has already been shown
            ' by then.
            Return res
        End Function
        Protected Overrides Function GetBO() As Boolean
            Dim res As Boolean = False
            Try
                ' The record is reloaded by registration number. On failure, the old record stays
                ' bound and False is returned.
                _INS = velvatix.BO.HR.INS.GetINS(InsRegNoKryptonTextBox.Text.Trim)
                res = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Return res
        End Function
        Protected Overrides Function DeleteBO() As Boolean
            Dim res As Boolean = False
            Try
                ' The record named by the registration-number box is deleted, not necessarily the
                ' bound one.
                velvatix.BO.HR.INS.DeleteINS(InsRegNoKryptonTextBox.Text.Trim)
                res = True
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Return res
        End Function

        Private Function SaveINS() As Boolean
            Dim res As Boolean = False
            Try
                ' ApplyEdit commits the pending edits before Save. Rebinding afterwards shows the
                ' record as saved.
                _INS.ApplyEdit()
                _INS.Save()
                res = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Return res
        End Function

        Protected Overrides Sub BindBO()
            INSBindingSource.DataSource = _INS
      ' Every rebind also refreshes the employee button's text.
      UpdateEmp()
    End Sub

    Private Sub UpdateEmp()
      If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
        _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_emp.EmplCode)
      End If
      ' The text has the form "First Mid Last-(Code)". For example, first A, mid B, last C and
      ' code 7 give "A B C-(7)". Without a code, the button shows the N/A resource.
      If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
        miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
      Else
        miniEmployee.Text = SatResourceProxy.ResStr("N/A")
      End If
    End Sub
    ''' <summary>
    ''' The first key and the data fields both start at the registration-number box.
    ''' </summary>
    Protected Overrides Sub FocusFirstKey()
            InsRegNoKryptonTextBox.Focus()
        End Sub

        Protected Overrides Sub FocusDataFields()
            InsRegNoKryptonTextBox.Focus()
        End Sub

        Protected Overrides Sub CancelEdit()
            ' Pending edits on the current record are discarded.
            _INS.CancelEdit()
        End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
      ' Records are listed for the selected employee. When that employee has no code, the list
      ' falls back to the employee in the current context.
      If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
        Return velvatix.BO.HR.INSInfoList.GetINSInfoListByEmpl(_emp.EmplCode)
      Else
        Return velvatix.BO.HR.INSInfoList.GetINSInfoListByEmpl(Helper.Context.velvatixContext.EmplCode)
      End If

    End Function


    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
      ' The report uses exactly the rows the list shows.
      Dim myQueryList As System.Collections.IList = Me.myQueryList
      Dim shredder As New velvatix.BO.ObjectShredder(Of velvatix.BO.HR.INSInfo)
      Dim myReportDataTables As New System.Collections.Generic.List(Of DataTable)
      ' The rows are shredded into a single DataTable of INSInfo, with OverwriteChanges as the
      ' load option.
      myReportDataTables.Add(shredder.Shred(myQueryList, Nothing, System.Data.LoadOption.OverwriteChanges))
      Return myReportDataTables
    End Function

    Protected Overrides Sub TransferIn()
      Try
        ' The transfer-in dialog takes BlankINS as its template, and "LineNo" serves as both its
        ' key and its auto-index column.
        Dim tii As New velvatix.UI.TIDL(Of velvatix.BO.HR.INS)("LineNo", velvatix.BO.HR.INS.BlankINS, SatResourceProxy.ResStr("TransferInPrompt"))
        tii._autoIndexColumn = "LineNo"
        tii._seed = -1
        tii._start = -1
        tii.ShowDialog()
      Catch ex As Exception
        SendMsg(ex)
      End Try
    End Sub


    ''' <summary>
    ''' Process the return value of DialogShowd below here
    ''' </summary>
    ''' <param name="sender">DilogForm/Dialog/Messagebox</param>
    ''' <param name="e">FormCloseEventArgs , e.DialogResult,e could be cast</param>
    ''' <remarks></remarks>
    Public Overrides Sub DialogClosed(ByVal Sender As Object,
                                      ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
      Try
        ' Only the "EMP" selector and the "ShowAll" confirmation are handled here. Every other
        ' dialog, including this dialog type under another name, goes to the base.
        If Sender IsNot Nothing AndAlso TypeOf Sender Is velvatix.UI.ValueSelector Then  'Cast you Form/dialog here for process
          Dim dlg As velvatix.UI.ValueSelector = CType(Sender, velvatix.UI.ValueSelector)
          ' A cancelled dialog of either handled type changes nothing.
          If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            If dlg.Name = "EMP" Then
              Dim sCode As String = dlg.Code
              ' An empty selection does not clear the employee; instead it asks whether to show
              ' records for all employees.
              If Not String.IsNullOrEmpty(sCode) Then
                If _emp Is Nothing Then
                  _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(sCode)
                ElseIf Not _emp.EmplCode.Equals(sCode) Then
                  _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(sCode)
                End If
                UpdateEmp()
              Else
                ConfirmDialog.Confirm1("ShowAll", Nothing, Me, _
                                       SatResourceProxy.ResStr("Show relation for all employees ?"))
              End If
            Else
              MyBase.DialogClosed(Sender, e)
            End If
          End If
        ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is velvatix.UI.ConfirmDialog Then
          Dim dlg As velvatix.UI.ConfirmDialog = CType(Sender, velvatix.UI.ConfirmDialog)
          If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            If dlg.Name = "ShowAll" Then
              ' On confirmation, the selected employee is replaced by an empty EMPInfo built from
              ' an empty string, and the button is refreshed.
              _emp = velvatix.BO.HR.EMPInfo.EmptyEMPInfo("")
              UpdateEmp()
            Else
              MyBase.DialogClosed(Sender, e)
            End If
          End If
        Else
          MyBase.DialogClosed(Sender, e)
        End If
      Catch ex As Exception
        ' Errors while handling a dialog are shown as a message instead of being propagated.
        SendMsg(ex)
      End Try
    End Sub
  End Class
End Namespace
