Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace PO
''' <summary>
''' Purchasing's business definition of the current business entity: its current period, which
''' moves on with the ledger's (the new period screen) and dates the orders that name none.
''' </summary>
Public NotInheritable Class POBD
    Private Sub New()
    End Sub

    ''' <summary>Makes the period (text as SmartPeriod reads it, such as 2024005) the current one.</summary>
    Public Shared Sub NewPeriod(ByVal period As String)
        Dim sunPeriod As Integer = SmartPeriod.StringToPeriod(period).toSunPeriod
        If sunPeriod = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not a period"), period)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_POBD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CURRENT_PERIOD", sunPeriod.ToString)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The current period as yyyyppp; empty until NewPeriod has set one.</summary>
    Public Shared Function CurrentPeriod() As String
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT CURRENT_PERIOD FROM velvatix_POBD WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                Return StrUtilities.DNz(cm.ExecuteScalar, String.Empty).Trim
            End Using
        End Using
    End Function
End Class
End Namespace
