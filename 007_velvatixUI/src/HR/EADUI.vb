' Runs the HR screen for appraisal lines (EAD) on top of the UIGenPart framework. The current
' appraisal in _info scopes navigation, the query list and new lines, and its summary is shown on
' an extra button that Load puts first among the special buttons. RouteCommand stores each command
' in WP.Tag so that CommitCommand can save and then complete it or execute it later. Choosing an
' appraisal and marking a line done or pending both go through a dialog, and DialogClosed finishes
' the action when that dialog closes.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.HR
Imports Csla.Validation
Imports velvatix.BO.Command
Imports velvatix
Imports velvatix.caching

Namespace HR
Public Class EADUI
    Inherits UIGenPart

    Private WithEvents miniAppraisal As Button

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EAD")
        End Get
    End Property

    ''' <summary>
    ''' Gives a typed view of the base class's _obj, so this screen and the framework always work on
    ''' the same line object.
    ''' </summary>
    Private Property _EAD As EAD
        Get
            Return CType(_obj, EAD)
        End Get
        Set(value As EAD)
            _obj = value
        End Set
    End Property

    ''' <summary>The appraisal whose lines the screen shows and new lines go to.</summary>
    Private _info As EAHInfo

    ''' <summary>
    ''' Opens on the line the arguments name, else on a blank one, under the appraisal the arguments
    ''' hand over, else under the line's own appraisal.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        miniAppraisal = New Button With {.Name = "miniAppraisal"}
        _EAD = EAD.BlankEAD
        ' The base field is replaced by the loaded line, so the AppraisalNo test below reads that
        ' line and not the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        If args IsNot Nothing AndAlso TypeOf args.BO Is EAHInfo Then
            _info = args.BO
        ElseIf _EAD.AppraisalNo <> 0 Then
            _info = EAHInfoList.GetEAHInfo(_EAD.AppraisalNo)
        End If
    End Sub

    Private Sub EAHUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 puts the appraisal button ahead of the other special buttons, and it must be in
        ' the list before binding sets its text.
        _specButtons.insert(0, miniAppraisal)
        miniAppraisal.Width = 200
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' Holds the command that RouteCommand stored when it started, so the save or execute step
        ' finishes the same command.
        Dim cmd As Object = WP.Tag
        If _state = UIGenPart.State.DataAccept Then
            If SaveEAD() Then
                Complete(CType(cmd, String))
            End If
        Else
            Execute(CType(cmd, String))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        'Cache Invalidation
        Select Case cmd
            Case "Create", _
            "Delete", _
            "Copy", _
            "Amend"
                EADInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored before anything can throw, so that CommitCommand later sees this command even if
        ' the routing failed.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Next", _
                    "Previous", _
                    "Last", _
                    "First"

                    ' Throws a business-rule stop when no appraisal is current, and the Catch
                    ' below shows it, so navigation never runs unscoped.
                    checkCurrentEAH()
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    If _info Is Nothing OrElse _info.AppraisalNo = 0 Then
                        ' With no appraisal chosen, Create is deferred: the selector opens, and
                        ' DialogClosed routes "Create" again once one is picked.
                        ValueSelector.SelectValue("EAH", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EAH")), "Create")
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case miniAppraisal.Name, "Select"
                    ValueSelector.SelectValue("EAH", Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("EAH")), "Select")
                Case "Lock"
                    If _EAD Is Nothing Then Exit Select
                    ' Any exception this raises is caught below, so the confirm dialog is never
                    ' shown for a line that fails the check.
                    _EAD.CheckStatusBeforeEditing()
                    ConfirmDialog.Confirm1("Lock", _EAD, Me, _
                                           SatResourceProxy.ResStr("Mark selected line as DONE?"))
                Case "UnLock"
                    ' UnLock is ignored for lines that are not locked, so no dialog opens.
                    If _EAD Is Nothing OrElse Not _EAD.isLocked Then Exit Select
                    ConfirmDialog.Confirm1("UnLock", _EAD, Me, _
                                           SatResourceProxy.ResStr("Un-Mark selected line as DONE?"))
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' Reset after both success and a caught error, so a wait cursor set while routing does not
        ' stay on.
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub UIAmend()
        ' The status check runs first, and if it throws, the base amend never starts.
        If Not _EAD Is Nothing Then _EAD.CheckStatusBeforeEditing()
        MyBase.UIAmend()
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return EAD.Exists(LineNoKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy is made with the key "0", then it is bound and put straight into amend mode
            ' so the user can edit it before saving.
            Dim obj As EAD = _EAD.CloneEAD("0")
            _EAD = obj
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _EAD = EAD.NewEAD("0")
            ' New lines go under the current appraisal. Without one, AppraisalNo keeps whatever
            ' default NewEAD gives it.
            If Not _info Is Nothing Then _EAD.AppraisalNo = _info.AppraisalNo
            ' Set before BindBO, so an error while binding is shown but the function still returns
            ' True.
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            ' Loads by the key text box. After Lock or UnLock, DialogClosed calls this to reload
            ' the line it just changed.
            _EAD = EAD.GetEAD(LineNoKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            EAD.DeleteEAD(LineNoKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveEAD() As Boolean
        Dim result As Boolean = False
        Try
            _EAD.ApplyEdit()
            ' Save returns the saved object, so the field is reassigned and rebound. Otherwise the
            ' binding source would keep the old instance.
            _EAD = _EAD.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        EADBindingSource.DataSource = _EAD
        ' Each rebind also refreshes the appraisal button, so its text follows changes to _info.
        UpdateEAH()
    End Sub

    Private Sub UpdateEAH()
        If Not _info Is Nothing Then
            ' For example, AppraisalNo 12 and EmplCode 305 give "Appraisal No:12 of ...(305)",
            ' with the employee description in the middle.
            Me.miniAppraisal.Text = String.Format("Appraisal No:{0} of {1}({2})", _info.AppraisalNo, _info.GetEmpInfo.Description, _info.EmplCode)
        Else
            Me.miniAppraisal.Text = SatResourceProxy.ResStr("Please select an appraisal first")
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.LineNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.AppraisalNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _EAD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return EADInfoList.GetMyReportDataset
    End Function

    Protected Overrides Function myQueryList() As System.Collections.IList
        ' Any non-Nothing _info filters the list by its number. That includes the empty info set
        ' when the selector returns code 0.
        If Not _info Is Nothing Then
            Return EADInfoList.GetEADInfoListByAppraisalNo(_info.AppraisalNo)
        Else
            Return EADInfoList.GetEADInfoList
        End If
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Opens the transfer-in dialog for lines, keyed and auto-indexed on LineNo and seeded
            ' from a blank line.
            Dim tidl As New ui.TIDL(Of EAD)("LineNo", EAD.BlankEAD, SatResourceProxy.ResStr("TransferInPrompt"))
            tidl._autoIndexColumn = "LineNo"
            tidl._start = -1
            tidl._seed = -1
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub checkCurrentEAH()
        If _info Is Nothing OrElse _info.AppraisalNo = 0 Then
            ExceptionThower.BusinessRuleStop("Please select an appraisal first. (Command S)")
        End If
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then

                Dim vs As ValueSelector
                vs = CType(Sender, ValueSelector)
                ' A selector closed with any result other than OK does nothing here, and the base
                ' handler is not called.
                If vs.DialogResult = DialogResult.OK Then
                    If vs.Name = "Select" Then
                        Dim EmpCode As Integer
                        EmpCode = vs.Code.ToInteger
                        If EmpCode <> 0 Then
                            If _info Is Nothing Then
                                _info = EAHInfoList.GetEAHInfo(EmpCode)
                            Else
                                ' The selected code is fetched again only when it differs from the
                                ' current EmplCode, so picking the same value keeps the loaded
                                ' info.
                                If Not _info.EmplCode.Equals(EmpCode) Then
                                    _info = EAHInfoList.GetEAHInfo(EmpCode)
                                End If
                            End If
                        Else
                            ' A zero code clears the selection to an empty info rather than
                            ' Nothing.
                            _info = EAHInfo.EmptyEAHInfo(0)
                        End If
                        UpdateEAH()
                    ElseIf vs.Name = "Create" Then
                        _info = EAHInfoList.GetEAHInfo(vs.Code.ToInteger)
                        UpdateEAH()
                        ' Finishes the Create that RouteCommand deferred, and it now passes the
                        ' appraisal check because _info is set.
                        RouteCommand("Create")
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            Else
                If TypeOf (Sender) Is ConfirmDialog Then
                    Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)
                    If cd.Name = "Lock" AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The line attached when the Lock confirm dialog was opened in
                        ' RouteCommand.
                        Dim obj As Object = cd.GetAttachedData
                        Dim msg As String = String.Empty

                        Me.Cursor = Cursors.WaitCursor
                        Try
                            obj.MarkedAsDone()
                            msg &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("Appraisal# {0}-{1} has been closed .{2}"), _
                                                 obj.AppraisalNo, obj.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            ' A failure goes into the message instead of propagating, and the
                            ' reload below still runs. Placeholder {3} puts the error text before
                            ' the trailing newline {2}.
                            msg &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), _
                                                 obj.AppraisalNo, obj.LineNo, Environment.NewLine, ex.Message)
                        End Try
                        Me.Cursor = Cursors.Arrow

                        ' Reloads by the key text box so the form shows the new done or pending
                        ' state.
                        GetBO()
                        SendMsg(msg)
                        Exit Sub

                    ElseIf cd.Name = "UnLock" AndAlso cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim obj As EAD = cd.GetAttachedData
                        Dim msg As String = String.Empty

                        Me.Cursor = Cursors.WaitCursor
                        Try
                            obj.MarkedAsUnDone()
                            msg &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("Appraisal# {0}-{1} has been marked as pending .{2}"), _
                                                 obj.AppraisalNo, obj.LineNo, Environment.NewLine)
                        Catch ex As Exception
                            msg &= String.Format(velvatix.Helper.SatResourceProxy.ResStr("Cannot process appraisal {0}-{1}: {3}.{2}"), _
                                                 obj.AppraisalNo, obj.LineNo, Environment.NewLine, ex.Message)
                        End Try
                        Me.Cursor = Cursors.Arrow

                        GetBO()
                        SendMsg(msg)
                        Exit Sub
                    End If
                End If
                ' Dialogs that are not handled above, and confirm dialogs that were not accepted,
                ' go to the base handler.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
