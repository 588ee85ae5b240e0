Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.Mail, in SQL Server's T-SQL, by name:
    ''' mailing definitions (MCD), mail templates (MCT) and the outbox (MSGO). The mail set-up is an
    ''' entry of velvatix_RFMSC.
    ''' </summary>
    Friend Module MailObjects

        Private ReadOnly McdKeys As String() = {"CODE nvarchar(20)"}
        Private ReadOnly McdColumns As String() = {"DESCRIPTN nvarchar(250)", "QD_ID nvarchar(50)", "DATA_RANGE nvarchar(250)",
            "TEMPLATE nvarchar(50)", "TARGET nvarchar(20)", "EMAIL nvarchar(250)", "KEY_COLS nvarchar(100)"}.Concat(
            Numbered("P{0} nvarchar(100)", 20)).Concat({"ATTACHMENT_TYPE nvarchar(10)", "OUTPUT_FOLDER nvarchar(250)",
            "NO_APPROVAL nvarchar(1)", "SUSPEND nvarchar(1)", "DAG nvarchar(20)"}).ToArray

        Private ReadOnly MctKeys As String() = {"TEMPLATE_CODE nvarchar(50)"}
        Private ReadOnly MctColumns As String() = {"DAG nvarchar(20)", "UPDATED datetime", "BODY nvarchar(max)"}

        Private ReadOnly MsgoColumns As String() = {"MSG_TYPE nvarchar(20)", "RECEIPIENT nvarchar(250)", "TITLE nvarchar(250)",
            "BODY nvarchar(max)", "ATTACHMENT nvarchar(250)", "NOTES nvarchar(max)", "MSG_STATUS nvarchar(20)", "CREATE_DATE datetime"}

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_MCD", Table("velvatix_MCD", McdKeys, McdColumns)},
            {"velvatix_MCT", Table("velvatix_MCT", MctKeys, MctColumns)},
            {"velvatix_MSGO", IdentityTable("velvatix_MSGO", "MSG_ID", MsgoColumns)}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_MCD_InsertUpdate", InsertUpdate("velvatix_MCD_InsertUpdate", "velvatix_MCD", McdKeys, McdColumns)},
            {"velvatix_MCT_InsertUpdate", InsertUpdate("velvatix_MCT_InsertUpdate", "velvatix_MCT", MctKeys, MctColumns)},
            {"velvatix_MSGO_InsertUpdate", IdentityInsertUpdate("velvatix_MSGO_InsertUpdate", "velvatix_MSGO", "MSG_ID", MsgoColumns)}
        }

    End Module

End Namespace
