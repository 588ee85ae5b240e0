Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.BO.OPDM
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Csla
Imports velvatix.Helper

Namespace PI
Public Class MDDUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("MDD")
        End Get
    End Property

    Private Property _MDD() As MDD
        Get
            ' The base class holds the object in _obj; this cast throws if it is not an MDD.
            Return CType(_obj, MDD)
        End Get
        Set(ByVal value As MDD)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the movement description set the arguments name (its code), else on a blank one; the key entered
    ''' picks the record.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _MDD = MDD.GetBO(args.ID)
        Else
            _MDD = MDD.BlankMDD()
        End If
    End Sub

    Private Sub MDDUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BindBO()
        Me.UIReset()
    End Sub


#Region "   Override"

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' Saving comes first in DataAccept state, and Complete runs only if the save succeeded.
        ' Any other state runs the command directly.
        If _state = UIGenPart.State.DataAccept Then
            If SaveMDD() Then
                Me.Complete(CType(cmd, String))
            End If
        Else
            Me.Execute(CType(cmd, String))
        End If
    End Sub

    ' For List
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        ' Only these four commands change stored records, so only they drop the cached list. Other
        ' commands keep the cache.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            MDDInfoList.InvalidateCache()
        End If
    End Sub

    ' Part: in Questioning mode, test if BO exists in DB
    Protected Overrides Function BOExists() As Boolean
        ' Exists, NewBO, GetBO, DeleteBO and Copy all use the same trimmed, upper-cased code as
        ' the key.
        Return MDD.Exists(MddCodeKryptonTextBox.Text.Trim)
    End Function

    ' Part: create a new BO as a copy of existing one
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code now in the key box, so the copy is created under the newly
            ' entered code.
            Dim Mdd2 As MDD = _MDD.CloneMDD(MddCodeKryptonTextBox.Text.Trim)
            _MDD = Mdd2
            BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

    ' Part; Questioning mode got ID, then new a BO and show as default
    Protected Overrides Function NewBO() As Boolean
        NewBO = False
        Try
            _MDD = MDD.NewMDD(MddCodeKryptonTextBox.Text.Trim)
            NewBO = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Function

    ' Part: Questioning mode got ID, then get BO and show
    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _MDD = MDD.GetMDD(MddCodeKryptonTextBox.Text.Trim)
            GetBO = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Function

    ' Part: Questioning mode got ID, then delete BO from DB
    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            MDD.DeleteMDD(MddCodeKryptonTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Function

    ' Part: before save, applyedit, ID & other needed property updated, save to DB  
    Private Function SaveMDD() As Boolean
        SaveMDD = False
        Try
            ' ApplyEdit commits the pending edit before saving, so a later CancelEdit cannot roll
            ' it back.
            _MDD.ApplyEdit()
            _MDD = _MDD.Save()
            SaveMDD = True
            Me.BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Function

    ' Part
    Protected Overrides Sub BindBO()
        MDDBindingSource.DataSource = _MDD
    End Sub

    ' Part
    Protected Overrides Sub FocusFirstKey()
        MddCodeKryptonTextBox.Focus()
    End Sub

    ' Part
    Protected Overrides Sub FocusDataFields()
        IcexMovDesc1KryptonTextBox.Focus()
    End Sub

    ' Part
    Protected Overrides Sub CancelEdit()
        _MDD.CancelEdit()
    End Sub

    'Report
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is dropped first so the report reads current records rather than a cached
        ' list.
        MDDInfoList.InvalidateCache()
        Dim lst2 As List(Of MDDInfo) = MDDInfoList.GetMDDInfoList().ToList()
        Dim os2 As New ObjectShredder(Of MDDInfo)
        Dim ReportDataSet As New List(Of DataTable)
        ReportDataSet.Add(os2.Shred(lst2, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return ReportDataSet
    End Function

    Protected Overrides Sub TransferIn()
        Try
            MDDInfoList.InvalidateCache()
            ' Import matches rows on MddCode and uses a blank MDD as the template for new rows.
            Using TransferInDialog As TIDL(Of MDD) = _
                New TIDL(Of MDD)("MddCode", MDD.BlankMDD, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                TransferInDialog.ShowDialog()
            End Using
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
#End Region
End Class
End Namespace
