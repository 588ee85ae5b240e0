Imports System.Data.SqlClient
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace HR
    ''' <summary>
    ''' Base of the HR tests: business entity HR1 in the client context, a signed-in user TESTER and the
    ''' program's own schema, installed by DBO on the SQL Server stand-in that test.sh starts.
    ''' </summary>
    <Collection("HR")>
    Public MustInherit Class HRDatabaseTest
        Implements IDisposable

        Protected Const Entity As String = "HR1"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Protected Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>
        ''' Empties the tables a test writes, so each starts from nothing, and drops the cached lists of
        ''' velvatix.BO.HR that may still hold their rows.
        ''' </summary>
        Protected Shared Sub Clear(ParamArray tables() As String)
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                For Each table In tables
                    Dim cm As New SqlCommand("DELETE FROM " & table & " WHERE DTB=@DTB", cn)
                    cm.Parameters.AddWithValue("@DTB", Entity)
                    cm.ExecuteNonQuery()
                Next
            End Using
            For Each list In GetType(velvatix.BO.HR.EMP).Assembly.GetTypes().Where(Function(t) t.Namespace = "velvatix.BO.HR")
                Dim invalidate = list.GetMethod("InvalidateCache", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
                If invalidate IsNot Nothing Then invalidate.Invoke(Nothing, Nothing)
            Next
        End Sub
    End Class
End Namespace
