Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.DM, in SQL Server's T-SQL, by name: the
    ''' document management settings of each entity (DMD), stored documents (DOC) and their links
    ''' to records (DOL), both numbered by their procedure.
    ''' </summary>
    Friend Module DMObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_DMD", <Script>
CREATE TABLE velvatix_DMD (
    DTB nvarchar(10) NOT NULL,
    STORAGE_LOC nvarchar(250) NULL,
    MONITORING_LOC nvarchar(250) NULL,
    CLEAR_SOURCE nvarchar(1) NULL,
    OVERWRITE nvarchar(1) NULL,
    LA_REFERENCE nvarchar(250) NULL,
    IC_REFERENCE nvarchar(250) NULL,
    APPLY_DAG nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_DMD PRIMARY KEY (DTB)
)</Script>.Value},
            {"velvatix_DOC", <Script>
CREATE TABLE velvatix_DOC (
    DOC_ID int IDENTITY(1,1) NOT NULL,
    DTB nvarchar(10) NULL,
    URL nvarchar(500) NULL,
    KEYWORDS nvarchar(500) NULL,
    UPDATED nvarchar(8) NULL,
    UPDATED_BY nvarchar(50) NULL,
    CONSTRAINT PK_velvatix_DOC PRIMARY KEY (DOC_ID)
)</Script>.Value},
            {"velvatix_DOL", <Script>
CREATE TABLE velvatix_DOL (
    DOL_ID int IDENTITY(1,1) NOT NULL,
    DTB nvarchar(10) NULL,
    DOC_ID int NULL,
    REFERENCE nvarchar(250) NULL,
    TRANS_TYPE nvarchar(50) NULL,
    LINKED_BY nvarchar(50) NULL,
    LINKED_DATE nvarchar(8) NULL,
    CONSTRAINT PK_velvatix_DOL PRIMARY KEY (DOL_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_DMD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DMD_InsertUpdate
    @DTB nvarchar(10), @STORAGE_LOC nvarchar(250), @MONITORING_LOC nvarchar(250), @CLEAR_SOURCE nvarchar(1), @OVERWRITE nvarchar(1), @LA_REFERENCE nvarchar(250), @IC_REFERENCE nvarchar(250), @APPLY_DAG nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_DMD WHERE DTB = @DTB)
    UPDATE velvatix_DMD SET STORAGE_LOC = @STORAGE_LOC, MONITORING_LOC = @MONITORING_LOC, CLEAR_SOURCE = @CLEAR_SOURCE, OVERWRITE = @OVERWRITE, LA_REFERENCE = @LA_REFERENCE, IC_REFERENCE = @IC_REFERENCE, APPLY_DAG = @APPLY_DAG
    WHERE DTB = @DTB
ELSE
    INSERT INTO velvatix_DMD (DTB, STORAGE_LOC, MONITORING_LOC, CLEAR_SOURCE, OVERWRITE, LA_REFERENCE, IC_REFERENCE, APPLY_DAG)
    VALUES (@DTB, @STORAGE_LOC, @MONITORING_LOC, @CLEAR_SOURCE, @OVERWRITE, @LA_REFERENCE, @IC_REFERENCE, @APPLY_DAG)
</Script>.Value},
            {"velvatix_DOC_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DOC_InsertUpdate
    @DOC_ID int OUTPUT, @DTB nvarchar(10), @URL nvarchar(500), @KEYWORDS nvarchar(500), @UPDATED nvarchar(8), @UPDATED_BY nvarchar(50)
AS
IF EXISTS (SELECT * FROM velvatix_DOC WHERE DOC_ID = @DOC_ID)
    UPDATE velvatix_DOC SET DTB = @DTB, URL = @URL, KEYWORDS = @KEYWORDS, UPDATED = @UPDATED, UPDATED_BY = @UPDATED_BY
    WHERE DOC_ID = @DOC_ID
ELSE
BEGIN
    INSERT INTO velvatix_DOC (DTB, URL, KEYWORDS, UPDATED, UPDATED_BY)
    VALUES (@DTB, @URL, @KEYWORDS, @UPDATED, @UPDATED_BY)
    SET @DOC_ID = @@IDENTITY
END
</Script>.Value},
            {"velvatix_DOL_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_DOL_InsertUpdate
    @DOL_ID int OUTPUT, @DTB nvarchar(10), @DOC_ID int, @REFERENCE nvarchar(250), @TRANS_TYPE nvarchar(50), @LINKED_BY nvarchar(50), @LINKED_DATE nvarchar(8)
AS
IF EXISTS (SELECT * FROM velvatix_DOL WHERE DOL_ID = @DOL_ID)
    UPDATE velvatix_DOL SET DTB = @DTB, DOC_ID = @DOC_ID, REFERENCE = @REFERENCE, TRANS_TYPE = @TRANS_TYPE, LINKED_BY = @LINKED_BY, LINKED_DATE = @LINKED_DATE
    WHERE DOL_ID = @DOL_ID
ELSE
BEGIN
    INSERT INTO velvatix_DOL (DTB, DOC_ID, REFERENCE, TRANS_TYPE, LINKED_BY, LINKED_DATE)
    VALUES (@DTB, @DOC_ID, @REFERENCE, @TRANS_TYPE, @LINKED_BY, @LINKED_DATE)
    SET @DOL_ID = @@IDENTITY
END
</Script>.Value}
        }

    End Module

End Namespace
