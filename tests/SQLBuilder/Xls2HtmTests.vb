Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports NPOI.HSSF.UserModel
Imports velvatix.BO.SQLBuilder

Namespace Queries
    Public Class Xls2HtmTests
        <Fact>
        Public Sub A_sheets_range_becomes_a_form_whose_unlocked_cells_are_inputs_named_by_their_range_name()
            Dim book As New HSSFWorkbook()
            Dim sheet = book.CreateSheet("Sheet1")
            Dim number = book.CreateCellStyle()
            number.DataFormat = book.CreateDataFormat().GetFormat("0.00")
            Dim open = book.CreateCellStyle()
            open.IsLocked = False
            sheet.CreateRow(0).CreateCell(0).SetCellValue("Total & more")
            sheet.GetRow(0).CreateCell(1).SetCellValue(12.5)
            sheet.GetRow(0).GetCell(1).CellStyle = number
            sheet.GetRow(0).CreateCell(2).SetCellValue("outside")
            sheet.CreateRow(1).CreateCell(1).CellStyle = open
            Dim xls As New XlsFile()
            Using ms As New IO.MemoryStream()
                book.Write(ms, True)
                ms.Position = 0
                xls.Open(ms)
            End Using
            xls.SetNamedRange(New TXlsNamedRange("Qty", 1, 2, 2, 2, 2, "=Sheet1!$B$2"))
            Dim html = New Xls2Htm(xls, "SALES").BuildHtmlForm("A1:B2")
            Assert.Contains("<form id=""SALES"" name=""SALES"">", html)
            Assert.Contains("Total &amp; more", html)
            Assert.Contains(">12.50<", html)
            Assert.Contains("<input type=""text"" id=""s1_r2_c2"" name=""Qty""", html)
            Assert.DoesNotContain("outside", html)
            Assert.Contains("outside", New Xls2Htm(xls, "SALES").BuildHtmlForm(""))
        End Sub
    End Class
End Namespace
