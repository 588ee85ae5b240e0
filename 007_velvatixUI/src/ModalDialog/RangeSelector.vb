' Shows a modal picker that lets the user choose a code range from a list and returns it as
' "from..to", or as one code when both ends are the same. Callers use the shared entry points,
' which build the private dialog, preset the two text boxes, and read them back only when the
' dialog closes with OK. Inside the dialog, double-clicks, multi-row selections, keys, buttons and
' menu items fill txtFrom and txtTo or go through RouteCommand. Search filters rows by rebuilding
' them from a snapshot taken the first time it runs. Load binds _List and restores position and
' layout, and closing saves the position and releases the list and the invalidate callback.
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper
Imports velvatix.Helper.Control.CtrlUtilities
Imports velvatix.BO
Imports velvatix.UI.Extensions

Namespace ModalDialog
''' <summary>
''' ModalDialog for input Code From, Code to either by Tapping text value or Searching
''' </summary>
''' <remarks>Use Infolist Code/name as value/Description</remarks>
Public Class RangeSelector
    Public _sourceCode As String = String.Empty
    Dim filterCode As String = String.Empty
    Dim _prompt As String = String.Empty
    ''' <summary>
    ''' The list bound to ListView1, which is also indexed directly by each row's DataItemIndex to
    ''' get the item behind a selected row.
    ''' </summary>
    Public _List As IEnumerable
    Public _CodeFrom As String = String.Empty
    Public _CodeTo As String = String.Empty
    ''' <summary>
    ''' Decides which box the next double-click fills. It starts at From and flips after every
    ''' double-click.
    ''' </summary>
    Dim _FillFromTextBox As Boolean = True
    Public _invalidateSub As Invalidate = Nothing
    Public ReturnList As List(Of Object)
    Public _returnCode As String = String.Empty

    Dim _resetLayout As Boolean

    ''' <summary>
    ''' Snapshot of every row, taken at the first Search call and reused by all later searches.
    ''' </summary>
    Dim _originalListView As List(Of Gizmox.WebGUI.Forms.ListViewItem) = Nothing

    ''' <summary>Modal Dialog</summary>
    Private Sub New(ByVal list As IEnumerable, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        _List = list
        _prompt = prompt
        If Not String.IsNullOrEmpty(filter) Then filterCode = filter
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
    End Sub

    Private Sub RangeSelectorAdhoc_FormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveMyTerritory(Me, "RangeSelector")
    End Sub

    Private Sub RangeSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no list, the form shows unbound and no saved position or layout is restored.
        If _List Is Nothing Then Return

        RestoreMyTerritory(Me, "RangeSelector")

        Localization.Localize(CType(Me, Gizmox.WebGUI.Forms.Control))

        Me.Text = _prompt

        ListView1.DataSource = _List
        ListView1.ItemsPerPage = 20
        ListView1.UseInternalPaging = True

        ' Localized a second time after the data source and paging are set, so this pass runs over
        ' the bound list view.
        Localization.Localize(CType(Me, Gizmox.WebGUI.Forms.Control))

        Try
            CmsListView1.TargetList = ListView1
            DecorateInfoList(ListView1)
            ListViewExtension.LoadLayout(ListView1, Nothing)
            Me.Icon = velvatixRes.ResIco("Range", False)

        Catch ex As Exception
            ' The format puts a line break at each {0}, and {1} is the exception message.
            ConfirmDialog.Confirm("There are problem when open Value Selector.{0} Details error: {0}{1}", vbCrLf, ex.Message)
        End Try
    End Sub

    Private Sub RangeSelector_FormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _List = Nothing
        _invalidateSub = Nothing
    End Sub

    ''' <summary>
    ''' Shows the dialog to select a code range from the list
    ''' </summary>
    ''' <returns>the tag to be present on filter control</returns>
    Public Shared Shadows Function SelectRangeFromInfoList(ByVal infoList As IEnumerable, ByRef FromValue As String, ByRef ToValue As String, Optional ByVal prompt As String = "", Optional ByVal filter As String = "") As String
        ' FromValue and ToValue are read as strings from here on, by the Equals call and by the
        ' final format.
        FromValue = Nz(FromValue, String.Empty)
        ToValue = Nz(ToValue, String.Empty)
        If infoList IsNot Nothing Then
            Using dlg As New RangeSelector(infoList, prompt, filter)
                dlg.txtFrom.Text = Nz(FromValue, String.Empty)
                dlg.txtTo.Text = Nz(ToValue, String.Empty)
                ' The edited boxes are copied back only on OK. On Cancel, the caller's values are
                ' returned unchanged in the usual format.
                If dlg.ShowDialog() = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    FromValue = dlg.txtFrom.Text
                    ToValue = dlg.txtTo.Text
                End If
            End Using
        End If
        ' For example, "A100" and "A200" give "A100..A200", while "A100" and "A100" give just
        ' "A100". The same rule applies when infoList is Nothing and no dialog is shown.
        If FromValue.Equals(ToValue) Then
            Return FromValue
        End If
        Return String.Format("{0}..{1}", FromValue, ToValue)
    End Function

    Public Shared Function SelectValueByKey(ByVal key As String, ByRef valuefrom As String, ByRef valueto As String, Optional prompt As String = "", Optional ByVal Filter As String = "") As String
        ' Only one leading "@" is removed, so "@CUST" is looked up as "CUST".
        key = Regex.Replace(key, "^@", String.Empty)
        Dim _prompt As String
        Dim sourceCode As String = LinkSources.GetSourceCodeByKey(key)
        _prompt = prompt
        ' The default prompt fills the "SelectPromtItem" resource string with the localized name
        ' of the source code.
        If String.IsNullOrEmpty(_prompt) Then _prompt = String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr(sourceCode))
        ' When the key has no source code there is no list to show, so the free-entry
        ' RangeSelectorAdhoc dialog is used instead.
        If String.IsNullOrEmpty(sourceCode) Then
            Return RangeSelectorAdhoc.SelectValue(valuefrom, valueto, _prompt, String.Empty)
        Else
            Return SelectRange(sourceCode, valuefrom, valueto, _prompt, Filter)
        End If
    End Function

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItem Is Nothing Then Return
        ' The first double-click fills From, the second fills To, and the third fills From again.
        ' Two double-clicks give a full range.
        If _FillFromTextBox Then
            txtFrom.Text = CType(_List.Cast(Of Object)().ElementAtOrDefault(ListView1.SelectedItem.DataItemIndex), IInfo).Code
        Else
            txtTo.Text = CType(_List.Cast(Of Object)().ElementAtOrDefault(ListView1.SelectedItem.DataItemIndex), IInfo).Code
        End If
        _FillFromTextBox = Not _FillFromTextBox
    End Sub

    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case ControlChars.Cr
                ' Exit the control depending on the action performed in the grid
                ' while the Enter keystroke was pressed
                If Not SearchTextBox1.Focused Then
                    RouteCommand("Select")
                End If

            Case ChrW(27)
                ' When Esc is pressed, exit the control with the same status
                RouteCommand("Exit")
            Case "t"c
                ' Guarded the same way, so typing "t" in the search box does not refresh the list.
                If Not SearchTextBox1.Focused Then
                    RouteCommand("Refresh")
                End If
        End Select
    End Sub

    Private Sub GridEX1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim count As Integer = ListView1.SelectedItems.Count
        ' Only a multi-row selection fills the boxes, from its first and last entries in
        ' SelectedItems. A single click changes nothing.
        If count > 1 Then
            Dim firstIndex As Integer = ListView1.SelectedItems(0).DataItemIndex
            Dim lastIndex As Integer
            ' The row's DataItemIndex maps it back into _List. An index past the end gives
            ' Nothing, and that box is left unchanged.
            Dim selitem As Object = _List.Cast(Of Object)().ElementAtOrDefault(firstIndex)
            If selitem IsNot Nothing Then
                If TypeOf selitem Is velvatix.Helper.IInfo Then
                    txtFrom.Text = CType(selitem, IInfo).Code
                Else
                    ' Items that are not IInfo supply their text through ToString.
                    txtFrom.Text = selitem.ToString
                End If
            End If
            lastIndex = ListView1.SelectedItems(count - 1).DataItemIndex
            Dim lastItem As Object = _List.Cast(Of Object)().ElementAtOrDefault(lastIndex)
            If lastItem IsNot Nothing Then
                If TypeOf lastItem Is velvatix.Helper.IInfo Then
                    txtTo.Text = CType(lastItem, IInfo).Code
                Else
                    txtTo.Text = lastItem.ToString
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The selector's commands. Select closes with OK and keeps the range in _returnCode
    ''' ("from..to", or the one code where both ends are the same), both ends also in _CodeFrom and _CodeTo; Exit closes with Cancel.
    ''' Refresh lets the caller drop its cached list and shows every row again; Search keeps the
    ''' rows that match the search text and ClearSearch shows every row. The layout commands
    ''' save or reset the columns.
    ''' </summary>
    Private Sub RouteCommand(ByVal cmd As String)
        ' Any exception from a command is logged and shown, and the dialog stays open.
        Try
            Select Case cmd
                Case "Select"
                    _CodeFrom = txtFrom.Text
                    _CodeTo = txtTo.Text
                    _returnCode = If(txtFrom.Text = txtTo.Text, txtFrom.Text, String.Format("{0}..{1}", txtFrom.Text, txtTo.Text))
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Exit"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
                Case "Refresh"
                    ' The callback gives the owner a chance to drop its cached data. The view
                    ' itself is reset by clearing the search text and restoring every snapshotted
                    ' row.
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
        ' The snapshot holds whatever rows the view has at the first search, so later filters
        ' always start from that full set and never narrow an already-filtered view.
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
        ' Empty text leaves every row restored, which is how ClearSearch and Refresh show all
        ' rows.
        If Not String.IsNullOrEmpty(searchingtext) Then ListViewExtension.Search(ListView1, searchingtext)
    End Sub

    ''' <summary>
    ''' Asks for a range of the list that a link source code names (LinkSources), starting from
    ''' the given one, and gives the choice ("from..to", or the one code).
    ''' </summary>
    Public Shared Function SelectRange(ByVal sourceCode As String, ByRef valuefrom As String, ByRef valueto As String, Optional ByVal prompt As String = "", Optional ByVal Filter As String = "") As String
        ' TryCast gives Nothing when the detected source is not enumerable.
        ' SelectRangeFromInfoList then skips the dialog and returns the incoming values formatted.
        Return SelectRangeFromInfoList(TryCast(LinkSources.DetectInfoListBySourceCode(sourceCode), IEnumerable), valuefrom, valueto, prompt, Filter)
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RouteCommand("Select")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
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

#Region " Menu Item Selected "

    '---------------------------------------------------------------------------------------
    ' Procedure : CmsListView1_MenuItemSelected
    ' Purpose   : when menu item clicked
    '---------------------------------------------------------------------------------------
    '
    Private Sub CmsListView1_MenuItemSelected(ByVal sender As Object, ByVal cmd As String) Handles CmsListView1.MenuItemSelected
        Select Case cmd
            ' Only the two layout commands are forwarded. Any other menu command is ignored here.
            Case "cmnSaveLayout", "cmnResetLayout"
                RouteCommand(cmd)
        End Select
    End Sub

#End Region

End Class
End Namespace
