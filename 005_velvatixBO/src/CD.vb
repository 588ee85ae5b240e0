Imports System.Data.SqlClient
Imports System.Reflection
Imports Csla
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The database (business entity) the user works in. Its code is the client context's DTB, which
''' every business object reads; its definition (PS.DBInfo) is the client context's DTBInfo. A
''' user's default entity is kept in INSTALRepository under "DefaultDB:" and the user code, where
''' the Change Database screen stores it; else it is the default entity of the user's group (OG).
''' </summary>
Public Module CD

    Private Function DefaultKey() As String
        Return "DefaultDB:" & velvatixContext.CurrentUserCode
    End Function

    ''' <summary>The current user's default entity, else that of the user's group; empty when neither has one.</summary>
    Public Function GetMyDefaultDatabaseCode() As String
        Dim code As String = New INSTALRepository().LoadFromRepository(DefaultKey()).Trim
        If code.Length > 0 Then Return code
        Return UsrMan.OGInfoList.GetOGInfo(UsrMan.ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId).DefaultEntity.Trim
    End Function

    ''' <summary>
    ''' Makes pDbCode the current entity: the cached lists of the one before are dropped, its
    ''' definition becomes DTBInfo (only its code where the user may not see it or it is not
    ''' defined), with its decimal places, date format and primary budget where it is defined; the
    ''' session's periods become those of its current ledger (LA.BD), and with pKeepAsDefault the
    ''' code becomes the user's default. Returns a note for the user: empty when the entity's own
    ''' tables are there, else that they are not installed yet (DBO installs them).
    ''' </summary>
    Public Function ChangeDB(ByVal pDbCode As String, ByVal pKeepAsDefault As Boolean) As String
        pDbCode = If(pDbCode, String.Empty).Trim
        If pDbCode.Length = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Database code is empty"))
        ApplicationContext.ClientContext(Database.DTB) = pDbCode
        InvalidateCache()
        Dim info As PS.DBInfo = Nothing
        Dim defined As Boolean = PS.DBInfoList.ContainsCode(pDbCode, info)
        ApplicationContext.ClientContext(Database.DTBInfo) = info
        For Each key As String In {Database.Dec, Database.BDec, Database.Format_Date, Database.PRIMARYBUDGET}
            ApplicationContext.ClientContext.Remove(key)
        Next
        If defined Then
            ApplicationContext.ClientContext(Database.Dec) = info.DecimalPlaces
            ApplicationContext.ClientContext(Database.BDec) = info.SunbusinessDecimalPlaces
            ApplicationContext.ClientContext(Database.Format_Date) = info.DateFormat
            ApplicationContext.ClientContext(Database.PRIMARYBUDGET) = info.PrimaryBudget
        End If
        LA.BD.PutPeriodsIntoContext()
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
