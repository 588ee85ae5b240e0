Imports System.Data.SqlClient
Imports System.Reflection
Imports Csla
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The database (business entity) the user works in. Its code is the client context's DTB, which
''' every business object reads. A user's default entity is kept in INSTALRepository under
''' "DefaultDB:" and the user code, where the Change Database screen stores it.
''' </summary>
Public Module CD

    Private Function DefaultKey() As String
        Return "DefaultDB:" & velvatixContext.CurrentUserCode
    End Function

    ''' <summary>The current user's default entity; empty when none is kept.</summary>
    Public Function GetMyDefaultDatabaseCode() As String
        Return New INSTALRepository().LoadFromRepository(DefaultKey()).Trim
    End Function

    ''' <summary>
    ''' Makes pDbCode the current entity: the cached lists of the one before are dropped, and with
    ''' pKeepAsDefault the code becomes the user's default. Returns a note for the user: empty when
    ''' the entity's own tables are there, else that they are not installed yet (DBO installs them).
    ''' </summary>
    Public Function ChangeDB(ByVal pDbCode As String, ByVal pKeepAsDefault As Boolean) As String
        pDbCode = If(pDbCode, String.Empty).Trim
        If pDbCode.Length = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Database code is empty"))
        ApplicationContext.ClientContext(Database.DTB) = pDbCode
        ApplicationContext.ClientContext(Database.DTBInfo) = Nothing
        InvalidateCache()
        If pKeepAsDefault Then Call New INSTALRepository().SaveToRepository(DefaultKey(), pDbCode, False)

        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As New SqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @NAME", cn.Connection)
                cm.Parameters.AddWithValue("@NAME", "velvatix_RESOURCES_" & pDbCode)
                If CInt(cm.ExecuteScalar()) > 0 Then Return String.Empty
            End Using
        End Using
        Return String.Format(SatResourceProxy.ResStr("The database objects of {0} are not installed yet"), pDbCode)
    End Function

    ''' <summary>
    ''' Drops every cached list of velvatix.BO (each class's shared InvalidateCache), so that the
    ''' next use reads the database again.
    ''' </summary>
    Public Sub InvalidateCache()
        For Each t As Type In GetType(CD).Assembly.GetTypes()
            If t Is GetType(CD) OrElse t.ContainsGenericParameters Then Continue For
            Dim invalidate As MethodInfo = t.GetMethod("InvalidateCache", BindingFlags.Public Or BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
            If invalidate IsNot Nothing Then invalidate.Invoke(Nothing, Nothing)
        Next
    End Sub

End Module
