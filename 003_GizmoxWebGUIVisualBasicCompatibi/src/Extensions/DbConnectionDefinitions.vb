Imports System.Runtime.CompilerServices
Namespace Extensions
''' <summary>
''' Per-connection state, currently only the active transaction. There is one instance per
''' connection, kept in DbConnectionExtension's dictionary.
''' </summary>
Public Class DbConnectionDefinitions
  ''' <summary>
  ''' Transaction
  ''' </summary>
  ''' <remarks>If a transaction is currently active, a new parallel transaction cannot be started until the current transaction is committed.</remarks>
  Private mobjTransaction As Data.Common.DbTransaction
  ''' <summary>
  ''' Uses the same lookup as GetDataTableDefinitions: a reference match, or create and register on
  ''' first use.
  ''' </summary>
  Public Shared Function GetDbConnectionDefinitions(ByVal objDbConnection As System.Data.Common.DbConnection) As DbConnectionDefinitions
    Dim objDefinitions As DbConnectionDefinitions
    Dim blnExists As Boolean = False
    For Each objConnection As System.Data.Common.DbConnection In DbConnectionExtension.mobjDefinitions.Keys
      If objConnection Is objDbConnection Then
        blnExists = True
      End If
    Next
    If blnExists Then
      objDefinitions = DbConnectionExtension.mobjDefinitions(objDbConnection)
    Else
      objDefinitions = New DbConnectionDefinitions
      ' Removing the entry on Disposed also drops the stored transaction reference.
      AddHandler objDbConnection.Disposed, AddressOf objDbConnection_Disposed
      DbConnectionExtension.mobjDefinitions.Add(objDbConnection, objDefinitions)
    End If
    Return objDefinitions
  End Function
  Private Shared Sub objDbConnection_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
    DbConnectionExtension.mobjDefinitions.Remove(sender)
  End Sub
  ''' <summary>
  ''' Transaction
  ''' </summary>
  ''' <remarks>If a transaction is currently active, a new parallel transaction cannot be started until the current transaction is committed.</remarks>
  Public Property Transaction() As System.Data.Common.DbTransaction
    Get
      Return mobjTransaction
    End Get
    Set(ByVal value As Data.Common.DbTransaction)
      ' Nothing here means no transaction is active; Commit and Rollback store Nothing when they
      ' finish.
      mobjTransaction = value
    End Set
  End Property
End Class
End Namespace
