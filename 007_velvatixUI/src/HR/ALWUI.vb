' A form part that edits one allowance record, identified by the pair of values typed into the
' CtrNo and AllowanceCode boxes. The record is kept in the base class's _Obj and reached through
' the typed _ALW wrapper, and ALWBindingSource shows whichever object _ALW holds. The create,
' fetch, delete, copy and key-check steps are overrides of the base's hooks, and each reads both
' trimmed key boxes. A commit either saves the edited record or runs the pending command.
Imports velvatix.BO.HR

Namespace HR
Public Class ALWUI
    Inherits UIGenPart

#Region " WebGUI Generated Code "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("ALW")
        End Get
    End Property

    Private Property _ALW() As velvatix.BO.HR.ALW
        Get
            Return CType(_Obj, velvatix.BO.HR.ALW)
        End Get
        Set(ByVal Value As velvatix.BO.HR.ALW)
            _Obj = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the allowance the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _ALW = velvatix.BO.HR.ALW.BlankALW
        ' VB names ignore case, so _obj is the same field as _Obj. When an ID is given, the blank
        ' record's GetBO result replaces it.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub
#End Region

    Private Sub ALWUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim _command As Object = Me.WP.Tag
        ' In DataAccept state the commit only saves. The part completes only if the save succeeds,
        ' and the command below is not run.
        If _state = UIGenPart.State.DataAccept Then
            If SaveALW() Then Me.Complete(_command)
            Exit Sub
        End If
        Execute(_command)
        Select Case _command
            ' These commands change which records exist or what they hold, so the cached allowance
            ' list is cleared.
            Case "Create", "Delete", "Copy", "Amend"
                ALWInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Dim _key1 As String = Me.CtrNoKryptonTextBox.Text.Trim
        Dim _key2 As String = Me.AllowanceCodeKryptonTextBox.Text.Trim
        Dim _data As ALWInfo = Nothing
        ' Only the existence result is used here; the matching info placed in _data is ignored.
        Return ALWInfoList.ContainsCode(_key1, _key2, _data)
    End Function

    Protected Overrides Sub Copy()
        Try

            ' The clone is keyed "CtrNo:AllowanceCode". For example, boxes holding " A1" and "HOUS
            ' " give "A1:HOUS".
            Dim _new As ALW = _ALW.CloneALW(String.Format("{0}:{1}", Me.CtrNoKryptonTextBox.Text.Trim, Me.AllowanceCodeKryptonTextBox.Text.Trim))
            _ALW = _new
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' The result starts as False, so any exception reported by SendMsg returns False.
        NewBO = False
        Try
            _ALW = velvatix.BO.HR.ALW.NewALW(Me.CtrNoKryptonTextBox.Text.Trim, Me.AllowanceCodeKryptonTextBox.Text.Trim)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _ALW = velvatix.BO.HR.ALW.GetALW(Me.CtrNoKryptonTextBox.Text.Trim, Me.AllowanceCodeKryptonTextBox.Text.Trim)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            velvatix.BO.HR.ALW.DeleteALW(Me.CtrNoKryptonTextBox.Text.Trim, Me.AllowanceCodeKryptonTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Private Function SaveALW() As Boolean
        SaveALW = False
        Try
            ' Pending bound edits are applied before saving, so the save includes them.
            _ALW.ApplyEdit()
            _ALW.Save()
            SaveALW = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        ALWBindingSource.DataSource = _ALW
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.CtrNoKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ALW.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return ALWInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog gets the two key field names, a blank template record and a localized
            ' prompt.
            Dim _ti As New TIDL(Of ALW)("CtrNo", "AllowanceCode", ALW.BlankALW, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            _ti.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
