Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.Gadget, in SQL Server's T-SQL, by name:
    ''' dashboards (DDB). Gadgets' settings are rows of velvatix_RFMSC with table code GAD.
    ''' </summary>
    Friend Module GadgetObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_DDB", <Script>
CREATE TABLE velvatix_DDB (
    DTB nvarchar(10) NOT NULL,
    DDB_PAGE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    OWNER nvarchar(50) NULL,
    SHARE nvarchar(1) NULL,
    DAG nvarchar(20) NULL,
    ENTITIES nvarchar(250) NULL,
    P1 nvarchar(250) NULL,
    P2 nvarchar(250) NULL,
    P3 nvarchar(250) NULL,
    P4 nvarchar(250) NULL,
    P5 nvarchar(250) NULL,
    P6 nvarchar(250) NULL,
    P7 nvarchar(250) NULL,
    P8 nvarchar(250) NULL,
    P9 nvarchar(250) NULL,
    P10 nvarchar(250) NULL,
    L1 nvarchar(250) NULL,
    LAZY nvarchar(100) NULL,
    SETTINGS nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_DDB PRIMARY KEY (DTB, DDB_PAGE)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_DDB_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DDB_InsertUpdate
    @DTB nvarchar(10), @DDB_PAGE nvarchar(20), @DESCRIPTN nvarchar(250), @OWNER nvarchar(50), @SHARE nvarchar(1), @DAG nvarchar(20), @ENTITIES nvarchar(250), @P1 nvarchar(250), @P2 nvarchar(250), @P3 nvarchar(250), @P4 nvarchar(250), @P5 nvarchar(250), @P6 nvarchar(250), @P7 nvarchar(250), @P8 nvarchar(250), @P9 nvarchar(250), @P10 nvarchar(250), @L1 nvarchar(250), @LAZY nvarchar(100), @SETTINGS nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_DDB WHERE DTB = @DTB AND DDB_PAGE = @DDB_PAGE)
    UPDATE velvatix_DDB SET DESCRIPTN = @DESCRIPTN, OWNER = @OWNER, SHARE = @SHARE, DAG = @DAG, ENTITIES = @ENTITIES, P1 = @P1, P2 = @P2, P3 = @P3, P4 = @P4, P5 = @P5, P6 = @P6, P7 = @P7, P8 = @P8, P9 = @P9, P10 = @P10, L1 = @L1, LAZY = @LAZY, SETTINGS = @SETTINGS
    WHERE DTB = @DTB AND DDB_PAGE = @DDB_PAGE
ELSE
    INSERT INTO velvatix_DDB (DTB, DDB_PAGE, DESCRIPTN, OWNER, SHARE, DAG, ENTITIES, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, L1, LAZY, SETTINGS)
    VALUES (@DTB, @DDB_PAGE, @DESCRIPTN, @OWNER, @SHARE, @DAG, @ENTITIES, @P1, @P2, @P3, @P4, @P5, @P6, @P7, @P8, @P9, @P10, @L1, @LAZY, @SETTINGS)
</Script>.Value}
        }

    End Module

End Namespace
