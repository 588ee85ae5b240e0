' Shows and edits one FCA adjustment, kept in the base class's _obj field through the _FCA
' property. The constructor chooses the object: one handed on in the arguments (opened in amend
' mode), one loaded by id, or a blank one. RouteCommand stores each command name in WP.Tag before
' acting on it. Create, Copy, Approve and Delete open a selector or dialog, and DialogClosed acts
' on the result by replacing or changing _FCA, rebinding and re-enabling fields. CommitCommand
' later reads WP.Tag to finish the command, and on accept it completes the command only after
' SaveFCA succeeds.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports velvatix.BO.PCM
Imports velvatix.UI.PCM

Namespace PCM
Public Class FCAUI

#Region "Control and Page Generation"

    ''' <summary>
    ''' Get part title
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("FCA")
        End Get
    End Property

    ''' <summary>
    ''' Get image for Part
    ''' </summary>
    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("Budget", False, Nothing)
        End Get
    End Property

#End Region

#Region "Business Logic"
    ''' <summary>
    ''' Get or set the controlled business object FCA
    ''' </summary>
    Private Property _FCA() As FCA
        Get
            ' DirectCast fails with an InvalidCastException if _obj holds an object that is not an
            ' FCA.
            Return DirectCast(_obj, FCA)
        End Get
        Set(ByVal value As FCA)
            _obj = value
        End Set
    End Property

    ''' <summary>Set where the screen is opened with a adjustment to amend; a successful save clears it.</summary>
    Private _OpenInAmendMode As Boolean

    ''' <summary>
    ''' Opens the adjustment handed on, for amending (as the inquiry hands a new or chosen one on), or
    ''' the one the id names; a blank one otherwise.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' A blank object is set first, so _FCA is not Nothing after the constructor, even when
        ' args is Nothing, names nothing or the load by id fails.
        _FCA = FCA.NewFCA(0)
        If args Is Nothing Then Return
        If TypeOf args.BO Is FCA Then
            _FCA = CType(args.BO, FCA)
            _OpenInAmendMode = True
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' The id is trimmed before CInt, so " 42 " loads record 42. A non-numeric id or a
                ' failed load is only logged, and the blank object stays.
                _FCA = FCA.GetFCA(CInt(args.ID.Trim))
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub
#End Region

#Region "UI Events"
    ''' <summary>
    ''' Form Load Event Handler
    ''' </summary>   
    Private Sub FCAUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'populate BO
        BindBO()

        ' Label overrides are applied before UIAmend or UIReset runs, whichever of the two is
        ' chosen.
        DecorateLabels()
        ' In amend mode the reset is skipped, so the handed-on object opens ready for editing.
        If _OpenInAmendMode Then
            UIAmend()
        Else
            UIReset()
        End If

    End Sub

    Private Sub DecorateLabels()
        ' Each of the five labels is replaced only when LabelInfo has an entry for its key;
        ' otherwise the designer text stays.
        If LabelInfo.HasLabel("V1") Then
            Value1Label.Text = LabelInfo.GetLabel("V1")
        End If
        If LabelInfo.HasLabel("V2") Then
            Value2Label.Text = LabelInfo.GetLabel("V2")
        End If
        If LabelInfo.HasLabel("V3") Then
            Value3Label.Text = LabelInfo.GetLabel("V3")
        End If
        If LabelInfo.HasLabel("V4") Then
            Value4Label.Text = LabelInfo.GetLabel("V4")
        End If
        If LabelInfo.HasLabel("V5") Then
            Value5Label.Text = LabelInfo.GetLabel("V5")
        End If

    End Sub

    ''' <summary>
    ''' Refresh UI part and populate BO
    ''' </summary>
    ''' <remarks>
    ''' If BO does not exist in database do not refresh
    ''' </remarks> 
    Public Overrides Sub RefreshUIPart()
        ' In amend mode nothing is reloaded, so unsaved changes to a handed-on object are not
        ' overwritten from the database. Otherwise the object is reloaded only when the id box
        ' names a stored record.
        If Not _OpenInAmendMode Then
            If BOExists() Then
                GetBO()
            End If
        End If

     End Sub

    ''' <summary>
    ''' Amend UI
    ''' </summary>
    ''' <remarks>
    ''' Disable controls that should not be updated after record creation
    ''' </remarks> 
    Protected Overrides Sub UIAmend()
        ' A new object goes on without an existence check, but a stored one must still exist by
        ' the id in IdKryptonTextBox.
        If _FCA IsNot Nothing AndAlso _FCA.IsNew Then
        Else
            If Not BOExists() Then Exit Sub
        End If
        MyBase.UIAmend()

        ' The status is compared to the exact string "Approved". An approved adjustment gets its
        ' reference, values, period and effective date locked, and any other status unlocks them.
        If _FCA.ApprStatus = "Approved" Then
            ReferenceNoKryptonTextBox.ReadOnlyMode
            ValuePanel.ReadOnlyMode
            PeriodKryptonTextBox.ReadOnlyMode
            EffectiveDateKryptonTextBox.ReadOnlyMode

        Else
            ReferenceNoKryptonTextBox.ToEditMode
            ValuePanel.ToEditMode
            PeriodKryptonTextBox.ToEditMode
            EffectiveDateKryptonTextBox.ToEditMode

        End If
     End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' RouteCommand stored the command name here.
        Dim cmd As Object = WP.Tag
        ' On accept, the command completes only if the save succeeded, and only then is amend
        ' mode cleared.
        If _state = State.DataAccept Then
            ' If the save fails, the command is not completed and amend mode stays set, so the
            ' user can correct the fields and accept again.
            If SaveFCA() Then
                Complete(cmd)
                _OpenInAmendMode = False
            End If
        Else
            Execute(cmd)
        End If

    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        'clean the infolist associated with the current BO
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            FCAInfoList.InvalidateCache()
        End If

    End Sub

    ''' <summary>
    ''' Route command.
    ''' </summary>
    ''' <param name="cmd"></param>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' The name is stored first so that CommitCommand can complete or execute this same command
        ' later.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "ZView" 'clear status
                    ' Clearing happens only for a stored, approved adjustment. The part is then
                    ' refreshed to show the cleared status.
                    If BOExists() AndAlso _FCA.ApprStatus = "Approved" Then
                        _FCA.ZClear()
                        RefreshUIPart()
                        SendMsg("Approval Status cleared")
                    End If
                Case "Approve"
                    If BOExists() AndAlso _FCA.ApprStatus <> "Approved" Then
                        ' The dialog's closing is routed to DialogClosed, which records the
                        ' approval with the entered notes only when the result is OK.
                        Using CommentForm As New ApprovalDlg(Me)
                            AddHandler CommentForm.FormClosing, AddressOf Me.DialogClosed
                            CommentForm.ShowDialog()
                        End Using
                    End If
                Case "Create"
                    ' Create and Copy open the same budget-item selector, and DialogClosed tells
                    ' them apart by the selector's Name.
                    ValueSelector.SelectValue(WBIInfoList.GetWBIInfoList_BI, Me, SatResourceProxy.ResStr("Select related Budget Item"), cmd, Nothing, Nothing, "")

                Case "Copy"
                    ValueSelector.SelectValue(WBIInfoList.GetWBIInfoList_BI, Me, SatResourceProxy.ResStr("Select related Budget Item"), cmd, Nothing, Nothing, "")
                Case "Delete"
                    If BOExists() Then
                        ' If this check throws, the catch below reports it and no confirmation is
                        ' shown.
                        _FCA.CheckStatusBeforeEditing()
                        ConfirmDialog.Confirm1(cmd, _FCA, Me, SatResourceProxy.ResStr("Delete EFC Adjustment {0}?"), _FCA.ReferenceNo)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' The cursor is reset after every command, including one that failed.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
     End Sub

#End Region

#Region "Override Overridable BO Management Methods"

    Protected Overrides Function myQueryList() As IList
        Return FCAInfoList.GetFCAInfoList
    End Function

    Protected Overrides Function BOExists() As Boolean
        ' Existence is judged by the trimmed text of the id box, not by the bound object.
        Return FCA.Exists(IdKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()

        Try
            Dim tmpFCA As FCA = _FCA.CloneFCA
            _FCA = tmpFCA
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' Unlike the constructor, which passes 0, the new object takes the id box text.
            _FCA = FCA.NewFCA(IdKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _FCA = FCA.GetFCA(IdKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function


    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' The record is deleted by the id box text.
            FCA.DeleteFCA(IdKryptonTextBox.Text.Trim)
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return ok
    End Function

    Private Function SaveFCA() As Boolean
        Dim ok As Boolean = False
        Try
            ' A suspended budget code only raises a warning, and the save goes on whatever the
            ' warning dialog returns.
            If WBIInfoList.GetWBICodeDic.ContainsKey(_FCA.BudgetCode) Then
                Dim status As Byte = WBIInfoList.GetWBICodeDic(_FCA.BudgetCode).Status
                If status = WBIInfo.enuStatus.Suspended Then ConfirmDialog.Confirm("Warning: the WBS element you are using is suspended")
            End If
            ' The pending edit is applied before saving. Save returns an object that replaces
            ' _FCA, so the form binds to the saved copy.
            _FCA.ApplyEdit()
            _FCA = _FCA.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        ' The binding source is set before the WBS fields, which are filled from the object's own
        ' WBS info rather than through binding.
        FCABindingSource.DataSource = _FCA
        _specButtons.ExtendedDesc.Text = _FCA.WbsId

        Dim info As WBIInfo = _FCA.GetWbsInfo()
        WbsCodeTextBox.Text = info.WbsCode
        WBSNameTextBox.Text = info.WbsName

    End Sub

    Protected Overrides Sub FocusFirstKey()
        ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _FCA.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return FCAInfoList.GetMyReportDataset
    End Function


#End Region

#Region "Selectors or Dialogs Processing"

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        ' A closing event without a sender is ignored.
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = DirectCast(Sender, ValueSelector)
                Select Case vs.Name
                    Case "Copy"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim newFCAID As String = vs.ReturnID
                            ' A returned id is passed to the clone; without one, the plain clone
                            ' is used, as in Copy.
                            If Not String.IsNullOrEmpty(newFCAID) Then _FCA = _FCA.CloneFCA(newFCAID) Else _FCA = _FCA.CloneFCA
                            BindBO()
                            UIAmend()

                        End If
                    Case "Create"
                        If vs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim wbsId As String = vs.ReturnID
                            ' An OK result with an empty id leaves the current object unchanged.
                            ' Otherwise presets are applied after binding and before the fields
                            ' are enabled.
                            If Not String.IsNullOrEmpty(wbsId) Then
                                _FCA = FCA.NewEFC_Adjustment(wbsId)
                                BindBO()
                                ApplyPreset()

                                UIAmend()

                            End If
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf TypeOf Sender Is ApprovalDlg Then
                Dim Approval As ApprovalDlg = DirectCast(Sender, ApprovalDlg)

                If Approval.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    _FCA.Approve(Approval.NotesTextBox.Text)
                    ' The refresh reloads the approved record only outside amend mode.
                    RefreshUIPart()
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cfd As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                Select Case cfd.Name
                    Case "Delete"
                        If cfd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' Here the bound object's Id is used, whereas DeleteBO takes the id
                            ' box text.
                            FCA.DeleteFCA(_FCA.Id)
                            Complete("Delete")
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Any failure in handling a dialog result is reported to the user instead of being
            ' rethrown.
            SendMsg(ex)
        End Try

    End Sub
#End Region

End Class
End Namespace
