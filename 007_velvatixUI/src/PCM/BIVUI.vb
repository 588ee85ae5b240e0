' Drives the edit screen for one BIV budget value on top of UIGenPart: it loads or creates the
' object, binds it to the form and routes action-bar commands. The commands that need user input
' (Create, Copy, Approve, Delete) only open a dialog in RouteCommand. The real work happens when
' that dialog closes, where DialogClosed dispatches on the sender's type and Name. RouteCommand
' stores the command in WP.Tag so that CommitCommand can later pass the same mode to Complete or
' Execute. _BIV and the base _obj are the same object, and methods that replace it call BindBO so
' the form shows the new instance.
Imports velvatix.Helper

Namespace PCM
Public Class BIVUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("BIV")
        End Get
    End Property
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Budget")
        End Get
    End Property
    ''' <summary>
    ''' Typed view over the base class's _obj; setting it does not rebind the form, so callers
    ''' follow it with BindBO.
    ''' </summary>
    Private Property _BIV() As BO.PCM.BIV
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.PCM.BIV)
            _obj = value
        End Set
    End Property

    ''' <summary>Set where the screen is opened with a value to amend; a successful save clears it.</summary>
    Private _OpenInAmendMode As Boolean

    ''' <summary>
    ''' Opens the value handed on, for amending (as the inquiry hands a new or chosen one on), or
    ''' the one the id names; a blank one otherwise.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank object is set first, so _BIV still has a value when args is missing or the
        ' lookup below fails.
        _BIV = BO.PCM.BIV.NewBIV(0)
        If args Is Nothing Then Return
        If TypeOf args.BO Is BO.PCM.BIV Then
            _BIV = CType(args.BO, BO.PCM.BIV)
            _OpenInAmendMode = True
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' A non-numeric ID makes CInt throw; the error is logged and the blank object from
                ' above stays in place.
                _BIV = BO.PCM.BIV.GetBIV(CInt(args.ID.Trim))
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub BIVUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        BindBO()
        DecorateLabels()
        If _OpenInAmendMode Then
            UIAmend()
        Else
            UIReset()
        End If
        ActionBar1.RemoveCommand("TransferOut")
        ActionBar1.MakeupMyButtons()
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' In amend mode the unsaved object must not be overwritten by a reload from the id text
        ' box.
        If Not _OpenInAmendMode AndAlso BOExists() Then
            GetBO()
        End If
    End Sub

    Private Sub DecorateLabels()
        ' Each value label keeps its designer text unless a label is configured for its key.
        If BO.PCM.LabelInfo.HasLabel("V1") Then Me.Value1Label.Text = BO.PCM.LabelInfo.GetLabel("V1")
        If BO.PCM.LabelInfo.HasLabel("V2") Then Me.Value2Label.Text = BO.PCM.LabelInfo.GetLabel("V2")
        If BO.PCM.LabelInfo.HasLabel("V3") Then Me.Value3Label.Text = BO.PCM.LabelInfo.GetLabel("V3")
        If BO.PCM.LabelInfo.HasLabel("V4") Then Me.Value4Label.Text = BO.PCM.LabelInfo.GetLabel("V4")
        If BO.PCM.LabelInfo.HasLabel("V5") Then Me.Value5Label.Text = BO.PCM.LabelInfo.GetLabel("V5")
    End Sub

    Protected Overrides Sub UIAmend()
        ' A new object skips the existence check because it has no stored record yet; an existing
        ' one must still be found by the id in the text box.
        If _BIV IsNot Nothing AndAlso _BIV.IsNew Then
        Else
            If BOExists() = False Then Exit Sub
        End If
        MyBase.UIAmend()
        ' Once the object is approved, the reference, values, period and effective date are
        ' locked; any other status makes them editable again.
        If _BIV.ApprStatus = "Approved" Then
            Me.ReferenceNoKryptonTextBox.ReadOnlyMode()
            Me.ValuePanel.ReadOnlyMode()
            Me.PeriodKryptonTextBox.ReadOnlyMode()
            Me.EffectiveDateKryptonTextBox.ReadOnlyMode()
        Else
            Me.ReferenceNoKryptonTextBox.ToEditMode()
            Me.ValuePanel.ToEditMode()
            Me.PeriodKryptonTextBox.ToEditMode()
            Me.EffectiveDateKryptonTextBox.ToEditMode()
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The mode is the command that RouteCommand last stored in WP.Tag, e.g. "Create" or
        ' "Copy".
        Dim mode = CStr(WP.Tag)
        If _state = State.DataAccept Then
            ' If the save fails, Complete is not called and the amend flag stays set, so the user
            ' can correct the data and commit again.
            If SaveBIV() Then
                Me.Complete(mode)
                ' The amend flag is cleared only once the save succeeded.
                _OpenInAmendMode = False
            End If
        Else
            Me.Execute(mode)
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only commands that add, remove or change records clear the cached info list.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then BO.PCM.BIVInfoList.InvalidateCache()
    End Sub
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored first so that CommitCommand knows which command it is completing.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "ZView"
                    ' Clearing happens only on an existing, approved record; in any other case
                    ' nothing happens and no message is shown.
                    If (Not BOExists()) OrElse _BIV.ApprStatus <> "Approved" Then
                    Else
                        _BIV.ZClear()
                        RefreshUIPart()
                        SendMsg("Approval Status cleared")
                    End If

                Case "Approve"
                    ' The dialog opens only for an existing record that is not yet approved;
                    ' approving happens in DialogClosed once the dialog returns OK.
                    If (Not BOExists()) OrElse _BIV.ApprStatus = "Approved" Then
                    Else
                        Using ApprovalDlg As New ApprovalDlg(Me)
                            ApprovalDlg.NotesTextBox.Text = "Approve:"
                            ApprovalDlg.Name = cmd
                            ApprovalDlg.ShowDialog()
                        End Using
                    End If

                Case "Create" '/ new Value
                    ' Create and Copy both let the user pick a budget item; the selector carries
                    ' cmd as its name so that DialogClosed can tell them apart.
                    ValueSelector.SelectValue(BO.PCM.WBIInfoList.GetWBIInfoList_BI, Me, SatResourceProxy.ResStr("Select related Budget Item"), cmd)
                Case "Copy"
                    ValueSelector.SelectValue(BO.PCM.WBIInfoList.GetWBIInfoList_BI, Me, SatResourceProxy.ResStr("Select related Budget Item"), cmd)

                Case "Delete"
                    If Not BOExists() Then Exit Select
                    ' A status that forbids editing surfaces here as an exception, which the Catch
                    ' below shows as a message instead of the confirmation.
                    _BIV.CheckStatusBeforeEditing()
                    ConfirmDialog.Confirm1(cmd, Nothing, Me, SatResourceProxy.ResStr("Delete Budget transaction {0}?"), _BIV.ReferenceNo)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after both success and a caught error, so the cursor is reset either way.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is judged by the id typed in the form, not by the id of _BIV.
        Return BO.PCM.BIV.Exists(IdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            Dim biv As BO.PCM.BIV = _BIV.CloneBIV()
            _BIV = biv
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Like GetBO and DeleteBO, this reports success as a Boolean and turns any exception into a
    ''' message instead of passing it to the caller.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _BIV = BO.PCM.BIV.NewBIV(IdKryptonTextBox.Text.Trim)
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
            ' Reloads by the id in the text box, replacing any unsaved changes in _BIV.
            _BIV = BO.PCM.BIV.GetBIV(IdKryptonTextBox.Text.Trim)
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
            ' Deletes by the id in the text box, whereas the Delete confirmation path in
            ' DialogClosed uses _BIV.Id.
            BO.PCM.BIV.DeleteBIV(IdKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function
    Private Function SaveBIV() As Boolean
        Dim ret As Boolean = False
        Try
            'WBS status  check
            If BO.PCM.WBIInfoList.GetWBICodeDic.ContainsKey(_BIV.BudgetCode) Then
                Dim status As Byte = BO.PCM.WBIInfoList.GetWBICodeDic()(_BIV.BudgetCode).Status
                If status = 2 Then ConfirmDialog.Confirm("Warning: the WBS element you are using is suspended")
            End If

            _BIV.ApplyEdit()
            ' Save returns the saved object, which replaces _BIV and is rebound so the form shows
            ' the stored values.
            _BIV = _BIV.Save()
            ret = True

            BindBO()
        Catch ex As Exception
            ' A failed save is reported both in an error dialog and as a message, and it returns
            ' False so that CommitCommand does not complete.
            ConfirmDialog.ShowError(ex)
            SendMsg(ex)
        End Try
        Return ret
    End Function


    Protected Overrides Sub BindBO()
        Me.BIVBindingSource.DataSource = _BIV
        ' The window caption shows the WBS id; the WBS code and name come from the linked WBS
        ' info, not from the binding source.
        Me.Text = _BIV.WbsId
        Dim WBSInfo As BO.PCM.WBIInfo = _BIV.GetWbsInfo
        WbsCodeTextBox.Text = WBSInfo.WbsCode
        Me.WBSNameTextBox.Text = WBSInfo.WbsName
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.ReferenceNoKryptonTextBox.Focus()


    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.ReferenceNoKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _BIV.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return BO.PCM.BIVInfoList.GetMyReportDataset()
    End Function
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' Dispatches first on the sender's type, then on the dialog's Name, which RouteCommand set
        ' to the command.
        If Sender Is Nothing Then Return
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim ValueSelector As ValueSelector = CType(Sender, ValueSelector)
                If ValueSelector.Name = "Create" Then
                    ' A Create selector closed without OK falls through to the Exit Sub after this
                    ' branch, without calling the base handler.
                    If ValueSelector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        'create new Object
                        Dim id As String = ValueSelector.ReturnID
                        ' An empty returned id leaves the current object unchanged.
                        If Not String.IsNullOrEmpty(id) Then
                            _BIV = BO.PCM.BIV.NewBudgetItemValue(id)
                            BindBO()
                            ' The new object is bound before presets and amend mode are applied to
                            ' it.
                            ApplyPreset()
                            UIAmend()
                        End If
                        Exit Sub
                    End If
                Else
                    If ValueSelector.Name = "Copy" Then '/copy 
                        If ValueSelector.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub
                        Dim id As String = ValueSelector.ReturnID
                        ' With a chosen budget item id, the clone is tied to that item; with none,
                        ' the current object is cloned as it is.
                        If Not String.IsNullOrEmpty(id) Then
                            _BIV = _BIV.CloneBIV(id)
                        Else
                            _BIV = _BIV.CloneBIV()
                        End If
                        _BIV = _BIV.CloneBIV()
                        BindBO()
                        UIAmend()
                        Exit Sub
                    End If

                    ' Selectors with any other name go to the base handler.
                    MyBase.DialogClosed(Sender, e)
                End If
                Exit Sub
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim ApprovalDlg As ApprovalDlg = CType(Sender, ApprovalDlg)
                If ApprovalDlg.Name = "Approve" AndAlso ApprovalDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The notes text, which starts as "Approve:", is passed to Approve, and the
                    ' screen is then refreshed.
                    _BIV.Approve(ApprovalDlg.NotesTextBox.Text)
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim ConfirmDialog As ConfirmDialog = CType(Sender, ConfirmDialog)
                If ConfirmDialog.Name = "Delete" AndAlso ConfirmDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Deletes by the loaded object's id and completes the screen with the "Delete"
                    ' mode.
                    BO.PCM.BIV.DeleteBIV(CStr(_BIV.Id))
                    Me.Complete(ConfirmDialog.Name)
                Else
                    MyBase.DialogClosed(Sender, e)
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
