Namespace Schema

    ''' <summary>
    ''' The tables and stored procedures of purchasing (velvatix.BO.PO), shared by the business
    ''' entities: each row carries its entity code in DTB. Requisition and RFQ lines are numbered by
    ''' LINE_NO across entities. velvatix_LBL holds the captions an entity gives its fields.
    ''' </summary>
    Friend Module POObjects

        Public ReadOnly Tables As New Dictionary(Of String, String) From {
            {"velvatix_ITS", <Script>
CREATE TABLE velvatix_ITS (
    DTB nvarchar(10) NOT NULL,
    ITEM_CODE nvarchar(20) NOT NULL,
    RANKING nvarchar(20) NOT NULL,
    SUPPLIER nvarchar(100) NULL,
    SUPP_ITEM_CODE nvarchar(100) NULL,
    DESCRIPTN1 nvarchar(250) NULL,
    DESCRIPTN2 nvarchar(250) NULL,
    PURCH_COST decimal(18,5) NULL,
    LEAD_TIME int NULL,
    UNIT_PURCH nvarchar(100) NULL,
    WHOLE_UNIT decimal(18,5) NULL,
    MIN_QTY decimal(18,5) NULL,
    CONSTRAINT PK_velvatix_ITS PRIMARY KEY (DTB, ITEM_CODE, RANKING)
)</Script>.Value},
            {"velvatix_PD", <Script>
CREATE TABLE velvatix_PD (
    DTB nvarchar(10) NOT NULL,
    TRANS_TYPE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    ACCNT_PER_LINE nvarchar(100) NULL,
    ASSET_PER_LINE nvarchar(100) NULL,
    AVE_VALUE nvarchar(100) NULL,
    BUDGET_VALUE nvarchar(100) NULL,
    CAL01 nvarchar(100) NULL,
    CAL02 nvarchar(100) NULL,
    CAL03 nvarchar(100) NULL,
    CAL04 nvarchar(100) NULL,
    CAL05 nvarchar(100) NULL,
    CAL06 nvarchar(100) NULL,
    CAL07 nvarchar(100) NULL,
    CAL08 nvarchar(100) NULL,
    CAL09 nvarchar(100) NULL,
    CAL10 nvarchar(100) NULL,
    CAL11 nvarchar(100) NULL,
    CAL12 nvarchar(100) NULL,
    CAL13 nvarchar(100) NULL,
    CAL14 nvarchar(100) NULL,
    CAL15 nvarchar(100) NULL,
    CAL16 nvarchar(100) NULL,
    CAL17 nvarchar(100) NULL,
    CAL01_MODE nvarchar(100) NULL,
    CAL02_MODE nvarchar(100) NULL,
    CAL03_MODE nvarchar(100) NULL,
    CAL04_MODE nvarchar(100) NULL,
    CAL05_MODE nvarchar(100) NULL,
    CAL06_MODE nvarchar(100) NULL,
    CAL07_MODE nvarchar(100) NULL,
    CAL08_MODE nvarchar(100) NULL,
    CAL09_MODE nvarchar(100) NULL,
    CAL10_MODE nvarchar(100) NULL,
    CAL11_MODE nvarchar(100) NULL,
    CAL12_MODE nvarchar(100) NULL,
    CAL13_MODE nvarchar(100) NULL,
    CAL14_MODE nvarchar(100) NULL,
    CAL15_MODE nvarchar(100) NULL,
    CAL16_MODE nvarchar(100) NULL,
    CAL17_MODE nvarchar(100) NULL,
    DIRECT_PRINT nvarchar(100) NULL,
    EXP_VALUE nvarchar(100) NULL,
    INV_ADDR_CODE nvarchar(100) NULL,
    LAT_VALUE nvarchar(100) NULL,
    LI_APPR_INV nvarchar(100) NULL,
    LI_COMMITMENT nvarchar(100) NULL,
    LI_INVENTORY nvarchar(100) NULL,
    LINE_VALUE nvarchar(100) NULL,
    MATCH_VALUE1 nvarchar(100) NULL,
    MATCH_VALUE2 nvarchar(100) NULL,
    MATCH_VALUE3 nvarchar(100) NULL,
    MATCH_VALUE4 nvarchar(100) NULL,
    ORD_INV_ENTRY nvarchar(100) NULL,
    ORD_RET nvarchar(100) NULL,
    OVERRIDE_BPC nvarchar(100) NULL,
    PO_FORMAT nvarchar(100) NULL,
    PO_PREFIX nvarchar(100) NULL,
    SPLIT_VALUE nvarchar(100) NULL,
    STD_VALUE nvarchar(100) NULL,
    UPDATE_STOCK nvarchar(100) NULL,
    DANAL_M0 nvarchar(1) NULL,
    DANAL_M1 nvarchar(1) NULL,
    DANAL_M2 nvarchar(1) NULL,
    DANAL_M3 nvarchar(1) NULL,
    DANAL_M4 nvarchar(1) NULL,
    DANAL_M5 nvarchar(1) NULL,
    DANAL_M6 nvarchar(1) NULL,
    DANAL_M7 nvarchar(1) NULL,
    DANAL_M8 nvarchar(1) NULL,
    DANAL_M9 nvarchar(1) NULL,
    HANAL_M0 nvarchar(1) NULL,
    HANAL_M1 nvarchar(1) NULL,
    HANAL_M2 nvarchar(1) NULL,
    HANAL_M3 nvarchar(1) NULL,
    HANAL_M4 nvarchar(1) NULL,
    HANAL_M5 nvarchar(1) NULL,
    HANAL_M6 nvarchar(1) NULL,
    HANAL_M7 nvarchar(1) NULL,
    HANAL_M8 nvarchar(1) NULL,
    HANAL_M9 nvarchar(1) NULL,
    DUE_DATE_PER_LINE nvarchar(1) NULL,
    GRN nvarchar(1) NULL,
    RECEIPT_PER_LINE nvarchar(1) NULL,
    AUDIT_DATE nvarchar(1) NULL,
    MANUAL_REF nvarchar(1) NULL,
    CONSTRAINT PK_velvatix_PD PRIMARY KEY (DTB, TRANS_TYPE)
)</Script>.Value},
            {"velvatix_PRT", <Script>
CREATE TABLE velvatix_PRT (
    DTB nvarchar(10) NOT NULL,
    PR_TYPE nvarchar(20) NOT NULL,
    DESCRIPTN nvarchar(250) NULL,
    DAG nvarchar(100) NULL,
    DOC_TEMPLATE nvarchar(100) NULL,
    PR_SEQUENCE nvarchar(100) NULL,
    RFQ_SEQUENCE nvarchar(100) NULL,
    PR_VAL0 nvarchar(100) NULL,
    PR_VAL1 nvarchar(100) NULL,
    PR_VAL2 nvarchar(100) NULL,
    PR_VAL3 nvarchar(100) NULL,
    PR_VAL4 nvarchar(100) NULL,
    PR_VAL5 nvarchar(100) NULL,
    PR_VAL6 nvarchar(100) NULL,
    PR_VAL7 nvarchar(100) NULL,
    PR_VAL8 nvarchar(100) NULL,
    PR_VAL9 nvarchar(100) NULL,
    VCRITERIA1 nvarchar(100) NULL,
    VCRITERIA2 nvarchar(100) NULL,
    VCRITERIA3 nvarchar(100) NULL,
    VCRITERIA4 nvarchar(100) NULL,
    VCRITERIA5 nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_PRT PRIMARY KEY (DTB, PR_TYPE)
)</Script>.Value},
            {"velvatix_PRH", <Script>
CREATE TABLE velvatix_PRH (
    DTB nvarchar(10) NOT NULL,
    PR_NO nvarchar(20) NOT NULL,
    REQ_TYPE nvarchar(100) NULL,
    DATE_REQUEST nvarchar(8) NULL,
    DATE_REQUIRED nvarchar(8) NULL,
    REQUESTED_BY nvarchar(100) NULL,
    REQUESTED_FOR nvarchar(250) NULL,
    DEP_CHARGED nvarchar(100) NULL,
    DELIVER_TO nvarchar(250) NULL,
    TELEPHONE nvarchar(100) NULL,
    BUDGET_CODE nvarchar(100) NULL,
    CTR_AWARD_NO nvarchar(100) NULL,
    ACCNT_CODE nvarchar(100) NULL,
    FUND nvarchar(100) NULL,
    AFE_NO nvarchar(100) NULL,
    VENDOR_CRITERIA1 nvarchar(100) NULL,
    VENDOR_CRITERIA2 nvarchar(100) NULL,
    VENDOR_CRITERIA3 nvarchar(100) NULL,
    VENDOR_CRITERIA4 nvarchar(100) NULL,
    VENDOR_CRITERIA5 nvarchar(100) NULL,
    NC_PR0 nvarchar(100) NULL,
    NC_PR1 nvarchar(100) NULL,
    NC_PR2 nvarchar(100) NULL,
    NC_PR3 nvarchar(100) NULL,
    NC_PR4 nvarchar(100) NULL,
    NC_PR5 nvarchar(100) NULL,
    NC_PR6 nvarchar(100) NULL,
    NC_PR7 nvarchar(100) NULL,
    NC_PR8 nvarchar(100) NULL,
    NC_PR9 nvarchar(100) NULL,
    REQ_DATE1 nvarchar(8) NULL,
    REQ_DATE2 nvarchar(8) NULL,
    REQ_DATE3 nvarchar(8) NULL,
    REQ_DATE4 nvarchar(8) NULL,
    CONSTRAINT PK_velvatix_PRH PRIMARY KEY (DTB, PR_NO)
)</Script>.Value},
            {"velvatix_PRD", <Script>
CREATE TABLE velvatix_PRD (
    LINE_NO int IDENTITY(1,1) NOT NULL,
    DTB nvarchar(10) NOT NULL,
    PR_NO nvarchar(100) NULL,
    ITEM_NO nvarchar(100) NULL,
    ITEM_CODE nvarchar(100) NULL,
    ITEM_DESC nvarchar(250) NULL,
    PART_NO nvarchar(100) NULL,
    ITEM_NOTES nvarchar(250) NULL,
    QUANTITY decimal(18,5) NULL,
    PR_UNIT nvarchar(100) NULL,
    UNIT_PRICE decimal(18,5) NULL,
    TXN_AMOUNT decimal(18,5) NULL,
    CONV_CODE nvarchar(100) NULL,
    CONV_RATE decimal(18,5) NULL,
    AMOUNT decimal(18,5) NULL,
    VAL0 nvarchar(100) NULL,
    VAL1 nvarchar(100) NULL,
    VAL2 nvarchar(100) NULL,
    VAL3 nvarchar(100) NULL,
    VAL4 nvarchar(100) NULL,
    VAL5 nvarchar(100) NULL,
    VAL6 nvarchar(100) NULL,
    VAL7 nvarchar(100) NULL,
    VAL8 nvarchar(100) NULL,
    VAL9 nvarchar(100) NULL,
    NC_PR0 nvarchar(100) NULL,
    NC_PR1 nvarchar(100) NULL,
    NC_PR2 nvarchar(100) NULL,
    NC_PR3 nvarchar(100) NULL,
    NC_PR4 nvarchar(100) NULL,
    NC_PR5 nvarchar(100) NULL,
    NC_PR6 nvarchar(100) NULL,
    NC_PR7 nvarchar(100) NULL,
    NC_PR8 nvarchar(100) NULL,
    NC_PR9 nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_PRD PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_RQH", <Script>
CREATE TABLE velvatix_RQH (
    DTB nvarchar(10) NOT NULL,
    RFQ_NO nvarchar(20) NOT NULL,
    PR_NO nvarchar(100) NULL,
    RFQ_DATE nvarchar(8) NULL,
    DUE_DATE nvarchar(8) NULL,
    VENDOR nvarchar(250) NULL,
    VENDOR_CODE nvarchar(100) NULL,
    ADDRESS nvarchar(250) NULL,
    TELEPHONE nvarchar(100) NULL,
    CONTACT nvarchar(100) NULL,
    EMAIL nvarchar(100) NULL,
    WEB nvarchar(100) NULL,
    TAX_CODE nvarchar(100) NULL,
    SENT_BY nvarchar(100) NULL,
    SENT_DATE nvarchar(8) NULL,
    APPROVED_BY nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_RQH PRIMARY KEY (DTB, RFQ_NO)
)</Script>.Value},
            {"velvatix_RQD", <Script>
CREATE TABLE velvatix_RQD (
    LINE_NO int IDENTITY(1,1) NOT NULL,
    DTB nvarchar(10) NOT NULL,
    RFQ_NO nvarchar(100) NULL,
    ITEM_NO nvarchar(100) NULL,
    ITEM_CODE nvarchar(100) NULL,
    ITEM_DESC nvarchar(250) NULL,
    PART_NO nvarchar(100) NULL,
    ITEM_NOTES nvarchar(250) NULL,
    QUANTITY decimal(18,5) NULL,
    PR_UNIT nvarchar(100) NULL,
    UNIT_PRICE decimal(18,5) NULL,
    TXN_AMOUNT decimal(18,5) NULL,
    CONV_CODE nvarchar(100) NULL,
    CONV_RATE decimal(18,5) NULL,
    AMOUNT decimal(18,5) NULL,
    VAL0 nvarchar(100) NULL,
    VAL1 nvarchar(100) NULL,
    VAL2 nvarchar(100) NULL,
    VAL3 nvarchar(100) NULL,
    VAL4 nvarchar(100) NULL,
    VAL5 nvarchar(100) NULL,
    VAL6 nvarchar(100) NULL,
    VAL7 nvarchar(100) NULL,
    VAL8 nvarchar(100) NULL,
    VAL9 nvarchar(100) NULL,
    CONSTRAINT PK_velvatix_RQD PRIMARY KEY (LINE_NO)
)</Script>.Value},
            {"velvatix_POH", <Script>
CREATE TABLE velvatix_POH (
    DTB nvarchar(10) NOT NULL,
    ORDER_REF nvarchar(20) NOT NULL,
    SUPP_CODE nvarchar(100) NULL,
    ORDER_DATE nvarchar(8) NULL,
    ORDER_PRD nvarchar(100) NULL,
    SECOND_REF nvarchar(100) NULL,
    TRANS_TYPE nvarchar(100) NULL,
    DEL_ADD nvarchar(250) NULL,
    COMMENTS nvarchar(250) NULL,
    ACK_REF nvarchar(100) NULL,
    ACK_DATE nvarchar(8) NULL,
    DEL_DATE nvarchar(8) NULL,
    DEL_ADVISD nvarchar(100) NULL,
    ORDER_VAL decimal(18,5) NULL,
    ORDER_QTY decimal(18,5) NULL,
    ANAL_M0 nvarchar(100) NULL,
    ANAL_M1 nvarchar(100) NULL,
    ANAL_M2 nvarchar(100) NULL,
    ANAL_M3 nvarchar(100) NULL,
    ANAL_M4 nvarchar(100) NULL,
    ANAL_M5 nvarchar(100) NULL,
    ANAL_M6 nvarchar(100) NULL,
    ANAL_M7 nvarchar(100) NULL,
    ANAL_M8 nvarchar(100) NULL,
    ANAL_M9 nvarchar(100) NULL,
    EX_SUPP_CODE1 nvarchar(100) NULL,
    EX_SUPP_CODE2 nvarchar(100) NULL,
    EX_TEXT1 nvarchar(100) NULL,
    EX_TEXT2 nvarchar(100) NULL,
    EX_TEXT3 nvarchar(100) NULL,
    EX_TEXT4 nvarchar(100) NULL,
    EX_TEXT5 nvarchar(100) NULL,
    EX_TEXT6 nvarchar(100) NULL,
    EX_TEXT7 nvarchar(100) NULL,
    EX_VAL1 decimal(18,5) NULL,
    EX_VAL2 decimal(18,5) NULL,
    EX_VAL3 decimal(18,5) NULL,
    STATUS int NULL,
    CONSTRAINT PK_velvatix_POH PRIMARY KEY (DTB, ORDER_REF)
)</Script>.Value},
            {"velvatix_POI", <Script>
CREATE TABLE velvatix_POI (
    DTB nvarchar(10) NOT NULL,
    ORDER_REF nvarchar(20) NOT NULL,
    TRANS_LINE nvarchar(20) NOT NULL,
    LOCATION nvarchar(100) NULL,
    ITEM_CODE nvarchar(100) NULL,
    SUPP_ITEM_CODE nvarchar(100) NULL,
    SUPP_DESCR nvarchar(250) NULL,
    PURCH_QTY decimal(18,5) NULL,
    PURCH_UNIT nvarchar(100) NULL,
    STOCK_QTY decimal(18,5) NULL,
    BASE_COST decimal(18,5) NULL,
    VALUE1 decimal(18,5) NULL,
    VALUE2 decimal(18,5) NULL,
    VALUE3 decimal(18,5) NULL,
    VALUE4 decimal(18,5) NULL,
    VALUE5 decimal(18,5) NULL,
    VALUE6 decimal(18,5) NULL,
    VALUE7 decimal(18,5) NULL,
    VALUE8 decimal(18,5) NULL,
    VALUE9 decimal(18,5) NULL,
    VALUE10 decimal(18,5) NULL,
    VALUE11 decimal(18,5) NULL,
    VALUE12 decimal(18,5) NULL,
    VALUE13 decimal(18,5) NULL,
    VALUE14 decimal(18,5) NULL,
    VALUE15 decimal(18,5) NULL,
    VALUE16 decimal(18,5) NULL,
    VALUE17 decimal(18,5) NULL,
    ANAL_M0 nvarchar(100) NULL,
    ANAL_M1 nvarchar(100) NULL,
    ANAL_M2 nvarchar(100) NULL,
    ANAL_M3 nvarchar(100) NULL,
    ANAL_M4 nvarchar(100) NULL,
    ANAL_M5 nvarchar(100) NULL,
    ANAL_M6 nvarchar(100) NULL,
    ANAL_M7 nvarchar(100) NULL,
    ANAL_M8 nvarchar(100) NULL,
    ANAL_M9 nvarchar(100) NULL,
    GRN_REF nvarchar(100) NULL,
    GRN_DATE nvarchar(8) NULL,
    ACCNT_CODE nvarchar(100) NULL,
    RECEIPT_REF nvarchar(100) NULL,
    ASSET_CODE nvarchar(100) NULL,
    ASSET_SUB nvarchar(100) NULL,
    MOVEMENT_VALUE decimal(18,5) NULL,
    CONSTRAINT PK_velvatix_POI PRIMARY KEY (DTB, ORDER_REF, TRANS_LINE)
)</Script>.Value},
            {"velvatix_POBD", <Script>
CREATE TABLE velvatix_POBD (
    DTB nvarchar(10) NOT NULL,
    CURRENT_PERIOD nvarchar(7) NULL,
    CONSTRAINT PK_velvatix_POBD PRIMARY KEY (DTB)
)</Script>.Value},
            {"velvatix_LBL", <Script>
CREATE TABLE velvatix_LBL (
    DTB nvarchar(10) NOT NULL,
    LBL_CODE nvarchar(50) NOT NULL,
    LBL_TEXT nvarchar(250) NULL,
    CONSTRAINT PK_velvatix_LBL PRIMARY KEY (DTB, LBL_CODE)
)</Script>.Value}
        }

        Public ReadOnly Procedures As New Dictionary(Of String, String) From {
            {"velvatix_ITS_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_ITS_InsertUpdate
    @DTB nvarchar(10), @ITEM_CODE nvarchar(20), @RANKING nvarchar(20), @SUPPLIER nvarchar(100),
    @SUPP_ITEM_CODE nvarchar(100), @DESCRIPTN1 nvarchar(250), @DESCRIPTN2 nvarchar(250),
    @PURCH_COST decimal(18,5), @LEAD_TIME int, @UNIT_PURCH nvarchar(100),
    @WHOLE_UNIT decimal(18,5), @MIN_QTY decimal(18,5)
AS
IF EXISTS (SELECT * FROM velvatix_ITS WHERE DTB = @DTB AND ITEM_CODE = @ITEM_CODE AND RANKING = @RANKING)
    UPDATE velvatix_ITS SET
        SUPPLIER = @SUPPLIER, SUPP_ITEM_CODE = @SUPP_ITEM_CODE, DESCRIPTN1 = @DESCRIPTN1,
        DESCRIPTN2 = @DESCRIPTN2, PURCH_COST = @PURCH_COST, LEAD_TIME = @LEAD_TIME,
        UNIT_PURCH = @UNIT_PURCH, WHOLE_UNIT = @WHOLE_UNIT, MIN_QTY = @MIN_QTY
    WHERE DTB = @DTB AND ITEM_CODE = @ITEM_CODE AND RANKING = @RANKING
ELSE
    INSERT INTO velvatix_ITS (
        DTB, ITEM_CODE, RANKING, SUPPLIER, SUPP_ITEM_CODE, DESCRIPTN1, DESCRIPTN2, PURCH_COST,
        LEAD_TIME, UNIT_PURCH, WHOLE_UNIT, MIN_QTY)
    VALUES (
        @DTB, @ITEM_CODE, @RANKING, @SUPPLIER, @SUPP_ITEM_CODE, @DESCRIPTN1, @DESCRIPTN2,
        @PURCH_COST, @LEAD_TIME, @UNIT_PURCH, @WHOLE_UNIT, @MIN_QTY)
</Script>.Value},
            {"velvatix_PD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PD_InsertUpdate
    @DTB nvarchar(10), @TRANS_TYPE nvarchar(20), @DESCRIPTN nvarchar(250),
    @ACCNT_PER_LINE nvarchar(100), @ASSET_PER_LINE nvarchar(100), @AVE_VALUE nvarchar(100),
    @BUDGET_VALUE nvarchar(100), @CAL01 nvarchar(100), @CAL02 nvarchar(100), @CAL03 nvarchar(100),
    @CAL04 nvarchar(100), @CAL05 nvarchar(100), @CAL06 nvarchar(100), @CAL07 nvarchar(100),
    @CAL08 nvarchar(100), @CAL09 nvarchar(100), @CAL10 nvarchar(100), @CAL11 nvarchar(100),
    @CAL12 nvarchar(100), @CAL13 nvarchar(100), @CAL14 nvarchar(100), @CAL15 nvarchar(100),
    @CAL16 nvarchar(100), @CAL17 nvarchar(100), @CAL01_MODE nvarchar(100),
    @CAL02_MODE nvarchar(100), @CAL03_MODE nvarchar(100), @CAL04_MODE nvarchar(100),
    @CAL05_MODE nvarchar(100), @CAL06_MODE nvarchar(100), @CAL07_MODE nvarchar(100),
    @CAL08_MODE nvarchar(100), @CAL09_MODE nvarchar(100), @CAL10_MODE nvarchar(100),
    @CAL11_MODE nvarchar(100), @CAL12_MODE nvarchar(100), @CAL13_MODE nvarchar(100),
    @CAL14_MODE nvarchar(100), @CAL15_MODE nvarchar(100), @CAL16_MODE nvarchar(100),
    @CAL17_MODE nvarchar(100), @DIRECT_PRINT nvarchar(100), @EXP_VALUE nvarchar(100),
    @INV_ADDR_CODE nvarchar(100), @LAT_VALUE nvarchar(100), @LI_APPR_INV nvarchar(100),
    @LI_COMMITMENT nvarchar(100), @LI_INVENTORY nvarchar(100), @LINE_VALUE nvarchar(100),
    @MATCH_VALUE1 nvarchar(100), @MATCH_VALUE2 nvarchar(100), @MATCH_VALUE3 nvarchar(100),
    @MATCH_VALUE4 nvarchar(100), @ORD_INV_ENTRY nvarchar(100), @ORD_RET nvarchar(100),
    @OVERRIDE_BPC nvarchar(100), @PO_FORMAT nvarchar(100), @PO_PREFIX nvarchar(100),
    @SPLIT_VALUE nvarchar(100), @STD_VALUE nvarchar(100), @UPDATE_STOCK nvarchar(100),
    @DANAL_M0 nvarchar(1), @DANAL_M1 nvarchar(1), @DANAL_M2 nvarchar(1), @DANAL_M3 nvarchar(1),
    @DANAL_M4 nvarchar(1), @DANAL_M5 nvarchar(1), @DANAL_M6 nvarchar(1), @DANAL_M7 nvarchar(1),
    @DANAL_M8 nvarchar(1), @DANAL_M9 nvarchar(1), @HANAL_M0 nvarchar(1), @HANAL_M1 nvarchar(1),
    @HANAL_M2 nvarchar(1), @HANAL_M3 nvarchar(1), @HANAL_M4 nvarchar(1), @HANAL_M5 nvarchar(1),
    @HANAL_M6 nvarchar(1), @HANAL_M7 nvarchar(1), @HANAL_M8 nvarchar(1), @HANAL_M9 nvarchar(1),
    @DUE_DATE_PER_LINE nvarchar(1), @GRN nvarchar(1), @RECEIPT_PER_LINE nvarchar(1),
    @AUDIT_DATE nvarchar(1), @MANUAL_REF nvarchar(1)
AS
IF EXISTS (SELECT * FROM velvatix_PD WHERE DTB = @DTB AND TRANS_TYPE = @TRANS_TYPE)
    UPDATE velvatix_PD SET
        DESCRIPTN = @DESCRIPTN, ACCNT_PER_LINE = @ACCNT_PER_LINE, ASSET_PER_LINE = @ASSET_PER_LINE,
        AVE_VALUE = @AVE_VALUE, BUDGET_VALUE = @BUDGET_VALUE, CAL01 = @CAL01, CAL02 = @CAL02,
        CAL03 = @CAL03, CAL04 = @CAL04, CAL05 = @CAL05, CAL06 = @CAL06, CAL07 = @CAL07,
        CAL08 = @CAL08, CAL09 = @CAL09, CAL10 = @CAL10, CAL11 = @CAL11, CAL12 = @CAL12,
        CAL13 = @CAL13, CAL14 = @CAL14, CAL15 = @CAL15, CAL16 = @CAL16, CAL17 = @CAL17,
        CAL01_MODE = @CAL01_MODE, CAL02_MODE = @CAL02_MODE, CAL03_MODE = @CAL03_MODE,
        CAL04_MODE = @CAL04_MODE, CAL05_MODE = @CAL05_MODE, CAL06_MODE = @CAL06_MODE,
        CAL07_MODE = @CAL07_MODE, CAL08_MODE = @CAL08_MODE, CAL09_MODE = @CAL09_MODE,
        CAL10_MODE = @CAL10_MODE, CAL11_MODE = @CAL11_MODE, CAL12_MODE = @CAL12_MODE,
        CAL13_MODE = @CAL13_MODE, CAL14_MODE = @CAL14_MODE, CAL15_MODE = @CAL15_MODE,
        CAL16_MODE = @CAL16_MODE, CAL17_MODE = @CAL17_MODE, DIRECT_PRINT = @DIRECT_PRINT,
        EXP_VALUE = @EXP_VALUE, INV_ADDR_CODE = @INV_ADDR_CODE, LAT_VALUE = @LAT_VALUE,
        LI_APPR_INV = @LI_APPR_INV, LI_COMMITMENT = @LI_COMMITMENT, LI_INVENTORY = @LI_INVENTORY,
        LINE_VALUE = @LINE_VALUE, MATCH_VALUE1 = @MATCH_VALUE1, MATCH_VALUE2 = @MATCH_VALUE2,
        MATCH_VALUE3 = @MATCH_VALUE3, MATCH_VALUE4 = @MATCH_VALUE4, ORD_INV_ENTRY = @ORD_INV_ENTRY,
        ORD_RET = @ORD_RET, OVERRIDE_BPC = @OVERRIDE_BPC, PO_FORMAT = @PO_FORMAT,
        PO_PREFIX = @PO_PREFIX, SPLIT_VALUE = @SPLIT_VALUE, STD_VALUE = @STD_VALUE,
        UPDATE_STOCK = @UPDATE_STOCK, DANAL_M0 = @DANAL_M0, DANAL_M1 = @DANAL_M1,
        DANAL_M2 = @DANAL_M2, DANAL_M3 = @DANAL_M3, DANAL_M4 = @DANAL_M4, DANAL_M5 = @DANAL_M5,
        DANAL_M6 = @DANAL_M6, DANAL_M7 = @DANAL_M7, DANAL_M8 = @DANAL_M8, DANAL_M9 = @DANAL_M9,
        HANAL_M0 = @HANAL_M0, HANAL_M1 = @HANAL_M1, HANAL_M2 = @HANAL_M2, HANAL_M3 = @HANAL_M3,
        HANAL_M4 = @HANAL_M4, HANAL_M5 = @HANAL_M5, HANAL_M6 = @HANAL_M6, HANAL_M7 = @HANAL_M7,
        HANAL_M8 = @HANAL_M8, HANAL_M9 = @HANAL_M9, DUE_DATE_PER_LINE = @DUE_DATE_PER_LINE,
        GRN = @GRN, RECEIPT_PER_LINE = @RECEIPT_PER_LINE, AUDIT_DATE = @AUDIT_DATE,
        MANUAL_REF = @MANUAL_REF
    WHERE DTB = @DTB AND TRANS_TYPE = @TRANS_TYPE
ELSE
    INSERT INTO velvatix_PD (
        DTB, TRANS_TYPE, DESCRIPTN, ACCNT_PER_LINE, ASSET_PER_LINE, AVE_VALUE, BUDGET_VALUE, CAL01,
        CAL02, CAL03, CAL04, CAL05, CAL06, CAL07, CAL08, CAL09, CAL10, CAL11, CAL12, CAL13, CAL14,
        CAL15, CAL16, CAL17, CAL01_MODE, CAL02_MODE, CAL03_MODE, CAL04_MODE, CAL05_MODE,
        CAL06_MODE, CAL07_MODE, CAL08_MODE, CAL09_MODE, CAL10_MODE, CAL11_MODE, CAL12_MODE,
        CAL13_MODE, CAL14_MODE, CAL15_MODE, CAL16_MODE, CAL17_MODE, DIRECT_PRINT, EXP_VALUE,
        INV_ADDR_CODE, LAT_VALUE, LI_APPR_INV, LI_COMMITMENT, LI_INVENTORY, LINE_VALUE,
        MATCH_VALUE1, MATCH_VALUE2, MATCH_VALUE3, MATCH_VALUE4, ORD_INV_ENTRY, ORD_RET,
        OVERRIDE_BPC, PO_FORMAT, PO_PREFIX, SPLIT_VALUE, STD_VALUE, UPDATE_STOCK, DANAL_M0,
        DANAL_M1, DANAL_M2, DANAL_M3, DANAL_M4, DANAL_M5, DANAL_M6, DANAL_M7, DANAL_M8, DANAL_M9,
        HANAL_M0, HANAL_M1, HANAL_M2, HANAL_M3, HANAL_M4, HANAL_M5, HANAL_M6, HANAL_M7, HANAL_M8,
        HANAL_M9, DUE_DATE_PER_LINE, GRN, RECEIPT_PER_LINE, AUDIT_DATE, MANUAL_REF)
    VALUES (
        @DTB, @TRANS_TYPE, @DESCRIPTN, @ACCNT_PER_LINE, @ASSET_PER_LINE, @AVE_VALUE, @BUDGET_VALUE,
        @CAL01, @CAL02, @CAL03, @CAL04, @CAL05, @CAL06, @CAL07, @CAL08, @CAL09, @CAL10, @CAL11,
        @CAL12, @CAL13, @CAL14, @CAL15, @CAL16, @CAL17, @CAL01_MODE, @CAL02_MODE, @CAL03_MODE,
        @CAL04_MODE, @CAL05_MODE, @CAL06_MODE, @CAL07_MODE, @CAL08_MODE, @CAL09_MODE, @CAL10_MODE,
        @CAL11_MODE, @CAL12_MODE, @CAL13_MODE, @CAL14_MODE, @CAL15_MODE, @CAL16_MODE, @CAL17_MODE,
        @DIRECT_PRINT, @EXP_VALUE, @INV_ADDR_CODE, @LAT_VALUE, @LI_APPR_INV, @LI_COMMITMENT,
        @LI_INVENTORY, @LINE_VALUE, @MATCH_VALUE1, @MATCH_VALUE2, @MATCH_VALUE3, @MATCH_VALUE4,
        @ORD_INV_ENTRY, @ORD_RET, @OVERRIDE_BPC, @PO_FORMAT, @PO_PREFIX, @SPLIT_VALUE, @STD_VALUE,
        @UPDATE_STOCK, @DANAL_M0, @DANAL_M1, @DANAL_M2, @DANAL_M3, @DANAL_M4, @DANAL_M5, @DANAL_M6,
        @DANAL_M7, @DANAL_M8, @DANAL_M9, @HANAL_M0, @HANAL_M1, @HANAL_M2, @HANAL_M3, @HANAL_M4,
        @HANAL_M5, @HANAL_M6, @HANAL_M7, @HANAL_M8, @HANAL_M9, @DUE_DATE_PER_LINE, @GRN,
        @RECEIPT_PER_LINE, @AUDIT_DATE, @MANUAL_REF)
</Script>.Value},
            {"velvatix_PRT_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PRT_InsertUpdate
    @DTB nvarchar(10), @PR_TYPE nvarchar(20), @DESCRIPTN nvarchar(250), @DAG nvarchar(100),
    @DOC_TEMPLATE nvarchar(100), @PR_SEQUENCE nvarchar(100), @RFQ_SEQUENCE nvarchar(100),
    @PR_VAL0 nvarchar(100), @PR_VAL1 nvarchar(100), @PR_VAL2 nvarchar(100), @PR_VAL3 nvarchar(100),
    @PR_VAL4 nvarchar(100), @PR_VAL5 nvarchar(100), @PR_VAL6 nvarchar(100), @PR_VAL7 nvarchar(100),
    @PR_VAL8 nvarchar(100), @PR_VAL9 nvarchar(100), @VCRITERIA1 nvarchar(100),
    @VCRITERIA2 nvarchar(100), @VCRITERIA3 nvarchar(100), @VCRITERIA4 nvarchar(100),
    @VCRITERIA5 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_PRT WHERE DTB = @DTB AND PR_TYPE = @PR_TYPE)
    UPDATE velvatix_PRT SET
        DESCRIPTN = @DESCRIPTN, DAG = @DAG, DOC_TEMPLATE = @DOC_TEMPLATE,
        PR_SEQUENCE = @PR_SEQUENCE, RFQ_SEQUENCE = @RFQ_SEQUENCE, PR_VAL0 = @PR_VAL0,
        PR_VAL1 = @PR_VAL1, PR_VAL2 = @PR_VAL2, PR_VAL3 = @PR_VAL3, PR_VAL4 = @PR_VAL4,
        PR_VAL5 = @PR_VAL5, PR_VAL6 = @PR_VAL6, PR_VAL7 = @PR_VAL7, PR_VAL8 = @PR_VAL8,
        PR_VAL9 = @PR_VAL9, VCRITERIA1 = @VCRITERIA1, VCRITERIA2 = @VCRITERIA2,
        VCRITERIA3 = @VCRITERIA3, VCRITERIA4 = @VCRITERIA4, VCRITERIA5 = @VCRITERIA5
    WHERE DTB = @DTB AND PR_TYPE = @PR_TYPE
ELSE
    INSERT INTO velvatix_PRT (
        DTB, PR_TYPE, DESCRIPTN, DAG, DOC_TEMPLATE, PR_SEQUENCE, RFQ_SEQUENCE, PR_VAL0, PR_VAL1,
        PR_VAL2, PR_VAL3, PR_VAL4, PR_VAL5, PR_VAL6, PR_VAL7, PR_VAL8, PR_VAL9, VCRITERIA1,
        VCRITERIA2, VCRITERIA3, VCRITERIA4, VCRITERIA5)
    VALUES (
        @DTB, @PR_TYPE, @DESCRIPTN, @DAG, @DOC_TEMPLATE, @PR_SEQUENCE, @RFQ_SEQUENCE, @PR_VAL0,
        @PR_VAL1, @PR_VAL2, @PR_VAL3, @PR_VAL4, @PR_VAL5, @PR_VAL6, @PR_VAL7, @PR_VAL8, @PR_VAL9,
        @VCRITERIA1, @VCRITERIA2, @VCRITERIA3, @VCRITERIA4, @VCRITERIA5)
</Script>.Value},
            {"velvatix_PRH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PRH_InsertUpdate
    @DTB nvarchar(10), @PR_NO nvarchar(20), @REQ_TYPE nvarchar(100), @DATE_REQUEST nvarchar(8),
    @DATE_REQUIRED nvarchar(8), @REQUESTED_BY nvarchar(100), @REQUESTED_FOR nvarchar(250),
    @DEP_CHARGED nvarchar(100), @DELIVER_TO nvarchar(250), @TELEPHONE nvarchar(100),
    @BUDGET_CODE nvarchar(100), @CTR_AWARD_NO nvarchar(100), @ACCNT_CODE nvarchar(100),
    @FUND nvarchar(100), @AFE_NO nvarchar(100), @VENDOR_CRITERIA1 nvarchar(100),
    @VENDOR_CRITERIA2 nvarchar(100), @VENDOR_CRITERIA3 nvarchar(100),
    @VENDOR_CRITERIA4 nvarchar(100), @VENDOR_CRITERIA5 nvarchar(100), @NC_PR0 nvarchar(100),
    @NC_PR1 nvarchar(100), @NC_PR2 nvarchar(100), @NC_PR3 nvarchar(100), @NC_PR4 nvarchar(100),
    @NC_PR5 nvarchar(100), @NC_PR6 nvarchar(100), @NC_PR7 nvarchar(100), @NC_PR8 nvarchar(100),
    @NC_PR9 nvarchar(100), @REQ_DATE1 nvarchar(8), @REQ_DATE2 nvarchar(8), @REQ_DATE3 nvarchar(8),
    @REQ_DATE4 nvarchar(8)
AS
IF EXISTS (SELECT * FROM velvatix_PRH WHERE DTB = @DTB AND PR_NO = @PR_NO)
    UPDATE velvatix_PRH SET
        REQ_TYPE = @REQ_TYPE, DATE_REQUEST = @DATE_REQUEST, DATE_REQUIRED = @DATE_REQUIRED,
        REQUESTED_BY = @REQUESTED_BY, REQUESTED_FOR = @REQUESTED_FOR, DEP_CHARGED = @DEP_CHARGED,
        DELIVER_TO = @DELIVER_TO, TELEPHONE = @TELEPHONE, BUDGET_CODE = @BUDGET_CODE,
        CTR_AWARD_NO = @CTR_AWARD_NO, ACCNT_CODE = @ACCNT_CODE, FUND = @FUND, AFE_NO = @AFE_NO,
        VENDOR_CRITERIA1 = @VENDOR_CRITERIA1, VENDOR_CRITERIA2 = @VENDOR_CRITERIA2,
        VENDOR_CRITERIA3 = @VENDOR_CRITERIA3, VENDOR_CRITERIA4 = @VENDOR_CRITERIA4,
        VENDOR_CRITERIA5 = @VENDOR_CRITERIA5, NC_PR0 = @NC_PR0, NC_PR1 = @NC_PR1, NC_PR2 = @NC_PR2,
        NC_PR3 = @NC_PR3, NC_PR4 = @NC_PR4, NC_PR5 = @NC_PR5, NC_PR6 = @NC_PR6, NC_PR7 = @NC_PR7,
        NC_PR8 = @NC_PR8, NC_PR9 = @NC_PR9, REQ_DATE1 = @REQ_DATE1, REQ_DATE2 = @REQ_DATE2,
        REQ_DATE3 = @REQ_DATE3, REQ_DATE4 = @REQ_DATE4
    WHERE DTB = @DTB AND PR_NO = @PR_NO
ELSE
    INSERT INTO velvatix_PRH (
        DTB, PR_NO, REQ_TYPE, DATE_REQUEST, DATE_REQUIRED, REQUESTED_BY, REQUESTED_FOR,
        DEP_CHARGED, DELIVER_TO, TELEPHONE, BUDGET_CODE, CTR_AWARD_NO, ACCNT_CODE, FUND, AFE_NO,
        VENDOR_CRITERIA1, VENDOR_CRITERIA2, VENDOR_CRITERIA3, VENDOR_CRITERIA4, VENDOR_CRITERIA5,
        NC_PR0, NC_PR1, NC_PR2, NC_PR3, NC_PR4, NC_PR5, NC_PR6, NC_PR7, NC_PR8, NC_PR9, REQ_DATE1,
        REQ_DATE2, REQ_DATE3, REQ_DATE4)
    VALUES (
        @DTB, @PR_NO, @REQ_TYPE, @DATE_REQUEST, @DATE_REQUIRED, @REQUESTED_BY, @REQUESTED_FOR,
        @DEP_CHARGED, @DELIVER_TO, @TELEPHONE, @BUDGET_CODE, @CTR_AWARD_NO, @ACCNT_CODE, @FUND,
        @AFE_NO, @VENDOR_CRITERIA1, @VENDOR_CRITERIA2, @VENDOR_CRITERIA3, @VENDOR_CRITERIA4,
        @VENDOR_CRITERIA5, @NC_PR0, @NC_PR1, @NC_PR2, @NC_PR3, @NC_PR4, @NC_PR5, @NC_PR6, @NC_PR7,
        @NC_PR8, @NC_PR9, @REQ_DATE1, @REQ_DATE2, @REQ_DATE3, @REQ_DATE4)
</Script>.Value},
            {"velvatix_PRD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_PRD_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @PR_NO nvarchar(100), @ITEM_NO nvarchar(100),
    @ITEM_CODE nvarchar(100), @ITEM_DESC nvarchar(250), @PART_NO nvarchar(100),
    @ITEM_NOTES nvarchar(250), @QUANTITY decimal(18,5), @PR_UNIT nvarchar(100),
    @UNIT_PRICE decimal(18,5), @TXN_AMOUNT decimal(18,5), @CONV_CODE nvarchar(100),
    @CONV_RATE decimal(18,5), @AMOUNT decimal(18,5), @VAL0 nvarchar(100), @VAL1 nvarchar(100),
    @VAL2 nvarchar(100), @VAL3 nvarchar(100), @VAL4 nvarchar(100), @VAL5 nvarchar(100),
    @VAL6 nvarchar(100), @VAL7 nvarchar(100), @VAL8 nvarchar(100), @VAL9 nvarchar(100),
    @NC_PR0 nvarchar(100), @NC_PR1 nvarchar(100), @NC_PR2 nvarchar(100), @NC_PR3 nvarchar(100),
    @NC_PR4 nvarchar(100), @NC_PR5 nvarchar(100), @NC_PR6 nvarchar(100), @NC_PR7 nvarchar(100),
    @NC_PR8 nvarchar(100), @NC_PR9 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_PRD WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_PRD SET
        PR_NO = @PR_NO, ITEM_NO = @ITEM_NO, ITEM_CODE = @ITEM_CODE, ITEM_DESC = @ITEM_DESC,
        PART_NO = @PART_NO, ITEM_NOTES = @ITEM_NOTES, QUANTITY = @QUANTITY, PR_UNIT = @PR_UNIT,
        UNIT_PRICE = @UNIT_PRICE, TXN_AMOUNT = @TXN_AMOUNT, CONV_CODE = @CONV_CODE,
        CONV_RATE = @CONV_RATE, AMOUNT = @AMOUNT, VAL0 = @VAL0, VAL1 = @VAL1, VAL2 = @VAL2,
        VAL3 = @VAL3, VAL4 = @VAL4, VAL5 = @VAL5, VAL6 = @VAL6, VAL7 = @VAL7, VAL8 = @VAL8,
        VAL9 = @VAL9, NC_PR0 = @NC_PR0, NC_PR1 = @NC_PR1, NC_PR2 = @NC_PR2, NC_PR3 = @NC_PR3,
        NC_PR4 = @NC_PR4, NC_PR5 = @NC_PR5, NC_PR6 = @NC_PR6, NC_PR7 = @NC_PR7, NC_PR8 = @NC_PR8,
        NC_PR9 = @NC_PR9
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_PRD (
        DTB, PR_NO, ITEM_NO, ITEM_CODE, ITEM_DESC, PART_NO, ITEM_NOTES, QUANTITY, PR_UNIT,
        UNIT_PRICE, TXN_AMOUNT, CONV_CODE, CONV_RATE, AMOUNT, VAL0, VAL1, VAL2, VAL3, VAL4, VAL5,
        VAL6, VAL7, VAL8, VAL9, NC_PR0, NC_PR1, NC_PR2, NC_PR3, NC_PR4, NC_PR5, NC_PR6, NC_PR7,
        NC_PR8, NC_PR9)
    VALUES (
        @DTB, @PR_NO, @ITEM_NO, @ITEM_CODE, @ITEM_DESC, @PART_NO, @ITEM_NOTES, @QUANTITY, @PR_UNIT,
        @UNIT_PRICE, @TXN_AMOUNT, @CONV_CODE, @CONV_RATE, @AMOUNT, @VAL0, @VAL1, @VAL2, @VAL3,
        @VAL4, @VAL5, @VAL6, @VAL7, @VAL8, @VAL9, @NC_PR0, @NC_PR1, @NC_PR2, @NC_PR3, @NC_PR4,
        @NC_PR5, @NC_PR6, @NC_PR7, @NC_PR8, @NC_PR9)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_RQH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_RQH_InsertUpdate
    @DTB nvarchar(10), @RFQ_NO nvarchar(20), @PR_NO nvarchar(100), @RFQ_DATE nvarchar(8),
    @DUE_DATE nvarchar(8), @VENDOR nvarchar(250), @VENDOR_CODE nvarchar(100),
    @ADDRESS nvarchar(250), @TELEPHONE nvarchar(100), @CONTACT nvarchar(100), @EMAIL nvarchar(100),
    @WEB nvarchar(100), @TAX_CODE nvarchar(100), @SENT_BY nvarchar(100), @SENT_DATE nvarchar(8),
    @APPROVED_BY nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_RQH WHERE DTB = @DTB AND RFQ_NO = @RFQ_NO)
    UPDATE velvatix_RQH SET
        PR_NO = @PR_NO, RFQ_DATE = @RFQ_DATE, DUE_DATE = @DUE_DATE, VENDOR = @VENDOR,
        VENDOR_CODE = @VENDOR_CODE, ADDRESS = @ADDRESS, TELEPHONE = @TELEPHONE, CONTACT = @CONTACT,
        EMAIL = @EMAIL, WEB = @WEB, TAX_CODE = @TAX_CODE, SENT_BY = @SENT_BY,
        SENT_DATE = @SENT_DATE, APPROVED_BY = @APPROVED_BY
    WHERE DTB = @DTB AND RFQ_NO = @RFQ_NO
ELSE
    INSERT INTO velvatix_RQH (
        DTB, RFQ_NO, PR_NO, RFQ_DATE, DUE_DATE, VENDOR, VENDOR_CODE, ADDRESS, TELEPHONE, CONTACT,
        EMAIL, WEB, TAX_CODE, SENT_BY, SENT_DATE, APPROVED_BY)
    VALUES (
        @DTB, @RFQ_NO, @PR_NO, @RFQ_DATE, @DUE_DATE, @VENDOR, @VENDOR_CODE, @ADDRESS, @TELEPHONE,
        @CONTACT, @EMAIL, @WEB, @TAX_CODE, @SENT_BY, @SENT_DATE, @APPROVED_BY)
</Script>.Value},
            {"velvatix_RQD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_RQD_InsertUpdate
    @DTB nvarchar(10), @LINE_NO int OUTPUT, @RFQ_NO nvarchar(100), @ITEM_NO nvarchar(100),
    @ITEM_CODE nvarchar(100), @ITEM_DESC nvarchar(250), @PART_NO nvarchar(100),
    @ITEM_NOTES nvarchar(250), @QUANTITY decimal(18,5), @PR_UNIT nvarchar(100),
    @UNIT_PRICE decimal(18,5), @TXN_AMOUNT decimal(18,5), @CONV_CODE nvarchar(100),
    @CONV_RATE decimal(18,5), @AMOUNT decimal(18,5), @VAL0 nvarchar(100), @VAL1 nvarchar(100),
    @VAL2 nvarchar(100), @VAL3 nvarchar(100), @VAL4 nvarchar(100), @VAL5 nvarchar(100),
    @VAL6 nvarchar(100), @VAL7 nvarchar(100), @VAL8 nvarchar(100), @VAL9 nvarchar(100)
AS
IF EXISTS (SELECT * FROM velvatix_RQD WHERE LINE_NO = @LINE_NO)
    UPDATE velvatix_RQD SET
        RFQ_NO = @RFQ_NO, ITEM_NO = @ITEM_NO, ITEM_CODE = @ITEM_CODE, ITEM_DESC = @ITEM_DESC,
        PART_NO = @PART_NO, ITEM_NOTES = @ITEM_NOTES, QUANTITY = @QUANTITY, PR_UNIT = @PR_UNIT,
        UNIT_PRICE = @UNIT_PRICE, TXN_AMOUNT = @TXN_AMOUNT, CONV_CODE = @CONV_CODE,
        CONV_RATE = @CONV_RATE, AMOUNT = @AMOUNT, VAL0 = @VAL0, VAL1 = @VAL1, VAL2 = @VAL2,
        VAL3 = @VAL3, VAL4 = @VAL4, VAL5 = @VAL5, VAL6 = @VAL6, VAL7 = @VAL7, VAL8 = @VAL8,
        VAL9 = @VAL9
    WHERE LINE_NO = @LINE_NO
ELSE
BEGIN
    INSERT INTO velvatix_RQD (
        DTB, RFQ_NO, ITEM_NO, ITEM_CODE, ITEM_DESC, PART_NO, ITEM_NOTES, QUANTITY, PR_UNIT,
        UNIT_PRICE, TXN_AMOUNT, CONV_CODE, CONV_RATE, AMOUNT, VAL0, VAL1, VAL2, VAL3, VAL4, VAL5,
        VAL6, VAL7, VAL8, VAL9)
    VALUES (
        @DTB, @RFQ_NO, @ITEM_NO, @ITEM_CODE, @ITEM_DESC, @PART_NO, @ITEM_NOTES, @QUANTITY,
        @PR_UNIT, @UNIT_PRICE, @TXN_AMOUNT, @CONV_CODE, @CONV_RATE, @AMOUNT, @VAL0, @VAL1, @VAL2,
        @VAL3, @VAL4, @VAL5, @VAL6, @VAL7, @VAL8, @VAL9)
    SET @LINE_NO = @@IDENTITY
END
</Script>.Value},
            {"velvatix_POH_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_POH_InsertUpdate
    @DTB nvarchar(10), @ORDER_REF nvarchar(20), @SUPP_CODE nvarchar(100), @ORDER_DATE nvarchar(8),
    @ORDER_PRD nvarchar(100), @SECOND_REF nvarchar(100), @TRANS_TYPE nvarchar(100),
    @DEL_ADD nvarchar(250), @COMMENTS nvarchar(250), @ACK_REF nvarchar(100), @ACK_DATE nvarchar(8),
    @DEL_DATE nvarchar(8), @DEL_ADVISD nvarchar(100), @ORDER_VAL decimal(18,5),
    @ORDER_QTY decimal(18,5), @ANAL_M0 nvarchar(100), @ANAL_M1 nvarchar(100),
    @ANAL_M2 nvarchar(100), @ANAL_M3 nvarchar(100), @ANAL_M4 nvarchar(100), @ANAL_M5 nvarchar(100),
    @ANAL_M6 nvarchar(100), @ANAL_M7 nvarchar(100), @ANAL_M8 nvarchar(100), @ANAL_M9 nvarchar(100),
    @EX_SUPP_CODE1 nvarchar(100), @EX_SUPP_CODE2 nvarchar(100), @EX_TEXT1 nvarchar(100),
    @EX_TEXT2 nvarchar(100), @EX_TEXT3 nvarchar(100), @EX_TEXT4 nvarchar(100),
    @EX_TEXT5 nvarchar(100), @EX_TEXT6 nvarchar(100), @EX_TEXT7 nvarchar(100),
    @EX_VAL1 decimal(18,5), @EX_VAL2 decimal(18,5), @EX_VAL3 decimal(18,5), @STATUS int
AS
IF EXISTS (SELECT * FROM velvatix_POH WHERE DTB = @DTB AND ORDER_REF = @ORDER_REF)
    UPDATE velvatix_POH SET
        SUPP_CODE = @SUPP_CODE, ORDER_DATE = @ORDER_DATE, ORDER_PRD = @ORDER_PRD,
        SECOND_REF = @SECOND_REF, TRANS_TYPE = @TRANS_TYPE, DEL_ADD = @DEL_ADD,
        COMMENTS = @COMMENTS, ACK_REF = @ACK_REF, ACK_DATE = @ACK_DATE, DEL_DATE = @DEL_DATE,
        DEL_ADVISD = @DEL_ADVISD, ORDER_VAL = @ORDER_VAL, ORDER_QTY = @ORDER_QTY,
        ANAL_M0 = @ANAL_M0, ANAL_M1 = @ANAL_M1, ANAL_M2 = @ANAL_M2, ANAL_M3 = @ANAL_M3,
        ANAL_M4 = @ANAL_M4, ANAL_M5 = @ANAL_M5, ANAL_M6 = @ANAL_M6, ANAL_M7 = @ANAL_M7,
        ANAL_M8 = @ANAL_M8, ANAL_M9 = @ANAL_M9, EX_SUPP_CODE1 = @EX_SUPP_CODE1,
        EX_SUPP_CODE2 = @EX_SUPP_CODE2, EX_TEXT1 = @EX_TEXT1, EX_TEXT2 = @EX_TEXT2,
        EX_TEXT3 = @EX_TEXT3, EX_TEXT4 = @EX_TEXT4, EX_TEXT5 = @EX_TEXT5, EX_TEXT6 = @EX_TEXT6,
        EX_TEXT7 = @EX_TEXT7, EX_VAL1 = @EX_VAL1, EX_VAL2 = @EX_VAL2, EX_VAL3 = @EX_VAL3,
        STATUS = @STATUS
    WHERE DTB = @DTB AND ORDER_REF = @ORDER_REF
ELSE
    INSERT INTO velvatix_POH (
        DTB, ORDER_REF, SUPP_CODE, ORDER_DATE, ORDER_PRD, SECOND_REF, TRANS_TYPE, DEL_ADD,
        COMMENTS, ACK_REF, ACK_DATE, DEL_DATE, DEL_ADVISD, ORDER_VAL, ORDER_QTY, ANAL_M0, ANAL_M1,
        ANAL_M2, ANAL_M3, ANAL_M4, ANAL_M5, ANAL_M6, ANAL_M7, ANAL_M8, ANAL_M9, EX_SUPP_CODE1,
        EX_SUPP_CODE2, EX_TEXT1, EX_TEXT2, EX_TEXT3, EX_TEXT4, EX_TEXT5, EX_TEXT6, EX_TEXT7,
        EX_VAL1, EX_VAL2, EX_VAL3, STATUS)
    VALUES (
        @DTB, @ORDER_REF, @SUPP_CODE, @ORDER_DATE, @ORDER_PRD, @SECOND_REF, @TRANS_TYPE, @DEL_ADD,
        @COMMENTS, @ACK_REF, @ACK_DATE, @DEL_DATE, @DEL_ADVISD, @ORDER_VAL, @ORDER_QTY, @ANAL_M0,
        @ANAL_M1, @ANAL_M2, @ANAL_M3, @ANAL_M4, @ANAL_M5, @ANAL_M6, @ANAL_M7, @ANAL_M8, @ANAL_M9,
        @EX_SUPP_CODE1, @EX_SUPP_CODE2, @EX_TEXT1, @EX_TEXT2, @EX_TEXT3, @EX_TEXT4, @EX_TEXT5,
        @EX_TEXT6, @EX_TEXT7, @EX_VAL1, @EX_VAL2, @EX_VAL3, @STATUS)
</Script>.Value},
            {"velvatix_POI_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_POI_InsertUpdate
    @DTB nvarchar(10), @ORDER_REF nvarchar(20), @TRANS_LINE nvarchar(20), @LOCATION nvarchar(100),
    @ITEM_CODE nvarchar(100), @SUPP_ITEM_CODE nvarchar(100), @SUPP_DESCR nvarchar(250),
    @PURCH_QTY decimal(18,5), @PURCH_UNIT nvarchar(100), @STOCK_QTY decimal(18,5),
    @BASE_COST decimal(18,5), @VALUE1 decimal(18,5), @VALUE2 decimal(18,5), @VALUE3 decimal(18,5),
    @VALUE4 decimal(18,5), @VALUE5 decimal(18,5), @VALUE6 decimal(18,5), @VALUE7 decimal(18,5),
    @VALUE8 decimal(18,5), @VALUE9 decimal(18,5), @VALUE10 decimal(18,5), @VALUE11 decimal(18,5),
    @VALUE12 decimal(18,5), @VALUE13 decimal(18,5), @VALUE14 decimal(18,5), @VALUE15 decimal(18,5),
    @VALUE16 decimal(18,5), @VALUE17 decimal(18,5), @ANAL_M0 nvarchar(100), @ANAL_M1 nvarchar(100),
    @ANAL_M2 nvarchar(100), @ANAL_M3 nvarchar(100), @ANAL_M4 nvarchar(100), @ANAL_M5 nvarchar(100),
    @ANAL_M6 nvarchar(100), @ANAL_M7 nvarchar(100), @ANAL_M8 nvarchar(100), @ANAL_M9 nvarchar(100),
    @GRN_REF nvarchar(100), @GRN_DATE nvarchar(8), @ACCNT_CODE nvarchar(100),
    @RECEIPT_REF nvarchar(100), @ASSET_CODE nvarchar(100), @ASSET_SUB nvarchar(100),
    @MOVEMENT_VALUE decimal(18,5)
AS
IF EXISTS (SELECT * FROM velvatix_POI WHERE DTB = @DTB AND ORDER_REF = @ORDER_REF AND TRANS_LINE = @TRANS_LINE)
    UPDATE velvatix_POI SET
        LOCATION = @LOCATION, ITEM_CODE = @ITEM_CODE, SUPP_ITEM_CODE = @SUPP_ITEM_CODE,
        SUPP_DESCR = @SUPP_DESCR, PURCH_QTY = @PURCH_QTY, PURCH_UNIT = @PURCH_UNIT,
        STOCK_QTY = @STOCK_QTY, BASE_COST = @BASE_COST, VALUE1 = @VALUE1, VALUE2 = @VALUE2,
        VALUE3 = @VALUE3, VALUE4 = @VALUE4, VALUE5 = @VALUE5, VALUE6 = @VALUE6, VALUE7 = @VALUE7,
        VALUE8 = @VALUE8, VALUE9 = @VALUE9, VALUE10 = @VALUE10, VALUE11 = @VALUE11,
        VALUE12 = @VALUE12, VALUE13 = @VALUE13, VALUE14 = @VALUE14, VALUE15 = @VALUE15,
        VALUE16 = @VALUE16, VALUE17 = @VALUE17, ANAL_M0 = @ANAL_M0, ANAL_M1 = @ANAL_M1,
        ANAL_M2 = @ANAL_M2, ANAL_M3 = @ANAL_M3, ANAL_M4 = @ANAL_M4, ANAL_M5 = @ANAL_M5,
        ANAL_M6 = @ANAL_M6, ANAL_M7 = @ANAL_M7, ANAL_M8 = @ANAL_M8, ANAL_M9 = @ANAL_M9,
        GRN_REF = @GRN_REF, GRN_DATE = @GRN_DATE, ACCNT_CODE = @ACCNT_CODE,
        RECEIPT_REF = @RECEIPT_REF, ASSET_CODE = @ASSET_CODE, ASSET_SUB = @ASSET_SUB,
        MOVEMENT_VALUE = @MOVEMENT_VALUE
    WHERE DTB = @DTB AND ORDER_REF = @ORDER_REF AND TRANS_LINE = @TRANS_LINE
ELSE
    INSERT INTO velvatix_POI (
        DTB, ORDER_REF, TRANS_LINE, LOCATION, ITEM_CODE, SUPP_ITEM_CODE, SUPP_DESCR, PURCH_QTY,
        PURCH_UNIT, STOCK_QTY, BASE_COST, VALUE1, VALUE2, VALUE3, VALUE4, VALUE5, VALUE6, VALUE7,
        VALUE8, VALUE9, VALUE10, VALUE11, VALUE12, VALUE13, VALUE14, VALUE15, VALUE16, VALUE17,
        ANAL_M0, ANAL_M1, ANAL_M2, ANAL_M3, ANAL_M4, ANAL_M5, ANAL_M6, ANAL_M7, ANAL_M8, ANAL_M9,
        GRN_REF, GRN_DATE, ACCNT_CODE, RECEIPT_REF, ASSET_CODE, ASSET_SUB, MOVEMENT_VALUE)
    VALUES (
        @DTB, @ORDER_REF, @TRANS_LINE, @LOCATION, @ITEM_CODE, @SUPP_ITEM_CODE, @SUPP_DESCR,
        @PURCH_QTY, @PURCH_UNIT, @STOCK_QTY, @BASE_COST, @VALUE1, @VALUE2, @VALUE3, @VALUE4,
        @VALUE5, @VALUE6, @VALUE7, @VALUE8, @VALUE9, @VALUE10, @VALUE11, @VALUE12, @VALUE13,
        @VALUE14, @VALUE15, @VALUE16, @VALUE17, @ANAL_M0, @ANAL_M1, @ANAL_M2, @ANAL_M3, @ANAL_M4,
        @ANAL_M5, @ANAL_M6, @ANAL_M7, @ANAL_M8, @ANAL_M9, @GRN_REF, @GRN_DATE, @ACCNT_CODE,
        @RECEIPT_REF, @ASSET_CODE, @ASSET_SUB, @MOVEMENT_VALUE)
</Script>.Value},
            {"velvatix_POBD_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_POBD_InsertUpdate
    @DTB nvarchar(10), @CURRENT_PERIOD nvarchar(7)
AS
IF EXISTS (SELECT * FROM velvatix_POBD WHERE DTB = @DTB)
    UPDATE velvatix_POBD SET CURRENT_PERIOD = @CURRENT_PERIOD WHERE DTB = @DTB
ELSE
    INSERT INTO velvatix_POBD (DTB, CURRENT_PERIOD) VALUES (@DTB, @CURRENT_PERIOD)
</Script>.Value},
            {"velvatix_LBL_InsertUpdate", <Script>
CREATE PROCEDURE velvatix_LBL_InsertUpdate
    @DTB nvarchar(10), @LBL_CODE nvarchar(50), @LBL_TEXT nvarchar(250)
AS
IF EXISTS (SELECT * FROM velvatix_LBL WHERE DTB = @DTB AND LBL_CODE = @LBL_CODE)
    UPDATE velvatix_LBL SET LBL_TEXT = @LBL_TEXT WHERE DTB = @DTB AND LBL_CODE = @LBL_CODE
ELSE
    INSERT INTO velvatix_LBL (DTB, LBL_CODE, LBL_TEXT) VALUES (@DTB, @LBL_CODE, @LBL_TEXT)
</Script>.Value}
        }

    End Module

End Namespace
