Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' A table of a database as the query schema screen takes it in: its columns become the
''' schema's fields (MySchemaText) and the table its source (MySourceText). The connection is a
''' code of CONInfo; empty is the application's database.
''' </summary>
Public Class DBTable
    Protected ReadOnly _info As SimpleInfo
    Protected ReadOnly _connection As String

    Private Const ListSQL As String = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = @TABLE_TYPE AND TABLE_SCHEMA NOT IN ('mysql', 'sys', 'information_schema', 'performance_schema') ORDER BY TABLE_NAME"

    Public Sub New(ByVal info As SimpleInfo, ByVal connection As String)
        _info = info
        _connection = If(connection, String.Empty)
    End Sub

    ''' <summary>The tables of the connection, by name.</summary>
    Public Shared Function GetTableInfos(ByVal connection As String) As List(Of SimpleInfo)
        Return Objects(connection, "BASE TABLE")
    End Function

    Protected Shared Function Objects(ByVal connection As String, ByVal tableType As String) As List(Of SimpleInfo)
        Dim list As New List(Of SimpleInfo)
        Using cn As ConnectionManager = Manager(connection)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = ListSQL
                cm.Parameters.AddWithValue("@TABLE_TYPE", tableType)
                Using dr As SqlDataReader = cm.ExecuteReader()
                    While dr.Read()
                        Dim name As String = dr.GetString(0)
                        list.Add(New SimpleInfo With {._Code = name, ._Description = name})
                    End While
                End Using
            End Using
        End Using
        Return list
    End Function

    Private Shared Function Manager(ByVal connection As String) As ConnectionManager
        If String.IsNullOrEmpty(connection) Then Return ConnectionManager.GetManager()
        Return ConnectionManager.GetManager(CONInfo.Get_Connection(connection))
    End Function

    ''' <summary>The columns of a table or view with their field types (Field.FType), in their order.</summary>
    Friend Shared Function Columns(ByVal tableName As String, ByVal connection As String) As List(Of KeyValuePair(Of String, String))
        Dim list As New List(Of KeyValuePair(Of String, String))
        Using cn As ConnectionManager = Manager(connection)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COLUMN_NAME, DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @TABLE_NAME ORDER BY ORDINAL_POSITION"
                cm.Parameters.AddWithValue("@TABLE_NAME", tableName)
                Using dr As SqlDataReader = cm.ExecuteReader()
                    While dr.Read()
                        list.Add(New KeyValuePair(Of String, String)(dr.GetString(0), FieldType(dr.GetString(1))))
                    End While
                End Using
            End Using
        End Using
        Return list
    End Function

    Private Shared Function FieldType(ByVal dataType As String) As String
        Select Case dataType.ToLower
            Case "nchar", "nvarchar", "ntext" : Return "uni"
            Case "int", "bigint", "smallint", "tinyint", "decimal", "numeric", "money", "smallmoney", "float", "real", "double"
                Return "N"
            Case "datetime", "datetime2", "smalldatetime", "date" : Return "Date"
            Case "uniqueidentifier" : Return "Guid"
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>The schema's fields: each column, named by itself.</summary>
    Public Function MySchemaText(ByVal schemaId As String) As String
        Dim fields As New QDAFields
        For Each column In Columns(_info.Code, _connection)
            fields.Add(New QDAField(schemaId) With {.Node = column.Key, .Name = column.Key, .Type = column.Value})
        Next
        Return fields.BuildXML.ToString
    End Function

    ''' <summary>
    ''' The schema's source: the table; where it has a DTB column the rows of the current entity
    ''' alone, and where it has an LDG column those of the current ledger.
    ''' </summary>
    Public Function MySourceText(ByVal schemaId As String) As String
        Dim lookup As String = _info.Code
        Dim names = Columns(_info.Code, _connection).Select(Function(c) c.Key.ToUpper).ToList
        Dim conditions = {"DTB", "LDG"}.Where(Function(c) names.Contains(c)).Select(Function(c) String.Format("{0} = @{0}", c)).ToList
        If conditions.Count > 0 Then lookup = String.Format("SELECT * FROM {0} WHERE {1}", _info.Code, String.Join(" AND ", conditions))
        Return New QDASources From {New QDASource With {.FromCode = schemaId, .Lookup = lookup}}.BuildXML.ToString
    End Function
End Class

''' <summary>A view of a database, taken in as a table is.</summary>
Public Class DBView
    Inherits DBTable

    Public Sub New(ByVal info As SimpleInfo, ByVal connection As String)
        MyBase.New(info, connection)
    End Sub

    ''' <summary>The views of the connection, by name.</summary>
    Public Shared Function GetViewsInfos(ByVal connection As String) As List(Of SimpleInfo)
        Return Objects(connection, "VIEW")
    End Function
End Class
End Namespace
