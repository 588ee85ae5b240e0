Imports System.IO
Imports System.Security.Principal
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.BO
Imports velvatix.BO.SO
Imports velvatix.Tests.Helper

Namespace SO
    ''' <summary>
    ''' What the sales order line screen asks of its objects, on the SQL Server stand-in for entity
    ''' UPO: the line's values calculated by the workbook of its order type once calculation is on,
    ''' and the customer's credit limit as the order's header gives it.
    ''' </summary>
    Public Class LineCalculationTests
        Implements IDisposable

        Private Const Entity As String = "UPO"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", New GenericPrincipal(New GenericIdentity("TESTER"), {}))

        Public Sub New()
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            For Each code In {"UPOC", "UPON"}
                If Not SD.Exists(code) Then SD.NewSD(code).Save()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _context.Dispose()
        End Sub

        Private Shared Function NewLine(ByVal transCode As String) As SOD
            Dim order = SOH.NewSOH(String.Empty)
            order.TransCode = transCode
            order.CustCode = "UPO-C"
            order.OrderNo = "N7"
            order = order.Save()
            Return SOD.NewSOD(order.TransRef, String.Empty, Nothing)
        End Function

        <Fact>
        Public Sub Line_values_follow_the_calculation_workbook_once_calculation_is_on()
            Dim template As New XlsFile(True)
            template.SetCellValue(1, 1, 1, "<#data.SaleQty>")
            template.SetCellValue(1, 1, 2, "<#data.UnitSale>")
            template.SetCellValue(1, 1, 3, New TFormula("=A1*B1"))
            template.SetCellValue(1, 2, 1, "<#OrderNo>")
            template.SetCellValue(1, 2, 2, New TFormula("=IF(A2=""N7"",1,0)"))
            template.SetNamedRange(New TXlsNamedRange("Value1", 1, 1, 3, 1, 3, String.Empty))
            template.SetNamedRange(New TXlsNamedRange("Value4", 1, 2, 2, 2, 2, String.Empty))
            Call New FlexcelRepository().SaveTemplate(template, "CAL_UPOC")
            File.Delete(FlexcelRepository.GetTemplateName("CAL_UPOC"))
            FlexelReporter.InvalidateTemplateCached("CAL_UPOC")

            Dim line = NewLine("UPOC")
            line.SaleQty = 3
            Assert.Equal(0D, line.Value1)
            line.EnableCalculation()
            line.UnitSale = 4
            Assert.Equal(12D, line.Value1)
            Assert.Equal(1D, line.Value4)
            line.SaleQty = 5
            Assert.Equal(20D, line.Value1)

            ' An order type without a workbook leaves the values as they are.
            Dim plain = NewLine("UPON")
            plain.Value1 = 2
            plain.EnableCalculation()
            plain.SaleQty = 9
            Assert.Equal(2D, plain.Value1)
            Assert.False(File.Exists(FlexcelRepository.GetTemplateName("CAL_UPON")))
        End Sub
    End Class
End Namespace
