Imports System.Data.SqlClient
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' The database objects the business objects need, from the modules of namespace Schema (one a
''' business namespace): the shared tables and stored procedures (their Tables and Procedures
''' fields, as in Schema.SystemObjects) and those each business entity has of its own (their
''' Tables(entity) and Procedures(entity) functions, as in Schema.EntityObjects). Each is looked up
''' by name and created from its script when missing; an object that exists is left as it is.
''' Every function returns the text of what it installed.
''' </summary>
Public Module DBO

    ''' <summary>
    ''' The shared objects, then those of the current entity and of every entity installed before
    ''' (found by its velvatix_RESOURCES_ table).
    ''' </summary>
    Public Function VerifyingAndRepair_All_DBOs() As String
        Dim msg As String = InstallMissing(Scripts("Tables", Nothing), Scripts("Procedures", Nothing))
        Dim entities As New List(Of String)
        If IsEntity(velvatixContext.CurrentBECode) Then entities.Add(velvatixContext.CurrentBECode)
        For Each row As DataRow In SQLCommander.Extract("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME LIKE 'velvatix!_RESOURCES!_%' ESCAPE '!'", "").Rows
            Dim entity As String = CStr(row(0)).Substring("velvatix_RESOURCES_".Length)
            If Not entities.Contains(entity, StringComparer.OrdinalIgnoreCase) Then entities.Add(entity)
        Next
        For Each entity As String In entities
            msg &= Install_Entity_DBOs_If_Needed(entity)
        Next
        If String.IsNullOrEmpty(msg) Then Return SatResourceProxy.ResStr("All database objects are in place.")
        Return msg
    End Function

    ''' <summary>
    ''' The shared objects and those of the current entity; "***" (no entity chosen) has none.
    ''' </summary>
    Public Function VerifyAndRepair_CurrentEntity() As String
        Dim msg As String = InstallMissing(Scripts("Tables", Nothing), Scripts("Procedures", Nothing))
        If IsEntity(velvatixContext.CurrentBECode) Then msg &= Install_Entity_DBOs_If_Needed(velvatixContext.CurrentBECode)
        Return msg
    End Function

    Public Function Install_Entity_DBOs_If_Needed(ByVal entity As String) As String
        Return InstallMissing(Scripts("Tables", entity), Scripts("Procedures", entity))
    End Function

    ''' <summary>
    ''' The scripts of that name from every Schema module: the shared ones (a field) when entity is
    ''' Nothing, else those of the entity (a function of the entity code).
    ''' </summary>
    Friend Function Scripts(ByVal name As String, ByVal entity As String) As Dictionary(Of String, String)
        Dim all As New Dictionary(Of String, String)
        For Each part As Type In GetType(DBO).Assembly.GetTypes().Where(Function(t) t.Namespace = GetType(DBO).Namespace & ".Schema")
            Dim field = part.GetField(name), method = part.GetMethod(name, {GetType(String)})
            Dim objects As Dictionary(Of String, String) = Nothing
            If entity Is Nothing AndAlso field IsNot Nothing Then objects = field.GetValue(Nothing)
            If entity IsNot Nothing AndAlso method IsNot Nothing Then objects = method.Invoke(Nothing, {entity})
            If objects IsNot Nothing Then
                For Each item In objects
                    all(item.Key) = item.Value
                Next
            End If
        Next
        Return all
    End Function

    Private Function IsEntity(ByVal code As String) As Boolean
        Return Not String.IsNullOrEmpty(code) AndAlso code <> Database.SystemDTB
    End Function

    Private Function InstallMissing(ByVal tables As Dictionary(Of String, String), ByVal procedures As Dictionary(Of String, String)) As String
        Return InstallMissing(tables, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @NAME", "Table {0} installed") &
            InstallMissing(procedures, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.ROUTINES WHERE ROUTINE_TYPE = 'PROCEDURE' AND ROUTINE_NAME = @NAME", "Procedure {0} installed")
    End Function

    ''' <summary>
    ''' Runs the script of each object that the existence query (its name as @NAME) does not find.
    ''' </summary>
    Private Function InstallMissing(ByVal objects As Dictionary(Of String, String), ByVal existsSql As String, ByVal installedMsg As String) As String
        Dim msg As New Text.StringBuilder
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            For Each item In objects
                Using cm As New SqlCommand(existsSql, cn.Connection)
                    cm.Parameters.AddWithValue("@NAME", item.Key)
                    If CInt(cm.ExecuteScalar()) > 0 Then Continue For
                End Using
                SQLCommander.RunInsertUpdate(item.Value, String.Empty)
                msg.AppendLine(String.Format(SatResourceProxy.ResStr(installedMsg), item.Key))
            Next
        End Using
        Return msg.ToString
    End Function

End Module
