Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.SQLBuilder, in SQL Server's T-SQL, by name:
    ''' the query designer's add-in schemas (QDA). Queries themselves are rows of velvatix_RFMSC
    ''' with table code QD.
    ''' </summary>
    Friend Module SQLBuilderObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_QDA", <Script>
CREATE TABLE velvatix_QDA (
    DTB nvarchar(10) NOT NULL,
    SCHEMA_ID nvarchar(15) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    LOOKUP nvarchar(50) NULL,
    SCHEMA_STATUS nvarchar(1) NULL,
    DEFAULT_CONN nvarchar(50) NULL,
    DAG nvarchar(20) NULL,
    FIELD_TEXT nvarchar(max) NULL,
    FROM_TEXT nvarchar(max) NULL,
    CONSTRAINT PK_velvatix_QDA PRIMARY KEY (DTB, SCHEMA_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_QDA_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_QDA_InsertUpdate
    @DTB nvarchar(10), @SCHEMA_ID nvarchar(15), @DESCRIPTN nvarchar(250), @LOOKUP nvarchar(50), @SCHEMA_STATUS nvarchar(1), @DEFAULT_CONN nvarchar(50), @DAG nvarchar(20), @FIELD_TEXT nvarchar(max), @FROM_TEXT nvarchar(max)
AS
IF EXISTS (SELECT * FROM velvatix_QDA WHERE DTB = @DTB AND SCHEMA_ID = @SCHEMA_ID)
    UPDATE velvatix_QDA SET DESCRIPTN = @DESCRIPTN, LOOKUP = @LOOKUP, SCHEMA_STATUS = @SCHEMA_STATUS, DEFAULT_CONN = @DEFAULT_CONN, DAG = @DAG, FIELD_TEXT = @FIELD_TEXT, FROM_TEXT = @FROM_TEXT
    WHERE DTB = @DTB AND SCHEMA_ID = @SCHEMA_ID
ELSE
    INSERT INTO velvatix_QDA (DTB, SCHEMA_ID, DESCRIPTN, LOOKUP, SCHEMA_STATUS, DEFAULT_CONN, DAG, FIELD_TEXT, FROM_TEXT)
    VALUES (@DTB, @SCHEMA_ID, @DESCRIPTN, @LOOKUP, @SCHEMA_STATUS, @DEFAULT_CONN, @DAG, @FIELD_TEXT, @FROM_TEXT)
</Script>.Value}
        }

    End Module

End Namespace
