Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO's root objects, in SQL Server's T-SQL, by
    ''' name: user commands (CMD), report definitions (RD), text-box formats (FTB), object templates
    ''' (TPL), business forms (PBF), their actions (PFA) and their documents (PFD). Each row belongs
    ''' to the business entity in its DTB column; each velvatix_X_InsertUpdate procedure inserts
    ''' the row of its key or updates it when it is there.
    ''' </summary>
    Friend Module RootObjects

        ''' <summary>
        ''' The ten parameters a command or a business form asks for: prompt, lookup list, pattern
        ''' and multi-value flag of each.
        ''' </summary>
        Private ReadOnly ParameterColumns As String() =
            Enumerable.Range(1, 10).Select(Function(i) String.Format("P{0} nvarchar(100)", i)).Concat(
            Enumerable.Range(1, 10).Select(Function(i) String.Format("LOOKUP_P{0} nvarchar(50)", i))).Concat(
            Enumerable.Range(1, 10).Select(Function(i) String.Format("REGEX_P{0} nvarchar(250)", i))).Concat(
            Enumerable.Range(1, 10).Select(Function(i) String.Format("P{0}_MULTI_VALUE nvarchar(1)", i))).ToArray

        Private ReadOnly CmdKeys As String() = {"DTB nvarchar(10)", "CMD_ID nvarchar(20)", "CMD_SEQUENCE nvarchar(10)"}
        Private ReadOnly CmdColumns As String() = New String() {
            "DESCRIPTN nvarchar(250)", "CMD_GROUP nvarchar(50)", "CMD_CONTEXT nvarchar(250)", "CALLING_POINT nvarchar(250)",
            "BUTTON_NAME nvarchar(50)", "CMD_TEXT nvarchar(max)", "TEMPLATE nvarchar(250)", "NAME_RANGE nvarchar(250)",
            "SAVE_REPORT nvarchar(20)", "REFRESH_AFTER_RUNNING nvarchar(1)", "DB_CONNECTION nvarchar(250)",
            "MAIL_PROFILE nvarchar(50)", "NOTES nvarchar(max)", "SUSPEND nvarchar(1)", "DAG nvarchar(20)"}.Concat(ParameterColumns).ToArray

        Private ReadOnly RdKeys As String() = {"DTB nvarchar(10)", "REPORT_DEFINITION nvarchar(50)"}
        Private ReadOnly RdColumns As String() = {"DESCRIPTN nvarchar(250)", "LAYOUT_TYPE nvarchar(20)", "OUTPUT_FORMAT nvarchar(1)", "DAG nvarchar(20)"}

        Private ReadOnly FtbKeys As String() = {"DTB nvarchar(10)", "FTB_ID nvarchar(150)"}
        Private ReadOnly FtbColumns As String() = {"MAX_LENGTH int", "WIDTH int", "CHARACTER_CASING nvarchar(1)",
            "FORE_COLOR nvarchar(30)", "BACK_GROUND_COLOR nvarchar(30)", "UPDATE_FORM nvarchar(1)"}

        Private ReadOnly TplKeys As String() = {"DTB nvarchar(10)", "ALIAS_ID nvarchar(20)", "CODE nvarchar(20)"}
        Private ReadOnly TplColumns As String() = {"DESCRIPTN nvarchar(250)", "ID_FORMAT nvarchar(50)", "CURRENT_NO int", "DATA nvarchar(max)"}

        Private ReadOnly PbfKeys As String() = {"DTB nvarchar(10)", "PBF_CODE nvarchar(20)"}
        Private ReadOnly PbfColumns As String() = New String() {
            "DESCRIPTN nvarchar(250)", "PARENT_PBF_CODE nvarchar(20)", "REPORT_TEMPLATE nvarchar(250)", "FORM_FORMAT nvarchar(10)",
            "FORM_RANGE nvarchar(250)", "VALIDATION_RANGE nvarchar(250)", "VISIBLE_SHEETS nvarchar(250)", "RENDER_METHOD nvarchar(20)",
            "PERMISSION_ID nvarchar(250)", "FUNCTION_TREE nvarchar(1)", "HIDE_COMMENTS nvarchar(1)", "SHOW_TABLE_HEADER nvarchar(1)"}.Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("DOC_VALUE{0}_NAME nvarchar(50)", i))).Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("FLAG{0}_NAME nvarchar(50)", i))).Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("REF{0} nvarchar(50)", i))).Concat(
            {"NOTES nvarchar(max)", "DAG nvarchar(20)", "UPDATED datetime", "UPDATED_BY nvarchar(50)"}).Concat(ParameterColumns).ToArray

        Private ReadOnly PfaKeys As String() = {"DTB nvarchar(10)", "PBF_CODE nvarchar(20)", "ACTION_CODE nvarchar(20)"}
        Private ReadOnly PfaColumns As String() = New String() {
            "DESCRIPTN nvarchar(250)", "BUTTON_CMD nvarchar(max)", "CONFIRMATION nvarchar(250)", "FOLLOW_UP_ACTION nvarchar(20)",
            "PERMISSION_ID nvarchar(250)", "VISIBLE_IN nvarchar(1)", "SUSPEND nvarchar(1)", "DAG nvarchar(20)"}.Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("FLAG{0} nvarchar(20)", i))).ToArray

        Private ReadOnly PfdColumns As String() = New String() {
            "DTB nvarchar(10)", "PBF_CODE nvarchar(20)", "REFERENCE nvarchar(50)", "DESCRIPTN nvarchar(250)", "STATUS nvarchar(20)",
            "LOCKED nvarchar(1)"}.Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("DOC_VALUE{0} decimal(18,3)", i))).Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("FLAG{0} nvarchar(20)", i))).Concat(
            Enumerable.Range(1, 5).Select(Function(i) String.Format("REF{0} nvarchar(50)", i))).Concat(
            {"DATA_FORMAT nvarchar(10)", "DATA nvarchar(max)", "UPDATED datetime", "UPDATED_BY nvarchar(50)"}).ToArray

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_CMD", Table("velvatix_CMD", CmdKeys, CmdColumns)},
            {"velvatix_RD", Table("velvatix_RD", RdKeys, RdColumns)},
            {"velvatix_FTB", Table("velvatix_FTB", FtbKeys, FtbColumns)},
            {"velvatix_TPL", Table("velvatix_TPL", TplKeys, TplColumns)},
            {"velvatix_PBF", Table("velvatix_PBF", PbfKeys, PbfColumns)},
            {"velvatix_PFA", Table("velvatix_PFA", PfaKeys, PfaColumns)},
            {"velvatix_PFD", <Script>
CREATE TABLE velvatix_PFD (
    FORM_DATA_ID int IDENTITY(1,1) NOT NULL,
    <%= String.Join(", ", PfdColumns.Select(Function(c) c & " NULL")) %>,
    CONSTRAINT PK_velvatix_PFD PRIMARY KEY (FORM_DATA_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_CMD_InsertUpdate", InsertUpdate("velvatix_CMD_InsertUpdate", "velvatix_CMD", CmdKeys, CmdColumns)},
            {"velvatix_RD_InsertUpdate", InsertUpdate("velvatix_RD_InsertUpdate", "velvatix_RD", RdKeys, RdColumns)},
            {"velvatix_FTB_InsertUpdate", InsertUpdate("velvatix_FTB_InsertUpdate", "velvatix_FTB", FtbKeys, FtbColumns)},
            {"velvatix_PBF_InsertUpdate", InsertUpdate("velvatix_PBF_InsertUpdate", "velvatix_PBF", PbfKeys, PbfColumns)},
            {"velvatix_PFA_InsertUpdate", InsertUpdate("velvatix_PFA_InsertUpdate", "velvatix_PFA", PfaKeys, PfaColumns)},
            {"velvatix_PFD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PFD_InsertUpdate
    @FORM_DATA_ID int OUTPUT, <%= String.Join(", ", PfdColumns.Select(Function(c) "@" & c)) %>
AS
IF EXISTS (SELECT * FROM velvatix_PFD WHERE FORM_DATA_ID = @FORM_DATA_ID)
    UPDATE velvatix_PFD SET <%= String.Join(", ", PfdColumns.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c)))) %>
    WHERE FORM_DATA_ID = @FORM_DATA_ID
ELSE
BEGIN
    INSERT INTO velvatix_PFD (<%= String.Join(", ", PfdColumns.Select(AddressOf ColumnName)) %>)
    VALUES (<%= String.Join(", ", PfdColumns.Select(Function(c) "@" & ColumnName(c))) %>)
    SET @FORM_DATA_ID = @@IDENTITY
END
</Script>.Value}
        }

        ''' <summary>The column's name, the first word of its definition.</summary>
        Private Function ColumnName(ByVal column As String) As String
            Return column.Split(" "c)(0)
        End Function

        Private Function Table(ByVal name As String, ByVal keys As String(), ByVal columns As String()) As String
            Return <Script>
CREATE TABLE <%= name %> (
    <%= String.Join(", ", keys.Select(Function(c) c & " NOT NULL").Concat(columns.Select(Function(c) c & " NULL"))) %>,
    CONSTRAINT PK_<%= name %> PRIMARY KEY (<%= String.Join(", ", keys.Select(AddressOf ColumnName)) %>)
)</Script>.Value
        End Function

        Private Function InsertUpdate(ByVal procedure As String, ByVal table As String, ByVal keys As String(), ByVal columns As String()) As String
            Dim keyMatch As String = String.Join(" AND ", keys.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c))))
            Dim all As String() = keys.Concat(columns).ToArray
            Return <Script>
CREATE PROCEDURE <%= procedure & " " & String.Join(", ", all.Select(Function(c) "@" & c)) %>
AS
IF EXISTS (SELECT * FROM <%= table %> WHERE <%= keyMatch %>)
    UPDATE <%= table %> SET <%= String.Join(", ", columns.Select(Function(c) String.Format("{0} = @{0}", ColumnName(c)))) %>
    WHERE <%= keyMatch %>
ELSE
    INSERT INTO <%= table %> (<%= String.Join(", ", all.Select(AddressOf ColumnName)) %>)
    VALUES (<%= String.Join(", ", all.Select(Function(c) "@" & ColumnName(c))) %>)
</Script>.Value
        End Function

    End Module

End Namespace
