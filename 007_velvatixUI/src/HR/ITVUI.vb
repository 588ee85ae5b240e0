' Edits interview records in a generic UI part. The base class drives commands through
' RouteCommand and the commit handler, and this class supplies the fetch, create, copy, delete and
' save steps for the interview held in the shared _obj field. An optional candidate passed in the
' arguments filters the query list, fills in new interviews and sets the employee button caption.
' RouteCommand stores each command in WP.Tag, so the commit handler can read it back and either
' save and complete it or execute it.
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.JC
Namespace HR
Public Class ITVUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("ITV")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Interviews", False, Nothing)
        End Get
    End Property


    ''' <summary>
    ''' Typed view of the base's _obj field, so setting _ITV and reading _obj address the same
    ''' object.
    ''' </summary>
    Private Property _ITV As BO.HR.ITV
        Get
            Return DirectCast(_obj, BO.HR.ITV)
        End Get
        Set(ByVal value As BO.HR.ITV)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Extra command button whose Name also serves as a command key in RouteCommand and
    ''' DialogClosed.
    ''' </summary>
    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button

    ''' <summary>The candidate whose interviews the screen lists and new ones are for; none lists all.</summary>
    Private _cdd As CDDInfo

    ''' <summary>
    ''' Opens on the interview the arguments name, else on a blank one, for the candidate the
    ''' arguments hand over.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        ' Starting from the blank interview means _obj is not null when GetBO is called on it on
        ' the next line.
        _ITV = ITV.BlankITV
        ' The loaded object replaces _obj only when the arguments carry a non-empty ID.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is CDDInfo Then _cdd = args.BO
    End Sub

    Private Sub ITVUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inserting at index 0 puts the employee button ahead of the other special buttons.
        MyBase._specButtons.insert(0, miniEmployee)
        Me.miniEmployee.Width = 200
        Me.cddlink.LinkSourceCode = "CDD"

        Me.BindBO()
        ' A new interview opens through UIAmend for editing; an existing one opens through
        ' UIReset.
        If Me._ITV.IsNew Then
            Me.UIAmend()
        Else
            Me.UIReset()
        End If
        DecorateLabels()
    End Sub

    ''' <summary>
    ''' Each of the four extension slots shows only when the HR label record gives it a caption; an
    ''' empty caption hides the slot's description, date and value boxes along with its label.
    ''' </summary>
    Private Sub DecorateLabels()
        Dim lbl As HRLAB = Velvatix.BO.HR.HRLAB.GetLBL
        If String.IsNullOrEmpty(lbl.RcrExtDesc1) Then
            Me.ExtDesc1KryptonTextBox.Visible = False
            Me.ExtDate1KryptonTextBox.Visible = False
            Me.Value1KryptonTextBox.Visible = False
            Me.ExtDesc1Label.Visible = False
        Else
            Me.ExtDesc1Label.Text = lbl.RcrExtDesc1
        End If

        If String.IsNullOrEmpty(lbl.RcrExtDesc2) Then
            Me.ExtDesc2KryptonTextBox.Visible = False
            Me.ExtDate2KryptonTextBox.Visible = False
            Me.Value2KryptonTextBox.Visible = False
            Me.ExtDesc2Label.Visible = False
        Else
            Me.ExtDesc2Label.Text = lbl.RcrExtDesc2
        End If

        If String.IsNullOrEmpty(lbl.RcrExtDesc3) Then
            Me.ExtDesc3KryptonTextBox.Visible = False
            Me.ExtDate3KryptonTextBox.Visible = False
            Me.Value3KryptonTextBox.Visible = False
            Me.ExtDesc3Label.Visible = False
        Else
            Me.ExtDesc3Label.Text = lbl.RcrExtDesc3
        End If

        If String.IsNullOrEmpty(lbl.RcrExtDesc4) Then
            Me.ExtDesc4KryptonTextBox.Visible = False
            Me.ExtDate4KryptonTextBox.Visible = False
            Me.Value4KryptonTextBox.Visible = False
            Me.ExtDesc4Label.Visible = False
        Else
            Me.ExtDesc4Label.Text = lbl.RcrExtDesc4
        End If
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The first refresh is skipped because Load has already bound the object; every later call
        ' goes to the base.
        If Not _isFirstLoad Then
            MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd = Me.WP.Tag
        ' In the DataAccept state the interview is saved first, and Complete runs only if SaveITV
        ' returned True; after a failed save the command is not completed.
        If _state = State.DataAccept Then
            If Me.SaveITV Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
        End If
    End Sub

    ' only invalidate/refresh cache when object save to DB
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Any other command string, for example Select, leaves the cached list in place.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            ITVInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' store the current command in tag, will be used by CSLA after processing
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                ' The employee button and Select both open the employee picker; its result arrives
                ' in DialogClosed.
                Case Me.miniEmployee.Name, "Select"
                    ValueSelector.SelectValue("EMP", Me, _
                                            String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EMP"), "", Nothing, Nothing, "")

                ' Finishing or cancelling an interview that has already finished raises a
                ' business-rule stop, which the Catch turns into a message, so the refresh is
                ' skipped.
                Case BO.PCMAction._Finish
                    If _ITV.IsFinished Then
                        ExceptionThower.BusinessRuleStop("Interview has finished")
                    End If
                    RefreshUIPart()
                Case "CancelInterview"
                    If _ITV.IsFinished Then
                        ExceptionThower.BusinessRuleStop("Interview has finished")
                    End If
                    RefreshUIPart()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' This runs after every command, including failed ones, because the Try catches all
        ' exceptions.
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence, fetch and delete all use the trimmed line number, so " 12 " and "12" address
        ' the same record.
        Return ITV.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            Dim i As BO.HR.ITV
            ' The clone becomes the working object, and the screen switches to edit mode so the
            ' copy can be changed before it is saved.
            i = _ITV.CloneITV(0)
            _ITV = i
            Me.BindBO()
            Me.UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _ITV = ITV.NewITV(0)
            If _cdd IsNot Nothing Then
                ' When a candidate is in context, the new interview starts with that candidate's
                ' code and ApplyTo value.
                _ITV.CddCode = _cdd.CddCode
                _ITV.ApplyTo = _cdd.ApplyTo
            End If
            result = True
            Me.BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _ITV = ITV.GetITV(LineNoKryptonTextBox.Text.Trim)
            result = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            ITV.DeleteITV(LineNoKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveITV() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save persists them; any exception is shown
            ' through SendMsg and returns False, so the commit handler skips Complete.
            _ITV.ApplyEdit()
            _ITV.Save()
            result = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        ' This must run after every replacement of _ITV so the binding source points at the
        ' current object.
        Me.ITVBindingSource.DataSource = _ITV
        UpdateEmp()
    End Sub

    Private Sub UpdateEmp()
        'refresh to the employee captain, while in single mode
        If _cdd IsNot Nothing AndAlso Not String.IsNullOrEmpty(_cdd.CddCode) Then
            ' For example, candidate code C01 with name Test gives the caption "C01-Test"; with no
            ' candidate or an empty code, the caption is the ALL resource string.
            Me.miniEmployee.Text = String.Format("{0}-{1}", _cdd.CddCode, _cdd.CddName)
        Else
            Me.miniEmployee.Text = SatResourceProxy.ResStr("ALL")
        End If

    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.IvTypeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ITV.CancelEdit()
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' This uses the same candidate test as UpdateEmp, so the list is filtered exactly when the
        ' button shows a candidate.
        If _cdd IsNot Nothing AndAlso Not String.IsNullOrEmpty(_cdd.CddCode) Then
            Return ITVInfoList.GetMyITVInfoListByCandidate(_cdd.CddCode)
        Else
            Return ITVInfoList.GetMyITVInfoList()
        End If

    End Function

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' Create some required data:
        Dim myData As System.Collections.IList = Me.myQueryList()
        Dim myShredder As New ObjectShredder(Of velvatix.BO.HR.ITVInfo)()

        ' Assign the Dataset which will hold our data:
        Dim myDataList As New List(Of DataTable)()
        ' The query list is flattened into a single DataTable of ITVInfo columns, so the report
        ' always receives a one-table list.
        myDataList.Add(myShredder.Shred(myData, Nothing, LoadOption.OverwriteChanges))
        Return myDataList
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer-in dialog keys rows on LineNo and uses the blank interview as its
            ' template.
            Dim tidl As TIDL(Of BO.HR.ITV) = New TIDL(Of BO.HR.ITV)("LineNo", BO.HR.ITV.BlankITV, SatResourceProxy.ResStr("TransferInPrompt"))

            ' LineNo is also the auto-indexed column, with both start and seed set to -1.
            tidl._autoIndexColumn = "LineNo"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
            Exit Sub
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Only ValueSelector closes are handled here; every other dialog goes to the base.
        If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
            Dim uiP As ValueSelector
            uiP = CType(Sender, ValueSelector)
            If uiP.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                ' An employee pick from Create, Select or the employee button refreshes the button
                ' caption, and a Create pick then continues into the Create command; selectors
                ' with other names go to the base.
                If uiP.Name = "Create" OrElse uiP.Name = "Select" OrElse uiP.Name = Me.miniEmployee.Name Then
                    Me.UpdateEmp()
                    If uiP.Name = "Create" Then
                        Me.RouteCommand("Create")
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                ' Any ValueSelector closed without OK, whatever its name, shows this message and
                ' is not passed to the base.
                Me.SendMsg(SatResourceProxy.ResStr("Please select an employee first"))
            End If

        Else
            MyBase.DialogClosed(Sender, e)
        End If

    End Sub

End Class
End Namespace
