Imports System.IO
Imports System.Security.Principal
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Formula
Imports NPOI.SS.Formula.Eval
Imports NPOI.SS.Formula.Functions
Imports NPOI.SS.Formula.UDF
Imports velvatix.BO
Imports velvatix.Tests.Helper

Namespace Reports
    ''' <summary>
    ''' Word reports (RtfReporter), workbooks read back (ExcelReader), and the XLB formulas and
    ''' navigation tags of a filled report turned into values and links.
    ''' </summary>
    Public Class WorkbookAndRtfTests
        Implements IDisposable

        Private ReadOnly _context As New ClientContextScope("DTB", FlexelReporterTests.Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))
        Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "velvatix-reports-" & Guid.NewGuid().ToString("N"))

        Private Shared _installed As Boolean

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            Directory.CreateDirectory(_folder)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Directory.Delete(_folder, True)
            _context.Dispose()
        End Sub

        ''' <summary>The add-in's workbook function, as the workbook saw it: it answers 42.</summary>
        Private Class XlbFunction
            Implements FreeRefFunction
            Public Function Evaluate(args() As ValueEval, ec As OperationEvaluationContext) As ValueEval Implements FreeRefFunction.Evaluate
                Return New NumberEval(42)
            End Function
        End Class

        <Fact>
        Public Sub Rtf_report_repeats_the_table_row_for_each_row_and_escapes_the_values()
            Dim template = RtfRepository.GetTemplateName("R1AWORD")
            File.WriteAllText(template, "{\rtf1\ansi <#Title>\par" & vbCrLf &
                              "\trowd\cellx2000\cellx4000\intbl <#Orders.Code>\cell <#Orders.Amount>\cell\row" & vbCrLf & "}")
            Dim data As New List(Of DataTable) From {FlexelReporterTests.Orders({"A{1}", 10D}, {"Bé", 2D})}
            Dim fileName = RtfReporter.CreateReport(data, "R1AWORD", New Dictionary(Of String, String) From {{"Title", "C:\Orders"}})

            Dim text = File.ReadAllText(fileName)
            Assert.StartsWith("{\rtf1\ansi C:\\Orders\par", text)
            Assert.Contains("\intbl A\{1\}\cell 10\cell\row", text)
            Assert.Contains("\intbl B\u233?\cell 2\cell\row", text)
            Assert.Equal(2, text.Split({"\trowd"}, StringSplitOptions.None).Length - 1)
        End Sub

        <Fact>
        Public Sub Rtf_template_missing_everywhere_is_made_from_the_data_with_a_header_row()
            File.Delete(RtfRepository.GetTemplateName("R1ANOWORD"))
            Call New RtfRepository().DeleteTemplate("R1ANOWORD")
            Dim text = File.ReadAllText(RtfReporter.CreateReport(New List(Of DataTable) From {FlexelReporterTests.Orders({"X1", 5D})}, "R1ANOWORD"))
            Assert.Contains("{\b Code}\cell\intbl {\b Amount}\cell\row", text)
            Assert.Contains("\intbl X1\cell\intbl 5\cell\row", text)
        End Sub

        <Fact>
        Public Sub Workbook_ranges_read_as_tables_mapping_names_side_by_side_and_one_cell_names_as_variables()
            Dim xls As New XlsFile(True)
            xls.SetCellValue(1, 1, 1, "Item")
            xls.SetCellValue(1, 1, 2, "Qty")
            xls.SetCellValue(1, 2, 1, "Bolt")
            xls.SetCellValue(1, 2, 2, 4)
            xls.SetCellValue(1, 4, 1, "Nut")
            xls.SetCellValue(1, 4, 2, New TFormula("=B2*2"))
            xls.SetCellValue(1, 6, 4, "FORM-7")
            xls.SetNamedRange(New TXlsNamedRange("Lines", 1, 1, 1, 4, 2, String.Empty))
            xls.SetNamedRange(New TXlsNamedRange("map_ItemCode", 1, 2, 1, 4, 1, String.Empty))
            xls.SetNamedRange(New TXlsNamedRange("map_Quantity", 1, 2, 2, 3, 2, String.Empty))
            xls.SetNamedRange(New TXlsNamedRange("FormNo", 1, 6, 4, 6, 4, String.Empty))
            Dim file = Path.Combine(_folder, "lines.xls")
            xls.Save(file)

            Dim reader As New ExcelReader(file)
            Dim lines = reader.ReadExcelRange("Lines")
            Assert.Equal({"Item", "Qty"}, lines.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Assert.Equal(GetType(Double), lines.Columns("Qty").DataType)
            Assert.Equal(2, lines.Rows.Count)
            Assert.Equal(8.0, lines.Rows(1)("Qty"))

            Assert.Equal({"ItemCode", "Quantity"}, reader.GetMapFields().Select(Function(f) f.MapToField))
            Dim mapped = reader.ReadMappingRanges()
            Assert.Equal({"Bolt", "Nut"}, mapped.Rows.Cast(Of DataRow).Select(Function(r) r("ItemCode")))
            Assert.Equal(DBNull.Value, mapped.Rows(1)("Quantity"))

            Assert.Equal({"FormNo"}, reader.GetNameInfos_FormControl().Select(Function(i) i.Code))
            Assert.Equal("FORM-7", reader.ReadToDictionary(True)("FormNo"))
            Dim parameters As New Dictionary(Of String, String) From {{"form", "@FormNo"}, {"data", "@Lines"}, {"show", "N"}}
            Dim table = CType(reader.ReadToDataTable(parameters), DataTable)
            Assert.Equal("FORM-7", parameters("form"))
            Assert.Equal(2, table.Rows.Count)
            Assert.Throws(Of ArgumentException)(Function() reader.ReadExcelRange("Nowhere"))
        End Sub

        <Fact>
        Public Sub XLB_formulas_become_links_drill_downs_or_values_and_navigation_tags_links_also_in_HTML()
            Dim book As New HSSFWorkbook()
            book.AddToolPack(New DefaultUDFFinder({"XLB"}, {New XlbFunction()}))
            Dim sheet = book.CreateSheet("Chart")
            sheet.CreateRow(0).CreateCell(0).SetCellValue("Sales")
            sheet.GetRow(0).CreateCell(1).SetCellValue("<a href=""lanletec://EMP?id=7"">Smith</a>")
            Dim cell = sheet.CreateRow(1).CreateCell(0)
            cell.SetCellFormula("XLB(""R1A.Q"",""P1=May 1"")")
            book.GetCreationHelper().CreateFormulaEvaluator().EvaluateFormulaCell(cell)
            Dim name = book.CreateName()
            name.NameName = "ChartData"
            name.RefersToFormula = "Chart!$A$1:$A$2"
            Dim file = Path.Combine(_folder, "chart.xls")
            Using stream As New FileStream(file, FileMode.Create)
                book.Write(stream)
            End Using

            Dim xls As New XlsFile(True)
            xls.Open(file)
            Dim drill = New ExcelReader(xls).ReadDrillDownableCells("ChartData")
            Assert.Equal("id=R1A.Q&P1=May%201", drill("Sales")(0))
            FlexelReporter.ConvertXLBFormular2Hyperlink(xls, "lanletec://ANALYSERUI")
            FlexelReporter.ConvertNavigationTag2Hyperlink(xls)
            FlexelReporter.ConvertXLBFormula2Value(xls)
            Assert.Equal(42.0, xls.GetCellValue(1, 2, 1, 0))
            Assert.Equal("Smith", xls.GetCellValue(1, 1, 2, 0))
            Dim html = Path.Combine(_folder, "chart.htm")
            Call New FlexCel.Render.FlexCelHtmlExport(xls, True).Export(html, _folder)
            Assert.Contains("<a href=""lanletec://EMP?id=7"">Smith</a>", IO.File.ReadAllText(html))
            xls.Save(file)

            Using stream As New FileStream(file, FileMode.Open)
                Dim saved = New HSSFWorkbook(stream).GetSheetAt(0)
                Assert.Equal("lanletec://ANALYSERUI?id=R1A.Q&P1=May%201", saved.GetRow(1).GetCell(0).Hyperlink.Address)
                Assert.Equal("lanletec://EMP?id=7", saved.GetRow(0).GetCell(1).Hyperlink.Address)
            End Using
        End Sub
    End Class
End Namespace
