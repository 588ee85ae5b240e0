Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression
Imports velvatix.Helper

Namespace ENU
''' <summary>
''' Backup and restore of one business entity's data. A backup is a zip file in the Backup folder
''' of the application folder, named time_ENTITY.zip, holding backup.xml: a DataSet (with its
''' schema) of one table a part of the data, named GROUP|TABLE. The parts are the entity's rows of
''' each shared table that has an entity column (DTB, SUN_DB or VELVATIX_DB) and the whole of the
''' entity's own tables (TABLE names them with {DB} for the entity code). The groups: LDG the ledger
''' definitions, QD the queries, MAIL the mail and SMS definitions (repository rows of those table
''' codes), REF the analysis codes and lookups, BUS the entity's own tables, SYS the rest.
''' </summary>
Public Module BR
    Private Const EntityMark As String = "{DB}"
    Private ReadOnly EntityColumns As String() = {"DTB", "SUN_DB", "VELVATIX_DB"}
    Private ReadOnly ReferenceTables As String() = {"SSRFANV", "SSRFMSC", "velvatix_LOOKUP"}
    Private ReadOnly RepositoryGroups As New Dictionary(Of String, String()) From {
        {"LDG", {RFMSC_TB.LA_LedgerDefinition}},
        {"QD", {"QD"}},
        {"MAIL", {RFMSC_TB.MailComposerDefinition, RFMSC_TB.MailTemplate, RFMSC_TB.SMSSender, RFMSC_TB.SMSDefinition, RFMSC_TB.SMSTemplate}}}

    ''' <summary>
    ''' One part of an entity's data: the rows of Table (a name with {DB} for an entity's own table)
    ''' whose EntityColumn is the entity, narrowed to repository codes when Codes is set (or, for
    ''' SYS, to all other codes).
    ''' </summary>
    Private Class Part
        Public Group As String
        Public Table As String
        Public EntityColumn As String
        Public Codes As String()
        Public OtherCodes As Boolean

        Public ReadOnly Property Name() As String
            Get
                Return Group & "|" & Table
            End Get
        End Property

        ''' <summary>
        ''' The WHERE clause for the entity's rows of this part (and of one ledger when given).
        ''' </summary>
        Public Function Where(ByVal cm As SqlCommand, ByVal entity As String, ByVal ledger As String) As String
            If EntityColumn Is Nothing Then Return String.Empty
            Dim clauses As New List(Of String) From {String.Format("[{0}]=@DB", EntityColumn)}
            cm.Parameters.AddWithValue("@DB", entity)
            If Codes IsNot Nothing Then
                Dim names = Codes.Select(Function(code, i) "@TB" & i).ToList
                For i As Integer = 0 To Codes.Length - 1
                    cm.Parameters.AddWithValue(names(i), Codes(i))
                Next
                clauses.Add(String.Format("VELVATIX_TB {0}IN ({1})", If(OtherCodes, "NOT ", ""), String.Join(", ", names)))
            End If
            If ledger IsNot Nothing Then
                clauses.Add("KEY_FIELDS=@LEDGER")
                cm.Parameters.AddWithValue("@LEDGER", ledger)
            End If
            Return " WHERE " & String.Join(" AND ", clauses)
        End Function
    End Class

    ''' <summary>
    ''' Runs a backup (DB=entity, B=ALL or groups separated by commas) or, when S names a backup
    ''' file, a restore into DB (R=ALL, or groups, where LDGx is ledger x only). Returns what was
    ''' done, a line a table.
    ''' </summary>
    Public Function Launch(ByVal args As List(Of String)) As String
        Dim params As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each arg As String In args
            Dim pos As Integer = arg.IndexOf("="c)
            If pos > 0 Then params(arg.Substring(0, pos).Trim) = arg.Substring(pos + 1).Trim
        Next
        Dim entity As String = If(params.ContainsKey("DB"), params("DB"), String.Empty)
        If String.IsNullOrEmpty(entity) OrElse entity = Database.SystemDTB Then ExceptionThower.BusinessRuleStop("CDUIInvalidDTB")
        If params.ContainsKey("S") Then Return Restore(params("S"), entity, Selection(params, "R"))
        Return Backup(entity, Selection(params, "B"))
    End Function

    ''' <summary>
    ''' The ledgers a backup holds (the keys of its ledger definitions), apart by commas: "A,B".
    ''' A backup holds one entity, so the entity it is restored into does not change them. With no
    ''' backup chosen yet there are none.
    ''' </summary>
    Public Function GetLedgers(ByVal pFile As String, Optional ByVal pDB As String = "") As String
        If String.IsNullOrEmpty(pFile) Then Return String.Empty
        Dim data As DataSet = ReadBackup(pFile)
        Dim ledgers As DataTable = data.Tables("LDG|velvatix_RFMSC")
        If ledgers Is Nothing Then Return String.Empty
        Return String.Join(",", ledgers.Rows.Cast(Of DataRow).Select(Function(row) CStr(row("KEY_FIELDS")).Trim).Distinct)
    End Function

    Private Function Selection(ByVal params As Dictionary(Of String, String), ByVal key As String) As List(Of String)
        If Not params.ContainsKey(key) Then Return New List(Of String)
        Return params(key).Split(","c).Select(Function(g) g.Trim.ToUpper).Where(Function(g) g.Length > 0).ToList
    End Function

    Private Function Selected(ByVal selection As List(Of String), ByVal group As String) As Boolean
        Return selection.Contains("ALL") OrElse selection.Contains(group) OrElse (group = "LDG" AndAlso selection.Any(Function(g) g.StartsWith("LDG")))
    End Function

    Private Function Backup(ByVal entity As String, ByVal selection As List(Of String)) As String
        Dim data As New DataSet("Backup")
        data.ExtendedProperties("DB") = entity
        Dim report As New Text.StringBuilder
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each p As Part In Parts(cn).Where(Function(x) Selected(selection, x.Group))
                Dim table As String = p.Table.Replace(EntityMark, entity)
                If Not TableExists(cn, table) Then Continue For
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = String.Format("SELECT * FROM [{0}]", table) & p.Where(cm, entity, Nothing)
                    Dim rows As New DataTable(p.Name)
                    Using adapter As New SqlDataAdapter(cm)
                        adapter.Fill(rows)
                    End Using
                    data.Tables.Add(rows)
                    report.AppendLine(String.Format("{0} {1}: {2}", p.Group, table, rows.Rows.Count))
                End Using
            Next
        End Using
        Dim folder As String = Path.Combine(FileRepository.GetAppFolder, "Backup")
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, String.Format("{0:yyyyMMddHHmmssfff}_{1}.zip", Now, entity))
        Using zip As ZipArchive = ZipFile.Open(file, ZipArchiveMode.Create)
            Using stream As Stream = zip.CreateEntry("backup.xml").Open()
                data.WriteXml(stream, XmlWriteMode.WriteSchema)
            End Using
        End Using
        Return file & Environment.NewLine & report.ToString
    End Function

    Private Function Restore(ByVal file As String, ByVal entity As String, ByVal selection As List(Of String)) As String
        Dim data As DataSet = ReadBackup(file)
        Dim ledgers = selection.Where(Function(g) g.StartsWith("LDG") AndAlso g.Length > 3).Select(Function(g) g.Substring(3)).ToList
        Dim report As New Text.StringBuilder
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Dim byName As Dictionary(Of String, Part) = Parts(cn).ToDictionary(Function(x) x.Name, StringComparer.OrdinalIgnoreCase)
            For Each rows As DataTable In data.Tables
                Dim p As Part = Nothing
                If Not byName.TryGetValue(rows.TableName, p) OrElse Not Selected(selection, p.Group) Then Continue For
                Dim table As String = p.Table.Replace(EntityMark, entity)
                If Not TableExists(cn, table) Then Continue For
                Dim only As List(Of String) = If(p.Group = "LDG" AndAlso Not selection.Contains("ALL") AndAlso Not selection.Contains("LDG"), ledgers, Nothing)
                For Each ledger As String In If(only, New List(Of String) From {Nothing})
                    Using cm As SqlCommand = cn.Connection.CreateCommand
                        cm.CommandText = String.Format("DELETE FROM [{0}]", table) & p.Where(cm, entity, ledger)
                        cm.ExecuteNonQuery()
                    End Using
                Next
                Dim filled As List(Of String) = RowVersions(cn, table)
                Dim columns = rows.Columns.Cast(Of DataColumn).Where(Function(c) Not filled.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase)).ToList
                Dim count As Integer
                For Each row As DataRow In rows.Rows
                    If only IsNot Nothing AndAlso Not only.Contains(CStr(row("KEY_FIELDS")).Trim) Then Continue For
                    Using cm As SqlCommand = cn.Connection.CreateCommand
                        cm.CommandText = String.Format("INSERT INTO [{0}] ({1}) VALUES ({2})", table,
                            String.Join(", ", columns.Select(Function(c) "[" & c.ColumnName & "]")),
                            String.Join(", ", columns.Select(Function(c, i) "@P" & i)))
                        For i As Integer = 0 To columns.Count - 1
                            Dim value As Object = row(columns(i))
                            If p.EntityColumn IsNot Nothing AndAlso columns(i).ColumnName.Equals(p.EntityColumn, StringComparison.OrdinalIgnoreCase) Then value = entity
                            cm.Parameters.AddWithValue("@P" & i, value)
                        Next
                        cm.ExecuteNonQuery()
                    End Using
                    count += 1
                Next
                report.AppendLine(String.Format("{0} {1}: {2}", p.Group, table, count))
            Next
        End Using
        Return report.ToString
    End Function

    Private Function ReadBackup(ByVal file As String) As DataSet
        If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then ExceptionThower.BusinessRuleStop("Backup file {0} is not found", file)
        Dim data As New DataSet
        Using zip As ZipArchive = ZipFile.OpenRead(file)
            Dim entry As ZipArchiveEntry = zip.GetEntry("backup.xml")
            If entry Is Nothing Then ExceptionThower.BusinessRuleStop("{0} is not a backup file", file)
            Using stream As Stream = entry.Open()
                data.ReadXml(stream, XmlReadMode.ReadSchema)
            End Using
        End Using
        Return data
    End Function

    ''' <summary>
    ''' The parts of an entity's data in this database: the shared tables with an entity column,
    ''' then the entity's own tables of the Schema modules.
    ''' </summary>
    Private Function Parts(ByVal cn As ConnectionManager) As List(Of Part)
        Dim found As New List(Of Part)
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = "SELECT TABLE_NAME, COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE COLUMN_NAME IN (@C0, @C1, @C2) ORDER BY TABLE_NAME"
            For i As Integer = 0 To EntityColumns.Length - 1
                cm.Parameters.AddWithValue("@C" & i, EntityColumns(i))
            Next
            Using dr As SqlDataReader = cm.ExecuteReader
                While dr.Read
                    Dim table As String = dr.GetString(0), column As String = dr.GetString(1)
                    If found.Any(Function(p) p.Table.Equals(table, StringComparison.OrdinalIgnoreCase)) Then Continue While
                    If table.Equals("velvatix_RFMSC", StringComparison.OrdinalIgnoreCase) Then
                        For Each codes In RepositoryGroups
                            found.Add(New Part With {.Group = codes.Key, .Table = table, .EntityColumn = column, .Codes = codes.Value})
                        Next
                        found.Add(New Part With {.Group = "SYS", .Table = table, .EntityColumn = column, .Codes = RepositoryGroups.Values.SelectMany(Function(c) c).ToArray, .OtherCodes = True})
                    Else
                        found.Add(New Part With {.Group = If(ReferenceTables.Contains(table, StringComparer.OrdinalIgnoreCase), "REF", "SYS"), .Table = table, .EntityColumn = column})
                    End If
                End While
            End Using
        End Using
        For Each name As String In DBO.Scripts("Tables", EntityMark).Keys
            found.Add(New Part With {.Group = "BUS", .Table = name})
        Next
        Return found
    End Function

    Private Function TableExists(ByVal cn As ConnectionManager, ByVal table As String) As Boolean
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME=@NAME"
            cm.Parameters.AddWithValue("@NAME", table)
            Return CInt(cm.ExecuteScalar) > 0
        End Using
    End Function

    ''' <summary>
    ''' The row version columns of a table, which the database fills itself.
    ''' </summary>
    Private Function RowVersions(ByVal cn As ConnectionManager, ByVal table As String) As List(Of String)
        Dim names As New List(Of String)
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME=@NAME AND DATA_TYPE IN ('timestamp', 'rowversion')"
            cm.Parameters.AddWithValue("@NAME", table)
            Using dr As SqlDataReader = cm.ExecuteReader
                While dr.Read
                    names.Add(dr.GetString(0))
                End While
            End Using
        End Using
        Return names
    End Function
End Module
End Namespace
