' Converts between DataTables and simpler shapes. Extension methods map columns or a row to
' dictionaries keyed by column name or ordinal, replace DBNull and trailing spaces in string
' cells, and build one velvatixParse per column so raw values can be converted by column position.
' List2Table goes the other way: it reflects the readable public properties of an object or a
' sequence into columns and rows. The cleaning and row-dictionary methods log exceptions through
' TextLogger and do not rethrow, so callers can get partly updated rows or partly filled
' dictionaries.
Imports velvatix.Helper

Public Module DataTableExtensions

    ''' <summary>
    ''' Keys each column by its name passed through PascalConv and trimmed, with the ordinal as the
    ''' value. When two columns convert to the same key, the first ordinal is kept. A null table
    ''' gives an empty dictionary.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Function MyColumns(ByVal dt As DataTable) As Dictionary(Of String, Integer)
        Dim hash As New Dictionary(Of String, Integer)
        If Not dt Is Nothing Then
            For Each col As DataColumn In dt.Columns
                Dim sCol As String = col.ColumnName.PascalConv.Trim
                If Not hash.ContainsKey(sCol) Then
                    hash.Add(sCol, col.Ordinal)
                End If
            Next
        End If
        Return hash
    End Function
    ''' <summary>
    ''' Keys on the raw trimmed name and does not check for duplicates. Column names must therefore
    ''' stay distinct after trimming: "Id" and "Id " both become "Id", and Add throws.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Function MyColumnHeaders(ByVal dt As DataTable) As Dictionary(Of String, Integer)
        Dim hash As New Dictionary(Of String, Integer)
        If Not dt Is Nothing Then
            For Each col As DataColumn In dt.Columns
                hash.Add(col.ColumnName.Trim, col.Ordinal)
            Next
        End If
        Return hash
    End Function

    ''' <summary>
    ''' Only String columns with no Expression are picked, because computed columns cannot be
    ''' assigned. ReadOnly is cleared on them so the writes succeed, and it stays cleared
    ''' afterwards. Each DBNull becomes "" and other values are right-trimmed, so "AB  " becomes
    ''' "AB". Any exception, including one from a null table, is logged and stops the pass partway
    ''' through.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Sub ReplaceNullValuesOfStringColumns(ByVal dt As DataTable)
        Try
            Dim strcols As New List(Of String)

            For Each col As DataColumn In dt.Columns
                If col.DataType.Name = "String" AndAlso String.IsNullOrEmpty(col.Expression) Then
                    strcols.Add(col.ColumnName)
                    col.ReadOnly = False
                End If
            Next

            For Each row As DataRow In dt.Rows
                For Each col As String In strcols
                    If IsDBNull(row(col)) Then
                        row(col) = String.Empty
                    Else
                        row(col) = row(col).ToString.TrimEnd
                    End If

                Next
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same cleaning for caller-named columns, with no type check and no ReadOnly change. A
    ''' missing, read-only or computed column, or a non-string column that rejects "", throws and is
    ''' logged, and rows already processed keep their changes.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Sub ReplaceNullValuesOfColumns(ByVal dt As DataTable, ByVal strcols As List(Of String))
        Try
            For Each row As DataRow In dt.Rows

                For Each col As String In strcols
                    If IsDBNull(row(col)) Then
                        row(col) = String.Empty
                    Else
                        row(col) = row(col).ToString.TrimEnd
                    End If
                Next
            Next
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

#Region "Parse_Vals"

    ''' <summary>
    ''' Builds one parser per column, keyed by ordinal. The column's "FormatString" extended
    ''' property, if present, becomes the parser's format. A "SmartDate" extended property switches
    ''' the target to SmartDate, so Parse returns formatted date text instead of a Date. AllowDBNull
    ''' decides whether blank input may become DBNull.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Function MyParser(ByVal dt As DataTable) As Dictionary(Of Integer, velvatixParse)
        Dim hash As New Dictionary(Of Integer, velvatixParse)

        If Not dt Is Nothing Then
            Dim i As Integer
            For i = 0 To dt.Columns.Count - 1
                Dim col As DataColumn = dt.Columns.Item(i)
                Dim frsting As String = String.Empty
                If col.ExtendedProperties.ContainsKey("FormatString") Then
                    frsting = col.ExtendedProperties.Item("FormatString")
                End If
                If col.ExtendedProperties.ContainsKey("SmartDate") Then
                    hash.Add(i, New velvatixParse(GetType(SmartDate), col.AllowDBNull, frsting))
                Else
                    Dim mType As Type = col.DataType
                    hash.Add(i, New velvatixParse(mType, col.AllowDBNull, frsting))
                End If

            Next

        End If
        Return hash
    End Function

#End Region

#Region "DataRow"

    ''' <summary>
    ''' Reads columns from dt when it is given, otherwise from the row's own table, so another
    ''' table's schema can be used as long as its column names exist in the row. Date-typed columns
    ''' become ToSunDate text, or "" when null. Type names matching the numeric pattern go through
    ''' DNz with 0 as the fallback, and every other column becomes right-trimmed text with "" as the
    ''' fallback. On error the dictionary built so far is returned.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Function DataRow2Dic(ByVal dr As DataRow, Optional ByVal dt As DataTable = Nothing) As Dictionary(Of String, String)
        Dim hash As New Dictionary(Of String, String)
        Try
            If dt Is Nothing Then dt = dr.Table
            If Not dt Is Nothing Then
                For Each col As DataColumn In dt.Columns
                    If Not hash.ContainsKey(col.ColumnName) Then
                        If col.DataType.Name.Contains("Date") Then
                            If dr(col.ColumnName) Is Nothing OrElse IsDBNull(dr(col.ColumnName)) Then
                                hash.Add(col.ColumnName, String.Empty)
                            Else
                                hash.Add(col.ColumnName, CType(dr(col.ColumnName), Date).ToSunDate)
                            End If
                        ElseIf col.DataType.Name.MatchesRegExp("Decimal|Integer|Int16|Int32|Int64|Double|Numeric", True) Then
                            hash.Add(col.ColumnName, DNz(dr(col.ColumnName), 0))
                        Else
                            hash.Add(col.ColumnName, DNz(dr(col.ColumnName), String.Empty).TrimEnd)
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return hash
    End Function
    ''' <summary>
    ''' Same walk as DataRow2Dic, but values keep their object type. The numeric pattern here is
    ''' narrower: Int32, Int64, Int16 and Double columns match none of Decimal, Integer or Numeric.
    ''' They fall to the text branch and come back as trimmed strings.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Function DataRow2Dic_Obj(ByVal dr As DataRow, Optional ByVal dt As DataTable = Nothing) As Dictionary(Of String, Object)
        Dim hash As New Dictionary(Of String, Object)
        Try
            If dt Is Nothing Then dt = dr.Table
            If Not dt Is Nothing Then
                For Each col As DataColumn In dt.Columns
                    If Not hash.ContainsKey(col.ColumnName) Then
                        If col.DataType.Name.Contains("Date") Then
                            If dr(col.ColumnName) Is Nothing OrElse IsDBNull(dr(col.ColumnName)) Then
                                hash.Add(col.ColumnName, String.Empty)
                            Else
                                hash.Add(col.ColumnName, CType(dr(col.ColumnName), Date).ToSunDate)
                            End If
                        ElseIf col.DataType.Name.MatchesRegExp("Decimal|Integer|Numeric", True) Then
                            hash.Add(col.ColumnName, DNz(dr(col.ColumnName), 0))
                        Else
                            hash.Add(col.ColumnName, DNz(dr(col.ColumnName), String.Empty).TrimEnd)
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return hash
    End Function
#End Region


End Module
''' <summary>
''' Holds a target type, whether null is allowed and a date format; Parse converts one raw value
''' toward that target.
''' </summary>
Public Class velvatixParse

#Region " Private Fields "
    Private _allowNull As Boolean = True
    Private _targetType As Type
    Private _formatString As String = String.Empty
#End Region

#Region " Construction "
    Public Sub New(ByVal target As Type, ByVal nullable As Boolean, Optional FormatString As String = "")
        _targetType = target
        _allowNull = nullable
        ' Every lowercase "m" becomes "M", so "yyyy-mm-dd" means months. A minute specifier such
        ' as "HH:mm" also turns into months.
        _formatString = Text.RegularExpressions.Regex.Replace(FormatString, "m", "M")
    End Sub

#End Region

#Region " Parse "

    ''' <summary>
    ''' Dispatches on the target type's full name. A value already of the target type is returned
    ''' unchanged. Otherwise, when nulls are allowed, a null or blank-after-trim value yields
    ''' DBNull.Value. The remaining values go through the numeric helpers with 0 as the DNz
    ''' fallback, and target types not listed are returned as given.
    ''' </summary>
    Public Function Parse(ByVal fromValue As Object) As Object
        Select Case _targetType.ToString
            Case GetType(Double).ToString
                If TypeOf fromValue Is Double Then
                    Return fromValue
                Else
                    If _allowNull Then
                        If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                    End If
                    Return DNz(fromValue, 0).ToDouble
                End If
            Case GetType(Decimal).ToString
                If TypeOf fromValue Is Decimal Then
                    Return fromValue
                Else
                    If _allowNull Then
                        If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                    End If
                    Return DNz(fromValue, 0).ToDecimal
                End If
            Case GetType(Integer).ToString
                If TypeOf fromValue Is Integer Then
                    Return fromValue
                Else
                    If _allowNull Then
                        If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                    End If
                    Return DNz(fromValue, 0).ToInteger
                End If
            ' Non-Date input is parsed as text through SmartDate and its Date is returned.
            Case GetType(Date).ToString
                If TypeOf fromValue Is Date Then
                    Return fromValue
                Else
                    If _allowNull Then
                        If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                    End If
                    Dim vDate As SmartDate = SmartDate.Parse(DNz(fromValue, String.Empty))
                    Return vDate.Date
                End If
            ' This target yields text, not a Date. Date input is formatted directly, Double input
            ' is read as an OLE Automation date, and anything else goes through SmartDate.Parse.
            ' Nz supplies "yyyy-MM-dd" as the fallback format.
            Case GetType(SmartDate).ToString
                If TypeOf fromValue Is Date Then
                    Return CDate(fromValue).ToString(Nz(_formatString, "yyyy-MM-dd"))
                ElseIf TypeOf fromValue Is Double Then
                    ' For example, 1.5 is 31 December 1899 at noon, which formats as "1899-12-31"
                    ' with the fallback format.
                    Dim vDate As Date = Date.FromOADate(fromValue)
                    Return vDate.ToString(Nz(_formatString, "yyyy-MM-dd"))
                Else
                    If _allowNull Then
                        If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                    End If
                    Dim vDate As SmartDate = SmartDate.Parse(DNz(fromValue, String.Empty))
                    Return vDate.ToString(Nz(_formatString, "yyyy-MM-dd"))
                End If
            ' Boolean input is not passed through; it is converted to text and matched like any
            ' other value. True comes only from a trimmed value that matches Y, TRUE or 1 in full
            ' under the regex; "Yes" or "2" yield False.
            Case GetType(Boolean).ToString
                If _allowNull Then
                    If DNz(fromValue, String.Empty).Trim = String.Empty Then Return DBNull.Value
                End If
                Return DNz(fromValue, String.Empty).Trim.MatchesRegExp("^Y$|^TRUE$|^1$", True)
            Case Else
                Return fromValue
        End Select
    End Function

#End Region
End Class
Public Class List2Table
#Region " ObjToTable "
    ''' <summary>
    ''' The TypeOf check picks the list overload at run time. A variable typed Object would
    ''' otherwise always bind to the single-object overload.
    ''' </summary>
    Public Shared Function Obj2Table(ByVal _obj As Object, Optional ByVal tableName As String = "") As DataTable
        If TypeOf (_obj) Is DataTable Then
            Return _obj
        ElseIf TypeOf (_obj) Is IEnumerable Then
            Return CreateTable(CType(_obj, IEnumerable), tableName)
        Else
            Return CreateTable(_obj, tableName)
        End If
    End Function
    ''' <summary>
    ''' Makes one column per readable public property, typed by the nullable's underlying type when
    ''' there is one. Each property's value is stored as its column's DefaultValue, and the single
    ''' row added afterwards takes those defaults. A Nothing object, or a type with no readable
    ''' properties, gives a named table with no rows.
    ''' </summary>
    Public Shared Function CreateTable(ByVal _obj As Object, Optional ByVal tableName As String = "") As DataTable
        Dim tbl As DataTable = New DataTable
        tbl.TableName = tableName

        If _obj Is Nothing Then
            Return tbl
        End If
        Dim _hshPropNames As Dictionary(Of String, System.Reflection.PropertyInfo)
        _hshPropNames = New Dictionary(Of String, System.Reflection.PropertyInfo)
        _hshPropNames = GetProperties(_obj.GetType)
        If _hshPropNames.Count > 0 Then
            For Each item As KeyValuePair(Of String, System.Reflection.PropertyInfo) In _hshPropNames
                Dim col As New DataColumn(item.Key, If(Nullable.GetUnderlyingType(item.Value.PropertyType), item.Value.PropertyType))
                col.DefaultValue = item.Value.GetValue(_obj, Nothing)
                tbl.Columns.Add(col)
            Next

            Dim row As DataRow = tbl.NewRow
            tbl.Rows.Add(row)
        End If
        Return tbl
    End Function
    ''' <summary>
    ''' The schema comes from the first item's runtime type, and the list is enumerated a second
    ''' time to read values, so it must be re-enumerable. A Nothing first item makes GetType throw.
    ''' An empty list gives a table with no columns.
    ''' </summary>
    Public Shared Function CreateTable(ByVal list As IEnumerable, Optional ByVal tableName As String = "") As DataTable
        Dim tbl As DataTable = New DataTable
        tbl.TableName = tableName
        Dim _hshPropNames As Dictionary(Of String, System.Reflection.PropertyInfo)
        _hshPropNames = New Dictionary(Of String, System.Reflection.PropertyInfo)
        ' enumerate the names of available public properties of the first object:
        Dim obj As Object
        For Each obj In list
            _hshPropNames = GetProperties(obj.GetType)
            Exit For
        Next
        ' if any property was found
        If _hshPropNames.Count > 0 Then

            ' create a column for each property found
            For Each item As KeyValuePair(Of String, System.Reflection.PropertyInfo) In _hshPropNames
                tbl.Columns.Add(item.Key, If(Nullable.GetUnderlyingType(item.Value.PropertyType), item.Value.PropertyType))
            Next
            ' to retrieve property values
            For Each item As Object In list

                Dim row As DataRow = tbl.NewRow
                For Each prop As KeyValuePair(Of String, System.Reflection.PropertyInfo) In _hshPropNames
                    Dim _val As Object = prop.Value.GetValue(item, Nothing)
                    ' A new row's cells are DBNull, whose ToString is "". Values are written only
                    ' when they are non-null and their text differs from "". A property holding ""
                    ' therefore leaves its cell DBNull.
                    If _val IsNot Nothing AndAlso row(prop.Key).ToString <> Nz(_val.ToString, String.Empty) Then
                        row(prop.Key) = _val
                    End If
                Next
                tbl.Rows.Add(row)
            Next
        End If
        Return tbl
    End Function
    ''' <summary>
    ''' Collects the type's public readable properties, instance and static, keyed by name. Their
    ''' enumeration order sets the column order.
    ''' </summary>
    Private Shared Function GetProperties(ByVal pType As Type) As Dictionary(Of String, System.Reflection.PropertyInfo)
        Dim hshPropNames As New Dictionary(Of String, System.Reflection.PropertyInfo)
        For Each itmY As System.Reflection.PropertyInfo In pType.GetProperties()
            If itmY.CanRead() Then
                hshPropNames.Add(itmY.Name, itmY)
            End If
        Next
        Return hshPropNames
    End Function


#End Region
End Class
