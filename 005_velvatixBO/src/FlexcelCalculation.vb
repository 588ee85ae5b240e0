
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
End Class
