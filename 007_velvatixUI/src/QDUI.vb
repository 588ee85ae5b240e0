' Drives the query-designer screen. It holds one QD business object, binds its Filters and
' Selected collections to two grids, and lets the user build the query by dragging or
' double-clicking tree nodes into the output and filter lists. Action-bar commands arrive in
' RouteCommand, which checks ownership, handles design, transfer, Excel and report commands itself
' and passes the rest to the base part. The base part calls back into NewBO, GetBO, DeleteBO, Copy
' and BindBO. Every modal dialog opened here reports back through DialogClosed, which dispatches
' on the sender's type and writes the result into the current filter, the current output field or
' the query.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Drawing
Imports Csla
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms.Skins
Imports System.ComponentModel
Imports System.IO

Partial Public Class QDUI
    Inherits UIGenPart

    ''' <summary>
    ''' Receives PropertyChanged from the query being shown, so _currentQD_PropertyChanged can be
    ''' wired with Handles.
    ''' </summary>
    Private WithEvents _currentQD As QD
    ''' <summary>
    ''' Typed view of the base part's _obj. The setter also assigns _currentQD, so the
    ''' PropertyChanged handler follows each new query; assigning only _obj would leave the handler
    ''' attached to the previous object.
    ''' </summary>
    Private Property _QD As QD
        Get
            Return _obj
        End Get
        Set(value As QD)
            _obj = value
            _currentQD = value
        End Set
    End Property

    ''' <summary>
    ''' This property will be part title in Form Caption or tabpage header
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Query Designer")
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' Starts with a blank query so the BindBO call in the Load handler has non-null Filters
        ' and Selected collections to bind.
        _QD = QD.BlankQD()
    End Sub

#Region " Form Events"
    Private Sub QDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Tree nodes can be dropped on either grid; the DragDrop handlers below turn a dropped
        ' Field into an output field or a filter.
        Me.TreeView1.DragTargets = New Gizmox.WebGUI.Forms.Control() {Me.FiltersGrid, Me.OutputGrid}
        Me.FiltersGrid.DragTargets = New Gizmox.WebGUI.Forms.Control() {Me.OutputGrid}

        ' BindBO runs before the decoration calls, because DecorateOuput and DecorateFilter read
        ' each grid row's DataBoundItem as a Field.
        BindBO()
        DecorateText()
        UIReset()

        Me.QueryLink1.LinkSourceCode = "QD"

        ' Users for whom QD.CanWriteSQL is false never see the SQL query area.
        If Not BO.SQLBuilder.QD.CanWriteSQL Then Me.SQLQuery.Visible = False

        DecorateOuput()
        DecorateFilter()
        SetNavBehaviours(Me.QDNavigator)
        Me.QDNavigator.SelectedItem = Me.tabGeneral

        Me.OutputGrid.AllowUserToResizeColumns = True
        Me.OutputGrid.BackgroundColor = Color.White
        Me.OutputGrid.ShowCellErrors = True

        ' The description column takes the width the other columns leave. For example, a 600-pixel
        ' grid with 100-pixel From and To columns and a 40-pixel row header gives 600 - 100 - 100
        ' - 40 - 8 = 352.
        Me.txtDescription.Width = Me.OutputGrid.Width - Me.colFilterFrom.Width - Me.colFilterTo.Width _
            - Me.OutputGrid.RowHeadersWidth - 8
        Me.FiltersGrid.AllowUserToResizeColumns = True
        Me.FiltersGrid.BackgroundColor = Color.White
        Me.FiltersGrid.ShowCellErrors = True
        Me.colDescription.Width = Me.FiltersGrid.Width - Me.colAgregate.Width - Me.colSort.Width _
            - Me.FiltersGrid.RowHeadersWidth - 8

        Me.ActionBar1.MakeupMyButtons()
        Me.Update()
    End Sub

    ''' <summary>
    ''' Re-creates the output header buttons and colours each output row by the kind of Field it is
    ''' bound to. Expression rows get a light yellow background. Rows with a sub-field slice and no
    ''' aggregate get red text, e.g. SubFieldStart 3, SubFieldLen 2 and an empty Agregate. A row
    ''' with Agregate "SUM" keeps the default colours. The expression test comes first, so an
    ''' expression row with slice values is only shaded yellow.
    ''' </summary>
    Private Sub DecorateOuput()
        AddOutputSpecialButtons()
        Dim f As Field
        For Each r As DataGridViewRow In Me.OutputGrid.Rows
            f = r.DataBoundItem
            If f.isExpression Then
                For i As Integer = 0 To r.Cells.Count - 1
                    r.Cells(i).Style.BackColor = Color.LightYellow
                Next
            ElseIf f.SubFieldLen > 0 AndAlso f.SubFieldStart > 0 AndAlso f.Agregate = String.Empty Then
                For i As Integer = 0 To r.Cells.Count - 1
                    r.Cells(i).Style.ForeColor = Color.Red
                Next
            End If
        Next

        Me.OutputGrid.Update()
    End Sub
    Private osb As OutputSpecialButtons
    ''' <summary>
    ''' Builds a new OutputSpecialButtons on each call, puts it in the OutputItems header and wires
    ''' its Up, Down and expression buttons. osb therefore always refers to the latest instance,
    ''' which UIAmend, UIReset and RouteCommand enable or disable.
    ''' </summary>
    Private Sub AddOutputSpecialButtons()
        osb = New OutputSpecialButtons
        Me.OutputItems.Header = osb
        osb.Decorate()
        AddHandler osb.btnUp.Click, AddressOf btnUp_Click
        AddHandler osb.btnDown.Click, AddressOf btnDown_Click
        AddHandler osb.btnUDO.Click, AddressOf btnUDOutput_Click
    End Sub
    ''' <summary>
    ''' Sits in the Filters panel header once DecorateFilter has run; it is made visible only by the
    ''' Create and Amend commands.
    ''' </summary>
    Private WithEvents btnUDParameter As New Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' Shades user-defined parameter rows light yellow, then places and styles the parameter button
    ''' in the Filters header.
    ''' </summary>
    Private Sub DecorateFilter()
        Dim f As Field
        For Each r As DataGridViewRow In Me.FiltersGrid.Rows
            f = r.DataBoundItem
            If f.isUserDefinedParameter Then
                For i As Integer = 0 To r.Cells.Count - 1
                    r.Cells(i).Style.BackColor = Color.LightYellow
                Next
            End If
        Next

        Me.FiltersGrid.Update()
        Dim p = Me.Filters
        p.Header = Me.btnUDParameter

        Me.btnUDParameter.Image = New SkinResourceHandle(GetType(FormSkin), "ToolWindowMaximizeButtonNormal.gif")
        Me.btnUDParameter.Width = 200
        Me.btnUDParameter.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        Me.btnUDParameter.FlatStyle = FlatStyle.Flat
        Me.btnUDParameter.Text = SatResourceProxy.ResStr("User Defined Parameter")
        Me.btnUDParameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

    End Sub

    ''' <summary>
    ''' Turns on autoscroll for every tab page of the TabControl passed in.
    ''' </summary>
    Private Shared Sub SetNavBehaviours(ByVal nav As TabControl)
        For Each pg In nav.TabPages
            pg.AutoScroll = True
        Next
        Return
    End Sub
    ''' <summary>
    ''' Only in the final stage does focusing the key box, the SQL text or the tree select the tab
    ''' page that contains it.
    ''' </summary>
    Private Sub Control_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QdIdTextBox.Enter, sqlText.Enter, TreeView1.Enter
        If _uiStage = PartStages.Final Then
            ShowPageContainsControl(sender)
        End If
    End Sub
    ''' <summary>
    ''' Climbs the parent chain recursively until it reaches a TabPage, then selects that page in
    ''' its parent, which is cast to TabControl. If the chain ends with no TabPage, nothing is
    ''' selected.
    ''' </summary>
    Private Shared Sub ShowPageContainsControl(ByVal ctr As Gizmox.WebGUI.Forms.Control)
        If ctr Is Nothing Then Return
        If TypeOf ctr Is TabPage Then
            If ctr.Parent IsNot Nothing Then CType(ctr.Parent, TabControl).SelectedItem = ctr
        Else
            ShowPageContainsControl(ctr.Parent)
        End If
    End Sub

    ''' <summary>
    ''' After the base part opens the record for amendment, the description columns of both grids
    ''' stay read-only while the output buttons become usable.
    ''' </summary>
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        Me.txtDescription.ReadOnly = True
        Me.colDescription.ReadOnly = True
        Me.osb.Enabled = True
        Update()
    End Sub
    ''' <summary>
    ''' Returning to the initial stage disables the output buttons and hides the parameter button,
    ''' so neither is usable outside Create and Amend.
    ''' </summary>
    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        Me.osb.Enabled = False
        Me.btnUDParameter.Visible = False
        Update()
    End Sub
    ''' <summary>
    ''' Runs when the base part raises onCommandCommit. The pending command name is kept in WP.Tag.
    ''' In DataAccept state, a user who is not the owner is refused: the tag is cleared and the part
    ''' returns to read-only Ready without saving. The owner's save is completed through Complete.
    ''' In any other state the command executes directly, and Create, Delete and Copy invalidate the
    ''' QDInfoList cache so later lists include the change.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd = Me.WP.Tag
        If Me._state = State.DataAccept Then
            If Me._QD.Owner <> velvatixContext.CurrentUserCode Then
                SendMsg(SatResourceProxy.ResStr("Only the Owner can edit Query"))
                Me.WP.Tag = String.Empty
                ' The UI reset is skipped at design time, when WP and the action bar are only
                ' being laid out.
                If Not DesignMode Then
                    Me.WP.ReadOnlyMode()
                    Me.ActionBar1.Enabled = True
                    Me.ActionBar1.FocusActionBox(False)
                    Me._state = State.Ready
                    Me.ActionBar1.Update()
                    Me.WP.Update()
                End If
            ElseIf SaveQD() Then
                Complete(cmd)
                Me.btnUDParameter.Visible = False
            End If
        Else
            Execute(cmd)
            If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then QDInfoList.InvalidateCache()
        End If


    End Sub

    ''' <summary>
    ''' Handles this screen's own commands and defers the rest to the base part. Any exception from
    ''' a branch is shown through SendMsg. The cursor is reset to the arrow at the end in every
    ''' case, which also covers the early exit of an invalid Extract.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Dim fileName As String
        Try
            Select Case cmd
                Case "Design"
                    If _QD Is Nothing Then Exit Select
                    ' The template path is derived from the normalised query id. If that file
                    ' exists it is downloaded; otherwise the user is asked to run the report
                    ' first.
                    fileName = FlexelReporter.NormalizeTableName(_QD.QdId)
                    fileName = FlexcelRepository.GetTemplateName(fileName)
                    If My.Computer.FileSystem.FileExists(fileName) Then
                        DownloadGateway.Start(fileName, Me)
                        SendMsg(SatResourceProxy.ResStr("Openning local copy of the report template"))
                    Else
                        ConfirmDialog.Confirm(SatResourceProxy.ResStr("No local template found. Please run report first"))
                    End If
                Case "PageDown"
                    TabControlExtension.SelectNextPage(Me.QDNavigator, True)
                Case "PageUp"
                    TabControlExtension.SelectPreviousPage(Me.QDNavigator, True)
                Case "TransferIn"
                    ' The picked file is handled by UploadDataFileConfirmed on FileOk. Only single
                    ' .zip or .xml files that exist can be chosen.
                    Using dlg As New OpenFileDialog
                        dlg.Multiselect = False

                        dlg.Filter = "Zip or Xml File|*.zip;*.xml"
                        dlg.CheckFileExists = True
                        dlg.SupportMultiDottedExtensions = True
                        dlg.ValidateNames = True
                        dlg.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        AddHandler dlg.FileOk, AddressOf UploadDataFileConfirmed

                        dlg.ShowDialog()
                    End Using
                Case "TransferOut"
                    ' Lists every query info for selection. The chosen items come back in the
                    ' DiscretSelector branch of DialogClosed, which writes the export.
                    DiscretSelector.SelectValues(QDInfoList.GetQDInfoList(), Me, SatResourceProxy.ResStr("Select Query Layout to transfer out"), cmd, Nothing, Nothing, "")
                Case "Delete"
                    ' With no query id entered there is nothing to delete, so the command is
                    ' ignored.
                    If String.IsNullOrEmpty(Me.QdIdTextBox.Text) Then Exit Select
                    ' Delete is allowed for the owner or the user code "VELVATIX". Amend below
                    ' allows only the owner.
                    If Me.OwnerTextBox.Text.Trim <> velvatixContext.CurrentUserCode AndAlso velvatixContext.CurrentUserCode <> "VELVATIX" Then

                        SendMsg(SatResourceProxy.ResStr("Only the Owner or Super User can delete Query"))
                        Exit Select
                    End If
                    ' Switches to the General tab before the base part runs the delete.
                    Me.QDNavigator.SelectedItem = Me.tabGeneral
                    MyBase.RouteCommand(cmd)
                Case "Create"
                    ' Create makes the output buttons and the parameter button usable before the
                    ' base part opens a new record.
                    Me.QDNavigator.SelectedItem = Me.tabGeneral
                    Me.osb.Enabled = True
                    Me.btnUDParameter.Visible = True
                    MyBase.RouteCommand(cmd)
                Case "Amend"
                    If String.IsNullOrEmpty(Me.QdIdTextBox.Text) Then Exit Select
                    ' Only an exact match between the trimmed owner text and the current user code
                    ' may amend.
                    If Me.OwnerTextBox.Text.Trim <> velvatixContext.CurrentUserCode Then

                        SendMsg(SatResourceProxy.ResStr("Only the Owner can edit Query"))
                        Exit Select
                    End If
                    Me.osb.Enabled = True
                    Me.btnUDParameter.Visible = True
                    MyBase.RouteCommand(cmd)
                Case "Extract"
                    ' Extract first switches off the editing extras. A query that fails
                    ' IsValidForSQL shows its broken-rule message and sends nothing.
                    Me.Cursor = Cursors.WaitCursor
                    Me.osb.Enabled = False
                    Me.btnUDParameter.Visible = False
                    If Not _QD.IsValidForSQL Then
                        SendMsg(_QD.GetBrokenRuleMessage)
                        Exit Select
                    End If

                    Me.Cursor = Cursors.Arrow
                    ' Sends a copy freshly loaded by id rather than the in-memory _QD, so the
                    ' extract sees the stored query.
                    Me.SendCmd("QDEX", BO.SQLBuilder.QD.GetQD(_QD.QdId))
                Case "Excel"
                    Me.Cursor = Cursors.WaitCursor
                    ' Builds the Excel report from the in-memory query and downloads the file
                    ' named after its id.
                    FlexelReporter.CreateReport(_QD)
                    DownloadGateway.Start(FlexcelRepository.GetReportFileName(_QD.QdId), Me)
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _QD.QdId)
                    Me.Cursor = Cursors.Arrow
                Case "Print", "Report"
                    Me.Cursor = Cursors.WaitCursor
                    ' Print and Report pass the current query object itself with the "DGUI"
                    ' command.
                    SendCmd("DGUI", _QD)
                    Me.Cursor = Cursors.Arrow

                Case "Refresh"
                    ' The base refresh runs first, then ad hoc parameters are inserted into
                    ' whatever _QD refers to afterwards; if it is Nothing, the step is skipped.
                    MyBase.RouteCommand(cmd)
                    If _QD Is Nothing Then Exit Select
                    _QD.InsertAdhocParameters()


                Case Else
                    ' Any other command hides the parameter button and defers to the base part.
                    Me.btnUDParameter.Visible = False
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Existence is checked by the trimmed id in the key box.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return QD.Exists(Me.QdIdTextBox.Text.Trim)

    End Function
    ''' <summary>
    ''' Clones the current query under the trimmed, upper-cased id from the key box, so " sales1 "
    ''' becomes "SALES1". The clone becomes current, is rebound and opened for amendment. If cloning
    ''' fails, the current query is kept and the error is shown.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim q = Me._QD.CloneQD(Me.QdIdTextBox.Text.Trim.ToUpper)
            _QD = q
            BindBO()
            UIAmend()

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once NewQD returns; if it throws, the error is shown and False is returned.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim Success As Boolean = False
        Try
            _QD = QD.NewQD(Me.QdIdTextBox.Text.Trim)
            Success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Success

    End Function

    ''' <summary>
    ''' Loads the query by trimmed id and rebinds the grids. It returns False, with the error shown,
    ''' when the load throws.
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim Success As Boolean = False


        Try

            _QD = QD.GetQD(Me.QdIdTextBox.Text.Trim)
            Success = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Success


    End Function
    ''' <summary>
    ''' Deletes by trimmed id only; _QD itself is not replaced here.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim Success As Boolean = False

        Try
            Call QD.DeleteQD(Me.QdIdTextBox.Text.Trim)
            Success = True

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Success

    End Function


    ''' <summary>
    ''' Returns True when Save does not throw, then rebinds the grids to _QD. Errors are shown and
    ''' give False.
    ''' </summary>
    Private Function SaveQD() As Boolean
        Dim Success As Boolean = False

        Try

            _QD.Save()
            Success = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Success
    End Function


    Protected Overrides Sub BindBO()

        ' The child binding sources are pointed at the collections directly, so _QD must not be
        ' Nothing here. They come first: the query's change decorates the rows they show.
        Me.FiltersBindingSource.DataSource = _QD.Filters
        Me.SelectedBindingSource.DataSource = _QD.Selected
        Me.QDBindingSource.DataSource = _QD

    End Sub

    Protected Overrides Sub FocusFirstKey()

        ' The key box is the query id that GetBO, NewBO, DeleteBO and Copy read.
        Me.QdIdTextBox.Focus()

    End Sub
    Protected Overrides Sub FocusDataFields()

        Me.DescriptnTextBox.Focus()

    End Sub
    Protected Overrides Sub CancelEdit()

        ' Delegates to the business object, which undoes the edits made since the edit began.
        Me._QD.CancelEdit()

    End Sub
    ''' <summary>
    ''' Invalidates the cache first so the list is read afresh, then shreds the QDinfo list into a
    ''' single DataTable. The returned list always holds exactly that one table.
    ''' </summary>
    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        QDInfoList.InvalidateCache()
        Dim qdlist = QDInfoList.GetQDInfoList().ToList
        Dim myso = New ObjectShredder(Of QDinfo)
        Dim dts = New List(Of DataTable)
        dts.Add(myso.Shred(qdlist, Nothing, LoadOption.OverwriteChanges))
        Return dts
    End Function
#End Region


    ''' <summary>
    ''' Only the owner may change the Share flag and the AnalQ0 box; for everyone else both are
    ''' locked.
    ''' </summary>
    Private Sub DecorateText()
        If Me._QD.Owner = velvatixContext.CurrentUserCode Then
            Me.ShareCheckBox.Enabled = True
            Me.AnalQ0TextBox.ReadOnly = False
        Else
            Me.ShareCheckBox.Enabled = False
            Me.AnalQ0TextBox.ReadOnly = True

        End If

    End Sub
    ''' <summary>
    ''' Each queued text change in the AnalQ0 box reloads the tree and inserts ad hoc parameters
    ''' into the query.
    ''' </summary>
    Private Sub AnalQ0TextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalQ0TextBox.TextChangedQueued

        Loadtree()
        Me._QD.InsertAdhocParameters()
    End Sub
    ''' <summary>
    ''' Validating the SQL text reloads the tree and inserts ad hoc parameters in the same way.
    ''' </summary>
    Private Sub AdhocSQLText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sqlText.Validated

        Loadtree()
        Me._QD.InsertAdhocParameters()
    End Sub

    ''' <summary>
    ''' When the bound query changes, for example after GetBO or Copy, the tree, the ownership locks
    ''' and both grids' decorations are refreshed.
    ''' </summary>
    Private Sub QDBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QDBindingSource.CurrentChanged

        Loadtree()
        Me.DecorateText()
        Me.DecorateOuput()
        Me.DecorateFilter()
    End Sub

    ''' <summary>
    ''' An empty AnalQ0 box clears the tree. A code not found in TableInfoList leaves the existing
    ''' nodes as they are. Load errors are shown and do not propagate.
    ''' </summary>
    Private Sub Loadtree()
        If String.IsNullOrEmpty(Me.AnalQ0TextBox.Text.Trim) Then
            TreeView1.Nodes.Clear()
        Else
            Dim tinf As TableInfo = Nothing
            If TableInfoList.ContainsCode(Me.AnalQ0TextBox.Text.Trim, tinf) Then
                Try
                    TreeViewLoader.doLoad(TreeView1, Me.AnalQ0TextBox.Text.Trim)
                Catch ex As Exception
                    SendMsg(ex)
                End Try
            End If
        End If
        Me.TreeView1.Update()
    End Sub

    ''' <summary>
    ''' Opens a range selector chosen by the upper-cased FType, so "sdn" counts as "SDN". SD, SDN
    ''' and DATE use the date selector, and SP and SPN use the Period lookup. Other types use the
    ''' field's UDLookup when it is a user-defined parameter with a lookup, and otherwise its
    ''' MyCode. The chosen range comes back through DialogClosed, which writes From and To into
    ''' CurrentFilter. Errors are logged rather than shown.
    ''' </summary>
    Private Sub FiltersGrid_CellContentDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        Dim key As String = String.Empty

        Try

            If FiltersGrid.CurrentRow Is Nothing Then Exit Sub
            Dim fld As BO.SQLBuilder.Field = FiltersGrid.CurrentRow.DataBoundItem
            If fld Is Nothing Then Exit Sub
            Select Case fld.FType.ToUpper
                Case "SD", "SDN", "DATE"
                    ModalDialog.RangeSelectorDate.SelectValue(fld.FilterFrom, fld.FilterTo, "")
                Case "SP", "SPN"
                    ModalDialog.RangeSelector.SelectValueByKey("Period", fld.FilterFrom, fld.FilterTo, "", "")

                Case Else
                    If fld.isUserDefinedParameter AndAlso Not String.IsNullOrEmpty(fld.UDLookup) Then
                        ModalDialog.RangeSelector.SelectRange(fld.UDLookup, fld.FilterFrom, fld.FilterTo, key, "")
                    Else
                        ModalDialog.RangeSelector.SelectValueByKey(fld.MyCode, fld.FilterFrom, fld.FilterTo, key, "")
                    End If

            End Select
            Me.FiltersBindingSource.ResetBindings(False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Pressing "t" in the filters grid opens the same selector. Both arguments are Nothing because
    ''' the handler never reads them.
    ''' </summary>
    Private Sub FiltersGrid_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles FiltersGrid.KeyPress
        If e.KeyChar = "t"c Then
            FiltersGrid_CellContentDoubleClick(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Returns the Field bound to the filters grid's current row, or Nothing when there is no
    ''' current row. DialogClosed uses it to place range results.
    ''' </summary>
    Private Function CurrentFilter() As Field
        If FiltersGrid.CurrentRow Is Nothing Then Return Nothing
        Dim fld As Field = FiltersGrid.CurrentRow.DataBoundItem
        Return fld

    End Function
    ''' <summary>
    ''' Changing AnalQ0 while output fields exist asks for confirmation through a dialog named
    ''' "AnalQ0". On OK, DialogClosed clears Selected; with no output fields, no prompt is shown.
    ''' </summary>
    Private Sub _currentQD_PropertyChanged(sender As System.Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _currentQD.PropertyChanged
        If e.PropertyName = "AnalQ0" Then
            If _currentQD.Selected.Count > 0 Then
                ConfirmDialog.Confirm1("AnalQ0", Nothing, Me, SatResourceProxy.ResStr("ClearSelectedOutput"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Offers the expression builder the output fields plus every user-defined parameter filter.
    ''' The "New" argument matches the eb.Name check in DialogClosed, which appends the built field
    ''' to Selected.
    ''' </summary>
    Private Sub btnUDOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim fieldList = _QD.Selected.ToList
            For Each fld In _QD.Filters
                If fld.isUserDefinedParameter Then fieldList.Add(fld)

            Next
            ExpressionBuilder.Build(_QD.AnalQ0, fieldList, Me, "New")
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The dialog's field is added as a filter by the UDParamDialog branch of DialogClosed.
    ''' </summary>
    Private Sub btnUDParameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUDParameter.Click
        UDParamDialog.Build(Me)

    End Sub


    ''' <summary>
    ''' Double-clicks are ignored while the output grid is read-only. Expression rows reopen the
    ''' builder in "Edit" mode. Other rows open SubFieldDialog with the current start, length and
    ''' description. The Field travels in the dialog's Tag so DialogClosed updates the right row
    ''' even if the selection moves. Errors are logged.
    ''' </summary>
    Private Sub OutputGrid_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles OutputGrid.CellDoubleClick
        Try
            If OutputGrid.ReadOnly Then Exit Sub
            Dim f As Field = OutputGrid.Rows(e.RowIndex).DataBoundItem
            If f.isExpression Then
                Dim fieldList = _QD.Selected.ToList
                For Each fld In _QD.Filters
                    If fld.isUserDefinedParameter Then fieldList.Add(fld)

                Next
                ExpressionBuilder.Build(f, _QD.AnalQ0, fieldList, Me, "Edit")

            Else
                Dim sbstr As Integer = f.SubFieldStart
                Dim slen As Integer = f.SubFieldLen
                Dim fdesc As String = f.Description
                Using dlg As New SubFieldDialog(sbstr, slen, fdesc)
                    dlg.Tag = f
                    AddHandler dlg.FormClosing, AddressOf Me.DialogClosed
                    dlg.ShowDialog()

                End Using

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Double-clicking a node adds its Field to the output unless FType is exactly "S"; nodes
    ''' without a Field tag are ignored.
    ''' </summary>
    Private Sub TreeView1_MouseDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        Dim tv As TreeNode = e.Node
        If tv Is Nothing Then Exit Sub
        If TypeOf tv.Tag Is Field Then
            Dim f As Field = tv.Tag
            If f.FType <> "S" Then _QD.AddSelectedField(tv.Tag)

        End If
    End Sub
    ''' <summary>
    ''' Enter on the selected tree node has the same effect as a double-click.
    ''' </summary>
    Private Sub TreeView1_NodeMouseHover(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles TreeView1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            Dim tv As Gizmox.WebGUI.Forms.TreeNode = TreeView1.SelectedNode
            If tv Is Nothing Then Exit Sub
            If TypeOf tv.Tag Is Field Then
                Dim f As Field = tv.Tag
                If f.FType <> "S" Then _QD.AddSelectedField(tv.Tag)

            End If


        End If
    End Sub
    ''' <summary>
    ''' Only TreeNode sources whose Tag is a Field are accepted; any other drop does nothing.
    ''' </summary>
    Private Sub OutputGrid_DragEnter(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DragEventArgs) Handles OutputGrid.DragDrop
        If TypeOf e Is Gizmox.WebGUI.Forms.DragDropEventArgs Then
            Dim dxp As DragDropEventArgs = e
            If dxp.Source IsNot Nothing Then
                If dxp.Source IsNot Nothing AndAlso TypeOf dxp.Source Is TreeNode Then
                    Dim tn As TreeNode = dxp.Source
                    If tn.Tag IsNot Nothing AndAlso TypeOf tn.Tag Is Field Then
                        _QD.AddSelectedField(CType(tn.Tag, Field))

                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves the current output field up one place by removing it at its index and reinserting it
    ''' one place earlier. The grid selection and binding position then follow it; a move from row 3
    ''' gives RemoveAt(3), InsertFieldAt(2) and position 2. The top row cannot move up. Row index
    ''' and Selected index are assumed to match.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.OutputGrid.CurrentRow Is Nothing Then Exit Sub
        If Me.OutputGrid.CurrentRow.Index = 0 Then Exit Sub
        Dim f As Field = Me.OutputGrid.CurrentRow.DataBoundItem
        Dim id As Integer = Me.OutputGrid.CurrentRow.Index
        If f IsNot Nothing Then

            _QD.Selected.RemoveAt(id)
            _QD.Selected.InsertFieldAt(id - 1, f)
            Me.OutputGrid.Rows(id - 1).Selected = True
            Me.SelectedBindingSource.Position = id - 1
        End If


    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click. With 5 rows, the row at index 4 is already last, so nothing happens.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.OutputGrid.CurrentRow Is Nothing Then Exit Sub
        If Me.OutputGrid.CurrentRow.Index = Me.OutputGrid.Rows.Count - 1 Then Exit Sub

        Dim f As Field = Me.OutputGrid.CurrentRow.DataBoundItem
        Dim id As Integer = Me.OutputGrid.CurrentRow.Index
        If f IsNot Nothing Then
            _QD.Selected.RemoveAt(id)
            _QD.Selected.InsertFieldAt(id + 1, f)
            Me.OutputGrid.Rows(id + 1).Selected = True
            Me.SelectedBindingSource.Position = id + 1
        End If


    End Sub
    ''' <summary>
    ''' A Field dropped from the tree onto the filters grid becomes a new filter of the query.
    ''' </summary>
    Private Sub Filters_DragEnter(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DragEventArgs) Handles FiltersGrid.DragDrop
        If TypeOf e Is Gizmox.WebGUI.Forms.DragDropEventArgs Then
            Dim dxp As DragDropEventArgs = e
            If dxp.Source IsNot Nothing Then
                If dxp.Source IsNot Nothing AndAlso TypeOf dxp.Source Is TreeNode Then
                    Dim tn As TreeNode = dxp.Source
                    If tn.Tag IsNot Nothing AndAlso TypeOf tn.Tag Is Field Then
                        _QD.AddFilter(tn.Tag)

                    End If
                End If
            End If
        End If


    End Sub

    Private Sub FiltersGrid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError
        ' Grid data errors, such as a value the bound Field rejects, are shown to the user as
        ' messages.
        SendMsg(e.Exception)

        Return

    End Sub
    ''' <summary>
    ''' Handles every dialog result by comparing the sender's full type name, so only these exact
    ''' types are matched and anything else goes to the base part. A matched dialog closed without
    ''' OK falls through without a base call. Exceptions are logged, not shown.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing Then
                Select Case Sender.GetType.ToString
                    Case GetType(DiscretSelector).ToString
                        Dim dxp As DiscretSelector = Sender
                        ' Nothing is exported when the selection is empty. The XML is written to
                        ' the user folder under a name built from the user code and the current
                        ' time. It is then zipped with the template of each selected id that
                        ' exists, so 3 ids with 2 templates on disk give a zip of three files.
                        Dim qdList As List(Of Object) = dxp._returnList
                        If qdList IsNot Nothing Then
                            If qdList.Count = 0 Then Exit Sub
                            Dim msg As String = String.Format("Export_QD_{0}_{1}.xml", velvatixContext.CurrentUserCode, Now.ToDateTimeString)
                            If String.IsNullOrEmpty(msg) Then Exit Sub
                            msg = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, msg)
                            Dim ids As New List(Of String)
                            For Each q As QDinfo In qdList
                                ids.Add(q.Code)
                            Next
                            QDInfoList.TransferOut(ids, msg)
                            Using zp As New Ionic.Zip.ZipFile
                                zp.AddFile(msg, "")
                                For Each s In ids
                                    Dim f = FlexcelRepository.GetTemplateName(s)
                                    If My.Computer.FileSystem.FileExists(f) Then
                                        zp.AddFile(f, "")
                                    End If

                                Next
                                ' The archive sits beside the XML with ".zip" appended, and that
                                ' archive is what is downloaded.
                                zp.Save(msg & ".zip")
                            End Using
                            DownloadGateway.Start(msg & ".zip", Me)
                            SendMsg(SatResourceProxy.ResStr("Result_Transfer_Out"), ids.Count, msg.ShortFileName(True))
                            Exit Sub
                        End If
                    ' The three range-selector branches copy the dialog's From and To text into
                    ' the filters grid's current Field, and only on OK.
                    Case GetType(RangeSelector).ToString
                        Dim rs As RangeSelector = Sender
                        If rs IsNot Nothing AndAlso rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim fld As Field = CurrentFilter()
                            If fld IsNot Nothing Then
                                fld.FilterFrom = rs.txtFrom.Text
                                fld.FilterTo = rs.txtTo.Text
                            End If
                            Me.FiltersGrid.Update()
                            Exit Sub
                        End If
                    Case GetType(RangeSelectorAdhoc).ToString
                        Dim rs As RangeSelectorAdhoc = TryCast(Sender, RangeSelectorAdhoc)
                        If rs IsNot Nothing AndAlso rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim fld As Field = CurrentFilter()
                            If fld IsNot Nothing Then
                                fld.FilterFrom = rs.txtFrom.Text
                                fld.FilterTo = rs.txtTo.Text
                            End If
                            Me.FiltersGrid.Update()
                            Exit Sub
                        End If
                    Case GetType(RangeSelectorDate).ToString
                        Dim rs As RangeSelectorDate = TryCast(Sender, RangeSelectorDate)
                        If rs IsNot Nothing AndAlso rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim fld As Field = CurrentFilter()
                            If fld IsNot Nothing Then
                                fld.FilterFrom = rs.txtFrom.Text
                                fld.FilterTo = rs.txtTo.Text
                            End If
                            Me.FiltersGrid.Update()
                            Exit Sub
                        End If
                    ' The Field comes from the dialog's Tag set in OutputGrid_CellDoubleClick; its
                    ' slice values are written back and its description is rebuilt from the
                    ' dialog's text.
                    Case GetType(SubFieldDialog).ToString
                        Dim rs As SubFieldDialog = TryCast(Sender, SubFieldDialog)
                        If rs IsNot Nothing AndAlso rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim fld As Field = rs.Tag
                            fld.SubFieldLen = rs._len
                            fld.SubFieldStart = rs._start
                            fld.DecorateDescriptn(rs._description)
                            Exit Sub
                        End If

                    ' Name "New" appends the built field to the output list. Otherwise the built
                    ' expression is copied into the Field of the output grid's current row.
                    Case GetType(ExpressionBuilder).ToString
                        Dim eb As ExpressionBuilder = Sender
                        If eb.DialogResult = DialogResult.OK Then
                            If eb.Name = "New" Then
                                Dim f As Field = eb._f
                                Dim fcur As Field = If(OutputGrid.CurrentRow Is Nothing, Nothing, OutputGrid.CurrentRow.DataBoundItem)
                                If f IsNot Nothing Then _QD.Selected.AddField(f)
                            Else
                                Dim f As Field = eb._f
                                Dim fcur As Field = OutputGrid.CurrentRow.DataBoundItem
                                If f IsNot Nothing Then fcur.CopyExpression(f)
                            End If
                            Exit Sub
                        End If
                    Case GetType(UDParamDialog).ToString
                        Dim eb As UDParamDialog = Sender
                        ' A returned parameter field becomes a new filter; none returned means no
                        ' change.
                        If eb.DialogResult = DialogResult.OK Then
                            Dim f As Field = eb._f
                            If f Is Nothing Then Exit Sub
                            _QD.AddFilter(f)
                            Exit Sub
                        End If
                    ' Only the confirmation named "AnalQ0" clears the output list here; every
                    ' other confirmation is left to the base part.
                    Case GetType(ConfirmDialog).ToString
                        Dim eb As ConfirmDialog = Sender
                        If eb.Name = "AnalQ0" Then
                            If eb.DialogResult = DialogResult.OK Then _currentQD.Selected.Clear()

                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If

                    Case Else
                        MyBase.DialogClosed(Sender, e)

                End Select

            Else
                MyBase.DialogClosed(Sender, e)

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Imports queries only when the chosen file name matches "zip$". Archive entries are extracted
    ''' to a folder named after the archive under the user folder. The XML entry becomes the file to
    ''' import, and other entries are treated as report templates. Queries read from that file are
    ''' saved one by one. Per-query results and errors are appended to the ByRef msg, and the
    ''' extraction folder is deleted at the end.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        If spcExtensions.MatchesRegExp(_IFileName, "zip$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            Dim errorMsg As String = String.Empty
            Dim fName As String = _IFileName
            If String.IsNullOrEmpty(fName) Then Exit Sub

            Dim uFolder As String = String.Empty
            If Not fName.EndsWith(".xml", StringComparison.OrdinalIgnoreCase) Then
                Try
                    Using zp As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(fName)
                    Dim shortName As String = fName.ShortFileName(True)
                    If String.IsNullOrEmpty(shortName) Then Exit Sub
                    uFolder = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, shortName)
                    If Not My.Computer.FileSystem.DirectoryExists(uFolder) Then
                        My.Computer.FileSystem.CreateDirectory(uFolder)
                    End If
                    ' The folder path gets exactly one trailing separator, so the prefix check
                    ' below cannot accept a sibling such as "...\abc2" for the folder "...\abc".
                    Dim baseFolder As String = Path.GetFullPath(uFolder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
                    For Each zi As Ionic.Zip.ZipEntry In zp
                        ' Entry names have forward slashes changed to backslashes and leading
                        ' backslashes stripped, then are resolved to an absolute path. A name like
                        ' "../x.xml" resolves outside the folder, fails the prefix test and is
                        ' recorded and skipped, as is any rooted name.
                        Dim nFile As String = Path.GetFullPath(Path.Combine(baseFolder, zi.FileName.Replace("/", "\").TrimStart("\"c)))
                        If Not nFile.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) OrElse Path.IsPathRooted(zi.FileName.Replace("/", "\").TrimStart("\"c)) Then
                            errorMsg &= String.Format(SatResourceProxy.ResStr("File {0} is not a zip file."), zi.FileName) & Environment.NewLine
                            Continue For
                        End If
                        zi.Extract(uFolder, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                        If nFile.EndsWith(".xml", StringComparison.OrdinalIgnoreCase) Then
                            ' With several XML entries in one archive, the last one extracted is
                            ' the one imported.
                            fName = nFile
                        Else
                            Dim t1 As FileInfo = My.Computer.FileSystem.GetFileInfo(FlexcelRepository.GetTemplateName(nFile.ShortFileName(True)))
                            Dim t2 As FileInfo = My.Computer.FileSystem.GetFileInfo(nFile)
                            ' A template is replaced only when the existing file's creation time
                            ' is earlier than the extracted one's. A missing template reports the
                            ' earliest file time, so it is always copied.
                            If t1.CreationTime < t2.CreationTime Then
                                My.Computer.FileSystem.CopyFile(nFile, t1.FullName, True)
                                errorMsg &= String.Format(SatResourceProxy.ResStr("Copied template {0}."), t1.Name) & Environment.NewLine
                            End If
                        End If
                    Next
                    End Using
                Catch ex As Exception
                    ' A failure opening or extracting stops the rest of the archive. The import
                    ' still continues with whatever fName holds at that point.
                    errorMsg &= String.Format(SatResourceProxy.ResStr("File {0} is not a zip file."), fName) & Environment.NewLine
                End Try


            End If
            Dim qds = QD.NewQDs(fName)

            For Each q In qds
                Try
                    ' ApplyEdit commits the pending edit before Save. The try is per query, so one
                    ' failing query is dumped into the message and the others are still saved.
                    q.ApplyEdit()
                    q.Save()
                    errorMsg &= String.Format(SatResourceProxy.ResStr("Query {0} has been imported"), q.QdId) & Environment.NewLine
                Catch ex As Exception
                    ex.Dump(errorMsg)
                End Try
            Next
            msg &= errorMsg
            ' The extraction folder and everything in it are removed once the import is done.
            If My.Computer.FileSystem.DirectoryExists(uFolder) Then
                My.Computer.FileSystem.DeleteDirectory(uFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        End If

    End Sub


End Class
