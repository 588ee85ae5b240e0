' Wraps a PrintDocument whose printer settings are pointed at the named printer on construction.
Imports System.Drawing.Printing

Namespace Extensions
Public Class PrinterHelper
  Private objPrintDocument As PrintDocument
  Friend Sub New(ByVal strPrinterName As String)
    objPrintDocument = New PrintDocument
    objPrintDocument.PrinterSettings.PrinterName = strPrinterName
  End Sub
End Class
End Namespace
