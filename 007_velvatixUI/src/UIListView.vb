' A list part that binds a query worksheet (_List) to ListView1, fills the action bar with the
' worksheet's commands, and sends command strings from the bar, the action box, the context menu,
' the Enter key and double clicks into RouteCommand. Load does the first binding, and BindBO
' rebinds while keeping the current column layout and dropping the search snapshot. Search and
' ClearSearch share _originalListView, so every search starts from the full row set. Closing saves
' the layout under IsolatedFileName unless a reset, clear-down or layout reset has turned that
' off. Checking rows locks the business objects behind them, and with doc-link tracking on, a
' selection change reports how many documents are attached to the row's reference.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports System.Collections.Generic
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.Helper.SatResourceProxy

Public Class UIListView
    Inherits cmdUIPart
    ''' <summary>
    ''' Source of the rows, the action-bar commands and the layout file name. When it is Nothing,
    ''' Load shows NoDataFound and binds nothing.
    ''' </summary>
    Protected WithEvents _List As IQueryWorkSheet
    ''' <summary>
    ''' Snapshot of every row, taken by the first Search after binding. BindBO sets it back to
    ''' Nothing so that the next Search captures the new rows.
    ''' </summary>
    Protected _originalListView As List(Of ListViewItem)
    ''' <summary>The document reference of the current row, told once as it changes.</summary>
    Private _currentReference As String = String.Empty
    ''' <summary>
    ''' Read from the context once in Load, and checked on every selection change.
    ''' </summary>
    Private _EnableDocLinkTracker As Boolean
    ''' <summary>Whether closing keeps the list's layout; a reset or clear-down drops it.</summary>
    Protected _SaveLayoutOnClose As Boolean = True


    ''' <summary>
    ''' Shows the localized leaf of the worksheet's full name, and falls back to "Listview" when no
    ''' worksheet is set.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If _List IsNot Nothing Then
                Return ResStr(_List.myFullName.Leaf)
            End If
            Return "Listview"
        End Get
    End Property
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return CType(ResImg(_List.myFullName.Leaf, Nothing), Gizmox.WebGUI.Common.Resources.ResourceHandle)
        End Get
    End Property
    ''' <summary>
    ''' Key for saving, loading and resetting the layout. When the worksheet gives no name, its
    ''' runtime type name is used, so all worksheets of one type share one layout.
    ''' </summary>
    Public Overridable ReadOnly Property IsolatedFileName() As String
        Get
            If String.IsNullOrEmpty(_List.IsolatedFileName) Then
                Return _List.GetType().ToString
            End If
            Return _List.IsolatedFileName
        End Get
    End Property
    Public Overrides Function isPermited() As Boolean
        Return velvatix.UsrMan.Permission.isPermited(Me.SecurityKey)
    End Function
    ''' <summary>
    ''' Outside design mode, sets up keys, the action bar and binding. The navigation and query
    ''' buttons are hidden in every mode, because a list has no record stepping.
    ''' </summary>
    Private Sub UISheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then
            KeyFilter = KeyFilter.Enter + KeyFilter.Escape + KeyFilter.LeftArrow + KeyFilter.RightArrow + KeyFilter.Up + KeyFilter.Down
            If String.IsNullOrEmpty(SecurityKey) Then
                ' With no security key, the action bar uses the worksheet's full name. The ?.
                ' leaves it Nothing when there is no worksheet.
                ActionBar1.BOFullName = _List?.myFullName
            Else
                ActionBar1.BOFullName = SecurityKey
            End If

            'check status
            _EnableDocLinkTracker = Helper.Context.velvatixContext.EnableDocLinkTracker

            If _List Is Nothing Then
                SendMsg(ResStr("NoDataFound"))
            Else

                ListView1.DataSource = _List
                Localize(Me)
                ActionBar1.Cmds = _List.myCommands
                ActionBar1.MakeupMyButtons()

            End If
            Me.ListView1.SetListGlobalProperties()
            ListView1.HideSelection = False
            Me.ListView1.BorderStyle = BorderStyle.None

        End If
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnQuery.Visible = False
        CmsListView1.TargetList = ListView1
    End Sub

    ''' <summary>
    ''' Dispatches one command string, and any string it does not know goes to the base class. An
    ''' exception from a branch is shown through SendMsg. The cursor goes back to the arrow at the
    ''' end, but the early Exit Sub paths in Document and ClearSearch skip that step.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Dim reportDataTableList As List(Of DataTable)
        Dim reportName As String
        Dim filePath As String
        Dim obj As Object

        If DesignMode Then Exit Sub

        Try
            Select Case cmd
                Case "ReportAudit"
                    reportDataTableList = Nothing
                    reportName = String.Empty
                    ' Runs only for an IList with at least one item. The first item's runtime type
                    ' alone picks the log category and the report name.
                    If TypeOf _List Is System.Collections.IList AndAlso CType(_List, System.Collections.IList).Count > 0 Then
                        obj = CType(_List, System.Collections.IList).Item(0)
                        ' For an item of type velvatix.BO.X the name is
                        ' "AuditReport_velvatix.BO.X".
                        reportName = String.Format("AuditReport_{0}", obj.GetType.ToString)
                        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                        reportDataTableList = BO.ALOGInfoList.GetLogForCategory(obj.GetType.ToString).GetMyReportDataset()
                        ' A file is created only when more than one table comes back. One table or
                        ' none counts as no audit data.
                        If reportDataTableList.Count > 1 Then
                            filePath = BO.FlexelReporter.CreateReport(reportDataTableList, reportName, Nothing)
                            Process_Start(filePath)
                            SendMsg(ResStr("Audit data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), reportName)
                        Else
                            SendMsg(ResStr("No audit data found"))
                        End If
                    End If
                ' Only turns layout saving off, so the next Exit or Close leaves the saved layout
                ' as it was.
                Case "Reset", "ClearDown"
                    _SaveLayoutOnClose = False
                Case "Exit", "Close"
                    ' The layout is saved before the part closes, and the worksheet's locks are
                    ' released after it closes.
                    If _SaveLayoutOnClose Then
                        Me.ListView1.SaveLayout(Me.IsolatedFileName)
                    End If
                    Me.Close()
                    _List.UnlockAll()
                Case "NoFilter" 'button1 no filter
                Case "cmnSaveLayout"
                    Me.ListView1.SaveLayout(Me.IsolatedFileName)
                ' Saving is turned off after the reset so that closing does not write the old
                ' on-screen layout back.
                Case "cmnResetLayout"
                    Me.ListView1.ResetLayout(Me.IsolatedFileName)
                    _SaveLayoutOnClose = False
                Case "Print"
                Case "Refresh"
                    RefreshUIPart()
                Case "Amend", "AmendDetails"
                    _uiStage = PartStages.Amending
                Case "Document"
                    If _List Is Nothing Then Exit Sub

                    ' With no rows there is nothing to link to. This exit also leaves the cursor
                    ' as it was.
                    If ListView1.Items.Count = 0 Then
                        Exit Sub
                    End If

                    obj = ListView1.SelectedItem.Tag
                    If TypeOf obj Is IDocLink Then
                        ' The query takes its reference and transaction type from the selected
                        ' row's doc link. It is sent to DQUI only when the reference is not empty.
                        Dim paramsBag As New DM.DQ_ParamsBag With {.Reference = CType(obj, IDocLink).Get_DOL_Reference, .TransType = CType(obj, IDocLink).Get_TransType}
                        If Not String.IsNullOrEmpty(paramsBag.Reference) Then
                            SendCmd("DQUI", paramsBag)
                        Else
                            SendMsg(ResStr("Document Link Reference is empty"))
                        End If
                    End If
                Case "Select"
                    ' Here Select, which Enter and double click also reach, only turns on row
                    ' checkboxes so that rows can be checked and locked.
                    ListView1.CheckBoxes = True
                Case "PostRevision", "Post"
                    Try
                        WaitMsg(ResStr("PROCESS_POSTING"))
                        ' The result of PostRevision is converted to Integer for the count
                        ' message. A failure is reported by the inner Catch, so the refresh is
                        ' skipped.
                        Dim PostCount As Integer = CType(_List.PostRevision(False), Integer)
                        SendMsg(ResStr("Result_PostRevision") & PostCount & " - records")
                        RefreshUIPart()
                    Catch ex As Exception
                        SendMsg(ex)
                    End Try
                Case "Escape"
                    ' An edit is cancelled only when the worksheet is a Csla BusinessBase. The
                    ' part is then returned to its selecting state.
                    If TypeOf _List Is Csla.Core.BusinessBase Then CType(_List, Csla.Core.BusinessBase).CancelEdit()
                    UIReset()
                Case "Search"
                    ' The first search snapshots every row, and later searches restore that
                    ' snapshot before filtering. Each search therefore runs against the full list,
                    ' not the previous result. The snapshot is taken on the first search after
                    ' the list is bound.
                    If _originalListView Is Nothing Then
                        _originalListView = New List(Of ListViewItem)()
                        For Each item As Object In ListView1.Items
                            _originalListView.Add(CType(item, ListViewItem))
                        Next
                    End If

                    ListView1.Items.Clear()
                    For Each item As ListViewItem In _originalListView
                        ListView1.Items.Add(item)
                    Next

                    ' Filters the restored full list by the action box text.
                    ListView1.Search(ActionBar1.actTextBox.Text)
                Case "ClearSearch"
                    ' If no search has run since the list was bound there is no snapshot to
                    ' restore, so this does nothing.
                    If _originalListView Is Nothing Then Exit Sub
                    ' Puts back every row of the snapshot. The snapshot is kept, so later searches
                    ' still start from it.
                    ListView1.Items.Clear()
                    For Each item As ListViewItem In _originalListView
                        ListView1.Items.Add(item)
                    Next
                    Me.Update()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebinds the worksheet. The layout string is read before DataSource is set and applied again
    ''' afterwards, so the rebind keeps the user's columns. All locks are released before the rows
    ''' are bound.
    ''' </summary>
    Protected Overridable Sub BindBO()
        Dim layoutData As String

        Try
            _specButtons.ExtendedDesc.Text = Me.ExtendedDescriptn

            'unlock all
            _List.UnlockAll()
            'build listview column from _List
            layoutData = ListView1.MyLayout()
            ListView1.DataSource = _List
            ' The old snapshot would hold rows from the previous binding, so it is dropped.
            _originalListView = Nothing
            ListView1.LoadLayoutFromString(layoutData)

            Localize(Me)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stage to Selecting and takes focus out of the action box, if it has it.
    ''' </summary>
    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        _uiStage = PartStages.Selecting
        If ActionBar1.ActionBoxInFocus Then
            ActionBar1.FocusActionBox(False)
        End If
    End Sub
    ''' <summary>
    ''' "(" and "&amp;" move focus to the list from anywhere. Double and single quotes are
    ''' swallowed, and any other key goes to the base handler.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case "("c, "&"c
                If Me.ActionBar1.ActionBoxInFocus Then
                    ListView1.Focus()
                Else
                    Me.ListView1.Focus()
                End If
            Case """"c, "'"c
            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

    Private Sub ListView1_ItemFormatting(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.ListViewItemFormattingEventArgs) Handles ListView1.ItemFormatting
        RowFormating(sender, e)
    End Sub

    ''' <summary>
    ''' Called for each item as it is formatted. It does nothing here and is meant for subclasses to
    ''' style rows.
    ''' </summary>
    Protected Overridable Sub RowFormating(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.ListViewItemFormattingEventArgs)

    End Sub

    ''' <summary>
    ''' Enter on the list acts as Select. Errors are only logged, not shown to the user.
    ''' </summary>
    Protected Overridable Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Then
                RouteCommand("Select")
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For an index of zero or more, checking a row locks its lockable object. Unchecking does not
    ''' unlock it. A negative index is ignored and the hook is not called.
    ''' </summary>
    Private Sub RowCheckHandler(ByVal objSender As Object, ByVal e As Gizmox.WebGUI.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck
        Dim obj As Object
        Dim lockableObj As BO.ILockable

        If e.Index >= 0 Then
            obj = ListView1.Items(e.Index).Tag
            If obj IsNot Nothing Then
                SendMsg(obj.ToString)
                If TypeOf obj Is BO.ILockable Then
                    Try
                        'The lockableobj might have been saved by lockMe()
                        lockableObj = CType(obj, BO.ILockable)
                        ' Only a change to Checked takes a lock.
                        If e.NewValue = CheckState.Checked Then
                            lockableObj.LockMe()
                        End If
                    Catch ex As Exception
                        SendMsg(ex)
                    End Try
                End If
                RowCheckHandler(e)
            Else
                ' A row with no tag locks every currently checked lockable row instead. Each
                ' failure is reported, and the loop goes on to the next row.
                Dim checkedItems As System.Collections.ArrayList
                checkedItems = ListView1.CheckedItems
                If checkedItems.Count > 0 Then
                    For Each itm As Object In checkedItems
                        obj = itm.Tag
                        If obj IsNot Nothing AndAlso TypeOf obj Is BO.ILockable Then
                            Try
                                'The lockableobj might have been saved by lockMe()
                                lockableObj = CType(obj, BO.ILockable)
                                lockableObj.LockMe()
                            Catch ex As Exception
                                SendMsg(ex)
                            End Try
                        End If
                    Next
                End If
                RowCheckHandler(e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hook for subclasses, called after locking for each check change with a valid index.
    ''' </summary>
    Protected Overridable Sub RowCheckHandler(ByVal e As Gizmox.WebGUI.Forms.ItemCheckEventArgs)

    End Sub

    ''' <summary>
    ''' Reports attached documents only when the reference differs from the last one reported.
    ''' Moving between two rows with reference R1 gives one message. A row that is not a doc link
    ''' counts as an empty reference.
    ''' </summary>
    Protected Overridable Sub ListView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If _EnableDocLinkTracker Then
            If ListView1 Is Nothing Then Exit Sub
            If ListView1.SelectedItem Is Nothing Then
                Exit Sub
            End If
            Dim obj As Object = ListView1.SelectedItem.Tag
            Dim referenceDR As String = String.Empty
            If TypeOf (obj) Is IDocLink Then
                referenceDR = CType(obj, IDocLink).Get_DOL_Reference
            End If

            If Not _currentReference.Equals(referenceDR) Then
                _currentReference = referenceDR
                Dim numberDOL As Integer = BO.DM.DOLs.GetNumberOfDOLs_ByReference(_currentReference)
                If numberDOL = 0 Then
                    SendMsg(String.Format(ResStr("{0} has no document attached yet"), _currentReference))
                Else
                    SendMsg(String.Format(ResStr("There are {0} document(s) attached to {1}"), numberDOL, _currentReference))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A short command is first translated through the worksheet. With no worksheet, or no match,
    ''' the raw text is sent out with SendCmd and never reaches RouteCommand.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        Dim cmd As String = String.Empty
        If _List IsNot Nothing Then
            cmd = _List.CommandOf(Shortcommand)
        End If
        If String.IsNullOrEmpty(cmd) Then
            SendCmd(Shortcommand)
        Else
            RouteCommand(cmd)
        End If
    End Sub
    Private Sub ActionBar1_ActionBarCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        RouteCommand(cmd)
    End Sub

    ''' <summary>
    ''' Needs both a worksheet and a selected row before it acts as Select.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If _List Is Nothing Then Exit Sub
        If ListView1.SelectedItem Is Nothing Then
            Exit Sub
        End If
        RouteCommand("Select")
    End Sub

    ''' <summary>
    ''' The two layout items are handled in this part. Every other menu command is sent out with the
    ''' sender's text.
    ''' </summary>
    Private Sub CmsListView1_MenuItemSelected(sender As Object, cmd As String) Handles CmsListView1.MenuItemSelected
        Select Case cmd
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
            Case Else
                SendCmd(cmd, sender.ToString)
        End Select
    End Sub

End Class
