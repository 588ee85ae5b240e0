' Shares one open SqlConnection per connection string within the CSLA local context and counts
' references, so nested Using blocks reuse the same connection. GetManager finds or creates the
' manager under the key "__db:" plus the connection string and adds a reference. Dispose removes
' one reference, and the last one disposes the connection and removes the entry. Both paths run
' under one shared lock.
Imports Csla
Imports System.Collections.Generic
Imports System.Data.SqlClient

Public Class ConnectionManager
    Implements IDisposable

    Private _connection As SqlConnection
    Private _connectionString As String
    Private _refCount As Integer

    Private Shared _lock As New Object

    Public Shared Function GetManager() As ConnectionManager
        Return GetManager(velvatix.Helper.Database.LanletecConnection)
    End Function
    Public Shared Function GetManager(ByVal conn As String) As ConnectionManager

        SyncLock _lock

            Dim _ret As ConnectionManager = Nothing
            ' The lookup and the store both happen inside the lock, so two callers cannot each
            ' create a manager for the same key.
            If ApplicationContext.LocalContext.Contains("__db:" & conn) Then

                _ret = DirectCast(ApplicationContext.LocalContext("__db:" & conn), _
                    ConnectionManager)

            Else

                ' The constructor opens the connection before the manager is stored, so a failed
                ' Open throws here and leaves nothing in the context.
                _ret = New ConnectionManager(conn)
                ApplicationContext.LocalContext("__db:" & conn) = _ret

            End If
            _ret.AddRef()
            Return _ret

        End SyncLock

    End Function

    Private Sub New(ByVal connectionString As String)
        _connectionString = connectionString
        _connection = New SqlConnection
        _connection.ConnectionString = connectionString
        _connection.Open()
    End Sub

    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return _connection
        End Get
    End Property

    Private Sub AddRef()
        _refCount += 1
    End Sub

    Private Sub DeRef()
        SyncLock _lock
            _refCount -= 1
            ' The connection is closed only when the count returns to zero. A later GetManager
            ' with the same string then opens a fresh one.
            If _refCount = 0 Then
                _connection.Dispose()
                ApplicationContext.LocalContext.Remove("__db:" & _connectionString)
            End If
        End SyncLock
    End Sub

#Region " IDisposable Support "

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.DeRef()
    End Sub

#End Region

End Class
