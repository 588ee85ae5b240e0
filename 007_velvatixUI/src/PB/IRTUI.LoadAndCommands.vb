' Drives an item-template editing screen over an IRT business object, which is stored in the base
' class's _obj field and reached through the typed _IRT property. On load it binds that object to
' IRTBindingSource, resets the UI and relabels the account and base-price controls from LBLInfo.
' The base class calls the overridden hooks, and each one keys the record by the trimmed
' ItemTemplateTextBox text. Each hook that replaces _IRT then calls BindBO so the form shows the
' new instance. Commit either saves accepted data or runs the command held in WP.Tag, clearing the
' IRTInfoList cache after commands that change stored data.
Imports velvatix.BO.PB
Imports velvatix.Helper
Imports velvatix.BO.PO

Namespace PB
  Partial Public Class IRTUI
    Inherits UIGenPart
    
    Public Overrides ReadOnly Property PartTitle As String
      Get
        Return SatResourceProxy.ResStr("IRT")
      End Get
    End Property

    ''' <summary>
    ''' The getter casts _obj, so anything other than an IRT stored in _obj makes reads throw
    ''' InvalidCastException.
    ''' </summary>
    Private Property _IRT As IRT
      Get
        Return DirectCast(_obj, IRT)
      End Get
      Set(value As IRT)
        _obj = value
      End Set
    End Property

    ''' <summary>Opens on a blank item template; the key entered picks the record.</summary>
    Public Sub New()
      InitializeComponent()
      _IRT = IRT.BlankIRT()
    End Sub

    Private Sub IRTUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      BindBO()
      UIReset()
      ' make sure any data changed in other parts is reflected here when we come back
      LBLInfo.InvalidateCache()
      ' Labels are read only after InvalidateCache, so label text changed in other parts shows on
      ' return.
      DecorateAccounts()
      DecorateCosts()
    End Sub

    Private Sub DecorateAccounts()
      GliAccount1.Text = LBLInfo.GetLabel("AccntCode1")
      GliAccount2.Text = LBLInfo.GetLabel("AccntCode2")
      GliAccount3.Text = LBLInfo.GetLabel("AccntCode3")
      GliAccount4.Text = LBLInfo.GetLabel("AccntCode4")
      GliAccount5.Text = LBLInfo.GetLabel("AccntCode5")
      GliAccount6.Text = LBLInfo.GetLabel("AccntCode6")
      GliAccount7.Text = LBLInfo.GetLabel("AccntCode7")
      GliAccount8.Text = LBLInfo.GetLabel("AccntCode8")
    End Sub

    Private Sub DecorateCosts()
      BASEPRICE1.Text = LBLInfo.GetLabel("BasePrice1")
      BASEPRICE2.Text = LBLInfo.GetLabel("BasePrice2")
      BASEPRICE3.Text = LBLInfo.GetLabel("BasePrice3")
      BASEPRICE4.Text = LBLInfo.GetLabel("BasePrice4")
    End Sub

#Region "Commands"

    Private Sub CommitCommand() Handles Me.onCommandCommit
      ' The command name stays an Object, so the comparisons below are late-bound string
      ' comparisons.
      Dim s As Object = WP.Tag
      ' Complete runs only when SaveIRT returns True, so a failed save keeps the screen open with
      ' its error already reported.
      If _state = State.DataAccept Then
        ' we are accepting data from a fetch or create
        If Me.SaveIRT() Then Me.Complete(CStr(s))
      Else
        Execute(CStr(s))
        ' Only these four commands invalidate IRTInfoList; any other command leaves the cached
        ' list untouched.
        If _
          s = "Create" OrElse _
          s = "Delete" OrElse _
          s = "Copy" OrElse _
          s = "Amend" Then
          ' some operation that changes the stored data
          IRTInfoList.InvalidateCache()
        End If
      End If
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
      Try
        ' Errors from tab paging or the base routing are reported through SendMsg instead of
        ' propagating.
        Select Case cmd
          Case "PageDown"
            TabControlExtension.SelectNextPage(IRTNavigator, True)
          Case "PageUp"
            TabControlExtension.SelectPreviousPage(IRTNavigator, True)
          Case Else
            MyBase.RouteCommand(cmd) ' give up control
        End Select
      Catch ex As Exception
        SendMsg(ex)
      End Try
    End Sub

#End Region

#Region "BO Level"


#Region "BO Access"

    Protected Overrides Function BOExists() As Boolean
      Return IRT.Exists(ItemTemplateTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
      Try
        ' The copy is built from the current object with the key taken from the text box, then
        ' bound before UIAmend.
        Dim newobj As IRT = _IRT.CloneIRT(ItemTemplateTextBox.Text.Trim)
        _IRT = newobj
        BindBO()
        ' don't need to call your super since Copy calls BO New level, and we have done all the work
        UIAmend()
      Catch ex As Exception
        SendMsg(ex)
      End Try
    End Sub


    Protected Overrides Function NewBO() As Boolean
      Dim flag As Boolean = False
      Try
        _IRT = IRT.NewIRT(ItemTemplateTextBox.Text.Trim)
        ' The flag is set before BindBO, so an exception raised while binding is reported but the
        ' method still returns True.
        flag = True
        BindBO()
      Catch ex As Exception
        SendMsg(ex)
      End Try
      Return flag
    End Function

    Protected Overrides Function GetBO() As Boolean
      Dim flag As Boolean = False
      Try
        _IRT = IRT.GetIRT(ItemTemplateTextBox.Text.Trim)
        flag = True
        BindBO()
      Catch ex As Exception
        SendMsg(ex)
      End Try
      Return flag
    End Function

    Protected Overrides Function DeleteBO() As Boolean
      Dim flag As Boolean = False
      Try
        ' Deletion neither replaces _IRT nor rebinds, so the deleted object stays bound to the
        ' form.
        IRT.DeleteIRT(ItemTemplateTextBox.Text.Trim)
        flag = True
      Catch ex As Exception
        SendMsg(ex)
      End Try
      Return flag
    End Function

    Private Function SaveIRT() As Boolean
      Dim flag As Boolean = False
      Try
        ' ApplyEdit commits pending edits before Save, and the object Save returns replaces _IRT
        ' and is rebound so later edits go to it.
        _IRT.ApplyEdit()
        _IRT = DirectCast(_IRT.Save(), IRT)
        flag = True
        BindBO()
      Catch ex As Exception
        SendMsg(ex)
      End Try
      Return flag
    End Function

#End Region

    Protected Overrides Sub BindBO()
      IRTBindingSource.DataSource = _IRT
    End Sub

    Protected Overrides Sub FocusFirstKey()
      ItemTemplateTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
      ItemTemplateNameKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
      _IRT.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
      Return IRTInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
      Try
        ' The dialog gets a blank IRT and the "ItemTemplate" name, and Using disposes it once the
        ' modal dialog closes.
        Using d As New TIDL(Of IRT)("ItemTemplate", IRT.BlankIRT, SatResourceProxy.ResStr("TransferInPrompt"))
          d.ShowDialog()
        End Using
      Catch ex As Exception
        SendMsg(ex)
      End Try
    End Sub

#End Region

  End Class
End Namespace
