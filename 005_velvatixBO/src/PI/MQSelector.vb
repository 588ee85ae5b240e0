Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace PI
''' <summary>
''' The movement references posted, one row a reference (MVMNT_REF, with its first movement type,
''' first and last date and its last line number, LINE_COUNT), for the movement inquiry to pick
''' one from. The table is cached for the process until the entity changes or InvalidateCache is
''' called.
''' </summary>
Public NotInheritable Class MQSelector
    Private Shared _table As DataTable
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
    End Sub

    Public Shared Function GetMQSelector() As DataTable
        SyncLock _lockObj
            If _table Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim table As New DataTable("MQSelector")
                Using cn As ConnectionManager = ConnectionManager.GetManager
                    Using cm As SqlCommand = cn.Connection.CreateCommand
                        cm.CommandText = <Script>
SELECT MVMNT_REF, MIN(MVMNT_TYPE) AS MVMNT_TYPE, MIN(MVMNT_DATE) AS FIRST_DATE, MAX(MVMNT_DATE) AS LAST_DATE,
       MAX(MVMNT_LINE) AS LINE_COUNT
FROM velvatix_PI_ME WHERE DTB = @DTB GROUP BY MVMNT_REF ORDER BY MVMNT_REF</Script>.Value.Trim
                        cm.Parameters.AddWithValue("@DTB", _DTB)
                        Using dr As SqlDataReader = cm.ExecuteReader()
                            table.Load(dr)
                        End Using
                    End Using
                End Using
                _table = table
            End If
            Return _table
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _table = Nothing
        End SyncLock
    End Sub
End Class
End Namespace
