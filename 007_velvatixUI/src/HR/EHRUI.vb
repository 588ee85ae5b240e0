' Screen for viewing and editing one employee health record, whose employee's list of records
' feeds the query and the report. The constructor picks the record and the employee, and Load
' binds them and sets the mode. RouteCommand stores each command in WP.Tag and opens the employee
' picker, whose ValueSelector and ConfirmDialog results come back through DialogClosed.
' CommitCommand reads the stored command back to either save or execute it. BindBO and UpdateEmp
' refresh the bound record and the employee button caption from _EHR and _emp, and myQueryList
' uses _emp to choose which records to list.
Imports velvatix.Helper
Imports velvatix.BO.HR
Imports velvatix.BO
Imports Csla
Imports velvatix.BO.LA
Imports Gizmox.WebGUI.Forms
Imports velvatix.UsrMan

Namespace HR
Public Class EHRUI

#Region "Protected Overrides member"
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("EHR")
        End Get
    End Property
    ''' <summary>
    ''' Typed wrapper over _obj: every assignment below replaces that one object, which BindBO then
    ''' hands to the binding source.
    ''' </summary>
    Private Property _EHR() As EHR
        Get
            Return _obj
        End Get
        Set(ByVal value As EHR)
            _obj = value
        End Set
    End Property
    'search button in searchcriteria lookup employee
    Private WithEvents miniEmployee As Button

    ''' <summary>The employee whose records the screen lists and new ones belong to.</summary>
    Private _emp As velvatix.BO.HR.EMPInfo

    ''' <summary>
    ''' Opens on the health record the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button), else for the record's own employee.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Created in code rather than the designer; its Name is the command string RouteCommand
        ' matches, so the two must stay equal.
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        ' args.ID is passed to GetEHR as given, while GetBO converts the typed page number with
        ' CInt.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _EHR = velvatix.BO.HR.EHR.GetEHR(args.ID)
        Else
            _EHR = velvatix.BO.HR.EHR.BlankEHR
        End If
        ' An employee handed over wins; otherwise the record's own EmplCode is looked up, which
        ' for a blank record is whatever BlankEHR carries.
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_EHR.EmplCode)
        End If
    End Sub
#End Region

#Region "Process Instruction"


    Private Sub EHRUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'lookup
        Me.CNTLink1.LinkSourceCode = "CNT"

        ' Index 0 puts the employee button first among the special buttons.
        Me._specButtons.insert(0, miniEmployee)
        Me.miniEmployee.Image = Global.velvatix.UI.velvatixRes.ResImg("miniLookup", False, Nothing)
        Me.miniEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.miniEmployee.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        Me.miniEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.miniEmployee.AutoEllipsis = True
        Me.miniEmployee.Width = 200
        'End lookup

        BindBO()
        ' A new record opens ready for input; an existing one opens in its reset state.
        If _EHR.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    ''' <summary>
    ''' Load already calls BindBO, so the first RefreshUIPart skips the base refresh to avoid
    ''' binding twice; later calls go through.
    ''' </summary>
    Private _isFirstLoad As Boolean = True
    Public Overrides Sub RefreshUIPart()
        'avoid double bind
        If Not _isFirstLoad Then
            Call MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
    End Sub

    ''' <summary>
    ''' WP.Tag holds the command RouteCommand stored; in the DataAccept state the record is saved
    ''' and Complete runs only if the save succeeded, otherwise the command is executed.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd = WP.Tag()
        If _state = State.DataAccept Then
            If SaveEHR() Then
                Call Complete(cmd)
            End If
        Else
            Call Execute(cmd)
        End If
    End Sub

    ''' <summary>
    ''' Only commands that change stored records drop the cached EHRInfoList, so the next list fetch
    ''' reads fresh data.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                EHRInfoList.InvalidateCache()
        End Select
    End Sub
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Results are handled here only when OK; a cancelled selector or confirm box does
            ' nothing and is not passed to the base.
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim vsl = CType(Sender, ValueSelector)
                Select Case vsl.DialogResult
                    Case Gizmox.WebGUI.Forms.DialogResult.OK
                        Select Case vsl.Name
                            Case "EMP"
                                Dim code As String = vsl.Code
                                ' A picked code reloads _emp only when it differs from the current
                                ' one; an empty code asks first before switching to no specific
                                ' employee.
                                If Not String.IsNullOrEmpty(code) Then
                                    If _emp Is Nothing Then
                                        _emp = EMPInfoList.GetEMPInfo(code)
                                    ElseIf Not _emp.EmplCode.Equals(code) Then
                                        _emp = EMPInfoList.GetEMPInfo(code)
                                    End If
                                    UpdateEmp()
                                Else
                                    'confirm to process ALL employees
                                    ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show Health Record for all employees ?"))
                                End If
                            Case Else
                                MyBase.DialogClosed(Sender, e)
                        End Select

                        ' Return skips the base handler once an OK result was dealt with here.
                        Return
                End Select
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim box = CType(Sender, ConfirmDialog)
                If box.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Select Case box.Name
                        Case "ShowAll"
                            ' An empty employee code makes UpdateEmp caption the button "ALL" and
                            ' makes myQueryList fall back to the context's employee code.
                            _emp = EMPInfo.EmptyEMPInfo("")
                            UpdateEmp()
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                    Return
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Saved so CommitCommand can read back which command is being committed.
        WP.Tag = cmd
        Try
            Select Case cmd
                ' The employee button and "Select" both open the picker, but only for users
                ' holding SecurityKey plus ".ViewOtherEmployee"; a key of "EHR" would need
                ' "EHR.ViewOtherEmployee".
                Case miniEmployee.Name, "Select"
                    If Not Permission.isPermited(String.Format("{0}.ViewOtherEmployee", Me.SecurityKey)) Then
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                        Return
                    End If
                    ' The selector is named "EMP", which is the name DialogClosed matches to read
                    ' the chosen code.
                    ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"), "", Nothing, Nothing, "")
                    Return
            End Select
            MyBase.RouteCommand(cmd)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

#Region "Dataset/Report"

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Dim list = myQueryList()
        Dim boS1 = New BO.ObjectShredder(Of EHRInfo)
        Dim dst1 = New List(Of System.Data.DataTable)
        ' The report gets a single table with one row per EHRInfo in the current query list,
        ' loaded with OverwriteChanges.
        dst1.Add(boS1.Shred(list, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return dst1
    End Function

    Protected Overrides Function myQueryList() As System.Collections.IList
        'Handle Select All Employees
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' With no employee code set, the list is for the employee code held by the current
            ' context.
            Return EHRInfoList.GetEHRInfoListByEmpl(_emp.EmplCode)
        Else
            Return EHRInfoList.GetEHRInfoListByEmpl(Context.velvatixContext.EmplCode)
        End If
    End Function


#End Region

#Region "Toolbar/Menu"
    Protected Overrides Sub TransferIn()
        Try
            ' Imported records are keyed by PageNo, which is also set as the auto-index column
            ' with start and seed of -1.
            Dim tidl = New TIDL(Of EHR)("PageNo", EHR.BlankEHR, (SatResourceProxy.ResStr("TransferInPrompt")))
            tidl._autoIndexColumn = "PageNo"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region "Handle I/O / Data-Bound Validation"
    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the trimmed page number typed in the key field.
        Return EHR.Exists(Me.PageNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy replaces the current record and is rebound before amend mode begins, so
            ' edits go to the copy.
            _EHR = _EHR.CloneEHR(0)
            BindBO()
            'reset the main form 
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Protected Overrides Function NewBO() As Boolean
        Dim result = False
        Try
            _EHR = EHR.NewEHR(0)
            ' A new record is tied to the currently selected employee, if any.
            If Not _emp Is Nothing Then _EHR.EmplCode = _emp.EmplCode
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result = False
        Try
            ' CInt throws for non-numeric text; the catch reports it and the function returns
            ' False without rebinding.
            _EHR = EHR.GetEHR(CInt(Me.PageNoKryptonTextBox.Text.Trim()))
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result = False
        Try
            ' As in GetBO, a non-numeric page number is reported and the function returns False.
            EHR.DeleteEHR(CInt(Me.PageNoKryptonTextBox.Text.Trim()))
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveEHR() As Boolean
        Dim result = False
        Try
            Call _EHR.ApplyEdit()
            ' ApplyEdit first commits the pending edit; Save returns the saved object, which must
            ' replace the field and be rebound, or the form keeps editing the old instance.
            _EHR = _EHR.Save()
            result = True
            Call BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        Me.EHRBindingSource.DataSource = _EHR

        ' Every rebind also refreshes the employee button caption.
        UpdateEmp()
    End Sub
    Private Sub UpdateEmp()
        ' An employee with an empty code is looked up again by that code before the caption is
        ' chosen.
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            ' A first name "A", middle "B", last "C" and code "7" give the caption "A B C-(7)".
            Me.miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            Me.miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If
    End Sub
#End Region

#Region "Focus/Accept/Cancel"

    Protected Overrides Sub FocusFirstKey()
        PageNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Undoes the edits made to the bound record since its edit began.
        _EHR.CancelEdit()
    End Sub

#End Region

    Private Sub DoctorContactKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoctorContactKryptonTextBox.Validated
        ' Leaving the doctor contact field fills the doctor name with that contact's description.
        DoctorNameKryptonTextBox.Text = CNTInfoList.GetDescription(DoctorContactKryptonTextBox.Text)
    End Sub

End Class
End Namespace
