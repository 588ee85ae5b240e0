' Stand-in for TMS FlexCel's FlexCel.Report (not a public package): FlexCelReport fills a
' template workbook with the tables and values given to it, with only the members that
' velvatix.BO's FlexelReporter calls. The template language is the one the report templates are
' written in:
' - a cell tag <#name> takes the value set with SetValue, <#table.field> the field of a table;
' - a defined name __table__ marks the rows of a band: the band is repeated once for each row of
'   the table, its tags taking that row; a table with no rows removes the band;
' - outside a band <#table.field> takes the table's first row;
' - a cell that holds one tag and nothing else takes the value with its type (number, date,
'   Boolean); a tag inside other text is written as text. An unknown tag writes nothing.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports NPOI.SS.UserModel

Namespace FlexCel.Report

    Public Class FlexCelReport
        Private Shared ReadOnly _tag As New Regex("<#([^<>]+)>")
        Private Shared ReadOnly _band As New Regex("^__(.+)__$")
        Private ReadOnly _tables As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub AddTable(ByVal tableName As String, ByVal table As DataTable)
            _tables(tableName) = table
        End Sub

        Public Sub SetValue(ByVal name As String, ByVal value As Object)
            _values(name) = value
        End Sub

        ''' <summary>Fills the workbook in place: the bands of each sheet, then every tag left.</summary>
        Public Sub Run(ByVal workbook As XlsFile)
            For s As Integer = 1 To workbook.SheetCount
                For Each band In Bands(workbook, s)
                    Dim table As DataTable = Nothing
                    _tables.TryGetValue(band.Name, table)
                    FillBand(workbook, s, band, table)
                Next
                FillCells(workbook, s, 1, workbook.SheetAt(s).LastRowNum + 1, Nothing, Nothing)
            Next
        End Sub

        ''' <summary>The bands of one sheet, lowest first, so that filling one leaves the rows of the others in place.</summary>
        Private Shared Function Bands(ByVal workbook As XlsFile, ByVal sheet As Integer) As List(Of TXlsNamedRange)
            Dim result As New List(Of TXlsNamedRange)
            For Each n As IName In workbook.Book.GetAllNames()
                Dim m = _band.Match(n.NameName)
                If Not m.Success Then Continue For
                Dim range = workbook.GetNamedRange(n.NameName, sheet)
                If range Is Nothing OrElse range.SheetIndex <> sheet OrElse range.Top = 0 Then Continue For
                range.Name = m.Groups(1).Value
                result.Add(range)
            Next
            Return result.OrderByDescending(Function(r) r.Top).ToList()
        End Function

        Private Sub FillBand(ByVal workbook As XlsFile, ByVal sheet As Integer, ByVal band As TXlsNamedRange, ByVal table As DataTable)
            Dim height As Integer = band.Bottom - band.Top + 1
            Dim count As Integer = If(table Is Nothing, 0, table.Rows.Count)
            Dim target = workbook.SheetAt(sheet)
            If count = 0 Then
                For r As Integer = band.Top - 1 To band.Bottom - 1
                    Dim row = target.GetRow(r)
                    If row IsNot Nothing Then target.RemoveRow(row)
                Next
                If band.Bottom <= target.LastRowNum Then target.ShiftRows(band.Bottom, target.LastRowNum, -height, True, False)
                Return
            End If
            If count > 1 Then
                Dim width As Integer = 1
                For r As Integer = band.Top - 1 To band.Bottom - 1
                    Dim row = target.GetRow(r)
                    If row IsNot Nothing Then width = Math.Max(width, CInt(row.LastCellNum))
                Next
                Dim active As Integer = workbook.ActiveSheet
                workbook.ActiveSheet = sheet
                workbook.InsertAndCopyRange(New TXlsCellRange(band.Top, 1, band.Bottom, width), band.Bottom + 1, 1, count - 1, TFlxInsertMode.ShiftRangeDown, TRangeCopyMode.All, workbook, sheet)
                workbook.ActiveSheet = active
                For r As Integer = 0 To height - 1
                    Dim source = target.GetRow(band.Top - 1 + r)
                    If source Is Nothing Then Continue For
                    For i As Integer = 1 To count - 1
                        Dim copy = target.GetRow(band.Top - 1 + i * height + r)
                        If copy IsNot Nothing Then copy.Height = source.Height
                    Next
                Next
            End If
            For i As Integer = 0 To count - 1
                FillCells(workbook, sheet, band.Top + i * height, band.Top + i * height + height - 1, band.Name, table.Rows(i))
            Next
        End Sub

        ''' <summary>Replaces the tags in rows first to last; the band's own table reads from bandRow.</summary>
        Private Sub FillCells(ByVal workbook As XlsFile, ByVal sheet As Integer, ByVal first As Integer, ByVal last As Integer, ByVal bandTable As String, ByVal bandRow As DataRow)
            Dim target = workbook.SheetAt(sheet)
            For r As Integer = first - 1 To last - 1
                Dim row = target.GetRow(r)
                If row Is Nothing Then Continue For
                For Each cell As ICell In row.Cells.ToList()
                    If cell.CellType <> CellType.String Then Continue For
                    Dim text As String = cell.StringCellValue
                    If text.IndexOf("<#", StringComparison.Ordinal) < 0 Then Continue For
                    Dim whole = _tag.Match(text)
                    If whole.Success AndAlso whole.Length = text.Length Then
                        workbook.SetCellValue(sheet, r + 1, cell.ColumnIndex + 1, ValueOf(whole.Groups(1).Value, bandTable, bandRow))
                    Else
                        Dim filled = _tag.Replace(text, Function(m) TextOf(ValueOf(m.Groups(1).Value, bandTable, bandRow)))
                        workbook.SetCellValue(sheet, r + 1, cell.ColumnIndex + 1, filled)
                    End If
                Next
            Next
        End Sub

        ''' <summary>The value a tag stands for: a set value, or a field of a table's band row or first row.</summary>
        Private Function ValueOf(ByVal tag As String, ByVal bandTable As String, ByVal bandRow As DataRow) As Object
            tag = tag.Trim()
            Dim value As Object = Nothing
            If _values.TryGetValue(tag, value) Then Return value
            Dim dot As Integer = tag.IndexOf("."c)
            If dot < 0 Then Return Nothing
            Dim tableName = tag.Substring(0, dot)
            Dim field = tag.Substring(dot + 1)
            Dim row As DataRow = Nothing
            If bandRow IsNot Nothing AndAlso String.Equals(tableName, bandTable, StringComparison.OrdinalIgnoreCase) Then
                row = bandRow
            Else
                Dim table As DataTable = Nothing
                If _tables.TryGetValue(tableName, table) AndAlso table.Rows.Count > 0 Then row = table.Rows(0)
            End If
            If row Is Nothing OrElse Not row.Table.Columns.Contains(field) Then Return Nothing
            value = row(field)
            If TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is String OrElse TypeOf value Is Date OrElse TypeOf value Is Boolean OrElse IsNumeric(value) Then Return value
            Return value.ToString()
        End Function

        Private Shared Function TextOf(ByVal value As Object) As String
            If value Is Nothing Then Return String.Empty
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d", CultureInfo.CurrentCulture), d.ToString(CultureInfo.CurrentCulture))
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
