Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.UsrMan, shared by every business entity: users
    ''' (OD), operator groups (OG), the permissions of a group in an entity (OP and its lines OPD),
    ''' data access groups (DA) and the password rules. A user's password history is a
    ''' velvatix_RFMSC row of the server (table code PAH), which PS.UTR reads.
    ''' </summary>
    Friend Module UsrManObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_OD", <Script>
CREATE TABLE velvatix_OD (
    USER_ID nvarchar(20) NOT NULL,
    NAME nvarchar(100) NULL,
    ROLE_ID nvarchar(10) NULL,
    EMPL_CODE nvarchar(20) NULL,
    EMAIL nvarchar(250) NULL,
    DEFAULT_DASHBOARD nvarchar(50) NULL,
    IS_WEB_USER nvarchar(1) NULL,
    LDAP_USER_ID nvarchar(100) NULL,
    LANG nvarchar(10) NULL,
    PRINT_DRV nvarchar(250) NULL,
    TRANS_DRV nvarchar(250) NULL,
    WORK_DRV nvarchar(250) NULL,
    PASSWORD nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_OD PRIMARY KEY (USER_ID)
)</Script>.Value},
            {"velvatix_OG", <Script>
CREATE TABLE velvatix_OG (
    ROLE_ID nvarchar(10) NOT NULL,
    ROLE_NAME nvarchar(100) NULL,
    PASS_LEN int NULL,
    PAS_INTERVAL int NULL,
    DEFAULT_DASHBOARD nvarchar(50) NULL,
    DEFAULT_ENTITY nvarchar(10) NULL,
    CONSTRAINT PK_velvatix_OG PRIMARY KEY (ROLE_ID)
)</Script>.Value},
            {"velvatix_OP", <Script>
CREATE TABLE velvatix_OP (
    ROLE_ID nvarchar(10) NOT NULL,
    DTB nvarchar(10) NOT NULL,
    DEFAULT_PERMISSION nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_OP PRIMARY KEY (ROLE_ID, DTB)
)</Script>.Value},
            {"velvatix_OPD", <Script>
CREATE TABLE velvatix_OPD (
    ROLE_ID nvarchar(10) NOT NULL,
    DTB nvarchar(10) NOT NULL,
    PERMISSION_KEY nvarchar(250) NOT NULL,
    POS int NULL,
    V_MODULE nvarchar(50) NULL,
    V_FUNCTION nvarchar(250) NULL,
    V_ACTION nvarchar(50) NULL,
    PERMISSION nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_OPD PRIMARY KEY (ROLE_ID, DTB, PERMISSION_KEY)
)</Script>.Value},
            {"velvatix_DA", <Script>
CREATE TABLE velvatix_DA (
    DAG_ID nvarchar(20) NOT NULL,
    NAME nvarchar(100) NULL,
    EI nvarchar(1) NULL,
    ROLES nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_DA PRIMARY KEY (DAG_ID)
)</Script>.Value},
            {"velvatix_PASSWORD_RULES", <Script>
CREATE TABLE velvatix_PASSWORD_RULES (
    RULES_ID nvarchar(10) NOT NULL,
    MIN_LENGTH int NULL,
    MAX_AGE int NULL,
    MUST_LOWER nvarchar(1) NULL,
    MUST_UPPER nvarchar(1) NULL,
    MUST_NUMBER nvarchar(1) NULL,
    MUST_SYMBOL nvarchar(1) NULL,
    NO_OLD_PASSWORD nvarchar(1) NULL,
    CHANGE_FIRST_LOGIN nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_PASSWORD_RULES PRIMARY KEY (RULES_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_OD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_OD_InsertUpdate
    @USER_ID nvarchar(20), @NAME nvarchar(100), @ROLE_ID nvarchar(10), @EMPL_CODE nvarchar(20),
    @EMAIL nvarchar(250), @DEFAULT_DASHBOARD nvarchar(50), @IS_WEB_USER nvarchar(1),
    @LDAP_USER_ID nvarchar(100), @LANG nvarchar(10), @PRINT_DRV nvarchar(250),
    @TRANS_DRV nvarchar(250), @WORK_DRV nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_OD WHERE USER_ID = @USER_ID)
    UPDATE velvatix_OD SET NAME = @NAME, ROLE_ID = @ROLE_ID, EMPL_CODE = @EMPL_CODE, EMAIL = @EMAIL,
        DEFAULT_DASHBOARD = @DEFAULT_DASHBOARD, IS_WEB_USER = @IS_WEB_USER, LDAP_USER_ID = @LDAP_USER_ID,
        LANG = @LANG, PRINT_DRV = @PRINT_DRV, TRANS_DRV = @TRANS_DRV, WORK_DRV = @WORK_DRV
    WHERE USER_ID = @USER_ID
ELSE
    INSERT INTO velvatix_OD (USER_ID, NAME, ROLE_ID, EMPL_CODE, EMAIL, DEFAULT_DASHBOARD, IS_WEB_USER,
        LDAP_USER_ID, LANG, PRINT_DRV, TRANS_DRV, WORK_DRV, PASSWORD)
    VALUES (@USER_ID, @NAME, @ROLE_ID, @EMPL_CODE, @EMAIL, @DEFAULT_DASHBOARD, @IS_WEB_USER,
        @LDAP_USER_ID, @LANG, @PRINT_DRV, @TRANS_DRV, @WORK_DRV, '')
</Script>.Value},
            {"velvatix_OG_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_OG_InsertUpdate
    @ROLE_ID nvarchar(10), @ROLE_NAME nvarchar(100), @PASS_LEN int, @PAS_INTERVAL int,
    @DEFAULT_DASHBOARD nvarchar(50), @DEFAULT_ENTITY nvarchar(10)
AS
IF EXISTS (SELECT * FROM velvatix_OG WHERE ROLE_ID = @ROLE_ID)
    UPDATE velvatix_OG SET ROLE_NAME = @ROLE_NAME, PASS_LEN = @PASS_LEN, PAS_INTERVAL = @PAS_INTERVAL,
        DEFAULT_DASHBOARD = @DEFAULT_DASHBOARD, DEFAULT_ENTITY = @DEFAULT_ENTITY
    WHERE ROLE_ID = @ROLE_ID
ELSE
    INSERT INTO velvatix_OG (ROLE_ID, ROLE_NAME, PASS_LEN, PAS_INTERVAL, DEFAULT_DASHBOARD, DEFAULT_ENTITY)
    VALUES (@ROLE_ID, @ROLE_NAME, @PASS_LEN, @PAS_INTERVAL, @DEFAULT_DASHBOARD, @DEFAULT_ENTITY)
</Script>.Value},
            {"velvatix_OP_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_OP_InsertUpdate
    @ROLE_ID nvarchar(10), @DTB nvarchar(10), @DEFAULT_PERMISSION nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_OP WHERE ROLE_ID = @ROLE_ID AND DTB = @DTB)
    UPDATE velvatix_OP SET DEFAULT_PERMISSION = @DEFAULT_PERMISSION WHERE ROLE_ID = @ROLE_ID AND DTB = @DTB
ELSE
    INSERT INTO velvatix_OP (ROLE_ID, DTB, DEFAULT_PERMISSION) VALUES (@ROLE_ID, @DTB, @DEFAULT_PERMISSION)
</Script>.Value},
            {"velvatix_OPD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_OPD_InsertUpdate
    @ROLE_ID nvarchar(10), @DTB nvarchar(10), @PERMISSION_KEY nvarchar(250), @POS int,
    @V_MODULE nvarchar(50), @V_FUNCTION nvarchar(250), @V_ACTION nvarchar(50), @PERMISSION nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_OPD WHERE ROLE_ID = @ROLE_ID AND DTB = @DTB AND PERMISSION_KEY = @PERMISSION_KEY)
    UPDATE velvatix_OPD SET POS = @POS, V_MODULE = @V_MODULE, V_FUNCTION = @V_FUNCTION, V_ACTION = @V_ACTION,
        PERMISSION = @PERMISSION
    WHERE ROLE_ID = @ROLE_ID AND DTB = @DTB AND PERMISSION_KEY = @PERMISSION_KEY
ELSE
    INSERT INTO velvatix_OPD (ROLE_ID, DTB, PERMISSION_KEY, POS, V_MODULE, V_FUNCTION, V_ACTION, PERMISSION)
    VALUES (@ROLE_ID, @DTB, @PERMISSION_KEY, @POS, @V_MODULE, @V_FUNCTION, @V_ACTION, @PERMISSION)
</Script>.Value},
            {"velvatix_DA_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DA_InsertUpdate
    @DAG_ID nvarchar(20), @NAME nvarchar(100), @EI nvarchar(1), @ROLES nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_DA WHERE DAG_ID = @DAG_ID)
    UPDATE velvatix_DA SET NAME = @NAME, EI = @EI, ROLES = @ROLES WHERE DAG_ID = @DAG_ID
ELSE
    INSERT INTO velvatix_DA (DAG_ID, NAME, EI, ROLES) VALUES (@DAG_ID, @NAME, @EI, @ROLES)
</Script>.Value},
            {"velvatix_PasswordRules_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PasswordRules_InsertUpdate
    @RULES_ID nvarchar(10), @MIN_LENGTH int, @MAX_AGE int, @MUST_LOWER nvarchar(1), @MUST_UPPER nvarchar(1),
    @MUST_NUMBER nvarchar(1), @MUST_SYMBOL nvarchar(1), @NO_OLD_PASSWORD nvarchar(1), @CHANGE_FIRST_LOGIN nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_PASSWORD_RULES WHERE RULES_ID = @RULES_ID)
    UPDATE velvatix_PASSWORD_RULES SET MIN_LENGTH = @MIN_LENGTH, MAX_AGE = @MAX_AGE, MUST_LOWER = @MUST_LOWER,
        MUST_UPPER = @MUST_UPPER, MUST_NUMBER = @MUST_NUMBER, MUST_SYMBOL = @MUST_SYMBOL,
        NO_OLD_PASSWORD = @NO_OLD_PASSWORD, CHANGE_FIRST_LOGIN = @CHANGE_FIRST_LOGIN
    WHERE RULES_ID = @RULES_ID
ELSE
    INSERT INTO velvatix_PASSWORD_RULES (RULES_ID, MIN_LENGTH, MAX_AGE, MUST_LOWER, MUST_UPPER, MUST_NUMBER,
        MUST_SYMBOL, NO_OLD_PASSWORD, CHANGE_FIRST_LOGIN)
    VALUES (@RULES_ID, @MIN_LENGTH, @MAX_AGE, @MUST_LOWER, @MUST_UPPER, @MUST_NUMBER, @MUST_SYMBOL,
        @NO_OLD_PASSWORD, @CHANGE_FIRST_LOGIN)
</Script>.Value}
        }

    End Module

End Namespace
