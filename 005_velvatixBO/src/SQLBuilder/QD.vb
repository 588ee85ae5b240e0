Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace SQLBuilder
''' <summary>
''' A query: the rows of a source (AnalQ0, a TableInfo) that its filters take, as its outputs
''' (Selected) give them, or the SQL a permitted user wrote for it (SQLText). Saved as a
''' velvatix_RFMSC row of the current entity with table code QD: KEY_FIELDS the query id,
''' LOOKUP the report definition last used, PSM_DATA the definition as XML (ToXElement) or the
''' SQL text alone. Values reach the SQL as parameters: a filter's as @code, Parameters' and
''' user defined parameters' by their name, @DTB the current entity, @LDG the current ledger.
''' Queries the screens build (QDFactory) belong to the data access group SYSTM; a user's own
''' query saved from one (SaveQD_As_SYSTM) keeps the id it came from in _originalQdId.
''' </summary>
<Serializable()> _
Public Class QD
    Inherits QueryDefinition
    Implements IGenPartObject

    Friend Const VELVATIX_TB As String = "QD"
    Public Const SYSTM As String = "SYSTM"
    Private Shared ReadOnly _parameterName As New Regex("(?<![\w@])@(\w+)")
    Private Shared ReadOnly _contextVariable As New Regex("\[(\w+)\]")

    Private _DTB As String = String.Empty
    Private _qdId As String = String.Empty
    Private _sqlText As String = String.Empty
    Private _parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private _selected As New Fields
    Private _filters As New Fields

    ''' <summary>The id of the screen's query this one was saved from (SaveQD_As_SYSTM); empty for others.</summary>
    Public _originalQdId As String = String.Empty

#Region " Business Properties "

    <System.ComponentModel.DataObjectField(True, False)> _
    Public Overrides ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Private _analQ0 As String = String.Empty
    Public Property AnalQ0() As String
        Get
            Return _analQ0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ0", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ0.Equals(value) Then
                _analQ0 = value
                PropertyHasChanged("AnalQ0")
            End If
        End Set
    End Property

    Private _analQ1 As String = String.Empty
    Public Property AnalQ1() As String
        Get
            Return _analQ1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ1", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ1.Equals(value) Then
                _analQ1 = value
                PropertyHasChanged("AnalQ1")
            End If
        End Set
    End Property

    Private _analQ2 As String = String.Empty
    Public Property AnalQ2() As String
        Get
            Return _analQ2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ2", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ2.Equals(value) Then
                _analQ2 = value
                PropertyHasChanged("AnalQ2")
            End If
        End Set
    End Property

    Private _analQ3 As String = String.Empty
    Public Property AnalQ3() As String
        Get
            Return _analQ3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ3", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ3.Equals(value) Then
                _analQ3 = value
                PropertyHasChanged("AnalQ3")
            End If
        End Set
    End Property

    Private _analQ4 As String = String.Empty
    Public Property AnalQ4() As String
        Get
            Return _analQ4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ4", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ4.Equals(value) Then
                _analQ4 = value
                PropertyHasChanged("AnalQ4")
            End If
        End Set
    End Property

    Private _analQ5 As String = String.Empty
    Public Property AnalQ5() As String
        Get
            Return _analQ5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ5", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ5.Equals(value) Then
                _analQ5 = value
                PropertyHasChanged("AnalQ5")
            End If
        End Set
    End Property

    Private _analQ6 As String = String.Empty
    Public Property AnalQ6() As String
        Get
            Return _analQ6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ6", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ6.Equals(value) Then
                _analQ6 = value
                PropertyHasChanged("AnalQ6")
            End If
        End Set
    End Property

    Private _analQ7 As String = String.Empty
    Public Property AnalQ7() As String
        Get
            Return _analQ7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ7", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ7.Equals(value) Then
                _analQ7 = value
                PropertyHasChanged("AnalQ7")
            End If
        End Set
    End Property

    Private _analQ8 As String = String.Empty
    Public Property AnalQ8() As String
        Get
            Return _analQ8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalQ8", True)
            If value Is Nothing Then value = String.Empty
            If Not _analQ8.Equals(value) Then
                _analQ8 = value
                PropertyHasChanged("AnalQ8")
            End If
        End Set
    End Property

    Private _descriptn As String = String.Empty
    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Private _owner As String = String.Empty
    Public Property Owner() As String
        Get
            Return _owner
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Owner", True)
            If value Is Nothing Then value = String.Empty
            If Not _owner.Equals(value) Then
                _owner = value
                PropertyHasChanged("Owner")
            End If
        End Set
    End Property

    Private _dag As String = String.Empty
    Public Property DAG() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DAG", True)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("DAG")
            End If
        End Set
    End Property

    Private _defaultRdCode As String = String.Empty
    Public Property DefaultRdCode() As String
        Get
            Return _defaultRdCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DefaultRdCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _defaultRdCode.Equals(value) Then
                _defaultRdCode = value
                PropertyHasChanged("DefaultRdCode")
            End If
        End Set
    End Property

    Private _layout As String = String.Empty
    Public Property Layout() As String
        Get
            Return _layout
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Layout", True)
            If value Is Nothing Then value = String.Empty
            If Not _layout.Equals(value) Then
                _layout = value
                PropertyHasChanged("Layout")
            End If
        End Set
    End Property

    Private _share As String = "N"
    Public Property Share() As Boolean
        Get
            Return _share = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("Share", True)
            If (_share = "Y") <> value Then
                _share = If(value, "Y", "N")
                PropertyHasChanged("Share")
            End If
        End Set
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _descriptn
        End Get
    End Property

    ''' <summary>The source the query reads (AnalQ0).</summary>
    Public ReadOnly Property SchemaId() As String
        Get
            Return _analQ0.Trim
        End Get
    End Property

    Public ReadOnly Property Selected() As Fields
        Get
            Return _selected
        End Get
    End Property

    Public ReadOnly Property Filters() As Fields
        Get
            Return _filters
        End Get
    End Property

    ''' <summary>The values of the parameters the SQL names, by name without the @.</summary>
    Public ReadOnly Property Parameters() As Dictionary(Of String, String)
        Get
            Return _parameters
        End Get
    End Property

    ''' <summary>
    ''' The SQL the query runs: the SQL written for it, else the SELECT its source, outputs and
    ''' filters make. Setting the SELECT it makes keeps the query designed.
    ''' </summary>
    Public Property SQLText() As String
        Get
            If _sqlText.Trim.Length > 0 OrElse SchemaId.Length = 0 Then Return _sqlText
            Try
                Return GetSQL(New Dictionary(Of String, Object))
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SQLText", True)
            If value Is Nothing Then value = String.Empty
            If value.Trim.Length > 0 AndAlso _sqlText.Trim.Length = 0 AndAlso value = SQLText Then Exit Property
            If Not _sqlText.Equals(value) Then
                _sqlText = value
                PropertyHasChanged("SQLText")
            End If
        End Set
    End Property

    ''' <summary>A filter's value holds a variable [name] that DecorateFilters or the context fills.</summary>
    Public ReadOnly Property HavingContextVariableInFilters() As Boolean
        Get
            Return _filters.Any(Function(f) _contextVariable.IsMatch(f.FilterFrom) OrElse _contextVariable.IsMatch(f.FilterTo))
        End Get
    End Property

    ''' <summary>Whether the current user may write a query's SQL (permission velvatix.BO.SQLBuilder.QD.WriteSQL).</summary>
    Public Shared ReadOnly Property CanWriteSQL() As Boolean
        Get
            Return UsrMan.Permission.isPermited(String.Format("{0}.{1}", GetType(QD).ToString(), "WriteSQL"))
        End Get
    End Property

    Public Overrides ReadOnly Property IsDirty() As Boolean
        Get
            Return MyBase.IsDirty OrElse _selected.IsDirty OrElse _filters.IsDirty
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _qdId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "QdId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("QdId", 250))
        ValidationRules.AddRule(AddressOf KnownSource, "AnalQ0")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The source is empty or one of TableInfoList.</summary>
    Private Shared Function KnownSource(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim code As String = CType(target, QD).SchemaId
        If code.Length = 0 OrElse TableInfoList.ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TableInfo"), code)
        Return False
    End Function

    ''' <summary>Why the query can not run: no source and no SQL, or what building its SQL refused. Empty when it can.</summary>
    Public Function GetBrokenRuleMessage() As String
        If SchemaId.Length = 0 AndAlso _sqlText.Trim.Length = 0 Then Return String.Format(SatResourceProxy.ResStr("Query {0} has neither a source nor SQL"), _qdId)
        If Not IsValid Then Return BrokenRulesCollection(0).Description
        Try
            GetSQL(New Dictionary(Of String, Object))
        Catch ex As Exception
            Return ex.Message
        End Try
        Return String.Empty
    End Function

    Public ReadOnly Property IsValidForSQL() As Boolean
        Get
            Return GetBrokenRuleMessage().Length = 0
        End Get
    End Property

#End Region

#Region " SQL "

    ''' <summary>
    ''' The SQL the query runs and, in values, the value of each @name it holds: the filters'
    ''' values, Parameters, the user defined parameters' values, @DTB the current entity and @LDG
    ''' the current ledger. A
    ''' name with none of them is left for the caller.
    ''' </summary>
    Public Function GetSQL(ByVal values As Dictionary(Of String, Object)) As String
        Dim sql As String = If(_sqlText.Trim.Length > 0, _sqlText, BuildSQL(values))
        For Each m As Match In _parameterName.Matches(sql)
            Dim name As String = m.Groups(1).Value
            If values.ContainsKey(name) Then Continue For
            Dim udp As Field = _filters.FirstOrDefault(Function(f) f.isUserDefinedParameter AndAlso f.Code.Equals(name, StringComparison.OrdinalIgnoreCase))
            If _parameters.ContainsKey(name) Then
                values(name) = _parameters(name)
            ElseIf udp IsNot Nothing AndAlso udp.FilterFrom <> "!" Then
                values(name) = udp.DBValueOf(Decorate(udp.FilterFrom))
            ElseIf name.Equals("DTB", StringComparison.OrdinalIgnoreCase) Then
                values(name) = _DTB
            ElseIf name.Equals("LDG", StringComparison.OrdinalIgnoreCase) Then
                values(name) = velvatixContext.CurrentLDG
            End If
        Next
        Return sql
    End Function

    ''' <summary>The values of the parameters GetSQL's text holds, for a caller that runs it.</summary>
    Public Function GetSQLParameterValues() As Dictionary(Of String, Object)
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        GetSQL(values)
        Return values
    End Function

    Private Function BuildSQL(ByVal values As Dictionary(Of String, Object)) As String
        Dim source As TableInfo = Nothing
        If Not TableInfoList.ContainsCode(SchemaId, source) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TableInfo"), SchemaId)
        Dim outputs As List(Of Field) = _selected.Where(Function(f) Not f.isUserDefinedParameter).ToList
        Dim sql As New StringBuilder("SELECT ")
        If outputs.Count = 0 Then
            sql.AppendFormat("[{0}].*", source.Code)
        Else
            Dim names As New List(Of String)
            For Each f As Field In outputs
                Dim name As String = If(f.Code.Length > 0, f.Code, "COL")
                Dim unique As String = name
                Dim n As Integer = 1
                While names.Contains(unique.ToUpper)
                    n += 1
                    unique = name & "_" & n
                End While
                names.Add(unique.ToUpper)
                sql.Append(If(names.Count > 1, ", ", String.Empty)).AppendFormat("{0} AS [{1}]", f.OutputSQL(), unique)
            Next
        End If
        Dim paths As New List(Of String)
        For Each f As Field In outputs.Concat(_filters)
            If f.isUserDefinedParameter Then Continue For
            paths.Add(f.MyCode)
            For Each m As Match In Regex.Matches(f.Expression, "[A-Za-z_]\w*(\\[A-Za-z_]\w*)+")
                paths.Add(m.Value)
            Next
        Next
        sql.Append(" FROM ").Append(QDLocalizer.FromSQL(source.Code, paths))
        Dim where As String = WhereSQL(values)
        If where.Length > 0 Then sql.Append(" WHERE ").Append(where)
        If outputs.Any(Function(f) f.Agregate.Length > 0) Then
            Dim groups = outputs.Where(Function(f) f.Agregate.Length = 0).Select(Function(f) f.ColumnSQL()).Distinct.ToList
            If groups.Count > 0 Then sql.Append(" GROUP BY ").Append(String.Join(", ", groups))
        End If
        Dim sorted = outputs.Where(Function(f) f.Sort.Trim.Length > 0).OrderBy(Function(f) If(f.OrderBy > 0, f.OrderBy, Integer.MaxValue)).ToList
        If sorted.Count > 0 Then
            sql.Append(" ORDER BY ").Append(String.Join(", ", sorted.Select(Function(f) f.OutputSQL() & If(f.Sort.Trim.StartsWith("D", StringComparison.OrdinalIgnoreCase), " DESC", String.Empty))))
        End If
        Return sql.ToString
    End Function

    ''' <summary>
    ''' The filters joined with AND; the filters of one column are joined with OR, but for those
    ''' forced to AND.
    ''' </summary>
    Private Function WhereSQL(ByVal values As Dictionary(Of String, Object)) As String
        Dim conditions As New List(Of String)
        Dim columns As New Dictionary(Of String, List(Of String))
        For Each f As Field In _filters
            If f.isUserDefinedParameter Then Continue For
            Dim condition As String = FilterSQL(f, values)
            If condition.Length = 0 Then Continue For
            If f._forcedAND Then
                conditions.Add(condition)
            Else
                If Not columns.ContainsKey(f.MyCode.ToUpper) Then columns.Add(f.MyCode.ToUpper, New List(Of String))
                columns(f.MyCode.ToUpper).Add(condition)
            End If
        Next
        For Each column In columns.Values
            conditions.Add(If(column.Count = 1, column(0), "(" & String.Join(" OR ", column) & ")"))
        Next
        Return String.Join(" AND ", conditions)
    End Function

    ''' <summary>
    ''' One filter: between its two values, up to FilterTo, equal to FilterFrom or like it when it
    ''' holds * or %. Nothing for &lt;ALL&gt;, no values, or a value still to be asked (!).
    ''' </summary>
    Private Function FilterSQL(ByVal f As Field, ByVal values As Dictionary(Of String, Object)) As String
        Dim fromText As String = Decorate(f.FilterFrom).Trim
        Dim toText As String = Decorate(f.FilterTo).Trim
        If fromText = Field.ALL OrElse fromText = "!" Then fromText = String.Empty
        If toText = Field.ALL Then toText = String.Empty
        If fromText.Length = 0 AndAlso toText.Length = 0 Then Return String.Empty
        Dim column As String = f.ColumnSQL()
        If fromText.Length > 0 AndAlso toText.Length > 0 Then
            Return String.Format("{0} BETWEEN @{1} AND @{2}", column, AddValue(values, f.Code, f.DBValueOf(fromText)), AddValue(values, f.Code & "_TO", f.DBValueOf(toText)))
        ElseIf toText.Length > 0 Then
            Return String.Format("{0} <= @{1}", column, AddValue(values, f.Code & "_TO", f.DBValueOf(toText)))
        ElseIf fromText.IndexOfAny("*%".ToCharArray) >= 0 Then
            Return String.Format("{0} LIKE @{1}", column, AddValue(values, f.Code, fromText.Replace("*", "%")))
        Else
            Return String.Format("{0} = @{1}", column, AddValue(values, f.Code, f.DBValueOf(fromText)))
        End If
    End Function

    ''' <summary>Adds the value under the name, or the name and a number when it is taken; returns the name used.</summary>
    Private Shared Function AddValue(ByVal values As Dictionary(Of String, Object), ByVal name As String, ByVal value As Object) As String
        name = Regex.Replace(name, "\W", "_")
        Dim unique As String = name
        Dim n As Integer = 1
        While values.ContainsKey(unique)
            n += 1
            unique = name & "_" & n
        End While
        values(unique) = value
        Return unique
    End Function

    ''' <summary>A filter's value with the context's variables [DTB] and [USER] filled.</summary>
    Private Function Decorate(ByVal text As String) As String
        Return _contextVariable.Replace(If(text, String.Empty),
            Function(m)
                Select Case m.Groups(1).Value.ToUpper
                    Case "DTB" : Return _DTB
                    Case "USER" : Return velvatixContext.CurrentUserCode
                    Case Else : Return m.Value
                End Select
            End Function)
    End Function

    ''' <summary>
    ''' Runs the query on the given connection string (empty: the source's connection, else the
    ''' application's database); the table is named tableName, or the query id when that is empty.
    ''' </summary>
    Public Function Extract(ByVal connection As String, ByVal tableName As String) As DataTable
        Dim table As New DataTable(If(String.IsNullOrEmpty(tableName), _qdId, tableName))
        If String.IsNullOrEmpty(connection) AndAlso _sqlText.Trim.Length = 0 Then
            Dim code As String = QDLocalizer.ConnectionOf(SchemaId)
            If code.Length > 0 Then connection = CONInfo.Get_Connection(code)
        End If
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim sql As String = GetSQL(values)
        Using cn As ConnectionManager = If(String.IsNullOrEmpty(connection), ConnectionManager.GetManager(), ConnectionManager.GetManager(connection))
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = sql
                For Each p As KeyValuePair(Of String, Object) In values
                    cm.Parameters.AddWithValue("@" & p.Key, If(p.Value, String.Empty))
                Next
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
            End Using
        End Using
        Return table
    End Function

#End Region

#Region " Outputs and filters "

    ''' <summary>Adds a copy of the field to the outputs.</summary>
    Public Sub AddSelectedField(ByVal pField As Field)
        If pField Is Nothing Then Exit Sub
        _selected.Add(pField.Copy())
    End Sub

    ''' <summary>Adds a copy of the field to the filters; returns the copy.</summary>
    Public Function AddFilter(ByVal pField As Field) As Field
        If pField Is Nothing Then Return Nothing
        Dim item As Field = pField.Copy()
        item.IsFilter = True
        _filters.Add(item)
        Return item
    End Function

    ''' <summary>Adds a filter on the path, described as the source describes it.</summary>
    Public Function AddFilter(ByVal pPath As String, ByVal pFType As String, ByVal pFrom As String, ByVal pTo As String) As Field
        Dim known As Field = QDLocalizer.GetDecorateTableByCode(pPath.Root()).FirstOrDefault(Function(f) f.MyCode.Equals(pPath, StringComparison.OrdinalIgnoreCase))
        Dim item As New Field(String.Empty, pPath, If(known Is Nothing, pPath.Leaf(), known.Description), pFType, True)
        item.FilterFrom = pFrom
        item.FilterTo = pTo
        _filters.Add(item)
        Return item
    End Function

    ''' <summary>
    ''' Sets filters from a screen's dictionary: a key that names a filter's column sets its value;
    ''' one that names a column of the source adds a filter on it; any other becomes a parameter.
    ''' </summary>
    Public Sub AddFilterDictionary(ByVal dic As Dictionary(Of String, String))
        If dic Is Nothing Then Exit Sub
        For Each pair As KeyValuePair(Of String, String) In dic
            If String.IsNullOrEmpty(pair.Key) Then Continue For
            Dim matching = _filters.Where(Function(f) SameName(f.Code, pair.Key)).ToList
            If matching.Count > 0 Then
                For Each f As Field In matching
                    f.FilterFrom = pair.Value
                    f.FilterTo = String.Empty
                Next
                Continue For
            End If
            Dim column As Field = QDLocalizer.GetDecorateTableByCode(SchemaId).FirstOrDefault(Function(f) Not f.MyFamily.Contains("\") AndAlso SameName(f.Code, pair.Key))
            If column IsNot Nothing Then
                AddFilter(column.MyCode, column.FType, pair.Value, String.Empty)
            Else
                _parameters(pair.Key) = pair.Value
            End If
        Next
    End Sub

    ''' <summary>Names are the same when they differ only in case and underscores (ItemCode, ITEM_CODE).</summary>
    Private Shared Function SameName(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(a.Replace("_", String.Empty), b.Replace("_", String.Empty), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>Fills the variables [name] of the filters' values, and the parameters, from the dictionary (P1...P10 of a dashboard or a link).</summary>
    Public Sub DecorateFilters(ByVal dic As Dictionary(Of String, String))
        If dic Is Nothing Then Exit Sub
        Dim variables As New Dictionary(Of String, String)(dic, StringComparer.OrdinalIgnoreCase)
        Dim fill As MatchEvaluator = Function(m) If(variables.ContainsKey(m.Groups(1).Value), variables(m.Groups(1).Value), m.Value)
        For Each f As Field In _filters
            f.FilterFrom = _contextVariable.Replace(f.FilterFrom, fill)
            f.FilterTo = _contextVariable.Replace(f.FilterTo, fill)
        Next
        For Each pair As KeyValuePair(Of String, String) In variables
            _parameters(pair.Key) = pair.Value
        Next
    End Sub

    ''' <summary>
    ''' A query written in SQL gets a user defined parameter filter (##\name) for each @name its
    ''' text holds but @DTB and @LDG, so the user can give its value; those its text no longer holds go.
    ''' </summary>
    Public Sub InsertAdhocParameters()
        If _sqlText.Trim.Length = 0 Then Exit Sub
        Dim names = (From m As Match In _parameterName.Matches(_sqlText) Select m.Groups(1).Value Where Not {"DTB", "LDG"}.Contains(value.ToUpper)).Distinct(StringComparer.OrdinalIgnoreCase).ToList
        For Each f As Field In _filters.Where(Function(x) x.MyCode.StartsWith("##\") AndAlso Not names.Contains(x.Code, StringComparer.OrdinalIgnoreCase)).ToList
            _filters.Remove(f)
        Next
        For Each name As String In names
            If _filters.Any(Function(f) f.isUserDefinedParameter AndAlso f.Code.Equals(name, StringComparison.OrdinalIgnoreCase)) Then Continue For
            Dim item As New Field(String.Empty, "##\" & name, name, String.Empty, True)
            If _parameters.ContainsKey(name) Then item.FilterFrom = _parameters(name)
            _filters.Add(item)
        Next
    End Sub

    ''' <summary>Drops the filters the user set, keeping the fixed ones and those forced to AND.</summary>
    Public Sub RemoveNoncriticalFilters()
        For i As Integer = _filters.Count - 1 To 0 Step -1
            If Not _filters(i)._IsFixFilter AndAlso Not _filters(i)._forcedAND Then _filters.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' The rows behind one row of the result: a copy whose outputs are not aggregated, with a
    ''' filter, forced to AND, for each output the row gives a value of (by its column name).
    ''' </summary>
    Public Function GetDrillDownQD(ByVal row As Dictionary(Of String, String)) As QD
        Dim result As QD = Clone()
        Dim keys = result._selected.Where(Function(f) f.Agregate.Length = 0 AndAlso row.ContainsKey(f.Code)).ToList
        For Each f As Field In keys
            Dim filter As Field = result.AddFilter(f)
            filter.FilterFrom = row(f.Code)
            filter._forcedAND = True
        Next
        For Each f As Field In result._selected
            f.Agregate = String.Empty
        Next
        Return result
    End Function

#End Region

#Region " Layout and report "

    ''' <summary>The grid layout saved with the query, or Nothing.</summary>
    Public Function GridLayout() As MemoryStream
        If String.IsNullOrEmpty(_layout) Then Return Nothing
        Return New MemoryStream(Encoding.UTF8.GetBytes(_layout))
    End Function

    ''' <summary>Drops the grid layout saved with the query.</summary>
    Public Sub ResetLayout()
        Dim stored As QD = GetQD(_qdId)
        If stored.IsNew OrElse stored.Layout.Length = 0 Then Exit Sub
        stored.Layout = String.Empty
        stored.Save()
    End Sub

    ''' <summary>Keeps the report definition last used with the saved query; returns the rows changed (0 when it is not saved).</summary>
    Public Function SetDefaultRDCode(ByVal pRdCode As String) As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_RFMSC SET LOOKUP = @LOOKUP WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS"
                cm.Parameters.AddWithValue("@LOOKUP", If(pRdCode, String.Empty))
                AddKeyParameters(cm, _DTB, _qdId)
                SetDefaultRDCode = cm.ExecuteNonQuery()
            End Using
        End Using
        If SetDefaultRDCode > 0 Then QDInfoList.InvalidateCache()
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    ''' <summary>A query the program builds (QDFactory): the screen's own, in group SYSTM, not saved.</summary>
    ''' <summary>An empty query with no id, as the designer shows before one is chosen.</summary>
    Public Shared Function BlankQD() As QD
        Return New QD
    End Function

    Friend Shared Function NewSystemQD(ByVal pQdId As String, ByVal pDescription As String, ByVal pSource As String) As QD
        Dim item As New QD
        item._qdId = pQdId
        item._descriptn = pDescription
        item._analQ0 = pSource
        item._dag = SYSTM
        item._owner = velvatixContext.CurrentUserCode
        item.MarkNew()
        Return item
    End Function

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return QDInfoList.ContainsCode(ID)
    End Function

    ''' <summary>Asks the database whether the id is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal ID As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS"
                AddKeyParameters(cm, velvatixContext.CurrentBECode, ID)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>When no row matches, the object comes back new with only the id set.</summary>
    Public Shared Function GetQD(ByVal ID As String) As QD
        Return DataPortal.Fetch(Of QD)(New Criteria(ID))
    End Function

    ''' <summary>A new query owned by the current user; refuses an id already stored.</summary>
    Public Shared Function NewQD(ByVal ID As String) As QD
        If KeyDuplicated(ID) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("QD"))
        Return DataPortal.Create(Of QD)(New Criteria(ID))
    End Function

    Public Shared Sub DeleteQD(ByVal ID As String)
        DataPortal.Delete(New Criteria(ID))
        QDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The queries of a file QDInfoList.TransferOut wrote, each to be inserted or to replace the stored one when saved.</summary>
    Public Shared Function NewQDs(ByVal fileName As String) As List(Of QD)
        Dim list As New List(Of QD)
        For Each e As XElement In XElement.Load(fileName).Elements("QD")
            Dim item As QD = FromXElement(e)
            item.MarkNew()
            list.Add(item)
        Next
        Return list
    End Function

    ''' <summary>Refuses an unchanged or invalid query. The cached list is dropped once the save is done.</summary>
    Public Overrides Function Save() As QD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsValid Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("QD")))
        ApplyEdit()
        Save = MyBase.Save()
        QDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of the query, owned by the current user, to be inserted when saved: under another id, which must be free, or under its own id (the user's copy a run works on).</summary>
    Public Function CloneQD(ByVal ID As String) As QD
        If ID <> _qdId AndAlso KeyDuplicated(ID) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("QD"))
        Dim item As QD = Clone()
        item._qdId = If(ID, String.Empty).Trim
        item._DTB = velvatixContext.CurrentBECode
        item._owner = velvatixContext.CurrentUserCode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>This query under the id it was saved from, so that its report takes that query's template.</summary>
    Public Function CloneOldQD(ByVal ID As String) As QD
        Dim item As QD = Clone()
        item._qdId = ID
        Return item
    End Function

    ''' <summary>
    ''' Saves this query as a query of the current user under the letters its id begins with, an
    ''' underscore and the next free number (IL01 gives IL_001), described as given; returns it.
    ''' </summary>
    Public Function SaveQD_As_SYSTM(ByVal pDescription As String) As QD
        Dim prefix As String = Regex.Match(_qdId, "^[A-Za-zÀ-ÿ]*").Value
        Dim number As Integer = 1
        While KeyDuplicated(String.Format("{0}_{1:000}", prefix, number))
            number += 1
        End While
        Dim item As QD = Clone()
        item._qdId = String.Format("{0}_{1:000}", prefix, number)
        item._descriptn = If(pDescription, String.Empty)
        item._owner = velvatixContext.CurrentUserCode
        item._share = "N"
        If String.IsNullOrEmpty(item._originalQdId) Then item._originalQdId = _qdId
        item.MarkNew()
        Return item.Save()
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", Action._Extract, Action._Excel, Action._Design, Action._TransferOut}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return VELVATIX_TB
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return QDInfoList.GetQDInfoList()
    End Function

    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetQD(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneQD(newId)
    End Function
#End Region

#Region " XML "

    ''' <summary>The query's definition; an id or a description given replaces its own.</summary>
    Public Function ToXElement(Optional ByVal pQdId As String = "", Optional ByVal pDescription As String = "") As XElement
        Return <QD id=<%= If(String.IsNullOrEmpty(pQdId), _qdId, pQdId) %> desc=<%= If(String.IsNullOrEmpty(pDescription), _descriptn, pDescription) %>
                   owner=<%= _owner %> share=<%= _share %> dag=<%= _dag %> original=<%= _originalQdId %> rd=<%= _defaultRdCode %>
                   q0=<%= _analQ0 %> q1=<%= _analQ1 %> q2=<%= _analQ2 %> q3=<%= _analQ3 %> q4=<%= _analQ4 %>
                   q5=<%= _analQ5 %> q6=<%= _analQ6 %> q7=<%= _analQ7 %> q8=<%= _analQ8 %>>
                   <sql><%= _sqlText %></sql>
                   <layout><%= _layout %></layout>
                   <%= _selected.ToXElement("selected") %>
                   <%= _filters.ToXElement("filters") %>
               </QD>
    End Function

    ''' <summary>A query read from its definition, as stored.</summary>
    Public Shared Function FromXElement(ByVal e As XElement) As QD
        Dim item As New QD
        item.ReadXElement(e)
        item.MarkOld()
        Return item
    End Function

    Private Sub ReadXElement(ByVal e As XElement)
        _qdId = If(e.@id, _qdId)
        _descriptn = If(e.@desc, String.Empty)
        _owner = If(e.@owner, String.Empty)
        _share = If(e.@share, "N")
        _dag = If(e.@dag, String.Empty)
        _originalQdId = If(e.@original, String.Empty)
        _defaultRdCode = If(e.@rd, String.Empty)
        _analQ0 = If(e.@q0, String.Empty) : _analQ1 = If(e.@q1, String.Empty) : _analQ2 = If(e.@q2, String.Empty)
        _analQ3 = If(e.@q3, String.Empty) : _analQ4 = If(e.@q4, String.Empty) : _analQ5 = If(e.@q5, String.Empty)
        _analQ6 = If(e.@q6, String.Empty) : _analQ7 = If(e.@q7, String.Empty) : _analQ8 = If(e.@q8, String.Empty)
        _sqlText = If(e.<sql>.Value, String.Empty)
        _layout = If(e.<layout>.Value, String.Empty)
        _selected = Fields.FromXElement(e.<selected>.FirstOrDefault)
        _filters = Fields.FromXElement(e.<filters>.FirstOrDefault)
    End Sub

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public ReadOnly QdId As String
        Public Sub New(ByVal pQdId As String)
            QdId = If(pQdId, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pQdId As String)
        cm.Parameters.AddWithValue("@VELVATIX_DB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
        cm.Parameters.AddWithValue("@KEY_FIELDS", If(pQdId, String.Empty).Trim)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _qdId = criteria.QdId
        _owner = velvatixContext.CurrentUserCode
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>PSM_DATA holds the definition as XML, or the SQL text alone.</summary>
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _qdId = criteria.QdId
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS"
                AddKeyParameters(cm, _DTB, _qdId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        Dim data As String = dr.GetString("PSM_DATA").Trim
                        If data.StartsWith("<QD", StringComparison.Ordinal) Then
                            ReadXElement(XElement.Parse(data))
                            _qdId = dr.GetString("KEY_FIELDS").Trim
                        Else
                            _sqlText = data
                        End If
                        _defaultRdCode = dr.GetString("LOOKUP").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                AddKeyParameters(cm, _DTB, _qdId)
                cm.Parameters.AddWithValue("@LOOKUP", _defaultRdCode)
                cm.Parameters.AddWithValue("@UPDATED", Today.ToString("yyyyMMdd"))
                cm.Parameters.AddWithValue("@PSM_DATA", ToXElement().ToString(SaveOptions.DisableFormatting))
                cm.ExecuteNonQuery()
            End Using
        End Using
        _selected.MarkSaved()
        _filters.MarkSaved()
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_qdId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS"
                AddKeyParameters(cm, _DTB, criteria.QdId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Class
End Namespace
