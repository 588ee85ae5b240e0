' Shows the result of a query definition held in _QD in the GridEx1 list, beside a tree of the
' schema's fields. Ticking, double-clicking or dragging fields changes the query's selected
' fields, and Reload then refills the grid. On load the part builds the action bar, fills and
' decorates the grid, loads the tree and ticks the selected fields. The _suppressCheck flag stops
' those programmatic ticks from re-entering QueryChanged. Commands from the action bar, the search
' box and the keyboard go through RouteCommand, which handles search, refresh, report output and
' opening documents from the current row, and passes anything else to the base class.
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports System.Drawing
Imports System.IO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Public Class AnalyserUI
    Inherits velvatix.UI.UIPart

    ''' <summary>
    ''' Builds the part's identity from the query id, so QdId "Q1" gives "QD:Q1".
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return String.Format("QD:{0}", _QD.QdId)
    End Function

    Public Overrides ReadOnly Property SystemCalledOnly As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("QDEX", False, Nothing)
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            If _QD IsNot Nothing Then
                Return _QD.Description
            Else
                Return SatResourceProxy.ResStr("Run Query Result")
            End If
        End Get
    End Property

    ''' <summary>
    ''' With a query, QdId "Q1", _DTB "A" and _LDG "B" give "Q1@A-B". Without one the same fields
    ''' give "A-B".
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If _QD IsNot Nothing Then
                Return String.Format("{0}@{1}-{2}", _QD.QdId, _DTB, _LDG)
            Else
                Return String.Format("{0}-{1}", _DTB, _LDG)
            End If
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The order matters. The grid structure is read after the data is loaded, and the tree is
    ''' marked only after it is built. If a saved layout exists, its captions and currency formats
    ''' are applied. If applying them fails, or there is no layout, the preview decoration is used
    ''' instead. The navigation and query buttons are hidden outside the Try, so they are hidden
    ''' even when loading fails.
    ''' </summary>
    Private Sub Analyser_Load(sender As Object, e As EventArgs)
        DecorateActionBar()
        Try
            LoadDataFromQD(_QD)
            ListViewExtension.RetrieveStructure(GridEx1)
            If Not String.IsNullOrEmpty(_QD.Layout) Then
                Try
                    ListViewExtension.DecorateColumnCaption(GridEx1, True)
                    ListViewExtension.DecorateCurrencyColumnFormat(GridEx1)
                Catch ex As Exception
                    DecoratePreviewList(GridEx1)
                End Try
            Else
                DecoratePreviewList(GridEx1)
            End If

            TreeViewLoader.doLoad(TreeView1, _QD.SchemaId)

            MarkTree(_QD)

            ListViewExtension.RemoveAllFilters(GridEx1)
            ListViewExtension.SetFirstCurrentCell(GridEx1)
            _specButtons.ExtendedDesc.Text = Me.ExtendedDescriptn
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnQuery.Visible = False

    End Sub
    ''' <summary>
    ''' Only currency columns that have a CustomTemplate are reformatted. A null value becomes 0
    ''' through Nz, so a template of "{0:N2}" shows "0.00". Text that is not numeric makes CDec
    ''' throw.
    ''' </summary>
    Private Sub GridEx1_ItemFormatting(sender As Object, e As Gizmox.WebGUI.Forms.ListViewItemFormattingEventArgs) Handles GridEx1.ItemFormatting
        Dim c As Integer = e.SubItemIndex
        Dim views As ListView = CType(sender, ListView)

        Dim actype As ListViewColumnType = views.Columns(c).Type
        If actype = ListViewColumnType.Currency Then
            If Not String.IsNullOrEmpty(views.Columns(c).CustomTemplate) Then
                e.Value = String.Format(views.Columns(c).CustomTemplate, CDec(StrUtilities.Nz(e.Value, CStr(0))))
            End If
        End If
    End Sub
    ''' <summary>
    ''' While this is True, AfterCheck ignores tick changes. Without it, MarkTree and the
    ''' double-click toggle would call QueryChanged, and so Reload, for every node they change.
    ''' </summary>
    Private _suppressCheck As Boolean = False
    Private Sub MarkTree(ByVal pQD As QD)
        If pQD Is Nothing Then Return
        ' Finally resets the flag even if marking throws, so later user ticks are still handled.
        _suppressCheck = True
        Try
            For Each o As Object In TreeView1.Nodes
                MarkTreeNode(o, pQD)
            Next
        Finally
            _suppressCheck = False
        End Try
    End Sub
    ''' <summary>
    ''' Walks the tree depth first. A node is ticked exactly when the query's Selected list contains
    ''' its Field tag. Nodes whose tag is not a Field keep their state, but their children are still
    ''' visited.
    ''' </summary>
    Private Sub MarkTreeNode(ByVal tNode As TreeNode, ByVal pQd As QD)
        Dim tField As Field = tNode.Tag
        If Not tField Is Nothing Then
            If pQd.Selected.Contains(tField) Then
                tNode.Checked = True
            Else
                tNode.Checked = False
            End If
        End If
        For Each o As Object In tNode.Nodes
            MarkTreeNode(o, pQd)
        Next
    End Sub

    ''' <summary>
    ''' Does something only when _hiddenRows is positive. It shows a confirmation with that count
    ''' filled into {0}.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _hiddenRows > 0 Then ConfirmDialog.Confirm(SatResourceProxy.ResStr("Number of hidden rows : {0}"), _hiddenRows)
    End Sub
    ''' <summary>
    ''' Unlike load, this ignores any saved layout and always uses the preview decoration. Clearing
    ''' _originalListView makes the next search take a fresh snapshot of the new rows, not stale
    ''' ones.
    ''' </summary>
    Private Sub Reload()
        Try
            _originalListView = Nothing
            LoadDataFromQD(_QD)
            ListViewExtension.RetrieveStructure(GridEx1)
            DecoratePreviewList(GridEx1)

            ListViewExtension.RemoveAllFilters(GridEx1)
            ' Moves column 0 to the last display position. With five columns it gets DisplayIndex
            ' 4.
            GridEx1.Columns(0).DisplayIndex = GridEx1.Columns.Count - 1
            GridEx1.Update()
            Localization.LocalizeListView(GridEx1)
            ' Points the list's context menu at the grid again after the refill.
            _cmsListView.TargetList = GridEx1
            Me.Update()
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Report is offered only when the query id is in QDInfoList, the same check FlexcelOuput
    ''' makes. MakeupMyButtons comes last, so it sees every command added before it.
    ''' </summary>
    Private Sub DecorateActionBar()
        ActionBar1.BOFullName = GetType(QD).ToString
        ActionBar1.AddCommand("Print")
        Dim key As String = _QD.QdId
        Dim QdFile As QDinfo = Nothing
        If QDInfoList.ContainsCode(key, QdFile) Then
            ActionBar1.AddCommand("Report")
        End If
        ActionBar1.AddCommand("Seperator")
        ActionBar1.AddCommand("Document")

        ActionBar1.SpecCmd2 = "Refresh"
        ActionBar1.MakeupMyButtons()

    End Sub
    ''' <summary>
    ''' Any exception from a command is shown as a message, not raised. Commands not matched here go
    ''' to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "NoFilter"
                    ListViewExtension.RemoveAllFilters(GridEx1)
                Case "cmnSaveLayout"
                    If Not _QD Is Nothing AndAlso QD.Exists(_QD.QdId) Then
                        Dim MemoryStream As New MemoryStream
                    End If
                Case "cmnResetLayout"
                    If Not _QD Is Nothing AndAlso QD.Exists(_QD.QdId) Then
                        ' Clearing Layout as well makes the next load fall back to the preview
                        ' decoration, because Analyser_Load only applies captions when Layout is
                        ' not empty.
                        _QD.ResetLayout()
                        _QD.Layout = String.Empty
                    End If
                Case "Refresh"
                    Reload()
                Case "Print"
                    SendMsg("Not Supported")
                Case "Report", "Excel"
                    FlexcelOuput(cmd)
                ' Builds a reference list from whichever known columns the current row has. A
                ' prefix marks the kind of each value. A row with ACCNT_CODE " 1001 " and
                ' ITEM_CODE "X9" yields "CA#1001|IR#X9". Nothing is sent if the grid is empty or
                ' has no current row.
                Case "Document"
                    If _QD Is Nothing Then Return
                    If GridEx1 Is Nothing OrElse GridEx1.Items.Count <= 0 Then Return
                    If CurrentRow(GridEx1) Is Nothing Then Return

                    Dim hear As Dictionary(Of String, Integer) = MyColumnHeaders(GridEx1)
                    Dim orderlist As New List(Of String)
                    If hear.ContainsKey("TREFERENCE") Then
                        ' TREFERENCE reads the cell's Text through Cells(). The other columns read
                        ' Value through the row.
                        orderlist.Add(Cells(CurrentRow(GridEx1))(hear("TREFERENCE")).Text.Trim())
                    End If
                    If hear.ContainsKey("MVMNT_REF") Then
                        orderlist.Add(CurrentRow(GridEx1).Cells(hear("MVMNT_REF")).Value.ToString().Trim())
                    End If
                    If hear.ContainsKey("ACCNT_CODE") Then
                        orderlist.Add("CA#" & CurrentRow(GridEx1).Cells(hear("ACCNT_CODE")).Value.ToString().Trim())
                    End If
                    If hear.ContainsKey("ADD_CODE") Then
                        orderlist.Add("NA#" & CurrentRow(GridEx1).Cells(hear("ADD_CODE")).Value.ToString().Trim().Trim())
                    End If

                    If hear.ContainsKey("ASSET_CODE") Then
                        orderlist.Add("AR#" & CurrentRow(GridEx1).Cells(hear("ASSET_CODE")).Value.ToString().Trim())
                    End If

                    If hear.ContainsKey("ITEM_CODE") Then
                        orderlist.Add("IR#" & CurrentRow(GridEx1).Cells(hear("ITEM_CODE")).Value.ToString().Trim())
                    End If

                    If hear.ContainsKey("JRNAL_TYPE") Then
                        orderlist.Add("JD#" & CurrentRow(GridEx1).Cells(hear("JRNAL_TYPE")).Value.ToString().Trim())
                    End If

                    If hear.ContainsKey("EMPL_CODE") Then
                        orderlist.Add("EMP#" & CurrentRow(GridEx1).Cells(hear("EMPL_CODE")).Value.ToString().Trim())
                    End If

                    If hear.ContainsKey("CDD_CODE") Then
                        orderlist.Add("CDD#" & CurrentRow(GridEx1).Cells(hear("CDD_CODE")).Value.ToString().Trim())
                    End If

                    Dim DESCList As New List(Of String)
                    If orderlist.Count = 0 AndAlso DESCList.Count = 0 Then
                        Return
                    Else
                        ' Blank entries are dropped and repeats merged, keeping first-seen order.
                        ' Only the unprefixed TREFERENCE and MVMNT_REF values can be blank,
                        ' because the prefixed ones always contain text.
                        Dim MergeOrders As List(Of String) = _
                        (From itm As String In orderlist.Union(DESCList) Where itm IsNot Nothing AndAlso itm.Trim() <> "").Distinct().ToList()

                        Dim orderby As String = String.Empty
                        If (MergeOrders.Count <> 0) Then
                            orderby = String.Join("|", MergeOrders.ToArray())
                            SendCmd("DQUI", New DM.DQ_ParamsBag With {.Reference = orderby
                                                       })
                        End If
                    End If
                Case "Escape"
                    ActionBar1.FocusActionBox(False)
                ' The first search saves every grid row. Each search then restores the full saved
                ' set before filtering, so searches do not narrow each other's results.
                Case "Search"
                    If _originalListView Is Nothing Then
                        _originalListView = New List(Of ListViewItem)()
                        For Each o As Object In GridEx1.Items
                            _originalListView.Add(CType(o, ListViewItem))
                        Next
                    End If
                    GridEx1.Items.Clear()
                    For Each itm As ListViewItem In _originalListView
                        GridEx1.Items.Add(itm)
                    Next
                    Search(GridEx1, SearchTextBox1.Text)
                Case "ClearSearch"
                    ' Restores the saved rows only if a search has taken a snapshot. Focus returns
                    ' to the search box either way.
                    If Not _originalListView Is Nothing Then
                        GridEx1.Items.Clear()
                        For Each itm As ListViewItem In _originalListView
                            GridEx1.Items.Add(itm)
                        Next
                        Me.Update()
                    End If
                    SearchTextBox1.Focus()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only queries listed in QDInfoList can be output. A fresh copy is fetched with GetQD and
    ''' given the current filters in place of its own. Report and Excel output therefore use the
    ''' stored definition with the filters now in use.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim qdinfo As QDinfo = Nothing
        If _QD Is Nothing OrElse Not QDInfoList.ContainsCode(_QD.QdId, qdinfo) Then
            SendMsg(SatResourceProxy.ResStr("Adhoc query is not reportable"))
            Exit Sub
        End If

        Dim tBackupQD As QD = QD.GetQD(_QD.QdId)

        tBackupQD.Filters.Clear()
        For Each tItem As Field In _QD.Filters
            tBackupQD.AddFilter(tItem)
        Next

        Select Case cmd
            Case "Report"
                SendCmd("DGUI", tBackupQD)
            Case "Excel"
                ' The Excel file is created first, then the user is told and the file named by
                ' GetReportFileName is downloaded.
                FlexelReporter.CreateReport(tBackupQD)
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), tBackupQD.QdId)
                DownloadGateway.Start(FlexcelRepository.GetReportFileName(tBackupQD.QdId, False), Me)
        End Select
    End Sub
    Private Sub ActionBar1_BarCommand(command As String) Handles ActionBar1.BarCommand
        RouteCommand(command)
    End Sub
    ''' <summary>
    ''' Short commands from the action box go straight to SendCmd and do not pass through
    ''' RouteCommand.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        SendCmd(Shortcommand)
    End Sub
#Region "EventHandlerForTreeView"
    ''' <summary>
    ''' Ticks set by MarkTree or the double-click handler are ignored here, so each user change is
    ''' handled once.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck
        If _suppressCheck Then Return
        QueryChanged(e.Node)
    End Sub
    ''' <summary>
    ''' A click selects the node, so the Enter key handler below acts on the clicked node.
    ''' </summary>
    Private Sub TreeView1_NodeMouseHover(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        TreeView1.SelectedNode = e.Node
    End Sub
    ''' <summary>
    ''' Enter adds the selected node's Field unless its FType is "S". The node's tick is not
    ''' changed, and no reload happens here.
    ''' </summary>
    Private Sub TreeView1_NodeMouseHover(sender As Object, e As KeyPressEventArgs) Handles TreeView1.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim node = TreeView1.SelectedNode
            If Not node Is Nothing AndAlso Not node.Tag Is Nothing Then
                If TypeOf node.Tag Is Field _
                    AndAlso CType(node.Tag, Field).FType <> "S" Then

                    _QD.AddSelectedField(node.Tag)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The check is flipped while suppressed so AfterCheck does not run QueryChanged, which is then
    ''' called once directly.
    ''' </summary>
    Private Sub TreeView1_MouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        Dim pNode As TreeNode = e.Node
        _suppressCheck = True
        Try
            pNode.Checked = Not pNode.Checked
        Finally
            _suppressCheck = False
        End Try
        QueryChanged(pNode)
    End Sub
    ''' <summary>
    ''' Ticking a node adds its field, unless the FType is "S" or the query holds it (MarkTree
    ''' ticks those), and then reloads. Unticking removes every selected field with the same
    ''' MyCode, so duplicates go too. An "S" node that is unticked does not reload. A Tag that is
    ''' not a Field throws, and the empty Catch drops the error.
    ''' </summary>
    Private Sub QueryChanged(ByVal pNode As TreeNode)
        Try
            If Not pNode Is Nothing Then
                If pNode.Checked Then
                    If CType(pNode.Tag, Field).FType <> "S" AndAlso Not _QD.Selected.Contains(pNode.Tag) Then
                        _QD.AddSelectedField(CType(pNode.Tag, Field))
                    End If
                    Reload()
                ElseIf CType(pNode.Tag, Field).FType <> "S" Then
                    ' ToList copies the matches before any removal, so Selected is not changed
                    ' while it is being enumerated.
                    For Each itm As Field In (From f As Field In _QD.Selected Where f.MyCode = pNode.Tag.MyCode).ToList()
                        _QD.Selected.Remove(itm)
                    Next
                    Reload()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the dropped Field to the query and reloads. Errors, including a drop that holds no
    ''' Field, are swallowed.
    ''' </summary>
    Private Sub DataGridViewFilters_DragDrop(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DragEventArgs) Handles GridEx1.DragDrop
        Try
            _QD.AddSelectedField(e.Data.GetData(GetType(Field)))
            Reload()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "EventHandlerForSearchTextBox"
    ''' <summary>
    ''' Enter with empty text clears the search instead of searching.
    ''' </summary>
    Private Sub SearchTextBox1_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        If Not String.IsNullOrEmpty(SearchTextBox1.Text) Then
            RouteCommand("Search")
        Else
            RouteCommand("ClearSearch")
        End If
    End Sub
    Private Sub SearchTextBox1_Search(sender As Object, e As EventArgs) Handles SearchTextBox1.Search
        RouteCommand("Search")
    End Sub

    Private Sub SearchTextBox1_Clear(sender As Object, e As EventArgs) Handles SearchTextBox1.Clear
        RouteCommand("ClearSearch")
    End Sub
#End Region

End Class
