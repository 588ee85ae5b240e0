' Shows a list of choices in a paged, searchable grid and hands the picked row back to the caller.
' SelectValue and SelectValueNondialog resolve a code to a list, derive a short command and filter
' the list, then build the form and set its target control, old value and layout key before
' showing it. Load binds the list, restores the layout and narrows the grid to the old value, and
' the button, key and search handlers all go through RouteCommand. The chosen row goes into public
' fields and into a TextBox or Label target, and closing saves the layout and a window size shared
' by every selector.
Imports System.Reflection
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Public Class ValueSelector
    Protected _list As Object
    Private Shared _myWidth, _myHeight As Integer 'remember last sizes
    Private Shared _mySizeChanged As Boolean 'do we show always the same size or are we able to configure it when open Value Selector?

    ''' <summary>
    ''' The getter never returns less than 700, so a first open or a narrower remembered width still
    ''' gives 700; the setter ignores zero, negative and unchanged values and only then raises the
    ''' shared changed flag.
    ''' </summary>
    Public Shared Property MyWidth() As Integer
        Get
            Return Math.Max(ValueSelector._myWidth, 700)
        End Get
        Set(ByVal value As Integer)
            If value > 0 AndAlso value <> ValueSelector._myWidth Then
                ValueSelector._myWidth = value
                ValueSelector._mySizeChanged = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule as MyWidth with a floor of 450: a stored 300 reads back as 450.
    ''' </summary>
    Public Shared Property MyHeight() As Integer
        Get
            Return Math.Max(ValueSelector._myHeight, 450)
        End Get
        Set(ByVal value As Integer)
            If value > 0 AndAlso value <> ValueSelector._myHeight Then
                ValueSelector._myHeight = value
                ValueSelector._mySizeChanged = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' True once either size has been stored with a new positive value; nothing in this class sets
    ''' it back to False.
    ''' </summary>
    Public Shared Function mySizeChanged() As Boolean
        Return ValueSelector._mySizeChanged
    End Function

    'returns the data attached to this dialog class. core object is SelectValue.pdata
    Public Function GetAttachedData() As Object
        Return Me._attachedData
    End Function
    ''' <summary>
    ''' String.Empty is passed as the fallback value to StrUtilities.DNz here, and
    ''' GetAttachedDataAsInteger does the same with 0 before ToInteger.
    ''' </summary>
    Public Function GetAttachedDataAsString() As String
        Return Helper.StrUtilities.DNz(Me._attachedData, String.Empty)
    End Function
    Public Function GetAttachedDataAsInteger() As Integer
        Return StrUtilities.DNz(Me._attachedData, 0).ToInteger
    End Function


    ''' <summary>
    ''' Designer constructor; it leaves _list unset, so Load exits before binding anything.
    ''' </summary>
    Friend Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ListView1.AutoGenerateColumns = True

    End Sub

    ''' <summary>
    ''' Key the layout is loaded with in Load and saved with on closing; SelectValue sets it to the
    ''' short command.
    ''' </summary>
    Public _sourceCode As String = String.Empty
    Public _attachedData As Object
    Public _targetControl As Control
    Public Code As String = String.Empty
    Public LookUp As String = String.Empty
    Public Description As String = String.Empty
    ''' <summary>
    ''' ReturnID, RetIndex and RetObj, like Code, LookUp and Description, are filled by the Select
    ''' command or by CreateNewDialog_Closing before the form closes with OK.
    ''' </summary>
    Public ReturnID As String = String.Empty
    Public RetIndex As Integer = 0
    Public RetObj As Object
    ''' <summary>
    ''' Delegate run by Refresh so the caller can drop its cached data; closing sets it to Nothing.
    ''' </summary>
    Public _invalidateSub As Invalidate = Nothing

    ''' <summary>
    ''' A DataTable is bound as it is; any other list is enumerated once into a new List(Of Object),
    ''' so later changes to the caller's collection do not reach the grid. The filter argument is
    ''' only stored in filterCode.
    ''' </summary>
    Sub New(ByVal list As Object, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ListView1.AutoGenerateColumns = True

        'data
        If (TypeOf list Is DataTable) Then
            _list = list
        Else
            Dim mylist As New List(Of Object)

            For Each info As Object In list
                mylist.Add(info)
            Next

            _list = mylist
        End If

        'Text
        Me.Text = prompt

        If (String.IsNullOrEmpty(filter) = False) Then
            filterCode = filter
        End If

        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' Set by the reset-layout command so closing does not save the layout back over the reset;
    ''' _layoutCode, when not empty, comes first in GetMyLayoutCode.
    ''' </summary>
    Protected _resetLayout As Boolean
    Protected _layoutCode As String = String.Empty

    Private Sub ValueSelector_FormClosing(ByVal sender As Object,
                 ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Saved under _sourceCode, which can differ from the GetMyLayoutCode key used by the
        ' menu's save command; a form without a list saves nothing.
        If (Not _resetLayout AndAlso _list IsNot Nothing) Then
            ListViewExtension.SaveLayout(ListView1, Me._sourceCode)
        End If

        ' Storing the size in the shared fields makes the next selector open at this size, still
        ' subject to the 700 by 450 floor.
        MyWidth = Width
        MyHeight = Height

        _list = Nothing
        _invalidateSub = Nothing
    End Sub


    Private Sub SelectorGrid_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without a list there is nothing to bind, so size, images, buttons and layout stay as
        ' designed.
        If _list Is Nothing Then
            Exit Sub
        End If

        Me.Width = ValueSelector.MyWidth
        Me.Height = ValueSelector.MyHeight

        ListView1.DataSource = _list
        ListView1.ItemsPerPage = 20
        ListView1.UseInternalPaging = True


        'localize
        Dim Ctrl As Control = Me
        Localization.Localize(Ctrl)

        'add images to button bar
        btsRefresh.Image = velvatixRes.ResImg("miniRefresh.png", True, Nothing)
        btsRefresh.FlatStyle = FlatStyle.Flat
        btsRefresh.FlatAppearance.BorderSize = 0

        btnCreate.Image = velvatixRes.ResImg("miniNew.gif", True, Nothing)
        btnCreate.FlatStyle = FlatStyle.Flat
        btnCreate.FlatAppearance.BorderSize = 0

        'hide Create button if it's part command is black list
        If _noPartcommand OrElse String.IsNullOrEmpty(InfoListShortCommand) Then
            btnCreate.Visible = False
        End If

        btnSelectAll.Visible = False


        ' Layout errors are shown to the user but do not stop the load; column captions and the
        ' old-value narrowing still run.
        Try
            CmsListView1.TargetList = ListView1

            'new decorate infosource
            ListViewExtension.DecorateInfoList(ListView1)

            ' Restored with _sourceCode as key, the same key FormClosing saves under.
            ListViewExtension.LoadLayout(ListView1, _sourceCode)

        Catch ex As Exception
            ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
        End Try

        ListViewExtension.DecorateColumnCaption(ListView1, True)

        ' Outside full mode the grid is narrowed to rows whose Code column is not below the value
        ' already in the target control.
        If Not ValueSelectorFullMode AndAlso Not String.IsNullOrEmpty(Me.oldValue) Then
            Me.SearchCodeFrom("Code", Me.oldValue)
        End If

        Me.Focus()

        'select default value
        Me.ListView1.Select()

        ' Multi-select is forced off because Select reads only CurrentRow.
        Me.ListView1.MultiSelect = False
        Me.ListView1.AllowColumnReorder = True
    End Sub

    ''' <summary>
    ''' Key for the layout commands, tried in order: _layoutCode, _sourceCode, a DataTable's name,
    ''' then from the first item a LOOKUPInfo's or NCInfo's category or else its type name; the loop
    ''' returns on its first item, so only an empty non-table list reaches the schema name of the
    ''' list's own type.
    ''' </summary>
    Public Function GetMyLayoutCode() As String
        If (Not String.IsNullOrEmpty(_layoutCode)) Then
            Return _layoutCode
        End If

        If (Not String.IsNullOrEmpty(_sourceCode)) Then
            Return _sourceCode

        ElseIf (_list IsNot Nothing AndAlso TypeOf (_list) Is DataTable) Then
            Return DirectCast(_list, DataTable).TableName
        ElseIf (_list IsNot Nothing) Then
            For Each info As Object In _list
                If (TypeOf (info) Is BO.LOOKUPInfo) Then
                    Return DirectCast(info, BO.LOOKUPInfo).LookupCategory
                ElseIf (TypeOf (info) Is BO.LA.NCInfo) Then
                    Return DirectCast(info, BO.LA.NCInfo).Category
                Else
                    Return info.GetType.ToString()
                End If
            Next
        End If

        ' After closing, _list is Nothing, so with no codes set the key is an empty string.
        If (_list Is Nothing) Then
            Return String.Empty
        End If

        Return _list.GetType.ToClassSchemaName
    End Function

    
    Public oldValue As String = String.Empty
    Protected filterCode As String = String.Empty
    ''' <summary>
    ''' Full set of grid items, captured the first time Search or SearchCodeFrom runs and before
    ''' either narrows the grid; both rebuild the grid from it, so a search never works on rows left
    ''' by the last one. It is not captured again for the life of the form.
    ''' </summary>
    Private _originalListView As List(Of Gizmox.WebGUI.Forms.ListViewItem) = Nothing

    Private Sub Search(ByVal searchingtext As String)
        Try

            'Cache Original data if possible only
            If (_originalListView Is Nothing) Then
                _originalListView = New List(Of Gizmox.WebGUI.Forms.ListViewItem)
                For Each item As Gizmox.WebGUI.Forms.ListViewItem In ListView1.Items
                    _originalListView.Add(item)
                Next
            End If

            'Search in CACHE
            ListView1.Items.Clear()
            For Each itemF As Gizmox.WebGUI.Forms.ListViewItem In _originalListView
                ListView1.Items.Add(itemF)
            Next

            ' The grid is first refilled with every cached row, then ListViewExtension.Search
            ' narrows it by the text.
            ListViewExtension.Search(Me.ListView1, searchingtext)
        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub SearchCodeFrom(ByVal col As String, ByVal searchingtext As String)
        Try
            ' Old values beginning with "<<" or "<ALL>" leave the grid as it is.
            If (spcExtensions.MatchesRegExp(searchingtext, "^\<\<|^\<ALL\>", True)) Then
                Exit Sub
            End If

            ' Maps column names to their subitem index; a grid without a column of the given name
            ' is left unfiltered.
            Dim cols As Dictionary(Of String, Integer) = ListViewExtension.MyColumnHeaders(ListView1)

            'if dont have this col -> quit
            If (Not cols.ContainsKey(col)) Then
                Exit Sub
            End If

            'Cache Original data if possible only
            If (_originalListView Is Nothing) Then
                _originalListView = New List(Of Gizmox.WebGUI.Forms.ListViewItem)
                For Each item As Gizmox.WebGUI.Forms.ListViewItem In ListView1.Items
                    _originalListView.Add(item)
                Next
            End If

            'Search in CACHE
            ListView1.Items.Clear()
            For Each itemF As Gizmox.WebGUI.Forms.ListViewItem In _originalListView
                ' Keeps rows whose value in the column compares as not less than the old value:
                ' with old value "B20", rows "B20" and "C01" stay and "A10" is removed.
                If (ListViewExtension.Value(itemF.SubItems.Item(cols(col))) >= searchingtext) Then
                    ListView1.Items.Add(itemF)
                End If
            Next

        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The selector's commands. Select hands the current row back (its code, description, key,
    ''' position and object; the code also into the target control) and closes with OK; with no
    ''' current row the selector stays open. Exit closes with Cancel. Refresh lets the caller drop
    ''' its cached list and shows every row again; Search keeps the rows that match the search
    ''' text, ClearSearch shows every row. Create opens the list's own screen for a new entry,
    ''' which comes back as the choice. The layout commands save or reset the columns.
    ''' </summary>
    Protected Overridable Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select"
                    Dim row As ListViewItem = ListView1.CurrentRow
                    Dim r As Object = row.DataRow(_list)
                    ' A row with no bound record ends the command without closing the form.
                    If r Is Nothing Then Exit Sub
                    RetObj = r
                    RetIndex = row.DataItemIndex
                    If TypeOf r Is IInfo Then
                        Dim info = DirectCast(r, IInfo)
                        Code = info.Code
                        LookUp = info.LookUp
                        Description = info.Description
                    ElseIf TypeOf r Is DataRow Then
                        ' For a DataTable row the first column is taken as the code.
                        Code = DirectCast(r, DataRow).Item(0).ToString
                    Else
                        Code = r.ToString
                    End If
                    ' ReturnID is the code for a DataRow but the record's ToString for anything
                    ' else, so for an IInfo it can differ from Code.
                    ReturnID = If(TypeOf r Is DataRow, Code, r.ToString)
                    ' Only a TextBox or Label target receives the code; other targets are left to
                    ' the public fields.
                    FillReturnValue(Code)
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Exit"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
                Case "Refresh"
                    ' The caller's delegate runs first, then the search box is emptied and the
                    ' grid refilled from the cached rows.
                    If _invalidateSub IsNot Nothing Then _invalidateSub.Invoke()
                    SearchTextBox1.Text = String.Empty
                    Search(String.Empty)
                Case "Search"
                    Search(SearchTextBox1.Text)
                Case "ClearSearch"
                    Search(String.Empty)
                Case "Create"
                    ' The new-entry screen is opened by the short command with _commandParam as
                    ' its ID; CreateNewDialog_Closing takes its result back.
                    PartHostingForm.LaunchDialog(InfoListShortCommand, New velvatixCmdArgs With {._shortCut = InfoListShortCommand, .ID = _commandParam}, AddressOf CreateNewDialog_Closing)
                Case "cmnSaveLayout"
                    ListViewExtension.SaveLayout(ListView1, GetMyLayoutCode)
                Case "cmnResetLayout"
                    ' Marked before the reset so FormClosing does not save a layout over it.
                    _resetLayout = True
                    ListViewExtension.ResetLayout(ListView1, GetMyLayoutCode)
            End Select
        Catch ex As Exception
            ' Failures of any command are logged and shown, and the form stays open.
            TextLogger.Log(ex)
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        RouteCommand("Select")
    End Sub

    Protected Sub FillReturnValue(ByVal RetValue As String)
        If Not Me._targetControl Is Nothing Then
            If (TypeOf Me._targetControl Is TextBox OrElse TypeOf Me._targetControl Is Label) Then
                _targetControl.Text = RetValue
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Select")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Exit")
    End Sub

    Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsRefresh.Click
        RouteCommand("Refresh")
    End Sub

    ''' <summary>
    ''' Enter picks the current row and "t" refreshes, except while the search box has focus, where
    ''' Enter runs the search through EnterKeyDown and "t" is ordinary typing; Escape cancels
    ''' regardless of focus.
    ''' </summary>
    Private Sub GridEX1_KeyDown(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ChrW(13)
                If (Not SearchTextBox1.Focused) Then
                    RouteCommand("Select")
                End If
            Case ChrW(27)
                RouteCommand("Exit")
            Case "t"c
                If (Not SearchTextBox1.Focused) Then
                    RouteCommand("Refresh")
                End If
        End Select
    End Sub

    Private Sub SearchTextBox1_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        ' Enter in an empty box does nothing, while the box's own Search event runs even for empty
        ' text.
        If (Not String.IsNullOrEmpty(Me.SearchTextBox1.Text)) Then
            RouteCommand("Search")
        End If
    End Sub

    Private Sub SearchTextBox1_Search(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Search
        RouteCommand("Search")
    End Sub

    Private Sub SearchTextBox1_Clear(ByVal sender As Object, ByVal e As EventArgs) Handles SearchTextBox1.Clear
        RouteCommand("ClearSearch")
    End Sub

    ''' <summary>
    ''' Derives the short command from the list's runtime type name; with no list it is empty, which
    ''' hides Create.
    ''' </summary>
    Protected Shared Function DetectPartCommand(ByVal infolist As Object) As String
        If infolist Is Nothing Then
            Return String.Empty
        End If

        Dim infoName As String = infolist.GetType().ToString()
        Return UIPartFactory.Info2Cmd(infoName)
    End Function

    Private Sub btnAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectAll.Click
        RouteCommand("SelectAll")
    End Sub

    ''' <summary>
    ''' The list a selector is given by its code: the items of a source (LinkSources: a category's
    ''' entries, the XInfoList of code X), else the list whose screen has the code (CAT for the
    ''' categories, as UIPartFactory.Info2Cmd names it); empty for an unknown code.
    ''' </summary>
    Friend Shared Function ListOfCode(code As String) As IList
        Dim list As IList = BO.LinkSources.DetectInfoListBySourceCode(code)
        ' A non-empty list from the sources wins over the search below.
        If list.Count > 0 Then Return list
        ' Otherwise each class in the business assembly whose name ends in InfoList is matched by
        ' its full type name through Info2Cmd, and for the first match that has a public shared
        ' parameterless Get plus its own name, such as GetXInfoList for XInfoList, that method's
        ' result is returned.
        For Each t In GetType(BO.LinkSources).Assembly.GetTypes().Where(Function(x) x.IsClass AndAlso x.Name.EndsWith("InfoList"))
            If UIPartFactory.Info2Cmd(t.ToString) = code Then
                Dim factory = t.GetMethod("Get" & t.Name, BindingFlags.Public Or BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
                If factory IsNot Nothing Then Return CType(factory.Invoke(Nothing, Nothing), IList)
            End If
        Next
        ' With no match the list from LinkSources comes back, with no entries.
        Return list
    End Function

    ''' <summary>
    ''' Filter keys must be lower-case property names, because each readable property is looked up
    ''' by its name in lower case; a first item that is not an IInfo turns filtering off. A record
    ''' is kept when any one filter's pattern matches its property text: with {"category": "^A"}, a
    ''' record whose Category is "AB" stays and "BA" is dropped.
    ''' </summary>
    Public Shared Function FilterInfoList(infoList As IEnumerable, filters As Dictionary(Of String, String)) As IEnumerable
        If infoList Is Nothing Then
            Return Nothing
        End If

        If filters IsNot Nothing AndAlso filters.Count > 0 Then
            'if filter is available, Do filter data direct in the selector
            Dim AvailFilters As New Dictionary(Of String, String)
            For Each info As Object In infoList
                If Not TypeOf info Is Helper.IInfo Then
                    Exit For
                End If

                For Each prop As PropertyInfo In info.GetType.GetProperties
                    If prop.CanRead AndAlso filters.ContainsKey(prop.Name.ToLower) Then
                        AvailFilters.Add(prop.Name, filters(prop.Name.ToLower))
                    End If
                Next
                ' Properties are read from the first item only.
                Exit For
            Next

            If AvailFilters.Count > 0 Then
                Dim ret As New List(Of Helper.IInfo)
                For Each rec As Object In infoList
                    For Each filter As KeyValuePair(Of String, String) In AvailFilters
                        ' String.Empty is the fallback given to DNz for the property value before
                        ' matching.
                        Dim value As String = StrUtilities.DNz(CallByName(rec, filter.Key, CallType.Get), String.Empty)
                        If value.MatchesRegExp(filter.Value, True) Then
                            ret.Add(rec)
                            ' One matching filter is enough; the rest are not checked for this
                            ' record.
                            Exit For
                        End If
                    Next
                Next
                Return ret
            Else
                ' No filter names a property of the items, so the list is returned as given.
                Return infoList
            End If
        Else
            Return infoList
        End If
    End Function

    Public Shared Sub SelectValue(ByVal infoList As Object,
                                  ByVal TargetControl As Control,
                                  Optional ByVal prompt As String = "",
                                  Optional ByVal FromCommand As String = "",
                                  Optional ByVal pData As Object = Nothing,
                                  Optional ByVal filters As Dictionary(Of String, String) = Nothing,
                                  Optional ByVal Shortcommand As String = ""
                                  )


        'don't do anything when the control doesn't exist
        If TargetControl Is Nothing Then Exit Sub
        'don't do anything when the control is not enabled
        If Not TargetControl.Enabled Then Exit Sub

        If infoList Is Nothing Then
            Exit Sub
        End If
        ' A string is taken as a list code; the short command below is then derived from the
        ' resolved list's type when none is given.
        If TypeOf infoList Is String Then infoList = ListOfCode(CStr(infoList))

        If String.IsNullOrEmpty(Shortcommand) Then
            Shortcommand = DetectPartCommand(infoList)
        End If

        'filter the infoList first
        If Not TypeOf infoList Is DataTable Then infoList = FilterInfoList(infoList, filters)

        'old value
        Dim oldValue As String = If(TypeOf TargetControl Is TextBox, TargetControl.Text, String.Empty)

        Dim openingDialog = New ValueSelector(infoList, prompt)
        With openingDialog

            .oldValue = oldValue
            .Name = StrUtilities.Nz(FromCommand, "NoName") 'to identify from command
            ._attachedData = pData

            'for the control to send value
            ._targetControl = TargetControl

            .InfoListShortCommand = Shortcommand
            ._sourceCode = Shortcommand 'the short command is the only way to know which list is used and to save layout grid

            ' The selector's closing is reported to the target's own dialog handler, or else to
            ' the main form cast to IPartHost.
            Dim dlgHandler As IDialogClosing = ControlExtensions.MyDialogHandler(TargetControl)
            If dlgHandler IsNot Nothing Then
                AddHandler .FormClosing, AddressOf dlgHandler.DialogClosed
            Else
                AddHandler .FormClosing, AddressOf DirectCast(VWGContext.Current.MainForm, IPartHost).DialogClosed
            End If

            'show
            .ShowDialog()
            .ListView1.Focus()

        End With
    End Sub

    'used to load selector on panel
    'can't yet handle selected event via selector form
    Public Shared Sub SelectValueNondialog(ByVal infoList As Object,
                                ByVal TargetControl As Control,
                                Optional ByVal prompt As String = "",
                                Optional ByVal FromCommand As String = "",
                                Optional ByVal pData As Object = Nothing,
                                Optional ByVal filters As Dictionary(Of String, String) = Nothing,
                                Optional ByVal Shortcommand As String = ""
                                )


        'don't do anything when the control doesn't exist
        If TargetControl Is Nothing Then Exit Sub
        'don't do anything when the control is not enabled
        If Not TargetControl.Enabled Then Exit Sub

        If infoList Is Nothing Then
            Exit Sub
        End If
        If TypeOf infoList Is String Then infoList = ListOfCode(CStr(infoList))

        If String.IsNullOrEmpty(Shortcommand) Then
            Shortcommand = DetectPartCommand(infoList)
        End If

        'filter the infoList first
        If Not TypeOf infoList Is DataTable Then infoList = FilterInfoList(infoList, filters)

        'old value
        Dim oldValue As String = String.Empty
        ' Panels and UIParts give no old value; any other control's text, not only a TextBox's, is
        ' used.
        If Not TypeOf TargetControl Is Panel Then
            If (TypeOf TargetControl Is UIPart) Then
            Else
                oldValue = TargetControl.Text
            End If
        End If
        'old value could be value of searching

        Dim openingDialog = New ValueSelector(infoList, prompt)
        With openingDialog

            .oldValue = oldValue
            .Name = StrUtilities.Nz(FromCommand, "NoName") 'to identify from command
            ._attachedData = pData

            'for the control to send value
            ._targetControl = TargetControl

            .InfoListShortCommand = Shortcommand
            ._sourceCode = Shortcommand 'the short command is the only way to know which list is used and to save layout grid

            ' Wired like SelectValue, but the form below is shown modeless with Show.
            Dim dlgHandler As IDialogClosing = ControlExtensions.MyDialogHandler(TargetControl)
            If dlgHandler IsNot Nothing Then
                AddHandler .FormClosing, AddressOf dlgHandler.DialogClosed
            Else
                AddHandler .FormClosing, AddressOf DirectCast(VWGContext.Current.MainForm, IPartHost).DialogClosed
            End If

            'show
            .Show()
            .ListView1.Focus()

        End With
    End Sub


    'def in which side, we can save the search text or we can save the selected record
    'this value also means this selector is black list or not.
    Public Property InfoListShortCommand() As String
        Get
            Return _infoListShortCommand
        End Get
        Set(value As String)
            ' An empty value also raises _noPartcommand, which nothing here sets back to False, so
            ' a later non-empty value still leaves Create hidden.
            If (String.IsNullOrEmpty(value)) Then
                _infoListShortCommand = String.Empty
                _noPartcommand = True
            Else
                _infoListShortCommand = value
            End If
        End Set
    End Property
    Public _noPartcommand As Boolean = False
    Private _infoListShortCommand As String = String.Empty

#Region "Other Events"

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click

        ' The first item's category, for a LOOKUPInfo or NCInfo, becomes the ID passed to the
        ' new-entry screen; any other first item leaves _commandParam unchanged, and the loop
        ' always stops after one item.
        If Me._list IsNot Nothing Then
            For Each info As Object In Me._list
                If TypeOf info Is BO.LOOKUPInfo Then
                    Me._commandParam = DirectCast(info, BO.LOOKUPInfo).LookupCategory
                    Exit For
                ElseIf TypeOf info Is BO.LA.NCInfo Then
                    Me._commandParam = DirectCast(info, BO.LA.NCInfo).Category
                    Exit For
                Else
                    Exit For
                End If
            Next
        End If

        RouteCommand("Create")
    End Sub

    Private _commandParam As String = String.Empty 'contains the param = category

#End Region
    ''' <summary>
    ''' Runs when the new-entry screen closes; a non-null _retObject becomes the choice, with its
    ''' ToString as ReturnID and TakeCodeFromID of that as Code, and the selector closes with OK. A
    ''' null result leaves the selector open.
    ''' </summary>
    Private Sub CreateNewDialog_Closing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If sender IsNot Nothing AndAlso TypeOf sender Is PartHostingForm Then
                Dim d As PartHostingForm = DirectCast(sender, PartHostingForm)
                Dim ret As Object = d._retObject
                Dim rid As String

                If Not ret Is Nothing Then
                    Me.RetObj = ret
                    rid = ret.ToString
                    Me.ReturnID = rid
                    Me.Code = rid.TakeCodeFromID
                    Me.FillReturnValue(Me.Code)  'added
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            TextLogger.Log("Error when the value selector returned the created value")
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub CmsListView1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles CmsListView1.MenuItemSelected
        ' Only the two layout commands of the context menu are forwarded; other menu commands are
        ' ignored here.
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                Me.RouteCommand(cmd)
        End Select
    End Sub

End Class
