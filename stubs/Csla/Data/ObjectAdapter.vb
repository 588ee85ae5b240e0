' Stand-in for CSLA .NET's ObjectAdapter: copies the public properties of an object (or of each
' item of a list) into a DataTable, one row per object, adding the columns it lacks.
Imports System.Reflection

Namespace Csla.Data
    Public Class ObjectAdapter
        Public Sub Fill(dt As DataTable, source As Object)
            Dim list = TryCast(source, IEnumerable)
            If list IsNot Nothing AndAlso Not TypeOf source Is String Then
                Dim itemType = Utilities.GetChildItemType(source.GetType())
                For Each item In list
                    AddRow(dt, If(itemType, item.GetType()), item)
                Next
            ElseIf source IsNot Nothing Then
                AddRow(dt, source.GetType(), source)
            End If
        End Sub

        Private Shared Function ColumnType(propertyType As Type) As Type
            Dim t = If(Nullable.GetUnderlyingType(propertyType), propertyType)
            If t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(DateTime) Then Return t
            Return GetType(String)
        End Function

        Private Shared Sub AddRow(dt As DataTable, itemType As Type, item As Object)
            Dim props = itemType.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0).ToList()
            For Each p In props
                If Not dt.Columns.Contains(p.Name) Then dt.Columns.Add(p.Name, ColumnType(p.PropertyType))
            Next
            Dim row = dt.NewRow()
            For Each p In props
                Dim value = p.GetValue(item, Nothing)
                If value Is Nothing Then
                    row(p.Name) = DBNull.Value
                ElseIf dt.Columns(p.Name).DataType Is GetType(String) Then
                    row(p.Name) = value.ToString()
                Else
                    row(p.Name) = value
                End If
            Next
            dt.Rows.Add(row)
        End Sub
    End Class
End Namespace
