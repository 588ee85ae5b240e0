Imports System.Text.RegularExpressions
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.Helper

''' <summary>
''' Reads data back from a workbook (a file to import, a filled report, a form) through its
''' defined names:
''' - a block name (ReadExcelRange): its first row the column names, the rows under it the data;
''' - the mapping names map_Field (GetMapFields, ReadMappingRanges): one column each, read side by
'''   side into a table whose columns are the fields;
''' - a one-cell name: a variable of the workbook (ReadToDictionary).
''' Before the first read the workbook is recalculated, unless _burnDownFormula is cleared (a
''' form on screen keeps the results it shows).
''' </summary>
Public Class ExcelReader

    Private Const MapPrefix As String = "map_"
    Public _burnDownFormula As Boolean = True
    Private ReadOnly _xls As XlsFile
    Private _recalculated As Boolean

    Public Sub New(ByVal fileName As String)
        _xls = New XlsFile()
        _xls.Open(fileName)
    End Sub

    Public Sub New(ByVal xls As XlsFile)
        _xls = xls
    End Sub

    Private Function Book() As XlsFile
        If _burnDownFormula AndAlso Not _recalculated Then _xls.Recalc()
        _recalculated = True
        Return _xls
    End Function

#Region " Names "
    ''' <summary>The names the workbook's author gave: no built-in names, no report bands, no mapping names.</summary>
    Public Function GetNameInfos() As List(Of SimpleInfo)
        Dim result As New List(Of SimpleInfo)
        For Each range In UserNames()
            If Not range.Name.StartsWith(MapPrefix, StringComparison.OrdinalIgnoreCase) Then
                result.Add(New SimpleInfo With {._Code = range.Name, ._Description = range.RangeFormula})
            End If
        Next
        Return result
    End Function

    ''' <summary>The one-cell names among GetNameInfos: the cells a form shows as controls.</summary>
    Public Function GetNameInfos_FormControl() As List(Of SimpleInfo)
        Return (From info In GetNameInfos() Where NamedBlock(info.Code).IsOneCell).ToList()
    End Function

    ''' <summary>The mapping names (map_Field), of one sheet or, for an empty sheet name, of all.</summary>
    Public Function GetMapFields(Optional ByVal sheetName As String = "") As List(Of FieldReader)
        Dim result As New List(Of FieldReader)
        Dim active As Integer = _xls.ActiveSheet
        For Each range In UserNames()
            If Not range.Name.StartsWith(MapPrefix, StringComparison.OrdinalIgnoreCase) OrElse range.Top = 0 Then Continue For
            _xls.ActiveSheet = range.SheetIndex
            If sheetName.Length = 0 OrElse String.Equals(_xls.SheetName, sheetName, StringComparison.OrdinalIgnoreCase) Then
                result.Add(New FieldReader(range.Name.Substring(MapPrefix.Length), range))
            End If
        Next
        _xls.ActiveSheet = active
        Return result
    End Function

    Private Function UserNames() As List(Of TXlsNamedRange)
        Dim result As New List(Of TXlsNamedRange)
        For i As Integer = 1 To _xls.NamedRangeCount
            Dim range = _xls.GetNamedRange(i)
            If Not range.Name.StartsWith("_") AndAlso Not range.Name.Contains("Print_") Then result.Add(range)
        Next
        Return result
    End Function

    Private Function NamedBlock(ByVal name As String) As TXlsNamedRange
        Dim result = _xls.GetNamedRange(name, 0)
        If result Is Nothing OrElse result.Top = 0 Then Throw New ArgumentException(String.Format(SatResourceProxy.ResStr("Name Range '{0}' does not exists"), name))
        Return result
    End Function
#End Region

#Region " Tables "
    ''' <summary>The block of a name as a table: the first row gives the column names; empty rows are left out.</summary>
    Public Function ReadExcelRange(ByVal name As String) As DataTable
        Dim area = NamedBlock(name)
        Dim table As New DataTable(name)
        Dim columns As New List(Of Integer)
        For c As Integer = area.Left To area.Right
            Dim header As String = Convert.ToString(CellValue(area.SheetIndex, area.Top, c)).Trim()
            If header.Length = 0 Then header = "Column" & (c - area.Left + 1)
            While table.Columns.Contains(header)
                header &= "_"
            End While
            table.Columns.Add(header, GetType(Object))
            columns.Add(c)
        Next
        For r As Integer = area.Top + 1 To area.Bottom
            AddRow(table, columns.Select(Function(c) CellValue(area.SheetIndex, r, c)).ToArray())
        Next
        Return Typed(table)
    End Function

    ''' <summary>The mapping names side by side: a column for each field, a row for each cell down.</summary>
    Public Function ReadMappingRanges(Optional ByVal sheetName As String = "") As DataTable
        Dim fields = GetMapFields(sheetName)
        Dim table As New DataTable("Mapping")
        For Each f In fields
            table.Columns.Add(f.MapToField, GetType(Object))
        Next
        Dim height As Integer = If(fields.Count = 0, 0, fields.Max(Function(f) f.Range.Bottom - f.Range.Top + 1))
        For i As Integer = 0 To height - 1
            AddRow(table, fields.Select(Function(f) If(f.Range.Top + i <= f.Range.Bottom, CellValue(f.Range.SheetIndex, f.Range.Top + i, f.Range.Left), Nothing)).ToArray())
        Next
        Return Typed(table)
    End Function

    ''' <summary>
    ''' The parameters of a form's action read from the workbook: a value written @Name (or @$Name)
    ''' takes the value of that one-cell name. Returns the table of the first block name so
    ''' referred to, or Nothing.
    ''' </summary>
    Public Function ReadToDataTable(ByVal parameters As Dictionary(Of String, String)) As Object
        Dim result As DataTable = Nothing
        For Each key In parameters.Keys.ToList()
            Dim value As String = If(parameters(key), String.Empty)
            If Not value.StartsWith("@") Then Continue For
            Dim area = _xls.GetNamedRange(value.TrimStart("@"c, "$"c), 0)
            If area Is Nothing OrElse area.Top = 0 Then Continue For
            If area.IsOneCell Then
                parameters(key) = Convert.ToString(CellValue(area.SheetIndex, area.Top, area.Left))
            ElseIf result Is Nothing Then
                result = ReadExcelRange(area.Name)
            End If
        Next
        Return result
    End Function

    Private Shared Sub AddRow(ByVal table As DataTable, ByVal values As Object())
        If values.All(Function(v) v Is Nothing OrElse String.IsNullOrWhiteSpace(v.ToString())) Then Return
        table.Rows.Add(values.Select(Function(v) If(v, DBNull.Value)).ToArray())
    End Sub

    ''' <summary>The table with each column typed by its values: all numbers, all dates, else text.</summary>
    Private Shared Function Typed(ByVal table As DataTable) As DataTable
        Dim result = table.Clone()
        For Each col As DataColumn In result.Columns
            Dim values = table.Rows.Cast(Of DataRow).Select(Function(dr) dr(col.Ordinal)).Where(Function(v) Not TypeOf v Is DBNull).ToList()
            If values.Count > 0 AndAlso values.All(Function(v) TypeOf v Is Double) Then
                col.DataType = GetType(Double)
            ElseIf values.Count > 0 AndAlso values.All(Function(v) TypeOf v Is Date) Then
                col.DataType = GetType(Date)
            Else
                col.DataType = GetType(String)
            End If
        Next
        For Each dr As DataRow In table.Rows
            result.Rows.Add(dr.ItemArray.Select(Function(v) If(TypeOf v Is DBNull OrElse TypeOf v Is Double OrElse TypeOf v Is Date, v, Convert.ToString(v))).ToArray())
        Next
        Return result
    End Function
#End Region

#Region " Variables "
    ''' <summary>Every one-cell name with its value; with oneCellOnly cleared, block names with their table too.</summary>
    Public Function ReadToDictionary(ByVal oneCellOnly As Boolean) As Dictionary(Of String, Object)
        Dim result As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each info In GetNameInfos()
            Dim area = _xls.GetNamedRange(info.Code, 0)
            If area.Top = 0 Then Continue For
            If area.IsOneCell Then
                result(info.Code) = CellValue(area.SheetIndex, area.Top, area.Left)
            ElseIf Not oneCellOnly Then
                result(info.Code) = ReadExcelRange(info.Code)
            End If
        Next
        Return result
    End Function

    ''' <summary>The values of the names asked for (first cell of a block); a name the workbook lacks is left out.</summary>
    Public Function ReadToDictionary(ByVal names As List(Of String)) As Dictionary(Of String, Object)
        Dim result As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each name In names
            Dim area = _xls.GetNamedRange(name, 0)
            If area IsNot Nothing AndAlso area.Top > 0 Then result(name) = CellValue(area.SheetIndex, area.Top, area.Left)
        Next
        Return result
    End Function

    ''' <summary>As ReadToDictionary(names), the keys in lower case.</summary>
    Public Function ReadToDictionary_LowerCaseNameRange(ByVal names As List(Of String)) As Dictionary(Of String, Object)
        Return ReadToDictionary(names).ToDictionary(Function(p) p.Key.ToLower(), Function(p) p.Value)
    End Function

    ''' <summary>
    ''' The drill-downs of a block that a chart shows: for each column (a series, by its header),
    ''' the rows (points, from 0) whose cell holds an XLB formula, with the arguments of the call.
    ''' </summary>
    Public Function ReadDrillDownableCells(ByVal name As String) As Dictionary(Of String, Dictionary(Of Integer, String))
        Dim area = NamedBlock(name)
        Dim result As New Dictionary(Of String, Dictionary(Of Integer, String))
        For c As Integer = area.Left To area.Right
            Dim points As New Dictionary(Of Integer, String)
            For r As Integer = area.Top + 1 To area.Bottom
                Dim value = _xls.GetCellValue(area.SheetIndex, r, c, 0)
                If FlexelReporter.IsXlbFormula(value) Then points(r - area.Top - 1) = FlexelReporter.XlbArguments(CType(value, TFormula).Text)
            Next
            If points.Count > 0 Then result(Convert.ToString(CellValue(area.SheetIndex, area.Top, c))) = points
        Next
        Return result
    End Function

    ''' <summary>A cell's value: a formula's result; a number in a date format as a date.</summary>
    Private Function CellValue(ByVal sheet As Integer, ByVal row As Integer, ByVal col As Integer) As Object
        Dim XF As Integer
        Dim value = Book().GetCellValue(sheet, row, col, XF)
        If TypeOf value Is TFormula Then value = CType(value, TFormula).Result
        If TypeOf value Is Double AndAlso IsDateFormat(_xls.GetFormat(XF).Format) Then Return Date.FromOADate(CDbl(value))
        Return value
    End Function

    Private Shared Function IsDateFormat(ByVal format As String) As Boolean
        Dim plain = Regex.Replace(If(format, String.Empty), "\[[^\]]*\]|""[^""]*""|\\.", String.Empty)
        Return Regex.IsMatch(plain, "[dmyhs]", RegexOptions.IgnoreCase) AndAlso Not plain.Equals("General", StringComparison.OrdinalIgnoreCase)
    End Function
#End Region

End Class

''' <summary>A mapping name of a workbook: the field it fills and the cells it covers.</summary>
Public Class FieldReader
    Public ReadOnly Property MapToField As String
    Public ReadOnly Property Range As TXlsNamedRange

    Public Sub New(ByVal field As String, ByVal range As TXlsNamedRange)
        MapToField = field
        Me.Range = range
    End Sub
End Class
