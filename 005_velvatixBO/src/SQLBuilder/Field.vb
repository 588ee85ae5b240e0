Imports System.Text.RegularExpressions
Imports Csla
Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' A column of a query: an output (QD.Selected) or a filter (QD.Filters). MyCode is its path,
''' the source's alias then the column, e.g. _ME\ITEM_CODE, or _ME\LO\DESCRIPTN through the link
''' LO of the source _ME; in SQL it is [_ME].[ITEM_CODE]. A path #lookup#\code is a user defined
''' parameter: its value goes to the SQL as @code. An output may be an expression over other
''' paths, a part of the column (SubFieldStart, SubFieldLen) or an aggregate (Agregate). A filter
''' takes the rows between FilterFrom and FilterTo; FilterFrom alone is the value itself, or a
''' pattern with * or %; &lt;ALL&gt; or nothing takes every row.
''' A field of the designer's tree (QDLocalizer) is a chain: MyChild is the next level, TreeCode
''' the path left from this level, MyFamily the path below the source.
''' </summary>
<Serializable()> _
Public Class Field
    Inherits BusinessBase(Of Field)

    Public Const ALL As String = "<ALL>"
    Private Shared ReadOnly _udParameter As New Regex("^#([^#]*)#\\(.+)$")

    Private _myCode As String = String.Empty
    Private _treeCode As String = String.Empty
    Private _myFamily As String = String.Empty
    Private _myChild As Field
    Private _description As String = String.Empty
    Private _fType As String = String.Empty
    Private _isFilter As Boolean
    Private _filterFrom As String = String.Empty
    Private _filterTo As String = String.Empty
    Private _agregate As String = String.Empty
    Private _sort As String = String.Empty
    Private _orderBy As Integer
    Private _subFieldStart As Integer
    Private _subFieldLen As Integer
    Private _expression As String = String.Empty

    ''' <summary>A filter the screen sets (an entity's form, an item...), kept by RemoveNoncriticalFilters.</summary>
    Public _IsFixFilter As Boolean
    ''' <summary>A filter joined with AND even where others of its column are joined with OR; kept by RemoveNoncriticalFilters.</summary>
    Public _forcedAND As Boolean

#Region " Properties "

    Public ReadOnly Property MyCode() As String
        Get
            Return _myCode
        End Get
    End Property

    Public ReadOnly Property FieldID() As String
        Get
            Return _myCode
        End Get
    End Property

    ''' <summary>The column's own code, the last part of the path.</summary>
    Public ReadOnly Property Code() As String
        Get
            Return _myCode.Leaf()
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Code
        End Get
    End Property

    Public ReadOnly Property TreeCode() As String
        Get
            Return _treeCode
        End Get
    End Property

    Public ReadOnly Property MyFamily() As String
        Get
            Return _myFamily
        End Get
    End Property

    Public ReadOnly Property MyChild() As Field
        Get
            Return _myChild
        End Get
    End Property

    Public ReadOnly Property HasChild() As Boolean
        Get
            Return _myChild IsNot Nothing
        End Get
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            SetText(_description, value, "Description")
        End Set
    End Property

    ''' <summary>Empty or uni text, N or N1 a number, SD or SDN a date kept as yyyyMMdd, Date a date and time, SP or SPN a period, Guid, S a link.</summary>
    Public Property FType() As String
        Get
            Return _fType
        End Get
        Set(ByVal value As String)
            SetText(_fType, value, "FType")
        End Set
    End Property

    Public Property IsFilter() As Boolean
        Get
            Return _isFilter
        End Get
        Set(ByVal value As Boolean)
            If _isFilter <> value Then
                _isFilter = value
                PropertyHasChanged("IsFilter")
            End If
        End Set
    End Property

    Public Property FilterFrom() As String
        Get
            Return _filterFrom
        End Get
        Set(ByVal value As String)
            SetText(_filterFrom, value, "FilterFrom")
        End Set
    End Property

    Public Property FilterTo() As String
        Get
            Return _filterTo
        End Get
        Set(ByVal value As String)
            SetText(_filterTo, value, "FilterTo")
        End Set
    End Property

    Public ReadOnly Property FilterFromDBValue() As Object
        Get
            Return DBValueOf(_filterFrom)
        End Get
    End Property

    Public ReadOnly Property FilterToDBValue() As Object
        Get
            Return DBValueOf(_filterTo)
        End Get
    End Property

    ''' <summary>SUM, COUNT, AVG, MAX or MIN; empty for none.</summary>
    Public Property Agregate() As String
        Get
            Return _agregate
        End Get
        Set(ByVal value As String)
            SetText(_agregate, value, "Agregate")
        End Set
    End Property

    ''' <summary>ASC or DESC (A or D) to sort by this output; empty for none.</summary>
    Public Property Sort() As String
        Get
            Return _sort
        End Get
        Set(ByVal value As String)
            SetText(_sort, value, "Sort")
        End Set
    End Property

    ''' <summary>The place of this output among the sorted ones; 0 sorts in the outputs' order after the numbered ones.</summary>
    Public Property OrderBy() As Integer
        Get
            Return _orderBy
        End Get
        Set(ByVal value As Integer)
            If _orderBy <> value Then
                _orderBy = value
                PropertyHasChanged("OrderBy")
            End If
        End Set
    End Property

    Public Property SubFieldStart() As Integer
        Get
            Return _subFieldStart
        End Get
        Set(ByVal value As Integer)
            If _subFieldStart <> value Then
                _subFieldStart = value
                PropertyHasChanged("SubFieldStart")
            End If
        End Set
    End Property

    Public Property SubFieldLen() As Integer
        Get
            Return _subFieldLen
        End Get
        Set(ByVal value As Integer)
            If _subFieldLen <> value Then
                _subFieldLen = value
                PropertyHasChanged("SubFieldLen")
            End If
        End Set
    End Property

    Public Property Expression() As String
        Get
            Return _expression
        End Get
        Set(ByVal value As String)
            SetText(_expression, value, "Expression")
        End Set
    End Property

    Public ReadOnly Property isExpression() As Boolean
        Get
            Return _expression.Trim.Length > 0
        End Get
    End Property

    Public ReadOnly Property isUserDefinedParameter() As Boolean
        Get
            Return _udParameter.IsMatch(_myCode)
        End Get
    End Property

    ''' <summary>The lookup a user defined parameter's values are picked from (#lookup#\code).</summary>
    Public ReadOnly Property UDLookup() As String
        Get
            Return _udParameter.Match(_myCode).Groups(1).Value
        End Get
    End Property

    Private Sub SetText(ByRef field As String, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Equals(value) Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _myCode
    End Function

    ''' <summary>Two fields are one column when their paths are the same (the analyser's tree ticks the outputs of its query so).</summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Return TypeOf obj Is Field AndAlso DirectCast(obj, Field)._myCode = _myCode
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return _myCode.GetHashCode()
    End Function

#End Region

#Region " Methods "

    ''' <summary>The description of a part of the column: "desc (start,len)".</summary>
    Public Sub DecorateDescriptn(ByVal pDescription As String)
        Dim text As String = Regex.Replace(If(pDescription, String.Empty), "\s*\(\d+,\d+\)$", String.Empty)
        If _subFieldStart > 0 AndAlso _subFieldLen > 0 Then text = String.Format("{0} ({1},{2})", text, _subFieldStart, _subFieldLen)
        Description = text
    End Sub

    ''' <summary>Takes the name, type and expression of an expression the builder returned.</summary>
    Public Sub CopyExpression(ByVal source As Field)
        _myCode = source.MyCode
        FType = source.FType
        Expression = source.Expression
        PropertyHasChanged("MyCode")
    End Sub

    ''' <summary>A filter's text as the database holds it: dates as yyyyMMdd, periods as yyyyppp.</summary>
    Friend Function DBValueOf(ByVal text As String) As Object
        If String.IsNullOrEmpty(text) Then Return String.Empty
        Select Case _fType.ToUpper
            Case "SD", "SDN" : Return New SmartDate(text).DBValue
            Case "DATE" : Return New SmartDate(text).DBValueTime
            Case "SP", "SPN" : Return New SmartPeriod(text).DBValue
            Case "N", "N1"
                Dim number As Decimal
                If Decimal.TryParse(text, number) Then Return number
                Return text
            Case Else : Return text
        End Select
    End Function

    ''' <summary>The column in SQL: [alias].[column], an expression, or a part of a text column.</summary>
    Friend Function ColumnSQL() As String
        If isUserDefinedParameter Then Return "@" & Code
        If isExpression Then Return ExpressionSQL(_expression)
        Dim column As String = _myCode.FormatNode()
        If _subFieldStart > 0 AndAlso _subFieldLen > 0 Then
            column = String.Format("SUBSTRING({0}, {1}, {2})", column, _subFieldStart, _subFieldLen)
        End If
        Return column
    End Function

    ''' <summary>An output in SQL, its aggregate applied.</summary>
    Friend Function OutputSQL() As String
        Select Case _agregate.ToUpper
            Case "SUM", "COUNT", "AVG", "MAX", "MIN" : Return String.Format("{0}({1})", _agregate.ToUpper, ColumnSQL())
            Case Else : Return ColumnSQL()
        End Select
    End Function

    ''' <summary>The paths an expression names become columns, and #lookup#\code parameters @code.</summary>
    Friend Shared Function ExpressionSQL(ByVal expression As String) As String
        Dim text As String = Regex.Replace(expression, "#[^#]*#\\(\w+)", "@$1")
        Return Regex.Replace(text, "(?<![\w\]\.@])[A-Za-z_]\w*(\\[A-Za-z_]\w*)+", Function(m) m.Value.FormatNode())
    End Function

    Friend Function ToXElement() As XElement
        Return <f code=<%= _myCode %> tree=<%= _treeCode %> family=<%= _myFamily %> desc=<%= _description %>
                   type=<%= _fType %> isFilter=<%= If(_isFilter, "Y", "N") %> from=<%= _filterFrom %> to=<%= _filterTo %>
                   agregate=<%= _agregate %> sort=<%= _sort %> orderBy=<%= _orderBy %> start=<%= _subFieldStart %>
                   len=<%= _subFieldLen %> expression=<%= _expression %> fixed=<%= If(_IsFixFilter, "Y", "N") %>
                   forcedAnd=<%= If(_forcedAND, "Y", "N") %>/>
    End Function

    Friend Shared Function FromXElement(ByVal e As XElement) As Field
        Dim item As New Field(String.Empty, e.@code, e.@desc, e.@type, e.@isFilter = "Y")
        item._treeCode = If(e.@tree, item._treeCode)
        item._myFamily = If(e.@family, item._myFamily)
        item._filterFrom = If(e.@from, String.Empty)
        item._filterTo = If(e.@to, String.Empty)
        item._agregate = If(e.@agregate, String.Empty)
        item._sort = If(e.@sort, String.Empty)
        Integer.TryParse(e.@orderBy, item._orderBy)
        Integer.TryParse(e.@start, item._subFieldStart)
        Integer.TryParse(e.@len, item._subFieldLen)
        item._expression = If(e.@expression, String.Empty)
        item._IsFixFilter = e.@fixed = "Y"
        item._forcedAND = e.@forcedAnd = "Y"
        item.MarkOld()
        Return item
    End Function

    ''' <summary>A copy to be added to another query, new there.</summary>
    Friend Function Copy() As Field
        Dim item As Field = Clone()
        item._myChild = Nothing
        item.MarkNew()
        Return item
    End Function

    Friend Sub MarkSaved()
        MarkOld()
    End Sub

#End Region

#Region " Factory "

    ''' <summary>
    ''' A field of the path pMyCode; pSource is the source it belongs to, the path's first part
    ''' when empty.
    ''' </summary>
    Public Sub New(ByVal pSource As String, ByVal pMyCode As String, ByVal pDescription As String, Optional ByVal pFType As String = "", Optional ByVal pIsFilter As Boolean = False)
        _myCode = If(pMyCode, String.Empty).Trim
        _treeCode = _myCode
        Dim source As String = If(String.IsNullOrEmpty(pSource), _myCode.Root(), pSource)
        _myFamily = If(_myCode.StartsWith(source & "\"), _myCode.Substring(source.Length + 1), _myCode)
        _description = If(pDescription, String.Empty)
        _fType = If(pFType, String.Empty)
        _isFilter = pIsFilter
    End Sub

    ''' <summary>A level of a tree chain: its tree code and the next level.</summary>
    Friend Shared Function NewLevel(ByVal pMyCode As String, ByVal pTreeCode As String, ByVal pFamily As String, ByVal pDescription As String, ByVal pFType As String, ByVal pChild As Field) As Field
        Dim item As New Field(String.Empty, pMyCode, pDescription, pFType)
        item._treeCode = pTreeCode
        item._myFamily = pFamily
        item._myChild = pChild
        Return item
    End Function

#End Region

End Class

''' <summary>The outputs or the filters of a query, in their order.</summary>
<Serializable()> _
Public Class Fields
    Inherits BusinessListBase(Of Fields, Field)

    Public Sub AddField(ByVal item As Field)
        Add(item)
    End Sub

    Public Sub InsertFieldAt(ByVal index As Integer, ByVal item As Field)
        Insert(Math.Max(0, Math.Min(index, Count)), item)
    End Sub

    ''' <summary>The fields are as stored: nothing new, changed or removed.</summary>
    Friend Sub MarkSaved()
        DeletedList.Clear()
        For Each item As Field In Me
            item.MarkSaved()
        Next
    End Sub

    Friend Function ToXElement(ByVal name As String) As XElement
        Return New XElement(name, Me.Select(Function(f) f.ToXElement()))
    End Function

    Friend Shared Function FromXElement(ByVal e As XElement) As Fields
        Dim list As New Fields
        If e IsNot Nothing Then
            For Each f As XElement In e.Elements("f")
                list.Add(Field.FromXElement(f))
            Next
        End If
        Return list
    End Function
End Class
End Namespace
