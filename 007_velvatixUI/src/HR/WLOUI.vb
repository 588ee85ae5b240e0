' A Windows form part that views and edits one WLO record, which a shared base form drives through
' its command hooks. The constructor loads the record named by the arguments, or a blank one, and
' Load binds it to WLOBindingSource. Load then opens a new record in amend mode and an existing
' one through UIReset. The New, Get, Delete and Copy hooks all key on the trimmed text of
' WloIdKryptonTextBox. Whenever the form's record is replaced, BindBO is called again so the
' controls show the new instance.
Namespace HR
Public Class WLOUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("WLO")
        End Get
    End Property

    Private Property _WLO() As velvatix.BO.HR.WLO
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.HR.WLO)
            _obj = value
        End Set
End Property

''' <summary>
''' Opens on the working location the arguments name, else on a blank one.
''' </summary>
Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
    InitializeComponent()
    _WLO = velvatix.BO.HR.WLO.BlankWLO
    ' The blank record is assigned first so GetBO has an instance to call on; with no arguments or
    ' an empty ID the form stays on that blank record.
    If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
End Sub

    Private Sub WLOUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()

        If _WLO.IsNew Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' The command is read once here so the same value reaches Complete after a save, or
        ' Execute otherwise.
        Dim cmd = WP.Tag
        If _state = velvatix.UI.UIGenPart.State.DataAccept Then
            If SaveWLO() Then
                Complete(cmd)
            End If
            ' On a failed save the method stops here, so Execute never runs, Complete is skipped
            ' and the error has already been reported by SaveWLO.
            Exit Sub
        End If
        Execute(cmd)
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only these four commands change the set of records, so only they clear the cached
            ' info list.
            Case "Create", "Delete", "Copy", "Amend"
                velvatix.BO.HR.WLOInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.HR.WLO.Exists(WloIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key now typed, and the form switches to amend mode so the copy
            ' can be edited before it is saved.
            Dim WLO = _WLO.CloneWLO(WloIdKryptonTextBox.Text.Trim)
            _WLO = WLO
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' If creation throws, ret stays False and BindBO is skipped, so the controls keep the
            ' previous record.
            _WLO = velvatix.BO.HR.WLO.NewWLO(WloIdKryptonTextBox.Text.Trim)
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
            _WLO = velvatix.BO.HR.WLO.GetWLO(WloIdKryptonTextBox.Text.Trim)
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
            velvatix.BO.HR.WLO.DeleteWLO(WloIdKryptonTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveWLO() As Boolean
        Dim ret As Boolean = False
        Try
            _WLO.ApplyEdit()
            ' Save returns the stored object, and BindBO rebinds it because the binding source
            ' still holds the old instance; ApplyEdit commits pending edits first.
            _WLO = _WLO.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Sub BindBO()
        WLOBindingSource.DataSource = _WLO
    End Sub

    Protected Overrides Sub FocusFirstKey()
        WloIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WLO.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return velvatix.BO.HR.WLOInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog keys on the "WloId" field and is given a blank WLO; Using
            ' disposes it once it closes.
            Using TI As New velvatix.UI.TIDL(Of velvatix.BO.HR.WLO)("WloId", velvatix.BO.HR.WLO.BlankWLO, Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                TI.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
