Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.TM, in SQL Server's T-SQL, by name:
    ''' transfer definitions (TMD), their lines (TML) and ratios (TMR), the markers of interfaced
    ''' source rows (TMK), user table definitions (UTD) and their entries (UTE).
    ''' </summary>
    Friend Module TMObjects

        Private ReadOnly Anal As String() = Numbered("ANAL_T{0} nvarchar(100)", 10, 0)

        Private ReadOnly TmdKeys As String() = {"TMD_CODE nvarchar(20)"}
        Private ReadOnly TmdColumns As String() = {"DESCRIPTN nvarchar(250)", "LOOKUP nvarchar(50)", "QD_ID nvarchar(50)", "KEY_COLS nvarchar(100)",
            "EXCLUSION_RULE nvarchar(250)", "FROM_PERIOD nvarchar(7)", "TO_PERIOD nvarchar(7)", "POSTING_LEDGER nvarchar(1)",
            "SOURCE_DTB nvarchar(10)", "SOURCE_LDG nvarchar(1)", "SHRINK nvarchar(1)"}

        Private ReadOnly TmlKeys As String() = {"TMD_CODE nvarchar(20)", "TML_CODE nvarchar(20)"}
        Private ReadOnly TmlColumns As String() = {"DESCRIPTN nvarchar(250)", "SOURCE_CONDITION nvarchar(250)"}.Concat(
            {"JRNAL_TYPE", "JRNAL_SRCE", "TREFERENCE", "PERIOD", "TRANS_DATE", "DUE_DATE", "ACCNT_CODE", "DC", "AMOUNT", "OTHER_AMT",
             "CONV_CODE", "MEMO_AMT", "REPORT_AMT", "CV4_AMT", "CV5_AMT"}.Select(Function(c) c & " nvarchar(100)")).Concat(Anal).Concat(
            {"ASSET_IND nvarchar(100)", "ASSET_CODE nvarchar(100)", "ASSET_SUB nvarchar(100)"}).Concat(Numbered("EXT_DATE{0} nvarchar(100)", 5, 0)).Concat(
            Numbered("EXT_DESC{0} nvarchar(100)", 5, 0)).Concat({"RATIO nvarchar(20)", "RATIO_FILTER nvarchar(100)", "SHRINK nvarchar(1)"}).ToArray

        Private ReadOnly TmrKeys As String() = {"TMR_CODE nvarchar(20)"}
        Private ReadOnly TmrColumns As String() = {"DESCRIPTN nvarchar(250)", "QD_ID nvarchar(50)", "FACTOR nvarchar(50)", "RATIO_FILTER nvarchar(50)",
            "SOURCE_DTB nvarchar(10)", "SOURCE_LDG nvarchar(1)", "TREFERENCE nvarchar(50)", "PERIOD nvarchar(50)", "TRANS_DATE nvarchar(50)",
            "DUE_DATE nvarchar(50)", "ACCNT_CODE nvarchar(50)"}.Concat(Anal).Concat({"COMMENTS nvarchar(max)"}).ToArray

        Private ReadOnly TmkKeys As String() = {"TMD_CODE nvarchar(20)", "KEY_VALUE nvarchar(100)"}
        Private ReadOnly TmkColumns As String() = {"MARKER nvarchar(50)", "REFERENCE nvarchar(50)", "STATUS nvarchar(1)", "UPDATED datetime", "UPDATED_BY nvarchar(50)"}

        Private ReadOnly UtdKeys As String() = {"UTD_CODE nvarchar(20)"}
        Private ReadOnly UtdColumns As String() = {"DESCRIPTN nvarchar(250)", "UTD_SCHEMA nvarchar(max)", "IMPORT_QD_ID nvarchar(50)",
            "ALLOW_INSERT nvarchar(1)", "ALLOW_DELETE nvarchar(1)", "DAG nvarchar(20)"}

        Private ReadOnly UteKeys As String() = {"UTD_CODE nvarchar(20)", "ENTRY_KEYS nvarchar(250)"}
        Private ReadOnly UteColumns As String() = {"DATA nvarchar(max)"}

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_TMD", Table("velvatix_TMD", TmdKeys, TmdColumns)},
            {"velvatix_TML", Table("velvatix_TML", TmlKeys, TmlColumns)},
            {"velvatix_TMR", Table("velvatix_TMR", TmrKeys, TmrColumns)},
            {"velvatix_TMK", Table("velvatix_TMK", TmkKeys, TmkColumns)},
            {"velvatix_UTD", Table("velvatix_UTD", UtdKeys, UtdColumns)},
            {"velvatix_UTE", Table("velvatix_UTE", UteKeys, UteColumns)}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_TMD_InsertUpdate", InsertUpdate("velvatix_TMD_InsertUpdate", "velvatix_TMD", TmdKeys, TmdColumns)},
            {"velvatix_TML_InsertUpdate", InsertUpdate("velvatix_TML_InsertUpdate", "velvatix_TML", TmlKeys, TmlColumns)},
            {"velvatix_TMR_InsertUpdate", InsertUpdate("velvatix_TMR_InsertUpdate", "velvatix_TMR", TmrKeys, TmrColumns)},
            {"velvatix_TMK_InsertUpdate", InsertUpdate("velvatix_TMK_InsertUpdate", "velvatix_TMK", TmkKeys, TmkColumns)},
            {"velvatix_UTD_InsertUpdate", InsertUpdate("velvatix_UTD_InsertUpdate", "velvatix_UTD", UtdKeys, UtdColumns)},
            {"velvatix_UTE_InsertUpdate", InsertUpdate("velvatix_UTE_InsertUpdate", "velvatix_UTE", UteKeys, UteColumns)}
        }

    End Module

End Namespace
