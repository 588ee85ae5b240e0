Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.WF, in SQL Server's T-SQL, by name: workflow
    ''' definitions (WHD), their conditions (WDE), their steps (WDT) and the tasks of the documents
    ''' submitted to them (WFT).
    ''' </summary>
    Friend Module WFObjects

        Private ReadOnly WhdKeys As String() = {"CODE nvarchar(20)"}
        Private ReadOnly WhdColumns As String() = {"DESCRIPTN nvarchar(250)", "PBF_CODE nvarchar(20)", "ENTRY_LOCATION nvarchar(20)"}.Concat(
            Numbered("SUBMIT_ACTION{0} nvarchar(20)", 5)).Concat(Numbered("COMPLETE_ACTION{0} nvarchar(20)", 5)).Concat(
            Numbered("CANCEL_ACTION{0} nvarchar(20)", 5)).Concat({"SUSPEND nvarchar(1)", "DAG nvarchar(20)"}).ToArray

        Private ReadOnly WdeKeys As String() = {"WDE_CODE nvarchar(20)"}
        Private ReadOnly WdeColumns As String() = {"DESCRIPTN nvarchar(250)", "EXPRESSION nvarchar(max)", "WHD nvarchar(20)"}

        Private ReadOnly WdtKeys As String() = {"WF_CODE nvarchar(20)", "WF_STEP nvarchar(20)"}
        Private ReadOnly WdtColumns As String() = {"DESCRIPTN nvarchar(250)", "PROCESS_BY nvarchar(20)", "ASSIGNED_TO nvarchar(20)",
            "IS_STARTING nvarchar(1)", "IS_ENDING nvarchar(1)"}.Concat(Numbered("IF{0} nvarchar(20)", 9)).Concat(
            Numbered("GOTO{0} nvarchar(20)", 9)).Concat(Numbered("RELEASE_CONDITION{0} nvarchar(20)", 5)).Concat(
            Numbered("RELEASE_ACTION{0} nvarchar(20)", 5)).Concat(Numbered("REJECT_ACTION{0} nvarchar(20)", 5)).Concat(
            {"ACTIONS nvarchar(250)", "EDITABLE_AREA nvarchar(250)", "MAIL_PROFILE nvarchar(20)", "APPROVED_MAIL nvarchar(20)",
             "REJECTED_MAIL nvarchar(20)"}).Concat(Numbered("MESSAGE{0} nvarchar(250)", 5)).Concat({"TIME_OUT int"}).Concat(
            Numbered("TIME_OUT{0} int", 4)).Concat({"NOTES nvarchar(max)"}).ToArray

        Private ReadOnly WftColumns As String() = {"WF_CODE nvarchar(20)", "WF_STEP nvarchar(20)", "WORKFLOW_ITEM int",
            "DESCRIPTN nvarchar(250)", "TASK_DATE datetime", "DUE_DATE datetime", "TASK_STATUS nvarchar(20)",
            "PROCESSED_BY nvarchar(50)", "PROCESSED_DATE datetime", "NOTES nvarchar(max)"}.Concat(
            Numbered("EXT_DATE{0} datetime", 4)).Concat({"ASSIGNED_TO nvarchar(50)", "WLO_ID nvarchar(20)",
            "REQUESTED_BY nvarchar(50)", "IMPORTANT nvarchar(1)", "TAGS nvarchar(250)"}).ToArray

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_WHD", Table("velvatix_WHD", WhdKeys, WhdColumns)},
            {"velvatix_WDE", Table("velvatix_WDE", WdeKeys, WdeColumns)},
            {"velvatix_WDT", Table("velvatix_WDT", WdtKeys, WdtColumns)},
            {"velvatix_WFT", IdentityTable("velvatix_WFT", "TASK_ID", WftColumns)}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_WHD_InsertUpdate", InsertUpdate("velvatix_WHD_InsertUpdate", "velvatix_WHD", WhdKeys, WhdColumns)},
            {"velvatix_WDE_InsertUpdate", InsertUpdate("velvatix_WDE_InsertUpdate", "velvatix_WDE", WdeKeys, WdeColumns)},
            {"velvatix_WDT_InsertUpdate", InsertUpdate("velvatix_WDT_InsertUpdate", "velvatix_WDT", WdtKeys, WdtColumns)},
            {"velvatix_WFT_InsertUpdate", IdentityInsertUpdate("velvatix_WFT_InsertUpdate", "velvatix_WFT", "TASK_ID", WftColumns)}
        }

    End Module

End Namespace
