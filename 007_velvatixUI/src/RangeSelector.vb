' A modal list picker that lets the user choose a range of codes, returned as "from..to" or as a
' single code. Callers use the shared entry points: SelectValueByKey turns a key into a link
' source code, SelectRange turns that code into a list, and SelectRangeFromInfoList builds the
' form, prefills both ends and hooks the caller's DialogClosed to FormClosing before showing it.
' Inside the form, double-clicks and multi-row selection fill the two text boxes, while the
' buttons, keys, search box and context menu all go through RouteCommand. Select stores the range
' in _returnCode and closes with OK, so the caller reads it when its closing handler runs.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Office
Imports velvatix.Helper
Imports System.Text.RegularExpressions
Public Class RangeSelector

    Public _sourceCode As String = String.Empty

    Dim filterCode As String = String.Empty
    Dim _prompt As String = String.Empty

    ''' <summary>
    ''' Rows shown in the grid, read back by DataItemIndex in the double-click and selection
    ''' handlers and released when the form closes.
    ''' </summary>
    Public _List As IEnumerable

    ''' <summary>
    ''' True when the next double-click fills the From box; each double-click flips it so the two
    ''' ends alternate.
    ''' </summary>
    Private _FillFromTextBox As Boolean = True
    ''' <summary>
    ''' Called by Refresh, if set, so the owner can drop or rebuild its cached list; cleared on
    ''' closing.
    ''' </summary>
    Public _invalidateSub As Invalidate = Nothing
    Public ReturnList As List(Of Object)
    ''' <summary>
    ''' Set only by the Select command and not cleared on closing, so a DialogClosed handler can
    ''' still read it.
    ''' </summary>
    Public _returnCode As String = String.Empty
    Private _resetLayout As Boolean


    ''' <summary>
    ''' Snapshot of the grid rows taken at the first search, so later searches can bring back rows
    ''' that an earlier search removed.
    ''' </summary>
    Private _originalListView As List(Of ListViewItem) = Nothing

    ''' <summary>
    ''' Create a form show list of IInfo
    ''' </summary>
    ''' <param name="list">List of IInfo object</param>
    ''' <param name="Prompt">Title of Form</param>
    ''' <param name="filter">Filter string</param>
    ''' <remarks></remarks>
    Private Sub New(list As IEnumerable, Optional prompt As String = "", Optional filter As String = "")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The constructor is private, so forms are made only by SelectRangeFromInfoList, which
        ' prefills the text boxes and wires the closing handler.
        _List = list
        _prompt = prompt
        If Not String.IsNullOrEmpty(filter) Then
            filterCode = filter
        End If
        ' Enter and Escape press OK and Cancel, which route to the Select and Exit commands.
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub RangeSelector_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Without a list the form keeps its designer size, title and content.
        If _List Is Nothing Then Exit Sub

        ' The size is taken from ValueSelector so both pickers open at the same size.
        Me.Width = ValueSelector.MyWidth
        Me.Height = ValueSelector.MyHeight
        Localize(Me)

        Me.Text = _prompt

        ' The grid binds to the list directly and pages it 20 rows at a time; handlers map a row
        ' back to the list through DataItemIndex.
        ListView1.DataSource = _List
        ListView1.ItemsPerPage = 20
        ListView1.UseInternalPaging = True
        Localize(Me)

        ' Failures while decorating or loading the layout are reported but do not stop the form
        ' from opening.
        Try
            Me.CmsListView1.TargetList = Me.ListView1
            Me.ListView1.DecorateInfoList()
            Me.ListView1.LoadLayout()
            Icon = velvatixRes.ResIco("Range")
        Catch ex As Exception
            ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
        End Try

    End Sub

    Private Sub RangeSelector_FormClosing(sender As System.Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the list and the refresh callback are released; _returnCode and DialogResult stay
        ' readable by the caller's handler.
        _List = Nothing
        _invalidateSub = Nothing

    End Sub

    Public Shared Sub SelectRangeFromInfoList(infoList As IEnumerable, ByRef Target As IDialogClosing, pFrom As String, pto As String, Optional prompt As String = "", Optional filter As String = "")
        ' A null list returns without showing anything, so the target's DialogClosed is never
        ' called.
        If infoList Is Nothing Then Exit Sub
        ' Using disposes the form once the modal ShowDialog returns, after the closing handlers
        ' have run.
        Using asva = New RangeSelector(infoList, prompt, filter)
            asva.txtFrom.Text = pFrom
            asva.txtTo.Text = pto
            asva.Name = prompt
            ' The caller learns the outcome only through this handler on FormClosing.
            AddHandler asva.FormClosing, AddressOf Target.DialogClosed

            asva.ShowDialog()
        End Using
    End Sub


    Public Shared Sub SelectValueByKey(key As String, ByRef Target As IDialogClosing, pFrom As String, pto As String, Optional prompt As String = "", Optional Filter As String = "")

        ' Only one leading @ is removed, e.g. "@ITEM" becomes "ITEM"; any other @ stays.
        key = Regex.Replace(key, "^@", String.Empty)
        Dim sourceCode As String = velvatix.BO.LinkSources.GetSourceCodeByKey(key)

        Dim promptstr As String = prompt
        ' Without a prompt, the title comes from the SelectPromtItem resource pattern with the
        ' source code's own resource text filled in.
        If String.IsNullOrEmpty(promptstr) Then promptstr = String.Format(velvatix.Helper.SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr(sourceCode))

        ' An empty source code falls back to the ad hoc selector with a match-all filter;
        ' otherwise the list comes from the source code and no filter is passed on.
        If String.IsNullOrEmpty(sourceCode) Then
            RangeSelectorAdhoc.SelectValue(sourceCode, Target, pFrom, pto, promptstr, ".*")
            Exit Sub
        End If
        RangeSelector.SelectRange(sourceCode, Target, pFrom, pto, promptstr, "")


    End Sub



    Private Sub GridEX1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItem Is Nothing Then Exit Sub
        ' Double-clicks alternate: the first sets From, the second sets To, the third sets From
        ' again, and so on. The row must be an IInfo here.
        If _FillFromTextBox Then

            txtFrom.Text = CType(_List(ListView1.SelectedItem.DataItemIndex), IInfo).Code
        Else
            txtTo.Text = CType(_List(ListView1.SelectedItem.DataItemIndex), IInfo).Code
        End If
        _FillFromTextBox = Not _FillFromTextBox
    End Sub

    Private Sub GridEX1_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            ' Enter pressed in the search box is left to the search box instead of selecting.
            Case Chr(Keys.Enter)
                If Me.SearchTextBox1.Focused Then
                    Exit Sub

                End If
                RouteCommand("Select")
            Case Chr(Keys.Escape)
                RouteCommand("Exit")
            ' A 't' refreshes, except while typing in the search box.
            Case "t"c
                If Not Me.SearchTextBox1.Focused Then
                    RouteCommand("Refresh")
                End If

        End Select
    End Sub


    Private Sub GridEX1_SelectionChanged(sender As Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged


        Dim lenCount As Integer = ListView1.SelectedItems.Count

        ' None or one selected row changes nothing; with two or more, the first and last entries
        ' of SelectedItems supply From and To.
        If lenCount <= 1 Then Exit Sub

        Dim fromIndex As Integer = ListView1.SelectedItems(0).DataItemIndex
        Dim ToIndex As Integer = ListView1.SelectedItems(lenCount - 1).DataItemIndex
        Dim obj As Object = _List(fromIndex)
        ' Rows that are not IInfo give their ToString text instead of a code.
        If obj IsNot Nothing Then
            If TypeOf obj Is IInfo Then
                txtFrom.Text = CType(obj, IInfo).Code
            Else
                txtFrom.Text = obj.ToString
            End If
        End If

        obj = _List(ToIndex)
        If obj Is Nothing Then Exit Sub
        If TypeOf obj Is IInfo Then
            txtTo.Text = CType(obj, IInfo).Code
        Else
            txtTo.Text = obj.ToString
        End If

    End Sub

    ''' <summary>
    ''' The selector's commands. Select closes with OK and keeps the range in _returnCode
    ''' ("from..to", or the one code where both ends are the same); Exit closes with Cancel.
    ''' Refresh lets the caller drop its cached list and shows every row again; Search keeps the
    ''' rows that match the search text and ClearSearch shows every row. The layout commands
    ''' save or reset the columns.
    ''' </summary>
    Private Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select"
                    ' E.g. From 100 and To 200 give "100..200"; From and To both 100 give just
                    ' "100".
                    _returnCode = If(txtFrom.Text = txtTo.Text, txtFrom.Text, String.Format("{0}..{1}", txtFrom.Text, txtTo.Text))
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Exit"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
                Case "Refresh"
                    ' Refresh does not rebind the grid itself; it calls the owner's callback, then
                    ' clears the search text and shows all kept rows.
                    If _invalidateSub IsNot Nothing Then _invalidateSub.Invoke()
                    SearchTextBox1.Text = String.Empty
                    Search(String.Empty)
                Case "Search"
                    Search(SearchTextBox1.Text)
                Case "ClearSearch"
                    Search(String.Empty)
                Case "cmnSaveLayout"
                    ListViewExtension.SaveLayout(ListView1, Nothing)
                Case "cmnResetLayout"
                    _resetLayout = True
                    ListViewExtension.ResetLayout(ListView1, Nothing)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every search starts again from all the rows, kept aside at the first search.
    ''' </summary>
    Private Sub Search(ByVal searchingtext As String)
        ' The first call, even with empty text, captures the rows then in the grid; later calls
        ' never capture again, so rows added afterwards are not in the snapshot.
        If _originalListView Is Nothing Then
            _originalListView = New List(Of Gizmox.WebGUI.Forms.ListViewItem)
            For Each item As Gizmox.WebGUI.Forms.ListViewItem In ListView1.Items
                _originalListView.Add(item)
            Next
        End If
        ListView1.Items.Clear()
        For Each item As Gizmox.WebGUI.Forms.ListViewItem In _originalListView
            ListView1.Items.Add(item)
        Next
        ' Empty text leaves every restored row shown; otherwise ListViewExtension.Search filters
        ' the restored rows.
        If Not String.IsNullOrEmpty(searchingtext) Then ListViewExtension.Search(ListView1, searchingtext)
    End Sub

    ''' <summary>
    ''' Opens the selector on the list that a link source code names (LinkSources), the given
    ''' range filled in; the choice comes back through the target's DialogClosed.
    ''' </summary>
    Public Shared Sub SelectRange(sourceCode As String, ByRef Target As IDialogClosing, pFrom As String, pto As String, Optional prompt As String = "", Optional filter As String = "")
        ' TryCast turns a result that is not IEnumerable into Nothing, which then shows no dialog.
        SelectRangeFromInfoList(TryCast(velvatix.BO.LinkSources.DetectInfoListBySourceCode(sourceCode), IEnumerable), Target, pFrom, pto, prompt, filter)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        RouteCommand("Select")
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RouteCommand("Exit")
    End Sub


    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RouteCommand("Refresh")
    End Sub

    Private Sub SearchTextBox1_Clear(sender As Object, e As EventArgs) Handles SearchTextBox1.Clear
        RouteCommand("ClearSearch")
    End Sub

    Private Sub SearchTextBox1_Search(sender As Object, e As EventArgs) Handles SearchTextBox1.Search

        RouteCommand("Search")

    End Sub

    Private Sub CmsListView1_MenuItemSelected(sender As Object, cmd As String) Handles CmsListView1.MenuItemSelected

        ' Only the two layout commands are passed on; other menu commands are ignored here.
        Select Case cmd
            Case "cmnSaveLayout"
                RouteCommand(cmd)

            Case "cmnResetLayout"
                RouteCommand(cmd)

        End Select
    End Sub

End Class
