Imports System.Runtime.CompilerServices
Imports FlexCel.XlsAdapter

''' <summary>
''' What the screens ask of a filled report workbook: the names it defines, the values of its
''' one-cell names, the lookup lists it hands back to a form (names beginning "lku__"), and the
''' workbook kept as a PDF report file.
''' </summary>
Public Module XlsExtensions

    <Extension()> _
    Public Function GetNames(xls As XlsFile) As List(Of String)
        Dim names As New List(Of String)
        For i As Integer = 1 To xls.NamedRangeCount
            names.Add(xls.GetNamedRange(i).Name)
        Next
        Return names
    End Function

    ''' <summary>The workbook's one-cell names with their values as text (a form's single values).</summary>
    <Extension()> _
    Public Function GetSingleNameRange2Dic(xls As XlsFile) As Dictionary(Of String, String)
        Return New velvatix.BO.ExcelReader(xls).ReadToDictionary(True).ToDictionary(
            Function(p) p.Key, Function(p) If(p.Value Is Nothing, String.Empty, p.Value.ToString()), StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>The workbook as a form document keeps it (PFD.SerializeXls).</summary>
    <Extension()> _
    Public Function SerializeXls(xls As XlsFile) As String
        Return velvatix.BO.PFD.SerializeXls(xls)
    End Function

    <Extension()> _
    Public Function GetLookupNames(xls As XlsFile) As List(Of String)
        Return xls.GetNames.Where(Function(n) n.StartsWith("lku__", StringComparison.OrdinalIgnoreCase)).ToList
    End Function

    ''' <summary>
    ''' Writes every visible sheet to a PDF file of the report folder named after the template and
    ''' range ("template#range" with a time stamp), and gives its full name.
    ''' </summary>
    <Extension()> _
    Public Function SaveAsPdf(xls As XlsFile, templateCode As String, outputRange As String) As String
        Dim fileName As String = velvatix.BO.FlexcelRepository.GetReportPdfFileNameWithTimeStamp(
            If(String.IsNullOrEmpty(outputRange), templateCode, String.Format("{0}#{1}", templateCode, outputRange)))
        Dim pdf As New FlexCel.Render.FlexCelPdfExport With {.Workbook = xls, .AllowOverwritingFiles = True, .Compress = True}
        Using fs As New IO.FileStream(fileName, IO.FileMode.Create)
            pdf.BeginExport(fs)
            pdf.ExportAllVisibleSheets(True, templateCode)
            pdf.EndExport()
        End Using
        Return fileName
    End Function

    ' What a user form asks of its workbook: its cells and one-cell names read and written, rows
    ' added and deleted, the add-in prefix taken off its formulas, its validation rules.

    <Extension()> _
    Public Function GetNameRanges(xls As XlsFile) As List(Of FlexCel.Core.TXlsNamedRange)
        Return Enumerable.Range(1, xls.NamedRangeCount).Select(Function(i) xls.GetNamedRange(i)).ToList
    End Function

    ''' <summary>The value of a cell (a formula's result) as text; dates and numbers as the invariant culture writes them.</summary>
    <Extension()> _
    Public Function ReadCell(xls As XlsFile, sheet As Integer, col As Integer, row As Integer) As String
        Dim xf As Integer
        Dim value As Object = xls.GetCellValue(sheet, row, col, xf)
        If TypeOf value Is FlexCel.Core.TFormula Then value = DirectCast(value, FlexCel.Core.TFormula).Result
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
    End Function

    <Extension()> _
    Public Function ReadCellInfo(xls As XlsFile, sheet As Integer, row As Integer, col As Integer) As velvatix.BO.Forms.CellInfo
        Return New velvatix.BO.Forms.XlsInfoReader(xls, False).ReadCellInfo(sheet, row, col)
    End Function

    ''' <summary>Writes the value to the cell of a one-cell name; a name that is not there is left.</summary>
    <Extension()> _
    Public Sub WriteCellValue(xls As XlsFile, name As String, value As Object)
        Dim range As FlexCel.Core.TXlsNamedRange = xls.GetNamedRange(name, 0)
        If range Is Nothing OrElse Not range.IsOneCell Then Exit Sub
        xls.SetCellValue(If(range.SheetIndex > 0, range.SheetIndex, xls.ActiveSheet), range.Top, range.Left, value)
    End Sub

    ''' <summary>A copy of the workbook, to change apart from it.</summary>
    <Extension()> _
    Public Function CloneXls(xls As XlsFile) As XlsFile
        Dim copy As New XlsFile(True)
        Using stream As New IO.MemoryStream
            xls.Save(stream)
            stream.Position = 0
            copy.Open(stream)
        End Using
        Return copy
    End Function

    ''' <summary>
    ''' Inserts a row of the active sheet under row afterRow, made like row sampleRow (its
    ''' formats and formulas).
    ''' </summary>
    <Extension()> _
    Public Sub InsertRows(xls As XlsFile, afterRow As Integer, sampleRow As Integer)
        Dim sample As New FlexCel.Core.TXlsCellRange(sampleRow, 1, sampleRow, Math.Max(1, xls.ColCount))
        xls.InsertAndCopyRange(sample, afterRow + 1, 1, 1, FlexCel.Core.TFlxInsertMode.ShiftRowDown, FlexCel.Core.TRangeCopyMode.OnlyFormulas, xls, xls.ActiveSheet)
    End Sub

    ''' <summary>Deletes a row of the active sheet; the rows under it move up.</summary>
    <Extension()> _
    Public Sub DeleteRows(xls As XlsFile, row As Integer)
        xls.DeleteRange(New FlexCel.Core.TXlsCellRange(row, 1, row, Math.Max(1, xls.ColCount)), FlexCel.Core.TFlxInsertMode.ShiftRowDown)
    End Sub

    ''' <summary>
    ''' Formulas that call the workbook functions (XLB...) through the add-in's name
    ''' ('...lanletec.xla'!XLB(...)) call them by their own name, as the form computes them itself.
    ''' </summary>
    <Extension()> _
    Public Sub RemoveLanletecXLPrefixInFunctions(xls As XlsFile)
        Dim prefix As New Text.RegularExpressions.Regex("(?:'[^']*'|[\w.\[\]]+)!(?=XLB\w*\s*\()", Text.RegularExpressions.RegexOptions.IgnoreCase)
        For sheet As Integer = 1 To xls.SheetCount
            Dim active As Integer = xls.ActiveSheet
            xls.ActiveSheet = sheet
            Dim rows As Integer = xls.RowCount, cols As Integer = xls.ColCount
            xls.ActiveSheet = active
            For row As Integer = 1 To rows
                For col As Integer = 1 To cols
                    Dim xf As Integer
                    Dim formula = TryCast(xls.GetCellValue(sheet, row, col, xf), FlexCel.Core.TFormula)
                    If formula Is Nothing OrElse Not prefix.IsMatch(formula.Text) Then Continue For
                    Try
                        xls.SetCellValue(sheet, row, col, New FlexCel.Core.TFormula(prefix.Replace(formula.Text, String.Empty)))
                    Catch ex As Exception
                        velvatix.Helper.TextLogger.Log(ex)
                    End Try
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' The broken rules of a form's validation range, read as the form's check reads it: under
    ''' its header row, a row a rule, the first column its flag (E an error, W a warning, any
    ''' other a rule kept) and the second its message.
    ''' </summary>
    <Extension()> _
    Public Function ReadValidationRange(xls As XlsFile, rangeName As String) As List(Of velvatix.BO.BusinessRules.BrokenRule)
        Dim result As New List(Of velvatix.BO.BusinessRules.BrokenRule)
        If String.IsNullOrEmpty(rangeName) OrElse Not xls.GetNames.Contains(rangeName) Then Return result
        Dim table As DataTable = New velvatix.BO.ExcelReader(xls) With {._burnDownFormula = False}.ReadExcelRange(rangeName)
        If table Is Nothing OrElse table.Columns.Count < 2 Then Return result
        For Each row As DataRow In table.Rows
            Dim flag As String = Convert.ToString(row(0))
            If flag <> "E" AndAlso flag <> "W" Then Continue For
            result.Add(New velvatix.BO.BusinessRules.BrokenRule With {
                .Description = Convert.ToString(row(1)),
                .RuleName = rangeName,
                .Severity = If(flag = "E", Csla.Validation.RuleSeverity.Error, Csla.Validation.RuleSeverity.Warning)})
        Next
        Return result
    End Function

End Module
