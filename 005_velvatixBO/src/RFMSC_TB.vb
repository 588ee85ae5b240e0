''' <summary>
''' Codes kept in the VELVATIX_TB column of velvatix_RFMSC. Each record kind shares that table and
''' is told apart only by this code, so every value must stay distinct and unchanged once rows are
''' saved.
''' </summary>
Public Class RFMSC_TB
    Public Const AdHoc_PO_Address As String = "ADP"
    Public Const AnalysisCategoryMapping As String = "CAM"
    Public Const AnalysisCategory As String = "CAT"
    Public Const Repository As String = "PRT"
    ''' <summary>
    ''' RtfRepository reads and writes through this code while its backup flag is set.
    ''' </summary>
    Public Const RtfTemplateBackup As String = "RTB"
    Public Const RtfTemplateFile As String = "RTF"
    Public Const Layout As String = "LAY"
    Public Const UserTableRecord As String = "UTR"

    Public Const EAM_Definition As String = "EAM"
    Public Const EAM_Label As String = "ZEL"

    Public Const HRM_BusinessDefinition As String = "BDF"

    Public Const LA_LedgerDefinition As String = "LDG"
    Public Const IC_ExtendedDescription As String = "ZIE"

    Public Const IC_MovementDefinition As String = "MVD"
    Public Const IC_MovementExtendedDesc As String = "MDD"
    Public Const IC_MovementPreset As String = "PMP"


    Public Const Sale_Definition As String = "OTD"
    Public Const Sale_Label As String = "ZSL"

    Public Const Gadget_Old As String = "GAD"
    Public Const Gadget_New As String = "GA4"

    Public Const MailComposerDefinition As String = "MCD"
    Public Const MailTemplate As String = "MCT"
    Public Const SMSSender As String = "SMS"

    Public Const SMSDefinition As String = "SMD"
    Public Const SMSTemplate As String = "SMT"
    Public Const Bom_Header As String = "BMH"
    Public Const SystemSettings As String = "SYS"
End Class
