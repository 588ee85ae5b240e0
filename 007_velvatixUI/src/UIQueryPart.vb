' A screen for editing and running a query held in _QD. The user sets filter ranges in
' FiltersGrid, opens, saves, shares or deletes their own saved queries in UserQueriesGrid, and
' sends the result to Excel, Word, PDF, a report, a print or an extract. Commands from the action
' bar, the keyboard, grid clicks and the context menu all go through RouteCommand. Commands that
' open a dialog finish in DialogClosed, which applies the dialog's result to the current filter,
' _QD or the saved-query list. Each time _QD is replaced, adhoc parameters are inserted again and
' BindQD rebinds the grid.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Imports velvatix
Imports velvatix.BO
Imports velvatix.BO.FlexelReporter
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper
''' <summary>
''' Builds on cmdUIPart, which supplies the action bar buttons, SendMsg/SendCmd and the base command
''' and dialog handling this class falls back to.
''' </summary>
Public Class UIQueryPart
    Inherits cmdUIPart

    ''' <summary>The query the user fills in, and as it was before the ad hoc parameters (Reset).</summary>
    Protected _QD As QD
    Protected _originalQD As QD
    ''' <summary>The report template last used, and the layout type its templates are of.</summary>
    Protected _templateID As String = String.Empty
    Protected _ReportLayoutType As String = String.Empty
    ''' <summary>The saved query to open once the user's queries are listed.</summary>
    Protected _selectedID As String = String.Empty
    ''' <summary>
    ''' StandAlone adds the Reset and SaveQD buttons and the saved-query list; any other mode hides
    ''' the list and collapses its panel.
    ''' </summary>
    Protected _workingMode As WorkingMode
    ''' <summary>The user's own queries of the same kind.</summary>
    Private _myInfoList As New List(Of QDinfo)

    ''' <summary>
    ''' Fills the template (the query's own where none is given) with the query's result and keeps
    ''' it as a PDF file; gives the file's name.
    ''' </summary>
    Protected Function CreatePDFReport(qd As QD, templateID As String, vars As Dictionary(Of String, String)) As String
        ' xls starts as Nothing and SaveAsPdf is called on whatever CreateReportInMemory leaves in
        ' it. When templateID is empty, the PDF is named after qd.QdId.
        Dim xls As FlexCel.XlsAdapter.XlsFile = Nothing
        FlexelReporter.CreateReportInMemory(xls, qd, templateID, vars)
        Return xls.SaveAsPdf(If(String.IsNullOrEmpty(templateID), qd.QdId, templateID), String.Empty)
    End Function

    ''' <summary>
    ''' Grants access with no check.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Order matters: the Reset snapshot is taken before InsertAdhocParameters, and only then are
    ''' the filters bound.
    ''' </summary>
    Private Sub UI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub

        ActionBar1.BOFullName = Me.SecurityKey
        ' With nothing to show, the part reports the fact and closes before any binding.
        If _QD Is Nothing Then
            SendMsg(SatResourceProxy.ResStr("NoDataFound"))
            Close()
            Exit Sub
        End If
        ' The snapshot for Reset is taken before the adhoc parameters are inserted. Reset starts
        ' again from it and inserts them again.
        _originalQD = _QD.Clone
        _QD.InsertAdhocParameters()
        FiltersBindingSource.DataSource = _QD.Filters

        ' Refresh is offered in every mode; Reset and SaveQD only when standalone.
        ActionBar1.SpecCmd3 = "Refresh"
        If _workingMode = WorkingMode.StandAlone Then
            ActionBar1.SpecCmd1 = "Reset"
            ActionBar1.SpecCmd2 = "SaveQD"
            LoadUserQDList()
        Else
            UserQueriesGrid.Visible = False
            Splitter.Panel2Collapsed = True
        End If

        ' The bar's buttons are built first, then the record navigation and Query buttons are
        ' hidden.
        ActionBar1.MakeupMyButtons()
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnQuery.Visible = False
        ' The description column takes the width left over, minus 8. For example, a grid 800 wide
        ' with columns 60, 100, 80 and 90 and row headers 40 gives 800-60-100-80-90-40-8 = 422.
        DescriptionDataGridViewTextBoxColumn.Width = UserQueriesGrid.Width - ShareDataGridViewCheckBoxColumn.Width - OwnerDataGridViewTextBoxColumn.Width - DefaultRdCode.Width - QdId.Width - UserQueriesGrid.RowHeadersWidth - 8

        ' Same sizing for the filter description. For example, 600 - 80 - 120 - 120 - 40 - 8 =
        ' 232.
        colFilterDesc.Width = FiltersGrid.Width - colFilterID.Width - colFilterFrom.Width - colFilterTo.Width - FiltersGrid.RowHeadersWidth - 8
    End Sub

    ''' <summary>
    ''' Hides first, then detaches both bar handlers so the disposed bar raises no command into this
    ''' part, then disposes the bar before the base close.
    ''' </summary>
    Public Overrides Sub Close()
        Me.Hide()
        RemoveHandler ActionBar1.BarCommand, AddressOf RouteCommand
        RemoveHandler ActionBar1.ActionBoxCommand, AddressOf ActionBar1_ActionBoxCommand
        ActionBar1.Dispose()
        MyBase.Close()
    End Sub
    ''' <summary>
    ''' Maps one-letter action box entries to bar commands. S calls RouteCommand directly; any other
    ''' letter is passed on to SendCmd as typed.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        Select Case Shortcommand
            Case "C" : ActionBar1.RunCommand("Create")
            Case "E" : ActionBar1.RunCommand("Extract")
            Case "P" : ActionBar1.RunCommand("Print")
            Case "R" : ActionBar1.RunCommand("Report")
            Case "L" : ActionBar1.RunCommand("Excel")
            Case "F" : ActionBar1.RunCommand("Pdf")
            Case "S"
                RouteCommand("SaveQD")
            Case Else : SendCmd(Shortcommand)
        End Select
    End Sub
    ''' <summary>
    ''' Rules broken in _QD are shown and nothing is sent. Otherwise a clone of _QD goes out under
    ''' "QDEX".
    ''' </summary>
    Protected Overridable Sub ExtractData()
        If Not _QD.IsValidForSQL Then
            SendMsg(_QD.GetBrokenRuleMessage())
            Exit Sub
        End If

        SendCmd("QDEX", _QD.Clone())
    End Sub
    ''' <summary>
    ''' Picks the template in a fixed order: the query's DefaultRdCode; else, with no layouts of
    ''' this type, the layout type itself; else the single layout's code. With several layouts it
    ''' opens a selector and returns _templateID unchanged, which RouteCommand has cleared, so the
    ''' caller stops and the choice arrives later in DialogClosed.
    ''' </summary>
    Protected Function GetRdCode(ReportLayoutsType As String, cmd As String) As String
        Dim RDCodeList As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType(ReportLayoutsType)
        If Not String.IsNullOrEmpty(_QD.DefaultRdCode) Then
            _templateID = _QD.DefaultRdCode
        ElseIf RDCodeList.Count = 0 Then
            _templateID = ReportLayoutsType
        ElseIf RDCodeList.Count = 1 Then
            _templateID = RDCodeList(0).Code
        Else
            velvatix.UI.ValueSelector.SelectValue(RDCodeList, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
        Return _templateID
    End Function

    ''' <summary>
    ''' With a layout type set, output goes through a template to the FlexcelOutput_Asked hook.
    ''' Without one, it uses the built-in Excel, Word or PDF reporters, or sends "DGUI".
    ''' </summary>
    Protected Overridable Sub FlexcelOuput(cmd As String)

        If Not String.IsNullOrEmpty(_ReportLayoutType) Then
            _templateID = GetRdCode(_ReportLayoutType, cmd)
            If Not String.IsNullOrEmpty(_templateID) Then
                FlexcelOutput_Asked(cmd, _templateID)
            End If

        Else
            Select Case cmd
                Case "Excel"

                    ' The wait cursor is set back to Arrow at the end of RouteCommand.
                    Cursor = Cursors.WaitCursor
                    Dim xls As QD = _QD.Clone
                    Dim fileToOpen = FlexelReporter.CreateReport(xls, Nothing, Nothing)
                    Process_Start(fileToOpen)
                    ' The Excel message shows the short file name; Word and PDF pass the value
                    ' CreateReport returned.
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}. Downloading {0} ..."), fileToOpen.ShortFileName(True))
                Case "Word"
                    Cursor = Cursors.WaitCursor
                    Dim rtf As QD = _QD.Clone
                    Dim fileToOpen = RtfReporter.CreateReport(rtf, Nothing, Nothing)
                    Process_Start(fileToOpen)
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}. Downloading {0} ..."), fileToOpen)
                Case "Pdf"
                    Cursor = Cursors.WaitCursor
                    Dim pdf As QD = _QD.Clone
                    Dim fileToOpen = CreatePDFReport(pdf, Nothing, Nothing)
                    Process_Start(fileToOpen)
                    SendMsg(SatResourceProxy.ResStr("Data has been report to the Pdf file {0}.pdf. Openning {0}.pdf ..."), fileToOpen)
                Case "Report", "Print"

                    Cursor = Cursors.WaitCursor
                    SendCmd("DGUI", _QD.Clone)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Empty hook for subclasses. Both the direct template path and the template selector end here
    ''' with the command and the chosen code.
    ''' </summary>
    Protected Overridable Sub FlexcelOutput_Asked(cmd As String, _template As String)
    End Sub
    ''' <summary>
    ''' After the base output, a template differing from the query's default becomes its new
    ''' default. This happens only for queries with _originalQdId set. The local value and list
    ''' change only when SetDefaultRDCode reports at least one row. For example, default "A" and
    ''' template "B" store "B".
    ''' </summary>
    Protected Overrides Sub FlexcelOuput_WithData(ByVal DataSet As List(Of Data.DataTable), ByVal cmd As String, ByVal _templateID As String, Optional Vars As Dictionary(Of String, String) = Nothing)
        MyBase.FlexcelOuput_WithData(DataSet, cmd, _templateID, Vars)

        If Not String.IsNullOrEmpty(_QD._originalQdId) AndAlso _QD.DefaultRdCode <> _templateID Then
            If _QD.SetDefaultRDCode(_templateID) > 0 Then
                _QD.DefaultRdCode = _templateID
                LoadUserQDList()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Every exception from a command is caught and shown with SendMsg, and the cursor is then
    ''' reset.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        If DesignMode Then Exit Sub

        Try
            Select Case cmd
                ' Reloads the selected saved query and clears its stored default template. The
                ' list reloads only if a row changed, but the local default is cleared either way.
                Case "ResetRdCode", "ClearDown"
                    Dim qdInfo As QDinfo = GetSelectedQD()
                    _QD = QD.GetQD(qdInfo.QdId)
                    _QD.InsertAdhocParameters()
                    BindQD()
                    If _QD.SetDefaultRDCode(String.Empty) > 0 Then
                        LoadUserQDList()
                    End If
                    _QD.DefaultRdCode = String.Empty

                ' Opens the chosen saved query in place of the current one and hands focus back
                ' from the action box.
                Case "SelectUserQD"
                    Dim info As QDinfo = GetSelectedQD()
                    _QD = QD.GetQD(info.QdId)
                    _QD.InsertAdhocParameters()
                    BindQD()
                    ActionBar1.FocusActionBox(False)

                ' Only asks here. The delete itself runs in DialogClosed for the dialog named
                ' DeleteUserQD, which reads the QDinfo from its Tag.
                Case "DeleteUserQD"
                    Dim info As QDinfo = GetSelectedQD()

                    ConfirmDialog.Confirm1(cmd, info, Me, SatResourceProxy.ResStr("Delete query {0}?"), info.Description)

                ' A new query is saved under a description the user types, and an empty entry
                ' cancels; the saved result replaces _QD. An existing query is saved only when
                ' dirty; otherwise nothing happens.
                Case "SaveQD"
                    If _QD.IsNew Then
                        Dim text As String = velvatix.UI.GetUserInputValue.GetStringMatchRegex(String.Empty, "", SatResourceProxy.ResStr("Enter query description"), "")
                        If String.IsNullOrEmpty(text) Then Exit Select
                        _QD = _QD.SaveQD_As_SYSTM(text)
                        BindQD()
                        LoadUserQDList()
                        RefreshUIPart()
                    ElseIf _QD.IsDirty Then
                        _QD.Save()
                        LoadUserQDList()
                    End If

                ' Restores a clone of the snapshot, so the snapshot itself stays usable for later
                ' Resets, then inserts the adhoc parameters again.
                Case "Reset"
                    If _originalQD Is Nothing Then Exit Select
                    _QD = _originalQD.Clone
                    _QD.InsertAdhocParameters()
                    BindQD()
                    RefreshUIPart()

                ' _templateID is cleared so GetRdCode's selector branch returns empty and no
                ' output runs with a template from an earlier command.
                Case "Excel", "Report", "Print", "Word", "Pdf"
                    _templateID = String.Empty
                    FlexcelOuput(cmd)

                Case "Extract"
                    ExtractData()

                Case "Escape"
                    ActionBar1.FocusActionBox(False)

                ' On OK, DialogClosed adds the selector's Tag to _QD as a new filter.
                Case "Create"
                    velvatix.UI.TreeSelector.SelectField(cmd, Me, _QD.AnalQ0, "")

                ' Removes the selected rows, or the current row when none is selected.
                Case "Delete"
                    Dim sels As New List(Of DataGridViewRow)
                    If FiltersGrid.SelectedRows.Count = 0 Then
                        sels.Add(FiltersGrid.CurrentRow)
                    Else
                        For Each row As DataGridViewRow In FiltersGrid.SelectedRows
                            sels.Add(row)
                        Next
                    End If

                    For Each fr As DataGridViewRow In sels
                        FiltersGrid.Rows.Remove(fr)
                    Next

                ' Picks the dialog by filter type: date ranges for SD, SDN and DATE; periods for
                ' SP and SPN; the filter's own lookup for user-defined parameters that have one;
                ' otherwise values keyed by MyCode. DialogClosed writes the chosen From and To
                ' back to the current filter.
                Case "FilterSelection"
                    Dim ff As Field
                    ff = CurrentFilter()

                    If ff Is Nothing Then Exit Sub

                    Dim msg As String = String.Format("Select {0}", CurrentFilter().Description)
                    Select Case CurrentFilter.FType.ToUpper
                        Case "SD", "SDN", "DATE"
                            ModalDialog.RangeSelectorDate.SelectValue(ff.FilterFrom, ff.FilterTo, msg)
                        Case "SP", "SPN"
                            ModalDialog.RangeSelector.SelectValueByKey("Period", ff.FilterFrom, ff.FilterTo, msg, "")
                        Case Else
                            If ff.isUserDefinedParameter AndAlso Not String.IsNullOrEmpty(ff.UDLookup) Then
                                ModalDialog.RangeSelector.SelectRange(CurrentFilter.UDLookup, ff.FilterFrom, ff.FilterTo, msg, "")
                            Else
                                ModalDialog.RangeSelector.SelectValueByKey(ff.MyCode, ff.FilterFrom, ff.FilterTo, msg, "")
                            End If

                    End Select
                    ' Refreshes the grid right after the dialog is opened.
                    FiltersBindingSource.ResetBindings(False)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns Nothing when no row is current, where GetSelectedFilter reports a business-rule
    ''' message instead.
    ''' </summary>
    Private Function CurrentFilter() As Field
        If FiltersGrid.CurrentRow Is Nothing Then Return Nothing

        Return CType(FiltersGrid.CurrentRow.DataBoundItem, Field)
    End Function

    ''' <summary>
    ''' "(" and "&amp;" move focus to the filter grid unless the saved-query grid has it; other keys
    ''' go to the base handler.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As KeyPressEventArgs)
        Select Case e.KeyChar
            Case "("c, "&"c
                If Not UserQueriesGrid.Focused Then FiltersGrid.Focus()

            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

    Private Sub FiltersGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        RouteCommand("FilterSelection")
    End Sub
    ''' <summary>
    ''' Shared by both grids: shows the binding error and cancels it so the grid does not raise it
    ''' further.
    ''' </summary>
    Private Sub FiltersGrid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError, UserQueriesGrid.DataError
        ConfirmDialog.ShowError(e.Exception)
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' "t" opens the range selection for the current filter, as a double-click does.
    ''' </summary>
    Private Sub FiltersGrid_KeyDown(sender As Object, e As KeyPressEventArgs) Handles FiltersGrid.KeyPress
        If e.KeyChar = "t"c Then
            FiltersGrid_CellDoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Gives every cell of user-defined parameter rows a light yellow background; fixed filters are
    ''' painted yellow in CellFormatting.
    ''' </summary>
    Private Sub DecorateFilter()
        For Each row As DataGridViewRow In FiltersGrid.Rows
            Dim bos As Field = DirectCast(row.DataBoundItem, Field)

            If bos.isUserDefinedParameter Then
                For i As Integer = 0 To row.Cells.Count - 1
                    row.Cells(i).Style.BackColor = Drawing.Color.LightYellow
                Next
            End If

        Next

        FiltersGrid.Update()
    End Sub
    ''' <summary>
    ''' Header cells arrive with RowIndex -1 and are skipped.
    ''' </summary>
    Private Sub FiltersGrid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles FiltersGrid.CellFormatting
        Dim full As Integer = e.RowIndex
        If full >= 0 Then
            Dim Filter As Field = FiltersGrid.Rows(full).DataBoundItem
            If Filter._IsFixFilter Then
                e.CellStyle.BackColor = Drawing.Color.Yellow
            End If
        End If
    End Sub

    ''' <summary>
    ''' When _selectedID names one of the user's listed queries, it is opened and bound. An ID not
    ''' in the list is ignored. The base refresh and filter colouring follow either way.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If Not String.IsNullOrEmpty(_selectedID) Then

            If _myInfoList Is Nothing Then
                LoadUserQDList()
            End If

            If _myInfoList.Select(Function(info) info.QdId).ToList.Contains(_selectedID) Then
                _QD = QD.GetQD(_selectedID)
                _QD.InsertAdhocParameters()
                FiltersBindingSource.DataSource = _QD.Filters
                BindQD()
                ActionBar1.FocusActionBox(False)
            End If
        End If
        MyBase.RefreshUIPart()
        DecorateFilter()
    End Sub

    ''' <summary>
    ''' Does nothing without _QD or its QdId.
    ''' </summary>
    Protected Sub LoadUserQDList()
        If _QD Is Nothing Then Exit Sub

        If String.IsNullOrEmpty(_QD.QdId) Then Exit Sub

        'the user QDs share the same qdcode(the code by the end of numeric and letters), the one followed by underscore and the system one's qdcode ends with numeric
        Dim cc As String = _QD.QdId
        ' The leading letters, including the accented range, form the prefix. For example,
        ' "SALES12" gives "SALES", so saved queries such as "SALES_3" are listed. If QdId starts
        ' with a digit the prefix is empty, StartsWith is then true for any ID, and every user
        ' query is listed.
        cc = Regex.Match(cc, "^[A-Za-zÀ-ÿ]*").Value

        ' The same list instance is cleared and refilled, then the binding source is reset so the
        ' grid shows the new rows.
        _myInfoList.Clear()
        For Each qdi As QDinfo In QDInfoList.GetQDInfoList_Users
            If qdi.QdId.StartsWith(cc) Then _myInfoList.Add(qdi)
        Next

        QDInfoListBindingSource.DataSource = _myInfoList
        QDInfoListBindingSource.ResetBindings(False)
        DecorateFilter()
        UserQueriesGrid.Update()
    End Sub

    ''' <summary>
    ''' A click on the Share checkbox toggles sharing, but only for queries the current user owns;
    ''' other clicks change nothing.
    ''' </summary>
    Private Sub KryptonDataGridView1_CellContentClick2(sender As Object, e As DataGridViewCellEventArgs) Handles UserQueriesGrid.CellContentClick
        Try
            Select Case UserQueriesGrid.Columns(e.ColumnIndex).DataPropertyName
                Case "Share"
                    Dim info As QDinfo = DirectCast(UserQueriesGrid.Rows(e.RowIndex).DataBoundItem, QDinfo)
                    If info.Owner = velvatix.Helper.Context.velvatixContext.CurrentUserCode Then
                        info.MarkingShared(Not info.Share)
                    End If
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    ''' <summary>
    ''' "." asks to delete the current saved query; Enter opens it.
    ''' </summary>
    Private Sub UserQDGrid_KeyDown(sender As Object, e As KeyPressEventArgs) Handles UserQueriesGrid.KeyPress
        If e.KeyChar = "."c Then
            RouteCommand("DeleteUserQD")
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            RouteCommand("SelectUserQD")
        End If
    End Sub
    Private Sub UserQueriesGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles UserQueriesGrid.CellDoubleClick
        RouteCommand("SelectUserQD")
    End Sub

    ''' <summary>
    ''' Called after each replacement of _QD so the grid and description follow the new object.
    ''' </summary>
    Private Sub BindQD()
        FiltersBindingSource.DataSource = _QD.Filters
        FiltersBindingSource.ResetBindings(False)
        _specButtons.ExtendedDesc.Text = _QD.Description
    End Sub

    Private Function GetSelectedQD() As QDinfo
        If UserQueriesGrid.CurrentRow IsNot Nothing AndAlso UserQueriesGrid.CurrentRow.DataBoundItem IsNot Nothing Then
            Return DirectCast(UserQueriesGrid.CurrentRow.DataBoundItem, QDinfo)
        End If
        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Select a query to delete"))
        Return Nothing
    End Function

    Protected Function GetSelectedFilter() As Field
        If FiltersGrid.CurrentRow IsNot Nothing AndAlso FiltersGrid.CurrentRow.DataBoundItem IsNot Nothing Then
            Return DirectCast(FiltersGrid.CurrentRow.DataBoundItem, Field)
        End If
        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Select a filter"))
        Return Nothing
    End Function
    ''' <summary>
    ''' The grid never deletes rows itself; deletion goes through DeleteUserQD and its confirmation.
    ''' </summary>
    Private Sub UserQueriesGrid_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles UserQueriesGrid.UserDeletingRow
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Dispatches on the dialog's type name. Exceptions here are only logged, not shown to the
    ''' user.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            If Sender IsNot Nothing Then
                Select Case Sender.GetType.ToString()
                    ' Only the selector named FlexcelSelectTemplate is handled here. It carries
                    ' the command passed in GetRdCode as attached data, and other value selectors
                    ' go to the base.
                    Case GetType(ValueSelector).ToString()
                        Dim selector As velvatix.UI.ValueSelector = CType(Sender, ValueSelector)
                        If selector.Name = "FlexcelSelectTemplate" Then
                            If selector.DialogResult = DialogResult.OK Then
                                Dim code As String = selector.Code
                                Dim cmd = selector.GetAttachedDataAsString
                                FlexcelOutput_Asked(cmd, code)
                            Else
                                SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                            End If
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If


                    ' Each range selector writes its From and To into whichever filter is current
                    ' when the dialog closes.
                    Case GetType(RangeSelector).ToString()
                        Dim selector As RangeSelector = TryCast(Sender, RangeSelector)
                        If selector IsNot Nothing AndAlso selector.DialogResult = DialogResult.OK Then
                            Dim ff As Field = CurrentFilter()
                            If ff IsNot Nothing Then
                                ff.FilterFrom = selector.txtFrom.Text
                                ff.FilterTo = selector.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                    Case GetType(velvatix.UI.RangeSelectorAdhoc).ToString()
                        Dim selector As velvatix.UI.RangeSelectorAdhoc = TryCast(Sender, velvatix.UI.RangeSelectorAdhoc)
                        If selector IsNot Nothing AndAlso selector.DialogResult = DialogResult.OK Then
                            Dim ff As Field = CurrentFilter()
                            If ff IsNot Nothing Then
                                ff.FilterFrom = selector.txtFrom.Text
                                ff.FilterTo = selector.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                    Case GetType(velvatix.UI.RangeSelectorDate).ToString()
                        Dim selector As velvatix.UI.RangeSelectorDate = TryCast(Sender, velvatix.UI.RangeSelectorDate)
                        If selector IsNot Nothing AndAlso selector.DialogResult = DialogResult.OK Then
                            Dim ff As Field = CurrentFilter()
                            If ff IsNot Nothing Then
                                ff.FilterFrom = selector.txtFrom.Text
                                ff.FilterTo = selector.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If
                    ' The selector's Tag holds the field to add as a filter.
                    Case GetType(velvatix.UI.TreeSelector).ToString()
                        Dim selector As velvatix.UI.TreeSelector = TryCast(Sender, velvatix.UI.TreeSelector)
                        If selector IsNot Nothing AndAlso selector.DialogResult = DialogResult.OK Then
                            Dim mainQFilter = selector.Tag
                            If _QD IsNot Nothing AndAlso mainQFilter IsNot Nothing Then
                                _QD.AddFilter(mainQFilter)
                                BindQD()
                            End If
                        End If

                    ' Confirm dialogs are told apart by Name.
                    Case GetType(ConfirmDialog).ToString()
                        Dim Alert As ConfirmDialog = TryCast(Sender, ConfirmDialog)
                        Select Case Alert.Name.ToString()
                            Case "DeleteUserQD"
                                If Alert.DialogResult = DialogResult.OK Then
                                    Dim info As BO.SQLBuilder.QDinfo = DirectCast(Alert.Tag, BO.SQLBuilder.QDinfo)
                                    BO.SQLBuilder.QD.DeleteQD(info.QdId)
                                    LoadUserQDList()
                                    SendMsg(SatResourceProxy.ResStr("User query has been deleted"))
                                End If

                            ' The description is taken from Tag. An empty description saves
                            ' nothing; otherwise the query is saved as a new one that replaces
                            ' _QD.
                            Case "SaveQD"
                                If Alert.DialogResult = DialogResult.OK Then
                                    Dim text As String = Alert.Tag.ToString
                                    If Not String.IsNullOrEmpty(text) Then
                                        _QD = _QD.SaveQD_As_SYSTM(text)
                                        BindQD()
                                        RefreshUIPart()
                                        LoadUserQDList()
                                    End If
                                End If
                        End Select

                End Select
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Both context menu items route to their RouteCommand cases, which read the current
    ''' saved-query row.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearReportCode.Click, mnuDeleteUserQuery.Click

        If sender.Equals(mnuClearReportCode) Then

            RouteCommand("ResetRdCode")
        ElseIf sender.Equals(mnuDeleteUserQuery) Then
            RouteCommand("DeleteUserQD")

        End If

    End Sub
End Class
