' Provides an editing screen for a single LI business object and the grid of its lines, on top of
' the generic UIGenPart command workflow. The LI object is kept in the inherited _obj field
' through the _LI property, and BindBO pushes it into the binding source and the grid after every
' load, create, copy or save. Commands come in through CommitCommand and RouteCommand. The Test
' command opens a RangeSelector with this part as its owner, and the result comes back through
' DialogClosed, which runs LI.Test and previews the generated journal. List caches are invalidated
' after changes so later lookups reload fresh data.
Imports velvatix.Helper

Namespace LA
Public Class LIUI
    Inherits UIGenPart


    'Part
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("LIUI")
        End Get
    End Property
    Public Overrides ReadOnly Property Image() As Global.Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return SatResourceProxy.ResImg("LI", Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Starts with a blank LI so the bindings and the Lines grid have an object to work with before
    ''' any key is entered.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _LI = velvatix.BO.LA.LI.BlankLI()
    End Sub

    ''' <summary>
    ''' Typed view over the base class's _obj, so the generic base routines and this part share one
    ''' current object.
    ''' </summary>
    Private Property _LI() As velvatix.BO.LA.LI
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.LA.LI)
            _obj = value
        End Set
    End Property

    'Events


    '   Form1_Load to Load event handler                                          *
    Private Sub NAUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding comes first so LoadGridEx can read _LI.Lines; UIReset then puts the form into
        ' its initial state.
        BindBO()
        LoadGridEx()
        UIReset()
    End Sub
    ''' <summary>
    ''' Sets up the lines grid as read-only and attaches the context menu to it; lines are opened
    ''' through the LIL command rather than edited in place.
    ''' </summary>
    Private Sub LoadGridEx()

        ListView1.DataSource = _LI.Lines
        ListView1.Update()
        CmsListView1.TargetList = ListView1
        ListView1.DecorateColumnCaption(True)
        ListView1.SetFirstCurrentCell()
        ListView1.SetToReadOnly()
    End Sub

    '   Command button routing based on control name                              *
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object
        ' The pending command name is carried in WP.Tag, for example "Create" or "Amend".
        cmd = WP.Tag
        ' In the data-accept state the edits are saved first, and Complete only runs if SaveLI
        ' returns True, so a failed save leaves the form in its editing state.
        If _state = State.DataAccept Then
            If SaveLI() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend"
                    ' These commands can add, remove or change an LI, so the cached info list is
                    ' cleared to stop lookups from showing stale entries.
                    velvatix.BO.LA.LIInfoList.InvalidateCache()
            End Select
        End If ' state dataaccept
    End Sub
#Region " Dialog Closing "
    '
    '   Dialog close
    '
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Only a RangeSelector closed with OK triggers a test run; dialogs of any other type
            ' go to the base handler.
            If Not Sender Is Nothing AndAlso TypeOf Sender Is RangeSelector Then
                Dim sl As RangeSelector = CType(Sender, RangeSelector)
                If sl.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim info As BO.LA.JI = BO.LA.JI.NewJI
                    Dim fromDate As String = sl.txtFrom.Text.Trim
                    Dim toDate As String = sl.txtTo.Text.Trim
                    ' A start date is required, and the test is skipped without a message when it
                    ' is blank; an empty end date is still passed on to Test.
                    If String.IsNullOrEmpty(fromDate) Then Exit Sub
                    info = _LI.Test(fromDate, toDate)
                    ' The preview opens only when the test produced at least one journal entry.
                    If info.Count > 0 Then
                        Dim myListSelector As New velvatix.UI.ListSelector With {
                            .IconID = "JEUI",
                            ._theList = info,
                            .LayoutCode = "JE_PREVIEW",
                            .GridExCol_Layout = Global.velvatix.UI.LA.JQUI.GridExCol_JQ,
                            .ListTitle = SatResourceProxy.ResStr("Generated Ledger Journal")}
                            myListSelector.Show()
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region " UI Routines "
    '
    '   Command routine, override to add form-specific command options
    '
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select"
                    'invoked by menu 'select'
                    If ListView1.CurrentRow IsNot Nothing Then
                        ' Maps the selected grid row back to its item in _LI.Lines; a row with no
                        ' item sends nothing.
                        Dim l As Object = ListView1.CurrentRow.DataRow(_LI.Lines)
                        If l IsNot Nothing Then
                            SendCmd("LIL", CType(l, BO.LA.LILineInfo).ToString) 'args is the line combined key:= [LICode]+ " " +[JIxLineNo]
                        End If
                    End If
                Case "Refresh"
                    ' Clears both the line and header caches before rebinding so the refresh
                    ' reloads from the source.
                    BO.LA.LILineInfoList.InvalidateCache()
                    BO.LA.LIInfoList.InvalidateCache()
                    BindBO()
                Case "Test"
                    ' A test needs a loaded interface code, because MyInterfaceableSource depends
                    ' on the current LI.
                    If String.IsNullOrEmpty(_LI.LiCode) Then
                        SendMsg(SatResourceProxy.ResStr("For testing ,you need to select an interface line first"))
                        Exit Sub
                    End If
                    ' Passing Me as the owner makes the selector's close event arrive in
                    ' DialogClosed, where the chosen range is applied.
                    RangeSelector.SelectRangeFromInfoList(_LI.MyInterfaceableSource(False), Me, String.Empty, String.Empty, SatResourceProxy.ResStr("Select one or some movement(s) to test interface"), "")
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region " Data Access "
    ''' <summary>
    ''' Handles the DoubleClick event of the GridEX1 control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Private Sub GridEX1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same path as the Select menu command.
        RouteCommand("Select")
    End Sub

    '   Check for existing BO (by key)                                         *
    Protected Overrides Function BOExists() As Boolean
        ' Like the other key-based routines, this uses the trimmed code textbox as the key, so
        ' leading and trailing spaces are ignored.
        Return velvatix.BO.LA.LI.Exists(LiCodeTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' Copies this instance.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code typed in the textbox as its new key, then the form switches
            ' to amend mode to edit the copy.
            Dim li As velvatix.BO.LA.LI = _LI.CloneLI(LiCodeTextBox.Text.Trim)
            _LI = li
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    '   New BO instance                                                           *
    Protected Overrides Function NewBO() As Boolean
        ' Each data-access routine returns False when an exception is caught and reported, which
        ' lets the base workflow stop instead of going on.
        Dim ok As Boolean = False
        Try
            _LI = velvatix.BO.LA.LI.NewLI(LiCodeTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    '   Get existing business object by key                                    *
    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _LI = velvatix.BO.LA.LI.GetLI(LiCodeTextBox.Text.Trim)
            ok = True
            BindBO()
            ' Refreshes the lines grid after rebinding so the loaded object's lines are displayed.
            ListView1.Update()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    '   Delete business object by key                                          *
    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            velvatix.BO.LA.LI.DeleteLI(LiCodeTextBox.Text.Trim)
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    '   Save the current business object                                       *
    Private Function SaveLI() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits the pending binding edits to the object before Save writes it.
            _LI.ApplyEdit()
            _LI.Save()
            ok = True
            ' Rebinds after saving so the controls and the grid reflect the current object.
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

#End Region

#Region " Bo Properties "
    '   Bind 
    Protected Overrides Sub BindBO()
        LIBindingSource.DataSource = _LI
        ListView1.DataSource = _LI.Lines
    End Sub
    '   Initial focus                                                     *
    Protected Overrides Sub FocusFirstKey()
        LiCodeTextBox.Focus()
    End Sub
    '   Focus to the first data field of the properties tab               *
    Protected Overrides Sub FocusDataFields()
        LookUpTextBox.Focus()
    End Sub
    '   Cancel edit of current business object                            *
    Protected Overrides Sub CancelEdit()
        _LI.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' Clears the cache first so the report reflects the latest saved data rather than a cached
        ' list.
        velvatix.BO.LA.LIInfoList.InvalidateCache()
        Dim aList As List(Of velvatix.BO.LA.LIInfo) = velvatix.BO.LA.LIInfoList.GetLIInfoList.ToList()
        Dim ss As New velvatix.BO.ObjectShredder(Of velvatix.BO.LA.LIInfo)()
        Dim myList As New List(Of System.Data.DataTable)
        ' Flattens the info objects into one DataTable, so the report receives a list that holds a
        ' single table.
        myList.Add(ss.Shred(aList, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return myList
    End Function


    Protected Overrides Sub TransferIn()
        Try
            velvatix.BO.LA.LIInfoList.InvalidateCache()
            ' The transfer dialog keys imported items on LiCode and uses a blank LI as its
            ' template.
            Dim tiForm As New velvatix.UI.TIDL(Of velvatix.BO.LA.LI)("LiCode", velvatix.BO.LA.LI.BlankLI, SatResourceProxy.ResStr("TransferInPrompt"))
            tiForm.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' After the base enables editing, the grid is set read-only again so lines cannot be
        ' changed from this form.
        ListView1.SetToReadOnly()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim row As Gizmox.WebGUI.Forms.ListViewItem = ListView1.CurrentRow
        If row IsNot Nothing AndAlso row.DataRow(_LI.Lines) IsNot Nothing Then
            ' The row item's string form is passed as the key for the LIL command, the same as in
            ' the Select command.
            Dim key As String = row.DataRow(_LI.Lines).ToString
            SendCmd("LIL", key)
        End If
    End Sub
End Class
End Namespace
