' Edits one ESN record for one employee within the command flow that UIGenPart drives. The
' constructor picks the record and the employee. Load binds them and opens in amend or reset mode.
' RouteCommand opens the employee picker and hands every other command to the base, and
' DialogClosed applies the chosen employee. The selected employee in _emp supplies the employee
' code for new records, the caption of the lookup button and the list behind reports.
' CommitCommand either saves or runs the command that RouteCommand stored in WP.Tag.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.BO.LA
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms

Namespace HR
Public Class ESNUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("ESN")
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes _obj, so each assignment here swaps the record that the other overridden
    ''' members act on.
    ''' </summary>
    Private Property _ESN() As ESN
        Get
            Return _obj
        End Get
        Set(ByVal value As ESN)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the selected employee. Its Name is also the command string that RouteCommand matches.
    ''' </summary>
    Private WithEvents miniEmployee As Button

    ''' <summary>
    ''' Opens on the relative the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button), else for the record's own employee.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _ESN = velvatix.BO.HR.ESN.GetESN(args.ID)
        Else
            _ESN = velvatix.BO.HR.ESN.BlankESN
        End If
        ' An EMPInfo passed in args.BO wins over the record's own EmplCode. For a blank record the
        ' fallback looks up the blank's EmplCode.
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_ESN.EmplCode)
        End If
    End Sub

    Private Sub ESNUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CNTLink1.LinkSourceCode = "CNT"

        ' Inserted at index 0 so it comes first among the special buttons.
        _specButtons.insert(0, miniEmployee)
        miniEmployee.Image = velvatixRes.ResImg("miniLookup", False, Nothing)
        miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
        miniEmployee.TextImageRelation = TextImageRelation.ImageBeforeText
        miniEmployee.TextAlign = ContentAlignment.MiddleLeft
        miniEmployee.AutoEllipsis = True
        ' The width is fixed, so AutoEllipsis shortens long employee captions.
        miniEmployee.Width = 200

        ' Binding comes first so the fields and caption reflect _ESN before the mode is chosen. A
        ' new record opens in amend mode and an existing one is reset.
        BindBO()
        If _ESN.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If

    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The first refresh is skipped because Load has already bound the record. _isFirstLoad is
        ' cleared afterwards, so later refreshes reach the base.
        If Not _isFirstLoad Then
            MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit

        ' Holds the command that RouteCommand stored before dispatching it.
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only after a successful save. A failed save has already been reported
            ' by SaveESN, and the screen stays as it is.
            If SaveESN() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only commands that change records clear the cached info list.
            Case "Create", "Delete", "Copy", "Amend"
                ESNInfoList.InvalidateCache()
        End Select

    End Sub

    Private _emp As EMPInfo

    ''' <summary>
    ''' Acts only on OK results from the "EMP" selector and the "ShowAll" confirmation, and any
    ''' other dialog goes to the base. A cancelled ValueSelector or ConfirmDialog changes nothing.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim vs As ValueSelector = Sender
                If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If vs.Name = "EMP" Then
                        Dim code As String = vs.Code
                        If Not String.IsNullOrEmpty(code) Then
                            ' The employee is reloaded only when the code differs, so picking the
                            ' same employee keeps the loaded one.
                            If _emp Is Nothing Then
                                _emp = EMPInfoList.GetEMPInfo(code)
                            ElseIf Not _emp.EmplCode.Equals(code) Then
                                _emp = EMPInfoList.GetEMPInfo(code)
                            End If
                            UpdateEmp()
                        Else
                            ' An empty selection asks whether to drop the employee filter rather
                            ' than clearing it at once.
                            ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show relation for all employees ?"))
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                Dim cdl As ConfirmDialog = Sender
                If cdl.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If cdl.Name = "ShowAll" Then
                        ' An employee with an empty code is treated as no employee by myQueryList,
                        ' and NewBO copies that empty code onto new records.
                        _emp = EMPInfo.EmptyEMPInfo("")
                        UpdateEmp()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Failures are reported through SendMsg instead of propagating out of the dialog
            ' handler.
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        ' Stored before dispatch so CommitCommand can later read which command is being committed.
        WP.Tag = cmd

        Try
            Select Case cmd
                Case miniEmployee.Name, "Select"
                    ' The key is built from SecurityKey, so a key of "X" checks
                    ' "X.ViewOtherEmployee".
                    If Permission.isPermited(String.Format("{0}.ViewOtherEmployee", SecurityKey)) Then
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"), "", Nothing, Nothing, "")
                    Else
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked on the trimmed LineNo text. NewBO, GetBO and DeleteBO use the same
        ' key.
        Return ESN.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the LineNo typed in the box, then becomes the bound record in amend
            ' mode.
            Dim newbo = Me._ESN.CloneESN(LineNoKryptonTextBox.Text.Trim)
            _ESN = newbo
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _ESN = ESN.NewESN(LineNoKryptonTextBox.Text.Trim)
            ' A new record inherits the selected employee's code when there is one.
            If _emp IsNot Nothing Then
                _ESN.EmplCode = _emp.EmplCode
            End If
            ret = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function


    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _ESN = ESN.GetESN(LineNoKryptonTextBox.Text.Trim)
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
            ' No rebinding follows, so _ESN still refers to the deleted record.
            ESN.DeleteESN(LineNoKryptonTextBox.Text.Trim)
            ret = True

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveESN() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending binding edits before Save. The rebind afterwards refreshes
            ' the fields and caption.
            _ESN.ApplyEdit()
            _ESN.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return ret
    End Function

    Protected Overrides Sub BindBO()
        ESNBindingSource.DataSource = _ESN
        ' Every bind also refreshes the employee button caption.
        UpdateEmp()
    End Sub

    Private Sub UpdateEmp()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If

        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' For names Ann, B, Lee and code E01, the caption reads "Ann B Lee-(E01)".
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("N/A")
        End If
    End Sub
    Protected Overrides Sub FocusFirstKey()
        LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ESN.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim queryList = myQueryList()
        Dim shredder As New ObjectShredder(Of ESNInfo)()
        Dim result As New List(Of DataTable)()
        ' One DataTable is built from the queried ESNInfo items, and OverwriteChanges lets loaded
        ' values replace existing rows.
        result.Add(shredder.Shred(queryList, Nothing, LoadOption.OverwriteChanges))
        Return result
    End Function

    Protected Overrides Function myQueryList() As IList
        ' The selected employee's records are listed. Without a selected employee, the list falls
        ' back to the logged-in context's employee code.
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return ESNInfoList.GetESNInfoListByEmpl(_emp.EmplCode)
        End If
        Return ESNInfoList.GetESNInfoListByEmpl(Context.velvatixContext.EmplCode)
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' LineNo serves both as the key and as the auto-index column of the import dialog.
            Dim tidl As New TIDL(Of ESN)("LineNo", ESN.BlankESN(), SatResourceProxy.ResStr("TransferInPrompt"))
            tidl._autoIndexColumn = "LineNo"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub


    Private Sub ContactIdKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles ContactIdKryptonTextBox.Validated
        Dim cnt As CNTInfo = Nothing
        ' Name, email and phone are filled only when the contact code is found. An unknown code
        ' leaves those fields untouched.
        If CNTInfoList.ContainsCode(Me.ContactIdKryptonTextBox.Text, cnt) Then
            Me.ContactNameKryptonTextBox.Text = cnt.DisplayName
            Me.EmailKryptonTextBox.Text = cnt.Email
            Me.Phone1KryptonTextBox.Text = cnt.HPhone
        End If

    End Sub

End Class
End Namespace
