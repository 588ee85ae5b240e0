Imports System.Reflection

''' <summary>
''' Turns objects into the rows of a DataTable for reports: one column per public readable
''' property (added as the objects bring them), one row per object. A table of Nothing makes a
''' new one named after T.
''' </summary>
Public Class ObjectShredder(Of T)

    Public Function Shred(ByVal source As IEnumerable(Of T), ByVal table As DataTable, ByVal options As LoadOption?) As DataTable
        If table Is Nothing Then table = New DataTable(GetType(T).Name)
        table.BeginLoadData()
        For Each item As T In source
            Dim values As Object() = RowValues(table, item)
            If options.HasValue Then
                table.LoadDataRow(values, options.Value)
            Else
                table.LoadDataRow(values, True)
            End If
        Next
        table.EndLoadData()
        Return table
    End Function

    Public Function ShredSingle(ByVal item As T, ByVal table As DataTable, ByVal options As LoadOption?) As DataTable
        Return Shred(New T() {item}, table, options)
    End Function

    Private Shared Function RowValues(ByVal table As DataTable, ByVal item As T) As Object()
        Dim props As New List(Of PropertyInfo)
        For Each p As PropertyInfo In item.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If p.CanRead AndAlso p.GetIndexParameters.Length = 0 Then props.Add(p)
        Next
        For Each p As PropertyInfo In props
            If Not table.Columns.Contains(p.Name) Then
                table.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
            End If
        Next
        Dim values(table.Columns.Count - 1) As Object
        For Each p As PropertyInfo In props
            values(table.Columns(p.Name).Ordinal) = If(p.GetValue(item, Nothing), DBNull.Value)
        Next
        Return values
    End Function
End Class
