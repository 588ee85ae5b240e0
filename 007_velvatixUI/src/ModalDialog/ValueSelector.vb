' A modal dialog that shows a list (a DataTable, or any enumerable copied into a List) in a paged
' list view, lets the user narrow the rows, and hands back the chosen row's code, ID, index and
' object. The shared helpers SelectValue and SelectID build, show and dispose the dialog,
' returning the chosen value on OK and the starting value otherwise; SelectForm with
' SetSelectDataSource lets a caller build the form first and supply the list later. Every button,
' key and menu item goes through RouteCommand. Column layout and form position are stored under
' the key from GetMyLayoutCode, restored on Load and saved on closing. _originalListView keeps the
' full set of rows so each search starts again from all of them.
Imports System
Imports System.Reflection
Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper

Namespace ModalDialog
Public Class ValueSelector

    ''' <summary>
    ''' Holds either the constructor's DataTable or List(Of Object), or whatever FilterInfoList
    ''' returns through SetSelectDataSource. It is set to Nothing on closing, and Load does nothing
    ''' while it is Nothing.
    ''' </summary>
    Protected _list As Object  ' A list of object that users want to search
    ''' <summary>
    ''' Second choice for the layout key, used when _layoutCode is empty.
    ''' </summary>
    Public _sourceCode As String = String.Empty
    ''' <summary>
    ''' Starting value. SelectValue and SelectID return it unchanged unless the dialog closes with
    ''' OK, and on Load it narrows the rows by the Code column unless full mode is on.
    ''' </summary>
    Public oldValue As String = String.Empty
    Public _partName As String = String.Empty
    ' List all result which return from selector in one row
    Public Code As String = String.Empty
    Public LookUp As String = String.Empty
    Public Description As String = String.Empty
    ''' <summary>
    ''' For a DataRow this equals Code; for any other row it is the object's ToString, so for IInfo
    ''' rows it can differ from Code. SelectID returns it.
    ''' </summary>
    Public ReturnID As String = String.Empty
    ''' <summary>
    ''' DataItemIndex of the selected row; a value created through Create leaves it as it was.
    ''' </summary>
    Public RetIndex As Integer = 0
    Public RetObj As Object

    ''' <summary>
    ''' Invoked by Refresh before the rows are shown again, and released on closing.
    ''' </summary>
    Public _invalidateSub As Invalidate = Nothing

    ''' <summary>
    ''' Set only when the constructor gets a non-empty filter argument.
    ''' </summary>
    Protected filterCode As String = String.Empty

#Region "Layout Related"
    ''' <summary>
    ''' Set by cmnResetLayout so that closing does not save the layout and overwrite the reset.
    ''' </summary>
    Protected _resetLayout As Boolean
    ''' <summary>
    ''' First choice in GetMyLayoutCode.
    ''' </summary>
    Protected _layoutCode As String = String.Empty
#End Region

    ''' <summary>
    ''' Copy of all list items taken by whichever search runs first. Because both search methods
    ''' share it, a Load-time narrowing by oldValue does not lose rows for later searches.
    ''' </summary>
    Private _originalListView As List(Of ListViewItem) = Nothing
    ''' <summary>
    ''' Becomes True when InfoListShortCommand is set to empty; Load then hides the Create button.
    ''' </summary>
    Public _noPartcommand As Boolean = False
    Private _infoListShortCommand As String = String.Empty

    ''' <summary>
    ''' Category taken from the first list item in btnCreate_Click and passed as the ID of the
    ''' create command.
    ''' </summary>
    Private _commandParam As String = String.Empty
    ''' <summary>
    ''' Stored by SelectForm and applied when SetSelectDataSource receives the list.
    ''' </summary>
    Private _filters As Dictionary(Of String, String) = Nothing

#Region "MO Property"
#End Region

#Region "Event Binder"

    ''' <summary>
    ''' Leaves _list empty, so SetSelectDataSource must supply the list before the form is shown, or
    ''' Load binds nothing.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
        ListView1.AutoGenerateColumns = True
    End Sub

    Sub New(ByVal list As Object, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")

        InitializeComponent()
        ListView1.AutoGenerateColumns = True
        ' A DataTable is kept as it is so it can be bound directly and lend its TableName as the
        ' layout key. Anything else is enumerated into a List(Of Object), so the argument must be
        ' enumerable.
        If TypeOf list Is DataTable Then
            _list = list
        Else
            ' Convert the list to a vb list
            Dim ls As New List(Of Object)
            For Each item As Object In list
                ls.Add(item)
            Next

            _list = ls
        End If

        Me.Text = prompt
        If Not String.IsNullOrEmpty(filter) Then
            filterCode = filter
        End If
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' Layout and position are saved only when the layout was not reset and a list was bound; the
    ''' list and the refresh callback are then released.
    ''' </summary>
    Private Sub ValueSelector_FormClosing(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '<Add Layout save>
        If Not _resetLayout AndAlso _list IsNot Nothing Then
            ListViewExtension.SaveLayout(ListView1, getMyLayoutCode)
            Extensions.FormTerritory.SaveMyTerritory(Me, GetMyLayoutCode)
        End If
        '<\Add>
        _list = Nothing

        _invalidateSub = Nothing

    End Sub


    Private Sub SelectorGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If _list Is Nothing Then Return

        ' Binding happens only once, while the list view has no data source, so a repeated Load
        ' does not rebind or redecorate.
        If ListView1.DataSource Is Nothing Then

            ' Layout
            '<Add Layout save>
            Extensions.FormTerritory.RestoreMyTerritory(Me, getMyLayoutCode)
            '<\Add>
            ListView1.DataSource = _list
            ListView1.ItemsPerPage = 20
            ListView1.UseInternalPaging = True
            Localization.Localize(Me)

            btsRefresh.Image = velvatixRes.ResImg("miniRefresh.png")
            btsRefresh.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
            btsRefresh.FlatAppearance.BorderSize = 0

            btnCreate.Image = velvatixRes.ResImg("miniNew.gif")
            btnCreate.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
            btnCreate.FlatAppearance.BorderSize = 0
            ' Create stays hidden when there is no command that could open a form for a new entry.
            If (Me._noPartcommand) OrElse String.IsNullOrEmpty(Me.InfoListShortCommand) Then
                btnCreate.Visible = False
            End If
            btnSelectAll.Visible = False

            ' A failure while decorating or loading the layout is shown to the user, but loading
            ' continues so the selector still opens.
            Try
                CmsListView1.TargetList = ListView1

                ListViewExtension.DecorateInfoList(ListView1)
                ListViewExtension.LoadLayout(ListView1, GetMyLayoutCode)
            Catch ex As Exception
                ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
            End Try
           
            ListViewExtension.DecorateColumnCaption(ListView1, True)

            ' Rows are kept when their Code text compares greater than or equal to oldValue. For
            ' example, with codes A1, B12 and C3 and oldValue B12, the rows B12 and C3 remain.
            If Not Helper.ValueSelectorFullMode AndAlso Not String.IsNullOrEmpty(oldValue) Then
                SearchCodeFrom("Code", oldValue)
            End If
            ' Focus goes to the list so Enter selects a row and Escape closes.
            Me.Focus()
            ListView1.Select()
            ListView1.MultiSelect = False
            ListView1.AllowColumnReorder = True

        End If
    End Sub
    ''' <summary>
    ''' The key is chosen in this order: _layoutCode, _sourceCode, the DataTable's TableName, then
    ''' an answer taken from the first list item (every branch returns on the first pass). A
    ''' DataTable named Parts with no other codes gives Parts; LOOKUPInfo items give their
    ''' LookupCategory.
    ''' </summary>
    Public Function GetMyLayoutCode() As String
        '<Add Layout save>

        If Not String.IsNullOrEmpty(_layoutCode) Then
            Return _layoutCode
        ElseIf Not String.IsNullOrEmpty(_sourceCode) Then
            Return _sourceCode
        ElseIf _list IsNot Nothing AndAlso TypeOf (_list) Is DataTable Then
            Return CType(_list, DataTable).TableName
        ElseIf _list IsNot Nothing Then
            For Each item In _list
                If TypeOf item Is velvatix.BO.LOOKUPInfo Then
                    Return (CType(item, velvatix.BO.LOOKUPInfo)).LookupCategory
                ElseIf TypeOf item Is velvatix.BO.LA.NCInfo Then
                    Return (CType(item, velvatix.BO.LA.NCInfo)).Category
                Else
                    Return item.GetType.ToString
                End If
            Next
        End If

        ' Reached when the list has no items, so the collection type's schema name becomes the
        ' key.
        Return _list.GetType.ToClassSchemaName
        '<\Add>
    End Function

    ''' <summary>
    ''' Restores every original row, then lets ListViewExtension.Search filter them, so a new search
    ''' replaces the old one instead of narrowing it further. Errors are logged, not shown.
    ''' </summary>
    Private Sub Search(ByVal searchingtext As String)
        Try
            ' Backup the original list
            If _originalListView Is Nothing Then
                _originalListView = New List(Of ListViewItem)
                For Each oItem In ListView1.Items
                    _originalListView.Add(oItem)
                Next
            End If
            ListView1.Items.Clear()
            ' Search
            For Each orgItem In _originalListView
                ListView1.Items.Add(orgItem)
            Next
            ListViewExtension.Search(ListView1, searchingtext)

        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the rows whose value in the named column is greater than or equal to the text. Text
    ''' that starts with &lt;&lt; or &lt;ALL&gt; leaves the list untouched, as does a column name
    ''' that is not among the headers.
    ''' </summary>
    Private Sub SearchCodeFrom(ByVal col As String, ByVal searchingtext As String)
        Try
            If searchingtext.MatchesRegExp("^\<\<|^\<ALL\>", True) Then
                Exit Sub
            End If
            Dim colHeads As Dictionary(Of String, Integer) = ListViewExtension.MyColumnHeaders(ListView1)
            If colHeads.ContainsKey(col) Then
                ' Backup the original list
                If _originalListView Is Nothing Then
                    _originalListView = New List(Of ListViewItem)
                    For Each oItem In ListView1.Items
                        _originalListView.Add(oItem)
                    Next
                End If
                ListView1.Items.Clear()
                '' Search
                For Each orgItem In _originalListView
                    ' This is a string comparison, so ordering follows the characters rather than
                    ' numeric value; "10" sorts before "9".
                    If ListViewExtension.Value(orgItem.SubItems(colHeads(col))) >= searchingtext Then
                        ListView1.Items.Add(orgItem)
                    End If
                Next
            End If

        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub



    ''' <summary>
    ''' The selector's commands. Select keeps the current row (its code, description, key,
    ''' position and object) and closes with OK; with no current row the selector stays open. Exit
    ''' closes with Cancel. Refresh lets the caller drop its cached list and shows every row again;
    ''' Search keeps the rows that match the search text, ClearSearch shows every row. Create
    ''' opens the list's own screen for a new entry, which comes back as the choice. The layout
    ''' commands save or reset the columns.
    ''' </summary>
    Protected Overridable Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select"
                    Dim row As ListViewItem = ListView1.CurrentRow
                    Dim r As Object = row.DataRow(_list)
                    If r Is Nothing Then Exit Sub
                    RetObj = r
                    RetIndex = row.DataItemIndex
                    ' IInfo rows fill Code, LookUp and Description. A DataRow gives only its first
                    ' column as Code, and any other object gives its ToString, leaving LookUp and
                    ' Description as they were.
                    If TypeOf r Is IInfo Then
                        Dim info = DirectCast(r, IInfo)
                        Code = info.Code
                        LookUp = info.LookUp
                        Description = info.Description
                    ElseIf TypeOf r Is DataRow Then
                        Code = DirectCast(r, DataRow).Item(0).ToString
                    Else
                        Code = r.ToString
                    End If
                    ReturnID = If(TypeOf r Is DataRow, Code, r.ToString)
                    ' DialogResult is set before Close so ShowDialog returns OK to the helpers,
                    ' which then read Code or ReturnID.
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Case "Exit"
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                Case "Refresh"
                    ' The caller's callback runs before the search box is emptied and all rows are
                    ' shown again.
                    If _invalidateSub IsNot Nothing Then _invalidateSub.Invoke()
                    SearchTextBox1.Text = String.Empty
                    Search(String.Empty)
                Case "Search"
                    Search(SearchTextBox1.Text)
                Case "ClearSearch"
                    Search(String.Empty)
                Case "Create"
                    ' The launched form reports back through CreateNewDialog_Closing, which may
                    ' close this dialog with the new value.
                    PartHostingForm.LaunchDialog(InfoListShortCommand, New velvatixCmdArgs With {._shortCut = InfoListShortCommand, .ID = _commandParam}, AddressOf CreateNewDialog_Closing)
                Case "cmnSaveLayout"
                    ListViewExtension.SaveLayout(ListView1, GetMyLayoutCode)
                Case "cmnResetLayout"
                    ' The flag is set before the reset so the closing handler will not save the
                    ' layout again.
                    _resetLayout = True
                    ListViewExtension.ResetLayout(ListView1, GetMyLayoutCode)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        RouteCommand("Select")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Select")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Exit")
    End Sub

    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            RouteCommand("Select")
        End If
    End Sub

    Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsRefresh.Click
        RouteCommand("Refresh")
    End Sub

    ''' <summary>
    ''' Enter selects and t refreshes only when the search box does not have focus, so typing or
    ''' pressing Enter in it searches instead. Escape always cancels.
    ''' </summary>
    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                If Not SearchTextBox1.Focused Then
                    RouteCommand("Select")
                End If
            Case Chr(Keys.Escape)
                RouteCommand("Exit")
            Case "t"c
                If Not SearchTextBox1.Focused Then
                    RouteCommand("Refresh")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter with an empty search box does nothing, whereas the box's own Search event searches
    ''' even with empty text.
    ''' </summary>
    Private Sub SearchTextBox1_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        If Not String.IsNullOrEmpty(SearchTextBox1.Text) Then
            RouteCommand("Search")
        End If
    End Sub

    Private Sub SearchTextBox1_Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Search
        RouteCommand("Search")
    End Sub

    Private Sub SearchTextBox1_Clear(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Clear
        RouteCommand("ClearSearch")
    End Sub

    ''' <summary>
    ''' Builds the dialog without a list; the caller must call SetSelectDataSource before showing
    ''' it. An empty Shortcommand leaves InfoListShortCommand empty, which still hides Create on
    ''' Load.
    ''' </summary>
    Public Shared Function SelectForm(ByVal prompt As String, Optional ByVal pStartingValue As String = "", Optional ByVal filters As Dictionary(Of String, String) = Nothing, Optional ByVal Shortcommand As String = "") As ValueSelector
        Dim se As New ValueSelector()
        se.oldValue = pStartingValue
        se.Text = prompt
        se._filters = filters
        If Not String.IsNullOrEmpty(Shortcommand) Then
            se.InfoListShortCommand = Shortcommand
        End If
        Return se
    End Function

    ''' <summary>
    ''' Unlike the constructor, the list is not copied; it is kept as given unless filters were passed
    ''' to SelectForm. DialogResult is reset so
    ''' the form can be shown again.
    ''' </summary>
    Public Sub SetSelectDataSource(ByVal theList As System.Collections.IEnumerable)
        Me.DialogResult = DialogResult.None
        _list = FilterInfoList(theList, _filters)
    End Sub


    Public Shared Function SelectValue(ByVal infoList As System.Collections.IEnumerable, _
                                       Optional ByVal prompt As String = "", _
                                       Optional ByVal pStartingValue As String = "", _
                                       Optional ByVal filters As Dictionary(Of String, String) = Nothing, _
                                       Optional ByVal ShortCommand As String = "") As String

        If infoList Is Nothing Then Return String.Empty
        ' A string is first turned into a list by ListOfCode.
        If TypeOf infoList Is String Then infoList = UI.ValueSelector.ListOfCode(CStr(infoList))

        Dim theCommand As String
        If String.IsNullOrEmpty(ShortCommand) Then
            ' The command is taken from the list's runtime type before filtering, because
            ' filtering can replace the list with a List(Of IInfo).
            theCommand = DetectPartCommand(infoList)
        Else
            theCommand = ShortCommand
        End If
        infoList = FilterInfoList(infoList, filters)
        Using se As New ValueSelector(infoList, prompt)
            se.oldValue = pStartingValue
            se.InfoListShortCommand = theCommand
            Dim ret As String = se.oldValue

            ' Using disposes the form after the value is read; Code is returned on OK, otherwise
            ' the starting value.
            If se.ShowDialog() = DialogResult.OK Then
                ret = se.Code
            Else
                ret = se.oldValue
            End If

            Return ret
        End Using
    End Function

    Public Shared Function SelectID(ByVal InfoList As System.Collections.IEnumerable, _
                                    Optional ByVal prompt As String = "", _
                                    Optional ByVal pStartValue As String = "", _
                                    Optional ByVal filters As Dictionary(Of String, String) = Nothing) As String
        If InfoList Is Nothing Then Return String.Empty

        Dim theCommand As String
        theCommand = DetectPartCommand(InfoList)

        InfoList = FilterInfoList(InfoList, filters)

        ' The starting value is passed as the constructor's filter only when no filters were
        ' given.
        Dim filterCode As String = If(filters Is Nothing, pStartValue, String.Empty)
        Using se As New ValueSelector(InfoList, prompt, filterCode)
            se.oldValue = pStartValue
            se.InfoListShortCommand = theCommand
            Dim ret As String = se.oldValue

            If se.ShowDialog() = DialogResult.OK Then
                ret = se.ReturnID
            Else
                ret = se.oldValue
            End If

            Return ret
        End Using
    End Function
    ''' <summary>
    ''' Setting an empty value also sets _noPartcommand, and a later non-empty value does not clear
    ''' it, so Create stays hidden once this has been emptied.
    ''' </summary>
    Public Property InfoListShortCommand() As String
        Get
            Return _infoListShortCommand
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                _infoListShortCommand = String.Empty
                _noPartcommand = True
            Else
                _infoListShortCommand = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the first list item is examined, since the loop exits after one pass in every case.
    ''' Items that are neither LOOKUPInfo nor NCInfo leave _commandParam at its previous value.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If _list IsNot Nothing Then
            For Each infoItem In _list
                If TypeOf infoItem Is velvatix.BO.LOOKUPInfo Then
                    _commandParam = DirectCast(infoItem, velvatix.BO.LOOKUPInfo).LookupCategory
                    Exit For
                ElseIf TypeOf infoItem Is velvatix.BO.LA.NCInfo Then
                    _commandParam = DirectCast(infoItem, velvatix.BO.LA.NCInfo).Category
                    Exit For
                End If
                Exit For
            Next
        End If
        RouteCommand("Create")
    End Sub

    ''' <summary>
    ''' When the create form returns an object, its ToString becomes ReturnID, Code is derived from
    ''' that, and this dialog closes with OK. Errors are logged and the selector stays open.
    ''' </summary>
    Private Sub CreateNewDialog_Closing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only a closing PartHostingForm that has a returned object affects this dialog;
            ' otherwise the selector stays open.
            If sender IsNot Nothing AndAlso TypeOf (sender) Is PartHostingForm Then
                Dim pF As PartHostingForm = sender
                Dim createdObj = pF._retObject
                If createdObj IsNot Nothing Then
                    Me.RetObj = createdObj
                    Me.ReturnID = createdObj.ToString
                    Me.Code = Helper.spcExtensions.TakeCodeFromID(Me.ReturnID)
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            TextLogger.Log("Error when the value selector returned the created value")
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The command comes from the runtime type name of the list itself, not of its items, and is
    ''' mapped by UIPartFactory.Info2Cmd.
    ''' </summary>
    Protected Shared Function DetectPartCommand(ByVal infolist As Object) As String
        If infolist Is Nothing Then Return String.Empty
        Dim typeSt As String = infolist.GetType.ToString
        Dim cmd As String = UIPartFactory.Info2Cmd(typeSt)
        Return cmd
    End Function

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        RouteCommand("SelectAll")
    End Sub

    ''' <summary>
    ''' Filter keys must be lower-case property names, and filter values are regular expressions.
    ''' Which properties to test is decided from the first item alone; if that item is not IInfo, or
    ''' none of its readable properties match a key, the list is returned unchanged. An item is kept
    ''' when any one filtered property matches, so filters combine as OR.
    ''' </summary>
    Public Shared Function FilterInfoList(ByVal infoList As System.Collections.IEnumerable,
                                          ByVal filters As Dictionary(Of String, String)) As System.Collections.IEnumerable
        If infoList Is Nothing Then Return Nothing
        If filters IsNot Nothing AndAlso filters.Count > 0 Then
            Dim pNames As New Dictionary(Of String, String)
            For Each info In infoList
                If Not TypeOf info Is IInfo Then
                    Exit For
                End If

                For Each prop As PropertyInfo In info.GetType.GetProperties
                    If prop.CanRead AndAlso filters.ContainsKey(prop.Name.ToLower) Then
                        ' pNames is keyed by the property's own name for CallByName, while the
                        ' lookup into filters uses the lower-case form.
                        pNames.Add(prop.Name, filters(prop.Name.ToLower))
                    End If
                Next
                Exit For
            Next
            If pNames.Count > 0 Then
                ' Perform filtering here
                Dim filteredList As New List(Of IInfo)
                For Each info In infoList
                    For Each pn In pNames
                        ' A missing property value becomes an empty string before matching. For
                        ' example, the filter status=^A keeps an item whose Status is Active and
                        ' drops one whose Status is Closed.
                        Dim value As String = DNz(CallByName(info, pn.Key, CallType.Get), String.Empty)
                        If value.MatchesRegExp(pn.Value, True) Then
                            filteredList.Add(info)
                            Exit For
                        End If
                    Next
                Next
                ' When nothing matches, the result is an empty list, not the original.
                Return filteredList
            Else
                '' No filter applied
                Return infoList
            End If
        Else
            Return infoList
        End If
    End Function

    ''' <summary>
    ''' Only the two layout items are forwarded; any other menu command is ignored.
    ''' </summary>
    Private Sub CmsListView1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles CmsListView1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout"
                RouteCommand(cmd)
            Case "cmnResetLayout"
                RouteCommand(cmd)
            Case Else
        End Select
    End Sub

#End Region
End Class
End Namespace
