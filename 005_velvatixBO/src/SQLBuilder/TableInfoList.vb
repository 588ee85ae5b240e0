Imports Csla
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace SQLBuilder
''' <summary>
''' A source a query may read (QD.AnalQ0): an alive query schema (QDA) or a table of the
''' program's own modules that QDFactory names (codes beginning with _), whose fields are the
''' table's columns and whose source is the table's rows of the current entity.
''' </summary>
<Serializable()> _
Public Class TableInfo
    Inherits ReadOnlyBase(Of TableInfo)

    Private _code As String = String.Empty
    Private _description As String = String.Empty
    Private _connection As String = String.Empty
    Private _table As String = String.Empty
    Private _fieldText As String = String.Empty
    Private _fromText As String = String.Empty
    <NonSerialized()> Private _fields As QDAFields
    <NonSerialized()> Private _sources As QDASources

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    ''' <summary>The connection code (CONInfo) the source is read on; empty: the application's database.</summary>
    Public ReadOnly Property Connection() As String
        Get
            Return _connection
        End Get
    End Property

    Friend ReadOnly Property Fields() As QDAFields
        Get
            If _fields Is Nothing Then
                If _table.Length > 0 AndAlso _fieldText.Length = 0 Then _fieldText = New DBTable(New SimpleInfo With {._Code = _table}, _connection).MySchemaText(_code)
                _fields = QDAFields.Parse(_fieldText, _code)
            End If
            Return _fields
        End Get
    End Property

    Friend ReadOnly Property Sources() As QDASources
        Get
            If _sources Is Nothing Then
                If _table.Length > 0 AndAlso _fromText.Length = 0 Then _fromText = New DBTable(New SimpleInfo With {._Code = _table}, _connection).MySourceText(_code)
                _sources = QDASources.Parse(_fromText)
            End If
            Return _sources
        End Get
    End Property

    ''' <summary>The table, view or SELECT the source's rows come from.</summary>
    Friend Function MainSource() As String
        Dim main As QDASource = Sources.Find(_code)
        If main Is Nothing Then main = Sources.FirstOrDefault(Function(s) Not s.IsLink)
        If main Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Query source {0} has no table"), _code)
        Return main.Lookup
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function FromSchema(ByVal info As QDAInfo) As TableInfo
        Return New TableInfo With {._code = info.SchemaId, ._description = info.Descriptn, ._connection = info.DefaultConn,
                                   ._fieldText = info.FieldText, ._fromText = info.FromText}
    End Function

    Friend Shared Function FromTable(ByVal code As String, ByVal table As String, ByVal description As String) As TableInfo
        Return New TableInfo With {._code = code, ._table = table, ._description = description}
    End Function
End Class

''' <summary>The sources of queries in the current entity, cached until a query schema changes.</summary>
<Serializable()> _
Public Class TableInfoList
    Inherits ReadOnlyListBase(Of TableInfoList, TableInfo)

    Private Shared _list As TableInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetTableInfoList() As TableInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            Dim list As New TableInfoList With {.IsReadOnly = False}
            For Each info As QDAInfo In QDAInfoList.GetQDAInfoList()
                If info.SchemaStatus Then list.Add(TableInfo.FromSchema(info))
            Next
            For Each table In QDFactory.Tables
                list.Add(TableInfo.FromTable(table.Key, table.Value, SatResourceProxy.ResStr(table.Value)))
            Next
            list.IsReadOnly = True
            _DTB = velvatixContext.CurrentBECode
            _list = list
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>Codes match without regard to case; RetInfo gets the source found.</summary>
    Public Shared Function ContainsCode(ByVal pCode As String, Optional ByRef RetInfo As TableInfo = Nothing) As Boolean
        For Each info As TableInfo In GetTableInfoList()
            If String.Equals(info.Code, If(pCode, String.Empty).Trim, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function
End Class
End Namespace
