' Edits one QDA record, kept in _QDA, on a tabbed screen with two grids: selection fields parsed
' from FieldText and sources parsed from FromText. Edits in either grid are turned back into XML
' text through the ListChanged handlers and through tab switches handled in RouteCommand. Buttons
' and tab pages pass their control name as a command to RouteCommand. Several commands open a
' ValueSelector, and its result comes back in DialogClosed, which rebuilds the field and source
' text or adds lookup links. Load, new, copy and save replace _QDA and then call BindBO so the
' three binding sources follow the new instance.
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports velvatix.Helper

Partial Public Class QDAUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Add-in schema for Query Designer")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("DB", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Typed view over _obj. Each method that replaces the record (NewBO, GetBO, Copy) rebinds
    ''' afterwards, and SaveQDA rebinds after saving, so the grids never keep parsing an old
    ''' instance.
    ''' </summary>
    Private Property _QDA() As QDA
        Get
            Return _obj
        End Get
        Set(ByVal value As QDA)
            _obj = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Starting with a blank record lets the Load handler call BindBO and parse FieldText and
        ' FromText before any record is fetched.
        _QDA = QDA.BlankQDA()
    End Sub

    Private Sub QDAUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' BindBO must run before the highlight calls below, because the highlighting reads the
        ' bound rows.
        BindBO()
        UIReset()
        SetNavBehaviours(Me.nav)
        ' Selecting this page raises nav_SelectedPageChanged, which routes the page name to
        ' RouteCommand and re-parses FieldText into the fields grid.
        Me.nav.SelectedItem = navSelectionsGrid

        Dim conlist As Connections = Connections.GetConnectionList()
        Me.lnkConn.LinkSource = conlist
        HighlightSelectionGrid()
        HighlightSourceGrid()
        nav.SelectedItem = navSelectionsGrid
        ' The raw text pages stay hidden until the "ZView" command makes them visible.
        navSelections.Visible = False
        navSource.Visible = False
        Me.LookupDataGridViewTextBoxColumn.HeaderText = ResStr("QueryScript")
        Me.FromCodeDataGridViewTextBoxColumn.HeaderText = ResStr("SchemaId")
        Me.GridSelections.AllowUserToResizeColumns = True
        Me.GridSelections.BackgroundColor = System.Drawing.Color.White
        Me.GridSelections.ShowCellErrors = True
        ' The name column takes the width left over in the grid. For example, a grid of 600 with
        ' node 100, type 80 and row headers 40 gives 600 - 100 - 80 - 40 - 9 = 371.
        Me.NameDataGridViewTextBoxColumn.Width = Me.GridSelections.Width - Me.NodeDataGridViewTextBoxColumn.Width - Me.TypeComboColumn.Width - Me.GridSelections.RowHeadersWidth - 9

        Me.gridSource.AllowUserToResizeColumns = True
        Me.gridSource.BackgroundColor = System.Drawing.Color.White
        Me.gridSource.ShowCellErrors = True
        Me.LookupDataGridViewTextBoxColumn.Width = Me.gridSource.Width - Me.FromCodeDataGridViewTextBoxColumn.Width - Me.gridSource.RowHeadersWidth - 9
    End Sub

    ''' <summary>
    ''' Paints every cell light yellow in rows whose bound QDAField has Type "S", compared without
    ''' case. DialogClosed gives this type to fields it adds from a chosen link schema.
    ''' </summary>
    Private Sub HighlightSelectionGrid()
        Dim field As QDAField
        For Each r As DataGridViewRow In GridSelections.Rows
            field = r.DataBoundItem
            If field IsNot Nothing AndAlso field.Type.Equals("S", StringComparison.OrdinalIgnoreCase) Then
                For colindex As Integer = 0 To r.Cells.Count - 1
                    r.Cells.Item(colindex).Style.BackColor = Drawing.Color.LightYellow
                Next
            End If
        Next
        GridSelections.Update()
    End Sub

    Private Sub HighlightSourceGrid()
        Dim src As QDASource
        For Each r As DataGridViewRow In gridSource.Rows
            src = r.DataBoundItem
            ' The pattern matches a backslash or a forward slash anywhere in FromCode. Such a
            ' source is treated as a link definition, which btnTest refuses to run. "Orders/Lines"
            ' is highlighted; "Orders" is not.
            If src IsNot Nothing AndAlso src.FromCode.MatchesRegExp("\\|\/", True) Then
                For colindex As Integer = 0 To r.Cells.Count - 1
                    r.Cells.Item(colindex).Style.BackColor = Drawing.Color.LightYellow
                Next
            End If
        Next
        gridSource.Update()
    End Sub

    ''' <summary>
    ''' The command name comes from WP.Tag. In the DataAccept state the command completes only if
    ''' SaveQDA returns True. Otherwise the command runs, and commands that change the set of
    ''' records clear the QDAInfoList cache so later selector lists show the change.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd = Me.WP.Tag
        If _state = UIGenPart.State.DataAccept Then
            If SaveQDA() = True Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend"
                    QDAInfoList.InvalidateCache()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Commands are control names, so each button and tab page selects its own case. Any exception
    ''' is shown and also sent as a message. The cursor is reset after the Try block, whether or not
    ''' the command failed.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ZView"
                    navSelections.Visible = True
                    navSource.Visible = True

                Case Me.btnSelectUserTable.Name
                    ' The pickers only open while the part is running. The chosen value arrives in
                    ' DialogClosed, matched by the selector name, which is passed here as cmd.
                    If _uiStage <> PartStages.Running Then Exit Select
                    ValueSelector.SelectValue(BO.TM.UTDInfoList.GetUTDInfoList(), Me, _
                                              ResStr("Select a user table from the list"), cmd, Nothing, Nothing, "")


                Case Me.btnSelectTable.Name
                    If _uiStage <> PartStages.Running Then Exit Select
                    ' Tables are listed from the record's DefaultConn, so the list depends on the
                    ' connection currently set on the record.
                    Dim tables As List(Of BO.SimpleInfo) = DBTable.GetTableInfos(Me._QDA.DefaultConn)
                    ValueSelector.SelectValue(tables, Me, _
                                              ResStr("Select a table from the list"), cmd, Nothing, Nothing, "")

                Case Me.btnSelectView.Name
                    If _uiStage <> PartStages.Running Then Exit Select
                    Dim views As List(Of BO.SimpleInfo) = DBView.GetViewsInfos(Me._QDA.DefaultConn)
                    ValueSelector.SelectValue(views, Me, _
                                              ResStr("Select a table from the list"), cmd, Nothing, Nothing, "")
                ' Showing the fields grid re-parses FieldText, so edits made on the raw text page
                ' appear in the grid.
                Case Me.navSelectionsGrid.Name
                    If _QDA Is Nothing Then Exit Select
                    Me.QDAFieldsBindingSource.DataSource = QDAFields.Parse(Me._QDA.FieldText)

                ' Showing the raw fields page writes the grid back to FieldText as XML, the
                ' reverse of the grid case above.
                Case Me.navSelections.Name
                    If _QDA Is Nothing Then Exit Select
                    Me._QDA.FieldText = CType(Me.QDAFieldsBindingSource.DataSource, QDAFields).BuildXML.ToString

                Case Me.navSourceGrid.Name
                    If _QDA Is Nothing Then Exit Select
                    ' Same as the fields grid case, but for sources and FromText.
                    Me.QDASourcesBindingSource.DataSource = QDASources.Parse(Me._QDA.FromText)

                Case Me.navSource.Name
                    If _QDA Is Nothing Then Exit Select
                    Me._QDA.FromText = CType(Me.QDASourcesBindingSource.DataSource, QDASources).BuildXML.ToString

                Case Me.btnTest.Name
                    ' Testing works on the current row of the sources grid. Nothing happens when
                    ' no row is current or the row has no bound item.
                    Dim drv As DataGridViewRow = gridSource.CurrentRow
                    If drv Is Nothing OrElse drv.DataBoundItem Is Nothing Then Exit Select
                    Dim src As QDASource = drv.DataBoundItem

                    If Not src.FromCode.MatchesRegExp("\\|\/", True) Then
                        ' The connection string is resolved from DefaultConn. The resulting table
                        ' is shown in a modal preview that is disposed when it closes.
                        Dim con As String = CONInfo.Get_Connection(_QDA.DefaultConn)
                        Dim dt As DataTable = src.Test(con)
                        Using dlg As New PreviewList(dt, "", "")
                            dlg.ShowDialog()
                        End Using
                    Else
                        SendMsg(ResStr("Cannot test a link definition"))
                    End If

                Case Me.btsInsert.Name
                    ' Lists existing QDA schemas. When the user confirms, DialogClosed opens
                    ' LinkEditorDlg for the chosen schema.
                    ValueSelector.SelectValue(QDAInfoList.GetQDAInfoList(), Me, _
                                              "Select table you want to look up", cmd, Nothing, Nothing, "")
                Case Me.btnAdd.Name
                    ' The new field is inserted after the current row. With Position 2 and Count
                    ' 5, pos is 3 and 5 > 2, so it is inserted at index 3. On an empty list
                    ' Position is -1, pos is 0, and Insert(0) runs. Adding the field raises
                    ' ListChanged, which rewrites FieldText.
                    Dim pos As Integer = Me.QDAFieldsBindingSource.Position + 1
                    If Me.QDAFieldsBindingSource.Count > pos - 1 Then
                        Me.QDAFieldsBindingSource.Insert(pos, New QDAField(_QDA.SchemaId))
                    Else
                        Me.QDAFieldsBindingSource.Add(New QDAField(_QDA.SchemaId))
                    End If

                Case Me.btnAddLink.Name
                    ValueSelector.SelectValue(QDAInfoList.GetQDAInfoList(), Me, _
                                              "Select table you want to look up", cmd, Nothing, Nothing, "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' Existence is checked by the key textbox's trimmed text, the same key NewBO, GetBO and
        ' DeleteBO use.
        Return QDA.Exists(Me.SchemaIdKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key now typed in the textbox. After rebinding, the screen
            ' switches to amend mode so the copy can be edited before it is saved.
            Dim qda As QDA = Me._QDA.CloneQDA(Me.SchemaIdKryptonTextBox.Text.Trim)
            _QDA = qda
            BindBO()
            MyBase.UIAmend()
        Catch ex As Exception
            SendMsg(ex)

        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim OK As Boolean = False
        Try
            ' OK is set before BindBO, so the result reports that the record was created, not that
            ' binding succeeded.
            _QDA = QDA.NewQDA(Me.SchemaIdKryptonTextBox.Text.Trim)
            OK = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return OK
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim OK As Boolean = False
        Try
            _QDA = QDA.GetQDA(Me.SchemaIdKryptonTextBox.Text.Trim)
            OK = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return OK
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim OK As Boolean = False
        Try
            ' Only the stored record is deleted. _QDA and the bindings are left unchanged here.
            QDA.DeleteQDA(Me.SchemaIdKryptonTextBox.Text.Trim)
            OK = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return OK
    End Function

    Private Function SaveQDA() As Boolean
        Dim OK As Boolean = False
        Try
            ' Pending edits are committed before Save. BindBO then re-parses the saved text into
            ' both grids.
            Me._QDA.ApplyEdit()
            Me._QDA.Save()
            OK = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return OK
    End Function

    Protected Overrides Sub BindBO()
        ' The grids are bound to parsed lists, not to the record's text. Changes reach FieldText
        ' and FromText only through the ListChanged handlers or the raw text page cases in
        ' RouteCommand.
        Me.QDABindingSource.DataSource = _QDA
        Me.QDAFieldsBindingSource.DataSource = QDAFields.Parse(Me._QDA.FieldText)
        Me.QDASourcesBindingSource.DataSource = QDASources.Parse(Me._QDA.FromText)
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.SchemaIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._QDA.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        Return QDAInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is given "SchemaId" and a blank record, and no result from it is used
            ' here.
            Dim dlg As New TIDL(Of QDA)("SchemaId", QDA.BlankQDA, ResStr("TransferInPrompt"))
            dlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Shared Sub SetNavBehaviours(ByVal nav As TabControl)
        ' pg is untyped, so AutoScroll is set on each tab page through late binding.
        Dim pg
        For Each pg In nav.TabPages
            pg.AutoScroll = True
        Next
    End Sub

    Private Sub Control_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldTextKryptonRichTextBox.Enter, FromTextKryptonRichTextBox.Enter, gridSource.Enter, GridSelections.Enter
        ' Entering one of the editors while running brings its tab page forward.
        If Me._uiStage <> PartStages.Running Then Return
        ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
    End Sub

    ''' <summary>
    ''' Walks up the parent chain until it reaches a TabPage that has a parent, then selects that
    ''' page in its parent TabControl. Running past the top of the chain returns on Nothing.
    ''' </summary>
    Private Shared Sub ShowPageContainsControl(ByVal ctr As Control)
        If ctr Is Nothing Then Return
        If TypeOf (ctr) Is TabPage AndAlso ctr.Parent IsNot Nothing Then
            Dim nav As TabControl = ctr.Parent
            nav.SelectedItem = (ctr)
        Else
            ShowPageContainsControl(ctr.Parent)
        End If
    End Sub

    Private Sub nav_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nav.SelectedIndexChanged
        ' Every page change goes through RouteCommand, which drives the parse and write-back cases
        ' for the grid and text pages.
        RouteCommand(Me.nav.SelectedItem.Name)
    End Sub

    Private Sub btnSelectView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsInsert.Click, btnAddLink.Click, btnAdd.Click, btnTest.Click
        RouteCommand(CType(sender, Button).Name)
    End Sub

    Private Sub GridSelections_DataError(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles gridSource.DataError, GridSelections.DataError
        ' Grid conversion errors become a message instead of an unhandled exception.
        SendMsg(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' A change of current row repaints the highlight, for example after the grid is rebound.
    ''' </summary>
    Private Sub QDASourcesBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QDASourcesBindingSource.CurrentChanged
        HighlightSourceGrid()
    End Sub

    Private Sub QDASourcesBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles QDASourcesBindingSource.ListChanged
        ' Only adds, deletes and item changes rewrite FromText. Other change types, such as the
        ' reset caused by assigning a new DataSource, leave the text alone.
        Select Case e.ListChangedType
            Case ListChangedType.ItemAdded, ListChangedType.ItemDeleted, ListChangedType.ItemChanged
                Me._QDA.FromText = CType(Me.QDASourcesBindingSource.DataSource, QDASources).BuildXML.ToString
        End Select
    End Sub

    Private Sub QDAFieldsBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles QDAFieldsBindingSource.ListChanged
        Select Case e.ListChangedType
            ' Besides writing FieldText, rows are highlighted again, since an edit may have set a
            ' field's Type to "S".
            Case ListChangedType.ItemAdded, ListChangedType.ItemDeleted, ListChangedType.ItemChanged
                Me._QDA.FieldText = CType(Me.QDAFieldsBindingSource.DataSource, QDAFields).BuildXML.ToString
                HighlightSelectionGrid()
        End Select
    End Sub

    Private Sub QDAFieldsBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QDAFieldsBindingSource.CurrentChanged
        ' A change of current row repaints the highlight, for example after the fields grid is
        ' rebound.
        HighlightSelectionGrid()
    End Sub

    ''' <summary>
    ''' Dispatches on the sender. ValueSelector results are told apart by the selector name, which
    ''' RouteCommand set to the button name. LinkEditorDlg results add lookup links. Everything else
    ''' goes to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            Dim cmd As String
            If Sender IsNot Nothing Then
                If TypeOf Sender Is ValueSelector Then
                    With (CType(Sender, ValueSelector))
                        If .Name = Me.btsInsert.Name Then
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                cmd = .ReturnID
                                If Not String.IsNullOrEmpty(cmd) Then
                                    ' The editor gets a freshly parsed field list, and its closing
                                    ' is routed back into this method.
                                    Dim editor As New LinkEditorDlg(QDAFields.Parse(Me._QDA.FieldText), cmd, String.Empty)
                                    AddHandler editor.FormClosing, AddressOf DialogClosed
                                    editor.Show()
                                End If
                            End If

                        ElseIf .Name = Me.btnAddLink.Name Then
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                cmd = .ReturnID
                                If Not String.IsNullOrEmpty(cmd) Then
                                    Dim fld As New QDAField(_QDA.SchemaId)
                                    fld.Type = "S"
                                    fld.Node = cmd
                                    fld.Name = cmd & " - Details"
                                    Dim pos As Integer = Me.QDAFieldsBindingSource.Position + 1
                                    If Me.QDAFieldsBindingSource.Count > pos - 1 Then
                                        Me.QDAFieldsBindingSource.Insert(pos, fld)
                                    Else
                                        Me.QDAFieldsBindingSource.Add(fld)
                                    End If
                                    Dim editor As New LinkEditorDlg(QDAFields.Parse(Me._QDA.FieldText), cmd, String.Empty)
                                    AddHandler editor.FormClosing, AddressOf DialogClosed
                                    editor.Show()
                                End If
                            End If

                        ElseIf .Name = Me.btnSelectTable.Name Then
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                cmd = .ReturnID
                                If Not String.IsNullOrEmpty(cmd) Then
                                    ' The first table whose Code equals the chosen id is used. Its
                                    ' generated field and source text replace the record's
                                    ' FieldText and FromText entirely. If no code matches, nothing
                                    ' changes.
                                    Dim tbls As List(Of BO.SimpleInfo) = DBTable.GetTableInfos(Me._QDA.DefaultConn)
                                    For Each si As BO.SimpleInfo In tbls
                                        If si.Code = cmd Then
                                            Dim tbl As New DBTable(si, Me._QDA.DefaultConn)
                                            _QDA.FieldText = tbl.MySchemaText(Me._QDA.SchemaId)
                                            Me.QDAFieldsBindingSource.DataSource = QDAFields.Parse(Me._QDA.FieldText)
                                            _QDA.FromText = tbl.MySourceText(Me._QDA.SchemaId)
                                            Me.QDASourcesBindingSource.DataSource = QDASources.Parse(Me._QDA.FromText)
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If

                        ElseIf .Name = Me.btnSelectView.Name Then
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                cmd = .ReturnID
                                If Not String.IsNullOrEmpty(cmd) Then
                                    ' Same as the table case, using the views of DefaultConn.
                                    Dim views As List(Of BO.SimpleInfo) = DBView.GetViewsInfos(Me._QDA.DefaultConn)
                                    For Each si As BO.SimpleInfo In views
                                        If si.Code = cmd Then
                                            Dim vw As New DBView(si, Me._QDA.DefaultConn)
                                            _QDA.FieldText = vw.MySchemaText(Me._QDA.SchemaId)
                                            Me.QDAFieldsBindingSource.DataSource = QDAFields.Parse(Me._QDA.FieldText)
                                            _QDA.FromText = vw.MySourceText(Me._QDA.SchemaId)
                                            Me.QDASourcesBindingSource.DataSource = QDASources.Parse(Me._QDA.FromText)
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If

                        ElseIf .Name = Me.btnSelectUserTable.Name Then
                            If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                                cmd = .ReturnID
                                If Not String.IsNullOrEmpty(cmd) Then
                                    ' The user table's generated field and source text replace the
                                    ' record's existing text, as in the table case.
                                    Dim utd As BO.TM.UTDInfo = BO.TM.UTDInfoList.GetUTDInfo(cmd)
                                    Me._QDA.FieldText = utd.MySchemaText(Me._QDA.SchemaId)
                                    Me.QDAFieldsBindingSource.DataSource = QDAFields.Parse(Me._QDA.FieldText)
                                    Me._QDA.FromText = utd.MySourceText(Me._QDA.SchemaId)
                                    Me.QDASourcesBindingSource.DataSource = QDASources.Parse(Me._QDA.FromText)
                                End If
                            End If


                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If
                    End With
                ElseIf TypeOf Sender Is LinkEditorDlg Then
                    With CType(Sender, LinkEditorDlg)
                        If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The lookup link is added straight to the bound source list. FromText
                            ' is therefore rebuilt explicitly, and the bindings are reset so the
                            ' grid shows the new entries.
                            Dim qdasource As QDASources = QDASourcesBindingSource.DataSource
                            qdasource.AddLookUpLink(Me._QDA.SchemaId, .GetChildrenSchema(), .GetLookupDic())
                            Me._QDA.FromText = qdasource.BuildXML.ToString
                            QDASourcesBindingSource.ResetBindings(False)
                            Me.Update()
                        End If
                    End With
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors from closing dialogs are logged and shown to the user.
            TextLogger.Log(ex)
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    Private Sub btsNewTable_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectUserTable.Click, btnSelectView.Click, btnSelectTable.Click
        ' The table, view and user-table picker buttons route by their own names to the matching
        ' RouteCommand cases.
        RouteCommand(CType(sender, Button).Name)
    End Sub

End Class
