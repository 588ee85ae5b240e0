' A pick-list form that shows a collection or DataTable in a paged list view, lets the user search
' and choose a row, and writes the chosen code back into a target TextBox or Label. The shared
' SelectValue and SelectValueNondialog entry points check the target, derive a part command from
' the list's type, apply property filters, build the form and hook its FormClosing to a dialog
' handler before showing it. The constructor stores the list, Load binds it and restores the
' column layout saved under _sourceCode, and FormClosing saves that layout, keeps the window size
' in shared fields for the next instance and drops the list. Button, key, search-box and menu
' events all pass a command name to RouteCommand. Search and SearchCodeFrom share one snapshot of
' the original items.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.Helper.spcExtensions
Imports Gizmox.WebGUI.Forms

Partial Public Class ValueSelector

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Shared by all instances, so the size a user leaves one selector at is reused by the next
    ''' one: written on FormClosing and read in Load.
    ''' </summary>
    Private Shared _myWidth As Integer
    Private Shared _myHeight As Integer
    ''' <summary>
    ''' Set only when a setter really changes a size; nothing in this class clears it again.
    ''' </summary>
    Private Shared _mySizeChanged As Boolean
    ''' <summary>
    ''' Holds either the DataTable passed in or a List(Of Object) copy of an enumerable. It is set
    ''' to Nothing on close, and Load and btnCreate_Click check for that.
    ''' </summary>
    Protected _list As Object
    Public _sourceCode As String = String.Empty
    Public oldValue As String = String.Empty
    Public _targetControl As Gizmox.WebGUI.Forms.Control
    Public Code As String = String.Empty
    Public LookUp As String = String.Empty
    Public Description As String = String.Empty
    Public ReturnID As String = String.Empty
    Public RetIndex As Integer = 0
    Public RetObj As Object
    Public _invalidateSub As Invalidate = Nothing
    Protected filterCode As String = String.Empty
    Public _attachedData As Object
    Protected _resetLayout As Boolean = False
    ''' <summary>
    ''' Snapshot of the list view's items, taken by the first search. Later searches rebuild the
    ''' view from it, so each filter works on the full list rather than on the previous result. It
    ''' is never reset here.
    ''' </summary>
    Private _originalListView As List(Of Gizmox.WebGUI.Forms.ListViewItem) = Nothing
    ''' <summary>
    ''' True hides the create button in Load. It is also set when InfoListShortCommand is given an
    ''' empty value.
    ''' </summary>
    Public _noPartcommand As Boolean = False
    Private _infoListShortCommand As String = String.Empty
    Private _commandParam As String = String.Empty

    Public Shared Property MyWidth() As Integer
        Get
            ' Reads never go below 700, so an unset width of 0 yields 700, and a stored 500 also
            ' yields 700.
            Return Math.Max(_myWidth, 700)
        End Get
        Set(ByVal Value As Integer)
            ' Zero, negative and unchanged values are ignored, so the changed flag only records a
            ' real change.
            If ((Value > 0) AndAlso (Value <> _myWidth)) Then
                ValueSelector._myWidth = Value
                ValueSelector._mySizeChanged = True
            End If
        End Set
    End Property

    Public Shared Property MyHeight() As Integer
        Get
            ' Same floor as the width: an unset or smaller height reads as 450.
            Return Math.Max(_myHeight, 450)
        End Get
        Set(ByVal Value As Integer)
            If ((Value > 0) AndAlso (Value <> _myHeight)) Then
                ValueSelector._myHeight = Value
                ValueSelector._mySizeChanged = True
            End If
        End Set
    End Property

    Public Shared Function mySizeChanged() As Boolean
        Return _mySizeChanged
    End Function

    Public Overloads Function GetAttachedData() As Object
        Return Me._attachedData
    End Function

    Public Overloads Function GetAttachedDataAsString() As String
        Return DNz(Me._attachedData, String.Empty)
    End Function

    Public Overloads Function GetAttachedDataAsInteger() As Integer
        Return DNz(Me._attachedData, 0).ToInteger
    End Function

    ''' <summary>
    ''' This constructor leaves _list as Nothing, so Load exits at once without sizing or binding.
    ''' </summary>
    Friend Sub New()
        MyBase.New()

        InitializeComponent()
        Me.ListView1.AutoGenerateColumns = True

    End Sub

    Public Sub New(ByVal list As Object, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.ListView1.AutoGenerateColumns = True
        'Add any initialization after the InitializeComponent() call

        If TypeOf list Is DataTable Then
            _list = list
        Else
            Dim infoList As New List(Of Object)
            For Each obj As Object In DirectCast(list, IEnumerable)
                infoList.Add(obj)
            Next
            _list = infoList
        End If

        Me.Text = prompt
        ' The filter is stored only when non-empty. Both shared entry points pass an empty filter.
        If Not String.IsNullOrEmpty(filter) Then
            Me.filterCode = filter
        End If

        Me.StartPosition = FormStartPosition.CenterParent

    End Sub

#End Region

    Private Sub ValueSelector_FormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving is skipped when a layout reset was requested, and when the list is already
        ' Nothing.
        If Not Me._resetLayout Then
            If Me._list Is Nothing Then
            Else
                Me.ListView1.SaveLayout(Me._sourceCode)
            End If
        End If
        ' The setters ignore unchanged sizes, so closing without resizing leaves the shared change
        ' flag as it was.
        ValueSelector.MyWidth = Me.Width
        ValueSelector.MyHeight = Me.Height

        ' to avoid memory leak
        Me._list = Nothing
        Me._invalidateSub = Nothing
    End Sub

    Private Sub SelectorGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only a form built with the parameterless constructor, or one already closed, has no
        ' list.
        If Me._list Is Nothing Then Exit Sub

        Me.Width = ValueSelector.MyWidth
        Me.Height = ValueSelector.MyHeight
        Me.ListView1.DataSource = Me._list

        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.UseInternalPaging = True

        Localization.Localize(Me)

        btsRefresh.Image = velvatixRes.ResImg("miniRefresh.png", True, Nothing)

        Me.btsRefresh.FlatStyle = FlatStyle.Flat
        Me.btsRefresh.FlatAppearance.BorderSize = 0

        Me.btnCreate.Image = velvatixRes.ResImg("miniNew.gif", True, Nothing)

        Me.btnCreate.FlatStyle = FlatStyle.Flat
        Me.btnCreate.FlatAppearance.BorderSize = 0

        ' The create button stays visible only when a non-empty part command exists and
        ' _noPartcommand was not set.
        If (Me._noPartcommand OrElse String.IsNullOrEmpty(Me.InfoListShortCommand)) Then
            Me.btnCreate.Visible = False
        End If

        Me.btnSelectAll.Visible = False

        ' A layout-loading failure is shown to the user but does not stop the load. Column
        ' captions are still decorated afterwards.
        Try
            Me.CmsListView1.TargetList = Me.ListView1
            Me.ListView1.DecorateInfoList()
            Me.ListView1.LoadLayout(Me._sourceCode)
        Catch ex As Exception
            ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
        End Try
        Me.ListView1.DecorateColumnCaption(True)

        ' When not in full mode and the target had text, the list is narrowed to rows whose Code
        ' value compares at or after that text. For string codes and an old value "B10", "C01"
        ' stays and "A99" is dropped.
        If Not spcExtensions.ValueSelectorFullMode Then
            If Not String.IsNullOrEmpty(Me.oldValue) Then
                Me.SearchCodeFrom("Code", Me.oldValue)
            End If
        End If
        Me.Focus()
        Me.ListView1.Select()

        Me.ListView1.MultiSelect = False
        Me.ListView1.AllowColumnReorder = True

    End Sub

    Private Sub Search(ByVal searchingtext As String)
        Try
            ' The snapshot is taken lazily, from whatever the view holds at the first search.
            If Me._originalListView Is Nothing Then
                Me._originalListView = New List(Of Gizmox.WebGUI.Forms.ListViewItem)
                For Each li As Object In Me.ListView1.Items
                    Me._originalListView.Add(li)
                Next
            End If

            ' The full snapshot is put back before ListView1.Search, so clearing the text and
            ' searching again starts from all items.
            Me.ListView1.Items.Clear()
            For Each item As Gizmox.WebGUI.Forms.ListViewItem In Me._originalListView
                Me.ListView1.Items.Add(item)
            Next
            Me.ListView1.Search(searchingtext)
        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub SearchCodeFrom(ByVal col As String, ByVal searchingtext As String)
        Try
            ' A value starting with "<<" or "<ALL>" skips narrowing, so the full list stays shown.
            If searchingtext.MatchesRegExp("^\<\<|^\<ALL\>", True) Then Return
            ' MyColumnHeaders maps a column name to its subitem index. When the column is absent,
            ' the view is left unchanged.
            Dim hashColumns As Dictionary(Of String, Integer) = Me.ListView1.MyColumnHeaders
            If (hashColumns.ContainsKey(col)) Then
                If Me._originalListView Is Nothing Then
                    Me._originalListView = New List(Of Gizmox.WebGUI.Forms.ListViewItem)
                    For Each li As Object In Me.ListView1.Items
                        Me._originalListView.Add(li)
                    Next
                End If
                Me.ListView1.Items.Clear()
                For Each item As Gizmox.WebGUI.Forms.ListViewItem In Me._originalListView
                    If item.SubItems(hashColumns(col)).Value() >= searchingtext Then
                        Me.ListView1.Items.Add(item)
                    End If

                Next
            End If
        Catch ex As Exception
            TextLogger.Log("Error when the value selector run searching")
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Double-clicking a row does the same as pressing OK.
        RouteCommand("Select")
    End Sub

    Protected Sub FillReturnValue(ByVal RetValue As String)
        ' Only TextBox and Label targets get the text; other targets are left untouched, and the
        ' result stays in this form's public fields.
        If Me._targetControl IsNot Nothing Then
            If TypeOf Me._targetControl Is Gizmox.WebGUI.Forms.TextBox OrElse TypeOf Me._targetControl Is Gizmox.WebGUI.Forms.Label Then
                Me._targetControl.Text = RetValue
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Select")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCommand("Exit")
    End Sub

    Private Sub Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btsRefresh.Click
        RouteCommand("Refresh")
    End Sub

    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' This handler is bound to the form's KeyPress. Enter selects unless the search box has
        ' focus, where EnterKeyDown runs the search instead. Escape exits, and a lowercase "t"
        ' refreshes.
        Select Case e.KeyChar
            Case ChrW(13)
                If Not Me.SearchTextBox1.Focused Then
                    RouteCommand("Select")
                End If
            Case ChrW(27)
                RouteCommand("Exit")
            Case "t"c
                RouteCommand("Refresh")
        End Select
    End Sub

    Private Sub SearchTextBox1_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles SearchTextBox1.EnterKeyDown
        ' Enter in an empty search box does nothing, while the box's Search event always routes
        ' "Search".
        If Not String.IsNullOrEmpty(Me.SearchTextBox1.Text) Then
            RouteCommand("Search")
        End If
    End Sub

    Private Sub SearchTextBox1_Search(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Search
        RouteCommand("Search")
    End Sub

    Private Sub SearchTextBox1_Clear(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTextBox1.Clear
        RouteCommand("ClearSearch")
    End Sub

    Public Shared Sub SelectValue(ByVal infoList As Object, ByVal TargetControl As Gizmox.WebGUI.Forms.Control, Optional ByVal prompt As String = "", Optional ByVal FromCommand As String = "", Optional ByVal pData As Object = Nothing, Optional ByVal filters As Dictionary(Of String, String) = Nothing, Optional ByVal Shortcommand As String = "")
        ' A Nothing or disabled target, or a Nothing list, returns silently without showing
        ' anything.
        If TargetControl IsNot Nothing Then
            If Not TargetControl.Enabled Then Exit Sub
            If infoList Is Nothing Then Exit Sub

            ' An empty command is derived from the list's runtime type name. It also becomes
            ' _sourceCode, the key for saving and loading the layout, so lists of the same type
            ' share one layout.
            If String.IsNullOrEmpty(Shortcommand) Then
                Shortcommand = DetectPartCommand(infoList)
            End If

            ' Filters apply only to enumerable lists; a DataTable is shown unfiltered.
            If Not TypeOf infoList Is DataTable Then
                infoList = FilterInfoList(DirectCast(infoList, IEnumerable), filters)
            End If

            Dim dialogHandler As IDialogClosing
            Dim selector As ValueSelector
            ' Only a TextBox's text becomes the old value, which seeds the initial Code-column
            ' narrowing in Load.
            Dim oldText As String = If(TypeOf TargetControl Is Gizmox.WebGUI.Forms.TextBox, TargetControl.Text, String.Empty)

            selector = New ValueSelector(infoList, prompt, "") With {.oldValue = oldText, ._attachedData = pData}
            selector._targetControl = TargetControl
            selector.Name = Nz(FromCommand, "NoName")
            ' Assigning an empty command here also sets _noPartcommand, which hides the create
            ' button.
            selector.InfoListShortCommand = Shortcommand
            selector._sourceCode = Shortcommand

            ' Closing is reported to the target's dialog handler if it has one. Otherwise the main
            ' form must implement IPartHost, or the DirectCast throws.
            dialogHandler = ControlExtensions.MyDialogHandler(TargetControl)
            If dialogHandler IsNot Nothing Then
                AddHandler selector.FormClosing, AddressOf dialogHandler.DialogClosed
            Else
                AddHandler selector.FormClosing, AddressOf DirectCast(VWGContext.Current.MainForm, IPartHost).DialogClosed
            End If

            selector.ShowDialog()
            selector.ListView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This differs from SelectValue only in showing the form with Show, and in reading the old
    ''' value from any target except a Panel or UIPart.
    ''' </summary>
    Public Shared Sub SelectValueNondialog(ByVal infoList As Object, ByVal TargetControl As Gizmox.WebGUI.Forms.Control, Optional ByVal prompt As String = "", Optional ByVal FromCommand As String = "", Optional ByVal pData As Object = Nothing, Optional ByVal filters As Dictionary(Of String, String) = Nothing, Optional ByVal Shortcommand As String = "")
        If TargetControl IsNot Nothing Then
            If Not TargetControl.Enabled Then Exit Sub
            If infoList Is Nothing Then Exit Sub

            If String.IsNullOrEmpty(Shortcommand) Then
                Shortcommand = DetectPartCommand(infoList)
            End If

            If Not TypeOf infoList Is DataTable Then
                infoList = FilterInfoList(DirectCast(infoList, IEnumerable), filters)
            End If

            Dim dialogHandler As IDialogClosing
            Dim selector As ValueSelector
            Dim oldText As String = String.Empty
            If Not (TypeOf TargetControl Is Gizmox.WebGUI.Forms.Panel OrElse TypeOf TargetControl Is velvatix.UI.UIPart) Then
                oldText = TargetControl.Text
            End If

            selector = New ValueSelector(infoList, prompt, "") With {.oldValue = oldText, ._attachedData = pData}
            selector._targetControl = TargetControl
            selector.Name = Nz(FromCommand, "NoName")
            selector.InfoListShortCommand = Shortcommand
            selector._sourceCode = Shortcommand

            dialogHandler = ControlExtensions.MyDialogHandler(TargetControl)
            If dialogHandler IsNot Nothing Then
                AddHandler selector.FormClosing, AddressOf dialogHandler.DialogClosed
            Else
                AddHandler selector.FormClosing, AddressOf DirectCast(VWGContext.Current.MainForm, IPartHost).DialogClosed
            End If

            selector.Show()
            selector.ListView1.Focus()
        End If
    End Sub

    Public Property InfoListShortCommand() As String
        Get
            Return _infoListShortCommand
        End Get
        Set(ByVal value As String)
            ' Nothing and empty both store an empty string and set the flag. A later non-empty
            ' value does not clear the flag, so the create button stays hidden.
            If String.IsNullOrEmpty(value) Then
                _infoListShortCommand = String.Empty
                _noPartcommand = True
            Else
                _infoListShortCommand = value
            End If
        End Set
    End Property

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If Me._list IsNot Nothing Then
            ' Only the first item is inspected. Its lookup or NC category becomes _commandParam.
            ' Another item type, or an empty list, leaves _commandParam unchanged.
            For Each obj As Object In DirectCast(Me._list, IEnumerable)
                If TypeOf obj Is velvatix.BO.LOOKUPInfo Then
                    Me._commandParam = DirectCast(obj, velvatix.BO.LOOKUPInfo).LookupCategory
                    Exit For
                ElseIf TypeOf obj Is velvatix.BO.LA.NCInfo Then
                    Me._commandParam = DirectCast(obj, velvatix.BO.LA.NCInfo).Category
                    Exit For
                Else
                    Exit For
                End If
            Next
        End If
        RouteCommand("Create")
    End Sub

    ''' <summary>
    ''' The sender must be a PartHostingForm. Its _retObject's string form becomes ReturnID, the
    ''' code taken from that ID is written to the target, and the selector closes with OK.
    ''' </summary>
    Private Sub CreateNewDialog_Closing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' A Nothing return object leaves the selector open. Any exception is logged.
            If sender IsNot Nothing AndAlso TypeOf sender Is PartHostingForm Then
                Dim hostForm As PartHostingForm = DirectCast(sender, PartHostingForm)
                Dim retValue As Object = hostForm._retObject
                If retValue IsNot Nothing Then
                    Me.RetObj = retValue
                    Me.ReturnID = retValue.ToString
                    Me.Code = spcExtensions.TakeCodeFromID(Me.ReturnID)
                    FillReturnValue(Me.Code)
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            TextLogger.Log("Error when the value selector returned the created value")
            TextLogger.Log(ex)
        End Try
    End Sub

    Protected Shared Function DetectPartCommand(ByVal infolist As Object) As String
        If infolist Is Nothing Then Return String.Empty
        ' The name is that of the collection's own type, not of its items, so the same item type
        ' in a different collection type can map to a different command.
        Dim typeName As String = infolist.GetType.ToString
        Return UIPartFactory.Info2Cmd(typeName)
    End Function

    Private Sub btnAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        RouteCommand("SelectAll")
    End Sub

    ''' <summary>
    ''' Filter keys must be lowercase, because they are looked up with the property name lowercased:
    ''' a key "status" matches a property Status. Only the first item's type builds the property
    ''' map, since the loop exits after one item. An item is kept if any filter matches, so
    ''' {status:"^A", kind:"^X"} keeps an item with Status "A1" and Kind "Y". Every item must be
    ''' IInfo for the DirectCast. Empty filters, or no matching properties, return the input
    ''' unchanged.
    ''' </summary>
    Public Shared Function FilterInfoList(ByVal infoList As IEnumerable, ByVal filters As Dictionary(Of String, String)) As IEnumerable
        If infoList Is Nothing Then Return Nothing

        If filters IsNot Nothing AndAlso filters.Count > 0 Then
            Dim propFilters As New Dictionary(Of String, String)

            For Each obj As Object In infoList
                If TypeOf obj Is IInfo Then
                    For Each prop As System.Reflection.PropertyInfo In obj.GetType.GetProperties
                        If prop.CanRead AndAlso filters.ContainsKey(prop.Name.ToLower) Then
                            propFilters.Add(prop.Name, filters(prop.Name.ToLower))
                        End If
                    Next
                End If
                Exit For
            Next

            If propFilters.Count > 0 Then
                Dim filtered As New List(Of IInfo)
                For Each item As Object In infoList
                    For Each kv As KeyValuePair(Of String, String) In propFilters
                        ' The property is read late-bound by name and tested against the filter's
                        ' regular expression.
                        Dim propValue As String = DNz(CallByName(item, kv.Key, CallType.Get), String.Empty)
                        If propValue.MatchesRegExp(kv.Value, True) Then
                            filtered.Add(DirectCast(item, IInfo))
                            Exit For
                        End If
                    Next
                Next
                Return filtered
            End If

            Return infoList
        End If

        Return infoList
    End Function

    Private Sub CmsListView1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles CmsListView1.MenuItemSelected
        ' Only the save-layout and reset-layout menu commands are forwarded; other menu items are
        ' ignored here.
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
        End Select
    End Sub

End Class
