' Shows a caller-supplied list in ListView1 as a pick list and hands the user's choice back
' through public fields. Load binds the list and restores a saved column layout; if that fails, it
' falls back to a preset column set. Buttons, double-click, keys and the search box all go through
' RouteCommand. Select records either the checked rows or the current row, sets DialogResult to OK
' and closes the form. Cancel is returned for exit and Retry for refresh. Search keeps a snapshot
' of the original items so that each search starts again from the full list.
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.Data.Common

Imports velvatix.Helper
Imports velvatix.Common
Imports velvatix.Documents
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient

Partial Public Class PreviewList
    Inherits Gizmox.WebGUI.Forms.Form

	Friend _attachedData As Object
	Friend _attachedString As String
	Private _iconID As String = String.Empty
	Property IconID As String
		Get
			Return _iconID
		End Get
		Set(value As String)
			_iconID = Value
		End Set
	End Property
	Private _listTitle As String = String.Empty
    Property ListTitle() As String
        Get
            Return _listTitle
        End Get
        Set(ByVal Value As String)
            _listTitle = Value
        End Set
    End Property
    Protected _list As Object
    Protected _layoutFileName As String = "PreviewDefault"

    Public _ShowingColumns() As String = {}
    Public _HiddenColumns() As String = {}
	Public KeyColumns() As String = {}
	Public _ReturnID As String = String.Empty
    Public _ReturnBO As Object = Nothing
    ''' <summary>
    ''' Filled only when rows are checked, holding the underlying DataRow for DataRowView items and
    ''' the bound object otherwise.
    ''' </summary>
    Public _ReturnSelectedLine As New List(Of Object)
    Public _ShowSelector As Boolean = False
	''' <summary>
	''' Set by a reset through RouteCommand so that a later Exit or Close does not save over the
	''' reset layout.
	''' </summary>
	Private _resetLayout As Boolean = False
    ''' <summary>
    ''' A snapshot of all items, taken at the first search and Nothing until then.
    ''' </summary>
    Private _originalListView As List(Of ListViewItem) = Nothing


    Public Sub New(list As Object, Optional LayoutFileName As String = "", Optional prompt As String = "")

        InitializeComponent()
        CmsListView1.TargetList = ListView1
        _list = list
        _listTitle = prompt
        _layoutFileName = LayoutFileName
    End Sub
    Public Sub New(list As Object, ShowingColums() As String, Optional LayoutFileName As String = "")

        InitializeComponent()
        CmsListView1.TargetList = ListView1
        _list = list
        _ShowingColumns = ShowingColums
        _layoutFileName = LayoutFileName
    End Sub

    ''' <summary>
    ''' Leaves _list as Nothing, so Load returns before binding anything.
    ''' </summary>
    Friend Sub New()

        InitializeComponent()
    End Sub

    Private Sub Preview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _list Is Nothing Then Exit Sub
        btsRefresh.Image = velvatixRes.ResImg("miniRefresh")
        Me.Height = velvatix.UI.ValueSelector.MyHeight
        Me.Width = Screen.PrimaryScreen.WorkingArea.Size.Width - 10
        Me.Text = ListTitle
        If Not String.IsNullOrEmpty(IconID) Then Me.Icon = velvatixRes.ResIco(IconID)

        ListView1.DataSource = _list

        ListView1.RetrieveStructure()

        CmsListView1.TargetList = ListView1
        ListView1.SetListGlobalProperties()

        Me.WindowState = FormWindowState.Maximized
        ListView1.Select()

        ' Only when loading the layout throws are the preset columns applied and the list and
        ' panel localized.
        Try
            ListView1.LoadLayout(_layoutFileName)
        Catch ex As Exception
            If Not Me.DesignMode Then
                ShowPreSelectedColumns()
                Localization.Localize(ListView1)
                Localization.Localize(Panel1)
            End If
        End Try

        ListView1.DecorateColumnCaption()
        ListView1.SetFirstCurrentCell()

		If _ShowSelector Then
			ListView1.ShowSelectColumn()
		Else
			ListView1.HideSelectColumn()
		End If

    End Sub

    ''' <summary>
    ''' Hides every column, then shows each listed one with its DisplayIndex set to its position in
    ''' _ShowingColumns, so {"Code","Name"} puts Code at 0 and Name at 1. _HiddenColumns is applied
    ''' last and wins. An empty _ShowingColumns leaves every column untouched, and any error is
    ''' swallowed.
    ''' </summary>
    Private Sub ShowPreSelectedColumns()
        Try
            If _ShowingColumns.Length = 0 Then Exit Sub
            Dim dicColumns As New Dictionary(Of String, Integer)
            For Each col As ColumnHeader In ListView1.Columns
                col.Visible = False
                dicColumns.Add(col.Name, col.Index)
            Next
            For Each colName As String In _ShowingColumns
                If dicColumns.ContainsKey(colName) Then
                    ListView1.Columns.Item(dicColumns(colName)).Visible = True

                    ListView1.Columns.Item(dicColumns(colName)).DisplayIndex = Array.IndexOf(_ShowingColumns, colName)
                End If
            Next
            For Each colName As String In _HiddenColumns
                If dicColumns.ContainsKey(colName) Then
                    ListView1.Columns.Item(dicColumns(colName)).Visible = False
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
		RouteCommand("Select")
	End Sub

	''' <summary>
	''' Any exception is logged and the form closes without setting DialogResult to OK.
	''' </summary>
	Protected Overridable Sub RouteCommand(ByVal cmd As String)
		Try
			Select Case cmd
				Case "Select"
					' Checked rows take precedence; in that case _ReturnID and _ReturnBO are left
					' unchanged.
					If ListView1.GetCheckedRows().Count > 0 Then
						For Each Row As ListViewItem In ListView1.GetCheckedRows
                            Dim obj As Object = CType(Row, ListViewItem).DataRow(_list)
							If obj Is Nothing Then Continue For
							If TypeOf obj Is DataRowView Then
								_ReturnSelectedLine.Add(obj.Row)
							Else
								_ReturnSelectedLine.Add(obj)
							End If
						Next
					ElseIf CType(ListView1.CurrentRow, ListViewItem) IsNot Nothing Then
                        Dim obj As Object = CType(ListView1.CurrentRow, ListViewItem).DataRow(_list)
						If TypeOf obj Is DataRowView Then obj = obj.Row
						If obj Is Nothing Then
						Else
							If TypeOf obj Is DataRow Then
								' With no key columns, the first field of the row serves as the
								' ID.
								If KeyColumns.Length = 0 Then
									_ReturnID = obj(0).ToString
									_ReturnBO = obj
								Else
									Try
										Dim total As Integer = KeyColumns.Length
										' Each key value is prefixed with ":" and the leading
										' colon is removed afterwards, so key columns A and B
										' holding 10 and "X" give ":10:X" and then "10:X".
										If total > 0 Then
											_ReturnID = String.Empty
											For i As Integer = 0 To total - 1
												_ReturnID &= ":" & velvatix.Helper.StrUtilities.Nz(CStr(obj(KeyColumns(i))), String.Empty)
											Next
										End If
									Catch ex As Exception
										_ReturnID = String.Empty
										' The error is rethrown to the outer handler, which logs
										' it and closes the form.
										Throw
									End Try
									_ReturnID = Regex.Replace(_ReturnID, "^\:", String.Empty)
									_ReturnBO = obj
								End If
							Else
								' Objects that are not rows use their ToString text as the ID.
								_ReturnID = obj.ToString
								_ReturnBO = obj
							End If
						End If
					End If

					' OK is set even when no row was checked and there is no current row.
					Me.DialogResult = DialogResult.OK
					Me.Close()
					Exit Sub
				Case "Exit", "Close"
					Me.DialogResult = DialogResult.Cancel
					If Not _resetLayout Then
						ListView1.SaveLayout(_layoutFileName)
					End If
					Me.Close()
				Case "cmnResetLayout"
					_resetLayout = True
					ListView1.ResetLayout(Nothing)
				Case "Refresh"
					' Retry asks for the list to be refreshed rather than for a selection.
					Me.DialogResult = DialogResult.Retry
					Me.Close()
				Case "Search"
					' The snapshot is taken only once, so a second search filters the full set
					' instead of the previous result.
					If _originalListView Is Nothing Then
						_originalListView = New List(Of ListViewItem)
						For Each obj As Object In ListView1.Items
							_originalListView.Add(DirectCast(obj, ListViewItem))
						Next
					End If
					ListView1.Items.Clear()
					For Each item As ListViewItem In _originalListView
						ListView1.Items.Add(item)
					Next
					ListView1.Search(SearchTextBox1.Text)

				Case "ClearSearch"
					' Items are restored only if a search has taken the snapshot.
					If _originalListView IsNot Nothing Then
						ListView1.Items.Clear()
						For Each item As ListViewItem In _originalListView
							ListView1.Items.Add(item)
						Next
                        Update()

                    End If
            End Select
		Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
            Me.Close()
		End Try

	End Sub

	Private Sub GridEx1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

		RouteCommand("Select")
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
	Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsRefresh.Click
		Me.DialogResult = DialogResult.Retry
		Me.Close()
	End Sub
	Private Sub GridEX1_FormattingRow(ByVal sender As System.Object, ByVal e As ListViewItemFormattingEventArgs) Handles ListView1.ItemFormatting

	End Sub

    ''' <summary>
    ''' Enter and Escape reuse the button clicks, so the keys follow exactly the same paths as the
    ''' buttons.
    ''' </summary>
    Public Sub GridEX1_KeyDown(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles ListView1.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Me.btnOK.PerformClick()

            Case Chr(27)
                Me.btnCancel.PerformClick()
        End Select
	End Sub
	''' <summary>
	''' Context-menu layout commands: this reset passes the layout file name and does not set
	''' _resetLayout, so a later Close still saves the layout.
	''' </summary>
	Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String) Handles CmsListView1.MenuItemSelected
		Select Case cmd
			Case "cmnSaveLayout"
				ListView1.SaveLayout(_layoutFileName)
			Case "cmnResetLayout"
				ListView1.ResetLayout(_layoutFileName)
		End Select
	End Sub

	Private Sub SearchTextBox1_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
		' An empty text is ignored on Enter, whereas the Search event routes the command
		' regardless of the text.
		If Not String.IsNullOrEmpty(SearchTextBox1.Text) Then _
			RouteCommand("Search")
	End Sub

	Private Sub SearchTextBox1_Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Search
		RouteCommand("Search")
	End Sub
	Private Sub SearchTextBox1_Clear(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Clear
		RouteCommand("ClearSearch")
	End Sub
End Class
