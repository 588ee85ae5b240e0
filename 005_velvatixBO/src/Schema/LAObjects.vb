Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.LA, in SQL Server's T-SQL, by name: the ledger
    ''' set-up and reference data, the posted and held journal lines and the posting work table. Every
    ''' table is shared by the business entities and keeps the entity code in its DTB column.
    ''' </summary>
    Friend Module LAObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_LA_BK", <Script>
CREATE TABLE velvatix_LA_BK (
    DTB nvarchar(10) NOT NULL,
    BANK_CODE nvarchar(15) NOT NULL,
    BANK_SEQUENCE nvarchar(5) NOT NULL,
    LOOKUP nvarchar(250) NULL,
    BANK nvarchar(250) NULL,
    BRANCH nvarchar(250) NULL,
    ACC_NAME nvarchar(250) NULL,
    ACC_NUM nvarchar(250) NULL,
    SORT_CODE nvarchar(250) NULL,
    ADDRESS_CODE nvarchar(250) NULL,
    TRANS_REF nvarchar(250) NULL,
    TRANS_LIMIT decimal(19,5) NULL,
    COMMENTS nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_LA_BK PRIMARY KEY (DTB, BANK_CODE, BANK_SEQUENCE)
)</Script>.Value},
            {"velvatix_LA_CA", <Script>
CREATE TABLE velvatix_LA_CA (
    DTB nvarchar(10) NOT NULL,
    ACCNT_CODE nvarchar(15) NOT NULL,
    ACCNT_NAME nvarchar(250) NULL,
    LOOKUP nvarchar(250) NULL,
    ACCNT_TYPE nvarchar(250) NULL,
    BALNCE_OPN nvarchar(250) NULL,
    SUSPEND nvarchar(250) NULL,
    CONV_CODE nvarchar(250) NULL,
    CONV_CNTRL nvarchar(1) NULL,
    DATA_ACCESS_GROUP nvarchar(250) NULL,
    ADD_CODE nvarchar(250) NULL,
    DEF_BANK_CODE nvarchar(250) NULL,
    PAYMNT_TRM nvarchar(250) NULL,
    PAYMNT_DAY int NULL,
    DISC_DAYS int NULL,
    DISCOUNT decimal(19,5) NULL,
    DISC_DAYS2 int NULL,
    DISCOUNT2 decimal(19,5) NULL,
    TAX_CODE nvarchar(250) NULL,
    TRANS_PRES nvarchar(250) NULL,
    ESR_TEMPLATE nvarchar(250) NULL,
    LAST_TRANS nvarchar(8) NULL,
    ANAL_A0 nvarchar(250) NULL,
    ANAL_A1 nvarchar(250) NULL,
    ANAL_A2 nvarchar(250) NULL,
    ANAL_A3 nvarchar(250) NULL,
    ANAL_A4 nvarchar(250) NULL,
    ANAL_A5 nvarchar(250) NULL,
    ANAL_A6 nvarchar(250) NULL,
    ANAL_A7 nvarchar(250) NULL,
    ANAL_A8 nvarchar(250) NULL,
    ANAL_A9 nvarchar(250) NULL,
    REQUIRED_T0 nvarchar(250) NULL,
    REQUIRED_T1 nvarchar(250) NULL,
    REQUIRED_T2 nvarchar(250) NULL,
    REQUIRED_T3 nvarchar(250) NULL,
    REQUIRED_T4 nvarchar(250) NULL,
    REQUIRED_T5 nvarchar(250) NULL,
    REQUIRED_T6 nvarchar(250) NULL,
    REQUIRED_T7 nvarchar(250) NULL,
    REQUIRED_T8 nvarchar(250) NULL,
    REQUIRED_T9 nvarchar(250) NULL,
    COMMENTS nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_LA_CA PRIMARY KEY (DTB, ACCNT_CODE)
)</Script>.Value},
            {"velvatix_LA_CL", <Script>
CREATE TABLE velvatix_LA_CL (
    DTB nvarchar(10) NOT NULL,
    ADB_CODE nvarchar(15) NOT NULL,
    ACCNT_CODE nvarchar(250) NULL,
    ADDRESS1 nvarchar(250) NULL,
    BANK_SUBCODE nvarchar(250) NULL,
    ANAL_C0 nvarchar(250) NULL,
    ANAL_C1 nvarchar(250) NULL,
    ANAL_C2 nvarchar(250) NULL,
    ANAL_C3 nvarchar(250) NULL,
    ANAL_C4 nvarchar(250) NULL,
    ANAL_C5 nvarchar(250) NULL,
    ANAL_C6 nvarchar(250) NULL,
    ANAL_C7 nvarchar(250) NULL,
    ANAL_C8 nvarchar(250) NULL,
    ANAL_C9 nvarchar(250) NULL,
    CRED_LIM_BLOCK nvarchar(1) NULL,
    CREDIT_LIMIT decimal(19,4) NULL,
    CONSTRAINT PK_velvatix_LA_CL PRIMARY KEY (DTB, ADB_CODE)
)</Script>.Value},
            {"velvatix_LA_CN", <Script>
CREATE TABLE velvatix_LA_CN (
    DTB nvarchar(10) NOT NULL,
    CODE nvarchar(5) NOT NULL,
    CONV_NAME nvarchar(250) NULL,
    CURR_NAME nvarchar(250) NULL,
    CURR_UNIT_NAME nvarchar(250) NULL,
    DEC_PLACES int NULL,
    USE_DAILY nvarchar(1) NULL,
    DAY_LIMIT int NULL,
    DEBIT_AC nvarchar(250) NULL,
    GAIN_ACCT_REAL nvarchar(250) NULL,
    LOSS_ACCT_REAL nvarchar(250) NULL,
    NET_ACCT_REAL nvarchar(250) NULL,
    GAIN_ACCT_NON_REAL nvarchar(250) NULL,
    LOSS_ACCT_NON_REAL nvarchar(250) NULL,
    NET_ACCT_NON_REAL nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_CN PRIMARY KEY (DTB, CODE)
)</Script>.Value},
            {"velvatix_LA_CNT", <Script>
CREATE TABLE velvatix_LA_CNT (
    DTB nvarchar(10) NOT NULL,
    CONTACT_ID nvarchar(20) NOT NULL,
    DISPLAY_NAME nvarchar(250) NULL,
    TITLE nvarchar(250) NULL,
    FIRST_NAME nvarchar(250) NULL,
    MIDDLE_NAME nvarchar(250) NULL,
    LAST_NAME nvarchar(250) NULL,
    DEAR_NAME nvarchar(250) NULL,
    CONTACT_TYPE nvarchar(250) NULL,
    COMPANY_ID nvarchar(250) NULL,
    JOB_TITLE nvarchar(250) NULL,
    DEPARTMENT nvarchar(250) NULL,
    OFFICE nvarchar(250) NULL,
    W_PHONE nvarchar(250) NULL,
    W_FAX nvarchar(250) NULL,
    W_EMAIL nvarchar(250) NULL,
    H_PHONE nvarchar(250) NULL,
    H_FAX nvarchar(250) NULL,
    MOBILE nvarchar(250) NULL,
    EMAIL nvarchar(250) NULL,
    IM nvarchar(250) NULL,
    STREET nvarchar(250) NULL,
    TOWN_CITY nvarchar(250) NULL,
    STATE_COUNTRY nvarchar(250) NULL,
    ZIP_POST_CODE nvarchar(250) NULL,
    COUNTRY nvarchar(250) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_LA_CNT PRIMARY KEY (DTB, CONTACT_ID)
)</Script>.Value},
            {"velvatix_LA_CV", <Script>
CREATE TABLE velvatix_LA_CV (
    DTB nvarchar(10) NOT NULL,
    CODE nvarchar(5) NOT NULL,
    PERIOD int NOT NULL,
    FROM_ACCT nvarchar(15) NOT NULL,
    TO_ACCT nvarchar(15) NOT NULL,
    NAME nvarchar(250) NULL,
    OPERATOR nvarchar(250) NULL,
    RATE decimal(19,5) NULL,
    REPORTING_RATE decimal(19,5) NULL,
    GAIN_ACCT_REAL nvarchar(250) NULL,
    LOSS_ACCT_REAL nvarchar(250) NULL,
    NET_ACCT_REAL nvarchar(250) NULL,
    GAIN_ACCT_NON_REAL nvarchar(250) NULL,
    LOSS_ACCT_NON_REAL nvarchar(250) NULL,
    NET_ACCT_NON_REAL nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_CV PRIMARY KEY (DTB, CODE, PERIOD, FROM_ACCT, TO_ACCT)
)</Script>.Value},
            {"velvatix_LA_DC", <Script>
CREATE TABLE velvatix_LA_DC (
    DTB nvarchar(10) NOT NULL,
    CODE nvarchar(5) NOT NULL,
    CONV_DATE nvarchar(8) NOT NULL,
    FROM_ACCT nvarchar(15) NOT NULL,
    TO_ACCT nvarchar(15) NOT NULL,
    NAME nvarchar(250) NULL,
    OPERATOR nvarchar(250) NULL,
    RATE decimal(19,5) NULL,
    GAIN_ACCT_REAL nvarchar(250) NULL,
    LOSS_ACCT_REAL nvarchar(250) NULL,
    NET_ACCT_REAL nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_DC PRIMARY KEY (DTB, CODE, CONV_DATE, FROM_ACCT, TO_ACCT)
)</Script>.Value},
            {"velvatix_LA_ESR", <Script>
CREATE TABLE velvatix_LA_ESR (
    DTB nvarchar(10) NOT NULL,
    ACCNT_CODE nvarchar(15) NOT NULL,
    TREFERENCE nvarchar(30) NOT NULL,
    JRNAL_NO int NOT NULL,
    JRNAL_LINE int NOT NULL,
    LEDGER nvarchar(1) NOT NULL,
    EXT_DESCRIPTN1 nvarchar(250) NULL,
    EXT_DESCRIPTN2 nvarchar(250) NULL,
    EXT_DESCRIPTN3 nvarchar(250) NULL,
    EXT_DESCRIPTN4 nvarchar(250) NULL,
    EXT_DESCRIPTN5 nvarchar(250) NULL,
    EXT_DESCRIPTN6 nvarchar(250) NULL,
    SDD_CODE nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_ESR PRIMARY KEY (DTB, ACCNT_CODE, TREFERENCE, JRNAL_NO, JRNAL_LINE, LEDGER)
)</Script>.Value},
            {"velvatix_LA_JD", <Script>
CREATE TABLE velvatix_LA_JD (
    DTB nvarchar(10) NOT NULL,
    JOURNAL_TYPE nvarchar(5) NOT NULL,
    JOURNAL_NAME nvarchar(250) NULL,
    JOURNAL_PRESET_CODE nvarchar(250) NULL,
    T0 nvarchar(250) NULL,
    T1 nvarchar(250) NULL,
    T2 nvarchar(250) NULL,
    T3 nvarchar(250) NULL,
    T4 nvarchar(250) NULL,
    T5 nvarchar(250) NULL,
    T6 nvarchar(250) NULL,
    T7 nvarchar(250) NULL,
    T8 nvarchar(250) NULL,
    T9 nvarchar(250) NULL,
    DESCRIPTION_PER_LINE nvarchar(250) NULL,
    SEQUENCE_CODE nvarchar(250) NULL,
    TREF_SEQUENCE nvarchar(250) NULL,
    CONVERSION nvarchar(1) NULL,
    DUE_DATE_ENTRY nvarchar(1) NULL,
    ASSET_ENTRY nvarchar(1) NULL,
    UNIQUE_REFERENCE nvarchar(1) NULL,
    AUTO_REVERSE nvarchar(1) NULL,
    CREATE_WITHOUT_PAUSE nvarchar(1) NULL,
    SUPPRESS_JOURNAL_ENTRY nvarchar(1) NULL,
    SUPPRESS_JOURNAL_IMPORT nvarchar(1) NULL,
    SUPPRESS_ACCOUNT_ALLOCATION nvarchar(1) NULL,
    DAG nvarchar(250) NULL,
    REPORT_DEFINITION nvarchar(250) NULL,
    EXTENDED_DESC_TEMPLATE nvarchar(250) NULL,
    EXT_DESC0_NAME nvarchar(250) NULL,
    EXT_DATE0_NAME nvarchar(250) NULL,
    MEMO_AMT_NAME nvarchar(250) NULL,
    CONV_CODE_NAME nvarchar(250) NULL,
    CONV_RATE_NAME nvarchar(250) NULL,
    DUE_DATE_NAME nvarchar(250) NULL,
    OTHER_AMT_NAME nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_JD PRIMARY KEY (DTB, JOURNAL_TYPE)
)</Script>.Value},
            {"velvatix_LA_JP", <Script>
CREATE TABLE velvatix_LA_JP (
    DTB nvarchar(10) NOT NULL,
    JRNAL_TYPE nvarchar(5) NOT NULL,
    LINE_NO int NOT NULL,
    LINE_PROMPT nvarchar(250) NULL,
    ACCNT_CODE nvarchar(250) NULL,
    ACCNT_TYPE1 nvarchar(250) NULL,
    ACCNT_TYPE2 nvarchar(250) NULL,
    SUB_CODE nvarchar(250) NULL,
    DESCRIPTN nvarchar(250) NULL,
    D_C nvarchar(250) NULL,
    AMOUNT decimal(19,5) NULL,
    OTHER_AMT decimal(19,5) NULL,
    BASE_LINE_NO int NULL,
    CONV_CODE nvarchar(250) NULL,
    CONV_RATE decimal(19,5) NULL,
    PERIOD nvarchar(250) NULL,
    TRANS_DATE nvarchar(250) NULL,
    DUE_DATE nvarchar(250) NULL,
    ASSET_CODE nvarchar(250) NULL,
    ANAL_T0 nvarchar(250) NULL,
    ANAL_T1 nvarchar(250) NULL,
    ANAL_T2 nvarchar(250) NULL,
    ANAL_T3 nvarchar(250) NULL,
    ANAL_T4 nvarchar(250) NULL,
    ANAL_T5 nvarchar(250) NULL,
    ANAL_T6 nvarchar(250) NULL,
    ANAL_T7 nvarchar(250) NULL,
    ANAL_T8 nvarchar(250) NULL,
    ANAL_T9 nvarchar(250) NULL,
    FORCE_PRESET nvarchar(1) NULL,
    ONLINE_ALLOC nvarchar(250) NULL,
    V_I_D nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_JP PRIMARY KEY (DTB, JRNAL_TYPE, LINE_NO)
)</Script>.Value},
            {"velvatix_LA_LEX", <Script>
CREATE TABLE velvatix_LA_LEX (
    DTB nvarchar(10) NOT NULL,
    LEDGER nvarchar(1) NOT NULL,
    LEX_EXT_DESC0 nvarchar(250) NULL,
    LEX_EXT_DESC1 nvarchar(250) NULL,
    LEX_EXT_DESC2 nvarchar(250) NULL,
    LEX_EXT_DESC3 nvarchar(250) NULL,
    LEX_EXT_DESC4 nvarchar(250) NULL,
    LEX_EXT_DATE0 nvarchar(250) NULL,
    LEX_EXT_DATE1 nvarchar(250) NULL,
    LEX_EXT_DATE2 nvarchar(250) NULL,
    LEX_EXT_DATE3 nvarchar(250) NULL,
    LEX_EXT_DATE4 nvarchar(250) NULL,
    LEX_DOC_NUMBER1 nvarchar(250) NULL,
    LEX_DOC_NUMBER2 nvarchar(250) NULL,
    LEX_DOC_NUMBER3 nvarchar(250) NULL,
    LEX_DOC_NUMBER4 nvarchar(250) NULL,
    CV4_CONV_CODE nvarchar(250) NULL,
    CV5_CONV_CODE nvarchar(250) NULL,
    VALUE1 nvarchar(250) NULL,
    VALUE2 nvarchar(250) NULL,
    VALUE3 nvarchar(250) NULL,
    VALUE4 nvarchar(250) NULL,
    VALUE5 nvarchar(250) NULL,
    REPORT_CURRENCY nvarchar(250) NULL,
    OTHER_AMOUNT_IS_PIVOT nvarchar(1) NULL,
    ATTACHED_TO_JOURNAL nvarchar(1) NULL,
    RENAME_FILE nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_LA_LEX PRIMARY KEY (DTB, LEDGER)
)</Script>.Value},
            {"velvatix_LA_LI", <Script>
CREATE TABLE velvatix_LA_LI (
    DTB nvarchar(10) NOT NULL,
    LI_CODE nvarchar(10) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    LOOK_UP nvarchar(250) NULL,
    UPDATED nvarchar(8) NULL,
    CONSTRAINT PK_velvatix_LA_LI PRIMARY KEY (DTB, LI_CODE)
)</Script>.Value},
            {"velvatix_LA_LILINE", <Script>
CREATE TABLE velvatix_LA_LILINE (
    DTB nvarchar(10) NOT NULL,
    LI_CODE nvarchar(10) NOT NULL,
    LINE_NO int NOT NULL,
    LOOK_UP nvarchar(250) NULL,
    DESCRIPTN nvarchar(250) NULL,
    ACCNT_CODE nvarchar(250) NULL,
    D_C nvarchar(250) NULL,
    AMOUNT nvarchar(250) NULL,
    OTHER_AMT nvarchar(250) NULL,
    MEMO_AMT nvarchar(250) NULL,
    CONV_CODE nvarchar(250) NULL,
    PERIOD nvarchar(250) NULL,
    TRANS_DATE nvarchar(250) NULL,
    DUE_DATE nvarchar(250) NULL,
    ENTRY_DATE nvarchar(250) NULL,
    JRNAL_TYPE nvarchar(250) NULL,
    JRNAL_SRCE nvarchar(250) NULL,
    TREFERENCE nvarchar(250) NULL,
    ASSET_CODE nvarchar(250) NULL,
    ASSET_IND nvarchar(250) NULL,
    ASSET_SUB nvarchar(250) NULL,
    ANAL_T0 nvarchar(250) NULL,
    ANAL_T1 nvarchar(250) NULL,
    ANAL_T2 nvarchar(250) NULL,
    ANAL_T3 nvarchar(250) NULL,
    ANAL_T4 nvarchar(250) NULL,
    ANAL_T5 nvarchar(250) NULL,
    ANAL_T6 nvarchar(250) NULL,
    ANAL_T7 nvarchar(250) NULL,
    ANAL_T8 nvarchar(250) NULL,
    ANAL_T9 nvarchar(250) NULL,
    EXT_DESC0 nvarchar(250) NULL,
    EXT_DESC1 nvarchar(250) NULL,
    EXT_DESC2 nvarchar(250) NULL,
    EXT_DESC3 nvarchar(250) NULL,
    EXT_DESC4 nvarchar(250) NULL,
    EXT_DATE0 nvarchar(250) NULL,
    EXT_DATE1 nvarchar(250) NULL,
    EXT_DATE2 nvarchar(250) NULL,
    EXT_DATE3 nvarchar(250) NULL,
    EXT_DATE4 nvarchar(250) NULL,
    EXT_DESCRIPTN1 nvarchar(250) NULL,
    EXT_DESCRIPTN2 nvarchar(250) NULL,
    EXT_DESCRIPTN3 nvarchar(250) NULL,
    EXT_DESCRIPTN4 nvarchar(250) NULL,
    EXT_DESCRIPTN5 nvarchar(250) NULL,
    EXT_DESCRIPTN6 nvarchar(250) NULL,
    WORK_SPACE0 nvarchar(250) NULL,
    WORK_SPACE1 nvarchar(250) NULL,
    WORK_SPACE2 nvarchar(250) NULL,
    WORK_SPACE3 nvarchar(250) NULL,
    WORK_SPACE4 nvarchar(250) NULL,
    WORK_SPACE5 nvarchar(250) NULL,
    WORK_SPACE6 nvarchar(250) NULL,
    WORK_SPACE7 nvarchar(250) NULL,
    WORK_SPACE8 nvarchar(250) NULL,
    WORK_SPACE9 nvarchar(250) NULL,
    UPDATED nvarchar(8) NULL,
    CONSTRAINT PK_velvatix_LA_LILINE PRIMARY KEY (DTB, LI_CODE, LINE_NO)
)</Script>.Value},
            {"velvatix_LA_LTN", <Script>
CREATE TABLE velvatix_LA_LTN (
    DTB nvarchar(10) NOT NULL,
    LINE_ID int NOT NULL,
    CTR_NO nvarchar(250) NULL,
    TRANS_TYPE nvarchar(250) NULL,
    TREFERENCE nvarchar(250) NULL,
    DESCRIPTN nvarchar(250) NULL,
    TRANS_DATE nvarchar(8) NULL,
    PAY_DATE nvarchar(8) NULL,
    AMOUNT decimal(19,5) NULL,
    TRANS_AMOUNT decimal(19,5) NULL,
    CONV_CODE nvarchar(250) NULL,
    CONV_RATE decimal(19,5) NULL,
    INTEREST decimal(19,5) NULL,
    INTEREST_DATE nvarchar(8) NULL,
    INTEREST_PRD nvarchar(250) NULL,
    EXT_DATE1 nvarchar(8) NULL,
    EXT_DATE2 nvarchar(8) NULL,
    VALUE1 decimal(19,5) NULL,
    VALUE2 decimal(19,5) NULL,
    VALUE3 decimal(19,5) NULL,
    VALUE4 decimal(19,5) NULL,
    VALUE5 decimal(19,5) NULL,
    NCLT0 nvarchar(250) NULL,
    NCLT1 nvarchar(250) NULL,
    NCLT2 nvarchar(250) NULL,
    NCLT3 nvarchar(250) NULL,
    NCLT4 nvarchar(250) NULL,
    NCLT5 nvarchar(250) NULL,
    NCLT6 nvarchar(250) NULL,
    NCLT7 nvarchar(250) NULL,
    NCLT8 nvarchar(250) NULL,
    NCLT9 nvarchar(250) NULL,
    ENTRY_BY nvarchar(250) NULL,
    ENTRY_DATE nvarchar(8) NULL,
    STATUS nvarchar(250) NULL,
    APPROVED_BY nvarchar(250) NULL,
    APPROVED_DATE nvarchar(8) NULL,
    APPROVAL_NOTES nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_LTN PRIMARY KEY (DTB, LINE_ID)
)</Script>.Value},
            {"velvatix_LA_NA", <Script>
CREATE TABLE velvatix_LA_NA (
    DTB nvarchar(10) NOT NULL,
    ADD_CODE nvarchar(15) NOT NULL,
    LOOKUP nvarchar(250) NULL,
    ADDRESS1 nvarchar(250) NULL,
    ADDRESS2 nvarchar(250) NULL,
    ADDRESS3 nvarchar(250) NULL,
    ADDRESS4 nvarchar(250) NULL,
    ADDRESS5 nvarchar(250) NULL,
    ADDRESS6 nvarchar(250) NULL,
    CONTACT nvarchar(250) NULL,
    TELEPHONE nvarchar(250) NULL,
    TELEX nvarchar(250) NULL,
    E_MAIL nvarchar(250) NULL,
    WEB_PAGE nvarchar(250) NULL,
    COMMENT1 nvarchar(250) NULL,
    COMMENT2 nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_NA PRIMARY KEY (DTB, ADD_CODE)
)</Script>.Value},
            {"velvatix_LA_SDD", <Script>
CREATE TABLE velvatix_LA_SDD (
    DTB nvarchar(10) NOT NULL,
    CODE nvarchar(10) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    SHOW_EXTENDED_LEDGER_INFO nvarchar(1) NULL,
    VCHR_NUM nvarchar(250) NULL,
    DESC1 nvarchar(250) NULL,
    DESC2 nvarchar(250) NULL,
    DESC3 nvarchar(250) NULL,
    DESC4 nvarchar(250) NULL,
    DESC5 nvarchar(250) NULL,
    DESC6 nvarchar(250) NULL,
    EXT_DESC1 nvarchar(250) NULL,
    EXT_DESC2 nvarchar(250) NULL,
    EXT_DESC3 nvarchar(250) NULL,
    EXT_DESC4 nvarchar(250) NULL,
    EXT_DATE1 nvarchar(250) NULL,
    EXT_DATE2 nvarchar(250) NULL,
    EXT_DATE3 nvarchar(250) NULL,
    EXT_DATE4 nvarchar(250) NULL,
    DOC_NUM_PREF1 nvarchar(250) NULL,
    DOC_NUM_PREF2 nvarchar(250) NULL,
    DOC_NUM_PREF3 nvarchar(250) NULL,
    DOC_NUM_PREF4 nvarchar(250) NULL,
    DOC_NUMBER1 nvarchar(250) NULL,
    DOC_NUMBER2 nvarchar(250) NULL,
    DOC_NUMBER3 nvarchar(250) NULL,
    DOC_NUMBER4 nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_SDD PRIMARY KEY (DTB, CODE)
)</Script>.Value},
            {"velvatix_LA_SN", <Script>
CREATE TABLE velvatix_LA_SN (
    DTB nvarchar(10) NOT NULL,
    CODE nvarchar(10) NOT NULL,
    LEDGER nvarchar(1) NOT NULL,
    DESCRIPTION nvarchar(250) NULL,
    FORMAT nvarchar(250) NULL,
    NEXT_NUMBER int NULL,
    AUTO_RESET nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_LA_SN PRIMARY KEY (DTB, CODE, LEDGER)
)</Script>.Value},
            {"velvatix_LA_LEDGER", <Script>
CREATE TABLE velvatix_LA_LEDGER (
    DTB nvarchar(10) NOT NULL,
    LDG nvarchar(1) NOT NULL,
    JRNAL_NO int NOT NULL,
    JRNAL_LINE int NOT NULL,
    ACCNT_CODE nvarchar(250) NULL,
    PERIOD int NULL,
    TRANS_DATE nvarchar(8) NULL,
    DUE_DATE nvarchar(8) NULL,
    JRNAL_TYPE nvarchar(250) NULL,
    JRNAL_SRCE nvarchar(250) NULL,
    TREFERENCE nvarchar(30) NULL,
    DESCRIPTN nvarchar(250) NULL,
    AMOUNT decimal(19,5) NULL,
    D_C nvarchar(250) NULL,
    ALLOCATION nvarchar(250) NULL,
    CONV_CODE nvarchar(250) NULL,
    CONV_RATE decimal(19,5) NULL,
    OTHER_AMT decimal(19,5) NULL,
    REPORT_AMT decimal(19,5) NULL,
    REPORT_RATE decimal(19,5) NULL,
    MEMO_AMT decimal(19,5) NULL,
    ASSET_IND nvarchar(250) NULL,
    ASSET_CODE nvarchar(250) NULL,
    ASSET_SUB nvarchar(250) NULL,
    VCHR_NUM nvarchar(250) NULL,
    ANAL_T0 nvarchar(250) NULL,
    ANAL_T1 nvarchar(250) NULL,
    ANAL_T2 nvarchar(250) NULL,
    ANAL_T3 nvarchar(250) NULL,
    ANAL_T4 nvarchar(250) NULL,
    ANAL_T5 nvarchar(250) NULL,
    ANAL_T6 nvarchar(250) NULL,
    ANAL_T7 nvarchar(250) NULL,
    ANAL_T8 nvarchar(250) NULL,
    ANAL_T9 nvarchar(250) NULL,
    EXT_DESC0 nvarchar(250) NULL,
    EXT_DESC1 nvarchar(250) NULL,
    EXT_DESC2 nvarchar(250) NULL,
    EXT_DESC3 nvarchar(250) NULL,
    EXT_DESC4 nvarchar(250) NULL,
    EXT_DATE0 nvarchar(8) NULL,
    EXT_DATE1 nvarchar(8) NULL,
    EXT_DATE2 nvarchar(8) NULL,
    EXT_DATE3 nvarchar(8) NULL,
    EXT_DATE4 nvarchar(8) NULL,
    DOC_NUM_PREF1 nvarchar(250) NULL,
    DOC_NUM_PREF2 nvarchar(250) NULL,
    DOC_NUM_PREF3 nvarchar(250) NULL,
    DOC_NUM_PREF4 nvarchar(250) NULL,
    DOC_NUMBER1 nvarchar(250) NULL,
    DOC_NUMBER2 nvarchar(250) NULL,
    DOC_NUMBER3 nvarchar(250) NULL,
    DOC_NUMBER4 nvarchar(250) NULL,
    HOLD_FOR nvarchar(1) NULL,
    ROUGH nvarchar(1) NULL,
    ENTRY_BY nvarchar(50) NULL,
    ENTRY_DATE nvarchar(8) NULL,
    CONSTRAINT PK_velvatix_LA_LEDGER PRIMARY KEY (DTB, LDG, JRNAL_NO, JRNAL_LINE)
)</Script>.Value},
            {"velvatix_LA_POSTING", <Script>
CREATE TABLE velvatix_LA_POSTING (
    DTB nvarchar(10) NOT NULL,
    USER_ID nvarchar(50) NOT NULL,
    LDG nvarchar(1) NOT NULL,
    JRNAL_NO int NOT NULL,
    JRNAL_LINE int NOT NULL,
    ACCNT_CODE nvarchar(250) NULL,
    PERIOD int NULL,
    TRANS_DATE nvarchar(8) NULL,
    DUE_DATE nvarchar(8) NULL,
    JRNAL_TYPE nvarchar(250) NULL,
    JRNAL_SRCE nvarchar(250) NULL,
    TREFERENCE nvarchar(30) NULL,
    DESCRIPTN nvarchar(250) NULL,
    AMOUNT decimal(19,5) NULL,
    D_C nvarchar(250) NULL,
    ALLOCATION nvarchar(250) NULL,
    CONV_CODE nvarchar(250) NULL,
    CONV_RATE decimal(19,5) NULL,
    OTHER_AMT decimal(19,5) NULL,
    REPORT_AMT decimal(19,5) NULL,
    REPORT_RATE decimal(19,5) NULL,
    MEMO_AMT decimal(19,5) NULL,
    ASSET_IND nvarchar(250) NULL,
    ASSET_CODE nvarchar(250) NULL,
    ASSET_SUB nvarchar(250) NULL,
    VCHR_NUM nvarchar(250) NULL,
    ANAL_T0 nvarchar(250) NULL,
    ANAL_T1 nvarchar(250) NULL,
    ANAL_T2 nvarchar(250) NULL,
    ANAL_T3 nvarchar(250) NULL,
    ANAL_T4 nvarchar(250) NULL,
    ANAL_T5 nvarchar(250) NULL,
    ANAL_T6 nvarchar(250) NULL,
    ANAL_T7 nvarchar(250) NULL,
    ANAL_T8 nvarchar(250) NULL,
    ANAL_T9 nvarchar(250) NULL,
    EXT_DESC0 nvarchar(250) NULL,
    EXT_DESC1 nvarchar(250) NULL,
    EXT_DESC2 nvarchar(250) NULL,
    EXT_DESC3 nvarchar(250) NULL,
    EXT_DESC4 nvarchar(250) NULL,
    EXT_DATE0 nvarchar(8) NULL,
    EXT_DATE1 nvarchar(8) NULL,
    EXT_DATE2 nvarchar(8) NULL,
    EXT_DATE3 nvarchar(8) NULL,
    EXT_DATE4 nvarchar(8) NULL,
    DOC_NUM_PREF1 nvarchar(250) NULL,
    DOC_NUM_PREF2 nvarchar(250) NULL,
    DOC_NUM_PREF3 nvarchar(250) NULL,
    DOC_NUM_PREF4 nvarchar(250) NULL,
    DOC_NUMBER1 nvarchar(250) NULL,
    DOC_NUMBER2 nvarchar(250) NULL,
    DOC_NUMBER3 nvarchar(250) NULL,
    DOC_NUMBER4 nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LA_POSTING PRIMARY KEY (DTB, USER_ID, JRNAL_LINE)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_BK_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_BK_InsertUpdate
    @DTB nvarchar(10), @BANK_CODE nvarchar(15), @BANK_SEQUENCE nvarchar(5), @LOOKUP nvarchar(250),
    @BANK nvarchar(250), @BRANCH nvarchar(250), @ACC_NAME nvarchar(250), @ACC_NUM nvarchar(250),
    @SORT_CODE nvarchar(250), @ADDRESS_CODE nvarchar(250), @TRANS_REF nvarchar(250),
    @TRANS_LIMIT decimal(19,5), @COMMENTS nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_LA_BK WHERE DTB = @DTB AND BANK_CODE = @BANK_CODE AND BANK_SEQUENCE = @BANK_SEQUENCE)
    UPDATE velvatix_LA_BK SET LOOKUP = @LOOKUP, BANK = @BANK, BRANCH = @BRANCH, ACC_NAME = @ACC_NAME, ACC_NUM = @ACC_NUM,
        SORT_CODE = @SORT_CODE, ADDRESS_CODE = @ADDRESS_CODE, TRANS_REF = @TRANS_REF,
        TRANS_LIMIT = @TRANS_LIMIT, COMMENTS = @COMMENTS
    WHERE DTB = @DTB AND BANK_CODE = @BANK_CODE AND BANK_SEQUENCE = @BANK_SEQUENCE
ELSE
    INSERT INTO velvatix_LA_BK (DTB, BANK_CODE, BANK_SEQUENCE, LOOKUP, BANK, BRANCH, ACC_NAME, ACC_NUM, SORT_CODE,
        ADDRESS_CODE, TRANS_REF, TRANS_LIMIT, COMMENTS)
    VALUES (@DTB, @BANK_CODE, @BANK_SEQUENCE, @LOOKUP, @BANK, @BRANCH, @ACC_NAME, @ACC_NUM, @SORT_CODE,
        @ADDRESS_CODE, @TRANS_REF, @TRANS_LIMIT, @COMMENTS)
</Script>.Value},
            {"velvatix_CA_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CA_InsertUpdate
    @DTB nvarchar(10), @ACCNT_CODE nvarchar(15), @ACCNT_NAME nvarchar(250), @LOOKUP nvarchar(250),
    @ACCNT_TYPE nvarchar(250), @BALNCE_OPN nvarchar(250), @SUSPEND nvarchar(250),
    @CONV_CODE nvarchar(250), @CONV_CNTRL nvarchar(1), @DATA_ACCESS_GROUP nvarchar(250),
    @ADD_CODE nvarchar(250), @DEF_BANK_CODE nvarchar(250), @PAYMNT_TRM nvarchar(250),
    @PAYMNT_DAY int, @DISC_DAYS int, @DISCOUNT decimal(19,5), @DISC_DAYS2 int,
    @DISCOUNT2 decimal(19,5), @TAX_CODE nvarchar(250), @TRANS_PRES nvarchar(250),
    @ESR_TEMPLATE nvarchar(250), @LAST_TRANS nvarchar(8), @ANAL_A0 nvarchar(250),
    @ANAL_A1 nvarchar(250), @ANAL_A2 nvarchar(250), @ANAL_A3 nvarchar(250),
    @ANAL_A4 nvarchar(250), @ANAL_A5 nvarchar(250), @ANAL_A6 nvarchar(250),
    @ANAL_A7 nvarchar(250), @ANAL_A8 nvarchar(250), @ANAL_A9 nvarchar(250),
    @REQUIRED_T0 nvarchar(250), @REQUIRED_T1 nvarchar(250), @REQUIRED_T2 nvarchar(250),
    @REQUIRED_T3 nvarchar(250), @REQUIRED_T4 nvarchar(250), @REQUIRED_T5 nvarchar(250),
    @REQUIRED_T6 nvarchar(250), @REQUIRED_T7 nvarchar(250), @REQUIRED_T8 nvarchar(250),
    @REQUIRED_T9 nvarchar(250), @COMMENTS nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_LA_CA WHERE DTB = @DTB AND ACCNT_CODE = @ACCNT_CODE)
    UPDATE velvatix_LA_CA SET ACCNT_NAME = @ACCNT_NAME, LOOKUP = @LOOKUP, ACCNT_TYPE = @ACCNT_TYPE, BALNCE_OPN = @BALNCE_OPN,
        SUSPEND = @SUSPEND, CONV_CODE = @CONV_CODE, CONV_CNTRL = @CONV_CNTRL,
        DATA_ACCESS_GROUP = @DATA_ACCESS_GROUP, ADD_CODE = @ADD_CODE,
        DEF_BANK_CODE = @DEF_BANK_CODE, PAYMNT_TRM = @PAYMNT_TRM, PAYMNT_DAY = @PAYMNT_DAY,
        DISC_DAYS = @DISC_DAYS, DISCOUNT = @DISCOUNT, DISC_DAYS2 = @DISC_DAYS2,
        DISCOUNT2 = @DISCOUNT2, TAX_CODE = @TAX_CODE, TRANS_PRES = @TRANS_PRES,
        ESR_TEMPLATE = @ESR_TEMPLATE, LAST_TRANS = @LAST_TRANS, ANAL_A0 = @ANAL_A0,
        ANAL_A1 = @ANAL_A1, ANAL_A2 = @ANAL_A2, ANAL_A3 = @ANAL_A3, ANAL_A4 = @ANAL_A4,
        ANAL_A5 = @ANAL_A5, ANAL_A6 = @ANAL_A6, ANAL_A7 = @ANAL_A7, ANAL_A8 = @ANAL_A8,
        ANAL_A9 = @ANAL_A9, REQUIRED_T0 = @REQUIRED_T0, REQUIRED_T1 = @REQUIRED_T1,
        REQUIRED_T2 = @REQUIRED_T2, REQUIRED_T3 = @REQUIRED_T3, REQUIRED_T4 = @REQUIRED_T4,
        REQUIRED_T5 = @REQUIRED_T5, REQUIRED_T6 = @REQUIRED_T6, REQUIRED_T7 = @REQUIRED_T7,
        REQUIRED_T8 = @REQUIRED_T8, REQUIRED_T9 = @REQUIRED_T9, COMMENTS = @COMMENTS
    WHERE DTB = @DTB AND ACCNT_CODE = @ACCNT_CODE
ELSE
    INSERT INTO velvatix_LA_CA (DTB, ACCNT_CODE, ACCNT_NAME, LOOKUP, ACCNT_TYPE, BALNCE_OPN, SUSPEND, CONV_CODE, CONV_CNTRL,
        DATA_ACCESS_GROUP, ADD_CODE, DEF_BANK_CODE, PAYMNT_TRM, PAYMNT_DAY, DISC_DAYS,
        DISCOUNT, DISC_DAYS2, DISCOUNT2, TAX_CODE, TRANS_PRES, ESR_TEMPLATE, LAST_TRANS,
        ANAL_A0, ANAL_A1, ANAL_A2, ANAL_A3, ANAL_A4, ANAL_A5, ANAL_A6, ANAL_A7, ANAL_A8,
        ANAL_A9, REQUIRED_T0, REQUIRED_T1, REQUIRED_T2, REQUIRED_T3, REQUIRED_T4, REQUIRED_T5,
        REQUIRED_T6, REQUIRED_T7, REQUIRED_T8, REQUIRED_T9, COMMENTS)
    VALUES (@DTB, @ACCNT_CODE, @ACCNT_NAME, @LOOKUP, @ACCNT_TYPE, @BALNCE_OPN, @SUSPEND, @CONV_CODE,
        @CONV_CNTRL, @DATA_ACCESS_GROUP, @ADD_CODE, @DEF_BANK_CODE, @PAYMNT_TRM, @PAYMNT_DAY,
        @DISC_DAYS, @DISCOUNT, @DISC_DAYS2, @DISCOUNT2, @TAX_CODE, @TRANS_PRES, @ESR_TEMPLATE,
        @LAST_TRANS, @ANAL_A0, @ANAL_A1, @ANAL_A2, @ANAL_A3, @ANAL_A4, @ANAL_A5, @ANAL_A6,
        @ANAL_A7, @ANAL_A8, @ANAL_A9, @REQUIRED_T0, @REQUIRED_T1, @REQUIRED_T2, @REQUIRED_T3,
        @REQUIRED_T4, @REQUIRED_T5, @REQUIRED_T6, @REQUIRED_T7, @REQUIRED_T8, @REQUIRED_T9,
        @COMMENTS)
</Script>.Value},
            {"velvatix_CL_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CL_InsertUpdate
    @DTB nvarchar(10), @ADB_CODE nvarchar(15), @ACCNT_CODE nvarchar(250), @ADDRESS1 nvarchar(250),
    @BANK_SUBCODE nvarchar(250), @ANAL_C0 nvarchar(250), @ANAL_C1 nvarchar(250),
    @ANAL_C2 nvarchar(250), @ANAL_C3 nvarchar(250), @ANAL_C4 nvarchar(250),
    @ANAL_C5 nvarchar(250), @ANAL_C6 nvarchar(250), @ANAL_C7 nvarchar(250),
    @ANAL_C8 nvarchar(250), @ANAL_C9 nvarchar(250), @CRED_LIM_BLOCK nvarchar(1),
    @CREDIT_LIMIT decimal(19,4)
AS
IF EXISTS (SELECT * FROM velvatix_LA_CL WHERE DTB = @DTB AND ADB_CODE = @ADB_CODE)
    UPDATE velvatix_LA_CL SET ACCNT_CODE = @ACCNT_CODE, ADDRESS1 = @ADDRESS1, BANK_SUBCODE = @BANK_SUBCODE,
        ANAL_C0 = @ANAL_C0, ANAL_C1 = @ANAL_C1, ANAL_C2 = @ANAL_C2, ANAL_C3 = @ANAL_C3,
        ANAL_C4 = @ANAL_C4, ANAL_C5 = @ANAL_C5, ANAL_C6 = @ANAL_C6, ANAL_C7 = @ANAL_C7,
        ANAL_C8 = @ANAL_C8, ANAL_C9 = @ANAL_C9, CRED_LIM_BLOCK = @CRED_LIM_BLOCK, CREDIT_LIMIT = @CREDIT_LIMIT
    WHERE DTB = @DTB AND ADB_CODE = @ADB_CODE
ELSE
    INSERT INTO velvatix_LA_CL (DTB, ADB_CODE, ACCNT_CODE, ADDRESS1, BANK_SUBCODE, ANAL_C0, ANAL_C1, ANAL_C2, ANAL_C3, ANAL_C4,
        ANAL_C5, ANAL_C6, ANAL_C7, ANAL_C8, ANAL_C9, CRED_LIM_BLOCK, CREDIT_LIMIT)
    VALUES (@DTB, @ADB_CODE, @ACCNT_CODE, @ADDRESS1, @BANK_SUBCODE, @ANAL_C0, @ANAL_C1, @ANAL_C2, @ANAL_C3,
        @ANAL_C4, @ANAL_C5, @ANAL_C6, @ANAL_C7, @ANAL_C8, @ANAL_C9, @CRED_LIM_BLOCK, @CREDIT_LIMIT)
</Script>.Value},
            {"velvatix_CN_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CN_InsertUpdate
    @DTB nvarchar(10), @CODE nvarchar(5), @CONV_NAME nvarchar(250), @CURR_NAME nvarchar(250),
    @CURR_UNIT_NAME nvarchar(250), @DEC_PLACES int, @USE_DAILY nvarchar(1), @DAY_LIMIT int,
    @DEBIT_AC nvarchar(250), @GAIN_ACCT_REAL nvarchar(250), @LOSS_ACCT_REAL nvarchar(250),
    @NET_ACCT_REAL nvarchar(250), @GAIN_ACCT_NON_REAL nvarchar(250),
    @LOSS_ACCT_NON_REAL nvarchar(250), @NET_ACCT_NON_REAL nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_CN WHERE DTB = @DTB AND CODE = @CODE)
    UPDATE velvatix_LA_CN SET CONV_NAME = @CONV_NAME, CURR_NAME = @CURR_NAME, CURR_UNIT_NAME = @CURR_UNIT_NAME,
        DEC_PLACES = @DEC_PLACES, USE_DAILY = @USE_DAILY, DAY_LIMIT = @DAY_LIMIT,
        DEBIT_AC = @DEBIT_AC, GAIN_ACCT_REAL = @GAIN_ACCT_REAL,
        LOSS_ACCT_REAL = @LOSS_ACCT_REAL, NET_ACCT_REAL = @NET_ACCT_REAL,
        GAIN_ACCT_NON_REAL = @GAIN_ACCT_NON_REAL, LOSS_ACCT_NON_REAL = @LOSS_ACCT_NON_REAL,
        NET_ACCT_NON_REAL = @NET_ACCT_NON_REAL
    WHERE DTB = @DTB AND CODE = @CODE
ELSE
    INSERT INTO velvatix_LA_CN (DTB, CODE, CONV_NAME, CURR_NAME, CURR_UNIT_NAME, DEC_PLACES, USE_DAILY, DAY_LIMIT, DEBIT_AC,
        GAIN_ACCT_REAL, LOSS_ACCT_REAL, NET_ACCT_REAL, GAIN_ACCT_NON_REAL, LOSS_ACCT_NON_REAL,
        NET_ACCT_NON_REAL)
    VALUES (@DTB, @CODE, @CONV_NAME, @CURR_NAME, @CURR_UNIT_NAME, @DEC_PLACES, @USE_DAILY, @DAY_LIMIT,
        @DEBIT_AC, @GAIN_ACCT_REAL, @LOSS_ACCT_REAL, @NET_ACCT_REAL, @GAIN_ACCT_NON_REAL,
        @LOSS_ACCT_NON_REAL, @NET_ACCT_NON_REAL)
</Script>.Value},
            {"velvatix_CNT_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CNT_InsertUpdate
    @DTB nvarchar(10), @CONTACT_ID nvarchar(20), @DISPLAY_NAME nvarchar(250),
    @TITLE nvarchar(250), @FIRST_NAME nvarchar(250), @MIDDLE_NAME nvarchar(250),
    @LAST_NAME nvarchar(250), @DEAR_NAME nvarchar(250), @CONTACT_TYPE nvarchar(250),
    @COMPANY_ID nvarchar(250), @JOB_TITLE nvarchar(250), @DEPARTMENT nvarchar(250),
    @OFFICE nvarchar(250), @W_PHONE nvarchar(250), @W_FAX nvarchar(250), @W_EMAIL nvarchar(250),
    @H_PHONE nvarchar(250), @H_FAX nvarchar(250), @MOBILE nvarchar(250), @EMAIL nvarchar(250),
    @IM nvarchar(250), @STREET nvarchar(250), @TOWN_CITY nvarchar(250),
    @STATE_COUNTRY nvarchar(250), @ZIP_POST_CODE nvarchar(250), @COUNTRY nvarchar(250),
    @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_LA_CNT WHERE DTB = @DTB AND CONTACT_ID = @CONTACT_ID)
    UPDATE velvatix_LA_CNT SET DISPLAY_NAME = @DISPLAY_NAME, TITLE = @TITLE, FIRST_NAME = @FIRST_NAME,
        MIDDLE_NAME = @MIDDLE_NAME, LAST_NAME = @LAST_NAME, DEAR_NAME = @DEAR_NAME,
        CONTACT_TYPE = @CONTACT_TYPE, COMPANY_ID = @COMPANY_ID, JOB_TITLE = @JOB_TITLE,
        DEPARTMENT = @DEPARTMENT, OFFICE = @OFFICE, W_PHONE = @W_PHONE, W_FAX = @W_FAX,
        W_EMAIL = @W_EMAIL, H_PHONE = @H_PHONE, H_FAX = @H_FAX, MOBILE = @MOBILE,
        EMAIL = @EMAIL, IM = @IM, STREET = @STREET, TOWN_CITY = @TOWN_CITY,
        STATE_COUNTRY = @STATE_COUNTRY, ZIP_POST_CODE = @ZIP_POST_CODE, COUNTRY = @COUNTRY,
        NOTES = @NOTES
    WHERE DTB = @DTB AND CONTACT_ID = @CONTACT_ID
ELSE
    INSERT INTO velvatix_LA_CNT (DTB, CONTACT_ID, DISPLAY_NAME, TITLE, FIRST_NAME, MIDDLE_NAME, LAST_NAME, DEAR_NAME,
        CONTACT_TYPE, COMPANY_ID, JOB_TITLE, DEPARTMENT, OFFICE, W_PHONE, W_FAX, W_EMAIL,
        H_PHONE, H_FAX, MOBILE, EMAIL, IM, STREET, TOWN_CITY, STATE_COUNTRY, ZIP_POST_CODE,
        COUNTRY, NOTES)
    VALUES (@DTB, @CONTACT_ID, @DISPLAY_NAME, @TITLE, @FIRST_NAME, @MIDDLE_NAME, @LAST_NAME, @DEAR_NAME,
        @CONTACT_TYPE, @COMPANY_ID, @JOB_TITLE, @DEPARTMENT, @OFFICE, @W_PHONE, @W_FAX,
        @W_EMAIL, @H_PHONE, @H_FAX, @MOBILE, @EMAIL, @IM, @STREET, @TOWN_CITY, @STATE_COUNTRY,
        @ZIP_POST_CODE, @COUNTRY, @NOTES)
</Script>.Value},
            {"velvatix_CV_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CV_InsertUpdate
    @DTB nvarchar(10), @CODE nvarchar(5), @PERIOD int, @FROM_ACCT nvarchar(15),
    @TO_ACCT nvarchar(15), @NAME nvarchar(250), @OPERATOR nvarchar(250), @RATE decimal(19,5),
    @REPORTING_RATE decimal(19,5), @GAIN_ACCT_REAL nvarchar(250), @LOSS_ACCT_REAL nvarchar(250),
    @NET_ACCT_REAL nvarchar(250), @GAIN_ACCT_NON_REAL nvarchar(250),
    @LOSS_ACCT_NON_REAL nvarchar(250), @NET_ACCT_NON_REAL nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_CV WHERE DTB = @DTB AND CODE = @CODE AND PERIOD = @PERIOD AND FROM_ACCT = @FROM_ACCT AND TO_ACCT = @TO_ACCT)
    UPDATE velvatix_LA_CV SET NAME = @NAME, OPERATOR = @OPERATOR, RATE = @RATE, REPORTING_RATE = @REPORTING_RATE,
        GAIN_ACCT_REAL = @GAIN_ACCT_REAL, LOSS_ACCT_REAL = @LOSS_ACCT_REAL,
        NET_ACCT_REAL = @NET_ACCT_REAL, GAIN_ACCT_NON_REAL = @GAIN_ACCT_NON_REAL,
        LOSS_ACCT_NON_REAL = @LOSS_ACCT_NON_REAL, NET_ACCT_NON_REAL = @NET_ACCT_NON_REAL
    WHERE DTB = @DTB AND CODE = @CODE AND PERIOD = @PERIOD AND FROM_ACCT = @FROM_ACCT AND TO_ACCT = @TO_ACCT
ELSE
    INSERT INTO velvatix_LA_CV (DTB, CODE, PERIOD, FROM_ACCT, TO_ACCT, NAME, OPERATOR, RATE, REPORTING_RATE, GAIN_ACCT_REAL,
        LOSS_ACCT_REAL, NET_ACCT_REAL, GAIN_ACCT_NON_REAL, LOSS_ACCT_NON_REAL,
        NET_ACCT_NON_REAL)
    VALUES (@DTB, @CODE, @PERIOD, @FROM_ACCT, @TO_ACCT, @NAME, @OPERATOR, @RATE, @REPORTING_RATE,
        @GAIN_ACCT_REAL, @LOSS_ACCT_REAL, @NET_ACCT_REAL, @GAIN_ACCT_NON_REAL,
        @LOSS_ACCT_NON_REAL, @NET_ACCT_NON_REAL)
</Script>.Value},
            {"velvatix_DC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DC_InsertUpdate
    @DTB nvarchar(10), @CODE nvarchar(5), @CONV_DATE nvarchar(8), @FROM_ACCT nvarchar(15),
    @TO_ACCT nvarchar(15), @NAME nvarchar(250), @OPERATOR nvarchar(250), @RATE decimal(19,5),
    @GAIN_ACCT_REAL nvarchar(250), @LOSS_ACCT_REAL nvarchar(250), @NET_ACCT_REAL nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_DC WHERE DTB = @DTB AND CODE = @CODE AND CONV_DATE = @CONV_DATE AND FROM_ACCT = @FROM_ACCT AND TO_ACCT = @TO_ACCT)
    UPDATE velvatix_LA_DC SET NAME = @NAME, OPERATOR = @OPERATOR, RATE = @RATE, GAIN_ACCT_REAL = @GAIN_ACCT_REAL,
        LOSS_ACCT_REAL = @LOSS_ACCT_REAL, NET_ACCT_REAL = @NET_ACCT_REAL
    WHERE DTB = @DTB AND CODE = @CODE AND CONV_DATE = @CONV_DATE AND FROM_ACCT = @FROM_ACCT AND TO_ACCT = @TO_ACCT
ELSE
    INSERT INTO velvatix_LA_DC (DTB, CODE, CONV_DATE, FROM_ACCT, TO_ACCT, NAME, OPERATOR, RATE, GAIN_ACCT_REAL, LOSS_ACCT_REAL,
        NET_ACCT_REAL)
    VALUES (@DTB, @CODE, @CONV_DATE, @FROM_ACCT, @TO_ACCT, @NAME, @OPERATOR, @RATE, @GAIN_ACCT_REAL,
        @LOSS_ACCT_REAL, @NET_ACCT_REAL)
</Script>.Value},
            {"velvatix_ESR_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ESR_InsertUpdate
    @DTB nvarchar(10), @ACCNT_CODE nvarchar(15), @TREFERENCE nvarchar(30), @JRNAL_NO int,
    @JRNAL_LINE int, @LEDGER nvarchar(1), @EXT_DESCRIPTN1 nvarchar(250),
    @EXT_DESCRIPTN2 nvarchar(250), @EXT_DESCRIPTN3 nvarchar(250), @EXT_DESCRIPTN4 nvarchar(250),
    @EXT_DESCRIPTN5 nvarchar(250), @EXT_DESCRIPTN6 nvarchar(250), @SDD_CODE nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_ESR WHERE DTB = @DTB AND ACCNT_CODE = @ACCNT_CODE AND TREFERENCE = @TREFERENCE AND JRNAL_NO = @JRNAL_NO AND JRNAL_LINE = @JRNAL_LINE AND LEDGER = @LEDGER)
    UPDATE velvatix_LA_ESR SET EXT_DESCRIPTN1 = @EXT_DESCRIPTN1, EXT_DESCRIPTN2 = @EXT_DESCRIPTN2,
        EXT_DESCRIPTN3 = @EXT_DESCRIPTN3, EXT_DESCRIPTN4 = @EXT_DESCRIPTN4,
        EXT_DESCRIPTN5 = @EXT_DESCRIPTN5, EXT_DESCRIPTN6 = @EXT_DESCRIPTN6,
        SDD_CODE = @SDD_CODE
    WHERE DTB = @DTB AND ACCNT_CODE = @ACCNT_CODE AND TREFERENCE = @TREFERENCE AND JRNAL_NO = @JRNAL_NO AND JRNAL_LINE = @JRNAL_LINE AND LEDGER = @LEDGER
ELSE
    INSERT INTO velvatix_LA_ESR (DTB, ACCNT_CODE, TREFERENCE, JRNAL_NO, JRNAL_LINE, LEDGER, EXT_DESCRIPTN1, EXT_DESCRIPTN2,
        EXT_DESCRIPTN3, EXT_DESCRIPTN4, EXT_DESCRIPTN5, EXT_DESCRIPTN6, SDD_CODE)
    VALUES (@DTB, @ACCNT_CODE, @TREFERENCE, @JRNAL_NO, @JRNAL_LINE, @LEDGER, @EXT_DESCRIPTN1,
        @EXT_DESCRIPTN2, @EXT_DESCRIPTN3, @EXT_DESCRIPTN4, @EXT_DESCRIPTN5, @EXT_DESCRIPTN6,
        @SDD_CODE)
</Script>.Value},
            {"velvatix_JD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_JD_InsertUpdate
    @DTB nvarchar(10), @JOURNAL_TYPE nvarchar(5), @JOURNAL_NAME nvarchar(250),
    @JOURNAL_PRESET_CODE nvarchar(250), @T0 nvarchar(250), @T1 nvarchar(250), @T2 nvarchar(250),
    @T3 nvarchar(250), @T4 nvarchar(250), @T5 nvarchar(250), @T6 nvarchar(250), @T7 nvarchar(250),
    @T8 nvarchar(250), @T9 nvarchar(250), @DESCRIPTION_PER_LINE nvarchar(250),
    @SEQUENCE_CODE nvarchar(250), @TREF_SEQUENCE nvarchar(250), @CONVERSION nvarchar(1),
    @DUE_DATE_ENTRY nvarchar(1), @ASSET_ENTRY nvarchar(1), @UNIQUE_REFERENCE nvarchar(1),
    @AUTO_REVERSE nvarchar(1), @CREATE_WITHOUT_PAUSE nvarchar(1),
    @SUPPRESS_JOURNAL_ENTRY nvarchar(1), @SUPPRESS_JOURNAL_IMPORT nvarchar(1),
    @SUPPRESS_ACCOUNT_ALLOCATION nvarchar(1), @DAG nvarchar(250),
    @REPORT_DEFINITION nvarchar(250), @EXTENDED_DESC_TEMPLATE nvarchar(250),
    @EXT_DESC0_NAME nvarchar(250), @EXT_DATE0_NAME nvarchar(250), @MEMO_AMT_NAME nvarchar(250),
    @CONV_CODE_NAME nvarchar(250), @CONV_RATE_NAME nvarchar(250), @DUE_DATE_NAME nvarchar(250),
    @OTHER_AMT_NAME nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_JD WHERE DTB = @DTB AND JOURNAL_TYPE = @JOURNAL_TYPE)
    UPDATE velvatix_LA_JD SET JOURNAL_NAME = @JOURNAL_NAME, JOURNAL_PRESET_CODE = @JOURNAL_PRESET_CODE, T0 = @T0, T1 = @T1,
        T2 = @T2, T3 = @T3, T4 = @T4, T5 = @T5, T6 = @T6, T7 = @T7, T8 = @T8, T9 = @T9,
        DESCRIPTION_PER_LINE = @DESCRIPTION_PER_LINE, SEQUENCE_CODE = @SEQUENCE_CODE,
        TREF_SEQUENCE = @TREF_SEQUENCE, CONVERSION = @CONVERSION,
        DUE_DATE_ENTRY = @DUE_DATE_ENTRY, ASSET_ENTRY = @ASSET_ENTRY,
        UNIQUE_REFERENCE = @UNIQUE_REFERENCE, AUTO_REVERSE = @AUTO_REVERSE,
        CREATE_WITHOUT_PAUSE = @CREATE_WITHOUT_PAUSE,
        SUPPRESS_JOURNAL_ENTRY = @SUPPRESS_JOURNAL_ENTRY,
        SUPPRESS_JOURNAL_IMPORT = @SUPPRESS_JOURNAL_IMPORT,
        SUPPRESS_ACCOUNT_ALLOCATION = @SUPPRESS_ACCOUNT_ALLOCATION, DAG = @DAG,
        REPORT_DEFINITION = @REPORT_DEFINITION,
        EXTENDED_DESC_TEMPLATE = @EXTENDED_DESC_TEMPLATE, EXT_DESC0_NAME = @EXT_DESC0_NAME,
        EXT_DATE0_NAME = @EXT_DATE0_NAME, MEMO_AMT_NAME = @MEMO_AMT_NAME,
        CONV_CODE_NAME = @CONV_CODE_NAME, CONV_RATE_NAME = @CONV_RATE_NAME,
        DUE_DATE_NAME = @DUE_DATE_NAME, OTHER_AMT_NAME = @OTHER_AMT_NAME
    WHERE DTB = @DTB AND JOURNAL_TYPE = @JOURNAL_TYPE
ELSE
    INSERT INTO velvatix_LA_JD (DTB, JOURNAL_TYPE, JOURNAL_NAME, JOURNAL_PRESET_CODE, T0, T1, T2, T3, T4, T5, T6, T7, T8, T9,
        DESCRIPTION_PER_LINE, SEQUENCE_CODE, TREF_SEQUENCE, CONVERSION, DUE_DATE_ENTRY,
        ASSET_ENTRY, UNIQUE_REFERENCE, AUTO_REVERSE, CREATE_WITHOUT_PAUSE,
        SUPPRESS_JOURNAL_ENTRY, SUPPRESS_JOURNAL_IMPORT, SUPPRESS_ACCOUNT_ALLOCATION, DAG,
        REPORT_DEFINITION, EXTENDED_DESC_TEMPLATE, EXT_DESC0_NAME, EXT_DATE0_NAME,
        MEMO_AMT_NAME, CONV_CODE_NAME, CONV_RATE_NAME, DUE_DATE_NAME, OTHER_AMT_NAME)
    VALUES (@DTB, @JOURNAL_TYPE, @JOURNAL_NAME, @JOURNAL_PRESET_CODE, @T0, @T1, @T2, @T3, @T4, @T5, @T6,
        @T7, @T8, @T9, @DESCRIPTION_PER_LINE, @SEQUENCE_CODE, @TREF_SEQUENCE, @CONVERSION,
        @DUE_DATE_ENTRY, @ASSET_ENTRY, @UNIQUE_REFERENCE, @AUTO_REVERSE, @CREATE_WITHOUT_PAUSE,
        @SUPPRESS_JOURNAL_ENTRY, @SUPPRESS_JOURNAL_IMPORT, @SUPPRESS_ACCOUNT_ALLOCATION, @DAG,
        @REPORT_DEFINITION, @EXTENDED_DESC_TEMPLATE, @EXT_DESC0_NAME, @EXT_DATE0_NAME,
        @MEMO_AMT_NAME, @CONV_CODE_NAME, @CONV_RATE_NAME, @DUE_DATE_NAME, @OTHER_AMT_NAME)
</Script>.Value},
            {"velvatix_JP_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_JP_InsertUpdate
    @DTB nvarchar(10), @JRNAL_TYPE nvarchar(5), @LINE_NO int, @LINE_PROMPT nvarchar(250),
    @ACCNT_CODE nvarchar(250), @ACCNT_TYPE1 nvarchar(250), @ACCNT_TYPE2 nvarchar(250),
    @SUB_CODE nvarchar(250), @DESCRIPTN nvarchar(250), @D_C nvarchar(250), @AMOUNT decimal(19,5),
    @OTHER_AMT decimal(19,5), @BASE_LINE_NO int, @CONV_CODE nvarchar(250),
    @CONV_RATE decimal(19,5), @PERIOD nvarchar(250), @TRANS_DATE nvarchar(250),
    @DUE_DATE nvarchar(250), @ASSET_CODE nvarchar(250), @ANAL_T0 nvarchar(250),
    @ANAL_T1 nvarchar(250), @ANAL_T2 nvarchar(250), @ANAL_T3 nvarchar(250),
    @ANAL_T4 nvarchar(250), @ANAL_T5 nvarchar(250), @ANAL_T6 nvarchar(250),
    @ANAL_T7 nvarchar(250), @ANAL_T8 nvarchar(250), @ANAL_T9 nvarchar(250), @FORCE_PRESET nvarchar(1),
    @ONLINE_ALLOC nvarchar(250), @V_I_D nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_JP WHERE DTB = @DTB AND JRNAL_TYPE = @JRNAL_TYPE AND LINE_NO = @LINE_NO)
    UPDATE velvatix_LA_JP SET LINE_PROMPT = @LINE_PROMPT, ACCNT_CODE = @ACCNT_CODE, ACCNT_TYPE1 = @ACCNT_TYPE1,
        ACCNT_TYPE2 = @ACCNT_TYPE2, SUB_CODE = @SUB_CODE, DESCRIPTN = @DESCRIPTN, D_C = @D_C,
        AMOUNT = @AMOUNT, OTHER_AMT = @OTHER_AMT, BASE_LINE_NO = @BASE_LINE_NO,
        CONV_CODE = @CONV_CODE, CONV_RATE = @CONV_RATE, PERIOD = @PERIOD,
        TRANS_DATE = @TRANS_DATE, DUE_DATE = @DUE_DATE, ASSET_CODE = @ASSET_CODE,
        ANAL_T0 = @ANAL_T0, ANAL_T1 = @ANAL_T1, ANAL_T2 = @ANAL_T2, ANAL_T3 = @ANAL_T3,
        ANAL_T4 = @ANAL_T4, ANAL_T5 = @ANAL_T5, ANAL_T6 = @ANAL_T6, ANAL_T7 = @ANAL_T7,
        ANAL_T8 = @ANAL_T8, ANAL_T9 = @ANAL_T9, FORCE_PRESET = @FORCE_PRESET, ONLINE_ALLOC = @ONLINE_ALLOC,
        V_I_D = @V_I_D
    WHERE DTB = @DTB AND JRNAL_TYPE = @JRNAL_TYPE AND LINE_NO = @LINE_NO
ELSE
    INSERT INTO velvatix_LA_JP (DTB, JRNAL_TYPE, LINE_NO, LINE_PROMPT, ACCNT_CODE, ACCNT_TYPE1, ACCNT_TYPE2, SUB_CODE,
        DESCRIPTN, D_C, AMOUNT, OTHER_AMT, BASE_LINE_NO, CONV_CODE, CONV_RATE, PERIOD,
        TRANS_DATE, DUE_DATE, ASSET_CODE, ANAL_T0, ANAL_T1, ANAL_T2, ANAL_T3, ANAL_T4, ANAL_T5,
        ANAL_T6, ANAL_T7, ANAL_T8, ANAL_T9, FORCE_PRESET, ONLINE_ALLOC, V_I_D)
    VALUES (@DTB, @JRNAL_TYPE, @LINE_NO, @LINE_PROMPT, @ACCNT_CODE, @ACCNT_TYPE1, @ACCNT_TYPE2, @SUB_CODE,
        @DESCRIPTN, @D_C, @AMOUNT, @OTHER_AMT, @BASE_LINE_NO, @CONV_CODE, @CONV_RATE, @PERIOD,
        @TRANS_DATE, @DUE_DATE, @ASSET_CODE, @ANAL_T0, @ANAL_T1, @ANAL_T2, @ANAL_T3, @ANAL_T4,
        @ANAL_T5, @ANAL_T6, @ANAL_T7, @ANAL_T8, @ANAL_T9, @FORCE_PRESET, @ONLINE_ALLOC, @V_I_D)
</Script>.Value},
            {"velvatix_LEX_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LEX_InsertUpdate
    @DTB nvarchar(10), @LEDGER nvarchar(1), @LEX_EXT_DESC0 nvarchar(250),
    @LEX_EXT_DESC1 nvarchar(250), @LEX_EXT_DESC2 nvarchar(250), @LEX_EXT_DESC3 nvarchar(250),
    @LEX_EXT_DESC4 nvarchar(250), @LEX_EXT_DATE0 nvarchar(250), @LEX_EXT_DATE1 nvarchar(250),
    @LEX_EXT_DATE2 nvarchar(250), @LEX_EXT_DATE3 nvarchar(250), @LEX_EXT_DATE4 nvarchar(250),
    @LEX_DOC_NUMBER1 nvarchar(250), @LEX_DOC_NUMBER2 nvarchar(250),
    @LEX_DOC_NUMBER3 nvarchar(250), @LEX_DOC_NUMBER4 nvarchar(250), @CV4_CONV_CODE nvarchar(250),
    @CV5_CONV_CODE nvarchar(250), @VALUE1 nvarchar(250), @VALUE2 nvarchar(250),
    @VALUE3 nvarchar(250), @VALUE4 nvarchar(250), @VALUE5 nvarchar(250),
    @REPORT_CURRENCY nvarchar(250), @OTHER_AMOUNT_IS_PIVOT nvarchar(1),
    @ATTACHED_TO_JOURNAL nvarchar(1), @RENAME_FILE nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_LA_LEX WHERE DTB = @DTB AND LEDGER = @LEDGER)
    UPDATE velvatix_LA_LEX SET LEX_EXT_DESC0 = @LEX_EXT_DESC0, LEX_EXT_DESC1 = @LEX_EXT_DESC1, LEX_EXT_DESC2 = @LEX_EXT_DESC2,
        LEX_EXT_DESC3 = @LEX_EXT_DESC3, LEX_EXT_DESC4 = @LEX_EXT_DESC4,
        LEX_EXT_DATE0 = @LEX_EXT_DATE0, LEX_EXT_DATE1 = @LEX_EXT_DATE1,
        LEX_EXT_DATE2 = @LEX_EXT_DATE2, LEX_EXT_DATE3 = @LEX_EXT_DATE3,
        LEX_EXT_DATE4 = @LEX_EXT_DATE4, LEX_DOC_NUMBER1 = @LEX_DOC_NUMBER1,
        LEX_DOC_NUMBER2 = @LEX_DOC_NUMBER2, LEX_DOC_NUMBER3 = @LEX_DOC_NUMBER3,
        LEX_DOC_NUMBER4 = @LEX_DOC_NUMBER4, CV4_CONV_CODE = @CV4_CONV_CODE,
        CV5_CONV_CODE = @CV5_CONV_CODE, VALUE1 = @VALUE1, VALUE2 = @VALUE2, VALUE3 = @VALUE3,
        VALUE4 = @VALUE4, VALUE5 = @VALUE5, REPORT_CURRENCY = @REPORT_CURRENCY,
        OTHER_AMOUNT_IS_PIVOT = @OTHER_AMOUNT_IS_PIVOT,
        ATTACHED_TO_JOURNAL = @ATTACHED_TO_JOURNAL, RENAME_FILE = @RENAME_FILE
    WHERE DTB = @DTB AND LEDGER = @LEDGER
ELSE
    INSERT INTO velvatix_LA_LEX (DTB, LEDGER, LEX_EXT_DESC0, LEX_EXT_DESC1, LEX_EXT_DESC2, LEX_EXT_DESC3, LEX_EXT_DESC4,
        LEX_EXT_DATE0, LEX_EXT_DATE1, LEX_EXT_DATE2, LEX_EXT_DATE3, LEX_EXT_DATE4,
        LEX_DOC_NUMBER1, LEX_DOC_NUMBER2, LEX_DOC_NUMBER3, LEX_DOC_NUMBER4, CV4_CONV_CODE,
        CV5_CONV_CODE, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, REPORT_CURRENCY,
        OTHER_AMOUNT_IS_PIVOT, ATTACHED_TO_JOURNAL, RENAME_FILE)
    VALUES (@DTB, @LEDGER, @LEX_EXT_DESC0, @LEX_EXT_DESC1, @LEX_EXT_DESC2, @LEX_EXT_DESC3, @LEX_EXT_DESC4,
        @LEX_EXT_DATE0, @LEX_EXT_DATE1, @LEX_EXT_DATE2, @LEX_EXT_DATE3, @LEX_EXT_DATE4,
        @LEX_DOC_NUMBER1, @LEX_DOC_NUMBER2, @LEX_DOC_NUMBER3, @LEX_DOC_NUMBER4, @CV4_CONV_CODE,
        @CV5_CONV_CODE, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @VALUE5, @REPORT_CURRENCY,
        @OTHER_AMOUNT_IS_PIVOT, @ATTACHED_TO_JOURNAL, @RENAME_FILE)
</Script>.Value},
            {"velvatix_LI_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LI_InsertUpdate
    @DTB nvarchar(10), @LI_CODE nvarchar(10), @DESCRIPTN nvarchar(250), @LOOK_UP nvarchar(250),
    @UPDATED nvarchar(8)
AS
IF EXISTS (SELECT * FROM velvatix_LA_LI WHERE DTB = @DTB AND LI_CODE = @LI_CODE)
    UPDATE velvatix_LA_LI SET DESCRIPTN = @DESCRIPTN, LOOK_UP = @LOOK_UP, UPDATED = @UPDATED
    WHERE DTB = @DTB AND LI_CODE = @LI_CODE
ELSE
    INSERT INTO velvatix_LA_LI (DTB, LI_CODE, DESCRIPTN, LOOK_UP, UPDATED)
    VALUES (@DTB, @LI_CODE, @DESCRIPTN, @LOOK_UP, @UPDATED)
</Script>.Value},
            {"velvatix_LILine_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LILine_InsertUpdate
    @DTB nvarchar(10), @LI_CODE nvarchar(10), @LINE_NO int, @LOOK_UP nvarchar(250),
    @DESCRIPTN nvarchar(250), @ACCNT_CODE nvarchar(250), @D_C nvarchar(250),
    @AMOUNT nvarchar(250), @OTHER_AMT nvarchar(250), @MEMO_AMT nvarchar(250),
    @CONV_CODE nvarchar(250), @PERIOD nvarchar(250), @TRANS_DATE nvarchar(250),
    @DUE_DATE nvarchar(250), @ENTRY_DATE nvarchar(250), @JRNAL_TYPE nvarchar(250),
    @JRNAL_SRCE nvarchar(250), @TREFERENCE nvarchar(250), @ASSET_CODE nvarchar(250),
    @ASSET_IND nvarchar(250), @ASSET_SUB nvarchar(250), @ANAL_T0 nvarchar(250),
    @ANAL_T1 nvarchar(250), @ANAL_T2 nvarchar(250), @ANAL_T3 nvarchar(250),
    @ANAL_T4 nvarchar(250), @ANAL_T5 nvarchar(250), @ANAL_T6 nvarchar(250),
    @ANAL_T7 nvarchar(250), @ANAL_T8 nvarchar(250), @ANAL_T9 nvarchar(250),
    @EXT_DESC0 nvarchar(250), @EXT_DESC1 nvarchar(250), @EXT_DESC2 nvarchar(250),
    @EXT_DESC3 nvarchar(250), @EXT_DESC4 nvarchar(250), @EXT_DATE0 nvarchar(250),
    @EXT_DATE1 nvarchar(250), @EXT_DATE2 nvarchar(250), @EXT_DATE3 nvarchar(250),
    @EXT_DATE4 nvarchar(250), @EXT_DESCRIPTN1 nvarchar(250), @EXT_DESCRIPTN2 nvarchar(250),
    @EXT_DESCRIPTN3 nvarchar(250), @EXT_DESCRIPTN4 nvarchar(250), @EXT_DESCRIPTN5 nvarchar(250),
    @EXT_DESCRIPTN6 nvarchar(250), @WORK_SPACE0 nvarchar(250), @WORK_SPACE1 nvarchar(250),
    @WORK_SPACE2 nvarchar(250), @WORK_SPACE3 nvarchar(250), @WORK_SPACE4 nvarchar(250),
    @WORK_SPACE5 nvarchar(250), @WORK_SPACE6 nvarchar(250), @WORK_SPACE7 nvarchar(250),
    @WORK_SPACE8 nvarchar(250), @WORK_SPACE9 nvarchar(250), @UPDATED nvarchar(8)
AS
IF EXISTS (SELECT * FROM velvatix_LA_LILINE WHERE DTB = @DTB AND LI_CODE = @LI_CODE AND LINE_NO = @LINE_NO)
    UPDATE velvatix_LA_LILINE SET LOOK_UP = @LOOK_UP, DESCRIPTN = @DESCRIPTN, ACCNT_CODE = @ACCNT_CODE, D_C = @D_C,
        AMOUNT = @AMOUNT, OTHER_AMT = @OTHER_AMT, MEMO_AMT = @MEMO_AMT, CONV_CODE = @CONV_CODE,
        PERIOD = @PERIOD, TRANS_DATE = @TRANS_DATE, DUE_DATE = @DUE_DATE,
        ENTRY_DATE = @ENTRY_DATE, JRNAL_TYPE = @JRNAL_TYPE, JRNAL_SRCE = @JRNAL_SRCE,
        TREFERENCE = @TREFERENCE, ASSET_CODE = @ASSET_CODE, ASSET_IND = @ASSET_IND,
        ASSET_SUB = @ASSET_SUB, ANAL_T0 = @ANAL_T0, ANAL_T1 = @ANAL_T1, ANAL_T2 = @ANAL_T2,
        ANAL_T3 = @ANAL_T3, ANAL_T4 = @ANAL_T4, ANAL_T5 = @ANAL_T5, ANAL_T6 = @ANAL_T6,
        ANAL_T7 = @ANAL_T7, ANAL_T8 = @ANAL_T8, ANAL_T9 = @ANAL_T9, EXT_DESC0 = @EXT_DESC0,
        EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2, EXT_DESC3 = @EXT_DESC3,
        EXT_DESC4 = @EXT_DESC4, EXT_DATE0 = @EXT_DATE0, EXT_DATE1 = @EXT_DATE1,
        EXT_DATE2 = @EXT_DATE2, EXT_DATE3 = @EXT_DATE3, EXT_DATE4 = @EXT_DATE4,
        EXT_DESCRIPTN1 = @EXT_DESCRIPTN1, EXT_DESCRIPTN2 = @EXT_DESCRIPTN2,
        EXT_DESCRIPTN3 = @EXT_DESCRIPTN3, EXT_DESCRIPTN4 = @EXT_DESCRIPTN4,
        EXT_DESCRIPTN5 = @EXT_DESCRIPTN5, EXT_DESCRIPTN6 = @EXT_DESCRIPTN6,
        WORK_SPACE0 = @WORK_SPACE0, WORK_SPACE1 = @WORK_SPACE1, WORK_SPACE2 = @WORK_SPACE2,
        WORK_SPACE3 = @WORK_SPACE3, WORK_SPACE4 = @WORK_SPACE4, WORK_SPACE5 = @WORK_SPACE5,
        WORK_SPACE6 = @WORK_SPACE6, WORK_SPACE7 = @WORK_SPACE7, WORK_SPACE8 = @WORK_SPACE8,
        WORK_SPACE9 = @WORK_SPACE9, UPDATED = @UPDATED
    WHERE DTB = @DTB AND LI_CODE = @LI_CODE AND LINE_NO = @LINE_NO
ELSE
    INSERT INTO velvatix_LA_LILINE (DTB, LI_CODE, LINE_NO, LOOK_UP, DESCRIPTN, ACCNT_CODE, D_C, AMOUNT, OTHER_AMT, MEMO_AMT,
        CONV_CODE, PERIOD, TRANS_DATE, DUE_DATE, ENTRY_DATE, JRNAL_TYPE, JRNAL_SRCE,
        TREFERENCE, ASSET_CODE, ASSET_IND, ASSET_SUB, ANAL_T0, ANAL_T1, ANAL_T2, ANAL_T3,
        ANAL_T4, ANAL_T5, ANAL_T6, ANAL_T7, ANAL_T8, ANAL_T9, EXT_DESC0, EXT_DESC1, EXT_DESC2,
        EXT_DESC3, EXT_DESC4, EXT_DATE0, EXT_DATE1, EXT_DATE2, EXT_DATE3, EXT_DATE4,
        EXT_DESCRIPTN1, EXT_DESCRIPTN2, EXT_DESCRIPTN3, EXT_DESCRIPTN4, EXT_DESCRIPTN5,
        EXT_DESCRIPTN6, WORK_SPACE0, WORK_SPACE1, WORK_SPACE2, WORK_SPACE3, WORK_SPACE4,
        WORK_SPACE5, WORK_SPACE6, WORK_SPACE7, WORK_SPACE8, WORK_SPACE9, UPDATED)
    VALUES (@DTB, @LI_CODE, @LINE_NO, @LOOK_UP, @DESCRIPTN, @ACCNT_CODE, @D_C, @AMOUNT, @OTHER_AMT,
        @MEMO_AMT, @CONV_CODE, @PERIOD, @TRANS_DATE, @DUE_DATE, @ENTRY_DATE, @JRNAL_TYPE,
        @JRNAL_SRCE, @TREFERENCE, @ASSET_CODE, @ASSET_IND, @ASSET_SUB, @ANAL_T0, @ANAL_T1,
        @ANAL_T2, @ANAL_T3, @ANAL_T4, @ANAL_T5, @ANAL_T6, @ANAL_T7, @ANAL_T8, @ANAL_T9,
        @EXT_DESC0, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DATE0, @EXT_DATE1,
        @EXT_DATE2, @EXT_DATE3, @EXT_DATE4, @EXT_DESCRIPTN1, @EXT_DESCRIPTN2, @EXT_DESCRIPTN3,
        @EXT_DESCRIPTN4, @EXT_DESCRIPTN5, @EXT_DESCRIPTN6, @WORK_SPACE0, @WORK_SPACE1,
        @WORK_SPACE2, @WORK_SPACE3, @WORK_SPACE4, @WORK_SPACE5, @WORK_SPACE6, @WORK_SPACE7,
        @WORK_SPACE8, @WORK_SPACE9, @UPDATED)
</Script>.Value},
            {"velvatix_LTN_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LTN_InsertUpdate
    @DTB nvarchar(10), @LINE_ID int, @CTR_NO nvarchar(250), @TRANS_TYPE nvarchar(250),
    @TREFERENCE nvarchar(250), @DESCRIPTN nvarchar(250), @TRANS_DATE nvarchar(8),
    @PAY_DATE nvarchar(8), @AMOUNT decimal(19,5), @TRANS_AMOUNT decimal(19,5),
    @CONV_CODE nvarchar(250), @CONV_RATE decimal(19,5), @INTEREST decimal(19,5),
    @INTEREST_DATE nvarchar(8), @INTEREST_PRD nvarchar(250), @EXT_DATE1 nvarchar(8),
    @EXT_DATE2 nvarchar(8), @VALUE1 decimal(19,5), @VALUE2 decimal(19,5), @VALUE3 decimal(19,5),
    @VALUE4 decimal(19,5), @VALUE5 decimal(19,5), @NCLT0 nvarchar(250), @NCLT1 nvarchar(250),
    @NCLT2 nvarchar(250), @NCLT3 nvarchar(250), @NCLT4 nvarchar(250), @NCLT5 nvarchar(250),
    @NCLT6 nvarchar(250), @NCLT7 nvarchar(250), @NCLT8 nvarchar(250), @NCLT9 nvarchar(250),
    @ENTRY_BY nvarchar(250), @ENTRY_DATE nvarchar(8), @STATUS nvarchar(250),
    @APPROVED_BY nvarchar(250), @APPROVED_DATE nvarchar(8), @APPROVAL_NOTES nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_LTN WHERE DTB = @DTB AND LINE_ID = @LINE_ID)
    UPDATE velvatix_LA_LTN SET CTR_NO = @CTR_NO, TRANS_TYPE = @TRANS_TYPE, TREFERENCE = @TREFERENCE, DESCRIPTN = @DESCRIPTN,
        TRANS_DATE = @TRANS_DATE, PAY_DATE = @PAY_DATE, AMOUNT = @AMOUNT,
        TRANS_AMOUNT = @TRANS_AMOUNT, CONV_CODE = @CONV_CODE, CONV_RATE = @CONV_RATE,
        INTEREST = @INTEREST, INTEREST_DATE = @INTEREST_DATE, INTEREST_PRD = @INTEREST_PRD,
        EXT_DATE1 = @EXT_DATE1, EXT_DATE2 = @EXT_DATE2, VALUE1 = @VALUE1, VALUE2 = @VALUE2,
        VALUE3 = @VALUE3, VALUE4 = @VALUE4, VALUE5 = @VALUE5, NCLT0 = @NCLT0, NCLT1 = @NCLT1,
        NCLT2 = @NCLT2, NCLT3 = @NCLT3, NCLT4 = @NCLT4, NCLT5 = @NCLT5, NCLT6 = @NCLT6,
        NCLT7 = @NCLT7, NCLT8 = @NCLT8, NCLT9 = @NCLT9, ENTRY_BY = @ENTRY_BY,
        ENTRY_DATE = @ENTRY_DATE, STATUS = @STATUS, APPROVED_BY = @APPROVED_BY,
        APPROVED_DATE = @APPROVED_DATE, APPROVAL_NOTES = @APPROVAL_NOTES
    WHERE DTB = @DTB AND LINE_ID = @LINE_ID
ELSE
    INSERT INTO velvatix_LA_LTN (DTB, LINE_ID, CTR_NO, TRANS_TYPE, TREFERENCE, DESCRIPTN, TRANS_DATE, PAY_DATE, AMOUNT,
        TRANS_AMOUNT, CONV_CODE, CONV_RATE, INTEREST, INTEREST_DATE, INTEREST_PRD, EXT_DATE1,
        EXT_DATE2, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, NCLT0, NCLT1, NCLT2, NCLT3, NCLT4,
        NCLT5, NCLT6, NCLT7, NCLT8, NCLT9, ENTRY_BY, ENTRY_DATE, STATUS, APPROVED_BY,
        APPROVED_DATE, APPROVAL_NOTES)
    VALUES (@DTB, @LINE_ID, @CTR_NO, @TRANS_TYPE, @TREFERENCE, @DESCRIPTN, @TRANS_DATE, @PAY_DATE, @AMOUNT,
        @TRANS_AMOUNT, @CONV_CODE, @CONV_RATE, @INTEREST, @INTEREST_DATE, @INTEREST_PRD,
        @EXT_DATE1, @EXT_DATE2, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @VALUE5, @NCLT0, @NCLT1,
        @NCLT2, @NCLT3, @NCLT4, @NCLT5, @NCLT6, @NCLT7, @NCLT8, @NCLT9, @ENTRY_BY, @ENTRY_DATE,
        @STATUS, @APPROVED_BY, @APPROVED_DATE, @APPROVAL_NOTES)
</Script>.Value},
            {"velvatix_NA_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_NA_InsertUpdate
    @DTB nvarchar(10), @ADD_CODE nvarchar(15), @LOOKUP nvarchar(250), @ADDRESS1 nvarchar(250),
    @ADDRESS2 nvarchar(250), @ADDRESS3 nvarchar(250), @ADDRESS4 nvarchar(250),
    @ADDRESS5 nvarchar(250), @ADDRESS6 nvarchar(250), @CONTACT nvarchar(250),
    @TELEPHONE nvarchar(250), @TELEX nvarchar(250), @E_MAIL nvarchar(250),
    @WEB_PAGE nvarchar(250), @COMMENT1 nvarchar(250), @COMMENT2 nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LA_NA WHERE DTB = @DTB AND ADD_CODE = @ADD_CODE)
    UPDATE velvatix_LA_NA SET LOOKUP = @LOOKUP, ADDRESS1 = @ADDRESS1, ADDRESS2 = @ADDRESS2, ADDRESS3 = @ADDRESS3,
        ADDRESS4 = @ADDRESS4, ADDRESS5 = @ADDRESS5, ADDRESS6 = @ADDRESS6, CONTACT = @CONTACT,
        TELEPHONE = @TELEPHONE, TELEX = @TELEX, E_MAIL = @E_MAIL, WEB_PAGE = @WEB_PAGE,
        COMMENT1 = @COMMENT1, COMMENT2 = @COMMENT2
    WHERE DTB = @DTB AND ADD_CODE = @ADD_CODE
ELSE
    INSERT INTO velvatix_LA_NA (DTB, ADD_CODE, LOOKUP, ADDRESS1, ADDRESS2, ADDRESS3, ADDRESS4, ADDRESS5, ADDRESS6, CONTACT,
        TELEPHONE, TELEX, E_MAIL, WEB_PAGE, COMMENT1, COMMENT2)
    VALUES (@DTB, @ADD_CODE, @LOOKUP, @ADDRESS1, @ADDRESS2, @ADDRESS3, @ADDRESS4, @ADDRESS5, @ADDRESS6,
        @CONTACT, @TELEPHONE, @TELEX, @E_MAIL, @WEB_PAGE, @COMMENT1, @COMMENT2)
</Script>.Value},
            {"velvatix_SN_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_SN_InsertUpdate
    @DTB nvarchar(10), @CODE nvarchar(10), @LEDGER nvarchar(1), @DESCRIPTION nvarchar(250),
    @FORMAT nvarchar(250), @NEXT_NUMBER int, @AUTO_RESET nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_LA_SN WHERE DTB = @DTB AND CODE = @CODE AND LEDGER = @LEDGER)
    UPDATE velvatix_LA_SN SET DESCRIPTION = @DESCRIPTION, FORMAT = @FORMAT, NEXT_NUMBER = @NEXT_NUMBER,
        AUTO_RESET = @AUTO_RESET
    WHERE DTB = @DTB AND CODE = @CODE AND LEDGER = @LEDGER
ELSE
    INSERT INTO velvatix_LA_SN (DTB, CODE, LEDGER, DESCRIPTION, FORMAT, NEXT_NUMBER, AUTO_RESET)
    VALUES (@DTB, @CODE, @LEDGER, @DESCRIPTION, @FORMAT, @NEXT_NUMBER, @AUTO_RESET)
</Script>.Value}
        }

    End Module

End Namespace
