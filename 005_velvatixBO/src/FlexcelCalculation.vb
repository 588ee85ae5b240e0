
''' <summary>
''' Runs a calculation workbook (a report template such as CAL_&lt;type&gt;) on one business object:
''' the object's properties fill table data (&lt;#data.Property&gt;), the values given fill the
''' variables, the workbook is recalculated and written as a report file.
''' </summary>
Public NotInheritable Class FlexcelCalculation

    Private Sub New()
    End Sub

    ''' <summary>Returns the path of the calculated workbook.</summary>
    Public Shared Function CreateResultFile(ByVal obj As Object, ByVal template As String, ByVal values As Dictionary(Of String, String)) As String
        Dim data As DataTable = New ObjectShredder(Of Object)().ShredSingle(obj, New DataTable("data"), LoadOption.OverwriteChanges)
        Return FlexelReporter.CreateReport(New List(Of DataTable) From {data}, template, values)
    End Function

    ''' <summary>
    ''' Runs the workbook on the object as CreateResultFile does and gives back its results: the
    ''' value of each one-cell name the workbook defines, by that name. A workbook that is neither
    ''' on disk nor in the database gives none.
    ''' </summary>
    Public Shared Function Calculate(ByVal obj As Object, ByVal template As String, ByVal values As Dictionary(Of String, String)) As Dictionary(Of String, Object)
        Dim results As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        If Not IO.File.Exists(FlexcelRepository.GetTemplateName(template)) AndAlso Not New FlexcelRepository().DataExists(template) Then Return results
        Dim data As DataTable = New ObjectShredder(Of Object)().ShredSingle(obj, New DataTable("data"), LoadOption.OverwriteChanges)
        Dim xls As FlexCel.XlsAdapter.XlsFile = Nothing
        FlexelReporter.CreateReportInMemory(xls, New List(Of DataTable) From {data}, template, values)
        For i As Integer = 1 To xls.NamedRangeCount
            Dim range As FlexCel.Core.TXlsNamedRange = xls.GetNamedRange(i)
            If range Is Nothing OrElse Not range.IsOneCell Then Continue For
            Dim xf As Integer
            Dim value As Object = xls.GetCellValue(Math.Max(range.SheetIndex, 1), range.Top, range.Left, xf)
            If TypeOf value Is FlexCel.Core.TFormula Then value = CType(value, FlexCel.Core.TFormula).Result
            results(range.Name) = value
        Next
        Return results
    End Function
End Class
