Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.PCM, in SQL Server's T-SQL, by name: the
    ''' work breakdown (WBI), budget values (BIV), estimate adjustments (FCA), forecast values (FCV)
    ''' and commitments with their versions (CMM). The labels and the business definition are
    ''' entries of velvatix_RFMSC.
    ''' </summary>
    Friend Module PCMObjects

        ''' <summary>The columns of a budget value, an estimate adjustment and a forecast value.</summary>
        Private ReadOnly ValueColumns As String() = {"WBS_ID nvarchar(100)", "REFERENCE_NO nvarchar(50)", "DESCRIPTN nvarchar(250)",
            "PERIOD nvarchar(7)", "EFFECTIVE_DATE datetime", "AMOUNT decimal(19,4)", "TRANS_AMOUNT decimal(19,4)", "CONV_CODE nvarchar(5)",
            "CONV_RATE decimal(19,4)"}.Concat(Numbered("VALUE{0} decimal(19,4)", 5)).Concat(Numbered("ANAL_B{0} nvarchar(50)", 10, 0)).Concat(
            {"APPR_STATUS nvarchar(20)", "APPR_BY nvarchar(50)", "APPR_DATE datetime", "APPR_NOTES nvarchar(max)"}).ToArray
        Private ReadOnly FcvColumns As String() = ValueColumns.Concat({"FINISH_DATE datetime"}).ToArray

        Private ReadOnly CmmKeys As String() = {"PO_NO nvarchar(20)", "PO_LINE int", "VERSION int"}
        Private ReadOnly CmmColumns As String() = {"BUDGET_CODE nvarchar(50)", "DESCRIPTN nvarchar(250)", "PERIOD nvarchar(7)",
            "TRANS_DATE datetime", "AMOUNT decimal(19,4)", "TRANS_AMOUNT decimal(19,4)", "CONV_CODE nvarchar(5)", "CONV_RATE decimal(19,4)"}.Concat(
            Numbered("VALUE{0} decimal(19,4)", 5)).Concat(Numbered("ANAL_N{0} nvarchar(50)", 10, 0)).Concat(
            {"APPR_STATUS nvarchar(20)", "APPR_BY nvarchar(50)", "APPR_DATE datetime", "APPR_NOTES nvarchar(max)"}).ToArray

        Private ReadOnly WbiKeys As String() = {"WBS_ID nvarchar(100)"}
        Private ReadOnly WbiColumns As String() = {"WBS_CODE nvarchar(50)", "WBS_NAME nvarchar(250)", "WBS_STATUS nvarchar(20)",
            "IS_BDG_ITEM nvarchar(1)", "START_DATE datetime", "FINISH_DATE datetime", "RESP_MANAGER nvarchar(50)"}.Concat(
            Numbered("ANAL_W{0} nvarchar(50)", 10, 0)).Concat({"SUSPEND nvarchar(1)", "DAG nvarchar(20)", "UPDATED datetime"}).ToArray

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_WBI", Table("velvatix_WBI", WbiKeys, WbiColumns)},
            {"velvatix_BIV", IdentityTable("velvatix_BIV", "ID", ValueColumns)},
            {"velvatix_FCA", IdentityTable("velvatix_FCA", "ID", ValueColumns)},
            {"velvatix_FCV", IdentityTable("velvatix_FCV", "ID", FcvColumns)},
            {"velvatix_CMM", Table("velvatix_CMM", CmmKeys, CmmColumns)}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_WBI_InsertUpdate", InsertUpdate("velvatix_WBI_InsertUpdate", "velvatix_WBI", WbiKeys, WbiColumns)},
            {"velvatix_BIV_InsertUpdate", IdentityInsertUpdate("velvatix_BIV_InsertUpdate", "velvatix_BIV", "ID", ValueColumns)},
            {"velvatix_FCA_InsertUpdate", IdentityInsertUpdate("velvatix_FCA_InsertUpdate", "velvatix_FCA", "ID", ValueColumns)},
            {"velvatix_FCV_InsertUpdate", IdentityInsertUpdate("velvatix_FCV_InsertUpdate", "velvatix_FCV", "ID", FcvColumns)},
            {"velvatix_CMM_InsertUpdate", InsertUpdate("velvatix_CMM_InsertUpdate", "velvatix_CMM", CmmKeys, CmmColumns)}
        }

    End Module

End Namespace
