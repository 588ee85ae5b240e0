' A form for editing one asset budget record, keyed by an asset code and a budget, that fills in
' the overrides of UIGenPart. The constructor opens a record by id or starts a blank one. On load,
' BindBO attaches the record to ABBindingSource and copies ten analysis values from the asset's
' ARInfo. The new, get, copy and delete steps all take their key from the two trimmed key boxes.
' The create, copy and delete commands clear the ABInfoList cache.
Imports System.Windows.Forms
Imports Csla.Validation
Imports QDBO
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.FA
Imports System.Web.UI.DataVisualization
Imports Gizmox.WebGUI.Forms

Namespace FA
Public Class ABUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Asset Budget")
        End Get
    End Property

    ' *** Declarations use the real business object name and real BOL object name ***
    Private Property _AB() As AB
        Get
            ' The property reads and writes the _obj field, typed as AB; each load, copy and save
            ' below swaps the record through it.
            Return Me._obj
        End Get
        Set(ByVal value As AB)
            Me._obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The blank record is set first, so _AB always has a value; if GetBO throws, the error is
        ' logged and the blank record stays.
        _AB = AB.BlankAB()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _AB = _AB.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub BAUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Binding runs before UIReset, so the reset starts from the record the constructor chose.
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command is carried in WP.Tag.
        Dim cmd As Object = WP.Tag
        ' In the accept state the command completes only after a successful save; a failed save
        ' leaves the screen in edit with its message shown.
        If _state = State.DataAccept Then
            If SaveAB() Then
                Complete(cmd)
            End If
        Else
            ' In any state other than accept, the command runs without a save.
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these four commands clear the cached list; any other command string leaves it as it
        ' is.
        If cmd = "Create" Or cmd = "Create.FromAR" Or cmd = "Delete" Or cmd = "Copy" Then
            ABInfoList.InvalidateCache()
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Both keys are trimmed, so " A1 " and "A1" count as the same key.
        Return AB.KeyDuplicated(Me.AssetCodeTextBox.Text.Trim, Me.BudgetTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes its new key from the boxes; after rebinding, UIAmend switches the
            ' form to amend.
            Me._AB = _AB.CloneAB(Me.AssetCodeTextBox.Text.Trim, Me.BudgetTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            ' If NewAB throws, _AB keeps its old record, a message is shown and False is returned.
            Me._AB = AB.NewAB(Me.AssetCodeTextBox.Text.Trim, Me.BudgetTextBox.Text.Trim)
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
            Me._AB = AB.GetAB(Me.AssetCodeTextBox.Text.Trim, Me.BudgetTextBox.Text.Trim)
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
            ' Only the stored row is removed; _AB is neither replaced nor rebound.
            AB.DeleteAB(Me.AssetCodeTextBox.Text.Trim, Me.BudgetTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Private Function SaveAB() As Boolean
        Dim ret As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save; Save returns a new object, so _AB must
            ' be replaced and bound again.
            Me._AB.ApplyEdit()
            Me._AB = Me._AB.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Sub BindBO()
        Me.ABBindingSource.DataSource = Me._AB
        ' The analysis boxes are filled by hand from the asset's ARInfo, not through the binding
        ' source.
        Dim ar As ARInfo = ARInfoList.GetARInfo(Me._AB.AssetCode)
        Me.AnalF0TextBox.Text = ar.AnalF0
        Me.AnalF1TextBox.Text = ar.AnalF1
        Me.AnalF2TextBox.Text = ar.AnalF2
        Me.AnalF3TextBox.Text = ar.AnalF3
        Me.AnalF4TextBox.Text = ar.AnalF4
        Me.AnalF5TextBox.Text = ar.AnalF5
        Me.AnalF6TextBox.Text = ar.AnalF6
        Me.AnalF7TextBox.Text = ar.AnalF7
        Me.AnalF8TextBox.Text = ar.AnalF8
        Me.AnalF9TextBox.Text = ar.AnalF9
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.AssetCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.BudgetTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' This reverts the record's uncommitted edits.
        Me._AB.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The cache is cleared first, so the report reads the current list, shredded into a single
        ' table.
        ABInfoList.InvalidateCache()
        Dim boinfolist As List(Of velvatix.BO.FA.ABInfo) = velvatix.BO.FA.ABInfoList.GetABInfoList.ToList()
        Dim shredder As New velvatix.BO.ObjectShredder(Of ABInfo)()
        Dim ds As New List(Of DataTable)
        ds.Add(shredder.Shred(boinfolist, Nothing, LoadOption.OverwriteChanges))
        Return ds
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog gets both key field names, a blank template record and the
            ' prompt text.
            ABInfoList.InvalidateCache()
            Dim tfr As New velvatix.UI.TIDL(Of AB)("AssetCode", _
                                            "Budget", _
                                            AB.BlankAB, _
                                            velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            tfr.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
