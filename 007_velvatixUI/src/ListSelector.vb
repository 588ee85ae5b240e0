' A dialog that shows a caller-supplied list in ListView1 and lets the user pick one row, or just
' finish when in edit mode. The caller sets _theList, the title, icon, layout code, column layout,
' edit mode and an optional refresh delegate before showing it, because the Load handler reads
' them all at that moment. Every button, double-click, key press and context-menu item goes
' through RouteCommand, which sets DialogResult and closes the form. A picked row is read back
' through RetObject and RetID after the dialog closes.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Forms.LibraryControls

Public Class ListSelector

    ''' <summary>
    ''' Column layout for when no layout code is set or the saved layout fails to load; when present
    ''' it is also applied on top of any loaded layout.
    ''' </summary>
    Public GridExCol_Layout As GridExCol()
    ''' <summary>
    ''' When True, OK sends "Complete" instead of "Select", so nothing is returned; Enter does not
    ''' select, and Load switches the list to edit mode.
    ''' </summary>
    Public _editMode As Boolean = False
    Public _attachedData As Object = Nothing
    Dim _iconID As String = String.Empty
    Dim _listTitle As String = String.Empty
    Dim _extendedDescription As String = String.Empty
    Dim _layoutCode As String = String.Empty

    ''' <summary>
    ''' Set only by the "Select" command when a row is selected; they stay Nothing and empty on
    ''' Cancel, on Complete, or on OK with no selection.
    ''' </summary>
    Dim _retObject As Object = Nothing
    Dim _retID As String = String.Empty

    ''' <summary>
    ''' Invoked by "Refresh"; the Load handler is then rerun, so it should leave _theList holding
    ''' the new data.
    ''' </summary>
    Public _refreshDelegate As Invalidate = Nothing

    ''' <summary>
    ''' Must be set before the form loads, since Load does nothing while it is Nothing; "Select"
    ''' indexes it late-bound by the row's DataItemIndex.
    ''' </summary>
    Public _theList As Object = Nothing

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property IconID() As String
        Get
            Return _iconID
        End Get
        Set(value As String)
            _iconID = value
        End Set
    End Property
    Public Property ListTitle() As String
        Get
            Return _listTitle
        End Get
        Set(value As String)
            _listTitle = value
        End Set
    End Property


    Public Property ExtendedDescription() As String
        Get
            Return _extendedDescription
        End Get
        Set(value As String)
            _extendedDescription = value
        End Set
    End Property

    Public Property LayoutCode() As String
        Get
            Return _layoutCode
        End Get
        Set(value As String)
            _layoutCode = value
        End Set
    End Property

    Public ReadOnly Property RetObject() As Object
        Get
            Return _retObject
        End Get
    End Property

    Public ReadOnly Property RetID() As String
        Get
            Return _retID
        End Get
    End Property

    Private Sub ListSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _theList IsNot Nothing Then
            Me.ListView1.DataSource = _theList
            Localization.Localize(Me)
            Try
                ' A saved layout is tried first; if loading it throws, the plain preview
                ' decoration and the GridExCol column arrangement are used instead.
                If Not String.IsNullOrEmpty(_layoutCode) Then
                    Try
                        Me.ListView1.LoadLayout(_layoutCode)
                    Catch exx As Exception
                        ListView1.DecoratePreviewList()
                        If GridExCol_Layout IsNot Nothing Then
                            ListView1.ArrangeMyColumnsWithLayout(GridExCol_Layout)
                        End If
                    End Try
                Else
                    ListView1.DecoratePreviewList()
                End If
                ' This is applied whether or not a saved layout loaded.
                If GridExCol_Layout IsNot Nothing Then
                    ListView1.DecorateMeWithLayout(GridExCol_Layout)
                End If
                Me.ListView1.Select()
                Me.ListView1.SetFirstCurrentCell()
            Catch ex As Exception
                ' A layout failure is reported but Load goes on, so caption, size, title and icon
                ' are still set.
                ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
            End Try

            Me.ListView1.DecorateColumnCaption(True)

            If LayoutCode = "JE_PREVIEW" Then
                Me.ListView1.Decorate_LQ_EXT_Labels()
            End If

            Me.Height = ValueSelector.MyHeight
            ' Width is the primary screen's working width less 10 pixels, e.g. 1920 gives 1910.
            Me.Width = Screen.PrimaryScreen.WorkingArea.Size.Width - 10

            Me.Text = ListTitle

            If String.IsNullOrEmpty(IconID) = False Then
                Me.Icon = velvatixRes.ResIco(IconID, False)
            End If
            If _editMode Then Me.ListView1.ToEditMode
            Me.ListView1.HideSelectColumn
            Me.ListView1.Update()
        End If
    End Sub

    ''' <summary>
    ''' The single dispatcher for all user actions; any exception from a command is shown to the
    ''' user instead of propagating.
    ''' </summary>
    Private Sub RouteCommand(ByVal cmd As String)
        Try
            'This is for toolbar on Form
            Select Case cmd
                ' Layout commands do nothing when no layout code was given.
                Case "cmnSaveLayout"
                    If String.IsNullOrEmpty(_layoutCode) = False Then
                        Me.ListView1.SaveLayout(_layoutCode)
                    End If
                Case "cmnResetLayout"
                    If String.IsNullOrEmpty(_layoutCode) = False Then
                        Me.ListView1.ResetLayout(_layoutCode)
                    End If
                Case "Refresh"
                    If _refreshDelegate IsNot Nothing Then
                        Try

                            ' A failure in the delegate or the reload is swallowed; the filters
                            ' are still cleared and the first cell reselected afterwards.
                            _refreshDelegate.Invoke()
                            ListSelector_Load(Nothing, Nothing)

                        Catch ex As Exception

                        End Try

                    End If
                    Me.ListView1.RemoveAllFilters
                    Me.ListView1.SetFirstCurrentCell
                Case "Select"
                    Dim retValue As Object
                    If Me.ListView1 IsNot Nothing Then
                        ' A negative SelectedIndex means no selection; the form still closes with
                        ' OK, but RetObject stays Nothing.
                        If Me.ListView1.SelectedIndex >= 0 Then
                            ' The row's DataItemIndex, not SelectedIndex, is used to index
                            ' _theList.
                            retValue = _theList(Me.ListView1.SelectedItem.DataItemIndex)
                            Me._retObject = retValue
                            Me._retID = retValue.ToString
                        End If
                    End If
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Complete"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Close"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
                Case Else

            End Select
        Catch ex As Exception
            ConfirmDialog.Confirm(ex.Message)
        End Try
    End Sub


    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RouteCommand("Refresh")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK returns the selected row only outside edit mode; in edit mode it closes with OK and
        ' returns nothing.
        If _editMode Then
            RouteCommand("Complete")
        Else
            RouteCommand("Select")
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RouteCommand("Close")
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        RouteCommand("Select")
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter selects only outside edit mode, while Escape always closes with Cancel.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso Not _editMode Then
            RouteCommand("Select")
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            RouteCommand("Close")
        End If
    End Sub

    Private Sub ListView1_FormattingRow(sender As Object, e As ListViewItemFormattingEventArgs) Handles ListView1.ItemFormatting
    End Sub

    ''' <summary>
    ''' Only the two layout commands are forwarded from the context menu; other items are ignored.
    ''' </summary>
    Private Sub CmsListView1_MenuItemSelected(sender As Object, cmd As String) Handles CmsListView1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
        End Select
    End Sub

End Class
