' Emulates a VB6 recordset cursor over a DataTable. Each table's state comes from
' DataTableDefinitions.GetDataTableDefinitions. It holds a 1-based cursor Index, an optional
' DataView built from the Sort and Filter strings, a Deleted flag, a source string and a data
' adapter. Index 0 means before the first record (BOF), and a value above the record count means
' past the last (EOF); an empty table is both. Whenever a view exists, counting, row lookup and
' bounds checks use the view's order and count instead of the table's rows.
Imports System.Data.Common
Imports System.Runtime.CompilerServices
Namespace Extensions
    Public Module DataTableExtension
        ''' <summary>
        ''' Module-level, so one map serves every table in the process; DataTable does not override
        ''' equality, so each table object is its own key.
        ''' </summary>
        Friend mobjDefinitions As New Dictionary(Of DataTable, DataTableDefinitions)

        ' Apply the appropriate View so we can sort and filter the DataTable
        Private Sub UpdateDataView(ByVal objDataTable As DataTable, ByVal objDataTableDefinitions As DataTableDefinitions, ByVal blnForceCreate As Boolean)
            ' Builds a fresh view only when a sort or filter is set or creation is forced;
            ' otherwise View becomes Nothing and all lookups fall back to the table's rows.
            ' Comparing with "" also treats a Nothing string as empty. Either way the cursor goes
            ' back to the first record, so changing Sort or Filter loses the current position.
            Dim objView As DataView = Nothing

            If (objDataTableDefinitions.Sort <> "") OrElse _
                (objDataTableDefinitions.Filter <> "") OrElse blnForceCreate Then
                ' Create a DataView object
                objView = New DataView(objDataTable)
                If objDataTableDefinitions.Filter <> "" Then
                    objView.RowFilter = objDataTableDefinitions.Filter
                End If
                If objDataTableDefinitions.Sort <> "" Then
                    objView.Sort = objDataTableDefinitions.Sort
                End If
            End If

            ' Initialize View property and Index 
            objDataTableDefinitions.View = objView
            objDataTableDefinitions.Index = 1
        End Sub

        <Extension>
        Public Sub AddNew(ByVal objDataTable As DataTable)
            ' Appends an empty row and moves the cursor to the last record; without a view that is
            ' the new row, with a view its place depends on the view's sort and filter.
            Dim objRow As DataRow
            objRow = objDataTable.NewRow()
            objDataTable.Rows.Add(objRow)
            objDataTable.MoveLast()
        End Sub

        <Extension>
        Public Sub MoveFirst(ByVal objDataTable As DataTable)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Only a table with no rows fails, and not right after a Delete; the check counts
            ' table rows, so a view that filters out every row still passes.
            If (objDataTable.Rows.Count = 0) AndAlso Not objDataTableDefinitions.Deleted Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            ' Move cursor to the first row
            objDataTableDefinitions.Index = 1

            ' With zero records Index 1 is already past the end, so EOF is true; the -2 marker
            ' that MovePrevious also sets is recorded.
            If objDataTable.RecordCount = 0 Then
                objDataTableDefinitions.mintAbsolutePosition = -2
            End If
        End Sub

        <Extension>
        Public Sub MoveLast(ByVal objDataTable As DataTable)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If (objDataTable.Rows.Count = 0) AndAlso Not objDataTableDefinitions.Deleted Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            ' Move cursor to the last row
            objDataTableDefinitions.Index = objDataTable.RecordCount

            ' With zero records the cursor was just set to 0, so BOF and EOF are both true; the -3
            ' marker that MoveNext also sets is recorded.
            If objDataTable.RecordCount = 0 Then
                objDataTableDefinitions.mintAbsolutePosition = -3
            End If
        End Sub

        <Extension>
        Public Sub MoveNext(ByVal objDataTable As DataTable)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' The Deleted flag allows a step even at EOF after a Delete. Example: with 3 records
            ' at Index 3 the move gives 4, above the count, so EOF becomes true and the -3 marker
            ' is recorded.
            If objDataTable.EOF() AndAlso Not objDataTableDefinitions.Deleted Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            ' Move cursor to the next row
            objDataTableDefinitions.Index += 1

            If objDataTableDefinitions.Index > objDataTable.RecordCount Then
                objDataTableDefinitions.mintAbsolutePosition = -3
            End If

        End Sub

        <Extension>
        Public Sub Move(ByVal objDataTable As DataTable, ByVal NumRecords As Integer)
            ' Steps one record at a time through MoveNext or MovePrevious and stops at EOF or BOF
            ' instead of throwing; zero does nothing. Example: 5 records at Index 2 with Move(10)
            ' take four steps to Index 6, where EOF ends the loop.
            If NumRecords > 0 Then
                ' Unlike MoveNext, this first check ignores the Deleted flag.
                If objDataTable.EOF() Then Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
                For i As Integer = 1 To NumRecords
                    MoveNext(objDataTable)
                    If objDataTable.EOF() Then Exit Sub
                Next
            ElseIf NumRecords < 0 Then
                If objDataTable.BOF() Then Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
                For i As Integer = -1 To NumRecords Step -1
                    MovePrevious(objDataTable)
                    If objDataTable.BOF() Then Exit Sub
                Next
            End If
        End Sub

        <Extension>
        Public Sub MovePrevious(ByVal objDataTable As DataTable)
            ' No Deleted allowance here: at BOF this throws. Example: at Index 1 the move gives 0,
            ' the before-first position.
            If objDataTable.BOF() Then Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            objDataTableDefinitions.Index -= 1
            ' If we got to the first row, reset the BOF flag
            If objDataTableDefinitions.Index = 0 Then
                objDataTableDefinitions.mintAbsolutePosition = -2
            End If
        End Sub

        <Extension>
        Public Function Source(ByVal objDataTable As DataTable) As String
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            Return objDataTableDefinitions.Source
        End Function

        <Extension>
        Friend Sub Source(ByVal objDataTable As DataTable, ByVal strSource As String)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            objDataTableDefinitions.Source = strSource
        End Sub

        <Extension>
        Public Function Filter(ByVal objDataTable As DataTable) As String
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            Return objDataTableDefinitions.Filter
        End Function

        <Extension>
        Public Sub Filter(ByVal objDataTable As DataTable, ByVal strFilter As String)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)

            ' A new filter rebuilds the view and puts the cursor on the first record; setting the
            ' same filter again only clears the Deleted flag, leaving view and cursor as they are.
            If objDataTableDefinitions.Filter <> strFilter Then
                objDataTableDefinitions.Filter = strFilter
                UpdateDataView(objDataTable, objDataTableDefinitions, False)
            Else
                objDataTableDefinitions.Deleted = False
            End If

        End Sub

        <Extension>
        Public Function Sort(ByVal objDataTable As DataTable) As String
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            Return objDataTableDefinitions.Sort
        End Function

        <Extension>
        Public Sub Sort(ByVal objDataTable As DataTable, ByVal strSort As String)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)

            ' Same rule as Filter: a change rebuilds the view and resets the cursor, an unchanged
            ' value only clears Deleted.
            If objDataTableDefinitions.Sort <> strSort Then
                objDataTableDefinitions.Sort = strSort
                UpdateDataView(objDataTable, objDataTableDefinitions, False)
            Else
                objDataTableDefinitions.Deleted = False
            End If
        End Sub

        <Extension>
        Public Function RecordCount(ByVal objDataTable As DataTable) As Integer
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Counts what the cursor walks over: the view's rows when Sort or Filter produced one,
            ' else every row in the table.
            If objDataTableDefinitions.View Is Nothing Then
                Return objDataTable.Rows.Count
            Else
                Return objDataTableDefinitions.View.Count
            End If
        End Function

        <Extension>
        Public Function DataSource(ByVal objDataTable As DataTable) As Object
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Gives binding code the same row set and order the cursor uses.
            If objDataTableDefinitions.View Is Nothing Then
                Return objDataTable
            Else
                Return objDataTableDefinitions.View
            End If
        End Function

        <Extension>
        Public Sub Find(ByVal objDataTable As DataTable, ByVal strSearch As String)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Does nothing at EOF. Select runs on the whole table, and its matches are located in
            ' the cursor's order by row reference, so a row the view filters out never matches.
            If Not objDataTable.EOF() Then
                Dim arrRows() As DataRow = Nothing
                ' Any failure of Select, such as a malformed expression, is reported as the
                ' item-not-found exception.
                Try
                    arrRows = objDataTable.Select(strSearch)
                Catch 'This is here for compatibility reasons since the item not fiund is handled by the for next statement
                    Throw New Exception("Item cannot be found in the collection corresponding to the requested name or ordinal")
                End Try
                Dim objSearchRow As DataRow = Nothing
                ' The outer loop picks the winner: the first match, in Select's order, that lies
                ' at or after the cursor, even if another match lies nearer. Example: 4 records at
                ' Index 2 scan positions 1 to 3, and a match at position 3 sets Index 4.
                For Each objRow As DataRow In arrRows
                    Dim intStartIndex As Integer = objDataTableDefinitions.Index - 1
                    If intStartIndex < 0 Then intStartIndex = 0
                    ' For a search, the search direction is the forward,
                    ' beginning with the current row.

                    ' If a match is found, the method sets the current row to that row.
                    ' Otherwise, the current row is set to the end of the table.
                    For intIndex As Integer = intStartIndex To objDataTable.RecordCount - 1
                        If objDataTableDefinitions.View Is Nothing Then
                            objSearchRow = objDataTable.Rows(intIndex)
                        Else
                            objSearchRow = objDataTableDefinitions.View(intIndex).Row
                        End If
                        If objSearchRow Is objRow Then
                            objDataTableDefinitions.Index = intIndex + 1
                            Exit Sub
                        End If
                    Next
                Next
                ' No match at or after the cursor, including an empty Select result, puts the
                ' cursor one past the last record, so EOF is true.
                objDataTableDefinitions.Index = objDataTable.RecordCount + 1
            End If
        End Sub

        <Extension>
        Public Sub Save(ByVal objDataTable As DataTable, ByVal strFileName As String)
        End Sub

        <Extension>
        Public Sub OpenFile(ByVal objDataTable As DataTable, ByVal strFileName As String)
        End Sub

        <Extension>
        Public Function AbsolutePosition(ByVal objDataTable As DataTable) As Integer
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If objDataTableDefinitions.Deleted Then Throw New Exception("Row handle refered to a deleted row or a row marked for deletion.")

            Return objDataTableDefinitions.AbsolutePosition
        End Function

        <Extension>
        Public Sub AbsolutePosition(ByVal objDataTable As DataTable, ByVal intBookmark As Integer)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)

            ' Accepts 1 to the record count of the view or table and moves the cursor there, like
            ' setting Bookmark; 0 or anything past the end throws.
            If objDataTableDefinitions.View Is Nothing Then
                If (intBookmark < 1) OrElse (intBookmark > objDataTable.Rows.Count) Then
                    Throw New Exception("Invalid bookmark")
                End If
            Else
                If (intBookmark < 1) OrElse (intBookmark > objDataTableDefinitions.View.Count) Then
                    Throw New Exception("Invalid bookmark")
                End If
            End If
            objDataTableDefinitions.Index = intBookmark
        End Sub


        <Extension>
        Public Function Bookmark(ByVal objDataTable As DataTable) As Integer
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If objDataTableDefinitions.Deleted Then Throw New Exception("Row handle refered to a deleted row or a row marked for deletion.")
            ' A bookmark is the 1-based cursor itself, e.g. 3 on the third record in view order;
            ' it is refused after a Delete and outside the records.
            If objDataTable.EOF OrElse objDataTable.BOF Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            Return objDataTableDefinitions.Index
        End Function

        <Extension>
        Public Sub Bookmark(ByVal objDataTable As DataTable, ByVal intBookmark As Integer)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)

            ' Valid bookmarks are 1 to the current record count; a bookmark taken before a sort or
            ' filter change now points at whatever row holds that position.
            If objDataTableDefinitions.View Is Nothing Then
                If (intBookmark < 1) OrElse (intBookmark > objDataTable.Rows.Count) Then
                    Throw New Exception("Invalid bookmark")
                End If
            Else
                If (intBookmark < 1) OrElse (intBookmark > objDataTableDefinitions.View.Count) Then
                    Throw New Exception("Invalid bookmark")
                End If
            End If

            objDataTableDefinitions.Index = intBookmark
        End Sub

        <Extension>
        Public Function CurrentRow(ByVal objDataTable As DataTable) As DataRow
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If objDataTable.EOF OrElse objDataTable.BOF Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            Dim objCurrentRow As DataRow = Nothing
            Try
                ' Index is 1-based, so the row is taken at Index - 1, in view order when a view
                ' exists, else in table order.
                If objDataTableDefinitions.View Is Nothing Then
                    objCurrentRow = objDataTable.Rows(objDataTableDefinitions.Index - 1)
                Else
                    objCurrentRow = objDataTableDefinitions.View(objDataTableDefinitions.Index - 1).Row
                End If
            Catch ex As Exception
                ' just bubble up 
                Throw ex
            End Try
            Return objCurrentRow
        End Function

        <Extension>
        Public Function BOF(ByVal objDataTable As DataTable) As Boolean
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If objDataTableDefinitions.View Is Nothing Then
                ' Index 0 is before the first record; an empty table or view is BOF whatever the
                ' Index.
                Return (objDataTable.Rows.Count = 0) OrElse (objDataTableDefinitions.Index = 0)
            Else
                Return (objDataTableDefinitions.View.Count = 0) OrElse (objDataTableDefinitions.Index = 0)
            End If
        End Function

        <Extension>
        Public Function EOF(ByVal objDataTable As DataTable) As Boolean
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            If objDataTableDefinitions.View Is Nothing Then
                ' Any Index above the count is past the end, so an empty table or view reports EOF
                ' as well as BOF.
                Return (objDataTable.Rows.Count = 0) OrElse (objDataTableDefinitions.Index > objDataTable.Rows.Count)
            Else
                Return (objDataTableDefinitions.View.Count = 0) OrElse (objDataTableDefinitions.Index > objDataTableDefinitions.View.Count)
            End If
        End Function

        <Extension>
        Friend Sub SetDataAdapter(ByVal objDataTable As DataTable, ByVal objDataAdapter As DbDataAdapter)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Remembers the adapter that Update later uses to write changes back.
            objDataTableDefinitions.DataAdapter = objDataAdapter
        End Sub

        <Extension>
        Public Function Update(ByVal objDataTable As DataTable, ByVal arrFields() As Object, ByVal arrValues() As Object) As Integer
            Return 0
        End Function

        <Extension>
        Public Sub Delete(ByVal objDataTable As DataTable)
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' A second Delete while the Deleted flag is still set throws; in this module only
            ' setting an unchanged Sort or Filter clears it.
            If objDataTableDefinitions.Deleted Then Throw New Exception("Row handle refered to a deleted row or a row marked for deletion.")
            If objDataTable.EOF OrElse objDataTable.BOF Then
                Throw New Exception("Either BOF or EOF is True, or the current record has been deleted")
            End If

            'Allow operating on last row after a delete
            objDataTableDefinitions.Index = objDataTableDefinitions.Index - 1
            ' The cursor was just decremented, so it now equals the 0-based index of the row being
            ' removed (in the view, where there is one).
            objDataTable.Rows.Remove(If(objDataTableDefinitions.View Is Nothing, objDataTable.Rows(objDataTableDefinitions.Index), objDataTableDefinitions.View(objDataTableDefinitions.Index).Row))
            ' Example: 3 records at Index 2 lose the second row and leave Index 1 on the first, so
            ' MoveNext lands on the former third row. Deleting the first record leaves Index 0,
            ' which is BOF.
            objDataTableDefinitions.Deleted = True
        End Sub

        <Extension>
        Public Function Update(ByVal objDataTable As DataTable) As Integer
            Dim objDataTableDefinitions As DataTableDefinitions = DataTableDefinitions.GetDataTableDefinitions(objDataTable)
            ' Returns the number of rows the adapter reports as updated; whether Source is set or
            ' not, no adapter means 0.
            If objDataTableDefinitions.DataAdapter IsNot Nothing Then
                Return objDataTableDefinitions.DataAdapter.Update(objDataTable)
            ElseIf objDataTable.Source <> "" Then
                Return 0
            Else
                ' Nothing happens when no associated DataAdapter.
                Return 0
            End If
        End Function

    End Module
End Namespace
