Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of velvatix.BO.EAM, in SQL Server's T-SQL, by name. Every
    ''' table holds the rows of all business entities, told apart by its DTB column.
    ''' </summary>
    Friend Module EAMObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_EAM_EQU", <Script>
CREATE TABLE velvatix_EAM_EQU (
    DTB nvarchar(10) NOT NULL,
    EQU_NO nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(100) NULL,
    STATUS nvarchar(10) NULL,
    PARENT_EQU nvarchar(20) NULL,
    ASSET_CODE nvarchar(15) NULL,
    BOM_ID nvarchar(20) NULL,
    LOCATION nvarchar(10) NULL,
    DEPT_ID nvarchar(15) NULL,
    EMPL_CODE nvarchar(15) NULL,
    CRITICALITY nvarchar(10) NULL,
    MANUFACTURER nvarchar(50) NULL,
    MODEL_NUMBER nvarchar(50) NULL,
    SERIAL_NUMBER nvarchar(50) NULL,
    VENDOR nvarchar(50) NULL,
    CONTRACTOR nvarchar(50) NULL,
    DATE_ACQUIRED nvarchar(8) NULL,
    DATE_DISPOSED nvarchar(8) NULL,
    PURCHASE_PRICE decimal(19,4) NULL,
    SALVAGE_VALUE decimal(19,4) NULL,
    WARRANTY_CONTRACT nvarchar(50) NULL,
    WARRANTY_EXPIRY nvarchar(8) NULL,
    WARRANTY_NOTES nvarchar(250) NULL,
    NOTES_TO_TECH nvarchar(250) NULL,
    COMMENTS nvarchar(250) NULL,
    EQ0 nvarchar(15) NULL,
    EQ1 nvarchar(15) NULL,
    EQ2 nvarchar(15) NULL,
    EQ3 nvarchar(15) NULL,
    EQ4 nvarchar(15) NULL,
    EQ5 nvarchar(15) NULL,
    EQ6 nvarchar(15) NULL,
    EQ7 nvarchar(15) NULL,
    EQ8 nvarchar(15) NULL,
    EQ9 nvarchar(15) NULL,
    CONSTRAINT PK_velvatix_EAM_EQU PRIMARY KEY (DTB, EQU_NO)
)</Script>.Value},
            {"velvatix_EAM_CER", <Script>
CREATE TABLE velvatix_EAM_CER (
    DTB nvarchar(10) NOT NULL,
    CER_NO nvarchar(20) NOT NULL,
    CER_TYPE nvarchar(20) NULL,
    CER_STATUS nvarchar(10) NULL,
    EQU_CODE nvarchar(20) NULL,
    ISSUED_BY nvarchar(50) NULL,
    ISSUED_DATE nvarchar(8) NULL,
    EXPIRY_DATE nvarchar(8) NULL,
    EXT_DATE1 nvarchar(8) NULL,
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
    CONSTRAINT PK_velvatix_EAM_CER PRIMARY KEY (DTB, CER_NO)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_EAM_EQU_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAM_EQU_InsertUpdate
    @DTB nvarchar(10), @EQU_NO nvarchar(20), @DESCRIPTN nvarchar(100), @STATUS nvarchar(10), @PARENT_EQU nvarchar(20), @ASSET_CODE nvarchar(15), @BOM_ID nvarchar(20), @LOCATION nvarchar(10), @DEPT_ID nvarchar(15), @EMPL_CODE nvarchar(15), @CRITICALITY nvarchar(10), @MANUFACTURER nvarchar(50), @MODEL_NUMBER nvarchar(50), @SERIAL_NUMBER nvarchar(50), @VENDOR nvarchar(50), @CONTRACTOR nvarchar(50), @DATE_ACQUIRED nvarchar(8), @DATE_DISPOSED nvarchar(8), @PURCHASE_PRICE decimal(19,4), @SALVAGE_VALUE decimal(19,4), @WARRANTY_CONTRACT nvarchar(50), @WARRANTY_EXPIRY nvarchar(8), @WARRANTY_NOTES nvarchar(250), @NOTES_TO_TECH nvarchar(250), @COMMENTS nvarchar(250), @EQ0 nvarchar(15), @EQ1 nvarchar(15), @EQ2 nvarchar(15), @EQ3 nvarchar(15), @EQ4 nvarchar(15), @EQ5 nvarchar(15), @EQ6 nvarchar(15), @EQ7 nvarchar(15), @EQ8 nvarchar(15), @EQ9 nvarchar(15)
AS
IF EXISTS (SELECT * FROM velvatix_EAM_EQU WHERE DTB = @DTB AND EQU_NO = @EQU_NO)
    UPDATE velvatix_EAM_EQU SET DESCRIPTN = @DESCRIPTN, STATUS = @STATUS, PARENT_EQU = @PARENT_EQU, ASSET_CODE = @ASSET_CODE, BOM_ID = @BOM_ID, LOCATION = @LOCATION, DEPT_ID = @DEPT_ID, EMPL_CODE = @EMPL_CODE, CRITICALITY = @CRITICALITY, MANUFACTURER = @MANUFACTURER, MODEL_NUMBER = @MODEL_NUMBER, SERIAL_NUMBER = @SERIAL_NUMBER, VENDOR = @VENDOR, CONTRACTOR = @CONTRACTOR, DATE_ACQUIRED = @DATE_ACQUIRED, DATE_DISPOSED = @DATE_DISPOSED, PURCHASE_PRICE = @PURCHASE_PRICE, SALVAGE_VALUE = @SALVAGE_VALUE, WARRANTY_CONTRACT = @WARRANTY_CONTRACT, WARRANTY_EXPIRY = @WARRANTY_EXPIRY, WARRANTY_NOTES = @WARRANTY_NOTES, NOTES_TO_TECH = @NOTES_TO_TECH, COMMENTS = @COMMENTS, EQ0 = @EQ0, EQ1 = @EQ1, EQ2 = @EQ2, EQ3 = @EQ3, EQ4 = @EQ4, EQ5 = @EQ5, EQ6 = @EQ6, EQ7 = @EQ7, EQ8 = @EQ8, EQ9 = @EQ9
    WHERE DTB = @DTB AND EQU_NO = @EQU_NO
ELSE
    INSERT INTO velvatix_EAM_EQU (DTB, EQU_NO, DESCRIPTN, STATUS, PARENT_EQU, ASSET_CODE, BOM_ID, LOCATION, DEPT_ID, EMPL_CODE, CRITICALITY, MANUFACTURER, MODEL_NUMBER, SERIAL_NUMBER, VENDOR, CONTRACTOR, DATE_ACQUIRED, DATE_DISPOSED, PURCHASE_PRICE, SALVAGE_VALUE, WARRANTY_CONTRACT, WARRANTY_EXPIRY, WARRANTY_NOTES, NOTES_TO_TECH, COMMENTS, EQ0, EQ1, EQ2, EQ3, EQ4, EQ5, EQ6, EQ7, EQ8, EQ9)
    VALUES (@DTB, @EQU_NO, @DESCRIPTN, @STATUS, @PARENT_EQU, @ASSET_CODE, @BOM_ID, @LOCATION, @DEPT_ID, @EMPL_CODE, @CRITICALITY, @MANUFACTURER, @MODEL_NUMBER, @SERIAL_NUMBER, @VENDOR, @CONTRACTOR, @DATE_ACQUIRED, @DATE_DISPOSED, @PURCHASE_PRICE, @SALVAGE_VALUE, @WARRANTY_CONTRACT, @WARRANTY_EXPIRY, @WARRANTY_NOTES, @NOTES_TO_TECH, @COMMENTS, @EQ0, @EQ1, @EQ2, @EQ3, @EQ4, @EQ5, @EQ6, @EQ7, @EQ8, @EQ9)
</Script>.Value},
            {"velvatix_EAM_CER_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_EAM_CER_InsertUpdate
    @DTB nvarchar(10), @CER_NO nvarchar(20), @CER_TYPE nvarchar(20), @CER_STATUS nvarchar(10), @EQU_CODE nvarchar(20), @ISSUED_BY nvarchar(50), @ISSUED_DATE nvarchar(8), @EXPIRY_DATE nvarchar(8), @EXT_DATE1 nvarchar(8), @EXT_DESC0 nvarchar(100), @EXT_DESC1 nvarchar(100), @EXT_DESC2 nvarchar(100), @EXT_DESC3 nvarchar(100), @EXT_DESC4 nvarchar(100), @EXT_DESC5 nvarchar(100), @EXT_DESC6 nvarchar(100), @EXT_DESC7 nvarchar(100), @EXT_DESC8 nvarchar(100), @EXT_DESC9 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_EAM_CER WHERE DTB = @DTB AND CER_NO = @CER_NO)
    UPDATE velvatix_EAM_CER SET CER_TYPE = @CER_TYPE, CER_STATUS = @CER_STATUS, EQU_CODE = @EQU_CODE, ISSUED_BY = @ISSUED_BY, ISSUED_DATE = @ISSUED_DATE, EXPIRY_DATE = @EXPIRY_DATE, EXT_DATE1 = @EXT_DATE1, EXT_DESC0 = @EXT_DESC0, EXT_DESC1 = @EXT_DESC1, EXT_DESC2 = @EXT_DESC2, EXT_DESC3 = @EXT_DESC3, EXT_DESC4 = @EXT_DESC4, EXT_DESC5 = @EXT_DESC5, EXT_DESC6 = @EXT_DESC6, EXT_DESC7 = @EXT_DESC7, EXT_DESC8 = @EXT_DESC8, EXT_DESC9 = @EXT_DESC9
    WHERE DTB = @DTB AND CER_NO = @CER_NO
ELSE
    INSERT INTO velvatix_EAM_CER (DTB, CER_NO, CER_TYPE, CER_STATUS, EQU_CODE, ISSUED_BY, ISSUED_DATE, EXPIRY_DATE, EXT_DATE1, EXT_DESC0, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DESC5, EXT_DESC6, EXT_DESC7, EXT_DESC8, EXT_DESC9)
    VALUES (@DTB, @CER_NO, @CER_TYPE, @CER_STATUS, @EQU_CODE, @ISSUED_BY, @ISSUED_DATE, @EXPIRY_DATE, @EXT_DATE1, @EXT_DESC0, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DESC5, @EXT_DESC6, @EXT_DESC7, @EXT_DESC8, @EXT_DESC9)
</Script>.Value}
        }

    End Module

End Namespace
