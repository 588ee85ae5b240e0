' Shows one MCT record in an editable part: a bound text box holds the template code, and an HTML
' editor holds the body. The record comes from the constructor's id or from the code typed in the
' box. CommitCommand either saves, while accepting data, or runs a command and then clears the
' list cache. The editor is not bound, so BindBO and SaveMCT copy the body in and out by hand. Its
' ReadOnly flag is set in the reset, amend and refresh overrides.
Imports velvatix.Helper

Namespace Mail
Public Class MCTUI
  Inherits velvatix.UI.UIGenPart

#Region " Implementation"

  Public Overrides ReadOnly Property PartTitle As String
    Get
      Return SatResourceProxy.ResStr("MCT")
    End Get
  End Property

  Public Overrides Function GetIdValue() As Object
    Return "MCT"
  End Function

  ''' <summary>
  ''' Typed view of the base class's _obj, so this part and the base share one object; assigning it
  ''' does not rebind, so BindBO must follow.
  ''' </summary>
  Private Property _MCT As BO.Mail.MCT
    Get
      Return _obj
    End Get
    Set(value As BO.Mail.MCT)
      _obj = value
    End Set
  End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Blank first, so an empty id or a failed GetMCT (only logged) still leaves an object to
        ' bind.
        _MCT = BO.Mail.MCT.BlankMCT()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _MCT = BO.Mail.MCT.GetMCT(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

#End Region

#Region " Events"

  Private Sub MCTUI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    BindBO()
    UIReset()
  End Sub

#End Region

#Region " State Machine"

  ' pass through to Exec or Complete as appropriate
  Private Sub CommitCommand() Handles Me.onCommandCommit
    Dim cmd = WP.Tag
    If _state = State.DataAccept Then
      ' A failed save exits without completing, so the command stays open for the user to correct.
      If SaveMCT() Then Complete(CStr(cmd)) Else Exit Sub ' user must correct info
    Else
      Execute(cmd)
      ' Only these four commands clear the cached MCT list; other commands keep it.
      If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
        BO.Mail.MCTInfoList.InvalidateCache()
      End If
    End If
  End Sub

  Protected Overrides Sub UIAmend()
    MyBase.UIAmend()
    ' The editor is outside the binding, so its ReadOnly flag is toggled here by hand.
    HtmlEditor1.ReadOnly = False
  End Sub

  Protected Overrides Sub UIReset()
    MyBase.UIReset()
    HtmlEditor1.ReadOnly = True
  End Sub

  Public Overrides Sub RefreshUIPart()
    MyBase.RefreshUIPart()
    HtmlEditor1.ReadOnly = True
  End Sub

#End Region

#Region " BO Specifics"

  Protected Overrides Function BOExists() As Boolean
    ' The key is the trimmed box text, so " A1 " checks "A1".
    Return BO.Mail.MCT.Exists(TemplateCodeKryptonTextBox.Text.Trim)
  End Function

  Protected Overrides Sub Copy()
    Try
      Dim newObj = _MCT.CloneMCT(TemplateCodeKryptonTextBox.Text.Trim)
      _MCT = newObj
      BindBO()
      ' The clone enters amend mode so it can be edited before saving.
      UIAmend()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

  Protected Overrides Function NewBO() As Boolean
    ' Stays False on any exception; SendMsg reports the error instead of throwing.
    NewBO = False
    Try
      _MCT = BO.Mail.MCT.NewMCT(TemplateCodeKryptonTextBox.Text.Trim)
      NewBO = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Function

  Protected Overrides Function GetBO() As Boolean
    GetBO = False
    Try
      _MCT = BO.Mail.MCT.GetMCT(TemplateCodeKryptonTextBox.Text.Trim)
      GetBO = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Function

  Protected Overrides Function DeleteBO() As Boolean
    DeleteBO = False
    Try
      BO.Mail.MCT.DeleteMCT(TemplateCodeKryptonTextBox.Text.Trim)
      DeleteBO = True
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Function

  Private Function SaveMCT() As Boolean
    SaveMCT = False
    Try
      ' Copy the editor's body in first, then ApplyEdit, then keep the object that Save returns.
      _MCT.SetBody(HtmlEditor1.Html)
      _MCT.ApplyEdit()
      _MCT = _MCT.Save()
      SaveMCT = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Function

  Protected Overrides Sub BindBO()
    MCTBindingSource.DataSource = _MCT
    ' The body needs its own assignment because the editor is not bound.
    HtmlEditor1.Html = _MCT.GetBody()
  End Sub

  Protected Overrides Sub FocusFirstKey()
    TemplateCodeKryptonTextBox.Focus()
  End Sub
  Protected Overrides Sub FocusDataFields()
    HtmlEditor1.Focus()
  End Sub

  Protected Overrides Sub CancelEdit()
    ' Only the object's edits are cancelled; the editor is not reloaded here.
    _MCT.CancelEdit()
  End Sub

#End Region

#Region " Reporting"
  Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
    Return BO.Mail.MCTInfoList.GetMyReportDataset()
  End Function
#End Region

#Region " Transfer"

  Protected Overrides Sub TransferIn()
    Try
      Dim frm As New TIDL(Of BO.Mail.MCT)("TemplateCode", BO.Mail.MCT.BlankMCT, SatResourceProxy.ResStr("TransferInPrompt"))
      frm.ShowDialog()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

#End Region

End Class
End Namespace
