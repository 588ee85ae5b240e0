' Provides a Windows Forms editor screen for FTB business objects by overriding hooks of a generic
' base screen. The current object lives in the shared _obj field, which the _FTB property types.
' Each create, fetch, copy or save replaces that object and then calls BindBO, so the bound
' controls follow the new instance. Key operations take the id from FtbIdKryptonTextBox after
' trimming it. Errors are caught and passed to SendMsg, and the Boolean operations return True
' only when no exception occurred.
Imports velvatix.Helper

Partial Public Class FTBUI
    Inherits UIGenPart
#Region "Constructor, initialization and dispose"

  Public Overrides ReadOnly Property PartTitle() As String
    Get
      Return SatResourceProxy.ResStr("FTB")
    End Get
  End Property

#End Region

#Region "Screen Events"

  Private Property _FTB() As velvatix.BO.FTB
    Get
      Return CType(_obj, velvatix.BO.FTB)
    End Get
    Set(ByVal value As velvatix.BO.FTB)
      _obj = value
    End Set
  End Property

  Public Sub New(ByVal args As velvatixCmdArgs)
    InitializeComponent()
    _FTB = velvatix.BO.FTB.BlankFTB
    ' The blank FTB makes _obj non-null before GetBO is called on it. When args carries a
    ' non-empty ID, the object it returns replaces the blank one.
    If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
  End Sub

  Private Sub FTBUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    BindBO()
    Me.UIReset()
  End Sub

  Private Sub CommitCommand() Handles MyBase.onCommandCommit
    Dim command As Object = Me.WP.Tag
    ' In the DataAccept state the command is completed only after a successful save, so a failed
    ' save leaves the screen open. In any other state the command stored in WP.Tag is executed.
    If _state = State.DataAccept Then
      If Me.SaveFTB Then
        Complete(CStr(command))
      End If
    Else
      Execute(CStr(command))
    End If
  End Sub

#End Region

#Region "Screen Commands"

#Region "Invalidate Info List"
  Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
    Select Case cmd
      ' Only these commands change which FTB records exist or what they contain, so only they
      ' clear the cached info list. Any other command keeps it.
      Case "Create", "Delete", "Copy", "Amend"
        velvatix.BO.FTBInfoList.InvalidateCache()
    End Select
  End Sub
#End Region

#Region "BOExists"

  Protected Overrides Function BOExists() As Boolean
    Return velvatix.BO.FTB.Exists(FtbIdKryptonTextBox.Text.Trim)
  End Function

#End Region

#Region "Copy BO"
  Protected Overrides Sub Copy()
    Try
      ' The clone takes the id typed in the key box. The screen then switches to amend mode so the
      ' copy can be edited before it is saved.
      Dim newBO As velvatix.BO.FTB = _FTB.CloneFTB(FtbIdKryptonTextBox.Text.Trim)
      _FTB = newBO
      BindBO()
      Me.UIAmend()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub
#End Region

#Region "NewBO"
  Protected Overrides Function NewBO() As Boolean
    Dim ok As Boolean = False
    Try
      _FTB = velvatix.BO.FTB.NewFTB(FtbIdKryptonTextBox.Text.Trim)
      ok = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
#End Region

#Region "GetBO"
  Protected Overrides Function GetBO() As Boolean
    Dim ok As Boolean = False
    Try
      _FTB = velvatix.BO.FTB.GetFTB(FtbIdKryptonTextBox.Text.Trim)
      ok = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
#End Region

#Region "DeleteBO"
  Protected Overrides Function DeleteBO() As Boolean
    Dim ok As Boolean = False
    Try
      velvatix.BO.FTB.DeleteFTB(FtbIdKryptonTextBox.Text.Trim)
      ok = True
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
#End Region

#Region "Save FTB"
  Private Function SaveFTB() As Boolean
    Dim ok As Boolean = False
    Try
      ' ApplyEdit commits the pending edits before Save. Save returns the instance to keep, so
      ' _FTB is reassigned and rebound. Without this the controls would stay bound to the object
      ' from before the save.
      _FTB.ApplyEdit()
      _FTB = _FTB.Save()
      ok = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return ok
  End Function
#End Region


#Region "Bind BO"
  Protected Overrides Sub BindBO()
    FTBBindingSource.DataSource = _FTB
  End Sub
#End Region

#Region "Focus First Key Item"
  Protected Overrides Sub FocusFirstKey()
    FtbIdKryptonTextBox.Focus()
  End Sub
#End Region

#Region "Focus Data Fields"
  Protected Overrides Sub FocusDataFields()
    MaxLengthKryptonTextBox.Focus()
  End Sub
#End Region

#Region "CancelEdit"
  Protected Overrides Sub CancelEdit()
    _FTB.CancelEdit()
  End Sub
#End Region

#Region "Get My Report Dataset"
  Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of DataTable)
    Return BO.FTBInfoList.GetMyReportDataset()
  End Function
#End Region

#Region "Transfer In"
  Protected Overrides Sub TransferIn()
    Try
      ' The dialog works on the FtbId key and takes a blank FTB as its template.
      Dim ti As velvatix.UI.TIDL(Of velvatix.BO.FTB) = New velvatix.UI.TIDL(Of velvatix.BO.FTB)("FtbId", velvatix.BO.FTB.BlankFTB, SatResourceProxy.ResStr("TransferInPrompt"))
      ti.ShowDialog()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub
#End Region

  Private Sub lnkForeColor_LinkClicked(sender As Object, e As EventArgs) Handles lnkForeColor.LinkClicked
    Try
      If _FTB Is Nothing Then Exit Sub
      Using cd = New System.Windows.Forms.ColorDialog()
        ' FromHtml throws on text it cannot parse. The Catch below then reports the error and leaves
        ' the handler.
        cd.Color = System.Drawing.ColorTranslator.FromHtml(_FTB.ForeColor)
        If cd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
          _FTB.ForeColor = System.Drawing.ColorTranslator.ToHtml(cd.Color)
        End If
        ' These two lines run whether or not the dialog was accepted, so both preview boxes take
        ' the dialog's current colour.
        Me.ForeColorKryptonTextBox.ForeColor = cd.Color
        Me.BackGroundColorKryptonTextBox.ForeColor = cd.Color
      End Using
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

  Private Sub lnkBackColor_LinkClicked(sender As Object, e As EventArgs) Handles lnkBackColor.LinkClicked
    Try
      If _FTB Is Nothing Then Exit Sub
      Using cd = New System.Windows.Forms.ColorDialog()
        ' As with the fore colour, stored text that FromHtml cannot parse throws and is reported
        ' through SendMsg.
        cd.Color = System.Drawing.ColorTranslator.FromHtml(_FTB.BackGroundColor)
        If cd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
          _FTB.BackGroundColor = System.Drawing.ColorTranslator.ToHtml(cd.Color)
          ' Unlike the fore colour, the previews change only when the dialog returns OK.
          Me.BackGroundColorKryptonTextBox.BackColor = cd.Color
          Me.ForeColorKryptonTextBox.BackColor = cd.Color
        End If
      End Using
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

#End Region

End Class
