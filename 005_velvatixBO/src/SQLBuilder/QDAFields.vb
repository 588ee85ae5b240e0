Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' A column a query schema (QDA) offers: Node is the column, Name what the designer shows, Type
''' the field type (Field.FType). A field of type S is a link: its Node is the schema it leads
''' to, joined as the schema's sources say (QDASources.AddLookUpLink).
''' </summary>
<Serializable()> _
Public Class QDAField
    Private _schemaId As String = String.Empty
    Private _node As String = String.Empty
    Private _name As String = String.Empty
    Private _type As String = String.Empty

    Public Sub New(ByVal pSchemaId As String)
        _schemaId = If(pSchemaId, String.Empty)
    End Sub

    Public Property Node() As String
        Get
            Return _node
        End Get
        Set(ByVal value As String)
            _node = If(value, String.Empty).Trim
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = If(value, String.Empty)
        End Set
    End Property

    Public Property Type() As String
        Get
            Return _type
        End Get
        Set(ByVal value As String)
            _type = If(value, String.Empty).Trim
        End Set
    End Property

    Friend ReadOnly Property SchemaId() As String
        Get
            Return _schemaId
        End Get
    End Property

    Public ReadOnly Property IsLink() As Boolean
        Get
            Return _type.Equals("S", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>The field's path in a query: schema\node.</summary>
    Public ReadOnly Property Code() As String
        Get
            Return _schemaId & "\" & _node
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _name
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Code
    End Function
End Class

''' <summary>The fields of a query schema, kept as its FieldText: &lt;fields&gt;&lt;field node name type/&gt;...</summary>
<Serializable()> _
Public Class QDAFields
    Inherits BindingList(Of QDAField)

    Private _schemaId As String = String.Empty

    Public Shared Function Parse(ByVal fieldText As String) As QDAFields
        Return Parse(fieldText, String.Empty)
    End Function

    Friend Shared Function Parse(ByVal fieldText As String, ByVal schemaId As String) As QDAFields
        Dim list As New QDAFields With {._schemaId = schemaId}
        If String.IsNullOrEmpty(If(fieldText, String.Empty).Trim) Then Return list
        Dim root As XElement = XElement.Parse(fieldText)
        If String.IsNullOrEmpty(schemaId) Then schemaId = If(root.@schema, String.Empty)
        list._schemaId = schemaId
        For Each e As XElement In root.Elements("field")
            list.Add(New QDAField(schemaId) With {.Node = e.@node, .Name = e.@name, .Type = e.@type})
        Next
        Return list
    End Function

    Public ReadOnly Property BuildXML() As XElement
        Get
            Dim schema As String = If(Count > 0, Me(0).SchemaId, _schemaId)
            Return <fields schema=<%= schema %>><%= From f In Me Where f.Node.Length > 0 Select <field node=<%= f.Node %> name=<%= f.Name %> type=<%= f.Type %>/> %></fields>
        End Get
    End Property
End Class

''' <summary>
''' A source of a query schema: FromCode is the alias, Lookup the table, view or SELECT it reads.
''' A FromCode parent\child is a link definition: its Lookup is the join condition between
''' [parent] and [child], the aliases of the two schemas.
''' </summary>
<Serializable()> _
Public Class QDASource
    Private _fromCode As String = String.Empty
    Private _lookup As String = String.Empty

    Public Property FromCode() As String
        Get
            Return _fromCode
        End Get
        Set(ByVal value As String)
            _fromCode = If(value, String.Empty).Trim
        End Set
    End Property

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            _lookup = If(value, String.Empty).Trim
        End Set
    End Property

    Public ReadOnly Property IsLink() As Boolean
        Get
            Return Regex.IsMatch(_fromCode, "\\|/")
        End Get
    End Property

    ''' <summary>The source as it stands in a FROM clause: a SELECT goes in parentheses.</summary>
    Friend Shared Function SourceSQL(ByVal lookup As String) As String
        If Regex.IsMatch(lookup, "^\s*SELECT\b", RegexOptions.IgnoreCase) Then Return "(" & lookup & ")"
        Return lookup
    End Function

    ''' <summary>The rows of the source on the connection (empty: the application's database); @DTB is the current entity.</summary>
    Public Function Test(ByVal connection As String) As DataTable
        If IsLink Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Cannot test a link definition"))
        Dim table As New DataTable(_fromCode)
        Using cn As ConnectionManager = If(String.IsNullOrEmpty(connection), ConnectionManager.GetManager(), ConnectionManager.GetManager(connection))
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = String.Format("SELECT * FROM {0} AS [{1}]", SourceSQL(_lookup), _fromCode)
                If Regex.IsMatch(_lookup, "@DTB\b", RegexOptions.IgnoreCase) Then cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
            End Using
        End Using
        Return table
    End Function
End Class

''' <summary>The sources of a query schema, kept as its FromText: &lt;sources&gt;&lt;source code lookup/&gt;...</summary>
<Serializable()> _
Public Class QDASources
    Inherits BindingList(Of QDASource)

    Public Shared Function Parse(ByVal fromText As String) As QDASources
        Dim list As New QDASources
        If String.IsNullOrEmpty(If(fromText, String.Empty).Trim) Then Return list
        For Each e As XElement In XElement.Parse(fromText).Elements("source")
            list.Add(New QDASource With {.FromCode = e.@code, .Lookup = e.@lookup})
        Next
        Return list
    End Function

    Public ReadOnly Property BuildXML() As XElement
        Get
            Return <sources><%= From s In Me Where s.FromCode.Length > 0 Select <source code=<%= s.FromCode %> lookup=<%= s.Lookup %>/> %></sources>
        End Get
    End Property

    ''' <summary>The source of that alias, or Nothing.</summary>
    Friend Function Find(ByVal fromCode As String) As QDASource
        Return Me.FirstOrDefault(Function(s) s.FromCode.Equals(fromCode, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' Joins the schema to a child schema on the pairs of columns (schema's column, child's
    ''' column): the link source schemaId\child, in place of any before.
    ''' </summary>
    Public Sub AddLookUpLink(ByVal schemaId As String, ByVal childSchema As String, ByVal lookupDic As Dictionary(Of String, String))
        If String.IsNullOrEmpty(childSchema) OrElse lookupDic Is Nothing OrElse lookupDic.Count = 0 Then Exit Sub
        Dim code As String = schemaId & "\" & childSchema
        Dim condition As String = String.Join(" AND ", From p In lookupDic Select String.Format("[{0}].[{1}] = [{2}].[{3}]", schemaId, p.Key, childSchema, p.Value))
        Dim existing As QDASource = Find(code)
        If existing Is Nothing Then
            Add(New QDASource With {.FromCode = code, .Lookup = condition})
        Else
            existing.Lookup = condition
        End If
    End Sub
End Class
End Namespace
