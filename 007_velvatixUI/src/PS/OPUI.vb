' Edits one OP business object, keyed by the role id and database name typed into two text boxes,
' and shows its detail list in a grid. Key lookups trim both values and upper-case the database
' name. The base class sends commands to RouteCommand and CommitCommand. GetBO, NewBO and Copy
' each replace _OP and then call BindBO to rebind both binding sources. A successful save re-reads
' the record, clears the Permission cache and sends "Reload". The grid layout is stored under the
' name "OPUI", and the static column definition is used when loading that layout fails.
Imports velvatix.BO
Imports Csla
Imports velvatix.UsrMan

Namespace PS
Partial Public Class OPUI
    Inherits UIGenPart

    ''' <summary>
    ''' Default column order and captions; only Permission passes True and is shaded light yellow,
    ''' and Id takes its caption from the LineId key.
    ''' </summary>
    Private Shared GridExCol_OP As GridExCol() = { _
        New GridExCol("Pos", False), _
        New GridExCol("velvatixModule", False), _
        New GridExCol("velvatixFunction", False), _
        New GridExCol("Action", False), _
        New GridExCol("Permission", True) With {._ColorBG = System.Drawing.Color.LightYellow}, _
        New GridExCol("Id", False) With {._CaptionKey = "LineId"} _
}

    Public Overrides Function GetIdValue() As Object
        Return "OPUI"
    End Function

    ''' <summary>
    ''' Key for saving, loading and resetting the grid layout; it matches the value from GetIdValue.
    ''' </summary>
    Public Shared ReadOnly Property IsolatedFileName() As String
        Get
            Return "OPUI"
        End Get
    End Property


    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("OP", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base-class _obj; setting it does not rebind, so callers follow it with
    ''' BindBO.
    ''' </summary>
    Private Property _OP() As OP
        Get
            Return DirectCast(_obj, OP)
        End Get
        Set(ByVal value As OP)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the grid's look from GridExCol_OP; it runs when no saved layout loads and after a
    ''' layout reset, and errors are only logged.
    ''' </summary>
    Private Sub DecorOP()
        Try
            DGVExtension.SetGridGlobalProperties(Me.GridEX1)

            DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, GridExCol_OP)
            Localization.Localize(Me.GridEX1)
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_OP)

        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        ' A blank OP gives BindBO in Load an object before any key is entered.
        _OP = OP.BlankOP
    End Sub

    Private Sub OPUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()

        ' The saved layout is tried first; any exception from loading or decorating falls back to
        ' the default arrangement.
        Try
            DGVExtension.LoadLayout(Me.GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridExCol_OP)
        Catch ex As Exception
            DecorOP()
        End Try
        DGVExtension.SetFirstCurrentCell(Me.GridEX1)

        ' Set after UIReset; UIAmend repeats the add and delete settings after its own grid call.
        Me.GridEX1.AllowUserToAddRows = False
        Me.GridEX1.AllowUserToDeleteRows = False
        Me.GridEX1.AllowUserToResizeRows = False
    End Sub


    ''' <summary>
    ''' Layout commands are handled here; every other menu command is forwarded with the sender's
    ''' text.
    ''' </summary>
    Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String) Handles CmsGridEx1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
            Case Else
                SendCmd(cmd, sender.ToString())
        End Select
    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        DGVExtension.UISheetDGV_Reset(GridEX1)
    End Sub

    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        DGVExtension.UISheetDGV_Amend(GridEX1)
        Me.GridEX1.AllowUserToAddRows = False
        Me.GridEX1.AllowUserToDeleteRows = False
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' Reloads only when a record exists for the current keys, otherwise the bound object is
        ' kept; the grid is reset either way.
        If OP.Exists(RoleIdTextBox.Text.Trim, DtbTextBox.Text.Trim.ToUpper) Then
            GetBO()
        End If
        UIReset()
    End Sub

    Private Sub GridEX1_CellFormatting(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs) Handles GridEX1.CellFormatting

    End Sub

    ''' <summary>
    ''' WP.Tag holds the pending command; in DataAccept state Complete runs only if the save
    ''' succeeds, otherwise the command executes at once.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            If SaveOP() Then
                Complete(CType(cmd, String))
            End If
        Else
            Execute(CType(cmd, String))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            ' These commands change which records exist, so the cached info list is dropped.
            Case "Create", "Delete", "Copy"
                OPInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Exit", "Close"
                    ' The layout is saved before closing so that the next Load can restore it.
                    DGVExtension.SaveLayout(GridEX1, IsolatedFileName)
                    Me.Close()
                Case "cmnResetLayout"
                    ' Discards the stored layout, then rebuilds the columns and the default
                    ' decoration.
                    DGVExtension.ResetLayout(GridEX1, IsolatedFileName)
                    DGVExtension.RetrieveStructure(GridEX1)
                    DecorOP()
                Case "Refresh"

                    Permission.InvalidateCache()
                    RefreshUIPart()

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Protected Overrides Function BOExists() As Boolean
        Return OP.Exists(Me.RoleIdTextBox.Text.Trim, Me.DtbTextBox.Text.Trim.ToUpper)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Unlike NewBO, GetBO and BOExists, Copy also upper-cases the role id: " admin " with
            ' " db1 " gives the keys "ADMIN" and "DB1".
            _OP = _OP.CloneOP(RoleIdTextBox.Text.Trim.ToUpper, Me.DtbTextBox.Text.Trim.ToUpper)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' The result stays False if any step throws; the error goes to SendMsg and is not
        ' rethrown. GetBO and DeleteBO follow the same pattern.
        NewBO = False
        Try
            _OP = OP.NewOP(RoleIdTextBox.Text.Trim, Me.DtbTextBox.Text.Trim.ToUpper)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _OP = OP.GetOP(RoleIdTextBox.Text.Trim, Me.DtbTextBox.Text.Trim.ToUpper)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            OP.DeleteOP(Me.RoleIdTextBox.Text.Trim, Me.DtbTextBox.Text.Trim.ToUpper)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function


    Private Function SaveOP() As Boolean
        SaveOP = False
        Try
            ' ApplyEdit commits pending bound edits before Save. The return value of Save is not
            ' used; instead GetBO reloads the record by its keys.
            _OP.ApplyEdit()
            _OP.Save()
            ' Set before GetBO, which catches its own errors, so a failed reload does not turn a
            ' completed save into False.
            SaveOP = True
            GetBO()
            Permission.InvalidateCache()
            SendCmd("Reload")
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function


    Protected Overrides Sub BindBO()
        OPBindingSource.DataSource = _OP
        ' The detail source reads _OP.OPDList, so it has to be rebound whenever _OP is replaced.
        OPDListBindingSource.DataSource = _OP.OPDList
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.RoleIdTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DefaultPermissionTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()

    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' The cache is cleared so the report reflects current records; ObjectShredder turns the
        ' list into one DataTable.
        OPInfoList.InvalidateCache()
        Dim opil As List(Of OPInfo) = OPInfoList.GetOPInfoList.ToList
        Dim so = New ObjectShredder(Of OPInfo)()
        Dim LDT As New List(Of DataTable)
        LDT.Add(so.Shred(opil, Nothing, LoadOption.OverwriteChanges))
        Return LDT
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' RoleId and Dtb are the key columns given to the transfer dialog, with a blank OP as
            ' its template.
            Dim CL As String() = {"RoleId", "Dtb"}

            Dim TI As New TIDL(Of OP)(CL, OP.BlankOP, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))

            TI.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    Private Sub RoleId_LinkClicked(sender As Object, e As EventArgs) Handles RoleId.LinkClicked
        SendCmd("OG", Me.RoleIdTextBox.Text)
    End Sub

    Private Sub DTB_LinkClicked(sender As Object, e As EventArgs) Handles DTB.LinkClicked
        SendCmd("DB", Me.DtbTextBox.Text)
    End Sub


End Class
End Namespace
