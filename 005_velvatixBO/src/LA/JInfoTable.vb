Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The index of the journals posted to the current ledger of the current entity, one row a journal
''' (JRNAL_NO, JRNAL_TYPE, PERIOD, TREFERENCE, TRANS_DATE, LINE_COUNT, DEBIT, ROUGH, ENTRY_BY), kept
''' until a journal is posted; the journal inquiry moves through it.
''' </summary>
Public NotInheritable Class JInfoTable

    Private Shared _table As DataTable
    Private Shared _key As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetJInfoTable() As DataTable
        Dim key As String = Context.velvatixContext.CurrentBECode & ":" & Context.velvatixContext.CurrentLDG
        SyncLock _lockObj
            If _table Is Nothing OrElse _key <> key Then
                _table = Fetch()
                _key = key
            End If
            Return _table
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        _table = Nothing
    End Sub

    Private Shared Function Numbers() As List(Of Integer)
        Return (From row As DataRow In GetJInfoTable.Rows Select CInt(row("JRNAL_NO"))).ToList
    End Function

    ''' <summary>The first journal after the given number; the number itself when there is none.</summary>
    Public Shared Function NextJournal(ByVal jrnalNo As Integer) As Integer
        Dim later = Numbers.Where(Function(n) n > jrnalNo)
        If later.Any Then Return later.Min
        Return jrnalNo
    End Function

    ''' <summary>The last journal before the given number; the number itself when there is none.</summary>
    Public Shared Function PreviousJournal(ByVal jrnalNo As Integer) As Integer
        Dim earlier = Numbers.Where(Function(n) n < jrnalNo)
        If earlier.Any Then Return earlier.Max
        Return jrnalNo
    End Function

    ''' <summary>The number of the last journal of the ledger, 0 when it has none.</summary>
    Public Shared Function HighestJournal() As Integer
        Return Numbers.DefaultIfEmpty(0).Max
    End Function

    ''' <summary>The number of the first journal of the ledger, 0 when it has none.</summary>
    Public Shared Function LowestJournal() As Integer
        Return Numbers.DefaultIfEmpty(0).Min
    End Function

    Private Shared Function Fetch() As DataTable
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>
                    SELECT JRNAL_NO, MIN(JRNAL_TYPE) AS JRNAL_TYPE, MIN(PERIOD) AS PERIOD, MIN(TREFERENCE) AS TREFERENCE,
                        MIN(TRANS_DATE) AS TRANS_DATE, COUNT(*) AS LINE_COUNT,
                        SUM(CASE WHEN D_C = 'D' THEN AMOUNT ELSE 0 END) AS DEBIT, MAX(ROUGH) AS ROUGH, MIN(ENTRY_BY) AS ENTRY_BY
                    FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG
                    GROUP BY JRNAL_NO ORDER BY JRNAL_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", Context.velvatixContext.CurrentLDG)
                Dim table As New DataTable("JInfoTable")
                Using dr As SqlDataReader = cm.ExecuteReader()
                    table.Load(dr)
                End Using
                Return table
            End Using
        End Using
    End Function

End Class
End Namespace
