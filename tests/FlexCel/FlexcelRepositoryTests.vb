Imports System.IO
Imports System.Security.Principal
Imports FlexCel.XlsAdapter
Imports NPOI.HSSF.UserModel
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace Templates
    ''' <summary>
    ''' velvatix.BO's store of workbook templates (FlexcelRepository, rows of velvatix_RFMSC) with
    ''' the FlexCel stand-in's workbooks, on the SQL Server stand-in that test.sh starts. The
    ''' schema is the program's own, installed by DBO for entity T01.
    ''' </summary>
    Public Class FlexcelRepositoryTests
        Implements IDisposable

        Private Const Entity As String = "T01"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))
        Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "velvatix-templates-" & Guid.NewGuid().ToString("N"))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            Directory.CreateDirectory(_folder)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Directory.Delete(_folder, True)
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub Uploaded_template_loads_back_with_its_cell_its_named_range_and_its_file_time()
            Dim file = Path.Combine(_folder, "FXTEST.template.xls")
            Dim book As New HSSFWorkbook()
            book.CreateSheet("Data").CreateRow(1).CreateCell(2).SetCellValue("O'Brien")
            Dim name = book.CreateName()
            name.NameName = "Customer"
            name.RefersToFormula = "Data!$C$2"
            Using stream As New FileStream(file, FileMode.Create)
                book.Write(stream)
            End Using
            Dim written = IO.File.GetLastWriteTime(file)

            Dim repository As New FlexcelRepository()
            repository.DeleteTemplate("FXTEST")
            repository.UploadFile(file)

            Dim loaded = New FlexcelRepository().LoadTemplate("FXTEST")
            Dim range = loaded.GetNamedRange("Customer", 0)
            Assert.True(range.IsOneCell)
            Assert.Equal({1, 2, 3}, {range.SheetIndex, range.Top, range.Left})
            Assert.Equal("O'Brien", loaded.GetCellValue(range.SheetIndex, range.Top, range.Left, 0))
            Assert.Equal(written.ToSunDate() & written.ToString("HHmmss"), repository.GetTimeStamp("FXTEST"))
        End Sub

        <Fact>
        Public Sub Template_missing_on_disk_comes_from_the_database_else_from_the_default_with_a_sheet_added()
            Dim stored = FlexcelRepository.GetTemplateName("FXSTORED")
            Dim unknown = FlexcelRepository.GetTemplateName("FXNONE")
            Dim xls As New XlsFile(True)
            xls.SetCellValue(1, 1, 1, "stored")
            Dim repository As New FlexcelRepository()
            repository.SaveTemplate(xls, "FXSTORED")
            repository.DeleteTemplate("FXNONE")
            Try
                Assert.Equal(stored, FlexcelRepository.CreateTemplateIfNotExists("FXSTORED"))
                Dim fromDatabase As New XlsFile()
                fromDatabase.Open(stored)
                Assert.Equal("stored", fromDatabase.GetCellValue(1, 1, 1, 0))
                Dim fromDefault As New XlsFile()
                fromDefault.Open(FlexcelRepository.CreateTemplateIfNotExists("FXNONE"))
                ' The built-in default template holds one sheet.
                Assert.Equal(2, fromDefault.SheetCount)
            Finally
                IO.File.Delete(stored)
                IO.File.Delete(unknown)
            End Try
        End Sub
    End Class
End Namespace
