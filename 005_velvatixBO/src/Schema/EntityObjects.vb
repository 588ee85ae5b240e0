Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures each business entity has of its own, in SQL Server's
    ''' T-SQL, by name: the entity code ends the name (velvatix_RESOURCES_VLX for entity VLX).
    ''' </summary>
    Friend Module EntityObjects

        Public Function Tables(ByVal entity As String) As Dictionary(Of String, String)
            Return New Dictionary(Of String, String) From {
                {"velvatix_RESOURCES_" & entity, <Script>
CREATE TABLE velvatix_RESOURCES_<%= entity %> (
    RESOURCE_TYPE nvarchar(50) NOT NULL,
    CODE nvarchar(250) NOT NULL,
    SUSPEND nvarchar(1) NULL,
    DAG nvarchar(20) NULL,
    UPDATED_BY nvarchar(50) NULL,
    UPLOAD_FROM nvarchar(250) NULL,
    DATA nvarchar(max) NULL,
    UPDATED datetime NULL,
    ROW_STAMP rowversion,
    CONSTRAINT PK_velvatix_RESOURCES_<%= entity %> PRIMARY KEY (RESOURCE_TYPE, CODE)
)</Script>.Value},
                {"velvatix_SO_DET" & entity, <Script>
CREATE TABLE velvatix_SO_DET<%= entity %> (
    TRANS_REF nvarchar(20) NOT NULL,
    TRANS_LINE nvarchar(10) NOT NULL,
    REC_TYPE nvarchar(1) NOT NULL,
    <%= String.Join(", ", Enumerable.Range(1, 20).Select(Function(i) String.Format("VALUE_{0} decimal(18,3) NULL", i))) %>,
    CONSTRAINT PK_velvatix_SO_DET<%= entity %> PRIMARY KEY (TRANS_REF, TRANS_LINE, REC_TYPE)
)</Script>.Value}
            }
        End Function

        Public Function Procedures(ByVal entity As String) As Dictionary(Of String, String)
            Return New Dictionary(Of String, String) From {
                {"velvatix_RES" & entity & "_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_RES<%= entity %>_InsertUpdate
    @RESOURCE_TYPE nvarchar(50), @CODE nvarchar(250), @SUSPEND nvarchar(1), @DAG nvarchar(20),
    @UPDATED_BY nvarchar(50), @UPLOAD_FROM nvarchar(250), @DATA nvarchar(max), @UPDATED datetime
AS
IF EXISTS (SELECT * FROM velvatix_RESOURCES_<%= entity %> WHERE RESOURCE_TYPE = @RESOURCE_TYPE AND CODE = @CODE)
    UPDATE velvatix_RESOURCES_<%= entity %> SET SUSPEND = @SUSPEND, DAG = @DAG, UPDATED_BY = @UPDATED_BY,
        UPLOAD_FROM = @UPLOAD_FROM, DATA = @DATA, UPDATED = @UPDATED
    WHERE RESOURCE_TYPE = @RESOURCE_TYPE AND CODE = @CODE
ELSE
    INSERT INTO velvatix_RESOURCES_<%= entity %> (RESOURCE_TYPE, CODE, SUSPEND, DAG, UPDATED_BY, UPLOAD_FROM, DATA, UPDATED)
    VALUES (@RESOURCE_TYPE, @CODE, @SUSPEND, @DAG, @UPDATED_BY, @UPLOAD_FROM, @DATA, @UPDATED)
</Script>.Value}
            }
        End Function

    End Module

End Namespace
