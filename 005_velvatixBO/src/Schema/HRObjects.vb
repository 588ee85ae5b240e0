Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.HR, in SQL Server's T-SQL, by name. Each table
    ''' holds the rows of every business entity, told apart by DTB (the entity code).
    ''' </summary>
    Friend Module HRObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_EMP", <Script>
CREATE TABLE velvatix_EMP (
    DTB nvarchar(10) NOT NULL,
    EMPL_CODE nvarchar(20) NOT NULL,
    FIRST_NAME nvarchar(50) NULL,
    MID_NAME nvarchar(50) NULL,
    LAST_NAME nvarchar(50) NULL,
    OTHER_NAME nvarchar(100) NULL,
    DOB datetime NULL,
    POB nvarchar(100) NULL,
    NATIONALITY nvarchar(50) NULL,
    ETHNIC nvarchar(50) NULL,
    MARITAL_STATUS nvarchar(20) NULL,
    ID_CARD_NO nvarchar(30) NULL,
    GENDER nvarchar(10) NULL,
    PASSPORT_NO nvarchar(30) NULL,
    HOME_TEL nvarchar(30) NULL,
    PERMANENT_ADDR nvarchar(250) NULL,
    PERMANENT_CITY nvarchar(50) NULL,
    CELL_PHONE nvarchar(30) NULL,
    CURRENT_ADDR nvarchar(250) NULL,
    CURRENT_CITY nvarchar(50) NULL,
    EMAIL nvarchar(100) NULL,
    IM nvarchar(100) NULL,
    WWW nvarchar(100) NULL,
    ANAL_E0 nvarchar(15) NULL,
    ANAL_E1 nvarchar(15) NULL,
    ANAL_E2 nvarchar(15) NULL,
    ANAL_E3 nvarchar(15) NULL,
    ANAL_E4 nvarchar(15) NULL,
    ANAL_E5 nvarchar(15) NULL,
    ANAL_E6 nvarchar(15) NULL,
    ANAL_E7 nvarchar(15) NULL,
    ANAL_E8 nvarchar(15) NULL,
    ANAL_E9 nvarchar(15) NULL,
    EMERGENCY_CONTACT nvarchar(250) NULL,
    EMP_DATE0 datetime NULL,
    EMP_DATE1 datetime NULL,
    EMP_DATE2 datetime NULL,
    EMP_DATE3 datetime NULL,
    EMP_DATE4 datetime NULL,
    EMP_DESC0 nvarchar(100) NULL,
    EMP_DESC1 nvarchar(100) NULL,
    EMP_DESC2 nvarchar(100) NULL,
    EMP_DESC3 nvarchar(100) NULL,
    EMP_DESC4 nvarchar(100) NULL,
    EMP_DESC5 nvarchar(100) NULL,
    EMP_DESC6 nvarchar(100) NULL,
    EMP_DESC7 nvarchar(100) NULL,
    EMP_DESC8 nvarchar(100) NULL,
    EMP_DESC9 nvarchar(100) NULL,
    EMP_NOTE1 nvarchar(max) NULL,
    EMP_NOTE2 nvarchar(max) NULL,
    EMP_NOTE3 nvarchar(max) NULL,
    EMP_NOTE4 nvarchar(max) NULL,
    EMP_NOTE5 nvarchar(max) NULL,
    EMP_PERIOD0 int NULL,
    EMP_PERIOD1 int NULL,
    EMP_PERIOD2 int NULL,
    EMP_PERIOD3 int NULL,
    EMP_PERIOD4 int NULL,
    HOBBY nvarchar(250) NULL,
    NOTES nvarchar(max) NULL,
    SUSPEND nvarchar(1) NULL,
    DAG nvarchar(20) NULL,
    CONSTRAINT PK_velvatix_EMP PRIMARY KEY (DTB, EMPL_CODE)
)</Script>.Value},
            {"velvatix_EEV", <Script>
CREATE TABLE velvatix_EEV (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    EVENT_TYPE nvarchar(20) NULL,
    EVENT_DATE datetime NULL,
    EFFECTIVE_DATE datetime NULL,
    ISSUED_DATE datetime NULL,
    DOC_NO nvarchar(30) NULL,
    DESCRIPTN nvarchar(250) NULL,
    EV_VALUE0 decimal(19,4) NULL,
    EV_VALUE1 decimal(19,4) NULL,
    EV_VALUE2 decimal(19,4) NULL,
    EV_VALUE3 decimal(19,4) NULL,
    EV_VALUE4 decimal(19,4) NULL,
    EV_VALUE5 decimal(19,4) NULL,
    EV_VALUE6 decimal(19,4) NULL,
    EV_VALUE7 decimal(19,4) NULL,
    EV_VALUE8 decimal(19,4) NULL,
    EV_VALUE9 decimal(19,4) NULL,
    EV_DATE1 datetime NULL,
    EV_DATE2 datetime NULL,
    EV_DATE3 datetime NULL,
    EV_DATE4 datetime NULL,
    EV_DATE5 datetime NULL,
    EV_DESC1 nvarchar(250) NULL,
    EV_DESC2 nvarchar(250) NULL,
    EV_DESC3 nvarchar(250) NULL,
    EV_DESC4 nvarchar(250) NULL,
    EV_DESC5 nvarchar(250) NULL,
    NC_EV0 nvarchar(15) NULL,
    NC_EV1 nvarchar(15) NULL,
    NC_EV2 nvarchar(15) NULL,
    NC_EV3 nvarchar(15) NULL,
    NC_EV4 nvarchar(15) NULL,
    NC_EV5 nvarchar(15) NULL,
    NC_EV6 nvarchar(15) NULL,
    NC_EV7 nvarchar(15) NULL,
    NC_EV8 nvarchar(15) NULL,
    NC_EV9 nvarchar(15) NULL,
    WRK_LOCATION nvarchar(20) NULL,
    NOTES nvarchar(max) NULL,
    LOCKED nvarchar(50) NULL,
    CONSTRAINT PK_velvatix_EEV PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_EHR", <Script>
CREATE TABLE velvatix_EHR (
    DTB nvarchar(10) NOT NULL,
    PAGE_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    UPDATED datetime NULL,
    HEIGHT nvarchar(20) NULL,
    WEIGHT nvarchar(20) NULL,
    BLOOD_GROUP nvarchar(10) NULL,
    BLOOD_PRESSURE nvarchar(20) NULL,
    TENSION_OF_PULSE nvarchar(20) NULL,
    OPTIC_LEFT_EYE nvarchar(20) NULL,
    OPTIC_RIGHT_EYE nvarchar(20) NULL,
    THORAX_AVERAGE nvarchar(20) NULL,
    THORAX_ASPIRATION nvarchar(20) NULL,
    THORAX_EXHALE nvarchar(20) NULL,
    ALLERGY nvarchar(250) NULL,
    DISABILITY nvarchar(250) NULL,
    HEART nvarchar(250) NULL,
    LUNG nvarchar(250) NULL,
    DIGEST nvarchar(250) NULL,
    NERVOUS nvarchar(250) NULL,
    DERMAL nvarchar(250) NULL,
    EAR nvarchar(250) NULL,
    NOSE nvarchar(250) NULL,
    THROAT nvarchar(250) NULL,
    TOOTH nvarchar(250) NULL,
    URETHRA nvarchar(250) NULL,
    REPRODUCTION nvarchar(250) NULL,
    DOCTOR_NAME nvarchar(100) NULL,
    DOCTOR_CONTACT nvarchar(100) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_EHR PRIMARY KEY (PAGE_NO)
)</Script>.Value},
            {"velvatix_ESN", <Script>
CREATE TABLE velvatix_ESN (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    CNT_TYPE nvarchar(20) NULL,
    CONTACT_ID nvarchar(20) NULL,
    CONTACT_NAME nvarchar(100) NULL,
    NICK_NAME nvarchar(50) NULL,
    REL_EMPL_CODE nvarchar(20) NULL,
    DOB datetime NULL,
    OCCUPATION nvarchar(100) NULL,
    PHONE1 nvarchar(30) NULL,
    EMAIL nvarchar(100) NULL,
    IM nvarchar(100) NULL,
    WEB nvarchar(100) NULL,
    ALIVE nvarchar(1) NULL,
    IS_EMERGENCY nvarchar(1) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_ESN PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_INS", <Script>
CREATE TABLE velvatix_INS (
    DTB nvarchar(10) NOT NULL,
    INS_REG_NO nvarchar(30) NOT NULL,
    LINE_NO int NULL,
    EMPL_CODE nvarchar(20) NULL,
    INS_TYPE nvarchar(20) NULL,
    ISSUED_BY nvarchar(100) NULL,
    ISSUED_DATE datetime NULL,
    START_DATE datetime NULL,
    EXPIRY_DATE datetime NULL,
    HOSPITAL nvarchar(100) NULL,
    COM_PERCENT decimal(19,4) NULL,
    EMP_PERCENT decimal(19,4) NULL,
    EXT_DATE1 datetime NULL,
    EXT_DATE2 datetime NULL,
    EXT_DATE3 datetime NULL,
    EXT_DATE4 datetime NULL,
    EXT_DATE5 datetime NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    EXT_DESC4 nvarchar(100) NULL,
    EXT_DESC5 nvarchar(100) NULL,
    EXT_VALUE1 decimal(19,4) NULL,
    EXT_VALUE2 decimal(19,4) NULL,
    EXT_VALUE3 decimal(19,4) NULL,
    EXT_VALUE4 decimal(19,4) NULL,
    EXT_VALUE5 decimal(19,4) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_INS PRIMARY KEY (DTB, INS_REG_NO)
)</Script>.Value},
            {"velvatix_CER", <Script>
CREATE TABLE velvatix_CER (
    DTB nvarchar(10) NOT NULL,
    CER_NO nvarchar(30) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    CER_TYPE nvarchar(20) NULL,
    ISSUED_BY nvarchar(100) NULL,
    ISSUED_DATE datetime NULL,
    EXPIRY_DATE datetime NULL,
    EXT_DESC0 nvarchar(100) NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    EXT_DESC4 nvarchar(100) NULL,
    EXT_DESC5 nvarchar(100) NULL,
    EXT_DESC6 nvarchar(100) NULL,
    EXT_DESC7 nvarchar(100) NULL,
    EXT_DESC8 nvarchar(100) NULL,
    EXT_DESC9 nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_CER PRIMARY KEY (DTB, CER_NO)
)</Script>.Value},
            {"velvatix_ECV", <Script>
CREATE TABLE velvatix_ECV (
    DTB nvarchar(10) NOT NULL,
    PAGE_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    FROM_DATE datetime NULL,
    TO_DATE datetime NULL,
    COMPANY nvarchar(100) NULL,
    WORK_POSITION nvarchar(100) NULL,
    PROJECT nvarchar(250) NULL,
    ACHIVEMENTS nvarchar(max) NULL,
    REFERENCE nvarchar(100) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_ECV PRIMARY KEY (PAGE_NO)
)</Script>.Value},
            {"velvatix_EAS", <Script>
CREATE TABLE velvatix_EAS (
    DTB nvarchar(10) NOT NULL,
    LINE_ID int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    ASSET_CODE nvarchar(20) NULL,
    ASSET_NAME nvarchar(100) NULL,
    RECEIVING_DATE datetime NULL,
    RETURN_DATE datetime NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_EAS PRIMARY KEY (LINE_ID)
)</Script>.Value},
            {"velvatix_EPD", <Script>
CREATE TABLE velvatix_EPD (
    DTB nvarchar(10) NOT NULL,
    EPH_ID int NOT NULL,
    LINE_NO int NOT NULL,
    SOURCE nvarchar(100) NULL,
    TARGET nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_EPD PRIMARY KEY (DTB, EPH_ID, LINE_NO)
)</Script>.Value},
            {"velvatix_HRQ", <Script>
CREATE TABLE velvatix_HRQ (
    DTB nvarchar(10) NOT NULL,
    REQ_ID int IDENTITY(1,1) NOT NULL,
    REQ_NO nvarchar(20) NULL,
    REQ_DATE datetime NULL,
    SUBMIT_BY nvarchar(50) NULL,
    APPR_DATE datetime NULL,
    DUE_DATE datetime NULL,
    WLO_ID nvarchar(20) NULL,
    WRK_LOCATION nvarchar(50) NULL,
    QTY int NULL,
    AGE_FROM int NULL,
    AGE_TO int NULL,
    GENDER nvarchar(10) NULL,
    EDUCATION nvarchar(250) NULL,
    EXPERIENCE nvarchar(250) NULL,
    SKILL nvarchar(250) NULL,
    LANG nvarchar(250) NULL,
    IT nvarchar(250) NULL,
    EXT_REQ1 nvarchar(250) NULL,
    EXT_REQ2 nvarchar(250) NULL,
    EXT_REQ3 nvarchar(250) NULL,
    EXT_REQ4 nvarchar(250) NULL,
    REQ_REASON1 nvarchar(250) NULL,
    REQ_REASON2 nvarchar(250) NULL,
    REQ_REASON3 nvarchar(250) NULL,
    REQ_REASON4 nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_HRQ PRIMARY KEY (REQ_ID)
)</Script>.Value},
            {"velvatix_ITV", <Script>
CREATE TABLE velvatix_ITV (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    CDD_CODE nvarchar(20) NULL,
    APPLY_TO nvarchar(50) NULL,
    INTERVIEWER nvarchar(50) NULL,
    IV_DATE datetime NULL,
    IV_TIME nvarchar(10) NULL,
    IV_PLACE nvarchar(100) NULL,
    IV_TYPE nvarchar(20) NULL,
    IV_STATUS nvarchar(20) NULL,
    RATE nvarchar(20) NULL,
    SUMMARY nvarchar(max) NULL,
    EXT_DATE1 datetime NULL,
    EXT_DATE2 datetime NULL,
    EXT_DATE3 datetime NULL,
    EXT_DATE4 datetime NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    EXT_DESC4 nvarchar(100) NULL,
    VALUE1 decimal(19,4) NULL,
    VALUE2 decimal(19,4) NULL,
    VALUE3 decimal(19,4) NULL,
    VALUE4 decimal(19,4) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_ITV PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_IVD", <Script>
CREATE TABLE velvatix_IVD (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    ITV_NO int NULL,
    ROUND_NO int NULL,
    ITV_DATE datetime NULL,
    INTERVIEWER nvarchar(50) NULL,
    DESCRIPTN nvarchar(250) NULL,
    RESULT1 nvarchar(100) NULL,
    RESULT2 nvarchar(100) NULL,
    RESULT3 nvarchar(100) NULL,
    RESULT4 nvarchar(100) NULL,
    RESULT5 nvarchar(100) NULL,
    COMMENTS1 nvarchar(max) NULL,
    COMMENTS2 nvarchar(max) NULL,
    COMMENTS3 nvarchar(max) NULL,
    COMMENTS4 nvarchar(max) NULL,
    COMMENTS5 nvarchar(max) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_IVD PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_WLO", <Script>
CREATE TABLE velvatix_WLO (
    DTB nvarchar(10) NOT NULL,
    WLO_ID nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    LOOKUP nvarchar(50) NULL,
    SITE nvarchar(50) NULL,
    DEPARTMENT nvarchar(50) NULL,
    GROUP_ID nvarchar(20) NULL,
    TEAM_ID nvarchar(20) NULL,
    COST_CENTER nvarchar(20) NULL,
    GL_ACCOUNT1 nvarchar(20) NULL,
    GL_ACCOUNT2 nvarchar(20) NULL,
    GL_ACCOUNT3 nvarchar(20) NULL,
    GL_ACCOUNT4 nvarchar(20) NULL,
    GL_ACCOUNT5 nvarchar(20) NULL,
    ANAL_L0 nvarchar(15) NULL,
    ANAL_L1 nvarchar(15) NULL,
    ANAL_L2 nvarchar(15) NULL,
    ANAL_L3 nvarchar(15) NULL,
    ANAL_L4 nvarchar(15) NULL,
    ANAL_L5 nvarchar(15) NULL,
    ANAL_L6 nvarchar(15) NULL,
    ANAL_L7 nvarchar(15) NULL,
    ANAL_L8 nvarchar(15) NULL,
    ANAL_L9 nvarchar(15) NULL,
    CLOSED nvarchar(1) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_WLO PRIMARY KEY (DTB, WLO_ID)
)</Script>.Value},
            {"velvatix_CDD", <Script>
CREATE TABLE velvatix_CDD (
    DTB nvarchar(10) NOT NULL,
    CDD_CODE nvarchar(20) NOT NULL,
    CDD_NAME nvarchar(100) NULL,
    FIRST_NAME nvarchar(50) NULL,
    MID_NAME nvarchar(50) NULL,
    LAST_NAME nvarchar(50) NULL,
    DOB datetime NULL,
    GENDER nvarchar(10) NULL,
    NATIONALITY nvarchar(50) NULL,
    ETHNIC nvarchar(50) NULL,
    MARITAL_STATUS nvarchar(20) NULL,
    ID_CARD_NO nvarchar(30) NULL,
    PASSPORT_NO nvarchar(30) NULL,
    HOME_TEL nvarchar(30) NULL,
    CELL_PHONE nvarchar(30) NULL,
    EMAIL nvarchar(100) NULL,
    IM nvarchar(100) NULL,
    CURRENT_ADDR nvarchar(250) NULL,
    CURRENT_CITY nvarchar(50) NULL,
    PERMANENT_ADDR nvarchar(250) NULL,
    PERMANENT_CITY nvarchar(50) NULL,
    AGENT nvarchar(100) NULL,
    APPLY_DATE datetime NULL,
    APPLY_PERIOD int NULL,
    APPLY_TO nvarchar(50) NULL,
    AVAILABLE_DATE datetime NULL,
    DAG nvarchar(20) NULL,
    EMPL_CODE nvarchar(20) NULL,
    HIRED nvarchar(1) NULL,
    NC_CDD0 nvarchar(15) NULL,
    NC_CDD1 nvarchar(15) NULL,
    NC_CDD2 nvarchar(15) NULL,
    NC_CDD3 nvarchar(15) NULL,
    NC_CDD4 nvarchar(15) NULL,
    NC_CDD5 nvarchar(15) NULL,
    NC_CDD6 nvarchar(15) NULL,
    NC_CDD7 nvarchar(15) NULL,
    NC_CDD8 nvarchar(15) NULL,
    NC_CDD9 nvarchar(15) NULL,
    TAGS nvarchar(250) NULL,
    NOTES nvarchar(max) NULL,
    CDD_STATUS nvarchar(20) NULL,
    CONSTRAINT PK_velvatix_CDD PRIMARY KEY (DTB, CDD_CODE)
)</Script>.Value},
            {"velvatix_EVT", <Script>
CREATE TABLE velvatix_EVT (
    DTB nvarchar(10) NOT NULL,
    EVENT_TYPE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    ACCOUNT_PER_LINE nvarchar(1) NULL,
    ASSET_ENTRY nvarchar(1) NULL,
    DOCUMENT_ENTRY nvarchar(1) NULL,
    WRK_LOCATION_ENTRY nvarchar(1) NULL,
    EV_ANALYSIS0 nvarchar(10) NULL,
    EV_ANALYSIS1 nvarchar(10) NULL,
    EV_ANALYSIS2 nvarchar(10) NULL,
    EV_ANALYSIS3 nvarchar(10) NULL,
    EV_ANALYSIS4 nvarchar(10) NULL,
    EV_ANALYSIS5 nvarchar(10) NULL,
    EV_ANALYSIS6 nvarchar(10) NULL,
    EV_ANALYSIS7 nvarchar(10) NULL,
    EV_ANALYSIS8 nvarchar(10) NULL,
    EV_ANALYSIS9 nvarchar(10) NULL,
    NAME_EV_VALUE0 nvarchar(50) NULL,
    NAME_EV_VALUE1 nvarchar(50) NULL,
    NAME_EV_VALUE2 nvarchar(50) NULL,
    NAME_EV_VALUE3 nvarchar(50) NULL,
    NAME_EV_VALUE4 nvarchar(50) NULL,
    NAME_EV_VALUE5 nvarchar(50) NULL,
    NAME_EV_VALUE6 nvarchar(50) NULL,
    NAME_EV_VALUE7 nvarchar(50) NULL,
    NAME_EV_VALUE8 nvarchar(50) NULL,
    NAME_EV_VALUE9 nvarchar(50) NULL,
    NAME_EV_DATE1 nvarchar(50) NULL,
    NAME_EV_DATE2 nvarchar(50) NULL,
    NAME_EV_DATE3 nvarchar(50) NULL,
    NAME_EV_DATE4 nvarchar(50) NULL,
    NAME_EV_DATE5 nvarchar(50) NULL,
    NAME_EV_DESC1 nvarchar(50) NULL,
    NAME_EV_DESC2 nvarchar(50) NULL,
    NAME_EV_DESC3 nvarchar(50) NULL,
    NAME_EV_DESC4 nvarchar(50) NULL,
    NAME_EV_DESC5 nvarchar(50) NULL,
    SUSPEND nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_EVT PRIMARY KEY (DTB, EVENT_TYPE)
)</Script>.Value},
            {"velvatix_ELC", <Script>
CREATE TABLE velvatix_ELC (
    DTB nvarchar(10) NOT NULL,
    CTR_NO nvarchar(20) NOT NULL,
    VERSION int NULL,
    EMPL_CODE nvarchar(20) NULL,
    CTR_TYPE nvarchar(20) NULL,
    CTR_STATUS nvarchar(20) NULL,
    ISSUED_DATE datetime NULL,
    EFFECTIVE_DATE datetime NULL,
    EXPIRY_DATE datetime NULL,
    BASE_SALARY decimal(19,4) NULL,
    CONV_CODE nvarchar(10) NULL,
    BANK_NAME nvarchar(100) NULL,
    BANK_ACC nvarchar(50) NULL,
    BENEFICIARY nvarchar(100) NULL,
    EXT_DESC0 nvarchar(100) NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    EXT_DESC4 nvarchar(100) NULL,
    EXT_DESC5 nvarchar(100) NULL,
    EXT_DESC6 nvarchar(100) NULL,
    EXT_DESC7 nvarchar(100) NULL,
    EXT_DESC8 nvarchar(100) NULL,
    EXT_DESC9 nvarchar(100) NULL,
    VALUE0 decimal(19,4) NULL,
    VALUE1 decimal(19,4) NULL,
    VALUE2 decimal(19,4) NULL,
    VALUE3 decimal(19,4) NULL,
    VALUE4 decimal(19,4) NULL,
    VALUE5 decimal(19,4) NULL,
    VALUE6 decimal(19,4) NULL,
    VALUE7 decimal(19,4) NULL,
    VALUE8 decimal(19,4) NULL,
    VALUE9 decimal(19,4) NULL,
    ELC_DATE0 datetime NULL,
    ELC_DATE1 datetime NULL,
    ELC_DATE2 datetime NULL,
    ELC_DATE3 datetime NULL,
    ELC_DATE4 datetime NULL,
    ELC_PERIOD1 int NULL,
    ELC_PERIOD2 int NULL,
    ELC_PERIOD3 int NULL,
    ELC_PERIOD4 int NULL,
    ELC_PERIOD5 int NULL,
    ELC_VALUE01 decimal(19,4) NULL,
    ELC_VALUE02 decimal(19,4) NULL,
    ELC_VALUE03 decimal(19,4) NULL,
    ELC_VALUE04 decimal(19,4) NULL,
    ELC_VALUE05 decimal(19,4) NULL,
    ELC_VALUE06 decimal(19,4) NULL,
    ELC_VALUE07 decimal(19,4) NULL,
    ELC_VALUE08 decimal(19,4) NULL,
    ELC_VALUE09 decimal(19,4) NULL,
    ELC_VALUE10 decimal(19,4) NULL,
    ELC_VALUE11 decimal(19,4) NULL,
    ELC_VALUE12 decimal(19,4) NULL,
    ELC_VALUE13 decimal(19,4) NULL,
    ELC_VALUE14 decimal(19,4) NULL,
    ELC_VALUE15 decimal(19,4) NULL,
    ELC_VALUE16 decimal(19,4) NULL,
    ELC_VALUE17 decimal(19,4) NULL,
    ELC_VALUE18 decimal(19,4) NULL,
    ELC_VALUE19 decimal(19,4) NULL,
    ELC_VALUE20 decimal(19,4) NULL,
    ELC_VALUE21 decimal(19,4) NULL,
    ELC_VALUE22 decimal(19,4) NULL,
    ELC_VALUE23 decimal(19,4) NULL,
    ELC_VALUE24 decimal(19,4) NULL,
    ELC_VALUE25 decimal(19,4) NULL,
    ELC_VALUE26 decimal(19,4) NULL,
    ELC_VALUE27 decimal(19,4) NULL,
    ELC_VALUE28 decimal(19,4) NULL,
    ELC_VALUE29 decimal(19,4) NULL,
    ELC_VALUE30 decimal(19,4) NULL,
    ELC_VALUE31 decimal(19,4) NULL,
    ELC_VALUE32 decimal(19,4) NULL,
    ELC_VALUE33 decimal(19,4) NULL,
    ELC_VALUE34 decimal(19,4) NULL,
    ELC_VALUE35 decimal(19,4) NULL,
    ELC_VALUE36 decimal(19,4) NULL,
    ELC_VALUE37 decimal(19,4) NULL,
    ELC_VALUE38 decimal(19,4) NULL,
    ELC_VALUE39 decimal(19,4) NULL,
    NC_ELC0 nvarchar(15) NULL,
    NC_ELC1 nvarchar(15) NULL,
    NC_ELC2 nvarchar(15) NULL,
    NC_ELC3 nvarchar(15) NULL,
    NC_ELC4 nvarchar(15) NULL,
    NC_ELC5 nvarchar(15) NULL,
    NC_ELC6 nvarchar(15) NULL,
    NC_ELC7 nvarchar(15) NULL,
    NC_ELC8 nvarchar(15) NULL,
    NC_ELC9 nvarchar(15) NULL,
    NOTES nvarchar(max) NULL,
    SUSPEND nvarchar(1) NULL,
    APPROVED_BY nvarchar(50) NULL,
    APPROVED_DATE datetime NULL,
    APPROVAL_NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_ELC PRIMARY KEY (DTB, CTR_NO, VERSION)
)</Script>.Value},
            {"velvatix_EPH", <Script>
CREATE TABLE velvatix_EPH (
    DTB nvarchar(10) NOT NULL,
    EPH_CODE nvarchar(20) NOT NULL,
    EPH_SUB nvarchar(20) NOT NULL,
    EPH_ID int IDENTITY(1,1) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    EVENT_TYPE nvarchar(20) NULL,
    TARGET_OBJ nvarchar(250) NULL,
    AUTO_KEY nvarchar(50) NULL,
    EDIT_MODE nvarchar(20) NULL,
    DAG nvarchar(20) NULL,
    SUSPEND nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_EPH PRIMARY KEY (DTB, EPH_CODE, EPH_SUB),
    CONSTRAINT UQ_velvatix_EPH UNIQUE (EPH_ID)
)</Script>.Value},
            {"velvatix_TPH", <Script>
CREATE TABLE velvatix_TPH (
    DTB nvarchar(10) NOT NULL,
    PRESET_CODE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    EMPL_CODE nvarchar(20) NULL,
    WLO nvarchar(20) NULL,
    DAG nvarchar(20) NULL,
    SUSPEND nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_TPH PRIMARY KEY (DTB, PRESET_CODE)
)</Script>.Value},
            {"velvatix_TPD", <Script>
CREATE TABLE velvatix_TPD (
    DTB nvarchar(10) NOT NULL,
    PRESET_CODE nvarchar(20) NOT NULL,
    LINE_NO int NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    TS0 nvarchar(15) NULL,
    TS1 nvarchar(15) NULL,
    TS2 nvarchar(15) NULL,
    TS3 nvarchar(15) NULL,
    TS4 nvarchar(15) NULL,
    TS5 nvarchar(15) NULL,
    TS6 nvarchar(15) NULL,
    TS7 nvarchar(15) NULL,
    TS8 nvarchar(15) NULL,
    TS9 nvarchar(15) NULL,
    UNIT nvarchar(10) NULL,
    CONSTRAINT PK_velvatix_TPD PRIMARY KEY (DTB, PRESET_CODE, LINE_NO)
)</Script>.Value},
            {"velvatix_ALW", <Script>
CREATE TABLE velvatix_ALW (
    DTB nvarchar(10) NOT NULL,
    CTR_NO nvarchar(20) NOT NULL,
    ALLOWANCE_CODE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    LOOKUP nvarchar(50) NULL,
    APPLY_DATE datetime NULL,
    SUBMIT_DATE datetime NULL,
    EXPIRY_DATE datetime NULL,
    ALW_VALUE1 decimal(19,4) NULL,
    ALW_VALUE2 decimal(19,4) NULL,
    ALW_VALUE3 decimal(19,4) NULL,
    ALW_VALUE4 decimal(19,4) NULL,
    ALW_VALUE5 decimal(19,4) NULL,
    SUSPEND nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_ALW PRIMARY KEY (DTB, CTR_NO, ALLOWANCE_CODE)
)</Script>.Value},
            {"velvatix_EAW", <Script>
CREATE TABLE velvatix_EAW (
    DTB nvarchar(10) NOT NULL,
    LINE_ID int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    WLO_ID nvarchar(20) NULL,
    DESCRIPTN nvarchar(250) NULL,
    MVMNT_DATE datetime NULL,
    EFFECTIVE_DATE datetime NULL,
    EXPIRY_DATE datetime NULL,
    REFERENCE nvarchar(50) NULL,
    CONCURRENT nvarchar(1) NULL,
    SUSPEND nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_EAW PRIMARY KEY (LINE_ID)
)</Script>.Value},
            {"velvatix_EAH", <Script>
CREATE TABLE velvatix_EAH (
    DTB nvarchar(10) NOT NULL,
    APPRAISAL_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    APPRAISAL_TYPE nvarchar(20) NULL,
    APPRAISAL_DATE datetime NULL,
    DUE_DATE datetime NULL,
    PERFORMANCE_REVIEW_CYCLE nvarchar(20) NULL,
    WLO_ID nvarchar(20) NULL,
    YEAR_IN_POSITION nvarchar(10) NULL,
    SUPERIOR nvarchar(20) NULL,
    SUPERIOR_WLO_ID nvarchar(20) NULL,
    SUPERIOR_POSITION nvarchar(50) NULL,
    APPR_STATUS nvarchar(10) NULL,
    USER_DATA nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_EAH PRIMARY KEY (APPRAISAL_NO)
)</Script>.Value},
            {"velvatix_EAD", <Script>
CREATE TABLE velvatix_EAD (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    APPRAISAL_NO int NULL,
    CODE nvarchar(20) NULL,
    DESCRIPTN nvarchar(250) NULL,
    DESCRIPTN1 nvarchar(250) NULL,
    RATING nvarchar(20) NULL,
    SUPERVISOR_RATING nvarchar(20) NULL,
    ACTION_BY nvarchar(50) NULL,
    APR_DATE1 datetime NULL,
    APR_DATE2 datetime NULL,
    APR_DATE3 datetime NULL,
    APR_DATE4 datetime NULL,
    APR_DATE5 datetime NULL,
    APR_RESULT1 nvarchar(50) NULL,
    APR_RESULT2 nvarchar(50) NULL,
    APR_RESULT3 nvarchar(50) NULL,
    APR_RESULT4 nvarchar(50) NULL,
    APR_RESULT5 nvarchar(50) NULL,
    APR_COMMENT1 nvarchar(max) NULL,
    APR_COMMENT2 nvarchar(max) NULL,
    APR_COMMENT3 nvarchar(max) NULL,
    APR_COMMENT4 nvarchar(max) NULL,
    APR_COMMENT5 nvarchar(max) NULL,
    NOTES nvarchar(max) NULL,
    UPDATED datetime NULL,
    UPDATED_BY nvarchar(50) NULL,
    STATUS nvarchar(10) NULL,
    CONSTRAINT PK_velvatix_EAD PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_ADH", <Script>
CREATE TABLE velvatix_ADH (
    DTB nvarchar(10) NOT NULL,
    ADV_NO nvarchar(20) NOT NULL,
    ADV_DATE datetime NULL,
    EMPL_CODE nvarchar(20) NULL,
    PERIOD int NULL,
    PURPOSE nvarchar(250) NULL,
    RECEIVED_BY nvarchar(50) NULL,
    SUBMIT_BY nvarchar(50) NULL,
    SUBMIT_DATE datetime NULL,
    VERIFIED_BY nvarchar(50) NULL,
    VERIFIED_DATE datetime NULL,
    APPROVED_BY nvarchar(50) NULL,
    APPROVED_DATE datetime NULL,
    VALUE1 decimal(19,4) NULL,
    VALUE2 decimal(19,4) NULL,
    VALUE3 decimal(19,4) NULL,
    VALUE4 decimal(19,4) NULL,
    VALUE5 decimal(19,4) NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_ADH PRIMARY KEY (DTB, ADV_NO)
)</Script>.Value},
            {"velvatix_ADE", <Script>
CREATE TABLE velvatix_ADE (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    ADV_NO nvarchar(20) NULL,
    EXP_DATE datetime NULL,
    EXP_DOC nvarchar(30) NULL,
    PURPOSE_OF_EXP nvarchar(250) NULL,
    TXN_AMOUNT decimal(19,4) NULL,
    CONV_CODE nvarchar(10) NULL,
    CONV_RATE decimal(19,4) NULL,
    AMOUNT decimal(19,4) NULL,
    MEMO_AMT decimal(19,4) NULL,
    BUDGET_CODE nvarchar(20) NULL,
    DR_ACCNT nvarchar(20) NULL,
    CR_ACCNT nvarchar(20) NULL,
    NC_AD0 nvarchar(15) NULL,
    NC_AD1 nvarchar(15) NULL,
    NC_AD2 nvarchar(15) NULL,
    NC_AD3 nvarchar(15) NULL,
    NC_AD4 nvarchar(15) NULL,
    NC_AD5 nvarchar(15) NULL,
    NC_AD6 nvarchar(15) NULL,
    NC_AD7 nvarchar(15) NULL,
    NC_AD8 nvarchar(15) NULL,
    NC_AD9 nvarchar(15) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_ADE PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_TSH", <Script>
CREATE TABLE velvatix_TSH (
    DTB nvarchar(10) NOT NULL,
    LINE_NO int IDENTITY(1,1) NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    TIMESHEET_NO nvarchar(30) NULL,
    TIMESHEET_DATE datetime NULL,
    PERIOD int NULL,
    DESCRIPTN nvarchar(250) NULL,
    QTY decimal(19,4) NULL,
    UNIT nvarchar(10) NULL,
    TS0 nvarchar(15) NULL,
    TS1 nvarchar(15) NULL,
    TS2 nvarchar(15) NULL,
    TS3 nvarchar(15) NULL,
    TS4 nvarchar(15) NULL,
    TS5 nvarchar(15) NULL,
    TS6 nvarchar(15) NULL,
    TS7 nvarchar(15) NULL,
    TS8 nvarchar(15) NULL,
    TS9 nvarchar(15) NULL,
    VALUE1 decimal(19,4) NULL,
    VALUE2 decimal(19,4) NULL,
    VALUE3 decimal(19,4) NULL,
    VALUE4 decimal(19,4) NULL,
    VALUE5 decimal(19,4) NULL,
    TS_STATUS nvarchar(20) NULL,
    APPR_BY nvarchar(50) NULL,
    APPR_DATE datetime NULL,
    APPR_NOTES nvarchar(max) NULL,
    LOCKED nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_TSH PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_EPR", <Script>
CREATE TABLE velvatix_EPR (
    DTB nvarchar(10) NOT NULL,
    JRNAL_NO int NOT NULL,
    JRNAL_LINE int NOT NULL,
    EMPL_CODE nvarchar(20) NULL,
    TREFERENCE nvarchar(30) NULL,
    PERIOD int NULL,
    TRANS_DATE datetime NULL,
    DESCRIPTN nvarchar(250) NULL,
    BASE_SALARY decimal(19,4) NULL,
    VALUE01 decimal(19,4) NULL,
    VALUE02 decimal(19,4) NULL,
    VALUE03 decimal(19,4) NULL,
    VALUE04 decimal(19,4) NULL,
    VALUE05 decimal(19,4) NULL,
    VALUE06 decimal(19,4) NULL,
    VALUE07 decimal(19,4) NULL,
    VALUE08 decimal(19,4) NULL,
    VALUE09 decimal(19,4) NULL,
    VALUE10 decimal(19,4) NULL,
    VALUE11 decimal(19,4) NULL,
    VALUE12 decimal(19,4) NULL,
    VALUE13 decimal(19,4) NULL,
    VALUE14 decimal(19,4) NULL,
    VALUE15 decimal(19,4) NULL,
    VALUE16 decimal(19,4) NULL,
    VALUE17 decimal(19,4) NULL,
    VALUE18 decimal(19,4) NULL,
    VALUE19 decimal(19,4) NULL,
    VALUE20 decimal(19,4) NULL,
    VALUE21 decimal(19,4) NULL,
    VALUE22 decimal(19,4) NULL,
    VALUE23 decimal(19,4) NULL,
    VALUE24 decimal(19,4) NULL,
    VALUE25 decimal(19,4) NULL,
    VALUE26 decimal(19,4) NULL,
    VALUE27 decimal(19,4) NULL,
    VALUE28 decimal(19,4) NULL,
    VALUE29 decimal(19,4) NULL,
    VALUE30 decimal(19,4) NULL,
    CONV_CODE nvarchar(10) NULL,
    ANAL_Y0 nvarchar(15) NULL,
    ANAL_Y1 nvarchar(15) NULL,
    ANAL_Y2 nvarchar(15) NULL,
    ANAL_Y3 nvarchar(15) NULL,
    ANAL_Y4 nvarchar(15) NULL,
    ANAL_Y5 nvarchar(15) NULL,
    ANAL_Y6 nvarchar(15) NULL,
    ANAL_Y7 nvarchar(15) NULL,
    ANAL_Y8 nvarchar(15) NULL,
    ANAL_Y9 nvarchar(15) NULL,
    EXT_DATE1 datetime NULL,
    EXT_DATE2 datetime NULL,
    EXT_DATE3 datetime NULL,
    EXT_DATE4 datetime NULL,
    EXT_DATE5 datetime NULL,
    EXT_DESC1 nvarchar(100) NULL,
    EXT_DESC2 nvarchar(100) NULL,
    EXT_DESC3 nvarchar(100) NULL,
    EXT_DESC4 nvarchar(100) NULL,
    EXT_DESC5 nvarchar(100) NULL,
    APPROVED_BY nvarchar(50) NULL,
    APPROVED_DATE datetime NULL,
    APPROVAL_NOTES nvarchar(max) NULL,
    POSTED_BY nvarchar(50) NULL,
    POSTED_DATE datetime NULL,
    POSTING_NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_EPR PRIMARY KEY (DTB, JRNAL_NO, JRNAL_LINE)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_EMP_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EMP_InsertUpdate
    @DTB nvarchar(10), @EMPL_CODE nvarchar(20), @FIRST_NAME nvarchar(50), @MID_NAME nvarchar(50),
    @LAST_NAME nvarchar(50), @OTHER_NAME nvarchar(100), @DOB datetime, @POB nvarchar(100),
    @NATIONALITY nvarchar(50), @ETHNIC nvarchar(50), @MARITAL_STATUS nvarchar(20), @ID_CARD_NO nvarchar(30),
    @GENDER nvarchar(10), @PASSPORT_NO nvarchar(30), @HOME_TEL nvarchar(30), @PERMANENT_ADDR nvarchar(250),
    @PERMANENT_CITY nvarchar(50), @CELL_PHONE nvarchar(30), @CURRENT_ADDR nvarchar(250),
    @CURRENT_CITY nvarchar(50), @EMAIL nvarchar(100), @IM nvarchar(100), @WWW nvarchar(100),
    @ANAL_E0 nvarchar(15), @ANAL_E1 nvarchar(15), @ANAL_E2 nvarchar(15), @ANAL_E3 nvarchar(15),
    @ANAL_E4 nvarchar(15), @ANAL_E5 nvarchar(15), @ANAL_E6 nvarchar(15), @ANAL_E7 nvarchar(15),
    @ANAL_E8 nvarchar(15), @ANAL_E9 nvarchar(15), @EMERGENCY_CONTACT nvarchar(250), @EMP_DATE0 datetime,
    @EMP_DATE1 datetime, @EMP_DATE2 datetime, @EMP_DATE3 datetime, @EMP_DATE4 datetime,
    @EMP_DESC0 nvarchar(100), @EMP_DESC1 nvarchar(100), @EMP_DESC2 nvarchar(100), @EMP_DESC3 nvarchar(100),
    @EMP_DESC4 nvarchar(100), @EMP_DESC5 nvarchar(100), @EMP_DESC6 nvarchar(100), @EMP_DESC7 nvarchar(100),
    @EMP_DESC8 nvarchar(100), @EMP_DESC9 nvarchar(100), @EMP_NOTE1 nvarchar(max), @EMP_NOTE2 nvarchar(max),
    @EMP_NOTE3 nvarchar(max), @EMP_NOTE4 nvarchar(max), @EMP_NOTE5 nvarchar(max), @EMP_PERIOD0 int,
    @EMP_PERIOD1 int, @EMP_PERIOD2 int, @EMP_PERIOD3 int, @EMP_PERIOD4 int, @HOBBY nvarchar(250),
    @NOTES nvarchar(max), @SUSPEND nvarchar(1), @DAG nvarchar(20)
AS
IF EXISTS (SELECT * FROM velvatix_EMP WHERE DTB = @DTB AND EMPL_CODE = @EMPL_CODE)
    UPDATE velvatix_EMP SET
        FIRST_NAME = @FIRST_NAME, MID_NAME = @MID_NAME, LAST_NAME = @LAST_NAME, OTHER_NAME = @OTHER_NAME,
        DOB = @DOB, POB = @POB, NATIONALITY = @NATIONALITY, ETHNIC = @ETHNIC,
        MARITAL_STATUS = @MARITAL_STATUS, ID_CARD_NO = @ID_CARD_NO, GENDER = @GENDER,
        PASSPORT_NO = @PASSPORT_NO, HOME_TEL = @HOME_TEL, PERMANENT_ADDR = @PERMANENT_ADDR,
        PERMANENT_CITY = @PERMANENT_CITY, CELL_PHONE = @CELL_PHONE, CURRENT_ADDR = @CURRENT_ADDR,
        CURRENT_CITY = @CURRENT_CITY, EMAIL = @EMAIL, IM = @IM, WWW = @WWW, ANAL_E0 = @ANAL_E0,
        ANAL_E1 = @ANAL_E1, ANAL_E2 = @ANAL_E2, ANAL_E3 = @ANAL_E3, ANAL_E4 = @ANAL_E4, ANAL_E5 = @ANAL_E5,
        ANAL_E6 = @ANAL_E6, ANAL_E7 = @ANAL_E7, ANAL_E8 = @ANAL_E8, ANAL_E9 = @ANAL_E9,
        EMERGENCY_CONTACT = @EMERGENCY_CONTACT, EMP_DATE0 = @EMP_DATE0, EMP_DATE1 = @EMP_DATE1,
        EMP_DATE2 = @EMP_DATE2, EMP_DATE3 = @EMP_DATE3, EMP_DATE4 = @EMP_DATE4, EMP_DESC0 = @EMP_DESC0,
        EMP_DESC1 = @EMP_DESC1, EMP_DESC2 = @EMP_DESC2, EMP_DESC3 = @EMP_DESC3, EMP_DESC4 = @EMP_DESC4,
        EMP_DESC5 = @EMP_DESC5, EMP_DESC6 = @EMP_DESC6, EMP_DESC7 = @EMP_DESC7, EMP_DESC8 = @EMP_DESC8,
        EMP_DESC9 = @EMP_DESC9, EMP_NOTE1 = @EMP_NOTE1, EMP_NOTE2 = @EMP_NOTE2, EMP_NOTE3 = @EMP_NOTE3,
        EMP_NOTE4 = @EMP_NOTE4, EMP_NOTE5 = @EMP_NOTE5, EMP_PERIOD0 = @EMP_PERIOD0,
        EMP_PERIOD1 = @EMP_PERIOD1, EMP_PERIOD2 = @EMP_PERIOD2, EMP_PERIOD3 = @EMP_PERIOD3,
        EMP_PERIOD4 = @EMP_PERIOD4, HOBBY = @HOBBY, NOTES = @NOTES, SUSPEND = @SUSPEND, DAG = @DAG
    WHERE DTB = @DTB AND EMPL_CODE = @EMPL_CODE
ELSE
    INSERT INTO velvatix_EMP (DTB, EMPL_CODE, FIRST_NAME, MID_NAME, LAST_NAME, OTHER_NAME, DOB, POB, NATIONALITY, ETHNIC, MARITAL_STATUS, ID_CARD_NO, GENDER, PASSPORT_NO, HOME_TEL, PERMANENT_ADDR, PERMANENT_CITY, CELL_PHONE, CURRENT_ADDR, CURRENT_CITY, EMAIL, IM, WWW, ANAL_E0, ANAL_E1, ANAL_E2, ANAL_E3, ANAL_E4, ANAL_E5, ANAL_E6, ANAL_E7, ANAL_E8, ANAL_E9, EMERGENCY_CONTACT, EMP_DATE0, EMP_DATE1, EMP_DATE2, EMP_DATE3, EMP_DATE4, EMP_DESC0, EMP_DESC1, EMP_DESC2, EMP_DESC3, EMP_DESC4, EMP_DESC5, EMP_DESC6, EMP_DESC7, EMP_DESC8, EMP_DESC9, EMP_NOTE1, EMP_NOTE2, EMP_NOTE3, EMP_NOTE4, EMP_NOTE5, EMP_PERIOD0, EMP_PERIOD1, EMP_PERIOD2, EMP_PERIOD3, EMP_PERIOD4, HOBBY, NOTES, SUSPEND, DAG)
    VALUES (@DTB, @EMPL_CODE, @FIRST_NAME, @MID_NAME, @LAST_NAME, @OTHER_NAME, @DOB, @POB, @NATIONALITY, @ETHNIC, @MARITAL_STATUS, @ID_CARD_NO, @GENDER, @PASSPORT_NO, @HOME_TEL, @PERMANENT_ADDR, @PERMANENT_CITY, @CELL_PHONE, @CURRENT_ADDR, @CURRENT_CITY, @EMAIL, @IM, @WWW, @ANAL_E0, @ANAL_E1, @ANAL_E2, @ANAL_E3, @ANAL_E4, @ANAL_E5, @ANAL_E6, @ANAL_E7, @ANAL_E8, @ANAL_E9, @EMERGENCY_CONTACT, @EMP_DATE0, @EMP_DATE1, @EMP_DATE2, @EMP_DATE3, @EMP_DATE4, @EMP_DESC0, @EMP_DESC1, @EMP_DESC2, @EMP_DESC3, @EMP_DESC4, @EMP_DESC5, @EMP_DESC6, @EMP_DESC7, @EMP_DESC8, @EMP_DESC9, @EMP_NOTE1, @EMP_NOTE2, @EMP_NOTE3, @EMP_NOTE4, @EMP_NOTE5, @EMP_PERIOD0, @EMP_PERIOD1, @EMP_PERIOD2, @EMP_PERIOD3, @EMP_PERIOD4, @HOBBY, @NOTES, @SUSPEND, @DAG)
</Script>.Value},
            {"velvatix_EEV_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EEV_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @EMPL_CODE nvarchar(20), @EVENT_TYPE nvarchar(20),
    @EVENT_DATE datetime, @EFFECTIVE_DATE datetime, @ISSUED_DATE datetime, @DOC_NO nvarchar(30),
    @DESCRIPTN nvarchar(250), @EV_VALUE0 decimal(19,4), @EV_VALUE1 decimal(19,4), @EV_VALUE2 decimal(19,4),
    @EV_VALUE3 decimal(19,4), @EV_VALUE4 decimal(19,4), @EV_VALUE5 decimal(19,4), @EV_VALUE6 decimal(19,4),
    @EV_VALUE7 decimal(19,4), @EV_VALUE8 decimal(19,4), @EV_VALUE9 decimal(19,4), @EV_DATE1 datetime,
    @EV_DATE2 datetime, @EV_DATE3 datetime, @EV_DATE4 datetime, @EV_DATE5 datetime, @EV_DESC1 nvarchar(250),
    @EV_DESC2 nvarchar(250), @EV_DESC3 nvarchar(250), @EV_DESC4 nvarchar(250), @EV_DESC5 nvarchar(250),
    @NC_EV0 nvarchar(15), @NC_EV1 nvarchar(15), @NC_EV2 nvarchar(15), @NC_EV3 nvarchar(15),
    @NC_EV4 nvarchar(15), @NC_EV5 nvarchar(15), @NC_EV6 nvarchar(15), @NC_EV7 nvarchar(15),
    @NC_EV8 nvarchar(15), @NC_EV9 nvarchar(15), @WRK_LOCATION nvarchar(20), @NOTES nvarchar(max),
    @LOCKED nvarchar(50)
AS
IF EXISTS (SELECT * FROM velvatix_EEV WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_EEV SET
        EMPL_CODE = @EMPL_CODE, EVENT_TYPE = @EVENT_TYPE, EVENT_DATE = @EVENT_DATE,
        EFFECTIVE_DATE = @EFFECTIVE_DATE, ISSUED_DATE = @ISSUED_DATE, DOC_NO = @DOC_NO,
        DESCRIPTN = @DESCRIPTN, EV_VALUE0 = @EV_VALUE0, EV_VALUE1 = @EV_VALUE1, EV_VALUE2 = @EV_VALUE2,
        EV_VALUE3 = @EV_VALUE3, EV_VALUE4 = @EV_VALUE4, EV_VALUE5 = @EV_VALUE5, EV_VALUE6 = @EV_VALUE6,
        EV_VALUE7 = @EV_VALUE7, EV_VALUE8 = @EV_VALUE8, EV_VALUE9 = @EV_VALUE9, EV_DATE1 = @EV_DATE1,
        EV_DATE2 = @EV_DATE2, EV_DATE3 = @EV_DATE3, EV_DATE4 = @EV_DATE4, EV_DATE5 = @EV_DATE5,
        EV_DESC1 = @EV_DESC1, EV_DESC2 = @EV_DESC2, EV_DESC3 = @EV_DESC3, EV_DESC4 = @EV_DESC4,
        EV_DESC5 = @EV_DESC5, NC_EV0 = @NC_EV0, NC_EV1 = @NC_EV1, NC_EV2 = @NC_EV2, NC_EV3 = @NC_EV3,
        NC_EV4 = @NC_EV4, NC_EV5 = @NC_EV5, NC_EV6 = @NC_EV6, NC_EV7 = @NC_EV7, NC_EV8 = @NC_EV8,
        NC_EV9 = @NC_EV9, WRK_LOCATION = @WRK_LOCATION, NOTES = @NOTES, LOCKED = @LOCKED
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_EEV (DTB, EMPL_CODE, EVENT_TYPE, EVENT_DATE, EFFECTIVE_DATE, ISSUED_DATE, DOC_NO, DESCRIPTN, EV_VALUE0, EV_VALUE1, EV_VALUE2, EV_VALUE3, EV_VALUE4, EV_VALUE5, EV_VALUE6, EV_VALUE7, EV_VALUE8, EV_VALUE9, EV_DATE1, EV_DATE2, EV_DATE3, EV_DATE4, EV_DATE5, EV_DESC1, EV_DESC2, EV_DESC3, EV_DESC4, EV_DESC5, NC_EV0, NC_EV1, NC_EV2, NC_EV3, NC_EV4, NC_EV5, NC_EV6, NC_EV7, NC_EV8, NC_EV9, WRK_LOCATION, NOTES, LOCKED)
    VALUES (@DTB, @EMPL_CODE, @EVENT_TYPE, @EVENT_DATE, @EFFECTIVE_DATE, @ISSUED_DATE, @DOC_NO, @DESCRIPTN, @EV_VALUE0, @EV_VALUE1, @EV_VALUE2, @EV_VALUE3, @EV_VALUE4, @EV_VALUE5, @EV_VALUE6, @EV_VALUE7, @EV_VALUE8, @EV_VALUE9, @EV_DATE1, @EV_DATE2, @EV_DATE3, @EV_DATE4, @EV_DATE5, @EV_DESC1, @EV_DESC2, @EV_DESC3, @EV_DESC4, @EV_DESC5, @NC_EV0, @NC_EV1, @NC_EV2, @NC_EV3, @NC_EV4, @NC_EV5, @NC_EV6, @NC_EV7, @NC_EV8, @NC_EV9, @WRK_LOCATION, @NOTES, @LOCKED)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EHR_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EHR_InsertUpdate
    @DTB nvarchar(10), @PAGE_NO int OUTPUT, @EMPL_CODE nvarchar(20), @UPDATED datetime, @HEIGHT nvarchar(20),
    @WEIGHT nvarchar(20), @BLOOD_GROUP nvarchar(10), @BLOOD_PRESSURE nvarchar(20),
    @TENSION_OF_PULSE nvarchar(20), @OPTIC_LEFT_EYE nvarchar(20), @OPTIC_RIGHT_EYE nvarchar(20),
    @THORAX_AVERAGE nvarchar(20), @THORAX_ASPIRATION nvarchar(20), @THORAX_EXHALE nvarchar(20),
    @ALLERGY nvarchar(250), @DISABILITY nvarchar(250), @HEART nvarchar(250), @LUNG nvarchar(250),
    @DIGEST nvarchar(250), @NERVOUS nvarchar(250), @DERMAL nvarchar(250), @EAR nvarchar(250),
    @NOSE nvarchar(250), @THROAT nvarchar(250), @TOOTH nvarchar(250), @URETHRA nvarchar(250),
    @REPRODUCTION nvarchar(250), @DOCTOR_NAME nvarchar(100), @DOCTOR_CONTACT nvarchar(100),
    @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_EHR WHERE PAGE_NO = @PAGE_NO)
    UPDATE velvatix_EHR SET
        EMPL_CODE = @EMPL_CODE, UPDATED = @UPDATED, HEIGHT = @HEIGHT, WEIGHT = @WEIGHT,
        BLOOD_GROUP = @BLOOD_GROUP, BLOOD_PRESSURE = @BLOOD_PRESSURE, TENSION_OF_PULSE = @TENSION_OF_PULSE,
        OPTIC_LEFT_EYE = @OPTIC_LEFT_EYE, OPTIC_RIGHT_EYE = @OPTIC_RIGHT_EYE,
        THORAX_AVERAGE = @THORAX_AVERAGE, THORAX_ASPIRATION = @THORAX_ASPIRATION,
        THORAX_EXHALE = @THORAX_EXHALE, ALLERGY = @ALLERGY, DISABILITY = @DISABILITY, HEART = @HEART,
        LUNG = @LUNG, DIGEST = @DIGEST, NERVOUS = @NERVOUS, DERMAL = @DERMAL, EAR = @EAR, NOSE = @NOSE,
        THROAT = @THROAT, TOOTH = @TOOTH, URETHRA = @URETHRA, REPRODUCTION = @REPRODUCTION,
        DOCTOR_NAME = @DOCTOR_NAME, DOCTOR_CONTACT = @DOCTOR_CONTACT, NOTES = @NOTES
    WHERE PAGE_NO = @PAGE_NO
ELSE
BEGIN
    INSERT INTO velvatix_EHR (DTB, EMPL_CODE, UPDATED, HEIGHT, WEIGHT, BLOOD_GROUP, BLOOD_PRESSURE, TENSION_OF_PULSE, OPTIC_LEFT_EYE, OPTIC_RIGHT_EYE, THORAX_AVERAGE, THORAX_ASPIRATION, THORAX_EXHALE, ALLERGY, DISABILITY, HEART, LUNG, DIGEST, NERVOUS, DERMAL, EAR, NOSE, THROAT, TOOTH, URETHRA, REPRODUCTION, DOCTOR_NAME, DOCTOR_CONTACT, NOTES)
    VALUES (@DTB, @EMPL_CODE, @UPDATED, @HEIGHT, @WEIGHT, @BLOOD_GROUP, @BLOOD_PRESSURE, @TENSION_OF_PULSE, @OPTIC_LEFT_EYE, @OPTIC_RIGHT_EYE, @THORAX_AVERAGE, @THORAX_ASPIRATION, @THORAX_EXHALE, @ALLERGY, @DISABILITY, @HEART, @LUNG, @DIGEST, @NERVOUS, @DERMAL, @EAR, @NOSE, @THROAT, @TOOTH, @URETHRA, @REPRODUCTION, @DOCTOR_NAME, @DOCTOR_CONTACT, @NOTES)
    SET @PAGE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_ESN_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ESN_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @EMPL_CODE nvarchar(20), @CNT_TYPE nvarchar(20),
    @CONTACT_ID nvarchar(20), @CONTACT_NAME nvarchar(100), @NICK_NAME nvarchar(50),
    @REL_EMPL_CODE nvarchar(20), @DOB datetime, @OCCUPATION nvarchar(100), @PHONE1 nvarchar(30),
    @EMAIL nvarchar(100), @IM nvarchar(100), @WEB nvarchar(100), @ALIVE nvarchar(1),
    @IS_EMERGENCY nvarchar(1), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_ESN WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_ESN SET
        EMPL_CODE = @EMPL_CODE, CNT_TYPE = @CNT_TYPE, CONTACT_ID = @CONTACT_ID, CONTACT_NAME = @CONTACT_NAME,
        NICK_NAME = @NICK_NAME, REL_EMPL_CODE = @REL_EMPL_CODE, DOB = @DOB, OCCUPATION = @OCCUPATION,
        PHONE1 = @PHONE1, EMAIL = @EMAIL, IM = @IM, WEB = @WEB, ALIVE = @ALIVE, IS_EMERGENCY = @IS_EMERGENCY,
        NOTES = @NOTES
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_ESN (DTB, EMPL_CODE, CNT_TYPE, CONTACT_ID, CONTACT_NAME, NICK_NAME, REL_EMPL_CODE, DOB, OCCUPATION, PHONE1, EMAIL, IM, WEB, ALIVE, IS_EMERGENCY, NOTES)
    VALUES (@DTB, @EMPL_CODE, @CNT_TYPE, @CONTACT_ID, @CONTACT_NAME, @NICK_NAME, @REL_EMPL_CODE, @DOB, @OCCUPATION, @PHONE1, @EMAIL, @IM, @WEB, @ALIVE, @IS_EMERGENCY, @NOTES)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_INS_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_INS_InsertUpdate
    @DTB nvarchar(10), @INS_REG_NO nvarchar(30), @LINE_NO int, @EMPL_CODE nvarchar(20),
    @INS_TYPE nvarchar(20), @ISSUED_BY nvarchar(100), @ISSUED_DATE datetime, @START_DATE datetime,
    @EXPIRY_DATE datetime, @HOSPITAL nvarchar(100), @COM_PERCENT decimal(19,4), @EMP_PERCENT decimal(19,4),
    @EXT_DATE1 datetime, @EXT_DATE2 datetime, @EXT_DATE3 datetime, @EXT_DATE4 datetime, @EXT_DATE5 datetime,
    @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100), @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100),
    @EXT_DESC5 nvarchar(100), @EXT_VALUE1 decimal(19,4), @EXT_VALUE2 decimal(19,4),
    @EXT_VALUE3 decimal(19,4), @EXT_VALUE4 decimal(19,4), @EXT_VALUE5 decimal(19,4), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_INS WHERE DTB = @DTB AND INS_REG_NO = @INS_REG_NO)
    UPDATE velvatix_INS SET
        LINE_NO = @LINE_NO, EMPL_CODE = @EMPL_CODE, INS_TYPE = @INS_TYPE, ISSUED_BY = @ISSUED_BY,
        ISSUED_DATE = @ISSUED_DATE, START_DATE = @START_DATE, EXPIRY_DATE = @EXPIRY_DATE,
        HOSPITAL = @HOSPITAL, COM_PERCENT = @COM_PERCENT, EMP_PERCENT = @EMP_PERCENT, EXT_DATE1 = @EXT_DATE1,
        EXT_DATE2 = @EXT_DATE2, EXT_DATE3 = @EXT_DATE3, EXT_DATE4 = @EXT_DATE4, EXT_DATE5 = @EXT_DATE5,
        EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2, EXT_DESC3 = @EXT_DESC3, EXT_DESC4 = @EXT_DESC4,
        EXT_DESC5 = @EXT_DESC5, EXT_VALUE1 = @EXT_VALUE1, EXT_VALUE2 = @EXT_VALUE2, EXT_VALUE3 = @EXT_VALUE3,
        EXT_VALUE4 = @EXT_VALUE4, EXT_VALUE5 = @EXT_VALUE5, NOTES = @NOTES
    WHERE DTB = @DTB AND INS_REG_NO = @INS_REG_NO
ELSE
    INSERT INTO velvatix_INS (DTB, INS_REG_NO, LINE_NO, EMPL_CODE, INS_TYPE, ISSUED_BY, ISSUED_DATE, START_DATE, EXPIRY_DATE, HOSPITAL, COM_PERCENT, EMP_PERCENT, EXT_DATE1, EXT_DATE2, EXT_DATE3, EXT_DATE4, EXT_DATE5, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DESC5, EXT_VALUE1, EXT_VALUE2, EXT_VALUE3, EXT_VALUE4, EXT_VALUE5, NOTES)
    VALUES (@DTB, @INS_REG_NO, @LINE_NO, @EMPL_CODE, @INS_TYPE, @ISSUED_BY, @ISSUED_DATE, @START_DATE, @EXPIRY_DATE, @HOSPITAL, @COM_PERCENT, @EMP_PERCENT, @EXT_DATE1, @EXT_DATE2, @EXT_DATE3, @EXT_DATE4, @EXT_DATE5, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DESC5, @EXT_VALUE1, @EXT_VALUE2, @EXT_VALUE3, @EXT_VALUE4, @EXT_VALUE5, @NOTES)
</Script>.Value},
            {"velvatix_CER_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CER_InsertUpdate
    @DTB nvarchar(10), @CER_NO nvarchar(30), @EMPL_CODE nvarchar(20), @CER_TYPE nvarchar(20),
    @ISSUED_BY nvarchar(100), @ISSUED_DATE datetime, @EXPIRY_DATE datetime, @EXT_DESC0 nvarchar(100),
    @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100), @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100),
    @EXT_DESC5 nvarchar(100), @EXT_DESC6 nvarchar(100), @EXT_DESC7 nvarchar(100), @EXT_DESC8 nvarchar(100),
    @EXT_DESC9 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_CER WHERE DTB = @DTB AND CER_NO = @CER_NO)
    UPDATE velvatix_CER SET
        EMPL_CODE = @EMPL_CODE, CER_TYPE = @CER_TYPE, ISSUED_BY = @ISSUED_BY, ISSUED_DATE = @ISSUED_DATE,
        EXPIRY_DATE = @EXPIRY_DATE, EXT_DESC0 = @EXT_DESC0, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2,
        EXT_DESC3 = @EXT_DESC3, EXT_DESC4 = @EXT_DESC4, EXT_DESC5 = @EXT_DESC5, EXT_DESC6 = @EXT_DESC6,
        EXT_DESC7 = @EXT_DESC7, EXT_DESC8 = @EXT_DESC8, EXT_DESC9 = @EXT_DESC9
    WHERE DTB = @DTB AND CER_NO = @CER_NO
ELSE
    INSERT INTO velvatix_CER (DTB, CER_NO, EMPL_CODE, CER_TYPE, ISSUED_BY, ISSUED_DATE, EXPIRY_DATE, EXT_DESC0, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DESC5, EXT_DESC6, EXT_DESC7, EXT_DESC8, EXT_DESC9)
    VALUES (@DTB, @CER_NO, @EMPL_CODE, @CER_TYPE, @ISSUED_BY, @ISSUED_DATE, @EXPIRY_DATE, @EXT_DESC0, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DESC5, @EXT_DESC6, @EXT_DESC7, @EXT_DESC8, @EXT_DESC9)
</Script>.Value},
            {"velvatix_ECV_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ECV_InsertUpdate
    @DTB nvarchar(10), @PAGE_NO int OUTPUT, @EMPL_CODE nvarchar(20), @FROM_DATE datetime, @TO_DATE datetime,
    @COMPANY nvarchar(100), @WORK_POSITION nvarchar(100), @PROJECT nvarchar(250), @ACHIVEMENTS nvarchar(max),
    @REFERENCE nvarchar(100), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_ECV WHERE PAGE_NO = @PAGE_NO)
    UPDATE velvatix_ECV SET
        EMPL_CODE = @EMPL_CODE, FROM_DATE = @FROM_DATE, TO_DATE = @TO_DATE, COMPANY = @COMPANY,
        WORK_POSITION = @WORK_POSITION, PROJECT = @PROJECT, ACHIVEMENTS = @ACHIVEMENTS,
        REFERENCE = @REFERENCE, NOTES = @NOTES
    WHERE PAGE_NO = @PAGE_NO
ELSE
BEGIN
    INSERT INTO velvatix_ECV (DTB, EMPL_CODE, FROM_DATE, TO_DATE, COMPANY, WORK_POSITION, PROJECT, ACHIVEMENTS, REFERENCE, NOTES)
    VALUES (@DTB, @EMPL_CODE, @FROM_DATE, @TO_DATE, @COMPANY, @WORK_POSITION, @PROJECT, @ACHIVEMENTS, @REFERENCE, @NOTES)
    SET @PAGE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EAS_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAS_InsertUpdate
    @DTB nvarchar(10), @LINE_ID int OUTPUT, @EMPL_CODE nvarchar(20), @ASSET_CODE nvarchar(20),
    @ASSET_NAME nvarchar(100), @RECEIVING_DATE datetime, @RETURN_DATE datetime, @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_EAS WHERE LINE_ID = @LINE_ID)
    UPDATE velvatix_EAS SET
        EMPL_CODE = @EMPL_CODE, ASSET_CODE = @ASSET_CODE, ASSET_NAME = @ASSET_NAME,
        RECEIVING_DATE = @RECEIVING_DATE, RETURN_DATE = @RETURN_DATE, NOTES = @NOTES
    WHERE LINE_ID = @LINE_ID
ELSE
BEGIN
    INSERT INTO velvatix_EAS (DTB, EMPL_CODE, ASSET_CODE, ASSET_NAME, RECEIVING_DATE, RETURN_DATE, NOTES)
    VALUES (@DTB, @EMPL_CODE, @ASSET_CODE, @ASSET_NAME, @RECEIVING_DATE, @RETURN_DATE, @NOTES)
    SET @LINE_ID = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EPD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EPD_InsertUpdate
    @DTB nvarchar(10), @EPH_ID int, @LINE_NO int, @SOURCE nvarchar(100), @TARGET nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_EPD WHERE DTB = @DTB AND EPH_ID = @EPH_ID AND LINE_NO = @LINE_NO)
    UPDATE velvatix_EPD SET
        SOURCE = @SOURCE, TARGET = @TARGET
    WHERE DTB = @DTB AND EPH_ID = @EPH_ID AND LINE_NO = @LINE_NO
ELSE
    INSERT INTO velvatix_EPD (DTB, EPH_ID, LINE_NO, SOURCE, TARGET)
    VALUES (@DTB, @EPH_ID, @LINE_NO, @SOURCE, @TARGET)
</Script>.Value},
            {"velvatix_HRQ_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_HRQ_InsertUpdate
    @DTB nvarchar(10), @REQ_ID int OUTPUT, @REQ_NO nvarchar(20), @REQ_DATE datetime, @SUBMIT_BY nvarchar(50),
    @APPR_DATE datetime, @DUE_DATE datetime, @WLO_ID nvarchar(20), @WRK_LOCATION nvarchar(50), @QTY int,
    @AGE_FROM int, @AGE_TO int, @GENDER nvarchar(10), @EDUCATION nvarchar(250), @EXPERIENCE nvarchar(250),
    @SKILL nvarchar(250), @LANG nvarchar(250), @IT nvarchar(250), @EXT_REQ1 nvarchar(250),
    @EXT_REQ2 nvarchar(250), @EXT_REQ3 nvarchar(250), @EXT_REQ4 nvarchar(250), @REQ_REASON1 nvarchar(250),
    @REQ_REASON2 nvarchar(250), @REQ_REASON3 nvarchar(250), @REQ_REASON4 nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_HRQ WHERE REQ_ID = @REQ_ID)
    UPDATE velvatix_HRQ SET
        REQ_NO = @REQ_NO, REQ_DATE = @REQ_DATE, SUBMIT_BY = @SUBMIT_BY, APPR_DATE = @APPR_DATE,
        DUE_DATE = @DUE_DATE, WLO_ID = @WLO_ID, WRK_LOCATION = @WRK_LOCATION, QTY = @QTY,
        AGE_FROM = @AGE_FROM, AGE_TO = @AGE_TO, GENDER = @GENDER, EDUCATION = @EDUCATION,
        EXPERIENCE = @EXPERIENCE, SKILL = @SKILL, LANG = @LANG, IT = @IT, EXT_REQ1 = @EXT_REQ1,
        EXT_REQ2 = @EXT_REQ2, EXT_REQ3 = @EXT_REQ3, EXT_REQ4 = @EXT_REQ4, REQ_REASON1 = @REQ_REASON1,
        REQ_REASON2 = @REQ_REASON2, REQ_REASON3 = @REQ_REASON3, REQ_REASON4 = @REQ_REASON4
    WHERE REQ_ID = @REQ_ID
ELSE
BEGIN
    INSERT INTO velvatix_HRQ (DTB, REQ_NO, REQ_DATE, SUBMIT_BY, APPR_DATE, DUE_DATE, WLO_ID, WRK_LOCATION, QTY, AGE_FROM, AGE_TO, GENDER, EDUCATION, EXPERIENCE, SKILL, LANG, IT, EXT_REQ1, EXT_REQ2, EXT_REQ3, EXT_REQ4, REQ_REASON1, REQ_REASON2, REQ_REASON3, REQ_REASON4)
    VALUES (@DTB, @REQ_NO, @REQ_DATE, @SUBMIT_BY, @APPR_DATE, @DUE_DATE, @WLO_ID, @WRK_LOCATION, @QTY, @AGE_FROM, @AGE_TO, @GENDER, @EDUCATION, @EXPERIENCE, @SKILL, @LANG, @IT, @EXT_REQ1, @EXT_REQ2, @EXT_REQ3, @EXT_REQ4, @REQ_REASON1, @REQ_REASON2, @REQ_REASON3, @REQ_REASON4)
    SET @REQ_ID = @@IDENTITY
END
</Script>.Value},
            {"velvatix_ITV_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ITV_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @CDD_CODE nvarchar(20), @APPLY_TO nvarchar(50),
    @INTERVIEWER nvarchar(50), @IV_DATE datetime, @IV_TIME nvarchar(10), @IV_PLACE nvarchar(100),
    @IV_TYPE nvarchar(20), @IV_STATUS nvarchar(20), @RATE nvarchar(20), @SUMMARY nvarchar(max),
    @EXT_DATE1 datetime, @EXT_DATE2 datetime, @EXT_DATE3 datetime, @EXT_DATE4 datetime,
    @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100), @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100),
    @VALUE1 decimal(19,4), @VALUE2 decimal(19,4), @VALUE3 decimal(19,4), @VALUE4 decimal(19,4),
    @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_ITV WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_ITV SET
        CDD_CODE = @CDD_CODE, APPLY_TO = @APPLY_TO, INTERVIEWER = @INTERVIEWER, IV_DATE = @IV_DATE,
        IV_TIME = @IV_TIME, IV_PLACE = @IV_PLACE, IV_TYPE = @IV_TYPE, IV_STATUS = @IV_STATUS, RATE = @RATE,
        SUMMARY = @SUMMARY, EXT_DATE1 = @EXT_DATE1, EXT_DATE2 = @EXT_DATE2, EXT_DATE3 = @EXT_DATE3,
        EXT_DATE4 = @EXT_DATE4, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2, EXT_DESC3 = @EXT_DESC3,
        EXT_DESC4 = @EXT_DESC4, VALUE1 = @VALUE1, VALUE2 = @VALUE2, VALUE3 = @VALUE3, VALUE4 = @VALUE4,
        NOTES = @NOTES
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_ITV (DTB, CDD_CODE, APPLY_TO, INTERVIEWER, IV_DATE, IV_TIME, IV_PLACE, IV_TYPE, IV_STATUS, RATE, SUMMARY, EXT_DATE1, EXT_DATE2, EXT_DATE3, EXT_DATE4, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, VALUE1, VALUE2, VALUE3, VALUE4, NOTES)
    VALUES (@DTB, @CDD_CODE, @APPLY_TO, @INTERVIEWER, @IV_DATE, @IV_TIME, @IV_PLACE, @IV_TYPE, @IV_STATUS, @RATE, @SUMMARY, @EXT_DATE1, @EXT_DATE2, @EXT_DATE3, @EXT_DATE4, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @NOTES)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_IVD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_IVD_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @ITV_NO int, @ROUND_NO int, @ITV_DATE datetime,
    @INTERVIEWER nvarchar(50), @DESCRIPTN nvarchar(250), @RESULT1 nvarchar(100), @RESULT2 nvarchar(100),
    @RESULT3 nvarchar(100), @RESULT4 nvarchar(100), @RESULT5 nvarchar(100), @COMMENTS1 nvarchar(max),
    @COMMENTS2 nvarchar(max), @COMMENTS3 nvarchar(max), @COMMENTS4 nvarchar(max), @COMMENTS5 nvarchar(max),
    @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_IVD WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_IVD SET
        ITV_NO = @ITV_NO, ROUND_NO = @ROUND_NO, ITV_DATE = @ITV_DATE, INTERVIEWER = @INTERVIEWER,
        DESCRIPTN = @DESCRIPTN, RESULT1 = @RESULT1, RESULT2 = @RESULT2, RESULT3 = @RESULT3,
        RESULT4 = @RESULT4, RESULT5 = @RESULT5, COMMENTS1 = @COMMENTS1, COMMENTS2 = @COMMENTS2,
        COMMENTS3 = @COMMENTS3, COMMENTS4 = @COMMENTS4, COMMENTS5 = @COMMENTS5, NOTES = @NOTES
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_IVD (DTB, ITV_NO, ROUND_NO, ITV_DATE, INTERVIEWER, DESCRIPTN, RESULT1, RESULT2, RESULT3, RESULT4, RESULT5, COMMENTS1, COMMENTS2, COMMENTS3, COMMENTS4, COMMENTS5, NOTES)
    VALUES (@DTB, @ITV_NO, @ROUND_NO, @ITV_DATE, @INTERVIEWER, @DESCRIPTN, @RESULT1, @RESULT2, @RESULT3, @RESULT4, @RESULT5, @COMMENTS1, @COMMENTS2, @COMMENTS3, @COMMENTS4, @COMMENTS5, @NOTES)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_WLO_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_WLO_InsertUpdate
    @DTB nvarchar(10), @WLO_ID nvarchar(20), @DESCRIPTN nvarchar(100), @LOOKUP nvarchar(50),
    @SITE nvarchar(50), @DEPARTMENT nvarchar(50), @GROUP_ID nvarchar(20), @TEAM_ID nvarchar(20),
    @COST_CENTER nvarchar(20), @GL_ACCOUNT1 nvarchar(20), @GL_ACCOUNT2 nvarchar(20),
    @GL_ACCOUNT3 nvarchar(20), @GL_ACCOUNT4 nvarchar(20), @GL_ACCOUNT5 nvarchar(20), @ANAL_L0 nvarchar(15),
    @ANAL_L1 nvarchar(15), @ANAL_L2 nvarchar(15), @ANAL_L3 nvarchar(15), @ANAL_L4 nvarchar(15),
    @ANAL_L5 nvarchar(15), @ANAL_L6 nvarchar(15), @ANAL_L7 nvarchar(15), @ANAL_L8 nvarchar(15),
    @ANAL_L9 nvarchar(15), @CLOSED nvarchar(1), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_WLO WHERE DTB = @DTB AND WLO_ID = @WLO_ID)
    UPDATE velvatix_WLO SET
        DESCRIPTN = @DESCRIPTN, LOOKUP = @LOOKUP, SITE = @SITE, DEPARTMENT = @DEPARTMENT,
        GROUP_ID = @GROUP_ID, TEAM_ID = @TEAM_ID, COST_CENTER = @COST_CENTER, GL_ACCOUNT1 = @GL_ACCOUNT1,
        GL_ACCOUNT2 = @GL_ACCOUNT2, GL_ACCOUNT3 = @GL_ACCOUNT3, GL_ACCOUNT4 = @GL_ACCOUNT4,
        GL_ACCOUNT5 = @GL_ACCOUNT5, ANAL_L0 = @ANAL_L0, ANAL_L1 = @ANAL_L1, ANAL_L2 = @ANAL_L2,
        ANAL_L3 = @ANAL_L3, ANAL_L4 = @ANAL_L4, ANAL_L5 = @ANAL_L5, ANAL_L6 = @ANAL_L6, ANAL_L7 = @ANAL_L7,
        ANAL_L8 = @ANAL_L8, ANAL_L9 = @ANAL_L9, CLOSED = @CLOSED, NOTES = @NOTES
    WHERE DTB = @DTB AND WLO_ID = @WLO_ID
ELSE
    INSERT INTO velvatix_WLO (DTB, WLO_ID, DESCRIPTN, LOOKUP, SITE, DEPARTMENT, GROUP_ID, TEAM_ID, COST_CENTER, GL_ACCOUNT1, GL_ACCOUNT2, GL_ACCOUNT3, GL_ACCOUNT4, GL_ACCOUNT5, ANAL_L0, ANAL_L1, ANAL_L2, ANAL_L3, ANAL_L4, ANAL_L5, ANAL_L6, ANAL_L7, ANAL_L8, ANAL_L9, CLOSED, NOTES)
    VALUES (@DTB, @WLO_ID, @DESCRIPTN, @LOOKUP, @SITE, @DEPARTMENT, @GROUP_ID, @TEAM_ID, @COST_CENTER, @GL_ACCOUNT1, @GL_ACCOUNT2, @GL_ACCOUNT3, @GL_ACCOUNT4, @GL_ACCOUNT5, @ANAL_L0, @ANAL_L1, @ANAL_L2, @ANAL_L3, @ANAL_L4, @ANAL_L5, @ANAL_L6, @ANAL_L7, @ANAL_L8, @ANAL_L9, @CLOSED, @NOTES)
</Script>.Value},
            {"velvatix_CDD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CDD_InsertUpdate
    @DTB nvarchar(10), @CDD_CODE nvarchar(20), @CDD_NAME nvarchar(100), @FIRST_NAME nvarchar(50),
    @MID_NAME nvarchar(50), @LAST_NAME nvarchar(50), @DOB datetime, @GENDER nvarchar(10),
    @NATIONALITY nvarchar(50), @ETHNIC nvarchar(50), @MARITAL_STATUS nvarchar(20), @ID_CARD_NO nvarchar(30),
    @PASSPORT_NO nvarchar(30), @HOME_TEL nvarchar(30), @CELL_PHONE nvarchar(30), @EMAIL nvarchar(100),
    @IM nvarchar(100), @CURRENT_ADDR nvarchar(250), @CURRENT_CITY nvarchar(50),
    @PERMANENT_ADDR nvarchar(250), @PERMANENT_CITY nvarchar(50), @AGENT nvarchar(100), @APPLY_DATE datetime,
    @APPLY_PERIOD int, @APPLY_TO nvarchar(50), @AVAILABLE_DATE datetime, @DAG nvarchar(20),
    @EMPL_CODE nvarchar(20), @HIRED nvarchar(1), @NC_CDD0 nvarchar(15), @NC_CDD1 nvarchar(15),
    @NC_CDD2 nvarchar(15), @NC_CDD3 nvarchar(15), @NC_CDD4 nvarchar(15), @NC_CDD5 nvarchar(15),
    @NC_CDD6 nvarchar(15), @NC_CDD7 nvarchar(15), @NC_CDD8 nvarchar(15), @NC_CDD9 nvarchar(15),
    @TAGS nvarchar(250), @NOTES nvarchar(max), @CDD_STATUS nvarchar(20)
AS
IF EXISTS (SELECT * FROM velvatix_CDD WHERE DTB = @DTB AND CDD_CODE = @CDD_CODE)
    UPDATE velvatix_CDD SET
        CDD_NAME = @CDD_NAME, FIRST_NAME = @FIRST_NAME, MID_NAME = @MID_NAME, LAST_NAME = @LAST_NAME,
        DOB = @DOB, GENDER = @GENDER, NATIONALITY = @NATIONALITY, ETHNIC = @ETHNIC,
        MARITAL_STATUS = @MARITAL_STATUS, ID_CARD_NO = @ID_CARD_NO, PASSPORT_NO = @PASSPORT_NO,
        HOME_TEL = @HOME_TEL, CELL_PHONE = @CELL_PHONE, EMAIL = @EMAIL, IM = @IM,
        CURRENT_ADDR = @CURRENT_ADDR, CURRENT_CITY = @CURRENT_CITY, PERMANENT_ADDR = @PERMANENT_ADDR,
        PERMANENT_CITY = @PERMANENT_CITY, AGENT = @AGENT, APPLY_DATE = @APPLY_DATE,
        APPLY_PERIOD = @APPLY_PERIOD, APPLY_TO = @APPLY_TO, AVAILABLE_DATE = @AVAILABLE_DATE, DAG = @DAG,
        EMPL_CODE = @EMPL_CODE, HIRED = @HIRED, NC_CDD0 = @NC_CDD0, NC_CDD1 = @NC_CDD1, NC_CDD2 = @NC_CDD2,
        NC_CDD3 = @NC_CDD3, NC_CDD4 = @NC_CDD4, NC_CDD5 = @NC_CDD5, NC_CDD6 = @NC_CDD6, NC_CDD7 = @NC_CDD7,
        NC_CDD8 = @NC_CDD8, NC_CDD9 = @NC_CDD9, TAGS = @TAGS, NOTES = @NOTES, CDD_STATUS = @CDD_STATUS
    WHERE DTB = @DTB AND CDD_CODE = @CDD_CODE
ELSE
    INSERT INTO velvatix_CDD (DTB, CDD_CODE, CDD_NAME, FIRST_NAME, MID_NAME, LAST_NAME, DOB, GENDER, NATIONALITY, ETHNIC, MARITAL_STATUS, ID_CARD_NO, PASSPORT_NO, HOME_TEL, CELL_PHONE, EMAIL, IM, CURRENT_ADDR, CURRENT_CITY, PERMANENT_ADDR, PERMANENT_CITY, AGENT, APPLY_DATE, APPLY_PERIOD, APPLY_TO, AVAILABLE_DATE, DAG, EMPL_CODE, HIRED, NC_CDD0, NC_CDD1, NC_CDD2, NC_CDD3, NC_CDD4, NC_CDD5, NC_CDD6, NC_CDD7, NC_CDD8, NC_CDD9, TAGS, NOTES, CDD_STATUS)
    VALUES (@DTB, @CDD_CODE, @CDD_NAME, @FIRST_NAME, @MID_NAME, @LAST_NAME, @DOB, @GENDER, @NATIONALITY, @ETHNIC, @MARITAL_STATUS, @ID_CARD_NO, @PASSPORT_NO, @HOME_TEL, @CELL_PHONE, @EMAIL, @IM, @CURRENT_ADDR, @CURRENT_CITY, @PERMANENT_ADDR, @PERMANENT_CITY, @AGENT, @APPLY_DATE, @APPLY_PERIOD, @APPLY_TO, @AVAILABLE_DATE, @DAG, @EMPL_CODE, @HIRED, @NC_CDD0, @NC_CDD1, @NC_CDD2, @NC_CDD3, @NC_CDD4, @NC_CDD5, @NC_CDD6, @NC_CDD7, @NC_CDD8, @NC_CDD9, @TAGS, @NOTES, @CDD_STATUS)
</Script>.Value},
            {"velvatix_EVT_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EVT_InsertUpdate
    @DTB nvarchar(10), @EVENT_TYPE nvarchar(20), @DESCRIPTN nvarchar(100), @ACCOUNT_PER_LINE nvarchar(1),
    @ASSET_ENTRY nvarchar(1), @DOCUMENT_ENTRY nvarchar(1), @WRK_LOCATION_ENTRY nvarchar(1),
    @EV_ANALYSIS0 nvarchar(10), @EV_ANALYSIS1 nvarchar(10), @EV_ANALYSIS2 nvarchar(10),
    @EV_ANALYSIS3 nvarchar(10), @EV_ANALYSIS4 nvarchar(10), @EV_ANALYSIS5 nvarchar(10),
    @EV_ANALYSIS6 nvarchar(10), @EV_ANALYSIS7 nvarchar(10), @EV_ANALYSIS8 nvarchar(10),
    @EV_ANALYSIS9 nvarchar(10), @NAME_EV_VALUE0 nvarchar(50), @NAME_EV_VALUE1 nvarchar(50),
    @NAME_EV_VALUE2 nvarchar(50), @NAME_EV_VALUE3 nvarchar(50), @NAME_EV_VALUE4 nvarchar(50),
    @NAME_EV_VALUE5 nvarchar(50), @NAME_EV_VALUE6 nvarchar(50), @NAME_EV_VALUE7 nvarchar(50),
    @NAME_EV_VALUE8 nvarchar(50), @NAME_EV_VALUE9 nvarchar(50), @NAME_EV_DATE1 nvarchar(50),
    @NAME_EV_DATE2 nvarchar(50), @NAME_EV_DATE3 nvarchar(50), @NAME_EV_DATE4 nvarchar(50),
    @NAME_EV_DATE5 nvarchar(50), @NAME_EV_DESC1 nvarchar(50), @NAME_EV_DESC2 nvarchar(50),
    @NAME_EV_DESC3 nvarchar(50), @NAME_EV_DESC4 nvarchar(50), @NAME_EV_DESC5 nvarchar(50),
    @SUSPEND nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_EVT WHERE DTB = @DTB AND EVENT_TYPE = @EVENT_TYPE)
    UPDATE velvatix_EVT SET
        DESCRIPTN = @DESCRIPTN, ACCOUNT_PER_LINE = @ACCOUNT_PER_LINE, ASSET_ENTRY = @ASSET_ENTRY,
        DOCUMENT_ENTRY = @DOCUMENT_ENTRY, WRK_LOCATION_ENTRY = @WRK_LOCATION_ENTRY,
        EV_ANALYSIS0 = @EV_ANALYSIS0, EV_ANALYSIS1 = @EV_ANALYSIS1, EV_ANALYSIS2 = @EV_ANALYSIS2,
        EV_ANALYSIS3 = @EV_ANALYSIS3, EV_ANALYSIS4 = @EV_ANALYSIS4, EV_ANALYSIS5 = @EV_ANALYSIS5,
        EV_ANALYSIS6 = @EV_ANALYSIS6, EV_ANALYSIS7 = @EV_ANALYSIS7, EV_ANALYSIS8 = @EV_ANALYSIS8,
        EV_ANALYSIS9 = @EV_ANALYSIS9, NAME_EV_VALUE0 = @NAME_EV_VALUE0, NAME_EV_VALUE1 = @NAME_EV_VALUE1,
        NAME_EV_VALUE2 = @NAME_EV_VALUE2, NAME_EV_VALUE3 = @NAME_EV_VALUE3, NAME_EV_VALUE4 = @NAME_EV_VALUE4,
        NAME_EV_VALUE5 = @NAME_EV_VALUE5, NAME_EV_VALUE6 = @NAME_EV_VALUE6, NAME_EV_VALUE7 = @NAME_EV_VALUE7,
        NAME_EV_VALUE8 = @NAME_EV_VALUE8, NAME_EV_VALUE9 = @NAME_EV_VALUE9, NAME_EV_DATE1 = @NAME_EV_DATE1,
        NAME_EV_DATE2 = @NAME_EV_DATE2, NAME_EV_DATE3 = @NAME_EV_DATE3, NAME_EV_DATE4 = @NAME_EV_DATE4,
        NAME_EV_DATE5 = @NAME_EV_DATE5, NAME_EV_DESC1 = @NAME_EV_DESC1, NAME_EV_DESC2 = @NAME_EV_DESC2,
        NAME_EV_DESC3 = @NAME_EV_DESC3, NAME_EV_DESC4 = @NAME_EV_DESC4, NAME_EV_DESC5 = @NAME_EV_DESC5,
        SUSPEND = @SUSPEND
    WHERE DTB = @DTB AND EVENT_TYPE = @EVENT_TYPE
ELSE
    INSERT INTO velvatix_EVT (DTB, EVENT_TYPE, DESCRIPTN, ACCOUNT_PER_LINE, ASSET_ENTRY, DOCUMENT_ENTRY, WRK_LOCATION_ENTRY, EV_ANALYSIS0, EV_ANALYSIS1, EV_ANALYSIS2, EV_ANALYSIS3, EV_ANALYSIS4, EV_ANALYSIS5, EV_ANALYSIS6, EV_ANALYSIS7, EV_ANALYSIS8, EV_ANALYSIS9, NAME_EV_VALUE0, NAME_EV_VALUE1, NAME_EV_VALUE2, NAME_EV_VALUE3, NAME_EV_VALUE4, NAME_EV_VALUE5, NAME_EV_VALUE6, NAME_EV_VALUE7, NAME_EV_VALUE8, NAME_EV_VALUE9, NAME_EV_DATE1, NAME_EV_DATE2, NAME_EV_DATE3, NAME_EV_DATE4, NAME_EV_DATE5, NAME_EV_DESC1, NAME_EV_DESC2, NAME_EV_DESC3, NAME_EV_DESC4, NAME_EV_DESC5, SUSPEND)
    VALUES (@DTB, @EVENT_TYPE, @DESCRIPTN, @ACCOUNT_PER_LINE, @ASSET_ENTRY, @DOCUMENT_ENTRY, @WRK_LOCATION_ENTRY, @EV_ANALYSIS0, @EV_ANALYSIS1, @EV_ANALYSIS2, @EV_ANALYSIS3, @EV_ANALYSIS4, @EV_ANALYSIS5, @EV_ANALYSIS6, @EV_ANALYSIS7, @EV_ANALYSIS8, @EV_ANALYSIS9, @NAME_EV_VALUE0, @NAME_EV_VALUE1, @NAME_EV_VALUE2, @NAME_EV_VALUE3, @NAME_EV_VALUE4, @NAME_EV_VALUE5, @NAME_EV_VALUE6, @NAME_EV_VALUE7, @NAME_EV_VALUE8, @NAME_EV_VALUE9, @NAME_EV_DATE1, @NAME_EV_DATE2, @NAME_EV_DATE3, @NAME_EV_DATE4, @NAME_EV_DATE5, @NAME_EV_DESC1, @NAME_EV_DESC2, @NAME_EV_DESC3, @NAME_EV_DESC4, @NAME_EV_DESC5, @SUSPEND)
</Script>.Value},
            {"velvatix_ELC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ELC_InsertUpdate
    @DTB nvarchar(10), @CTR_NO nvarchar(20), @VERSION int, @EMPL_CODE nvarchar(20), @CTR_TYPE nvarchar(20),
    @CTR_STATUS nvarchar(20), @ISSUED_DATE datetime, @EFFECTIVE_DATE datetime, @EXPIRY_DATE datetime,
    @BASE_SALARY decimal(19,4), @CONV_CODE nvarchar(10), @BANK_NAME nvarchar(100), @BANK_ACC nvarchar(50),
    @BENEFICIARY nvarchar(100), @EXT_DESC0 nvarchar(100), @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100),
    @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100), @EXT_DESC5 nvarchar(100), @EXT_DESC6 nvarchar(100),
    @EXT_DESC7 nvarchar(100), @EXT_DESC8 nvarchar(100), @EXT_DESC9 nvarchar(100), @VALUE0 decimal(19,4),
    @VALUE1 decimal(19,4), @VALUE2 decimal(19,4), @VALUE3 decimal(19,4), @VALUE4 decimal(19,4),
    @VALUE5 decimal(19,4), @VALUE6 decimal(19,4), @VALUE7 decimal(19,4), @VALUE8 decimal(19,4),
    @VALUE9 decimal(19,4), @ELC_DATE0 datetime, @ELC_DATE1 datetime, @ELC_DATE2 datetime,
    @ELC_DATE3 datetime, @ELC_DATE4 datetime, @ELC_PERIOD1 int, @ELC_PERIOD2 int, @ELC_PERIOD3 int,
    @ELC_PERIOD4 int, @ELC_PERIOD5 int, @ELC_VALUE01 decimal(19,4), @ELC_VALUE02 decimal(19,4),
    @ELC_VALUE03 decimal(19,4), @ELC_VALUE04 decimal(19,4), @ELC_VALUE05 decimal(19,4),
    @ELC_VALUE06 decimal(19,4), @ELC_VALUE07 decimal(19,4), @ELC_VALUE08 decimal(19,4),
    @ELC_VALUE09 decimal(19,4), @ELC_VALUE10 decimal(19,4), @ELC_VALUE11 decimal(19,4),
    @ELC_VALUE12 decimal(19,4), @ELC_VALUE13 decimal(19,4), @ELC_VALUE14 decimal(19,4),
    @ELC_VALUE15 decimal(19,4), @ELC_VALUE16 decimal(19,4), @ELC_VALUE17 decimal(19,4),
    @ELC_VALUE18 decimal(19,4), @ELC_VALUE19 decimal(19,4), @ELC_VALUE20 decimal(19,4),
    @ELC_VALUE21 decimal(19,4), @ELC_VALUE22 decimal(19,4), @ELC_VALUE23 decimal(19,4),
    @ELC_VALUE24 decimal(19,4), @ELC_VALUE25 decimal(19,4), @ELC_VALUE26 decimal(19,4),
    @ELC_VALUE27 decimal(19,4), @ELC_VALUE28 decimal(19,4), @ELC_VALUE29 decimal(19,4),
    @ELC_VALUE30 decimal(19,4), @ELC_VALUE31 decimal(19,4), @ELC_VALUE32 decimal(19,4),
    @ELC_VALUE33 decimal(19,4), @ELC_VALUE34 decimal(19,4), @ELC_VALUE35 decimal(19,4),
    @ELC_VALUE36 decimal(19,4), @ELC_VALUE37 decimal(19,4), @ELC_VALUE38 decimal(19,4),
    @ELC_VALUE39 decimal(19,4), @NC_ELC0 nvarchar(15), @NC_ELC1 nvarchar(15), @NC_ELC2 nvarchar(15),
    @NC_ELC3 nvarchar(15), @NC_ELC4 nvarchar(15), @NC_ELC5 nvarchar(15), @NC_ELC6 nvarchar(15),
    @NC_ELC7 nvarchar(15), @NC_ELC8 nvarchar(15), @NC_ELC9 nvarchar(15), @NOTES nvarchar(max),
    @SUSPEND nvarchar(1), @APPROVED_BY nvarchar(50), @APPROVED_DATE datetime, @APPROVAL_NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_ELC WHERE DTB = @DTB AND CTR_NO = @CTR_NO AND VERSION = @VERSION)
    UPDATE velvatix_ELC SET
        EMPL_CODE = @EMPL_CODE, CTR_TYPE = @CTR_TYPE, CTR_STATUS = @CTR_STATUS,
        ISSUED_DATE = @ISSUED_DATE, EFFECTIVE_DATE = @EFFECTIVE_DATE, EXPIRY_DATE = @EXPIRY_DATE,
        BASE_SALARY = @BASE_SALARY, CONV_CODE = @CONV_CODE, BANK_NAME = @BANK_NAME, BANK_ACC = @BANK_ACC,
        BENEFICIARY = @BENEFICIARY, EXT_DESC0 = @EXT_DESC0, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2,
        EXT_DESC3 = @EXT_DESC3, EXT_DESC4 = @EXT_DESC4, EXT_DESC5 = @EXT_DESC5, EXT_DESC6 = @EXT_DESC6,
        EXT_DESC7 = @EXT_DESC7, EXT_DESC8 = @EXT_DESC8, EXT_DESC9 = @EXT_DESC9, VALUE0 = @VALUE0,
        VALUE1 = @VALUE1, VALUE2 = @VALUE2, VALUE3 = @VALUE3, VALUE4 = @VALUE4, VALUE5 = @VALUE5,
        VALUE6 = @VALUE6, VALUE7 = @VALUE7, VALUE8 = @VALUE8, VALUE9 = @VALUE9, ELC_DATE0 = @ELC_DATE0,
        ELC_DATE1 = @ELC_DATE1, ELC_DATE2 = @ELC_DATE2, ELC_DATE3 = @ELC_DATE3, ELC_DATE4 = @ELC_DATE4,
        ELC_PERIOD1 = @ELC_PERIOD1, ELC_PERIOD2 = @ELC_PERIOD2, ELC_PERIOD3 = @ELC_PERIOD3,
        ELC_PERIOD4 = @ELC_PERIOD4, ELC_PERIOD5 = @ELC_PERIOD5, ELC_VALUE01 = @ELC_VALUE01,
        ELC_VALUE02 = @ELC_VALUE02, ELC_VALUE03 = @ELC_VALUE03, ELC_VALUE04 = @ELC_VALUE04,
        ELC_VALUE05 = @ELC_VALUE05, ELC_VALUE06 = @ELC_VALUE06, ELC_VALUE07 = @ELC_VALUE07,
        ELC_VALUE08 = @ELC_VALUE08, ELC_VALUE09 = @ELC_VALUE09, ELC_VALUE10 = @ELC_VALUE10,
        ELC_VALUE11 = @ELC_VALUE11, ELC_VALUE12 = @ELC_VALUE12, ELC_VALUE13 = @ELC_VALUE13,
        ELC_VALUE14 = @ELC_VALUE14, ELC_VALUE15 = @ELC_VALUE15, ELC_VALUE16 = @ELC_VALUE16,
        ELC_VALUE17 = @ELC_VALUE17, ELC_VALUE18 = @ELC_VALUE18, ELC_VALUE19 = @ELC_VALUE19,
        ELC_VALUE20 = @ELC_VALUE20, ELC_VALUE21 = @ELC_VALUE21, ELC_VALUE22 = @ELC_VALUE22,
        ELC_VALUE23 = @ELC_VALUE23, ELC_VALUE24 = @ELC_VALUE24, ELC_VALUE25 = @ELC_VALUE25,
        ELC_VALUE26 = @ELC_VALUE26, ELC_VALUE27 = @ELC_VALUE27, ELC_VALUE28 = @ELC_VALUE28,
        ELC_VALUE29 = @ELC_VALUE29, ELC_VALUE30 = @ELC_VALUE30, ELC_VALUE31 = @ELC_VALUE31,
        ELC_VALUE32 = @ELC_VALUE32, ELC_VALUE33 = @ELC_VALUE33, ELC_VALUE34 = @ELC_VALUE34,
        ELC_VALUE35 = @ELC_VALUE35, ELC_VALUE36 = @ELC_VALUE36, ELC_VALUE37 = @ELC_VALUE37,
        ELC_VALUE38 = @ELC_VALUE38, ELC_VALUE39 = @ELC_VALUE39, NC_ELC0 = @NC_ELC0, NC_ELC1 = @NC_ELC1,
        NC_ELC2 = @NC_ELC2, NC_ELC3 = @NC_ELC3, NC_ELC4 = @NC_ELC4, NC_ELC5 = @NC_ELC5, NC_ELC6 = @NC_ELC6,
        NC_ELC7 = @NC_ELC7, NC_ELC8 = @NC_ELC8, NC_ELC9 = @NC_ELC9, NOTES = @NOTES, SUSPEND = @SUSPEND,
        APPROVED_BY = @APPROVED_BY, APPROVED_DATE = @APPROVED_DATE, APPROVAL_NOTES = @APPROVAL_NOTES
    WHERE DTB = @DTB AND CTR_NO = @CTR_NO AND VERSION = @VERSION
ELSE
    INSERT INTO velvatix_ELC (DTB, CTR_NO, VERSION, EMPL_CODE, CTR_TYPE, CTR_STATUS, ISSUED_DATE, EFFECTIVE_DATE, EXPIRY_DATE, BASE_SALARY, CONV_CODE, BANK_NAME, BANK_ACC, BENEFICIARY, EXT_DESC0, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DESC5, EXT_DESC6, EXT_DESC7, EXT_DESC8, EXT_DESC9, VALUE0, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, VALUE6, VALUE7, VALUE8, VALUE9, ELC_DATE0, ELC_DATE1, ELC_DATE2, ELC_DATE3, ELC_DATE4, ELC_PERIOD1, ELC_PERIOD2, ELC_PERIOD3, ELC_PERIOD4, ELC_PERIOD5, ELC_VALUE01, ELC_VALUE02, ELC_VALUE03, ELC_VALUE04, ELC_VALUE05, ELC_VALUE06, ELC_VALUE07, ELC_VALUE08, ELC_VALUE09, ELC_VALUE10, ELC_VALUE11, ELC_VALUE12, ELC_VALUE13, ELC_VALUE14, ELC_VALUE15, ELC_VALUE16, ELC_VALUE17, ELC_VALUE18, ELC_VALUE19, ELC_VALUE20, ELC_VALUE21, ELC_VALUE22, ELC_VALUE23, ELC_VALUE24, ELC_VALUE25, ELC_VALUE26, ELC_VALUE27, ELC_VALUE28, ELC_VALUE29, ELC_VALUE30, ELC_VALUE31, ELC_VALUE32, ELC_VALUE33, ELC_VALUE34, ELC_VALUE35, ELC_VALUE36, ELC_VALUE37, ELC_VALUE38, ELC_VALUE39, NC_ELC0, NC_ELC1, NC_ELC2, NC_ELC3, NC_ELC4, NC_ELC5, NC_ELC6, NC_ELC7, NC_ELC8, NC_ELC9, NOTES, SUSPEND, APPROVED_BY, APPROVED_DATE, APPROVAL_NOTES)
    VALUES (@DTB, @CTR_NO, @VERSION, @EMPL_CODE, @CTR_TYPE, @CTR_STATUS, @ISSUED_DATE, @EFFECTIVE_DATE, @EXPIRY_DATE, @BASE_SALARY, @CONV_CODE, @BANK_NAME, @BANK_ACC, @BENEFICIARY, @EXT_DESC0, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DESC5, @EXT_DESC6, @EXT_DESC7, @EXT_DESC8, @EXT_DESC9, @VALUE0, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @VALUE5, @VALUE6, @VALUE7, @VALUE8, @VALUE9, @ELC_DATE0, @ELC_DATE1, @ELC_DATE2, @ELC_DATE3, @ELC_DATE4, @ELC_PERIOD1, @ELC_PERIOD2, @ELC_PERIOD3, @ELC_PERIOD4, @ELC_PERIOD5, @ELC_VALUE01, @ELC_VALUE02, @ELC_VALUE03, @ELC_VALUE04, @ELC_VALUE05, @ELC_VALUE06, @ELC_VALUE07, @ELC_VALUE08, @ELC_VALUE09, @ELC_VALUE10, @ELC_VALUE11, @ELC_VALUE12, @ELC_VALUE13, @ELC_VALUE14, @ELC_VALUE15, @ELC_VALUE16, @ELC_VALUE17, @ELC_VALUE18, @ELC_VALUE19, @ELC_VALUE20, @ELC_VALUE21, @ELC_VALUE22, @ELC_VALUE23, @ELC_VALUE24, @ELC_VALUE25, @ELC_VALUE26, @ELC_VALUE27, @ELC_VALUE28, @ELC_VALUE29, @ELC_VALUE30, @ELC_VALUE31, @ELC_VALUE32, @ELC_VALUE33, @ELC_VALUE34, @ELC_VALUE35, @ELC_VALUE36, @ELC_VALUE37, @ELC_VALUE38, @ELC_VALUE39, @NC_ELC0, @NC_ELC1, @NC_ELC2, @NC_ELC3, @NC_ELC4, @NC_ELC5, @NC_ELC6, @NC_ELC7, @NC_ELC8, @NC_ELC9, @NOTES, @SUSPEND, @APPROVED_BY, @APPROVED_DATE, @APPROVAL_NOTES)
</Script>.Value},
            {"velvatix_EPH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EPH_InsertUpdate
    @DTB nvarchar(10), @EPH_CODE nvarchar(20), @EPH_SUB nvarchar(20), @EPH_ID int OUTPUT, @DESCRIPTN nvarchar(100),
    @EVENT_TYPE nvarchar(20), @TARGET_OBJ nvarchar(250), @AUTO_KEY nvarchar(50), @EDIT_MODE nvarchar(20),
    @DAG nvarchar(20), @SUSPEND nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_EPH WHERE DTB = @DTB AND EPH_CODE = @EPH_CODE AND EPH_SUB = @EPH_SUB)
    UPDATE velvatix_EPH SET
        DESCRIPTN = @DESCRIPTN, EVENT_TYPE = @EVENT_TYPE, TARGET_OBJ = @TARGET_OBJ,
        AUTO_KEY = @AUTO_KEY, EDIT_MODE = @EDIT_MODE, DAG = @DAG, SUSPEND = @SUSPEND
    WHERE DTB = @DTB AND EPH_CODE = @EPH_CODE AND EPH_SUB = @EPH_SUB
ELSE
BEGIN
    INSERT INTO velvatix_EPH (DTB, EPH_CODE, EPH_SUB, DESCRIPTN, EVENT_TYPE, TARGET_OBJ, AUTO_KEY, EDIT_MODE, DAG, SUSPEND)
    VALUES (@DTB, @EPH_CODE, @EPH_SUB, @DESCRIPTN, @EVENT_TYPE, @TARGET_OBJ, @AUTO_KEY, @EDIT_MODE, @DAG, @SUSPEND)
    SET @EPH_ID = @@IDENTITY
END
</Script>.Value},
            {"velvatix_TPH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_TPH_InsertUpdate
    @DTB nvarchar(10), @PRESET_CODE nvarchar(20), @DESCRIPTN nvarchar(100), @EMPL_CODE nvarchar(20),
    @WLO nvarchar(20), @DAG nvarchar(20), @SUSPEND nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_TPH WHERE DTB = @DTB AND PRESET_CODE = @PRESET_CODE)
    UPDATE velvatix_TPH SET
        DESCRIPTN = @DESCRIPTN, EMPL_CODE = @EMPL_CODE, WLO = @WLO, DAG = @DAG, SUSPEND = @SUSPEND
    WHERE DTB = @DTB AND PRESET_CODE = @PRESET_CODE
ELSE
    INSERT INTO velvatix_TPH (DTB, PRESET_CODE, DESCRIPTN, EMPL_CODE, WLO, DAG, SUSPEND)
    VALUES (@DTB, @PRESET_CODE, @DESCRIPTN, @EMPL_CODE, @WLO, @DAG, @SUSPEND)
</Script>.Value},
            {"velvatix_TPD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_TPD_InsertUpdate
    @DTB nvarchar(10), @PRESET_CODE nvarchar(20), @LINE_NO int, @DESCRIPTN nvarchar(250), @TS0 nvarchar(15),
    @TS1 nvarchar(15), @TS2 nvarchar(15), @TS3 nvarchar(15), @TS4 nvarchar(15), @TS5 nvarchar(15),
    @TS6 nvarchar(15), @TS7 nvarchar(15), @TS8 nvarchar(15), @TS9 nvarchar(15), @UNIT nvarchar(10)
AS
IF EXISTS (SELECT * FROM velvatix_TPD WHERE DTB = @DTB AND PRESET_CODE = @PRESET_CODE AND LINE_NO = @LINE_NO)
    UPDATE velvatix_TPD SET
        DESCRIPTN = @DESCRIPTN, TS0 = @TS0, TS1 = @TS1, TS2 = @TS2, TS3 = @TS3, TS4 = @TS4, TS5 = @TS5,
        TS6 = @TS6, TS7 = @TS7, TS8 = @TS8, TS9 = @TS9, UNIT = @UNIT
    WHERE DTB = @DTB AND PRESET_CODE = @PRESET_CODE AND LINE_NO = @LINE_NO
ELSE
    INSERT INTO velvatix_TPD (DTB, PRESET_CODE, LINE_NO, DESCRIPTN, TS0, TS1, TS2, TS3, TS4, TS5, TS6, TS7, TS8, TS9, UNIT)
    VALUES (@DTB, @PRESET_CODE, @LINE_NO, @DESCRIPTN, @TS0, @TS1, @TS2, @TS3, @TS4, @TS5, @TS6, @TS7, @TS8, @TS9, @UNIT)
</Script>.Value},
            {"velvatix_ALW_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ALW_InsertUpdate
    @DTB nvarchar(10), @CTR_NO nvarchar(20), @ALLOWANCE_CODE nvarchar(20), @DESCRIPTN nvarchar(100),
    @LOOKUP nvarchar(50), @APPLY_DATE datetime, @SUBMIT_DATE datetime, @EXPIRY_DATE datetime,
    @ALW_VALUE1 decimal(19,4), @ALW_VALUE2 decimal(19,4), @ALW_VALUE3 decimal(19,4),
    @ALW_VALUE4 decimal(19,4), @ALW_VALUE5 decimal(19,4), @SUSPEND nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_ALW WHERE DTB = @DTB AND CTR_NO = @CTR_NO AND ALLOWANCE_CODE = @ALLOWANCE_CODE)
    UPDATE velvatix_ALW SET
        DESCRIPTN = @DESCRIPTN, LOOKUP = @LOOKUP, APPLY_DATE = @APPLY_DATE, SUBMIT_DATE = @SUBMIT_DATE,
        EXPIRY_DATE = @EXPIRY_DATE, ALW_VALUE1 = @ALW_VALUE1, ALW_VALUE2 = @ALW_VALUE2,
        ALW_VALUE3 = @ALW_VALUE3, ALW_VALUE4 = @ALW_VALUE4, ALW_VALUE5 = @ALW_VALUE5, SUSPEND = @SUSPEND
    WHERE DTB = @DTB AND CTR_NO = @CTR_NO AND ALLOWANCE_CODE = @ALLOWANCE_CODE
ELSE
    INSERT INTO velvatix_ALW (DTB, CTR_NO, ALLOWANCE_CODE, DESCRIPTN, LOOKUP, APPLY_DATE, SUBMIT_DATE, EXPIRY_DATE, ALW_VALUE1, ALW_VALUE2, ALW_VALUE3, ALW_VALUE4, ALW_VALUE5, SUSPEND)
    VALUES (@DTB, @CTR_NO, @ALLOWANCE_CODE, @DESCRIPTN, @LOOKUP, @APPLY_DATE, @SUBMIT_DATE, @EXPIRY_DATE, @ALW_VALUE1, @ALW_VALUE2, @ALW_VALUE3, @ALW_VALUE4, @ALW_VALUE5, @SUSPEND)
</Script>.Value},
            {"velvatix_EAW_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAW_InsertUpdate
    @DTB nvarchar(10), @LINE_ID int OUTPUT, @EMPL_CODE nvarchar(20), @WLO_ID nvarchar(20),
    @DESCRIPTN nvarchar(250), @MVMNT_DATE datetime, @EFFECTIVE_DATE datetime, @EXPIRY_DATE datetime,
    @REFERENCE nvarchar(50), @CONCURRENT nvarchar(1), @SUSPEND nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_EAW WHERE LINE_ID = @LINE_ID)
    UPDATE velvatix_EAW SET
        EMPL_CODE = @EMPL_CODE, WLO_ID = @WLO_ID, DESCRIPTN = @DESCRIPTN, MVMNT_DATE = @MVMNT_DATE,
        EFFECTIVE_DATE = @EFFECTIVE_DATE, EXPIRY_DATE = @EXPIRY_DATE, REFERENCE = @REFERENCE,
        CONCURRENT = @CONCURRENT, SUSPEND = @SUSPEND
    WHERE LINE_ID = @LINE_ID
ELSE
BEGIN
    INSERT INTO velvatix_EAW (DTB, EMPL_CODE, WLO_ID, DESCRIPTN, MVMNT_DATE, EFFECTIVE_DATE, EXPIRY_DATE, REFERENCE, CONCURRENT, SUSPEND)
    VALUES (@DTB, @EMPL_CODE, @WLO_ID, @DESCRIPTN, @MVMNT_DATE, @EFFECTIVE_DATE, @EXPIRY_DATE, @REFERENCE, @CONCURRENT, @SUSPEND)
    SET @LINE_ID = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EAH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAH_InsertUpdate
    @DTB nvarchar(10), @APPRAISAL_NO int OUTPUT, @EMPL_CODE nvarchar(20), @APPRAISAL_TYPE nvarchar(20),
    @APPRAISAL_DATE datetime, @DUE_DATE datetime, @PERFORMANCE_REVIEW_CYCLE nvarchar(20),
    @WLO_ID nvarchar(20), @YEAR_IN_POSITION nvarchar(10), @SUPERIOR nvarchar(20),
    @SUPERIOR_WLO_ID nvarchar(20), @SUPERIOR_POSITION nvarchar(50), @APPR_STATUS nvarchar(10),
    @USER_DATA nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_EAH WHERE APPRAISAL_NO = @APPRAISAL_NO)
    UPDATE velvatix_EAH SET
        EMPL_CODE = @EMPL_CODE, APPRAISAL_TYPE = @APPRAISAL_TYPE, APPRAISAL_DATE = @APPRAISAL_DATE,
        DUE_DATE = @DUE_DATE, PERFORMANCE_REVIEW_CYCLE = @PERFORMANCE_REVIEW_CYCLE, WLO_ID = @WLO_ID,
        YEAR_IN_POSITION = @YEAR_IN_POSITION, SUPERIOR = @SUPERIOR, SUPERIOR_WLO_ID = @SUPERIOR_WLO_ID,
        SUPERIOR_POSITION = @SUPERIOR_POSITION, APPR_STATUS = @APPR_STATUS, USER_DATA = @USER_DATA
    WHERE APPRAISAL_NO = @APPRAISAL_NO
ELSE
BEGIN
    INSERT INTO velvatix_EAH (DTB, EMPL_CODE, APPRAISAL_TYPE, APPRAISAL_DATE, DUE_DATE, PERFORMANCE_REVIEW_CYCLE, WLO_ID, YEAR_IN_POSITION, SUPERIOR, SUPERIOR_WLO_ID, SUPERIOR_POSITION, APPR_STATUS, USER_DATA)
    VALUES (@DTB, @EMPL_CODE, @APPRAISAL_TYPE, @APPRAISAL_DATE, @DUE_DATE, @PERFORMANCE_REVIEW_CYCLE, @WLO_ID, @YEAR_IN_POSITION, @SUPERIOR, @SUPERIOR_WLO_ID, @SUPERIOR_POSITION, @APPR_STATUS, @USER_DATA)
    SET @APPRAISAL_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EAD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAD_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @APPRAISAL_NO int, @CODE nvarchar(20), @DESCRIPTN nvarchar(250),
    @DESCRIPTN1 nvarchar(250), @RATING nvarchar(20), @SUPERVISOR_RATING nvarchar(20),
    @ACTION_BY nvarchar(50), @APR_DATE1 datetime, @APR_DATE2 datetime, @APR_DATE3 datetime,
    @APR_DATE4 datetime, @APR_DATE5 datetime, @APR_RESULT1 nvarchar(50), @APR_RESULT2 nvarchar(50),
    @APR_RESULT3 nvarchar(50), @APR_RESULT4 nvarchar(50), @APR_RESULT5 nvarchar(50),
    @APR_COMMENT1 nvarchar(max), @APR_COMMENT2 nvarchar(max), @APR_COMMENT3 nvarchar(max),
    @APR_COMMENT4 nvarchar(max), @APR_COMMENT5 nvarchar(max), @NOTES nvarchar(max), @UPDATED datetime,
    @UPDATED_BY nvarchar(50), @STATUS nvarchar(10)
AS
IF EXISTS (SELECT * FROM velvatix_EAD WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_EAD SET
        APPRAISAL_NO = @APPRAISAL_NO, CODE = @CODE, DESCRIPTN = @DESCRIPTN, DESCRIPTN1 = @DESCRIPTN1,
        RATING = @RATING, SUPERVISOR_RATING = @SUPERVISOR_RATING, ACTION_BY = @ACTION_BY,
        APR_DATE1 = @APR_DATE1, APR_DATE2 = @APR_DATE2, APR_DATE3 = @APR_DATE3, APR_DATE4 = @APR_DATE4,
        APR_DATE5 = @APR_DATE5, APR_RESULT1 = @APR_RESULT1, APR_RESULT2 = @APR_RESULT2,
        APR_RESULT3 = @APR_RESULT3, APR_RESULT4 = @APR_RESULT4, APR_RESULT5 = @APR_RESULT5,
        APR_COMMENT1 = @APR_COMMENT1, APR_COMMENT2 = @APR_COMMENT2, APR_COMMENT3 = @APR_COMMENT3,
        APR_COMMENT4 = @APR_COMMENT4, APR_COMMENT5 = @APR_COMMENT5, NOTES = @NOTES, UPDATED = @UPDATED,
        UPDATED_BY = @UPDATED_BY, STATUS = @STATUS
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_EAD (DTB, APPRAISAL_NO, CODE, DESCRIPTN, DESCRIPTN1, RATING, SUPERVISOR_RATING, ACTION_BY, APR_DATE1, APR_DATE2, APR_DATE3, APR_DATE4, APR_DATE5, APR_RESULT1, APR_RESULT2, APR_RESULT3, APR_RESULT4, APR_RESULT5, APR_COMMENT1, APR_COMMENT2, APR_COMMENT3, APR_COMMENT4, APR_COMMENT5, NOTES, UPDATED, UPDATED_BY, STATUS)
    VALUES (@DTB, @APPRAISAL_NO, @CODE, @DESCRIPTN, @DESCRIPTN1, @RATING, @SUPERVISOR_RATING, @ACTION_BY, @APR_DATE1, @APR_DATE2, @APR_DATE3, @APR_DATE4, @APR_DATE5, @APR_RESULT1, @APR_RESULT2, @APR_RESULT3, @APR_RESULT4, @APR_RESULT5, @APR_COMMENT1, @APR_COMMENT2, @APR_COMMENT3, @APR_COMMENT4, @APR_COMMENT5, @NOTES, @UPDATED, @UPDATED_BY, @STATUS)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_ADH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ADH_InsertUpdate
    @DTB nvarchar(10), @ADV_NO nvarchar(20), @ADV_DATE datetime, @EMPL_CODE nvarchar(20), @PERIOD int,
    @PURPOSE nvarchar(250), @RECEIVED_BY nvarchar(50), @SUBMIT_BY nvarchar(50), @SUBMIT_DATE datetime,
    @VERIFIED_BY nvarchar(50), @VERIFIED_DATE datetime, @APPROVED_BY nvarchar(50), @APPROVED_DATE datetime,
    @VALUE1 decimal(19,4), @VALUE2 decimal(19,4), @VALUE3 decimal(19,4), @VALUE4 decimal(19,4),
    @VALUE5 decimal(19,4), @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100), @EXT_DESC3 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_ADH WHERE DTB = @DTB AND ADV_NO = @ADV_NO)
    UPDATE velvatix_ADH SET
        ADV_DATE = @ADV_DATE, EMPL_CODE = @EMPL_CODE, PERIOD = @PERIOD, PURPOSE = @PURPOSE,
        RECEIVED_BY = @RECEIVED_BY, SUBMIT_BY = @SUBMIT_BY, SUBMIT_DATE = @SUBMIT_DATE,
        VERIFIED_BY = @VERIFIED_BY, VERIFIED_DATE = @VERIFIED_DATE, APPROVED_BY = @APPROVED_BY,
        APPROVED_DATE = @APPROVED_DATE, VALUE1 = @VALUE1, VALUE2 = @VALUE2, VALUE3 = @VALUE3,
        VALUE4 = @VALUE4, VALUE5 = @VALUE5, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2,
        EXT_DESC3 = @EXT_DESC3
    WHERE DTB = @DTB AND ADV_NO = @ADV_NO
ELSE
    INSERT INTO velvatix_ADH (DTB, ADV_NO, ADV_DATE, EMPL_CODE, PERIOD, PURPOSE, RECEIVED_BY, SUBMIT_BY, SUBMIT_DATE, VERIFIED_BY, VERIFIED_DATE, APPROVED_BY, APPROVED_DATE, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, EXT_DESC1, EXT_DESC2, EXT_DESC3)
    VALUES (@DTB, @ADV_NO, @ADV_DATE, @EMPL_CODE, @PERIOD, @PURPOSE, @RECEIVED_BY, @SUBMIT_BY, @SUBMIT_DATE, @VERIFIED_BY, @VERIFIED_DATE, @APPROVED_BY, @APPROVED_DATE, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @VALUE5, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3)
</Script>.Value},
            {"velvatix_ADE_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ADE_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @ADV_NO nvarchar(20), @EXP_DATE datetime, @EXP_DOC nvarchar(30),
    @PURPOSE_OF_EXP nvarchar(250), @TXN_AMOUNT decimal(19,4), @CONV_CODE nvarchar(10),
    @CONV_RATE decimal(19,4), @AMOUNT decimal(19,4), @MEMO_AMT decimal(19,4), @BUDGET_CODE nvarchar(20),
    @DR_ACCNT nvarchar(20), @CR_ACCNT nvarchar(20), @NC_AD0 nvarchar(15), @NC_AD1 nvarchar(15),
    @NC_AD2 nvarchar(15), @NC_AD3 nvarchar(15), @NC_AD4 nvarchar(15), @NC_AD5 nvarchar(15),
    @NC_AD6 nvarchar(15), @NC_AD7 nvarchar(15), @NC_AD8 nvarchar(15), @NC_AD9 nvarchar(15),
    @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_ADE WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_ADE SET
        ADV_NO = @ADV_NO, EXP_DATE = @EXP_DATE, EXP_DOC = @EXP_DOC, PURPOSE_OF_EXP = @PURPOSE_OF_EXP,
        TXN_AMOUNT = @TXN_AMOUNT, CONV_CODE = @CONV_CODE, CONV_RATE = @CONV_RATE, AMOUNT = @AMOUNT,
        MEMO_AMT = @MEMO_AMT, BUDGET_CODE = @BUDGET_CODE, DR_ACCNT = @DR_ACCNT, CR_ACCNT = @CR_ACCNT,
        NC_AD0 = @NC_AD0, NC_AD1 = @NC_AD1, NC_AD2 = @NC_AD2, NC_AD3 = @NC_AD3, NC_AD4 = @NC_AD4,
        NC_AD5 = @NC_AD5, NC_AD6 = @NC_AD6, NC_AD7 = @NC_AD7, NC_AD8 = @NC_AD8, NC_AD9 = @NC_AD9,
        NOTES = @NOTES
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_ADE (DTB, ADV_NO, EXP_DATE, EXP_DOC, PURPOSE_OF_EXP, TXN_AMOUNT, CONV_CODE, CONV_RATE, AMOUNT, MEMO_AMT, BUDGET_CODE, DR_ACCNT, CR_ACCNT, NC_AD0, NC_AD1, NC_AD2, NC_AD3, NC_AD4, NC_AD5, NC_AD6, NC_AD7, NC_AD8, NC_AD9, NOTES)
    VALUES (@DTB, @ADV_NO, @EXP_DATE, @EXP_DOC, @PURPOSE_OF_EXP, @TXN_AMOUNT, @CONV_CODE, @CONV_RATE, @AMOUNT, @MEMO_AMT, @BUDGET_CODE, @DR_ACCNT, @CR_ACCNT, @NC_AD0, @NC_AD1, @NC_AD2, @NC_AD3, @NC_AD4, @NC_AD5, @NC_AD6, @NC_AD7, @NC_AD8, @NC_AD9, @NOTES)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_TSH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_TSH_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @EMPL_CODE nvarchar(20), @TIMESHEET_NO nvarchar(30),
    @TIMESHEET_DATE datetime, @PERIOD int, @DESCRIPTN nvarchar(250), @QTY decimal(19,4), @UNIT nvarchar(10),
    @TS0 nvarchar(15), @TS1 nvarchar(15), @TS2 nvarchar(15), @TS3 nvarchar(15), @TS4 nvarchar(15),
    @TS5 nvarchar(15), @TS6 nvarchar(15), @TS7 nvarchar(15), @TS8 nvarchar(15), @TS9 nvarchar(15),
    @VALUE1 decimal(19,4), @VALUE2 decimal(19,4), @VALUE3 decimal(19,4), @VALUE4 decimal(19,4),
    @VALUE5 decimal(19,4), @TS_STATUS nvarchar(20), @APPR_BY nvarchar(50), @APPR_DATE datetime,
    @APPR_NOTES nvarchar(max), @LOCKED nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_TSH WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_TSH SET
        EMPL_CODE = @EMPL_CODE, TIMESHEET_NO = @TIMESHEET_NO, TIMESHEET_DATE = @TIMESHEET_DATE,
        PERIOD = @PERIOD, DESCRIPTN = @DESCRIPTN, QTY = @QTY, UNIT = @UNIT, TS0 = @TS0, TS1 = @TS1,
        TS2 = @TS2, TS3 = @TS3, TS4 = @TS4, TS5 = @TS5, TS6 = @TS6, TS7 = @TS7, TS8 = @TS8, TS9 = @TS9,
        VALUE1 = @VALUE1, VALUE2 = @VALUE2, VALUE3 = @VALUE3, VALUE4 = @VALUE4, VALUE5 = @VALUE5,
        TS_STATUS = @TS_STATUS, APPR_BY = @APPR_BY, APPR_DATE = @APPR_DATE, APPR_NOTES = @APPR_NOTES,
        LOCKED = @LOCKED
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_TSH (DTB, EMPL_CODE, TIMESHEET_NO, TIMESHEET_DATE, PERIOD, DESCRIPTN, QTY, UNIT, TS0, TS1, TS2, TS3, TS4, TS5, TS6, TS7, TS8, TS9, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, TS_STATUS, APPR_BY, APPR_DATE, APPR_NOTES, LOCKED)
    VALUES (@DTB, @EMPL_CODE, @TIMESHEET_NO, @TIMESHEET_DATE, @PERIOD, @DESCRIPTN, @QTY, @UNIT, @TS0, @TS1, @TS2, @TS3, @TS4, @TS5, @TS6, @TS7, @TS8, @TS9, @VALUE1, @VALUE2, @VALUE3, @VALUE4, @VALUE5, @TS_STATUS, @APPR_BY, @APPR_DATE, @APPR_NOTES, @LOCKED)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_EPR_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EPR_InsertUpdate
    @DTB nvarchar(10), @JRNAL_NO int OUTPUT, @JRNAL_LINE int OUTPUT, @EMPL_CODE nvarchar(20), @TREFERENCE nvarchar(30),
    @PERIOD int, @TRANS_DATE datetime, @DESCRIPTN nvarchar(250), @BASE_SALARY decimal(19,4),
    @VALUE01 decimal(19,4), @VALUE02 decimal(19,4), @VALUE03 decimal(19,4), @VALUE04 decimal(19,4),
    @VALUE05 decimal(19,4), @VALUE06 decimal(19,4), @VALUE07 decimal(19,4), @VALUE08 decimal(19,4),
    @VALUE09 decimal(19,4), @VALUE10 decimal(19,4), @VALUE11 decimal(19,4), @VALUE12 decimal(19,4),
    @VALUE13 decimal(19,4), @VALUE14 decimal(19,4), @VALUE15 decimal(19,4), @VALUE16 decimal(19,4),
    @VALUE17 decimal(19,4), @VALUE18 decimal(19,4), @VALUE19 decimal(19,4), @VALUE20 decimal(19,4),
    @VALUE21 decimal(19,4), @VALUE22 decimal(19,4), @VALUE23 decimal(19,4), @VALUE24 decimal(19,4),
    @VALUE25 decimal(19,4), @VALUE26 decimal(19,4), @VALUE27 decimal(19,4), @VALUE28 decimal(19,4),
    @VALUE29 decimal(19,4), @VALUE30 decimal(19,4), @CONV_CODE nvarchar(10), @ANAL_Y0 nvarchar(15),
    @ANAL_Y1 nvarchar(15), @ANAL_Y2 nvarchar(15), @ANAL_Y3 nvarchar(15), @ANAL_Y4 nvarchar(15),
    @ANAL_Y5 nvarchar(15), @ANAL_Y6 nvarchar(15), @ANAL_Y7 nvarchar(15), @ANAL_Y8 nvarchar(15),
    @ANAL_Y9 nvarchar(15), @EXT_DATE1 datetime, @EXT_DATE2 datetime, @EXT_DATE3 datetime,
    @EXT_DATE4 datetime, @EXT_DATE5 datetime, @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100),
    @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100), @EXT_DESC5 nvarchar(100), @APPROVED_BY nvarchar(50),
    @APPROVED_DATE datetime, @APPROVAL_NOTES nvarchar(max), @POSTED_BY nvarchar(50), @POSTED_DATE datetime,
    @POSTING_NOTES nvarchar(max)
AS
IF @JRNAL_NO = 0
    SET @JRNAL_NO = (SELECT COALESCE(MAX(JRNAL_NO), 0) + 1 FROM velvatix_EPR WHERE DTB = @DTB)
IF @JRNAL_LINE = 0
    SET @JRNAL_LINE = (SELECT COALESCE(MAX(JRNAL_LINE), 0) + 1 FROM velvatix_EPR WHERE DTB = @DTB AND JRNAL_NO = @JRNAL_NO)
IF EXISTS (SELECT * FROM velvatix_EPR WHERE DTB = @DTB AND JRNAL_NO = @JRNAL_NO AND JRNAL_LINE = @JRNAL_LINE)
    UPDATE velvatix_EPR SET
        EMPL_CODE = @EMPL_CODE, TREFERENCE = @TREFERENCE, PERIOD = @PERIOD, TRANS_DATE = @TRANS_DATE,
        DESCRIPTN = @DESCRIPTN, BASE_SALARY = @BASE_SALARY, VALUE01 = @VALUE01, VALUE02 = @VALUE02,
        VALUE03 = @VALUE03, VALUE04 = @VALUE04, VALUE05 = @VALUE05, VALUE06 = @VALUE06, VALUE07 = @VALUE07,
        VALUE08 = @VALUE08, VALUE09 = @VALUE09, VALUE10 = @VALUE10, VALUE11 = @VALUE11, VALUE12 = @VALUE12,
        VALUE13 = @VALUE13, VALUE14 = @VALUE14, VALUE15 = @VALUE15, VALUE16 = @VALUE16, VALUE17 = @VALUE17,
        VALUE18 = @VALUE18, VALUE19 = @VALUE19, VALUE20 = @VALUE20, VALUE21 = @VALUE21, VALUE22 = @VALUE22,
        VALUE23 = @VALUE23, VALUE24 = @VALUE24, VALUE25 = @VALUE25, VALUE26 = @VALUE26, VALUE27 = @VALUE27,
        VALUE28 = @VALUE28, VALUE29 = @VALUE29, VALUE30 = @VALUE30, CONV_CODE = @CONV_CODE,
        ANAL_Y0 = @ANAL_Y0, ANAL_Y1 = @ANAL_Y1, ANAL_Y2 = @ANAL_Y2, ANAL_Y3 = @ANAL_Y3, ANAL_Y4 = @ANAL_Y4,
        ANAL_Y5 = @ANAL_Y5, ANAL_Y6 = @ANAL_Y6, ANAL_Y7 = @ANAL_Y7, ANAL_Y8 = @ANAL_Y8, ANAL_Y9 = @ANAL_Y9,
        EXT_DATE1 = @EXT_DATE1, EXT_DATE2 = @EXT_DATE2, EXT_DATE3 = @EXT_DATE3, EXT_DATE4 = @EXT_DATE4,
        EXT_DATE5 = @EXT_DATE5, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2, EXT_DESC3 = @EXT_DESC3,
        EXT_DESC4 = @EXT_DESC4, EXT_DESC5 = @EXT_DESC5, APPROVED_BY = @APPROVED_BY,
        APPROVED_DATE = @APPROVED_DATE, APPROVAL_NOTES = @APPROVAL_NOTES, POSTED_BY = @POSTED_BY,
        POSTED_DATE = @POSTED_DATE, POSTING_NOTES = @POSTING_NOTES
    WHERE DTB = @DTB AND JRNAL_NO = @JRNAL_NO AND JRNAL_LINE = @JRNAL_LINE
ELSE
    INSERT INTO velvatix_EPR (DTB, JRNAL_NO, JRNAL_LINE, EMPL_CODE, TREFERENCE, PERIOD, TRANS_DATE, DESCRIPTN, BASE_SALARY, VALUE01, VALUE02, VALUE03, VALUE04, VALUE05, VALUE06, VALUE07, VALUE08, VALUE09, VALUE10, VALUE11, VALUE12, VALUE13, VALUE14, VALUE15, VALUE16, VALUE17, VALUE18, VALUE19, VALUE20, VALUE21, VALUE22, VALUE23, VALUE24, VALUE25, VALUE26, VALUE27, VALUE28, VALUE29, VALUE30, CONV_CODE, ANAL_Y0, ANAL_Y1, ANAL_Y2, ANAL_Y3, ANAL_Y4, ANAL_Y5, ANAL_Y6, ANAL_Y7, ANAL_Y8, ANAL_Y9, EXT_DATE1, EXT_DATE2, EXT_DATE3, EXT_DATE4, EXT_DATE5, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DESC5, APPROVED_BY, APPROVED_DATE, APPROVAL_NOTES, POSTED_BY, POSTED_DATE, POSTING_NOTES)
    VALUES (@DTB, @JRNAL_NO, @JRNAL_LINE, @EMPL_CODE, @TREFERENCE, @PERIOD, @TRANS_DATE, @DESCRIPTN, @BASE_SALARY, @VALUE01, @VALUE02, @VALUE03, @VALUE04, @VALUE05, @VALUE06, @VALUE07, @VALUE08, @VALUE09, @VALUE10, @VALUE11, @VALUE12, @VALUE13, @VALUE14, @VALUE15, @VALUE16, @VALUE17, @VALUE18, @VALUE19, @VALUE20, @VALUE21, @VALUE22, @VALUE23, @VALUE24, @VALUE25, @VALUE26, @VALUE27, @VALUE28, @VALUE29, @VALUE30, @CONV_CODE, @ANAL_Y0, @ANAL_Y1, @ANAL_Y2, @ANAL_Y3, @ANAL_Y4, @ANAL_Y5, @ANAL_Y6, @ANAL_Y7, @ANAL_Y8, @ANAL_Y9, @EXT_DATE1, @EXT_DATE2, @EXT_DATE3, @EXT_DATE4, @EXT_DATE5, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DESC5, @APPROVED_BY, @APPROVED_DATE, @APPROVAL_NOTES, @POSTED_BY, @POSTED_DATE, @POSTING_NOTES)
</Script>.Value}
        }

    End Module

End Namespace
