' Provides the screen part for viewing, creating, copying, amending, finishing and deleting one
' forecast value, whose fields are bound through FCVBindingSource. The constructor chooses the
' forecast to show, and Load binds it, applies configured labels and enters amend or reset mode.
' RouteCommand either acts on a command directly or opens a selector, finish or confirm dialog.
' DialogClosed then builds a new or cloned forecast, marks it done or deletes it, depending on
' that dialog. The current forecast is the shared state, and every path that replaces it calls
' BindBO so the controls follow it.
Imports velvatix.Helper

Namespace PCM
Public Class FCVUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("FCV")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Forecast", False, Nothing)
        End Get
    End Property

#Region " Help functions "
    ''' <summary>
    ''' Typed view over the base _obj; replacing it alone does not update the screen until BindBO
    ''' runs.
    ''' </summary>
    Private Property _FCV() As velvatix.BO.PCM.FCV
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.PCM.FCV)
            _obj = value
        End Set
    End Property

    ''' <summary>Set where the screen is opened with a forecast to amend; a successful save clears it.</summary>
    Private _OpenInAmendMode As Boolean

    ''' <summary>
    ''' Opens the forecast handed on, for amending (as the inquiry hands a new or chosen one on), or
    ''' the one the id names; a blank one otherwise.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The blank forecast is set first, so _FCV is not left unset when args is Nothing or the
        ' id lookup fails.
        _FCV = velvatix.BO.PCM.FCV.BlankFCV()
        If args Is Nothing Then Return
        If TypeOf args.BO Is velvatix.BO.PCM.FCV Then
            _FCV = CType(args.BO, velvatix.BO.PCM.FCV)
            ' Only a handed-on forecast turns amend mode on; the id and blank paths leave it
            ' False, so Load calls UIReset.
            _OpenInAmendMode = True
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' CInt throws on non-numeric id text; the failure is only logged, and the blank
                ' forecast stays.
                _FCV = velvatix.BO.PCM.FCV.GetFCV(CInt(args.ID.Trim))
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub
#End Region

#Region " Generic Overrides "
    Private Sub FCVUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding comes before UIAmend, since UIAmend reads ApprStatus from the forecast the
        ' controls show.
        BindBO()
        DecorateLabels()
        If _OpenInAmendMode Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    ''' <summary>
    ''' Display latest data
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshUIPart()
        ' While amending, a reload would replace unsaved edits with the stored copy, so it is
        ' skipped until a successful commit clears the flag.
        If _OpenInAmendMode Then Exit Sub

        If Not Me.BOExists() Then Exit Sub
        ' GetBO reloads by the id text box and rebinds; its result only decides the early exit.
        If Not Me.GetBO() Then Exit Sub
    End Sub

    ''' <summary>
    ''' Retrieve systet lable for certain textbox
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DecorateLabels()
        ' Each of V1 to V5 replaces the designer text only when a label is configured for it.
        If BO.PCM.LabelInfo.HasLabel("V1") Then
            Me.Value1Label.Text = BO.PCM.LabelInfo.GetLabel("V1")
        End If
        If BO.PCM.LabelInfo.HasLabel("V2") Then
            Me.Value2Label.Text = BO.PCM.LabelInfo.GetLabel("V2")
        End If
        If BO.PCM.LabelInfo.HasLabel("V3") Then
            Me.Value3Label.Text = BO.PCM.LabelInfo.GetLabel("V3")
        End If
        If BO.PCM.LabelInfo.HasLabel("V4") Then
            Me.Value4Label.Text = BO.PCM.LabelInfo.GetLabel("V4")
        End If
        If BO.PCM.LabelInfo.HasLabel("V5") Then
            Me.Value5Label.Text = BO.PCM.LabelInfo.GetLabel("V5")
        End If
    End Sub

    ''' <summary>
    ''' check business rule before amend a record
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub UIAmend()
        ' Leaves when no record exists for the id text box, unless the current forecast is new, so
        ' an unsaved created or cloned forecast can still be amended.
        If (Me._FCV Is Nothing OrElse Not Me._FCV.IsNew) AndAlso Not Me.BOExists Then Exit Sub
        MyBase.UIAmend()
        ' A forecast whose ApprStatus is "Done" keeps the four input areas read-only even in amend
        ' mode; any other status makes them editable.
        If Me._FCV.ApprStatus = "Done" Then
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
        ' WP.Tag holds the command that RouteCommand stored when it began.
        Dim cmd As Object = Me.WP.Tag
        ' In DataAccept state a commit means saving, and amend mode is cleared only when the save
        ' succeeds; in any other state the stored command is executed.
        If Me._state = State.DataAccept Then
            If SaveFCV() Then
                Complete(cmd)
                Me._OpenInAmendMode = False
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these four commands change the set of forecasts or their contents, so only they
        ' drop the cached list.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            BO.PCM.FCVInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Stored so CommitCommand can recover which command is being committed.
        Me.WP.Tag = cmd
        Try
            Select Case cmd
                Case "ZView"
                    If Me.BOExists Then
                        If Me._FCV.ApprStatus = "Done" Then
                            ' For an existing forecast with status "Done", ZClear runs and the
                            ' screen refreshes; other forecasts are left unchanged.
                            Me._FCV.ZClear()
                            Me.RefreshUIPart()
                            SendMsg("VOWD Status cleared")
                        End If
                    End If
                Case BO.PCMAction._Finish
                    If Me.BOExists Then
                        If Not Me._FCV.ApprStatus = "Done" Then
                            ' The dialog is modal, and its closing goes to DialogClosed, which
                            ' marks the forecast done only on OK.
                            Using dlg As FinishDlg = New FinishDlg(Me._FCV)
                                AddHandler dlg.FormClosing, AddressOf DialogClosed
                                dlg.ShowDialog()
                            End Using
                        End If
                    End If
                Case "Create"
                    ' Create and Copy both ask for a WBS element, and the selector is named by cmd
                    ' so DialogClosed can tell the two apart.
                    ValueSelector.SelectValue(BO.PCM.WBIInfoList.GetWBIInfoList, Me, _
                        SatResourceProxy.ResStr("Select related WBS element"), cmd, Nothing, Nothing, "")
                Case "Copy"
                    ValueSelector.SelectValue(BO.PCM.WBIInfoList.GetWBIInfoList, Me, SatResourceProxy.ResStr("Select related WBS element"), cmd, Nothing, Nothing, "")
                Case "Delete"
                    If Me.BOExists Then
                        ' The status check runs before the confirmation, so if it throws, the
                        ' Catch shows the error and no dialog opens.
                        Me._FCV.CheckStatusBeforeEditing()
                        ' The current forecast is attached to the dialog, and DialogClosed later
                        ' deletes by that forecast's Id.
                        velvatix.UI.ConfirmDialog.Confirm1(cmd, Me._FCV, Me, SatResourceProxy.ResStr("Delete forecast value {0}?"), Me._FCV.ReferenceNo)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' The error is both shown and sent as a message, since routing may be reached from the
            ' menu.
            ConfirmDialog.ShowError(ex)
            SendMsg(ex) ' Can trigger from menu
        End Try
        ' The cursor is reset after every route, including a failed one.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        Return velvatix.BO.PCM.FCVInfoList.GetFCVInfoList
    End Function

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked against the trimmed id text box, not against the object held in
        ' _FCV.
        Return velvatix.BO.PCM.FCV.Exists(Me.IdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Unlike the Copy command, this clones in place without asking for a WBS element.
            Dim FCV As velvatix.BO.PCM.FCV = Me._FCV.CloneFCV
            Me._FCV = FCV
            Me.BindBO()
            Me.UIAmend()

        Catch ex As Exception
            SendMsg(ex) ' Can trigger from menu
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim sts As Boolean = False
        Try
            Me._FCV = velvatix.BO.PCM.FCV.NewFCV(Me.IdKryptonTextBox.Text.Trim)
            sts = True
            Me.BindBO()

        Catch ex As Exception
            SendMsg(ex) ' Can trigger from menu
        End Try
        Return sts
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim sts As Boolean = False
        Try
            Me._FCV = velvatix.BO.PCM.FCV.GetFCV(Me.IdKryptonTextBox.Text.Trim)
            sts = True
            Me.BindBO()

        Catch ex As Exception
            SendMsg(ex) ' Can trigger from menu
        End Try
        Return sts
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim sts As Boolean = False
        Try
            ' Deletes by the id box text; a failure is reported and returns False.
            velvatix.BO.PCM.FCV.DeleteFCV(Me.IdKryptonTextBox.Text.Trim)
            sts = True
        Catch ex As Exception
            SendMsg(ex) ' Can trigger from menu
        End Try
        Return sts
    End Function

    Private Function SaveFCV() As Boolean
        Dim sts As Boolean = False
        Try
            ' A budget code missing from the WBS dictionary skips the check; a Status of 2 only
            ' shows the warning, and the save goes on whatever the dialog returns.
            If BO.PCM.WBIInfoList.GetWBICodeDic.ContainsKey(_FCV.BudgetCode) Then
                Select Case BO.PCM.WBIInfoList.GetWBICodeDic.Item(_FCV.BudgetCode).Status
                    Case 2
                        velvatix.UI.ConfirmDialog.Confirm("Warning: the WBS element you are using is suspended")
                End Select
            End If

            ' ApplyEdit commits pending edits before Save, and the object Save returns replaces
            ' _FCV so the controls bind to the saved copy.
            Me._FCV.ApplyEdit()
            Me._FCV = Me._FCV.Save()
            sts = True
            Me.BindBO()

        Catch ex As Exception
            SendMsg(ex) ' Can trigger from menu
        End Try
        Return sts
    End Function

    Protected Overrides Sub BindBO()
        Me.FCVBindingSource.DataSource = Me._FCV
        ' The WBS fields below are filled by hand from GetWbsInfo rather than through the binding
        ' source, so they update only when BindBO runs.
        Me._specButtons.ExtendedDesc.Text = Me._FCV.WbsId
        Dim wbi As BO.PCM.WBIInfo = Me._FCV.GetWbsInfo
        Me.WbsCodeTextBox.Text = wbi.WbsCode
        Me.WBSNameTextBox.Text = wbi.WbsName
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.ReferenceNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Reverts pending edits on the bound forecast.
        Me._FCV.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return BO.PCM.FCVInfoList.GetMyReportDataset
    End Function
#End Region

#Region " Dialog closed "
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is ValueSelector Then
                Dim selector As ValueSelector = Sender
                If selector.Name = "Create" Then
                    If selector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' On OK with a selected id, a forecast for that WBS element is built,
                        ' presets are applied and amend mode starts. OK with an empty id does
                        ' nothing, and a cancel falls through without calling the base.
                        Dim id As String = selector.ReturnID
                        If Not String.IsNullOrEmpty(id) Then
                            Me._FCV = BO.PCM.FCV.NewForecastValue(id)
                            Me.BindBO()
                            Me.ApplyPreset()
                            Me.UIAmend()
                        End If
                        Exit Sub
                    End If

                ElseIf selector.Name = "Copy" Then
                    ' A cancelled Copy keeps the current forecast; on OK, with or without a
                    ' selection, a clone replaces it and amend mode starts.
                    If selector.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub
                    Dim id As String = selector.ReturnID
                    If String.IsNullOrEmpty(id) Then
                        Me._FCV = Me._FCV.CloneFCV()
                    Else
                        Me._FCV = Me._FCV.CloneFCV(id)
                    End If

                    Me.BindBO()
                    Me.UIAmend()
                    Exit Sub
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            ElseIf TypeOf Sender Is FinishDlg Then
                Dim dlg As FinishDlg = CType(Sender, FinishDlg)
                If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Try
                        ' The Finally refreshes even when MarkedAsDone fails, and the rethrown
                        ' exception reaches the outer Catch, which reports it through SendMsg.
                        Me._FCV.MarkedAsDone(dlg._FCV)
                    Catch ex As Exception
                        Throw
                    Finally
                        Me.RefreshUIPart()
                    End Try
                    Exit Sub
                End If

            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim cfd As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cfd.Name = "Delete" AndAlso cfd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Deletion uses the Id of the forecast attached when the dialog opened, not
                    ' the id text box.
                    Dim FCV As velvatix.BO.PCM.FCV = CType(cfd.GetAttachedData, velvatix.BO.PCM.FCV)
                    velvatix.BO.PCM.FCV.DeleteFCV(FCV.Id)
                    Me.Complete("Delete")
                    Exit Sub
                Else
                    ' Other confirm dialogs, and a declined delete, go to the base handling.
                    MyBase.DialogClosed(Sender, e)
                End If

            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' Any failure while handling a closed dialog is reported as a message and not
            ' rethrown.
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
