Imports Csla
Imports Csla.Validation
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.UsrMan
Imports Gizmox.WebGUI.Forms


Namespace HR
''' <summary>
''' Drives the screen for one employee's CV pages, a record type loaded, created, copied, deleted
''' and saved through the shared part base, with the page-number box as the key. The employee held
''' in _emp decides which records the list query returns, which code new records receive and what
''' the lookup button shows. RouteCommand stores each command in WP.Tag; CommitCommand later reads
''' it back, saving first when the screen is accepting data. The employee lookup button opens a
''' selector, and DialogClosed swaps the employee and refreshes the button text.
''' </summary>
Public Class ECVUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("ECV")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj, so every assignment here also replaces the object the
    ''' base class works on.
    ''' </summary>
    Private Property _ECV() As ECV
        Get
            Return _obj
        End Get
        Set(ByVal value As ECV)
            _obj = value
        End Set
    End Property
    Private WithEvents miniEmployee As Button

    ''' <summary>The employee whose records the screen lists and new ones belong to.</summary>
    Private _emp As velvatix.BO.HR.EMPInfo

    ''' <summary>
    ''' Opens on the CV page the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button), else for the record's own employee.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The name doubles as the command string: RouteCommand matches this button by that same
        ' name.
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _ECV = velvatix.BO.HR.ECV.GetECV(args.ID)
        Else
            _ECV = velvatix.BO.HR.ECV.BlankECV
        End If
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_ECV.EmplCode)
        End If
    End Sub

    Private Sub ECVUI_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' Inserting at index 0 puts the lookup button ahead of the other special buttons.
        _specButtons.insert(0, miniEmployee)
        miniEmployee.Image = velvatixRes.ResImg("miniLookup")
        miniEmployee.ImageAlign = Drawing.ContentAlignment.MiddleLeft
        miniEmployee.TextImageRelation = TextImageRelation.ImageBeforeText
        miniEmployee.TextAlign = Drawing.ContentAlignment.MiddleLeft
        miniEmployee.AutoEllipsis = True

        ' The fixed width together with AutoEllipsis cuts long employee names short instead of
        ' widening the bar.
        miniEmployee.Width = 200

        BindBO()
        ' A new or blank record opens straight into edit mode; an existing one opens read-only.
        If _ECV.IsNew() Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The first call only clears the flag; the base refresh runs from the second call onward.
        If _isFirstLoad = False Then
            MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' Holds the command that RouteCommand stored before committing, so it can be completed or
        ' run afterwards.
        Dim afterCmd = Me.WP.Tag

        ''Save data
        If _state = State.DataAccept Then
            ' If saving fails, Complete is skipped and the screen stays on the unsaved record.
            If SaveECV() Then
                Me.Complete(CStr(afterCmd))
            End If
        Else
            Me.Execute(CStr(afterCmd))
        End If



    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only commands that change stored data clear the cached list, so the next query reads
            ' fresh rows.
            Case "Create", "Delete", "Copy", "Amend"
                ECVInfoList.InvalidateCache()
        End Select
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim VS As ValueSelector = DirectCast(Sender, ValueSelector)
                If VS.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If VS.Name = "EMP" Then

                        ' A non-empty code replaces the employee, fetching only when it differs
                        ' from the current one.
                        Dim code = VS.Code
                        If String.IsNullOrEmpty(code) = False Then

                            If _emp Is Nothing Then
                                _emp = EMPInfoList.GetEMPInfo(code)
                            Else
                                If _emp.EmplCode.Equals(code) = False Then
                                    _emp = EMPInfoList.GetEMPInfo(code)
                                End If
                            End If

                            UpdateEmp()
                        Else
                            ' An empty selection asks for confirmation; the reply comes back into
                            ' this method through the ConfirmDialog branch.
                            ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show CV for all employees ?"))
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    'Do Nothing
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim CD As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                If CD.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If CD.Name = "ShowAll" Then
                        ' Leaves an employee with an empty code, which UpdateEmp and myQueryList
                        ' treat as having no chosen employee.
                        _emp = EMPInfo.EmptyEMPInfo("")
                        UpdateEmp()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                Else
                    'Do Nothing
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored before routing so CommitCommand can replay the same command after the user
        ' commits.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case miniEmployee.Name, "Select"
                    ' The key is the screen's SecurityKey plus ".ViewOtherEmployee"; without that
                    ' right the selector never opens.
                    If Permission.isPermited(String.Format("{0}.ViewOtherEmployee", SecurityKey)) = False Then
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                    Else
                        ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)

        End Try

    End Sub

#Region "Override route command"
    Protected Overrides Function BOExists() As Boolean
        ' BOExists, GetBO and DeleteBO all use the trimmed page-number box as the record key.
        Return ECV.Exists(PageNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy becomes the current record and opens for editing, so saving stores it as a
            ' separate record.
            Dim ECV1 = _ECV.CloneECV(0)
            _ECV = ECV1
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _ECV = ECV.NewECV(0)
            If _emp IsNot Nothing Then
                ' A new record takes the current employee's code when one is set; otherwise it
                ' keeps whatever NewECV gives it.
                _ECV.EmplCode = _emp.EmplCode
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
            _ECV = ECV.GetECV(PageNoKryptonTextBox.Text.Trim())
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
            ECV.DeleteECV(PageNoKryptonTextBox.Text.Trim())
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveECV() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit ends the edit session first; CSLA Save returns a new object, so the result
            ' replaces _ECV and is bound again so the controls point at the saved copy.
            _ECV.ApplyEdit()
            _ECV = _ECV.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

#End Region

    Protected Overrides Sub BindBO()
        ' Binding is always followed by a refresh of the employee button, so every record swap
        ' updates both.
        ECVBindingSource.DataSource = _ECV
        UpdateEmp()
    End Sub

    Private Sub UpdateEmp()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If

        ' With a code, the button shows first, middle and last name followed by the code in
        ' brackets, for example "Ann B Cole-(E01)"; otherwise it shows the N/A text.
        If _emp IsNot Nothing AndAlso String.IsNullOrEmpty(_emp.EmplCode) = False Then
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("N/A")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        PageNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' CSLA undoes the edits made since the last BeginEdit on the record.
        _ECV.CancelEdit()
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' When no employee code is set, the list falls back to the logged-in user's employee and
        ' also makes that employee current.
        If _emp IsNot Nothing AndAlso String.IsNullOrEmpty(_emp.EmplCode) = False Then
            Return ECVInfoList.GetECVInfoListByEmpl(_emp.EmplCode)
        Else
            _emp = EMPInfoList.GetEMPInfo(velvatix.Helper.Context.velvatixContext.EmplCode)
            Return ECVInfoList.GetECVInfoListByEmpl(velvatix.Helper.Context.velvatixContext.EmplCode)
        End If

    End Function

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim myList = Me.myQueryList()
        ' Turns the ECVInfo rows from the same query into one DataTable, the report's only table.
        Dim ods As New ObjectShredder(Of ECVInfo)
        Dim dst As New List(Of DataTable)
        dst.Add(ods.Shred(myList, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return dst
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog keys on PageNo and uses a blank record as its template; the
            ' auto-index column is also PageNo, with start and seed both set to -1.
            Dim tidl As TIDL(Of ECV) = New TIDL(Of ECV)("PageNo", ECV.BlankECV(), SatResourceProxy.ResStr("TransferInPrompt"))
            tidl._autoIndexColumn = "PageNo"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try


    End Sub
End Class
End Namespace
