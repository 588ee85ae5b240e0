Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of contracts and receivables (velvatix.BO.RE), shared by the
    ''' business entities: each row carries its entity code in DTB. The captions of the contracts' extra
    ''' descriptions (RELAB) are field captions in purchasing's velvatix_LBL.
    ''' </summary>
    Friend Module REObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_CTR", <Script>
CREATE TABLE velvatix_CTR (
    DTB nvarchar(10) NOT NULL,
    CONTRACT_ID nvarchar(20) NOT NULL,
    TITLE nvarchar(250) NULL,
    CONTR_DATE nvarchar(8) NULL,
    CLIENT_ID nvarchar(100) NULL,
    PROPERTY_ID nvarchar(100) NULL,
    EMPL_ID nvarchar(100) NULL,
    START_DATE nvarchar(8) NULL,
    END_DATE nvarchar(8) NULL,
    ANNUAL_REV_DATE nvarchar(8) NULL,
    NOTIFY_DAYS int NULL,
    AMOUNT decimal(18,5) NULL,
    CONV_CODE nvarchar(100) NULL,
    TAX_RATE decimal(18,5) NULL,
    PAYMT_TERMS nvarchar(100) NULL,
    SIGNED_BY nvarchar(100) NULL,
    CONTR_TEMPLATE nvarchar(100) NULL,
    DAG nvarchar(100) NULL,
    NOTES nvarchar(250) NULL,
    ANAL_O0 nvarchar(100) NULL,
    ANAL_O1 nvarchar(100) NULL,
    ANAL_O2 nvarchar(100) NULL,
    ANAL_O3 nvarchar(100) NULL,
    ANAL_O4 nvarchar(100) NULL,
    ANAL_O5 nvarchar(100) NULL,
    ANAL_O6 nvarchar(100) NULL,
    ANAL_O7 nvarchar(100) NULL,
    ANAL_O8 nvarchar(100) NULL,
    ANAL_O9 nvarchar(100) NULL,
    EXT_DESC01 nvarchar(250) NULL,
    EXT_DESC02 nvarchar(250) NULL,
    EXT_DESC03 nvarchar(250) NULL,
    EXT_DESC04 nvarchar(250) NULL,
    EXT_DESC05 nvarchar(250) NULL,
    EXT_DESC06 nvarchar(250) NULL,
    EXT_DESC07 nvarchar(250) NULL,
    EXT_DESC08 nvarchar(250) NULL,
    EXT_DESC09 nvarchar(250) NULL,
    EXT_DESC10 nvarchar(250) NULL,
    CONTR_STATUS int NULL,
    CONSTRAINT PK_velvatix_CTR PRIMARY KEY (DTB, CONTRACT_ID)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_CTR_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_CTR_InsertUpdate
    @DTB nvarchar(10), @CONTRACT_ID nvarchar(20), @TITLE nvarchar(250), @CONTR_DATE nvarchar(8),
    @CLIENT_ID nvarchar(100), @PROPERTY_ID nvarchar(100), @EMPL_ID nvarchar(100),
    @START_DATE nvarchar(8), @END_DATE nvarchar(8), @ANNUAL_REV_DATE nvarchar(8), @NOTIFY_DAYS int,
    @AMOUNT decimal(18,5), @CONV_CODE nvarchar(100), @TAX_RATE decimal(18,5),
    @PAYMT_TERMS nvarchar(100), @SIGNED_BY nvarchar(100), @CONTR_TEMPLATE nvarchar(100),
    @DAG nvarchar(100), @NOTES nvarchar(250), @ANAL_O0 nvarchar(100), @ANAL_O1 nvarchar(100),
    @ANAL_O2 nvarchar(100), @ANAL_O3 nvarchar(100), @ANAL_O4 nvarchar(100), @ANAL_O5 nvarchar(100),
    @ANAL_O6 nvarchar(100), @ANAL_O7 nvarchar(100), @ANAL_O8 nvarchar(100), @ANAL_O9 nvarchar(100),
    @EXT_DESC01 nvarchar(250), @EXT_DESC02 nvarchar(250), @EXT_DESC03 nvarchar(250),
    @EXT_DESC04 nvarchar(250), @EXT_DESC05 nvarchar(250), @EXT_DESC06 nvarchar(250),
    @EXT_DESC07 nvarchar(250), @EXT_DESC08 nvarchar(250), @EXT_DESC09 nvarchar(250),
    @EXT_DESC10 nvarchar(250), @CONTR_STATUS int
AS
IF EXISTS (SELECT * FROM velvatix_CTR WHERE DTB = @DTB AND CONTRACT_ID = @CONTRACT_ID)
    UPDATE velvatix_CTR SET
        TITLE = @TITLE, CONTR_DATE = @CONTR_DATE, CLIENT_ID = @CLIENT_ID,
        PROPERTY_ID = @PROPERTY_ID, EMPL_ID = @EMPL_ID, START_DATE = @START_DATE,
        END_DATE = @END_DATE, ANNUAL_REV_DATE = @ANNUAL_REV_DATE, NOTIFY_DAYS = @NOTIFY_DAYS,
        AMOUNT = @AMOUNT, CONV_CODE = @CONV_CODE, TAX_RATE = @TAX_RATE, PAYMT_TERMS = @PAYMT_TERMS,
        SIGNED_BY = @SIGNED_BY, CONTR_TEMPLATE = @CONTR_TEMPLATE, DAG = @DAG, NOTES = @NOTES,
        ANAL_O0 = @ANAL_O0, ANAL_O1 = @ANAL_O1, ANAL_O2 = @ANAL_O2, ANAL_O3 = @ANAL_O3,
        ANAL_O4 = @ANAL_O4, ANAL_O5 = @ANAL_O5, ANAL_O6 = @ANAL_O6, ANAL_O7 = @ANAL_O7,
        ANAL_O8 = @ANAL_O8, ANAL_O9 = @ANAL_O9, EXT_DESC01 = @EXT_DESC01, EXT_DESC02 = @EXT_DESC02,
        EXT_DESC03 = @EXT_DESC03, EXT_DESC04 = @EXT_DESC04, EXT_DESC05 = @EXT_DESC05,
        EXT_DESC06 = @EXT_DESC06, EXT_DESC07 = @EXT_DESC07, EXT_DESC08 = @EXT_DESC08,
        EXT_DESC09 = @EXT_DESC09, EXT_DESC10 = @EXT_DESC10, CONTR_STATUS = @CONTR_STATUS
    WHERE DTB = @DTB AND CONTRACT_ID = @CONTRACT_ID
ELSE
    INSERT INTO velvatix_CTR (
        DTB, CONTRACT_ID, TITLE, CONTR_DATE, CLIENT_ID, PROPERTY_ID, EMPL_ID, START_DATE, END_DATE,
        ANNUAL_REV_DATE, NOTIFY_DAYS, AMOUNT, CONV_CODE, TAX_RATE, PAYMT_TERMS, SIGNED_BY,
        CONTR_TEMPLATE, DAG, NOTES, ANAL_O0, ANAL_O1, ANAL_O2, ANAL_O3, ANAL_O4, ANAL_O5, ANAL_O6,
        ANAL_O7, ANAL_O8, ANAL_O9, EXT_DESC01, EXT_DESC02, EXT_DESC03, EXT_DESC04, EXT_DESC05,
        EXT_DESC06, EXT_DESC07, EXT_DESC08, EXT_DESC09, EXT_DESC10, CONTR_STATUS)
    VALUES (
        @DTB, @CONTRACT_ID, @TITLE, @CONTR_DATE, @CLIENT_ID, @PROPERTY_ID, @EMPL_ID, @START_DATE,
        @END_DATE, @ANNUAL_REV_DATE, @NOTIFY_DAYS, @AMOUNT, @CONV_CODE, @TAX_RATE, @PAYMT_TERMS,
        @SIGNED_BY, @CONTR_TEMPLATE, @DAG, @NOTES, @ANAL_O0, @ANAL_O1, @ANAL_O2, @ANAL_O3,
        @ANAL_O4, @ANAL_O5, @ANAL_O6, @ANAL_O7, @ANAL_O8, @ANAL_O9, @EXT_DESC01, @EXT_DESC02,
        @EXT_DESC03, @EXT_DESC04, @EXT_DESC05, @EXT_DESC06, @EXT_DESC07, @EXT_DESC08, @EXT_DESC09,
        @EXT_DESC10, @CONTR_STATUS)
</Script>.Value}
        }

    End Module

End Namespace
