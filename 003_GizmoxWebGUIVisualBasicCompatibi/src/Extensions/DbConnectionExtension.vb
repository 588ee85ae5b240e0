Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' The DbConnection Extension class.
''' </summary>
Public Module DbConnectionExtension
  ''' <summary>
  ''' Dictionary of the DbConnectionDefinitions for all DbConnections
  ''' </summary>
  Friend mobjDefinitions As New System.Collections.Generic.Dictionary(Of Data.Common.DbConnection, DbConnectionDefinitions)
  ''' <summary>
  ''' Executes a SQL statement against the connection and returns the number of rows affected.
  ''' </summary>
  ''' <param name="strCommand">SQL command to execute</param>
  ''' <returns>Number of rows affected.</returns>
  <Extension()> _
  Public Function Execute(ByVal objDbConnection As System.Data.Common.DbConnection, ByVal strCommand As String) As Integer
    Dim objDbCommand As System.Data.Common.DbCommand = objDbConnection.CreateCommand
    objDbCommand.CommandText = strCommand
    Dim objDefinitions As DbConnectionDefinitions = DbConnectionDefinitions.GetDbConnectionDefinitions(objDbConnection)
    ' A command on a connection with a pending transaction must be enlisted in it, or SqlClient
    ' rejects the command.
    If Not objDefinitions.Transaction Is Nothing Then
      objDbCommand.Transaction = objDefinitions.Transaction
    End If
    ' The connection must already be open, because unlike OpenDataTable this method does not open
    ' it.
    Return objDbCommand.ExecuteNonQuery()
  End Function
  ''' <summary>
  ''' Opens a data table filled by the select statement.
  ''' </summary>
  ''' <remarks>If a transaction is currently active, a new parallel transaction cannot be started until the current transaction is committed.</remarks>
  <Extension()> _
  Public Function OpenDataTable(ByVal objDbConnection As System.Data.Common.DbConnection, ByVal strSelect As String, ByVal blnIsUpdatable As Boolean) As System.Data.DataTable
    ' Records whether this call opened the connection, so that only that case closes it again and
    ' a caller's open connection stays open.
    Dim blnClose As Boolean = False
    Dim objDataTable As System.Data.DataTable = Nothing
    Dim objDataAdapter As System.Data.Common.DbDataAdapter = Nothing
    If objDbConnection.State = ConnectionState.Closed Then
      objDbConnection.Open()
      blnClose = True
    End If
    Dim objDefinitions As DbConnectionDefinitions = DbConnectionDefinitions.GetDbConnectionDefinitions(objDbConnection)
    ' Each provider branch attaches the stored transaction to its select command.
    If TypeOf objDbConnection Is System.Data.SqlClient.SqlConnection Then
      Dim objCommand As New System.Data.SqlClient.SqlCommand(strSelect, CType(objDbConnection, System.Data.SqlClient.SqlConnection))
      ' With no active transaction this is Nothing and the command runs without one. A transaction
      ' stored from another provider fails this cast.
      objCommand.Transaction = CType(objDefinitions.Transaction, System.Data.SqlClient.SqlTransaction)
      objDataAdapter = New System.Data.SqlClient.SqlDataAdapter(objCommand)
      If blnIsUpdatable Then
        ' Constructing the builder is enough. It registers with the adapter and derives the
        ' insert, update and delete commands from the select.
        Dim objCommandBuilder As New System.Data.SqlClient.SqlCommandBuilder(CType(objDataAdapter, System.Data.SqlClient.SqlDataAdapter))
      End If
    ElseIf TypeOf objDbConnection Is System.Data.Odbc.OdbcConnection Then
      objDataAdapter = New System.Data.Odbc.OdbcDataAdapter(strSelect, CType(objDbConnection, System.Data.Odbc.OdbcConnection))
      CType(objDataAdapter, System.Data.Odbc.OdbcDataAdapter).SelectCommand.Transaction = CType(objDefinitions.Transaction, System.Data.Odbc.OdbcTransaction)
      If blnIsUpdatable Then
        Dim objCommandBuilder As New System.Data.Odbc.OdbcCommandBuilder(CType(objDataAdapter, System.Data.Odbc.OdbcDataAdapter))
      End If
    ElseIf TypeOf objDbConnection Is System.Data.OleDb.OleDbConnection Then
      objDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSelect, CType(objDbConnection, System.Data.OleDb.OleDbConnection))
      CType(objDataAdapter, System.Data.OleDb.OleDbDataAdapter).SelectCommand.Transaction = CType(objDefinitions.Transaction, System.Data.OleDb.OleDbTransaction)
      If blnIsUpdatable Then
        Dim objCommandBuilder As New System.Data.OleDb.OleDbCommandBuilder(CType(objDataAdapter, System.Data.OleDb.OleDbDataAdapter))
      End If
    Else
      If blnClose Then
        objDbConnection.Close()
      End If
      Throw New Exception("Unsupported connection type")
    End If
    Try
      objDataTable = New System.Data.DataTable
      objDataAdapter.Fill(objDataTable)
      ' The pointer moves to the first record only when rows exist; an empty result keeps the
      ' default position.
      If objDataTable.Rows.Count > 0 Then
        objDataTable.AbsolutePosition(1)
      End If
      If blnIsUpdatable Then
        objDataTable.SetDataAdapter(objDataAdapter)
      End If
    Finally
      ' The close runs in Finally, so a failed Fill still returns a connection this call opened to
      ' the closed state.
      If blnClose Then
        objDbConnection.Close()
      End If
    End Try
    ' Set only after a successful fill, since a failed one leaves through the exception.
    objDataTable.Source(strSelect)
    Return objDataTable
  End Function
  ''' <summary>
  ''' Open the data table.
  ''' </summary>
  ''' <remarks>If a transaction is currently active, a new parallel transaction cannot be started until the current transaction is committed.</remarks>
  <Extension()> _
  Public Function OpenDataTable(ByVal objDbConnection As System.Data.Common.DbConnection, ByVal strSelect As String) As System.Data.DataTable
    ' Read-only form: no command builder is made and no adapter is stored on the table.
    Return objDbConnection.OpenDataTable(strSelect, False)
  End Function
  ''' <summary>
  ''' Commits any changes in the current transaction.
  ''' </summary>
  <Extension()> _
  Public Sub CommitTransaction(ByVal objDbConnection As System.Data.Common.DbConnection)
    Dim objDefinitions As DbConnectionDefinitions = DbConnectionDefinitions.GetDbConnectionDefinitions(objDbConnection)
    If Not objDefinitions.Transaction Is Nothing Then
      ' If Commit throws, the transaction stays stored and can still be rolled back.
      objDefinitions.Transaction.Commit()
      objDefinitions.Transaction.Dispose()
      objDefinitions.Transaction = Nothing
    End If
  End Sub
  ''' <summary>
  ''' Cancels any changes in the current transaction.
  ''' </summary>
  <Extension()> _
  Public Sub RollbackTransaction(ByVal objDbConnection As System.Data.Common.DbConnection)
    Dim objDefinitions As DbConnectionDefinitions = DbConnectionDefinitions.GetDbConnectionDefinitions(objDbConnection)
    If Not objDefinitions.Transaction Is Nothing Then
      ' If Rollback throws, the transaction stays stored.
      objDefinitions.Transaction.Rollback()
      objDefinitions.Transaction.Dispose()
      objDefinitions.Transaction = Nothing
    End If
  End Sub
  ''' <summary>
  ''' Sets the current transaction of the connection.
  ''' </summary>
  <Extension()> _
  Public Sub SetTransaction(ByVal objDbConnection As System.Data.Common.DbConnection, ByVal objTransaction As System.Data.Common.DbTransaction)
    Dim objDefinitions As DbConnectionDefinitions = DbConnectionDefinitions.GetDbConnectionDefinitions(objDbConnection)
    ' Replaces any stored transaction without committing or rolling it back. Pass Nothing to clear
    ' it.
    objDefinitions.Transaction = objTransaction
  End Sub
End Module
End Namespace
