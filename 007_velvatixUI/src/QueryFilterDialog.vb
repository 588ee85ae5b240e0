''' <summary>
''' The dialog lets a user set the filter values of a query definition (QD). The constructor only
''' stores the QD it is given; Load works on the result of its Clone(), adds ad hoc parameters to
''' that copy and exposes it through the public _QD field, which the caller reads afterwards.
''' Commands from the action bar, grid double-clicks and keys all go through RouteCommand. Picking a
''' value opens a modal selector, and the chosen range comes back later through DialogClosed, which
''' writes it into the grid's current filter. The Create command opens a field tree, and
''' DialogClosed adds the chosen field as a new filter.
''' </summary>
Public Class QueryFilterDialog
    Implements IDialogClosing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Copy being edited, assigned only in Load, so it stays Nothing when the parameterless
    ''' constructor was used or the dialog closed itself for lack of a QD.
    ''' </summary>
    Public _QD As BO.SQLBuilder.QD = Nothing
    ''' <summary>
    ''' QD handed to the constructor; Load clones it instead of editing it directly.
    ''' </summary>
    Dim _originalQD As BO.SQLBuilder.QD = Nothing
    'Usato per applicare diritti custom su alcuni oggetti...
    Public _securityKey As String = String.Empty

    Public Sub New(ByVal pQD As BO.SQLBuilder.QD)

        ' This call is required by the designer.
        InitializeComponent()

        ' Only stored here; cloning and binding wait for Load.
        _originalQD = pQD

    End Sub

    Private Sub QueryFilterDialog_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(27) is Escape: the first press moves focus to the action box, and a press while the
        ' box is focused cancels and closes (the "Escape" command in RouteCommand uses Abort
        ' instead).
        If e.KeyChar = ChrW(27) Then
            If ActionBar1.ActionBoxInFocus Then
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
            Else
                ActionBar1.FocusActionBox(False)
            End If
        ElseIf e.KeyChar = "v"c Then
            ' Sets OK without calling Close.
            Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub UI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Me.DesignMode Then Return

        ' _securityKey is read only here, so a caller must set it before the dialog loads for its
        ' custom rights to apply.
        ActionBar1.BOFullName = Helper.StrUtilities.Nz(_securityKey, "velvatix.BO.SQLBuilder.QD.Extract")

        ' With no QD to work on the dialog closes at once, before anything is bound.
        If _originalQD Is Nothing Then
            Me.Close()
            Return
        End If

        _QD = CType(_originalQD.Clone(), BO.SQLBuilder.QD)
        _QD.InsertAdhocParameters()

        QDBindingSource.DataSource = _QD

        Localization.Localize(Me)

        ' The description column gets the remaining width, e.g. grid 800, code 100, from 150, to
        ' 150, row headers 40 gives 800-100-150-150-40-8 = 352.
        DescriptionColumn.Width = FiltersGrid.Width - CodeColumn.Width - FilterFromColumn.Width - FilterToColumn.Width - FiltersGrid.RowHeadersWidth - 8

    End Sub

    ''' <summary>
    ''' Central dispatcher for every command; any exception is shown to the user, and the cursor is
    ''' reset to Arrow once the Try block finishes.
    ''' </summary>
    Private Sub RouteCommand(ByVal cmd As String) Handles ActionBar1.BarCommand
        If Me.DesignMode Then Return
        Try
            Select Case cmd
                Case "Exit"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Abort
                    Me.Close()
                Case "OK"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    Me.Close()
                Case "Cancel"
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                    Me.Close()
                Case "Escape"
                    If ActionBar1.ActionBoxInFocus Then
                        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Abort
                        Me.Close()
                    Else
                        ActionBar1.FocusActionBox(False)
                    End If

                Case "Create"
                    ' Opens the field tree over _QD.AnalQ0; the picked field is added later, in
                    ' DialogClosed.
                    TreeSelector.SelectField(cmd, Me, _QD.AnalQ0, "")

                Case "Delete"

                    ' Rows are collected first and removed in a second loop, so that the
                    ' SelectedRows collection does not change while it is being enumerated.
                    Dim selRows As New List(Of Gizmox.WebGUI.Forms.DataGridViewRow)
                    Dim F As BO.SQLBuilder.Field
                    Dim row As Gizmox.WebGUI.Forms.DataGridViewRow
                    For Each row In FiltersGrid.SelectedRows
                        F = CType(row.DataBoundItem, BO.SQLBuilder.Field)
                        selRows.Add(row)
                    Next
                    Dim row2 As Gizmox.WebGUI.Forms.DataGridViewRow
                    For Each row2 In selRows
                        FiltersGrid.Rows.Remove(row2)
                    Next

                Case "FilterSelection"
                    Dim filter As BO.SQLBuilder.Field = CurrentFilter()
                    If filter Is Nothing Then Return
                    Dim message As String = String.Format("Select {0}", CurrentFilter().Description)

                    ' FType picks the selector: date types use the date range selector, period
                    ' types the "Period" key, and user-defined parameters with a lookup use that
                    ' lookup; everything else is keyed by the field's MyCode.
                    Select Case CurrentFilter().FType.ToUpper
                        Case "SD", "SDN", "DATE"
                            ModalDialog.RangeSelectorDate.SelectValue(filter.FilterFrom, filter.FilterTo, message)
                        Case "SP", "SPN"
                            ModalDialog.RangeSelector.SelectValueByKey("Period", filter.FilterFrom, filter.FilterTo, message, "")
                        Case Else
                            If filter.isUserDefinedParameter AndAlso Not String.IsNullOrEmpty(filter.UDLookup) Then
                                ModalDialog.RangeSelector.SelectRange(CurrentFilter().UDLookup(), filter.FilterFrom, filter.FilterTo, message, "")
                            Else
                                ModalDialog.RangeSelector.SelectValueByKey(filter.MyCode, filter.FilterFrom, filter.FilterTo, message, "")
                            End If
                    End Select
                    ' The selector is modal and asynchronous, so the new values reach the field
                    ' only in DialogClosed.
                    FiltersBindingSource.ResetBindings(False)

            End Select
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

    Private Sub FiltersGrid_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles FiltersGrid.CellDoubleClick
        RouteCommand("FilterSelection")
    End Sub


    Private Sub FiltersGrid_CellFormatting(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellFormattingEventArgs) Handles FiltersGrid.CellFormatting


        Dim rowIndex As Integer = e.RowIndex
        ' A negative index means a header cell, which has no bound field.
        If rowIndex < 0 Then
            Return
        End If

        Dim row As Gizmox.WebGUI.Forms.DataGridViewRow = FiltersGrid.Rows(rowIndex)

        Dim c As BO.SQLBuilder.Field = CType(row.DataBoundItem, BO.SQLBuilder.Field)

        ' Fixed filters are highlighted one cell at a time as each cell is formatted.
        If c._IsFixFilter Then
            e.CellStyle.BackColor = Drawing.Color.Yellow
        End If
    End Sub

    Private Sub FiltersGrid_DataError(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewDataErrorEventArgs) Handles FiltersGrid.DataError
        ConfirmDialog.Confirm(e.Exception.Message)
        e.Cancel = True
    End Sub

    Private Sub FiltersGrid_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles FiltersGrid.KeyPress
        ' 't' behaves like a double-click, opening the value selector for the current row.
        If e.KeyChar = "t"c Then
            FiltersGrid_CellDoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Paints every cell of each user-defined-parameter row yellow; it runs after a field has been
    ''' added through the tree selector.
    ''' </summary>
    Private Sub DecorateFilter()

        Dim F As BO.SQLBuilder.Field
        Dim row As Gizmox.WebGUI.Forms.DataGridViewRow
        For Each row In FiltersGrid.Rows
            F = CType(row.DataBoundItem, BO.SQLBuilder.Field)
            If F.isUserDefinedParameter Then
                Dim idx As Integer
                For idx = 0 To row.Cells.Count - 1
                    row.Cells(idx).Style.BackColor = Drawing.Color.Yellow
                Next
            End If

        Next
        FiltersGrid.Update()

    End Sub

    Private Sub FiltersGrid_UserDeletingRow(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewRowCancelEventArgs) Handles FiltersGrid.UserDeletingRow
        ' Deletion goes through the Delete command, which removes all selected rows, and the
        ' grid's own single-row deletion is then cancelled.
        RouteCommand("Delete")
        e.Cancel = True
    End Sub

    Private Function CurrentFilter() As BO.SQLBuilder.Field
        ' Returns Nothing when no row is current; callers check for this.
        If FiltersGrid.CurrentRow Is Nothing Then Return Nothing
        Return CType(FiltersGrid.CurrentRow.DataBoundItem, BO.SQLBuilder.Field)
    End Function
    Private Sub BindQD()
        ' Resetting the bindings makes the grid re-read _QD.Filters, and the title follows the QD
        ' description.
        FiltersBindingSource.DataSource = _QD.Filters
        FiltersBindingSource.ResetBindings(False)
        FiltersBindingSource.ResetBindings(False)
        Me.Text = _QD.Description
    End Sub

    Public Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Try
            If Sender Is Nothing Then Return
            ' Matches on the exact runtime type name, so each selector's result is written only
            ' when it closed with OK, into whichever row is current when it closes.
            Select Case Sender.GetType.ToString
                Case GetType(RangeSelector).ToString
                    Dim rs As RangeSelector = TryCast(Sender, RangeSelector)
                    If rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim F As BO.SQLBuilder.Field = CurrentFilter()
                        If F IsNot Nothing Then
                            F.FilterFrom = rs.txtFrom.Text
                            F.FilterTo = rs.txtTo.Text
                        End If
                        FiltersGrid.Update()
                    End If
                Case GetType(RangeSelectorAdhoc).ToString
                    Dim rs As RangeSelectorAdhoc = TryCast(Sender, RangeSelectorAdhoc)
                    If rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim F As BO.SQLBuilder.Field = CurrentFilter()
                        If F IsNot Nothing Then
                            F.FilterFrom = rs.txtFrom.Text
                            F.FilterTo = rs.txtTo.Text
                        End If
                        FiltersGrid.Update()
                    End If
                Case GetType(RangeSelectorDate).ToString
                    Dim rs As RangeSelectorDate = TryCast(Sender, RangeSelectorDate)
                    If rs.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim F As BO.SQLBuilder.Field = CurrentFilter()
                        If F IsNot Nothing Then
                            F.FilterFrom = rs.txtFrom.Text
                            F.FilterTo = rs.txtTo.Text
                        End If
                        FiltersGrid.Update()
                    End If
                Case GetType(TreeSelector).ToString
                    Dim ts As TreeSelector = TryCast(Sender, TreeSelector)
                    If ts.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The tree selector returns the chosen field in its Tag.
                        Dim field As BO.SQLBuilder.Field = CType(ts.Tag, BO.SQLBuilder.Field)
                        If Not _QD Is Nothing AndAlso Not field Is Nothing Then
                            _QD.AddFilter(field)
                            DecorateFilter()
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Errors here are logged, not shown to the user.
            Helper.TextLogger.Log(ex)
        End Try


    End Sub

End Class
