Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Forms

Namespace Extensions
Public Module DataGridViewExtension
    <Extension()>
    Public Function FixedRows(ByVal objDataGridView As DataGridView) As Integer
        ' Counts the leading run of frozen rows and stops at the first unfrozen one, so the states
        ' frozen, frozen, unfrozen, frozen give 2; an empty grid gives 0.
        Dim intIndex As Integer = 0
        Dim intCount As Integer = 0
        For intIndex = 0 To objDataGridView.Rows.Count - 1
            If CType(objDataGridView.Rows(intIndex), DataGridViewRow).Frozen = True Then
                intCount += 1
            Else
                Exit For
            End If
        Next
        Return intCount
    End Function

    <Extension()>
    Public Sub FixedRows(ByVal objDataGridView As DataGridView, ByVal value As Integer)
        ' Unfreeze all rows
        Dim intIndex As Integer = 0
        ' Clearing every flag first stops rows frozen by an earlier, larger value from staying
        ' frozen past the new count.
        For intIndex = 0 To objDataGridView.Rows.Count - 1
            If CType(objDataGridView.Rows(intIndex), DataGridViewRow).Frozen = True Then
                CType(objDataGridView.Rows(intIndex), DataGridViewRow).Frozen = False
            End If
        Next

        ' freeze rows according to the new value 
        intIndex = 0
        ' intIndex <= value - 1 is the same as intIndex < value.
        Do While intIndex < objDataGridView.Rows.Count AndAlso intIndex <= value - 1
            ' Freezes rows 0 to value - 1, capped by the row count: with 5 rows, value 3 freezes
            ' rows 0 to 2 and FixedRows then returns 3; value 9 freezes all 5; value 0 or less
            ' freezes none.
            CType(objDataGridView.Rows(intIndex), DataGridViewRow).Frozen = True
            intIndex = intIndex + 1
        Loop
    End Sub

    <Extension()>
    Public Function FixedCols(ByVal objDataGridView As DataGridView) As Integer
        ' Uses the same leading-run count as FixedRows, over Columns in index order.
        Dim intIndex As Integer = 0
        Dim intCount As Integer = 0
        For intIndex = 0 To objDataGridView.Columns.Count - 1
            If CType(objDataGridView.Columns(intIndex), DataGridViewColumn).Frozen = True Then
                intCount += 1
            Else
                Exit For
            End If
        Next
        Return intCount
    End Function

    <Extension()>
    Public Sub FixedCols(ByVal objDataGridView As DataGridView, ByVal value As Integer)
        ' Unfreeze all columns
        Dim intIndex As Integer = 0
        ' Unfreezing all columns first means the result depends only on value, not on columns
        ' frozen earlier.
        For intIndex = 0 To objDataGridView.Columns.Count - 1
            If CType(objDataGridView.Columns(intIndex), DataGridViewColumn).Frozen = True Then
                CType(objDataGridView.Columns(intIndex), DataGridViewColumn).Frozen = False
            End If
        Next

        ' freeze columns according to the new value 
        intIndex = 0
        ' The Columns.Count test ends the loop before indexing past the last column when value
        ' exceeds the column count.
        Do While intIndex < objDataGridView.Columns.Count AndAlso intIndex <= value - 1
            CType(objDataGridView.Columns(intIndex), DataGridViewColumn).Frozen = True
            intIndex = intIndex + 1
        Loop
    End Sub
End Module
End Namespace
