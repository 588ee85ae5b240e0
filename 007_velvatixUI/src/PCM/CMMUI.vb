' A screen for looking up, creating, amending, copying, deleting, approving, versioning and
' printing one commitment, keyed by order number and line number. The commitment sits in the
' inherited _obj field and is reached through _CMM. Load binds it, and each method that replaces
' it calls BindBO afterwards so the binding source follows it. Commands arrive at RouteCommand,
' which stores them in WP.Tag. Dialogs it opens answer through DialogClosed, and a commit either
' saves and completes the stored command or executes it. The key boxes on screen feed BOExists,
' NewBO, GetBO and DeleteBO.
Imports System.ComponentModel
Imports velvatix.Helper
Imports velvatix.BO.PCM

Namespace PCM
Public Class CMMUI

#Region "Web Form Designer Variables"

#End Region

#Region " = = = = == Form = = = = "
  Public Overrides ReadOnly Property PartTitle() As String
    Get
      Return SatResourceProxy.ResStr("Commitment")
    End Get
  End Property

  Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
    Get
      Return velvatixRes.ResImg("Commitment", False, Nothing)
    End Get
  End Property
  'define the BO
  Private Shadows Property _CMM() As BO.PCM.CMM
    Get
      ' DirectCast throws if _obj holds anything other than a commitment.
      Return DirectCast(_obj, BO.PCM.CMM)
    End Get
    Set(ByVal Value As BO.PCM.CMM)
      _obj = Value
    End Set
  End Property

  ''' <summary>Set where the screen is opened with a commitment to amend; a successful save clears it.</summary>
  Private _OpenInAmendMode As Boolean

  ''' <summary>
  ''' Opens the commitment handed on, for amending (as the inquiry hands a new or chosen one on), or
  ''' the one the id names (order:line); a blank one otherwise.
  ''' </summary>
  Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
    InitializeComponent()
    ' A blank commitment is set first, so _CMM is not Nothing when args is Nothing or the lookup
    ' below fails.
    _CMM = BO.PCM.CMM.NewCMM(String.Empty, 0)
    If args Is Nothing Then Return
    If TypeOf args.BO Is BO.PCM.CMM Then
      _CMM = CType(args.BO, BO.PCM.CMM)
      _OpenInAmendMode = True
    ElseIf Not String.IsNullOrEmpty(args.ID) Then
      Try
        Dim keys As String() = (args.ID.Trim & ":0").Split(":"c)
        _CMM = BO.PCM.CMM.GetCMM(keys(0), CInt(keys(1)))
      Catch ex As Exception
        velvatix.Helper.TextLogger.Log(ex)
      End Try
    End If
  End Sub

  Private Sub CMMUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    BindBO()
    UIReset()
    'set the images and text of the Labels
    Me.WBSLink.Image = velvatixRes.ResImg("miniLookup", False, Nothing)
    Me.WBSLink.Text = String.Empty
    Me.WBSLink.TabStop = False

    DecorateLabels()

    ' Amend mode at load comes only from a commitment object handed on in args.
    If _OpenInAmendMode Then
      UIAmend()
    Else
      UIReset()
    End If
  End Sub

  'decorates the labels with the names defined in the system
  Private Sub DecorateLabels()
    ' A label keeps its designer text when the system defines no name for its key.
    If LabelInfo.HasLabel("CmmV1") Then
      Me.Value1Label.Text = LabelInfo.GetLabel("CmmV1")
    End If
    If LabelInfo.HasLabel("CmmV2") Then
      Me.Value2Label.Text = LabelInfo.GetLabel("CmmV2")
    End If
    If LabelInfo.HasLabel("CmmV3") Then
      Me.Value3Label.Text = LabelInfo.GetLabel("CmmV3")
    End If
    If LabelInfo.HasLabel("CmmV4") Then
      Me.Value4Label.Text = LabelInfo.GetLabel("CmmV4")
    End If
    If LabelInfo.HasLabel("CmmV5") Then
      Me.Value5Label.Text = LabelInfo.GetLabel("CmmV5")
    End If
  End Sub

  Public Overrides Sub RefreshUIPart()
    ' The reload uses the keys typed on screen, and it is skipped while amending so unsaved edits
    ' are not overwritten.
    If (_OpenInAmendMode = False AndAlso BOExists()) Then
      GetBO()   '--refresh BO only
    End If

  End Sub

  Protected Overrides Sub UIDefineCriteria()

    If _uiStage = PartStages.NEW_BO_DEFINE_KEY Then

    End If
    MyBase.UIDefineCriteria()

    ' After the base sets up key entry, the line key starts at 0.
    PoLineKryptonTextBox.Text = 0
  End Sub

  Protected Overrides Sub UIAmend()

    ' A new commitment may be amended although its key is not stored yet; an existing one must
    ' still be found by its screen keys.
    If Not _CMM Is Nothing AndAlso _CMM.IsNew Then

    Else
      If Not BOExists() Then Exit Sub  '--forbid Amend mode if _CMM not exist
    End If

    MyBase.UIAmend()

    ' An approved commitment is put straight back to the reset state after the base enters amend
    ' mode, so it cannot be edited.
    If _CMM.ApprStatus = "Approved" Then
      UIReset()
      SendMsg(SatResourceProxy.ResStr("Commitment has been approved"))
    End If
  End Sub

#End Region

#Region " = = = == CMD = = = == "

  Private Sub CommitCommand() Handles Me.onCommandCommit
    ' RouteCommand keeps the last command but the WBS lookup in WP.Tag. Committing completes that
    ' same command.
    Dim cmd = WP.Tag
    ' If the save fails, the command is not completed, and SaveCMM has already shown the error.
    If _state = State.DataAccept Then
      If SaveCMM() Then
        Complete(CStr(cmd))
        _OpenInAmendMode = False
      End If
    Else
      Execute(CStr(cmd))
    End If
  End Sub


  Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
    ' The list cache is cleared only for commands that change stored commitments.
    If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
      CMMInfoList.InvalidateCache()
    End If
  End Sub

  Protected Overrides Sub RouteCommand(ByVal cmd As String)
    If cmd <> "WBSSelect" Then WP.Tag = cmd   '--changes the command

    Try
      Select Case cmd

        Case "WBSSelect"
          BudgetCodeKryptonTextBox.Select()
          ' The selector is named "WBSSelect"; DialogClosed matches that name and writes the
          ' chosen WBS code into the budget code box.
          ValueSelector.SelectValue(WBIInfoList.GetWBIInfoList, Me, SatResourceProxy.ResStr("Select WBS"), "WBSSelect", Nothing, Nothing, "")

        Case "Approve"
          ' Approval is skipped without a message when the key is not stored or the commitment is
          ' already approved.
          If Not BOExists() Then Exit Select
          If _CMM.ApprStatus = "Approved" Then Exit Select

          ' DialogClosed approves with the dialog's notes when it closes with OK.
          Using dlg As New ApprovalDlg(Me)
            AddHandler dlg.FormClosing, AddressOf DialogClosed
            dlg.ShowDialog()
          End Using

        Case "Copy"

          _CMM = _CMM.CloneCMM
          BindBO()
          UIAmend()

        Case "NewRevision"
          ' The "1" or "2" suffix tells DialogClosed which question was asked. For "1", OK means
          ' stop, so a version is made only on cancel.
          If _CMM.ApprStatus <> "Approved" Then
            ConfirmDialog.Confirm1(cmd & "1", _CMM, Me, SatResourceProxy.ResStr("This commitment is not approved yet. Amend it is better than create a new version. Stop creation a new version?"))
          Else
            ConfirmDialog.Confirm1(cmd & "2", _CMM, Me, SatResourceProxy.ResStr("Create a new version of PO/SO {0}?"), _CMM.PoNo)
          End If

        Case "Amend"
          ' If this check throws, the catch below shows the message and the base amend never runs.
          _CMM.CheckStatusBeforeEditing()
          MyBase.RouteCommand(cmd)

        Case "Delete"
          If Not BOExists() Then Exit Select
          _CMM.CheckStatusBeforeEditing()

          ' The delete itself happens in DialogClosed after OK.
          ConfirmDialog.Confirm(cmd, _CMM, Me, SatResourceProxy.ResStr("Delete Commitment {0} - Line {1}?"), _CMM.PoNo, _CMM.PoLine)

        Case "ExcelF", "Print"
          Me.FlexcelOutput(cmd)

        Case Else
          MyBase.RouteCommand(cmd)

      End Select

    Catch ex As Exception
      SendMsg(ex)
    End Try
    ' The cursor is reset after every command, errors included, because the catch does not
    ' rethrow.
    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
  End Sub


  Private Sub FlexcelOutput(ByVal cmd As String)
    ' The template name comes from the type, for example "velvatix.BO.PCM.CMM.Form".
    Dim rptName As String = GetType(CMM).ToString & ".Form"    '--current

    If String.IsNullOrEmpty(rptName) Then
      SendMsg(SatResourceProxy.ResStr("Contract template is not defined"))
      Exit Sub
    End If

    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
    ' The same tables feed both the print and the Excel output.
    Dim dss As List(Of DataTable) = _CMM.GetMyReportDataset

    If cmd = "Print" Then
      ' Print hands the template name and tables on as a "DGUI" command. ExcelF builds a file from
      ' the same template and opens it.
      Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = rptName, .Data = dss})

    ElseIf cmd = "ExcelF" Then
      Dim fn = BO.FlexelReporter.CreateReport(dss, rptName, Nothing)
      Process_Start(fn)
      SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rptName)
    End If
    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
  End Sub

#End Region

#Region " == BO methods == "
  Protected Overrides Function BOExists() As Boolean
    ' True when the order and line typed on screen already exist in the store.
    Return CMM.KeyDuplicated( _
    PoNoKryptonTextBox.Text.Trim, _
    PoLineKryptonTextBox.Text.Trim.ToInteger _
    )
  End Function

  Protected Overrides Sub Copy()
    Try
      Dim newBO = _CMM.CloneCMM
      _CMM = newBO
      BindBO()
      UIAmend()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub
  Protected Overrides Function NewBO() As Boolean
    Dim ok As Boolean = False
    Try
      ' The new commitment takes its keys from the screen, not from the current object.
      _CMM = CMM.NewCMM(PoNoKryptonTextBox.Text.Trim, PoLineKryptonTextBox.Text.Trim.ToInteger)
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
      ' CInt throws on non-numeric line text. The message is shown, False is returned and _CMM
      ' keeps its previous object.
      _CMM = CMM.GetCMM(PoNoKryptonTextBox.Text.Trim, CInt(PoLineKryptonTextBox.Text.Trim))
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
      ' Deletes by the screen keys, unlike the confirmed delete in DialogClosed, which uses the
      ' object's keys.
      CMM.DeleteCMM(PoNoKryptonTextBox.Text.Trim, CInt(PoLineKryptonTextBox.Text.Trim))
      ok = True
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
  Private Function SaveCMM() As Boolean
    Dim ok As Boolean = False
    Try
      If WBIInfoList.GetWBICodeDic.ContainsKey(_CMM.BudgetCode) Then
        Dim wbi = WBIInfoList.GetWBICodeDic.Item(_CMM.BudgetCode)
        Dim status As Integer = wbi.Status
        ' A suspended WBS element (status 2) only raises a warning; the save still goes ahead.
        If status = 2 Then
          ConfirmDialog.Confirm(SatResourceProxy.ResStr("Warning: the WBS element you are using is suspended"))
        End If
      End If
      ' ApplyEdit commits the bound edits before Save. The object Save returns replaces _CMM and
      ' is rebound.
      _CMM.ApplyEdit()
      _CMM = _CMM.Save()
      ok = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
  Protected Overrides Sub BindBO()
    CMMBindingSource.DataSource = _CMM
  End Sub

  Protected Overrides Sub FocusFirstKey()
    PoNoKryptonTextBox.Focus()
  End Sub

  Protected Overrides Sub FocusDataFields()
    BudgetCodeKryptonTextBox.Focus()
  End Sub

  Protected Overrides Sub CancelEdit()
    ' Discards the pending edits on the current commitment.
    _CMM.CancelEdit()
  End Sub

  Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
    ' The report tables come from the commitment list, not from the commitment on screen.
    Return CMMInfoList.GetMyReportDataset
  End Function
#End Region

#Region " = = = == Controls = = = == "

#End Region

#Region "ClickEvents"


  'handles the lookup for the WBS
  Private Sub WBSLink_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles WBSLink.LinkClicked
    ' No lookup while the budget code is read-only, so a chosen value cannot overwrite a locked
    ' field.
    If Me.BudgetCodeKryptonTextBox.ReadOnly Then Exit Sub
    RouteCommand("WBSSelect")
  End Sub

  Private Sub BudgetCodeKryptonTextBox_KeyDown(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles BudgetCodeKryptonTextBox.KeyPress
    ' Typing "t" in an editable budget code box opens the WBS lookup.
    If e.KeyChar = "t"c AndAlso Not Me.BudgetCodeKryptonTextBox.ReadOnly Then
      RouteCommand("WBSSelect")
    End If
  End Sub


#End Region

#Region "DialogClose"
  Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
    If Sender Is Nothing Then Exit Sub
    Try
      If TypeOf Sender Is ValueSelector Then
        Dim dlg As ValueSelector = DirectCast(Sender, ValueSelector)
        If dlg.Name = "WBSSelect" Then
          If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            Dim WbiID As String = dlg.ReturnID
            If WBIInfoList.GetWBIDic.ContainsKey(WbiID) Then
              Me.BudgetCodeKryptonTextBox.Text = WBIInfoList.GetWBIDic.Item(WbiID).WbsCode
            End If
            ' After OK, the base handler is skipped. An id missing from the dictionary leaves the
            ' budget code unchanged.
            Exit Sub
          End If
        Else
          ' Selectors with other names are handled by the base.
          MyBase.DialogClosed(Sender, e)
        End If
      ElseIf TypeOf Sender Is ApprovalDlg Then
        Dim dlg As ApprovalDlg = DirectCast(Sender, ApprovalDlg)
        If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
          _CMM.Approve(dlg.NotesTextBox.Text)
          ' RefreshUIPart reloads the approved state only when the screen is not amending.
          RefreshUIPart()
        End If
      ElseIf TypeOf Sender Is ConfirmDialog Then
        Dim dlg As ConfirmDialog = DirectCast(Sender, ConfirmDialog)

        Select Case dlg.Name
          Case "NewRevision1"
            ' OK answers "stop creation?", so it returns without creating a version.
            If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then Exit Sub
            Dim newVer = _CMM.NewVersion
            ' NewVersion returns the version number. GetBO then reloads by the screen keys and
            ' rebinds before the message reads PoNo.
            GetBO()
            UIReset()
            SendMsg(SatResourceProxy.ResStr("New version# {0} of PO/SO {1} has been created"), newVer, _CMM.PoNo)

          Case "NewRevision2"
            If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
              Dim newVer = _CMM.NewVersion
              GetBO()
              UIReset()
              SendMsg(SatResourceProxy.ResStr("New version# {0} of PO/SO {1} has been created"), newVer, _CMM.PoNo)
            End If

          Case "Delete"
            If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
              ' Deletes by the object's keys; Complete then finishes the delete command.
              CMM.DeleteCMM(_CMM.PoNo, _CMM.PoLine)
              Complete("Delete")
            End If

          Case Else
            MyBase.DialogClosed(Sender, e)
        End Select
      Else
        MyBase.DialogClosed(Sender, e)
      End If
    Catch ex As Exception
      ' Errors from any dialog follow-up, including deletes and approvals, are shown as messages
      ' rather than raised.
      SendMsg(ex)
    End Try
  End Sub

#End Region

End Class
End Namespace
