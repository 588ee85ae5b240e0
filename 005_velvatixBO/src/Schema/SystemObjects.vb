Namespace Schema

    ''' <summary>
    ''' The shared tables and stored procedures of the database, in SQL Server's T-SQL, by name.
    ''' DBO creates each one that is missing: tables first, then the procedures that write them.
    ''' </summary>
    Friend Module SystemObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_RFMSC", <Script>
CREATE TABLE velvatix_RFMSC (
    VELVATIX_DB nvarchar(10) NOT NULL,
    VELVATIX_TB nvarchar(3) NOT NULL,
    KEY_FIELDS nvarchar(250) NOT NULL,
    LOOKUP nvarchar(250) NULL,
    UPDATED nvarchar(8) NULL,
    PSM_DATA nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_RFMSC PRIMARY KEY (VELVATIX_DB, VELVATIX_TB, KEY_FIELDS)
)</Script>.Value},
            {"velvatix_AUDLOG", <Script>
CREATE TABLE velvatix_AUDLOG (
    DTB nvarchar(10) NULL,
    SOURCE nvarchar(250) NULL,
    TIME_STAMP datetime NULL,
    DATA_KEY nvarchar(250) NULL,
    OPERATOR nvarchar(50) NULL,
    ACTIVITY nvarchar(250) NULL,
    WORKSTATION nvarchar(100) NULL,
    AUDIT_DATA nvarchar(max) NULL,
    PBF_CODE nvarchar(20) NULL,
    FORM_DATA_ID int NULL,
    FORM_ACTION nvarchar(50) NULL
)</Script>.Value},
            {"velvatix_LOCKS", <Script>
CREATE TABLE velvatix_LOCKS (
    CLASS_NAME nvarchar(250) NOT NULL,
    HASH int NOT NULL,
    USER_ID nvarchar(50) NULL,
    CONSTRAINT PK_velvatix_LOCKS PRIMARY KEY (CLASS_NAME, HASH)
)</Script>.Value},
            {"SSRFANV", <Script>
CREATE TABLE SSRFANV (
    SUN_DB nvarchar(10) NOT NULL,
    CATEGORY nvarchar(10) NOT NULL,
    CODE nvarchar(15) NOT NULL,
    LOOKUP nvarchar(100) NULL,
    UPDATED nvarchar(8) NULL,
    NAME nvarchar(100) NULL,
    PROHB_POST nvarchar(1) NULL,
    BUDGET_CHECK nvarchar(1) NULL,
    BUDGET_STOP nvarchar(1) NULL,
    DATA_1 nvarchar(max) NULL,
    CONSTRAINT PK_SSRFANV PRIMARY KEY (SUN_DB, CATEGORY, CODE)
)</Script>.Value},
            {"SSINSTAL", <Script>
CREATE TABLE SSINSTAL (
    INS_TB nvarchar(10) NOT NULL,
    INS_KEY nvarchar(250) NOT NULL,
    SUN_DATA nvarchar(max) NULL,
    CONSTRAINT PK_SSINSTAL PRIMARY KEY (INS_TB, INS_KEY)
)</Script>.Value},
            {"SSRFMSC", <Script>
CREATE TABLE SSRFMSC (
    SUN_DB nvarchar(10) NOT NULL,
    SUN_TB nvarchar(3) NOT NULL,
    KEY_FIELDS nvarchar(250) NOT NULL,
    LOOKUP nvarchar(100) NULL,
    UPDATED nvarchar(8) NULL,
    SUN_DATA nvarchar(max) NULL,
    CONSTRAINT PK_SSRFMSC PRIMARY KEY (SUN_DB, SUN_TB, KEY_FIELDS)
)</Script>.Value},
            {"velvatix_UTR", <Script>
CREATE TABLE velvatix_UTR (
    OD_CODE nvarchar(20) NOT NULL,
    LOGIN_TIME datetime NULL,
    WORK_STATION nvarchar(100) NULL,
    CURRENT_ACTIVITY nvarchar(250) NULL,
    CURRENT_MODULE nvarchar(100) NULL,
    CURRENT_APPS nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_UTR PRIMARY KEY (OD_CODE)
)</Script>.Value},
            {"velvatix_LOOKUP", <Script>
CREATE TABLE velvatix_LOOKUP (
    DTB nvarchar(10) NOT NULL,
    LOOKUP_CATEGORY nvarchar(10) NOT NULL,
    CODE nvarchar(50) NOT NULL,
    LOOKUP_ALT nvarchar(8) NULL,
    DESCRIPTN nvarchar(30) NULL,
    DESCRIPTN1 nvarchar(30) NULL,
    STATUS nvarchar(4000) NULL,
    CONSTRAINT PK_velvatix_LOOKUP PRIMARY KEY (DTB, LOOKUP_CATEGORY, CODE)
)</Script>.Value},
            {"velvatix_APPS", <Script>
CREATE TABLE velvatix_APPS (
    DEVELOPER_ID nvarchar(20) NOT NULL,
    APP_CODE nvarchar(20) NOT NULL,
    TITLE nvarchar(100) NULL,
    SLOGAN nvarchar(250) NULL,
    CATEGORY nvarchar(50) NULL,
    CURRENT_VERSION nvarchar(20) NULL,
    LAST_VERSION nvarchar(20) NULL,
    UPDATED nvarchar(8) NULL,
    UPDATED_BY nvarchar(50) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_APPS PRIMARY KEY (DEVELOPER_ID, APP_CODE)
)</Script>.Value},
            {"velvatix_APPS_DATA", <Script>
CREATE TABLE velvatix_APPS_DATA (
    LINE_NO int IDENTITY(1,1) NOT NULL,
    DEVELOPER_ID nvarchar(20) NULL,
    APP_CODE nvarchar(20) NULL,
    VERSION_NO nvarchar(20) NULL,
    DATA nvarchar(max) NULL,
    ANNOTATION nvarchar(250) NULL,
    DATA_TYPE nvarchar(50) NULL,
    CONSTRAINT PK_velvatix_APPS_DATA PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_APPS_VERSION", <Script>
CREATE TABLE velvatix_APPS_VERSION (
    LINE_NO int IDENTITY(1,1) NOT NULL,
    DEVELOPER_ID nvarchar(20) NULL,
    APP_CODE nvarchar(20) NULL,
    VERSION_NO nvarchar(20) NULL,
    DESCRIPTION nvarchar(max) NULL,
    DEV_URL nvarchar(250) NULL,
    UPDATED nvarchar(30) NULL,
    UPDATED_BY nvarchar(50) NULL,
    APPROVED nvarchar(8) NULL,
    NOTES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_APPS_VERSION PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_APPS_DEVELOPER", <Script>
CREATE TABLE velvatix_APPS_DEVELOPER (
    DEVELOPER_ID nvarchar(20) NOT NULL,
    DESCRIPTION nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_APPS_DEVELOPER PRIMARY KEY (DEVELOPER_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_RFMSC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_RFMSC_InsertUpdate
    @VELVATIX_DB nvarchar(10), @VELVATIX_TB nvarchar(3), @KEY_FIELDS nvarchar(250),
    @LOOKUP nvarchar(250), @UPDATED nvarchar(8), @PSM_DATA nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS)
    UPDATE velvatix_RFMSC SET LOOKUP = @LOOKUP, UPDATED = @UPDATED, PSM_DATA = @PSM_DATA
    WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS
ELSE
    INSERT INTO velvatix_RFMSC (VELVATIX_DB, VELVATIX_TB, KEY_FIELDS, LOOKUP, UPDATED, PSM_DATA)
    VALUES (@VELVATIX_DB, @VELVATIX_TB, @KEY_FIELDS, @LOOKUP, @UPDATED, @PSM_DATA)
</Script>.Value},
            {"velvatix_AUDLOG1_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_AUDLOG1_InsertUpdate
    @DTB nvarchar(10), @SOURCE nvarchar(250), @TIME_STAMP datetime, @DATA_KEY nvarchar(250),
    @OPERATOR nvarchar(50), @ACTIVITY nvarchar(250), @WORKSTATION nvarchar(100), @AUDIT_DATA nvarchar(max),
    @PBF_CODE nvarchar(20), @FORM_DATA_ID int, @FORM_ACTION nvarchar(50)
AS
INSERT INTO velvatix_AUDLOG (DTB, SOURCE, TIME_STAMP, DATA_KEY, OPERATOR, ACTIVITY, WORKSTATION, AUDIT_DATA, PBF_CODE, FORM_DATA_ID, FORM_ACTION)
VALUES (@DTB, @SOURCE, @TIME_STAMP, @DATA_KEY, @OPERATOR, @ACTIVITY, @WORKSTATION, @AUDIT_DATA, @PBF_CODE, @FORM_DATA_ID, @FORM_ACTION)
</Script>.Value},
            {"velvatix_NC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_NC_InsertUpdate
    @SUN_DB nvarchar(10), @CATEGORY nvarchar(10), @CODE nvarchar(15), @LOOKUP nvarchar(100),
    @UPDATED nvarchar(8), @NAME nvarchar(100), @PROHB_POST nvarchar(1), @BUDGET_CHECK nvarchar(1),
    @BUDGET_STOP nvarchar(1), @DATA_1 nvarchar(max)
AS
IF EXISTS (SELECT * FROM SSRFANV WHERE SUN_DB = @SUN_DB AND CATEGORY = @CATEGORY AND CODE = @CODE)
    UPDATE SSRFANV SET LOOKUP = @LOOKUP, UPDATED = @UPDATED, NAME = @NAME, PROHB_POST = @PROHB_POST,
        BUDGET_CHECK = @BUDGET_CHECK, BUDGET_STOP = @BUDGET_STOP, DATA_1 = @DATA_1
    WHERE SUN_DB = @SUN_DB AND CATEGORY = @CATEGORY AND CODE = @CODE
ELSE
    INSERT INTO SSRFANV (SUN_DB, CATEGORY, CODE, LOOKUP, UPDATED, NAME, PROHB_POST, BUDGET_CHECK, BUDGET_STOP, DATA_1)
    VALUES (@SUN_DB, @CATEGORY, @CODE, @LOOKUP, @UPDATED, @NAME, @PROHB_POST, @BUDGET_CHECK, @BUDGET_STOP, @DATA_1)
</Script>.Value},
            {"velvatix_SSRFMSC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_SSRFMSC_InsertUpdate
    @SUN_DB nvarchar(10), @SUN_TB nvarchar(3), @KEY_FIELDS nvarchar(250), @LOOKUP nvarchar(100),
    @UPDATED nvarchar(8), @SUN_DATA nvarchar(max)
AS
IF EXISTS (SELECT * FROM SSRFMSC WHERE SUN_DB = @SUN_DB AND SUN_TB = @SUN_TB AND KEY_FIELDS = @KEY_FIELDS)
    UPDATE SSRFMSC SET LOOKUP = @LOOKUP, UPDATED = @UPDATED, SUN_DATA = @SUN_DATA
    WHERE SUN_DB = @SUN_DB AND SUN_TB = @SUN_TB AND KEY_FIELDS = @KEY_FIELDS
ELSE
    INSERT INTO SSRFMSC (SUN_DB, SUN_TB, KEY_FIELDS, LOOKUP, UPDATED, SUN_DATA)
    VALUES (@SUN_DB, @SUN_TB, @KEY_FIELDS, @LOOKUP, @UPDATED, @SUN_DATA)
</Script>.Value},
            {"velvatix_UTR_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_UTR_InsertUpdate
    @OD_CODE nvarchar(20), @LOGIN_TIME datetime, @WORK_STATION nvarchar(100),
    @CURRENT_ACTIVITY nvarchar(250), @CURRENT_MODULE nvarchar(100), @CURRENT_APPS nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_UTR WHERE OD_CODE = @OD_CODE)
    UPDATE velvatix_UTR SET LOGIN_TIME = @LOGIN_TIME, WORK_STATION = @WORK_STATION, CURRENT_ACTIVITY = @CURRENT_ACTIVITY,
        CURRENT_MODULE = @CURRENT_MODULE, CURRENT_APPS = @CURRENT_APPS
    WHERE OD_CODE = @OD_CODE
ELSE
    INSERT INTO velvatix_UTR (OD_CODE, LOGIN_TIME, WORK_STATION, CURRENT_ACTIVITY, CURRENT_MODULE, CURRENT_APPS)
    VALUES (@OD_CODE, @LOGIN_TIME, @WORK_STATION, @CURRENT_ACTIVITY, @CURRENT_MODULE, @CURRENT_APPS)
</Script>.Value},
            {"velvatix_LOOKUP_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LOOKUP_InsertUpdate
    @DTB nvarchar(10), @LOOKUP_CATEGORY nvarchar(10), @CODE nvarchar(50), @LOOKUP_ALT nvarchar(8),
    @DESCRIPTN nvarchar(30), @DESCRIPTN1 nvarchar(30), @STATUS nvarchar(4000)
AS
IF EXISTS (SELECT * FROM velvatix_LOOKUP WHERE DTB = @DTB AND LOOKUP_CATEGORY = @LOOKUP_CATEGORY AND CODE = @CODE)
    UPDATE velvatix_LOOKUP SET LOOKUP_ALT = @LOOKUP_ALT, DESCRIPTN = @DESCRIPTN, DESCRIPTN1 = @DESCRIPTN1, STATUS = @STATUS
    WHERE DTB = @DTB AND LOOKUP_CATEGORY = @LOOKUP_CATEGORY AND CODE = @CODE
ELSE
    INSERT INTO velvatix_LOOKUP (DTB, LOOKUP_CATEGORY, CODE, LOOKUP_ALT, DESCRIPTN, DESCRIPTN1, STATUS)
    VALUES (@DTB, @LOOKUP_CATEGORY, @CODE, @LOOKUP_ALT, @DESCRIPTN, @DESCRIPTN1, @STATUS)
</Script>.Value},
            {"velvatix_APPS_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_APPS_InsertUpdate
    @DEVELOPER_ID nvarchar(20), @APP_CODE nvarchar(20), @TITLE nvarchar(100), @SLOGAN nvarchar(250),
    @CATEGORY nvarchar(50), @CURRENT_VERSION nvarchar(20), @LAST_VERSION nvarchar(20), @UPDATED nvarchar(8),
    @UPDATED_BY nvarchar(50), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_APPS WHERE DEVELOPER_ID = @DEVELOPER_ID AND APP_CODE = @APP_CODE)
    UPDATE velvatix_APPS SET TITLE = @TITLE, SLOGAN = @SLOGAN, CATEGORY = @CATEGORY, CURRENT_VERSION = @CURRENT_VERSION,
        LAST_VERSION = @LAST_VERSION, UPDATED = @UPDATED, UPDATED_BY = @UPDATED_BY, NOTES = @NOTES
    WHERE DEVELOPER_ID = @DEVELOPER_ID AND APP_CODE = @APP_CODE
ELSE
    INSERT INTO velvatix_APPS (DEVELOPER_ID, APP_CODE, TITLE, SLOGAN, CATEGORY, CURRENT_VERSION, LAST_VERSION, UPDATED, UPDATED_BY, NOTES)
    VALUES (@DEVELOPER_ID, @APP_CODE, @TITLE, @SLOGAN, @CATEGORY, @CURRENT_VERSION, @LAST_VERSION, @UPDATED, @UPDATED_BY, @NOTES)
</Script>.Value},
            {"velvatix_ADAT1_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ADAT1_InsertUpdate
    @LINE_NO int OUTPUT, @DEVELOPER_ID nvarchar(20), @APP_CODE nvarchar(20), @VERSION_NO nvarchar(20),
    @DATA nvarchar(max), @ANNOTATION nvarchar(250), @DATA_TYPE nvarchar(50)
AS
IF EXISTS (SELECT * FROM velvatix_APPS_DATA WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_APPS_DATA SET DEVELOPER_ID = @DEVELOPER_ID, APP_CODE = @APP_CODE, VERSION_NO = @VERSION_NO,
        DATA = @DATA, ANNOTATION = @ANNOTATION, DATA_TYPE = @DATA_TYPE
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_APPS_DATA (DEVELOPER_ID, APP_CODE, VERSION_NO, DATA, ANNOTATION, DATA_TYPE)
    VALUES (@DEVELOPER_ID, @APP_CODE, @VERSION_NO, @DATA, @ANNOTATION, @DATA_TYPE)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_AVER_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_AVER_InsertUpdate
    @LINE_NO int, @DEVELOPER_ID nvarchar(20), @APP_CODE nvarchar(20), @VERSION_NO nvarchar(20),
    @DESCRIPTION nvarchar(max), @DEV_URL nvarchar(250), @UPDATED datetime, @UPDATED_BY nvarchar(50),
    @APPROVED nvarchar(8), @NOTES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_APPS_VERSION WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_APPS_VERSION SET DEVELOPER_ID = @DEVELOPER_ID, APP_CODE = @APP_CODE, VERSION_NO = @VERSION_NO,
        DESCRIPTION = @DESCRIPTION, DEV_URL = @DEV_URL, UPDATED = @UPDATED, UPDATED_BY = @UPDATED_BY,
        APPROVED = @APPROVED, NOTES = @NOTES
    WHERE LINE_NO = @LINE_NO
ELSE
    INSERT INTO velvatix_APPS_VERSION (DEVELOPER_ID, APP_CODE, VERSION_NO, DESCRIPTION, DEV_URL, UPDATED, UPDATED_BY, APPROVED, NOTES)
    VALUES (@DEVELOPER_ID, @APP_CODE, @VERSION_NO, @DESCRIPTION, @DEV_URL, @UPDATED, @UPDATED_BY, @APPROVED, @NOTES)
</Script>.Value}
        }

    End Module

End Namespace
