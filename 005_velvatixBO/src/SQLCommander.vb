Imports System.Data.SqlClient

''' <summary>
''' Runs a ready-made SQL text. An empty connection string means the application's own database
''' (through ConnectionManager, so the connection of the current thread is shared); a timeout of 0
''' keeps the default. A database null comes back as 0 or an empty string.
''' </summary>
Public NotInheritable Class SQLCommander

    Private Sub New()
    End Sub

    Private Shared Function Manager(ByVal connection As String) As ConnectionManager
        If String.IsNullOrEmpty(connection) Then Return ConnectionManager.GetManager()
        Return ConnectionManager.GetManager(connection)
    End Function

    Private Shared Function GetScalar(ByVal sqlText As String, ByVal connection As String) As Object
        Using cn As ConnectionManager = Manager(connection)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = sqlText
                Return cm.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns the number of rows the statement changed.
    ''' </summary>
    Public Shared Function RunInsertUpdate(ByVal sqlText As String, ByVal connection As String, Optional ByVal timeout As Integer = 0) As Integer
        Using cn As ConnectionManager = Manager(connection)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = sqlText
                If timeout > 0 Then cm.CommandTimeout = timeout
                Return cm.ExecuteNonQuery()
            End Using
        End Using
    End Function

    Public Shared Function GetScalarInteger(ByVal sqlText As String, ByVal connection As String) As Integer
        Dim value As Object = GetScalar(sqlText, connection)
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0
        Return CInt(value)
    End Function

    Public Shared Function GetScalarString(ByVal sqlText As String, ByVal connection As String) As String
        Dim value As Object = GetScalar(sqlText, connection)
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return String.Empty
        Return value.ToString
    End Function

    Public Shared Function GetScalarDecimal(ByVal sqlText As String, ByVal connection As String) As Decimal
        Dim value As Object = GetScalar(sqlText, connection)
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
        Return CDec(value)
    End Function

    ''' <summary>
    ''' Returns the rows of the query as a table.
    ''' </summary>
    Public Shared Function Extract(ByVal sqlText As String, ByVal connection As String, Optional ByVal timeout As Integer = 0) As DataTable
        Using cn As ConnectionManager = Manager(connection)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = sqlText
                If timeout > 0 Then cm.CommandTimeout = timeout
                Dim table As New DataTable()
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
                Return table
            End Using
        End Using
    End Function
End Class
