Imports FlexCel.XlsAdapter
Imports velvatix.BO

''' <summary>
''' Passes data through a report template and reads the result back as a table: the template is
''' filled (FlexelReporter) and the named range read out (ExcelReader); where the template maps
''' its fields, the mapped ranges are read instead. So a template can turn, sum or reshape data
''' before a command runs on it.
''' </summary>
Public Class FlexcelTransformer

    Public Shared Function Transform(sourceData As List(Of DataTable), templateName As String, nameRange As String, userInputs As Dictionary(Of String, String)) As DataTable
        Dim xls As XlsFile = Nothing
        FlexelReporter.CreateReportInMemory(xls, sourceData, templateName, userInputs)
        Return ReadResult(xls, nameRange)
    End Function

    ''' <summary>The same with the query's result as data and the query's own template.</summary>
    Public Shared Function Transform(query As SQLBuilder.QD, nameRange As String, userInputs As Dictionary(Of String, String)) As DataTable
        Dim xls As XlsFile = Nothing
        FlexelReporter.CreateReportInMemory(xls, query, query.QdId, userInputs)
        Return ReadResult(xls, nameRange)
    End Function

    Private Shared Function ReadResult(xls As XlsFile, nameRange As String) As DataTable
        Dim reader As New ExcelReader(xls)
        If reader.GetMapFields(String.Empty).Count > 0 Then Return reader.ReadMappingRanges(String.Empty)
        Return reader.ReadExcelRange(nameRange)
    End Function

End Class
