' Provides a query-definition screen. It shows the filters of the working query `_QD` in an
' editable grid. In stand-alone mode it also lists saved user queries whose ids share the current
' query's leading letters. Commands from the action bar, keys, grid clicks and the context menu
' all pass through RouteCommand, which either acts at once or opens a dialog. The dialog's answer
' comes back through DialogClosed, which writes filter ranges, saves or deletes queries, or adds
' fields. Output commands hand a clone of `_QD` to reporters or other parts rather than `_QD`
' itself.
Imports velvatix.Helper.Context
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports velvatix.Helper
Imports velvatix.BO.SQLBuilder

Public Class UIQueryPart
    Inherits UI.cmdUIPart

    ''' <summary>
    ''' Grants access unconditionally; no rule is checked here.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Private Sub UI_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Skips all setup in the designer, where no query is supplied.
        If DesignMode Then Exit Sub
        ActionBar1.BOFullName = Me.SecurityKey

        ' Without a query definition there is nothing to show, so the part reports and closes
        ' before any line below touches `_QD`.
        If (_QD Is Nothing) Then
            SendMsg(SatResourceProxy.ResStr("NoDataFound"))
            Me.Close()
            Exit Sub
        End If

        ' The snapshot is taken before InsertAdhocParameters and before any filter edit, so Reset
        ' starts again from the query exactly as it arrived.
        _originalQD = _QD.Clone
        ' The selection, reset and refresh paths repeat this call after they replace `_QD`, so
        ' their filter lists get the same treatment.
        _QD.InsertAdhocParameters()
        FiltersBindingSource.DataSource = _QD.Filters
        ActionBar1.SpecCmd3 = "Refresh"
        ' Reset, SaveQD and the saved-query list exist only in stand-alone mode; in other modes
        ' the list is hidden and its panel collapsed.
        If _workingMode = WorkingMode.StandAlone Then
            ActionBar1.SpecCmd1 = "Reset"
            ActionBar1.SpecCmd2 = "SaveQD"
            LoadUserQDList()

        Else
            UserQueriesGrid.Visible = False
            Splitter.Panel2Collapsed = True
        End If
        ActionBar1.MakeupMyButtons()
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnQuery.Visible = False

        ' The description column takes the width left over by the other columns, the row header
        ' and an 8-pixel margin. For example, a 600-wide grid with columns of 50, 80, 80 and 100
        ' and a 40-wide header gives 600-50-80-80-100-40-8 = 242.
        Me.DescriptionDataGridViewTextBoxColumn.Width = UserQueriesGrid.Width - ShareDataGridViewCheckBoxColumn.Width - OwnerDataGridViewTextBoxColumn.Width - DefaultRdCode.Width - QdId.Width - UserQueriesGrid.RowHeadersWidth - 8
        colFilterDesc.Width = FiltersGrid.Width - colFilterID.Width - colFilterFrom.Width - colFilterTo.Width - FiltersGrid.RowHeadersWidth - 8

    End Sub

    ''' <summary>
    ''' Hides first, then detaches both action-bar handlers before disposing the bar, so no command
    ''' reaches this part while it is torn down.
    ''' </summary>
    Public Overrides Sub Close()
        Me.Hide()
        RemoveHandler ActionBar1.BarCommand, AddressOf RouteCommand
        RemoveHandler ActionBar1.ActionBoxCommand, AddressOf ActionBar1_ActionBoxCommand
        ActionBar1.Dispose()
        MyBase.Close()
    End Sub


    ''' <summary>
    ''' Maps one-letter action-box shortcuts to full commands. For example, "L" runs Excel through
    ''' the action bar, and "S" goes straight to RouteCommand. Any other text is passed unchanged to
    ''' SendCmd.
    ''' </summary>
    Private Sub ActionBar1_ActionBoxCommand(ByVal Shortcommand As String) Handles ActionBar1.ActionBoxCommand

        Select Case Shortcommand
            Case "C"
                ActionBar1.RunCommand("Create")
            Case "E"
                ActionBar1.RunCommand("Extract")
            Case "P"
                ActionBar1.RunCommand("Print")
            Case "R"
                ActionBar1.RunCommand("Report")
            Case "L"
                ActionBar1.RunCommand("Excel")
            Case "S"
                RouteCommand("SaveQD")
            Case Else
                SendCmd(Shortcommand)
        End Select

    End Sub


    Protected Overridable Sub ExtractData()
        ' The extract command is sent only when the query passes its SQL validity check; otherwise
        ' only the broken-rule message is shown.
        If _QD.IsValidForSQL Then
            SendCmd("QDEX", _QD.Clone)
        Else
            SendMsg(_QD.GetBrokenRuleMessage)
        End If
    End Sub

    ''' <summary>
    ''' Picks a layout code in this order: the query's own DefaultRdCode, then the layout type
    ''' itself when no layouts exist, then the only layout's code. With two or more layouts it opens
    ''' a selector and returns `_templateID` unchanged. When reached from RouteCommand, that value
    ''' was cleared just before, so the result is empty and output waits for the dialog.
    ''' </summary>
    Protected Function GetRdCode(ByVal ReportLayoutsType As String, cmd As String) As String

        Dim layouts As BO.RDInfoList = BO.RDInfoList.GetRDInfoList_ByLayoutType(ReportLayoutsType)
        If (Not String.IsNullOrEmpty(_QD.DefaultRdCode)) Then
            _templateID = _QD.DefaultRdCode

        ElseIf (layouts.Count = 0) Then
            _templateID = ReportLayoutsType

        ElseIf (layouts.Count = 1) Then
            _templateID = layouts.Item(0).Code

        Else
            ' DialogClosed later passes the selector's attached data as the command argument and
            ' its chosen code as the template to FlexcelOutput_Asked.
            ValueSelector.SelectValue(layouts, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
        Return _templateID

    End Function

    ''' <summary>
    ''' With a report layout type set, output goes to FlexcelOutput_Asked once a template code is
    ''' known. Without one, Excel and Word build a file from a clone of the query, while Report and
    ''' Print send the clone under "DGUI". Any other command value does nothing here.
    ''' </summary>
    Protected Overridable Sub FlexcelOuput(ByVal cmd As String)
        If Not String.IsNullOrEmpty(_ReportLayoutType) Then
            _templateID = GetRdCode(_ReportLayoutType, cmd)
            If Not String.IsNullOrEmpty(_templateID) Then
                FlexcelOutput_Asked(cmd, _templateID)
            End If

        Else


            If cmd = "Excel" Then
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                Dim q As BO.SQLBuilder.QD = _QD.Clone
                BO.FlexelReporter.CreateReport(q, Nothing, Nothing)

                ' Both the downloaded file name and the `{0}` in the message come from the clone's
                ' QdId.
                Process_Start(BO.FlexcelRepository.GetReportFileName(q.QdId, False))
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Downloading {0}.xls ..."), q.QdId)

            ElseIf cmd = "Word" Then
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                Dim q As BO.SQLBuilder.QD = _QD.Clone

                BO.RtfReporter.CreateReport(q, Nothing, Nothing)
                Process_Start(BO.RtfRepository.GetReportFileName(q.QdId))
                SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Downloading {0}.doc ..."), q.QdId)

            ElseIf cmd = "Report" OrElse cmd = "Print" Then
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                Dim q As BO.SQLBuilder.QD = _QD.Clone

                SendCmd("DGUI", q)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing in this class. Both the immediate path in FlexcelOuput and the dialog path in
    ''' DialogClosed end here, so templated output depends on an override.
    ''' </summary>
    Protected Overridable Sub FlexcelOutput_Asked(ByVal cmd As String, _template As String)
    End Sub

    Protected Overrides Sub FlexcelOuput_WithData(DataSet As List(Of DataTable), cmd As String, _templateID As String, Optional Vars As Dictionary(Of String, String) = Nothing)
        MyBase.FlexcelOuput_WithData(DataSet, cmd, _templateID, Vars)
        ' Remembers the template just used as the query's default, but only for queries with an
        ' `_originalQdId` and only when it differs. The in-memory value and the list change only
        ' when SetDefaultRDCode returns more than zero.
        If (Not String.IsNullOrEmpty(_QD._originalQdId)) AndAlso (_QD.DefaultRdCode <> _templateID) Then
            If _QD.SetDefaultRDCode(_templateID) > 0 Then
                _QD.DefaultRdCode = _templateID
                LoadUserQDList()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Any exception raised inside is shown through SendMsg. The cursor is reset to the arrow at
    ''' the end, undoing the wait cursor set by the output branches; the early Exit Sub in
    ''' FilterSelection skips that reset.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        If Me.DesignMode Then Exit Sub

        Try
            Select Case cmd
                Case "SelectUserQD"
                    ' Reloads the selected row's query by id and makes it the working query.
                    ' `_originalQD` is left as it was, so Reset still returns to the query the
                    ' part opened with.
                    Dim q As QDinfo = GetSelectedQD()
                    _QD = QD.GetQD(q.QdId)

                    _QD.InsertAdhocParameters()
                    BindQD()

                    ActionBar1.FocusActionBox(False)
                ' Loads the selected query and clears its stored default layout. The list reloads
                ' only when SetDefaultRDCode returns more than zero, but the in-memory default is
                ' cleared either way.
                Case "ResetRdCode", "ClearDown"
                    Dim q0 As QDinfo = GetSelectedQD()
                    _QD = QD.GetQD(q0.QdId)
                    _QD.InsertAdhocParameters()
                    BindQD()
                    If _QD.SetDefaultRDCode(String.Empty) > 0 Then
                        LoadUserQDList()
                    End If
                    _QD.DefaultRdCode = String.Empty

                Case "DeleteUserQD"
                    Dim q As QDinfo = GetSelectedQD()
                    ConfirmDialog.Confirm1(cmd, q, Me, SatResourceProxy.ResStr("Delete query {0}?"), q.Description)
                Case "SaveQD"
                    ' A new query needs a description first, so the save itself happens in
                    ' DialogClosed. An existing query is saved in place only if dirty, and a clean
                    ' one is left alone.
                    If _QD.IsNew Then

                        GetUserInputValue.GetStringMatchRegex(cmd, Me, String.Empty, "", SatResourceProxy.ResStr("Enter query description"), "")
                    ElseIf _QD.IsDirty Then
                        _QD.Save()

                        LoadUserQDList()

                    Else
                        Exit Select
                    End If


                Case "Reset"
                    If _originalQD Is Nothing Then
                        Exit Select
                    End If
                    ' `_originalQD` is never assigned to `_QD` directly, so every Reset starts
                    ' again from the same snapshot.
                    _QD = _originalQD.Clone
                    _QD.InsertAdhocParameters()
                    BindQD()
                    RefreshUIPart()
                Case "Excel", "Word", "Report", "Print"
                    ' Clearing first makes GetRdCode return empty when it has to open a dialog, so
                    ' FlexcelOuput cannot use a template left from an earlier command.
                    _templateID = String.Empty

                    FlexcelOuput(cmd)

                Case "Extract"
                    ExtractData()

                Case "Escape"
                    ActionBar1.FocusActionBox(False)
                Case "Create"
                    ' Opens a field tree over AnalQ0; the chosen field is added as a filter in
                    ' DialogClosed.
                    TreeSelector.SelectField(cmd, Me, _QD.AnalQ0, "")

                Case "Delete"
                    ' Rows are collected first and removed afterwards, so SelectedRows is not
                    ' changed while it is being looped over. With nothing selected, the current
                    ' row is the one removed.
                    Dim rowstoDelete As New List(Of DataGridViewRow)
                    If FiltersGrid.SelectedRows.Count = 0 Then
                        rowstoDelete.Add(FiltersGrid.CurrentRow)
                    Else
                        For Each row As DataGridViewRow In FiltersGrid.SelectedRows
                            rowstoDelete.Add(row)
                        Next
                    End If

                    For Each row As DataGridViewRow In rowstoDelete
                        FiltersGrid.Rows.Remove(row)
                    Next
                Case "FilterSelection"
                    Dim extension As String = String.Empty
                    Dim f As Field = CurrentFilter()
                    If f Is Nothing Then Exit Sub
                    ' Picks a picker by field type: SD, SDN and DATE get the date selector, and SP
                    ' and SPN get the period selector. User-defined parameters with a lookup get a
                    ' range over that lookup, and any other field gets a selector keyed by its own
                    ' code. DialogClosed writes the chosen From and To back to the current filter.
                    Select Case CurrentFilter().FType.ToUpper
                        Case "SD", "SDN", "DATE"
                            RangeSelectorDate.SelectValue(Me, extension, f.FilterFrom)

                        Case "SP", "SPN"
                            RangeSelector.SelectValueByKey("Period", CType(Me, IDialogClosing), f.FilterFrom, f.FilterTo, "Select", extension)
                        Case Else

                            If f.isUserDefinedParameter() AndAlso (Not String.IsNullOrEmpty(f.UDLookup)) Then
                                RangeSelector.SelectRange(CurrentFilter().UDLookup, CType(Me, IDialogClosing), f.FilterFrom, f.FilterTo, extension, CurrentFilter().FilterFrom)
                            Else
                                RangeSelector.SelectValueByKey(f.MyCode, CType(Me, IDialogClosing), f.FilterFrom, f.FilterTo, extension, "")
                            End If

                    End Select
                    FiltersBindingSource.ResetBindings(False)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try


        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns Nothing when no row is current; unlike GetSelectedFilter it never raises a
    ''' business-rule stop.
    ''' </summary>
    Private Function CurrentFilter() As Field
        If FiltersGrid.CurrentRow Is Nothing Then Return Nothing
        Return FiltersGrid.CurrentRow.DataBoundItem
    End Function
    ''' <summary>
    ''' "(" and "&amp;" move focus to the filter grid unless the saved-query grid has focus; every
    ''' other key goes to the base handler.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case "("
                If Not UserQueriesGrid.Focused Then FiltersGrid.Focus()
            Case "&"
                If Not UserQueriesGrid.Focused Then FiltersGrid.Focus()

            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select


    End Sub

#Region "Filters Grid"

    Private Sub FiltersGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        RouteCommand("FilterSelection")
    End Sub

    ''' <summary>
    ''' Shared by both grids: the bad value's exception is shown in a dialog and the event is
    ''' cancelled.
    ''' </summary>
    Private Sub FiltersGrid_DataError(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError, UserQueriesGrid.DataError
        ConfirmDialog.ShowError(e.Exception)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Pressing "t" in the filter grid opens the same picker as a double-click.
    ''' </summary>
    Private Sub FiltersGrid_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles FiltersGrid.KeyPress
        If e.KeyChar = "t" Then
            FiltersGrid_CellDoubleClick(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Paints every cell of rows bound to user-defined parameters light yellow. Fixed filters are
    ''' coloured separately, per cell, in CellFormatting.
    ''' </summary>
    Private Sub DecorateFilter()

        For Each row As DataGridViewRow In FiltersGrid.Rows
            Dim f As Field = row.DataBoundItem
            If (f.isUserDefinedParameter()) Then
                For index As Integer = 0 To row.Cells.Count - 1
                    row.Cells(index).Style.BackColor = System.Drawing.Color.LightYellow
                Next
            End If
        Next
        FiltersGrid.Update()
    End Sub

    Private Sub FiltersGrid_CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs) Handles FiltersGrid.CellFormatting

        Dim i As Integer = e.RowIndex

        ' Negative row indexes have no bound Field, so they are skipped.
        If i >= 0 Then

            Dim f As Field = FiltersGrid.Rows(i).DataBoundItem

            If f._IsFixFilter Then
                e.CellStyle.BackColor = System.Drawing.Color.Yellow
            End If

        End If

    End Sub
#End Region

#Region "UserQD"
    ''' <summary>
    ''' When `_selectedID` is among the loaded saved-query ids, that query becomes the working one;
    ''' an id not in the list is ignored. The base refresh and filter colouring run in every case.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()

        If Not String.IsNullOrEmpty(_selectedID) Then
            If (_myInfoList Is Nothing) Then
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

    Protected Sub LoadUserQDList()
        If _QD IsNot Nothing Then

            If (String.IsNullOrEmpty(_QD.QdId)) Then
                Exit Sub
            End If

            Dim myStr As String
            myStr = _QD.QdId

            ' Keeps only the leading run of letters A–Z, a–z and À–ÿ. For example, "SALES01" gives
            ' "SALES", so every user query starting with "SALES" is listed. An id that starts with
            ' a digit gives an empty prefix, which every id starts with.
            myStr = System.Text.RegularExpressions.Regex.Match(myStr, "^[A-Za-zÀ-ÿ]*").Value

            _myInfoList.Clear()
            For Each qdInfo As BO.SQLBuilder.QDinfo In BO.SQLBuilder.QDInfoList.GetQDInfoList_Users()
                If (qdInfo.QdId.StartsWith(myStr)) Then
                    _myInfoList.Add(qdInfo)
                End If
            Next
            QDInfoListBindingSource.DataSource = _myInfoList
            QDInfoListBindingSource.ResetBindings(False)

            DecorateFilter()
            UserQueriesGrid.Update()
        End If

    End Sub

    ''' <summary>
    ''' Only the owner, compared with the current user code, can toggle sharing; clicks by anyone
    ''' else leave the flag as it was.
    ''' </summary>
    Private Sub KryptonDataGridView1_CellContentClick2(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles UserQueriesGrid.CellContentClick
        Try
            Dim columnName As String = UserQueriesGrid.Columns(e.ColumnIndex).Name
            Select Case columnName
                Case "ShareDataGridViewCheckBoxColumn"
                    Dim info As BO.SQLBuilder.QDinfo = UserQueriesGrid.Rows(e.RowIndex).DataBoundItem
                    If info.Owner = velvatixContext.CurrentUserCode() Then
                        info.MarkingShared(Not info.Share)
                    End If
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
    ''' <summary>
    ''' "." asks to delete the selected saved query, and Enter (character 13) loads it.
    ''' </summary>
    Private Sub UserQDGrid_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles UserQueriesGrid.KeyPress
        If e.KeyChar = "." Then
            RouteCommand("DeleteUserQD")
        ElseIf e.KeyChar = Chr(13) Then
            RouteCommand("SelectUserQD")
        End If
    End Sub

    Private Sub UserQueriesGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles UserQueriesGrid.CellDoubleClick
        RouteCommand("SelectUserQD")
    End Sub

    ''' <summary>
    ''' Points the filter grid at the current `_QD`'s filters and forces a rebind. Every path that
    ''' replaces `_QD` calls it, because the grid would otherwise keep the old query's filters.
    ''' </summary>
    Private Sub BindQD()

        FiltersBindingSource.DataSource = _QD.Filters
        FiltersBindingSource.ResetBindings(False)
        _specButtons.ExtendedDesc.Text = _QD.Description
    End Sub
    ''' <summary>
    ''' Shows the same "Select a query to delete" text whether it is called for selecting, resetting
    ''' or deleting.
    ''' </summary>
    Private Function GetSelectedQD() As QDinfo
        If (Not UserQueriesGrid.CurrentRow Is Nothing) AndAlso (Not UserQueriesGrid.CurrentRow.DataBoundItem Is Nothing) Then
            Return UserQueriesGrid.CurrentRow.DataBoundItem
        Else
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Select a query to delete"))
        End If
        Return Nothing
    End Function

    Protected Function GetSelectedFilter() As Field
        If (Not FiltersGrid.CurrentRow Is Nothing) AndAlso (Not FiltersGrid.CurrentRow.DataBoundItem Is Nothing) Then
            Return FiltersGrid.CurrentRow.DataBoundItem
        Else
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Select a filter"))
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Row deletion from the keyboard is always cancelled; saved queries are removed only through
    ''' the DeleteUserQD confirmation.
    ''' </summary>
    Private Sub UserQueriesGrid_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles UserQueriesGrid.UserDeletingRow
        e.Cancel = True
    End Sub


#End Region

    ''' <summary>
    ''' Dispatches on the sender's exact runtime type name, then on the dialog's Name where several
    ''' uses share one dialog type. Exceptions here are logged, not shown to the user.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)

        Try
            If Sender Is Nothing Then
                Exit Sub
            End If

            Select Case Sender.GetType.ToString
                Case GetType(ValueSelector).ToString
                    Dim v As ValueSelector = Sender
                    Select Case v.Name
                        Case "FlexcelSelectTemplate"
                            If v.DialogResult = DialogResult.OK Then
                                Dim code As String = v.Code
                                Dim Vars As String = v.GetAttachedDataAsString

                                FlexcelOutput_Asked(Vars, code)
                            Else
                                SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                            End If
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select


                Case GetType(RangeSelector).ToString
                    Dim r As RangeSelector = TryCast(Sender, RangeSelector)
                    If Not r Is Nothing Then
                        If r.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim f As Field = CurrentFilter()

                            If Not f Is Nothing Then
                                ' Writes both range ends into whichever filter row is current when
                                ' the dialog closes; the two branches below do the same for their
                                ' dialog types.
                                f.FilterFrom = r.txtFrom.Text
                                f.FilterTo = r.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If

                    End If
                Case GetType(RangeSelectorAdhoc).ToString
                    Dim r As RangeSelectorAdhoc = TryCast(Sender, RangeSelectorAdhoc)
                    If Not r Is Nothing Then
                        If r.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim f As Field = CurrentFilter()

                            If Not f Is Nothing Then
                                f.FilterFrom = r.txtFrom.Text
                                f.FilterTo = r.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If

                    End If
                Case GetType(RangeSelectorDate).ToString
                    Dim r As RangeSelectorDate = TryCast(Sender, RangeSelectorDate)
                    If Not r Is Nothing Then
                        If r.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim f As Field = CurrentFilter()

                            If Not f Is Nothing Then
                                f.FilterFrom = r.txtFrom.Text
                                f.FilterTo = r.txtTo.Text
                            End If
                            FiltersGrid.Update()
                        End If

                    End If
                Case GetType(GetUserInputValue).ToString
                    Dim g As GetUserInputValue = TryCast(Sender, GetUserInputValue)
                    If Not g Is Nothing Then
                        If g.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim queryDesc As String = g.TextBox1.Text
                            If Not String.IsNullOrEmpty(queryDesc) Then
                                ' The query returned by SaveQD_As_SYSTM replaces `_QD`; an empty
                                ' description saves nothing.
                                _QD = _QD.SaveQD_As_SYSTM(queryDesc)
                                BindQD()
                                LoadUserQDList()
                                RefreshUIPart()

                            End If


                        End If

                    End If

                Case GetType(TreeSelector).ToString

                    Dim t As TreeSelector = TryCast(Sender, TreeSelector)
                    If Not t Is Nothing Then
                        If t.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim selectedObject As Object = t.Tag
                            If (Not _QD Is Nothing) AndAlso (Not selectedObject Is Nothing) Then
                                _QD.AddFilter(selectedObject)
                                BindQD()
                            End If

                        End If
                    End If

                Case GetType(ConfirmDialog).ToString
                    Dim c As ConfirmDialog = TryCast(Sender, ConfirmDialog)
                    Select Case c.Name.ToString
                        Case "DeleteUserQD"
                            If c.DialogResult = DialogResult.OK Then
                                ' The tag holds the QDinfo that RouteCommand passed to Confirm1,
                                ' so the row deleted is the one selected when the dialog opened.
                                Dim info As QDinfo = c.Tag
                                With info
                                    QD.DeleteQD(info.QdId)
                                    LoadUserQDList()
                                    SendMsg(SatResourceProxy.ResStr("User query has been deleted"))
                                End With
                            End If

                        Case "SaveQD"
                            If c.DialogResult = DialogResult.OK Then
                                ' The tag's text serves as the description for SaveQD_As_SYSTM; an
                                ' empty tag saves nothing.
                                Dim QdId As String = c.Tag.ToString
                                If Not String.IsNullOrEmpty(QdId) Then

                                    _QD = _QD.SaveQD_As_SYSTM(QdId)
                                    BindQD()
                                    RefreshUIPart()

                                    LoadUserQDList()
                                End If
                            End If

                    End Select

            End Select

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Menu items go through RouteCommand so they share its error reporting and cursor reset.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearReportCode.Click, mnuDeleteUserQuery.Click
        If sender.Equals(mnuClearReportCode) Then
            RouteCommand("ResetRdCode")
        ElseIf sender.Equals(mnuDeleteUserQuery) Then
            RouteCommand("DeleteUserQD")
        End If
    End Sub


End Class
