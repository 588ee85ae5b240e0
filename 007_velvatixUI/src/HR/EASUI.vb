' Shows and edits one asset line (BO.HR.EAS) belonging to one employee, on top of UIGenPart's
' command and state handling. The constructor loads the line and picks the employee. Load binds
' the line, then opens it in amend mode when new and in reset mode otherwise. The overridden hooks
' (NewBO, GetBO, DeleteBO, Copy, BindBO, myQueryList) each replace or query the record. The
' employee button and selector dialogs change _emp, which scopes both the list and new lines;
' BindBO must follow every change of record so the binding source and caption match _EAS.
Imports velvatix
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace HR
Partial Public Class EASUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EAS")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so setting it swaps the object the base class works on;
    ''' rebinding is still needed to show it.
    ''' </summary>
    Private Property _EAS As BO.HR.EAS
        Get
            Return CType(_obj, BO.HR.EAS)
        End Get
        Set(value As BO.HR.EAS)
            _obj = value
        End Set
    End Property

    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button

    ''' <summary>The employee whose records the screen lists and new ones belong to.</summary>
    Private _emp As velvatix.BO.HR.EMPInfo

    ''' <summary>
    ''' Opens on the asset line the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button), else for the record's own employee.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Built in code rather than in the designer and added to _specButtons only in Load;
        ' RouteCommand matches its Name as a command.
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        ' A missing or empty ID opens the blank line instead of doing a lookup.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _EAS = velvatix.BO.HR.EAS.GetEAS(args.ID)
        Else
            _EAS = velvatix.BO.HR.EAS.BlankEAS
        End If
        ' The handed-over BO is used only when it is an EMPInfo; otherwise the employee comes from
        ' the line's own EmplCode.
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            _emp = velvatix.BO.HR.EMPInfoList.GetEMPInfo(_EAS.EmplCode)
        End If
    End Sub

    Private Sub EASUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 puts the employee button first among the special buttons.
        _specButtons.insert(0, Me.miniEmployee)
        miniEmployee.Image = UI.velvatixRes.ResImg("miniLookup", False, Nothing)
        miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
        miniEmployee.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        miniEmployee.TextAlign = ContentAlignment.MiddleLeft
        miniEmployee.AutoEllipsis = True
        miniEmployee.Width = 200
        BindBO()
        ' A line that IsNew goes straight to UIAmend; an existing one goes to UIReset.
        If _EAS.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The first call is skipped, so the base refresh runs only from the second call on; the
        ' flag is cleared either way.
        If Not _isFirstLoad Then
            MyBase.RefreshUIPart()
        End If
        _isFirstLoad = False
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' WP.Tag holds the command RouteCommand stored last, so the commit knows which command it
        ' finishes.
        Dim _c = WP.Tag
        ' In DataAccept the command completes only if the save succeeded; a failed save leaves the
        ' state as it was, with the error sent as a message.
        If _state = UIGenPart.State.DataAccept Then
            If SaveEAS() Then
                Me.Complete(CStr(_c))
            End If
        Else
            Execute(CStr(_c))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' Only commands that change lines drop the cached EASInfoList.
            Case "Create", "Delete", "Copy", "Amend"
                BO.HR.EASInfoList.InvalidateCache()
        End Select
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If (Sender IsNot Nothing) AndAlso TypeOf Sender Is UI.ValueSelector Then
                Dim s As ValueSelector = CType(Sender, ValueSelector)
                If s.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' With current employee E01, picking E01 skips the lookup and just redraws the
                    ' caption, while picking E02 loads E02; an empty pick asks the ShowAll
                    ' question instead.
                    If s.Name = "EMP" Then
                        Dim pk As String = s.Code
                        If Not String.IsNullOrEmpty(pk) Then
                            If _emp Is Nothing Then
                                _emp = BO.HR.EMPInfoList.GetEMPInfo(pk)
                            Else
                                If Not _emp.EmplCode.Equals(pk) Then
                                    _emp = BO.HR.EMPInfoList.GetEMPInfo(pk)
                                End If
                            End If
                            Me.UpdateEmp()
                        Else
                            UI.ConfirmDialog.Confirm1("ShowAll", Nothing, Me, SatResourceProxy.ResStr("Show CV for all employees ?"), New Object() {})
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    ' Returning here keeps the base handler from also handling an OK result; a
                    ' cancelled selector or confirm reaches no handler at all.
                    Return
                End If
            ElseIf (Sender IsNot Nothing) AndAlso TypeOf Sender Is UI.ConfirmDialog Then
                Dim c As ConfirmDialog = CType(Sender, ConfirmDialog)
                If c.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If c.Name = "ShowAll" Then
                        ' An employee with an empty code is one myQueryList treats as having no
                        ' employee.
                        _emp = BO.HR.EMPInfo.EmptyEMPInfo("")
                        Me.UpdateEmp()
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Return
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        ' Stored before dispatch so CommitCommand can run the same command later.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case miniEmployee.Name, "Select"
                    ' Switching employee needs ViewOtherEmployee under this screen's SecurityKey;
                    ' without it a message is shown and no selector opens.
                    If Not Permission.isPermited(String.Format("{0}.ViewOtherEmployee", Me.SecurityKey)) Then
                        SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                        Return
                    End If
                    ' The name "EMP" is what DialogClosed checks to recognise this selector's
                    ' result.
                    ValueSelector.SelectValue("EMP", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), "EPM"), "", Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return BO.HR.EAS.Exists(LineIdKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone becomes the current line and is rebound and opened for editing.
            Dim _x As BO.HR.EAS = _EAS.CloneEAS(CStr(0))
            _EAS = _x
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim _new As Boolean = False
        Try
            ' A new line takes the shown employee's code; with no employee, EmplCode stays as
            ' NewEAS left it.
            _EAS = BO.HR.EAS.NewEAS(0)
            If _emp IsNot Nothing Then
                _EAS.EmplCode = _emp.EmplCode
            End If
            _new = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _new
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim _get As Boolean = False
        Try
            ' CInt throws on non-numeric LineId text; the catch sends the message and the function
            ' returns False.
            _EAS = BO.HR.EAS.GetEAS(CInt(LineIdKryptonTextBox.Text.Trim()))
            _get = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _get
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim _del As Boolean = False
        Try
            ' Returns True only when DeleteEAS returned without throwing.
            BO.HR.EAS.DeleteEAS(CInt(LineIdKryptonTextBox.Text.Trim()))
            _del = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _del
    End Function

    Private Function SaveEAS() As Boolean
        Dim _saved As Boolean = False
        Try
            ' ApplyEdit commits the pending edit before Save; rebinding afterwards shows the saved
            ' object.
            _EAS.ApplyEdit()
            _EAS.Save()
            _saved = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _saved
    End Function

    Protected Overrides Sub BindBO()
        EASBindingSource.DataSource = _EAS
        UpdateEmp()
    End Sub

    Private Sub UpdateEmp()
        If _emp Is Nothing OrElse String.IsNullOrEmpty(_emp.EmplCode) Then
            _emp = BO.HR.EMPInfoList.GetEMPInfo(_emp.EmplCode)
        End If
        ' The caption reads "First Mid Last-(Code)"; with no code it shows the N/A resource.
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            miniEmployee.Text = String.Format("{0} {1} {2}-({3})", _emp.FirstName, _emp.MidName, _emp.LastName, _emp.EmplCode)
        Else
            miniEmployee.Text = SatResourceProxy.ResStr("N/A")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        LineIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _EAS.CancelEdit()
    End Sub

    Protected Overrides Function myQueryList() As IList
        ' With no chosen employee, the list falls back to the context user's code and also sets
        ' _emp to that employee, so the caption and new lines follow.
        If _emp IsNot Nothing AndAlso Not String.IsNullOrEmpty(_emp.EmplCode) Then
            Return BO.HR.EASInfoList.GetEASInfoListByEmpl(_emp.EmplCode)
        Else
            _emp = BO.HR.EMPInfoList.GetEMPInfo(Helper.Context.velvatixContext.EmplCode())
            Return BO.HR.EASInfoList.GetEASInfoListByEmpl(Helper.Context.velvatixContext.EmplCode())
        End If
    End Function

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' The report uses the same query as the screen, shredded into one DataTable of EASInfo
        ' rows.
        Dim _list As IList = Me.myQueryList()
        Dim itemShredder As New BO.ObjectShredder(Of BO.HR.EASInfo)()
        Dim tables As New List(Of DataTable)()
        tables.Add(itemShredder.Shred(_list, Nothing, LoadOption.OverwriteChanges))
        Return tables
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Lines brought in are keyed on LineId, which the dialog auto-indexes with start and
            ' seed both -1.
            Dim frmTIDL As New UI.TIDL(Of BO.HR.EAS)("LineId", BO.HR.EAS.BlankEAS(), SatResourceProxy.ResStr("TransferInPrompt"))
            frmTIDL._autoIndexColumn = "LineId"
            frmTIDL._start = -1
            frmTIDL._seed = -1
            frmTIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on queued text changes; it fills the asset name from the code
    ''' only while the name is empty, so a loaded or typed name is kept.
    ''' </summary>
    Private Sub AssetCodeKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles AssetCodeKryptonTextBox.TextChangedQueued
        ' also update asset name
        If String.IsNullOrEmpty(AssetNameKryptonTextBox.Text) Then
            AssetNameKryptonTextBox.Text = BO.FA.ARInfoList.GetDescription(AssetCodeKryptonTextBox.Text)
        End If
    End Sub
End Class 'EASUI
End Namespace
