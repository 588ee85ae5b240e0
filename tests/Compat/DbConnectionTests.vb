Imports System.Data.SqlClient
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

Namespace Compat
    ''' <summary>
    ''' VB6 connection habits (003 DbConnectionExtension) on Mono's SqlClient and the SQL Server
    ''' stand-in that test.sh starts: Execute, OpenDataTable as a recordset, and a transaction
    ''' set on the connection that Execute joins and RollbackTransaction undoes. (An updatable
    ''' table's write-back waits for the stand-in's base-table metadata that SqlCommandBuilder reads.)
    ''' </summary>
    Public Class DbConnectionTests
        <Fact>
        Public Sub ExecutesOpensAndRollsBack()
            Using cn As New SqlConnection(velvatix.Helper.Database.LanletecConnection)
                cn.Open()
                cn.Execute("DROP TABLE IF EXISTS COMPAT_STAFF")
                cn.Execute("CREATE TABLE COMPAT_STAFF (CODE int NOT NULL PRIMARY KEY, NAME nvarchar(40) NULL)")
                Assert.Equal(2, cn.Execute("INSERT INTO COMPAT_STAFF (CODE, NAME) VALUES (10, 'Anh'), (20, 'Binh')"))

                cn.SetTransaction(cn.BeginTransaction())
                cn.Execute("DELETE FROM COMPAT_STAFF WHERE CODE = 10")
                cn.RollbackTransaction()

                Dim rs = cn.OpenDataTable("SELECT CODE, NAME FROM COMPAT_STAFF ORDER BY CODE")
                Assert.Equal(2, rs.RecordCount())
                Assert.Equal("Anh", rs.CurrentRow()("NAME"))
                Assert.Equal("SELECT CODE, NAME FROM COMPAT_STAFF ORDER BY CODE", rs.Source())
                Assert.Equal(ConnectionState.Open, cn.State)
                cn.Execute("DROP TABLE COMPAT_STAFF")
            End Using
        End Sub
    End Class
End Namespace
