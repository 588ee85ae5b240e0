Imports System.Reflection

Namespace HR
''' <summary>
''' Fills business objects from the rows of imported tables (workbooks read into DataTables, the
''' dashboard's data): a column sets the writable property of the same name, compared without case
''' and underscores ("EMPL_CODE" sets EmplCode). Empty cells and columns that name no property are
''' left out.
''' </summary>
Friend Module HRImport

    Public Sub Fill(ByVal target As Object, ByVal row As DataRow)
        For Each column As DataColumn In row.Table.Columns
            Dim value As Object = row(column)
            If IsDBNull(value) Then Continue For
            Dim prop As PropertyInfo = FindProperty(target.GetType, column.ColumnName)
            If prop Is Nothing OrElse Not prop.CanWrite Then Continue For
            If prop.PropertyType Is GetType(String) Then
                If TypeOf value Is Date Then value = CDate(value).ToString("yyyy-MM-dd")
                prop.SetValue(target, Convert.ToString(value).Trim, Nothing)
            ElseIf Convert.ToString(value).Trim.Length > 0 Then
                prop.SetValue(target, Convert.ChangeType(value, prop.PropertyType), Nothing)
            End If
        Next
    End Sub

    ''' <summary>The cell of the column that names the property, as text; empty when there is none.</summary>
    Public Function CellText(ByVal row As DataRow, ByVal propertyName As String) As String
        For Each column As DataColumn In row.Table.Columns
            If Matches(column.ColumnName, propertyName) Then Return Convert.ToString(row(column)).Trim
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' The table a workbook's mapping names (map_Field) hold: a column a field, a row a line. A header
    ''' and its lines come in one table, the header's fields repeated on each line.
    ''' </summary>
    Public Function ReadWorkbook(ByVal fileName As String) As DataTable
        Return New ExcelReader(fileName).ReadMappingRanges()
    End Function

    ''' <summary>The first row of each value of a key column: the headers of a table of lines.</summary>
    Public Function FirstRowPer(ByVal lines As DataTable, ByVal keyProperty As String) As DataTable
        Dim headers As DataTable = lines.Clone
        Dim seen As New HashSet(Of String)
        For Each row As DataRow In lines.Rows
            If seen.Add(CellText(row, keyProperty)) Then headers.ImportRow(row)
        Next
        Return headers
    End Function

    Private Function FindProperty(ByVal type As Type, ByVal columnName As String) As PropertyInfo
        Return type.GetProperties(BindingFlags.Public Or BindingFlags.Instance).FirstOrDefault(Function(p) Matches(columnName, p.Name))
    End Function

    Private Function Matches(ByVal columnName As String, ByVal propertyName As String) As Boolean
        Return columnName.Replace("_", String.Empty).Equals(propertyName, StringComparison.OrdinalIgnoreCase)
    End Function

End Module
End Namespace
