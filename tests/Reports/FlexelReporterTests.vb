Imports System.IO
Imports System.Security.Principal
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Tests.Helper

Namespace Reports
    ''' <summary>
    ''' Excel reports: FlexelReporter filling templates of FlexcelRepository (on the SQL Server
    ''' stand-in, entity R1A) with tables, variables and queries, read back with XlsFile.
    ''' </summary>
    Public Class FlexelReporterTests
        Implements IDisposable

        Friend Const Entity As String = "R1A"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        Friend Shared Function Orders(ParamArray rows()() As Object) As DataTable
            Dim table As New DataTable("Orders")
            table.Columns.Add("Code", GetType(String))
            table.Columns.Add("Amount", GetType(Decimal))
            For Each r In rows
                table.Rows.Add(r)
            Next
            Return table
        End Function

        ''' <summary>A template stored in the database only: title, a band of orders, a total under it.</summary>
        Private Shared Sub StoreTemplate(ByVal name As String, ByVal title As String)
            Dim xls As New XlsFile(True)
            xls.SetCellValue(1, 1, 1, title & " <#Title>")
            xls.SetCellValue(1, 3, 1, "<#Orders.Code>")
            xls.SetCellValue(1, 3, 2, "<#Orders.Amount>")
            xls.SetCellValue(1, 5, 1, "Total")
            xls.SetCellValue(1, 5, 2, New TFormula("=SUM(B3:B4)"))
            xls.SetNamedRange(New TXlsNamedRange("__Orders__", 1, 3, 1, 3, 2, String.Empty))
            Dim repository As New FlexcelRepository()
            repository.SaveTemplate(xls, name)
            File.Delete(FlexcelRepository.GetTemplateName(name))
            FlexelReporter.InvalidateTemplateCached(name)
        End Sub

        Private Shared Function Open(ByVal fileName As String) As XlsFile
            Dim xls As New XlsFile()
            xls.Open(fileName)
            Return xls
        End Function

        <Fact>
        Public Sub Report_fills_the_band_once_a_row_with_variables_and_moves_the_total_under_it()
            StoreTemplate("R1AORDERS", "Orders of")
            Dim data As New List(Of DataTable) From {Orders({"A1", 10D}, {"B2", 20.5D}, {"C3", 4D})}
            Dim fileName = FlexelReporter.CreateReport(data, "R1AORDERS", New Dictionary(Of String, String) From {{"Title", "May"}})

            Assert.Equal(FlexcelRepository.GetReportFileName("R1AORDERS"), fileName)
            Dim xls = Open(fileName)
            Assert.Equal("Orders of May", xls.GetCellValue(1, 1, 1, 0))
            Assert.Equal({"A1", "B2", "C3"}, {xls.GetCellValue(1, 3, 1, 0), xls.GetCellValue(1, 4, 1, 0), xls.GetCellValue(1, 5, 1, 0)})
            Assert.Equal(20.5, xls.GetCellValue(1, 4, 2, 0))
            Assert.Equal("Total", xls.GetCellValue(1, 7, 1, 0))
            Assert.Equal(34.5, CType(xls.GetCellValue(1, 7, 2, 0), TFormula).Result)
        End Sub

        <Fact>
        Public Sub PDF_report_is_written_from_the_filled_template()
            StoreTemplate("R1APDF", "Orders of")
            Dim fileName = FlexelReporter.CreatePDFReport(New List(Of DataTable) From {Orders({"A1", 10D})}, "R1APDF", Nothing)
            Assert.EndsWith(".pdf", fileName)
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(fileName), 0, 4))
        End Sub

        <Fact>
        Public Sub Empty_table_removes_its_band_and_a_missing_template_is_made_from_the_data()
            StoreTemplate("R1AEMPTY", "None")
            Dim xls As XlsFile = Nothing
            FlexelReporter.CreateReportInMemory(xls, New List(Of DataTable) From {Orders()}, "R1AEMPTY", Nothing)
            Assert.Equal("Total", xls.GetCellValue(1, 4, 1, 0))

            Dim made = FlexcelRepository.GetTemplateName("R1ANEW")
            File.Delete(made)
            Call New FlexcelRepository().DeleteTemplate("R1ANEW")
            FlexelReporter.InvalidateTemplateCached("R1ANEW")
            xls = Open(FlexelReporter.CreateReport(New List(Of DataTable) From {Orders({"A1", 1D}, {"B2", 2D})}, "R1ANEW"))
            Assert.Equal({"Code", "Amount", "A1", "B2"}, {xls.GetCellValue(1, 1, 1, 0), xls.GetCellValue(1, 1, 2, 0), xls.GetCellValue(1, 2, 1, 0), xls.GetCellValue(1, 3, 1, 0)})
            Assert.True(File.Exists(made))
        End Sub

        <Fact>
        Public Sub Template_stays_in_memory_until_invalidated_then_the_database_copy_is_read_again()
            StoreTemplate("R1ACACHE", "First")
            Dim xls As XlsFile = Nothing
            FlexelReporter.CreateReportInMemory(xls, "R1ACACHE", Nothing)
            Assert.Equal("First ", xls.GetCellValue(1, 1, 1, 0))

            Dim changed As New XlsFile(True)
            changed.SetCellValue(1, 1, 1, "Second")
            Call New FlexcelRepository().SaveTemplate(changed, "R1ACACHE")
            FlexelReporter.CreateReportInMemory(xls, "R1ACACHE", Nothing)
            Assert.Equal("First ", xls.GetCellValue(1, 1, 1, 0))

            FlexelReporter.InvalidateTemplateCached("R1ACACHE")
            FlexelReporter.CreateReportInMemory(xls, "R1ACACHE", Nothing)
            Assert.Equal("Second", xls.GetCellValue(1, 1, 1, 0))
        End Sub

        <Fact>
        Public Sub XLB_tag_gives_the_query_with_its_parameters_and_its_rows()
            Dim queries As New RFMSCRepository("QD")
            queries.SaveToRepository("R1A.Q", "SELECT KEY_FIELDS AS Code FROM velvatix_RFMSC WHERE VELVATIX_DB=@DB AND VELVATIX_TB=@TB AND KEY_FIELDS LIKE 'R1A%'")
            QDInfoList.InvalidateCache()

            Dim qd = FlexelReporter.Tag2QD("=XLB(""R1A.Q"",""DB=R1A"",""TB=QD"")")
            Dim rows = FlexelReporter.QD2Datatable(qd)
            Assert.Equal("R1A_Q", rows.TableName)
            Assert.Contains(rows.Rows.Cast(Of DataRow), Function(r) CStr(r("Code")) = "R1A.Q")
            Dim parameters = FlexelReporter.QD2Parameters(qd)
            Assert.Equal({"R1A.Q", "R1A", "QD"}, parameters.Rows(0).ItemArray)

            Dim plain = FlexelReporter.Tag2QD("R1A.Q?DB=R1B&TB=QD")
            Assert.Equal(0, FlexelReporter.QD2Datatable(plain).Rows.Count)
        End Sub
    End Class
End Namespace
