' A UIGenPart screen that edits a single BO.FA.AA record identified by the asset code and sub-code
' typed into two text boxes. The base class drives the command flow and calls the overrides here
' to create, fetch, copy or delete a record through BO.FA.AA's shared methods. Each override that
' loads a record replaces _AA and calls BindBO so the binding source shows it. Failures are passed
' to SendMsg and make the override return False. The cached AAInfoList is invalidated after
' commands that add or remove records, and before reporting or transfer-in.
Imports velvatix.Helper


Namespace FA
Public Class AAUI
    Inherits UIGenPart

    ''' <summary>
    ''' Typed view over the base class's _obj field. Assigning it does not refresh the controls, so
    ''' every replacement is followed by BindBO.
    ''' </summary>
    Private Property _AA() As BO.FA.AA
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.FA.AA)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _AA = BO.FA.AA.BlankAA()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' GetBO is called on the blank instance. If it fails, the error is only logged and
                ' the blank record stays bound.
                _AA = _AA.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub AAUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim command = Me.WP.Tag
        ' In the DataAccept state the command completes only when the save succeeds. A failed save
        ' skips Complete, so the command stays pending.
        If _state = UIGenPart.State.DataAccept Then
            If SaveAA() Then
                Complete(command)
            End If
        Else
            Execute(command)
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these three exact, case-sensitive command names change which records exist, so only
        ' they invalidate the cached list.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then BO.FA.AAInfoList.InvalidateCache()
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return BO.FA.AA.Exists(Me.AssetCodeTextBox.Text.Trim(), Me.AssetSubCodeTextBox.Text.Trim())
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The copy takes its new keys from the text boxes. If cloning throws, _AA and the
            ' binding are left unchanged.
            Dim _new As BO.FA.AA = _AA.CloneAA(Me.AssetCodeTextBox.Text.Trim(), Me.AssetSubCodeTextBox.Text.Trim())
            _AA = _new
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
            Exit Sub
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            _AA = BO.FA.AA.NewAA(Me.AssetCodeTextBox.Text.Trim(), Me.AssetSubCodeTextBox.Text.Trim())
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
            _AA = BO.FA.AA.GetAA(Me.AssetCodeTextBox.Text.Trim(), Me.AssetSubCodeTextBox.Text.Trim())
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
            BO.FA.AA.DeleteAA(Me.AssetCodeTextBox.Text.Trim(), Me.AssetSubCodeTextBox.Text.Trim())
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Private Function SaveAA() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits pending bound edits before Save writes the record. BindBO then
            ' refreshes the controls.
            _AA.ApplyEdit()
            _AA.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        Me.AABindingSource.DataSource = _AA
    End Sub
    Protected Overrides Sub FocusFirstKey()
        Me.AssetCodeTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.LookupTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _AA.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared first so the report lists current records. The shredder flattens
        ' the list into one DataTable.
        BO.FA.AAInfoList.InvalidateCache()
        Dim lst As System.Collections.Generic.List(Of BO.FA.AAInfo) = BO.FA.AAInfoList.GetAAInfoList().ToList
        Dim shredder As New BO.ObjectShredder(Of BO.FA.AAInfo)()
        Dim col1 As New System.Collections.Generic.List(Of System.Data.DataTable)()
        col1.Add(shredder.Shred(lst, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return col1
    End Function
    Protected Overrides Sub TransferIn()
        Try
            BO.FA.AAInfoList.InvalidateCache()
            ' The dialog gets the two key property names and a blank template record. The cache
            ' was cleared just before, so imported records will show.
            Using uix = New UI.TIDL(Of BO.FA.AA)(New String() {"AssetCode", "AssetSubCode"}, BO.FA.AA.BlankAA(), SatResourceProxy.ResStr("TransferInPrompt"))
                uix.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
