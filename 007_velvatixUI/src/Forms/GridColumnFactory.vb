' Turns a ColumnInfo into a DataGridView column whose class and width follow the ControlType of
' the column's sample cell. Most branches create a standard or custom column, run
' DecorateColumnInfo to bind it by column name and attach the ColumnInfo as Tag, and then apply
' settings for that type. The button-edit branch configures its custom column through SetColInfo
' and a cell template instead. Control types without a branch yield Nothing, so callers must check
' the result.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Namespace Forms
Public Class GridColumnFactory
    ''' <summary>
    ''' Shared setup for most branches. Header text, Name and DataPropertyName all use the column
    ''' name, so the bound data must expose a member with that exact name. Tag carries the
    ''' ColumnInfo for later lookup.
    ''' </summary>
    Private Shared Sub DecorateColumnInfo(ByVal aCol As DataGridViewColumn, ByVal colInfo As ColumnInfo)
        Dim colStyle As New DataGridViewCellStyle
        ' Each call creates a new style object, so a change made for one type, such as the
        ' checkbox alignment, stays on that one column.
        aCol.DefaultCellStyle = colStyle
        aCol.DefaultHeaderCellType = GetType(DataGridViewColumnHeaderCell)
        aCol.HeaderText = colInfo.ColumnName
        aCol.Name = colInfo.ColumnName
        aCol.DataPropertyName = colInfo.ColumnName
        aCol.Tag = colInfo
        aCol.Resizable = DataGridViewTriState.True
    End Sub

    Public Shared Function CreateGridColumn(ByVal colInfo As ColumnInfo) As DataGridViewColumn
        Dim info As CellInfo = colInfo.SampleCellInfo
        Select Case info.ControlType
            Case CtrlType.ButtonColumn
                Dim aCol As New DataGridViewButtonColumn
                DecorateColumnInfo(aCol, colInfo)
                aCol.Width = 150
                Return aCol
            Case CtrlType.CheckBoxColumn
                Dim aCol As New DataGridViewCheckBoxColumn
                DecorateColumnInfo(aCol, colInfo)
                ' Style changes must come after DecorateColumnInfo, because it replaces
                ' DefaultCellStyle and would discard anything set earlier.
                aCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Null cells are drawn as unchecked.
                aCol.DefaultCellStyle.NullValue = False
                aCol.Width = 70
                Return aCol
            Case CtrlType.ImageColumn
                Dim aCol As New DataGridViewImageColumn
                aCol.Description = Nothing
                DecorateColumnInfo(aCol, colInfo)
                aCol.Width = 200
                Return aCol
            Case CtrlType.LinkColumn
                Dim aCol As New DataGridViewLinkColumn
                DecorateColumnInfo(aCol, colInfo)
                aCol.Width = 200
                aCol.ActiveLinkColor = System.Drawing.Color.Empty
                aCol.ClientMode = False
                aCol.LinkColor = System.Drawing.Color.Empty
                aCol.Resizable = DataGridViewTriState.True
                aCol.TrackVisitedState = False
                aCol.Url = ""
                aCol.VisitedLinkColor = System.Drawing.Color.Empty
                Return aCol
            Case CtrlType.ComboboxColumn
                Dim aCol As New velvatixComboColumn
                DecorateColumnInfo(aCol, colInfo)
                aCol.Width = 200
                Return aCol
            Case CtrlType.ButtonEditColumn

                ' A lookup code or an item list makes this a button-edit column. For example, an
                ' empty LookupCode with Items Nothing falls back to a plain text column of width
                ' 200.
                If Not String.IsNullOrEmpty(info.LookupCode) OrElse info.Items IsNot Nothing Then
                    Dim aCol As New velvatixButtonEditColumn
                    aCol.SetColInfo(colInfo)
                    aCol.CellTemplate = New velvatixButtonEditCell With {.SampleInfo = info}
                    aCol.Tag = colInfo
                    Return aCol
                Else
                    Dim aCol As New DataGridViewTextBoxColumn
                    DecorateColumnInfo(aCol, colInfo)
                    aCol.Width = 200
                    aCol.Tag = colInfo
                    Return aCol
                End If
            Case CtrlType.Labellable, CtrlType.TextBoxcolumn
                Dim aCol As New DataGridViewTextBoxColumn
                DecorateColumnInfo(aCol, colInfo)
                aCol.Width = 200
                ' Label columns only display values and cannot be edited.
                aCol.ReadOnly = (info.ControlType = CtrlType.Labellable)
                Return aCol
            Case Else
                Return Nothing
        End Select
    End Function
End Class
End Namespace
