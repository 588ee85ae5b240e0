' Extension helpers for the Gizmox WebGUI DataGridView. MyColumns indexes the grid's columns by
' name, and the other routines use that index to check for required columns and to apply a saved
' layout string. RestoreLayoutFromString parses the layout with LayoutParser and sets grid-wide
' options. It then hides, reorders and styles each named column from its GridExCol entry.
' Translate shows column keys as header text in debug mode.
Imports DevExpress.Utils
Imports velvatix.Helper
Imports velvatix.UI.Extensions

Module GridExtensions

    <Runtime.CompilerServices.Extension()>
    Public Function MyColumns(pView As Gizmox.WebGUI.Forms.DataGridView) As Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn)
        Dim result As Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn) = New Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn)
        Dim curCol As Gizmox.WebGUI.Forms.DataGridViewColumn
        For Each curCol In pView.Columns
            ' When names are duplicated the first column wins, and keys are compared
            ' case-sensitively.
            If Not result.ContainsKey(curCol.Name) Then result.Add(curCol.Name, curCol)
        Next
        Return result
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function HavingColumns(pView As Gizmox.WebGUI.Forms.DataGridView, cols As List(Of String)) As Boolean
        ' A Nothing or empty list counts as not having the columns.
        If cols Is Nothing OrElse cols.Count = 0 Then Return False
        Dim appList As Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn) = pView.MyColumns
        For Each curCol In cols
            ' Requested names are trimmed but column names are not, so " Id " matches a column
            ' named Id.
            If Not appList.ContainsKey(curCol.Trim) Then Return False
        Next
        Return True
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Sub Translate(pGrid As Gizmox.WebGUI.Forms.DataGridView)
        Dim curCol As Gizmox.WebGUI.Forms.DataGridViewColumn
        For Each curCol In pGrid.Columns
            Dim captionKey As String = Nz(curCol.Name, curCol.DataPropertyName)
            ' In debug mode each header shows its raw key instead of a caption.
            If Context.velvatixContext.DebugMode Then
                curCol.HeaderText = captionKey
            Else
                Dim tmp = curCol.Tag
            End If
        Next
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub RestoreLayoutFromString(pView As Gizmox.WebGUI.Forms.DataGridView, pLayoutString As String)
        If String.IsNullOrWhiteSpace(pLayoutString) Then Exit Sub

        With pView
            If pView IsNot Nothing Then
                ' The grid background takes the default cell colour, so empty areas match the
                ' cells.
                .BackgroundColor = .DefaultCellStyle.BackColor
                Dim appList As Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn) = pView.MyColumns
                Dim tmpLayout = Layout.LayoutParser.GetGridViewInfo(pLayoutString)
                'Views 
                'BorderStyle=Office2003, RowAutoHeight=True, ColumnAutoWidth=False, ShowIndicator=False
                If tmpLayout.OptionsViews.HavingKey("ShowIndicator") Then
                    pView.RowHeadersVisible = tmpLayout.OptionsViews.GetValueByKey(Of Boolean)("ShowIndicator")
                Else
                    pView.RowHeadersVisible = True
                End If
                pView.RowHeadersWidth = tmpLayout.RowHeadersWidth.MakeSureGreaterThan(30)
                ' When ColumnAutoWidth is True or absent, columns fill the width and only a
                ' vertical scroll bar is needed. When it is False, the current sizing mode is kept
                ' and both bars are allowed.
                If tmpLayout.OptionsViews.HavingKey("ColumnAutoWidth") Then
                    If tmpLayout.OptionsViews.GetValueByKey(Of Boolean)("ColumnAutoWidth") Then
                        pView.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
                        pView.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
                    Else
                        pView.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
                    End If
                Else
                    pView.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
                    pView.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
                End If
                ' A saved header height of zero or less leaves the current header height.
                If tmpLayout.ColumnPanelRowHeight > 0 Then pView.ColumnHeadersHeight = tmpLayout.ColumnPanelRowHeight.MakeSureGreaterThan(25)


                Dim borderStyle = tmpLayout.OptionsViews.GetValueByKey(Of String)("BorderStyle")
                ' Any BorderStyle value other than "None" gives a single fixed border.
                If borderStyle = "None" Then
                    pView.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
                Else
                    ' "Office2003"
                    pView.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
                End If

                For Each curCol As Gizmox.WebGUI.Forms.DataGridViewColumn In pView.Columns
                    ' Every column is first assigned the last display index, before the saved
                    ' positions are applied.
                    curCol.DisplayIndex = pView.ColumnCount - 1
                Next

                ' Layout entries naming columns the grid lacks are ignored here and in the loop
                ' below.
                For Each curCol In From cinfo In tmpLayout.ColumnsInfos Where cinfo._hide
                    If appList.ContainsKey(curCol._Name) Then appList.Item(curCol._Name).Visible = False
                Next

                ' Visible columns are placed from the highest saved index down, so the assignment
                ' for index 0 is made last: entries saved at 2, 0 and 1 are applied in the order
                ' 2, 1, 0.
                For Each curCol In From cinfo In tmpLayout.ColumnsInfos Where cinfo._hide = False _
                                    Order By cinfo._visibleIndex Descending
                    If appList.ContainsKey(curCol._Name) Then
                        With appList.Item(curCol._Name)
                            .Visible = True
                            .DisplayIndex = curCol._visibleIndex
                            .DefaultCellStyle.ApplyAppearance(curCol._AppearanceCell)
                            .HeaderCell.Style.ApplyAppearance(curCol._AppearanceHeader)
                            .DefaultCellStyle.Format = curCol._FormatString
                            ' A saved width of 0 keeps the column's current width.
                            .Width = If(curCol._width = 0, .Width, curCol._width)
                            .HeaderText = curCol._Caption

                        End With
                    End If
                Next
            End If
        End With
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub RestoreCustomEditorsFromString(pView As Gizmox.WebGUI.Forms.DataGridView, pLayoutString As String)
        If String.IsNullOrWhiteSpace(pLayoutString) Then Exit Sub

        Try
            Dim appList As Dictionary(Of String, Gizmox.WebGUI.Forms.DataGridViewColumn) = pView.MyColumns
            Dim root As Xml.Linq.XElement = Xml.Linq.XElement.Parse(pLayoutString)

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub


End Module
