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

End Module
