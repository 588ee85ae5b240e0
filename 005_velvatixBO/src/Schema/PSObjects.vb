Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.PS: the business entities (DB) and the user
    ''' vocabulary (VOCA), shared by every entity.
    ''' </summary>
    Friend Module PSObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_DB", <Script>
CREATE TABLE velvatix_DB (
    DB_ID nvarchar(10) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    DAG nvarchar(20) NULL,
    DATE_FORMAT nvarchar(20) NULL,
    DECIMAL_PLACES int NULL,
    BUS_DECIMAL_PLACES int NULL,
    DECIMAL_SEPARATOR nvarchar(1) NULL,
    THOUSAND_SEPARATOR nvarchar(1) NULL,
    PRIMARY_BUDGET nvarchar(10) NULL,
    REPORT_SERVER nvarchar(250) NULL,
    REPORT_TEMPLATE_DRIVE nvarchar(250) NULL,
    HOME_DDB nvarchar(50) NULL,
    CONSTRAINT PK_velvatix_DB PRIMARY KEY (DB_ID)
)</Script>.Value},
            {"velvatix_VOCA", <Script>
CREATE TABLE velvatix_VOCA (
    VOCA_ITEM nvarchar(400) NOT NULL,
    ENGLISH nvarchar(max) NULL,
    VIETNAMESE nvarchar(max) NULL,
    RUSSIAN nvarchar(max) NULL,
    TRANSLATION4 nvarchar(max) NULL,
    TRANSLATION5 nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_VOCA PRIMARY KEY (VOCA_ITEM)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_DB_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DB_InsertUpdate
    @DB_ID nvarchar(10), @DESCRIPTN nvarchar(100), @DAG nvarchar(20), @DATE_FORMAT nvarchar(20),
    @DECIMAL_PLACES int, @BUS_DECIMAL_PLACES int, @DECIMAL_SEPARATOR nvarchar(1), @THOUSAND_SEPARATOR nvarchar(1),
    @PRIMARY_BUDGET nvarchar(10), @REPORT_SERVER nvarchar(250), @REPORT_TEMPLATE_DRIVE nvarchar(250), @HOME_DDB nvarchar(50)
AS
IF EXISTS (SELECT * FROM velvatix_DB WHERE DB_ID = @DB_ID)
    UPDATE velvatix_DB SET DESCRIPTN = @DESCRIPTN, DAG = @DAG, DATE_FORMAT = @DATE_FORMAT,
        DECIMAL_PLACES = @DECIMAL_PLACES, BUS_DECIMAL_PLACES = @BUS_DECIMAL_PLACES,
        DECIMAL_SEPARATOR = @DECIMAL_SEPARATOR, THOUSAND_SEPARATOR = @THOUSAND_SEPARATOR,
        PRIMARY_BUDGET = @PRIMARY_BUDGET, REPORT_SERVER = @REPORT_SERVER,
        REPORT_TEMPLATE_DRIVE = @REPORT_TEMPLATE_DRIVE, HOME_DDB = @HOME_DDB
    WHERE DB_ID = @DB_ID
ELSE
    INSERT INTO velvatix_DB (DB_ID, DESCRIPTN, DAG, DATE_FORMAT, DECIMAL_PLACES, BUS_DECIMAL_PLACES,
        DECIMAL_SEPARATOR, THOUSAND_SEPARATOR, PRIMARY_BUDGET, REPORT_SERVER, REPORT_TEMPLATE_DRIVE, HOME_DDB)
    VALUES (@DB_ID, @DESCRIPTN, @DAG, @DATE_FORMAT, @DECIMAL_PLACES, @BUS_DECIMAL_PLACES,
        @DECIMAL_SEPARATOR, @THOUSAND_SEPARATOR, @PRIMARY_BUDGET, @REPORT_SERVER, @REPORT_TEMPLATE_DRIVE, @HOME_DDB)
</Script>.Value},
            {"velvatix_VOCA_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_VOCA_InsertUpdate
    @VOCA_ITEM nvarchar(400), @ENGLISH nvarchar(max), @VIETNAMESE nvarchar(max), @RUSSIAN nvarchar(max),
    @TRANSLATION4 nvarchar(max), @TRANSLATION5 nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_VOCA WHERE VOCA_ITEM = @VOCA_ITEM)
    UPDATE velvatix_VOCA SET ENGLISH = @ENGLISH, VIETNAMESE = @VIETNAMESE, RUSSIAN = @RUSSIAN,
        TRANSLATION4 = @TRANSLATION4, TRANSLATION5 = @TRANSLATION5
    WHERE VOCA_ITEM = @VOCA_ITEM
ELSE
    INSERT INTO velvatix_VOCA (VOCA_ITEM, ENGLISH, VIETNAMESE, RUSSIAN, TRANSLATION4, TRANSLATION5)
    VALUES (@VOCA_ITEM, @ENGLISH, @VIETNAMESE, @RUSSIAN, @TRANSLATION4, @TRANSLATION5)
</Script>.Value}
        }

    End Module

End Namespace
