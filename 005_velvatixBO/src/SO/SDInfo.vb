Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' Read-only copy of one sales definition, an item of SDInfoList; its ToString is its transaction
''' type.
''' </summary>
<Serializable()> _
Public Class SDInfo
    Inherits ReadOnlyBase(Of SDInfo)

    Private _transType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accntPerLine As String = String.Empty
    Private _credDeb As String = String.Empty
    Private _dag As String = String.Empty
    Private _priceBaseDate As String = String.Empty
    Private _rejectMail As String = String.Empty
    Private _releaseMail As String = String.Empty
    Private _verifyMail As String = String.Empty
    Private _reportTemplate As String = String.Empty
    Private _cal01 As String = String.Empty
    Private _cal02 As String = String.Empty
    Private _cal03 As String = String.Empty
    Private _cal04 As String = String.Empty
    Private _cal05 As String = String.Empty
    Private _cal06 As String = String.Empty
    Private _cal07 As String = String.Empty
    Private _cal08 As String = String.Empty
    Private _cal09 As String = String.Empty
    Private _cal10 As String = String.Empty
    Private _cal11 As String = String.Empty
    Private _cal12 As String = String.Empty
    Private _cal13 As String = String.Empty
    Private _cal14 As String = String.Empty
    Private _cal15 As String = String.Empty
    Private _cal16 As String = String.Empty
    Private _cal17 As String = String.Empty
    Private _cal18 As String = String.Empty
    Private _cal19 As String = String.Empty
    Private _cal20 As String = String.Empty
    Private _cal01Override As String = String.Empty
    Private _cal02Override As String = String.Empty
    Private _cal03Override As String = String.Empty
    Private _cal04Override As String = String.Empty
    Private _cal05Override As String = String.Empty
    Private _cal06Override As String = String.Empty
    Private _cal07Override As String = String.Empty
    Private _cal08Override As String = String.Empty
    Private _cal09Override As String = String.Empty
    Private _cal10Override As String = String.Empty
    Private _cal11Override As String = String.Empty
    Private _cal12Override As String = String.Empty
    Private _cal13Override As String = String.Empty
    Private _cal14Override As String = String.Empty
    Private _cal15Override As String = String.Empty
    Private _cal16Override As String = String.Empty
    Private _cal17Override As String = String.Empty
    Private _cal18Override As String = String.Empty
    Private _cal19Override As String = String.Empty
    Private _cal20Override As String = String.Empty
    Private _exDate1Desc As String = String.Empty
    Private _exDate2Desc As String = String.Empty
    Private _exDate3Desc As String = String.Empty
    Private _exDate4Desc As String = String.Empty
    Private _exDate5Desc As String = String.Empty
    Private _exVal1Desc As String = String.Empty
    Private _exVal2Desc As String = String.Empty
    Private _exVal3Desc As String = String.Empty
    Private _exVal4Desc As String = String.Empty
    Private _exVal5Desc As String = String.Empty
    Private _exText1Desc As String = String.Empty
    Private _exText2Desc As String = String.Empty
    Private _exCustCode1Desc As String = String.Empty
    Private _exCustCode2Desc As String = String.Empty
    Private _cogsCode As String = String.Empty
    Private _enterDelDueDate As String = String.Empty
    Private _enterPmtDate As String = String.Empty
    Private _invInterface As String = String.Empty
    Private _manualNos As String = String.Empty
    Private _quotationExpiryDays As Integer
    Private _salesVolumeCode As Integer
    Private _seqCode As String = String.Empty
    Private _stkInterface As String = String.Empty
    Private _updateStock As String = String.Empty
    Private _dAnalM0 As String = String.Empty
    Private _dAnalM1 As String = String.Empty
    Private _dAnalM2 As String = String.Empty
    Private _dAnalM3 As String = String.Empty
    Private _dAnalM4 As String = String.Empty
    Private _dAnalM5 As String = String.Empty
    Private _dAnalM6 As String = String.Empty
    Private _dAnalM7 As String = String.Empty
    Private _dAnalM8 As String = String.Empty
    Private _dAnalM9 As String = String.Empty
    Private _hAnalM0 As String = String.Empty
    Private _hAnalM1 As String = String.Empty
    Private _hAnalM2 As String = String.Empty
    Private _hAnalM3 As String = String.Empty
    Private _hAnalM4 As String = String.Empty
    Private _hAnalM5 As String = String.Empty
    Private _hAnalM6 As String = String.Empty
    Private _hAnalM7 As String = String.Empty
    Private _hAnalM8 As String = String.Empty
    Private _hAnalM9 As String = String.Empty

    Public ReadOnly Property TransType() As String
        Get
            Return _transType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property AccntPerLine() As String
        Get
            Return _accntPerLine
        End Get
    End Property

    Public ReadOnly Property CredDeb() As String
        Get
            Return _credDeb
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property PriceBaseDate() As String
        Get
            Return _priceBaseDate
        End Get
    End Property

    Public ReadOnly Property RejectMail() As String
        Get
            Return _rejectMail
        End Get
    End Property

    Public ReadOnly Property ReleaseMail() As String
        Get
            Return _releaseMail
        End Get
    End Property

    Public ReadOnly Property VerifyMail() As String
        Get
            Return _verifyMail
        End Get
    End Property

    Public ReadOnly Property ReportTemplate() As String
        Get
            Return _reportTemplate
        End Get
    End Property

    Public ReadOnly Property Cal01() As String
        Get
            Return _cal01
        End Get
    End Property

    Public ReadOnly Property Cal02() As String
        Get
            Return _cal02
        End Get
    End Property

    Public ReadOnly Property Cal03() As String
        Get
            Return _cal03
        End Get
    End Property

    Public ReadOnly Property Cal04() As String
        Get
            Return _cal04
        End Get
    End Property

    Public ReadOnly Property Cal05() As String
        Get
            Return _cal05
        End Get
    End Property

    Public ReadOnly Property Cal06() As String
        Get
            Return _cal06
        End Get
    End Property

    Public ReadOnly Property Cal07() As String
        Get
            Return _cal07
        End Get
    End Property

    Public ReadOnly Property Cal08() As String
        Get
            Return _cal08
        End Get
    End Property

    Public ReadOnly Property Cal09() As String
        Get
            Return _cal09
        End Get
    End Property

    Public ReadOnly Property Cal10() As String
        Get
            Return _cal10
        End Get
    End Property

    Public ReadOnly Property Cal11() As String
        Get
            Return _cal11
        End Get
    End Property

    Public ReadOnly Property Cal12() As String
        Get
            Return _cal12
        End Get
    End Property

    Public ReadOnly Property Cal13() As String
        Get
            Return _cal13
        End Get
    End Property

    Public ReadOnly Property Cal14() As String
        Get
            Return _cal14
        End Get
    End Property

    Public ReadOnly Property Cal15() As String
        Get
            Return _cal15
        End Get
    End Property

    Public ReadOnly Property Cal16() As String
        Get
            Return _cal16
        End Get
    End Property

    Public ReadOnly Property Cal17() As String
        Get
            Return _cal17
        End Get
    End Property

    Public ReadOnly Property Cal18() As String
        Get
            Return _cal18
        End Get
    End Property

    Public ReadOnly Property Cal19() As String
        Get
            Return _cal19
        End Get
    End Property

    Public ReadOnly Property Cal20() As String
        Get
            Return _cal20
        End Get
    End Property

    Public ReadOnly Property Cal01Override() As String
        Get
            Return _cal01Override
        End Get
    End Property

    Public ReadOnly Property Cal02Override() As String
        Get
            Return _cal02Override
        End Get
    End Property

    Public ReadOnly Property Cal03Override() As String
        Get
            Return _cal03Override
        End Get
    End Property

    Public ReadOnly Property Cal04Override() As String
        Get
            Return _cal04Override
        End Get
    End Property

    Public ReadOnly Property Cal05Override() As String
        Get
            Return _cal05Override
        End Get
    End Property

    Public ReadOnly Property Cal06Override() As String
        Get
            Return _cal06Override
        End Get
    End Property

    Public ReadOnly Property Cal07Override() As String
        Get
            Return _cal07Override
        End Get
    End Property

    Public ReadOnly Property Cal08Override() As String
        Get
            Return _cal08Override
        End Get
    End Property

    Public ReadOnly Property Cal09Override() As String
        Get
            Return _cal09Override
        End Get
    End Property

    Public ReadOnly Property Cal10Override() As String
        Get
            Return _cal10Override
        End Get
    End Property

    Public ReadOnly Property Cal11Override() As String
        Get
            Return _cal11Override
        End Get
    End Property

    Public ReadOnly Property Cal12Override() As String
        Get
            Return _cal12Override
        End Get
    End Property

    Public ReadOnly Property Cal13Override() As String
        Get
            Return _cal13Override
        End Get
    End Property

    Public ReadOnly Property Cal14Override() As String
        Get
            Return _cal14Override
        End Get
    End Property

    Public ReadOnly Property Cal15Override() As String
        Get
            Return _cal15Override
        End Get
    End Property

    Public ReadOnly Property Cal16Override() As String
        Get
            Return _cal16Override
        End Get
    End Property

    Public ReadOnly Property Cal17Override() As String
        Get
            Return _cal17Override
        End Get
    End Property

    Public ReadOnly Property Cal18Override() As String
        Get
            Return _cal18Override
        End Get
    End Property

    Public ReadOnly Property Cal19Override() As String
        Get
            Return _cal19Override
        End Get
    End Property

    Public ReadOnly Property Cal20Override() As String
        Get
            Return _cal20Override
        End Get
    End Property

    Public ReadOnly Property ExDate1Desc() As String
        Get
            Return _exDate1Desc
        End Get
    End Property

    Public ReadOnly Property ExDate2Desc() As String
        Get
            Return _exDate2Desc
        End Get
    End Property

    Public ReadOnly Property ExDate3Desc() As String
        Get
            Return _exDate3Desc
        End Get
    End Property

    Public ReadOnly Property ExDate4Desc() As String
        Get
            Return _exDate4Desc
        End Get
    End Property

    Public ReadOnly Property ExDate5Desc() As String
        Get
            Return _exDate5Desc
        End Get
    End Property

    Public ReadOnly Property ExVal1Desc() As String
        Get
            Return _exVal1Desc
        End Get
    End Property

    Public ReadOnly Property ExVal2Desc() As String
        Get
            Return _exVal2Desc
        End Get
    End Property

    Public ReadOnly Property ExVal3Desc() As String
        Get
            Return _exVal3Desc
        End Get
    End Property

    Public ReadOnly Property ExVal4Desc() As String
        Get
            Return _exVal4Desc
        End Get
    End Property

    Public ReadOnly Property ExVal5Desc() As String
        Get
            Return _exVal5Desc
        End Get
    End Property

    Public ReadOnly Property ExText1Desc() As String
        Get
            Return _exText1Desc
        End Get
    End Property

    Public ReadOnly Property ExText2Desc() As String
        Get
            Return _exText2Desc
        End Get
    End Property

    Public ReadOnly Property ExCustCode1Desc() As String
        Get
            Return _exCustCode1Desc
        End Get
    End Property

    Public ReadOnly Property ExCustCode2Desc() As String
        Get
            Return _exCustCode2Desc
        End Get
    End Property

    Public ReadOnly Property CogsCode() As String
        Get
            Return _cogsCode
        End Get
    End Property

    Public ReadOnly Property EnterDelDueDate() As String
        Get
            Return _enterDelDueDate
        End Get
    End Property

    Public ReadOnly Property EnterPmtDate() As String
        Get
            Return _enterPmtDate
        End Get
    End Property

    Public ReadOnly Property InvInterface() As String
        Get
            Return _invInterface
        End Get
    End Property

    Public ReadOnly Property ManualNos() As String
        Get
            Return _manualNos
        End Get
    End Property

    Public ReadOnly Property QuotationExpiryDays() As Integer
        Get
            Return _quotationExpiryDays
        End Get
    End Property

    Public ReadOnly Property SalesVolumeCode() As Integer
        Get
            Return _salesVolumeCode
        End Get
    End Property

    Public ReadOnly Property SeqCode() As String
        Get
            Return _seqCode
        End Get
    End Property

    Public ReadOnly Property StkInterface() As String
        Get
            Return _stkInterface
        End Get
    End Property

    Public ReadOnly Property UpdateStock() As String
        Get
            Return _updateStock
        End Get
    End Property

    Public ReadOnly Property DAnalM0() As Boolean
        Get
            Return _dAnalM0 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM1() As Boolean
        Get
            Return _dAnalM1 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM2() As Boolean
        Get
            Return _dAnalM2 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM3() As Boolean
        Get
            Return _dAnalM3 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM4() As Boolean
        Get
            Return _dAnalM4 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM5() As Boolean
        Get
            Return _dAnalM5 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM6() As Boolean
        Get
            Return _dAnalM6 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM7() As Boolean
        Get
            Return _dAnalM7 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM8() As Boolean
        Get
            Return _dAnalM8 = "Y"
        End Get
    End Property

    Public ReadOnly Property DAnalM9() As Boolean
        Get
            Return _dAnalM9 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM0() As Boolean
        Get
            Return _hAnalM0 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM1() As Boolean
        Get
            Return _hAnalM1 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM2() As Boolean
        Get
            Return _hAnalM2 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM3() As Boolean
        Get
            Return _hAnalM3 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM4() As Boolean
        Get
            Return _hAnalM4 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM5() As Boolean
        Get
            Return _hAnalM5 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM6() As Boolean
        Get
            Return _hAnalM6 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM7() As Boolean
        Get
            Return _hAnalM7 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM8() As Boolean
        Get
            Return _hAnalM8 = "Y"
        End Get
    End Property

    Public ReadOnly Property HAnalM9() As Boolean
        Get
            Return _hAnalM9 = "Y"
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transType
    End Function

    Friend Shared Function GetSDInfo(ByVal dr As SafeDataReader) As SDInfo
        Return New SDInfo(dr)
    End Function

    Friend Shared Function EmptySDInfo() As SDInfo
        Return New SDInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _transType = dr.GetString("TRANS_TYPE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _accntPerLine = dr.GetString("ACCNT_PER_LINE").Trim
        _credDeb = dr.GetString("CRED_DEB").Trim
        _dag = dr.GetString("DAG").Trim
        _priceBaseDate = dr.GetString("PRICE_BASE_DATE").Trim
        _rejectMail = dr.GetString("REJECT_MAIL").Trim
        _releaseMail = dr.GetString("RELEASE_MAIL").Trim
        _verifyMail = dr.GetString("VERIFY_MAIL").Trim
        _reportTemplate = dr.GetString("REPORT_TEMPLATE").Trim
        _cal01 = dr.GetString("CAL01").Trim
        _cal02 = dr.GetString("CAL02").Trim
        _cal03 = dr.GetString("CAL03").Trim
        _cal04 = dr.GetString("CAL04").Trim
        _cal05 = dr.GetString("CAL05").Trim
        _cal06 = dr.GetString("CAL06").Trim
        _cal07 = dr.GetString("CAL07").Trim
        _cal08 = dr.GetString("CAL08").Trim
        _cal09 = dr.GetString("CAL09").Trim
        _cal10 = dr.GetString("CAL10").Trim
        _cal11 = dr.GetString("CAL11").Trim
        _cal12 = dr.GetString("CAL12").Trim
        _cal13 = dr.GetString("CAL13").Trim
        _cal14 = dr.GetString("CAL14").Trim
        _cal15 = dr.GetString("CAL15").Trim
        _cal16 = dr.GetString("CAL16").Trim
        _cal17 = dr.GetString("CAL17").Trim
        _cal18 = dr.GetString("CAL18").Trim
        _cal19 = dr.GetString("CAL19").Trim
        _cal20 = dr.GetString("CAL20").Trim
        _cal01Override = dr.GetString("CAL01_OVERRIDE").Trim
        _cal02Override = dr.GetString("CAL02_OVERRIDE").Trim
        _cal03Override = dr.GetString("CAL03_OVERRIDE").Trim
        _cal04Override = dr.GetString("CAL04_OVERRIDE").Trim
        _cal05Override = dr.GetString("CAL05_OVERRIDE").Trim
        _cal06Override = dr.GetString("CAL06_OVERRIDE").Trim
        _cal07Override = dr.GetString("CAL07_OVERRIDE").Trim
        _cal08Override = dr.GetString("CAL08_OVERRIDE").Trim
        _cal09Override = dr.GetString("CAL09_OVERRIDE").Trim
        _cal10Override = dr.GetString("CAL10_OVERRIDE").Trim
        _cal11Override = dr.GetString("CAL11_OVERRIDE").Trim
        _cal12Override = dr.GetString("CAL12_OVERRIDE").Trim
        _cal13Override = dr.GetString("CAL13_OVERRIDE").Trim
        _cal14Override = dr.GetString("CAL14_OVERRIDE").Trim
        _cal15Override = dr.GetString("CAL15_OVERRIDE").Trim
        _cal16Override = dr.GetString("CAL16_OVERRIDE").Trim
        _cal17Override = dr.GetString("CAL17_OVERRIDE").Trim
        _cal18Override = dr.GetString("CAL18_OVERRIDE").Trim
        _cal19Override = dr.GetString("CAL19_OVERRIDE").Trim
        _cal20Override = dr.GetString("CAL20_OVERRIDE").Trim
        _exDate1Desc = dr.GetString("EX_DATE1_DESC").Trim
        _exDate2Desc = dr.GetString("EX_DATE2_DESC").Trim
        _exDate3Desc = dr.GetString("EX_DATE3_DESC").Trim
        _exDate4Desc = dr.GetString("EX_DATE4_DESC").Trim
        _exDate5Desc = dr.GetString("EX_DATE5_DESC").Trim
        _exVal1Desc = dr.GetString("EX_VAL1_DESC").Trim
        _exVal2Desc = dr.GetString("EX_VAL2_DESC").Trim
        _exVal3Desc = dr.GetString("EX_VAL3_DESC").Trim
        _exVal4Desc = dr.GetString("EX_VAL4_DESC").Trim
        _exVal5Desc = dr.GetString("EX_VAL5_DESC").Trim
        _exText1Desc = dr.GetString("EX_TEXT1_DESC").Trim
        _exText2Desc = dr.GetString("EX_TEXT2_DESC").Trim
        _exCustCode1Desc = dr.GetString("EX_CUST_CODE1_DESC").Trim
        _exCustCode2Desc = dr.GetString("EX_CUST_CODE2_DESC").Trim
        _cogsCode = dr.GetString("COGS_CODE").Trim
        _enterDelDueDate = dr.GetString("ENTER_DEL_DUE_DATE").Trim
        _enterPmtDate = dr.GetString("ENTER_PMT_DATE").Trim
        _invInterface = dr.GetString("INV_INTERFACE").Trim
        _manualNos = dr.GetString("MANUAL_NOS").Trim
        _quotationExpiryDays = dr.GetInt32("QUOTATION_EXPIRY_DAYS")
        _salesVolumeCode = dr.GetInt32("SALES_VOLUME_CODE")
        _seqCode = dr.GetString("SEQ_CODE").Trim
        _stkInterface = dr.GetString("STK_INTERFACE").Trim
        _updateStock = dr.GetString("UPDATE_STOCK").Trim
        _dAnalM0 = dr.GetString("DANAL_M0").Trim
        _dAnalM1 = dr.GetString("DANAL_M1").Trim
        _dAnalM2 = dr.GetString("DANAL_M2").Trim
        _dAnalM3 = dr.GetString("DANAL_M3").Trim
        _dAnalM4 = dr.GetString("DANAL_M4").Trim
        _dAnalM5 = dr.GetString("DANAL_M5").Trim
        _dAnalM6 = dr.GetString("DANAL_M6").Trim
        _dAnalM7 = dr.GetString("DANAL_M7").Trim
        _dAnalM8 = dr.GetString("DANAL_M8").Trim
        _dAnalM9 = dr.GetString("DANAL_M9").Trim
        _hAnalM0 = dr.GetString("HANAL_M0").Trim
        _hAnalM1 = dr.GetString("HANAL_M1").Trim
        _hAnalM2 = dr.GetString("HANAL_M2").Trim
        _hAnalM3 = dr.GetString("HANAL_M3").Trim
        _hAnalM4 = dr.GetString("HANAL_M4").Trim
        _hAnalM5 = dr.GetString("HANAL_M5").Trim
        _hAnalM6 = dr.GetString("HANAL_M6").Trim
        _hAnalM7 = dr.GetString("HANAL_M7").Trim
        _hAnalM8 = dr.GetString("HANAL_M8").Trim
        _hAnalM9 = dr.GetString("HANAL_M9").Trim
    End Sub
End Class
End Namespace
