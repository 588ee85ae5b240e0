Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The values of one ledger line, as journal entry (JLine, JILine) and ledger inquiry (LQ) hold
''' them, and as velvatix_LA_LEDGER and the posting work table store them: account, period and
''' dates, reference and description, the base amount with its side (D_C: D debit, C credit),
''' the other (currency) amount with its conversion, the report and memo amounts, the asset, the
''' analysis T0 to T9 and the extended fields. The signed amounts (SAmount ...) count a debit as
''' positive and a credit as negative, so the lines of a balanced journal sum to zero.
''' </summary>
<Serializable()> _
Public MustInherit Class LedgerLine(Of T As LedgerLine(Of T))
    Inherits Csla.BusinessBase(Of T)

#Region " Business Properties "

    Protected Friend _DTB As String = String.Empty
    Protected Friend _ledger As String = String.Empty
    Protected _jrnalNo As Integer
    Protected _jrnalLine As Integer
    Protected _accntCode As String = String.Empty
    Protected _period As New SmartPeriod
    Protected _transDate As Helper.SmartDate
    Protected _dueDate As Helper.SmartDate
    Protected _jrnalType As String = String.Empty
    Protected _jrnalSrce As String = String.Empty
    Protected _treference As String = String.Empty
    Protected _descriptn As String = String.Empty
    Protected _amount As Decimal
    Protected _dC As String = String.Empty
    Protected _allocation As String = String.Empty
    Protected _convCode As String = String.Empty
    Protected _convRate As Decimal
    Protected _otherAmt As Decimal
    Protected _reportAmt As Decimal
    Protected _reportRate As Decimal
    Protected _memoAmt As Decimal
    Protected _assetInd As String = String.Empty
    Protected _assetCode As String = String.Empty
    Protected _assetSub As String = String.Empty
    Protected _vchrNum As String = String.Empty
    Protected _analT0 As String = String.Empty
    Protected _analT1 As String = String.Empty
    Protected _analT2 As String = String.Empty
    Protected _analT3 As String = String.Empty
    Protected _analT4 As String = String.Empty
    Protected _analT5 As String = String.Empty
    Protected _analT6 As String = String.Empty
    Protected _analT7 As String = String.Empty
    Protected _analT8 As String = String.Empty
    Protected _analT9 As String = String.Empty
    Protected _extDesc0 As String = String.Empty
    Protected _extDesc1 As String = String.Empty
    Protected _extDesc2 As String = String.Empty
    Protected _extDesc3 As String = String.Empty
    Protected _extDesc4 As String = String.Empty
    Protected _extDate0 As Helper.SmartDate
    Protected _extDate1 As Helper.SmartDate
    Protected _extDate2 As Helper.SmartDate
    Protected _extDate3 As Helper.SmartDate
    Protected _extDate4 As Helper.SmartDate
    Protected _docNumPref1 As String = String.Empty
    Protected _docNumPref2 As String = String.Empty
    Protected _docNumPref3 As String = String.Empty
    Protected _docNumPref4 As String = String.Empty
    Protected _docNumber1 As String = String.Empty
    Protected _docNumber2 As String = String.Empty
    Protected _docNumber3 As String = String.Empty
    Protected _docNumber4 As String = String.Empty

    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    Public ReadOnly Property JrnalLine() As Integer
        Get
            Return _jrnalLine
        End Get
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return _period.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _period.Text.Equals(value) Then
                _period.Text = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Text.Equals(value) Then
                _transDate.Text = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Text.Equals(value) Then
                _dueDate.Text = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _jrnalType.Equals(value) Then
                _jrnalType = value
                PropertyHasChanged("JrnalType")
            End If
        End Set
    End Property

    Public Property JrnalSrce() As String
        Get
            Return _jrnalSrce
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _jrnalSrce.Equals(value) Then
                _jrnalSrce = value
                PropertyHasChanged("JrnalSrce")
            End If
        End Set
    End Property

    Public Property Treference() As String
        Get
            Return _treference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
                OnAmountChanged("Amount")
            End If
        End Set
    End Property

    Public Property D_C() As String
        Get
            Return _dC
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dC.Equals(value) Then
                _dC = value
                PropertyHasChanged("D_C")
                OnAmountChanged("D_C")
            End If
        End Set
    End Property

    Public Property Allocation() As String
        Get
            Return _allocation
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _allocation.Equals(value) Then
                _allocation = value
                PropertyHasChanged("Allocation")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
                OnAmountChanged("ConvRate")
            End If
        End Set
    End Property

    Public Property OtherAmt() As Decimal
        Get
            Return _otherAmt
        End Get
        Set(ByVal value As Decimal)
            If _otherAmt <> value Then
                _otherAmt = value
                PropertyHasChanged("OtherAmt")
                OnAmountChanged("OtherAmt")
            End If
        End Set
    End Property

    Public Property ReportAmt() As Decimal
        Get
            Return _reportAmt
        End Get
        Set(ByVal value As Decimal)
            If _reportAmt <> value Then
                _reportAmt = value
                PropertyHasChanged("ReportAmt")
            End If
        End Set
    End Property

    Public Property ReportRate() As Decimal
        Get
            Return _reportRate
        End Get
        Set(ByVal value As Decimal)
            If _reportRate <> value Then
                _reportRate = value
                PropertyHasChanged("ReportRate")
                OnAmountChanged("ReportRate")
            End If
        End Set
    End Property

    Public Property MemoAmt() As Decimal
        Get
            Return _memoAmt
        End Get
        Set(ByVal value As Decimal)
            If _memoAmt <> value Then
                _memoAmt = value
                PropertyHasChanged("MemoAmt")
            End If
        End Set
    End Property

    Public Property AssetInd() As String
        Get
            Return _assetInd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetInd.Equals(value) Then
                _assetInd = value
                PropertyHasChanged("AssetInd")
            End If
        End Set
    End Property

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AssetSub() As String
        Get
            Return _assetSub
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetSub.Equals(value) Then
                _assetSub = value
                PropertyHasChanged("AssetSub")
            End If
        End Set
    End Property

    Public Property VchrNum() As String
        Get
            Return _vchrNum
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vchrNum.Equals(value) Then
                _vchrNum = value
                PropertyHasChanged("VchrNum")
            End If
        End Set
    End Property

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT0.Equals(value) Then
                _analT0 = value
                PropertyHasChanged("AnalT0")
            End If
        End Set
    End Property

    Public Property AnalT1() As String
        Get
            Return _analT1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT1.Equals(value) Then
                _analT1 = value
                PropertyHasChanged("AnalT1")
            End If
        End Set
    End Property

    Public Property AnalT2() As String
        Get
            Return _analT2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT2.Equals(value) Then
                _analT2 = value
                PropertyHasChanged("AnalT2")
            End If
        End Set
    End Property

    Public Property AnalT3() As String
        Get
            Return _analT3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT3.Equals(value) Then
                _analT3 = value
                PropertyHasChanged("AnalT3")
            End If
        End Set
    End Property

    Public Property AnalT4() As String
        Get
            Return _analT4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT4.Equals(value) Then
                _analT4 = value
                PropertyHasChanged("AnalT4")
            End If
        End Set
    End Property

    Public Property AnalT5() As String
        Get
            Return _analT5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT5.Equals(value) Then
                _analT5 = value
                PropertyHasChanged("AnalT5")
            End If
        End Set
    End Property

    Public Property AnalT6() As String
        Get
            Return _analT6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT6.Equals(value) Then
                _analT6 = value
                PropertyHasChanged("AnalT6")
            End If
        End Set
    End Property

    Public Property AnalT7() As String
        Get
            Return _analT7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT7.Equals(value) Then
                _analT7 = value
                PropertyHasChanged("AnalT7")
            End If
        End Set
    End Property

    Public Property AnalT8() As String
        Get
            Return _analT8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT8.Equals(value) Then
                _analT8 = value
                PropertyHasChanged("AnalT8")
            End If
        End Set
    End Property

    Public Property AnalT9() As String
        Get
            Return _analT9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT9.Equals(value) Then
                _analT9 = value
                PropertyHasChanged("AnalT9")
            End If
        End Set
    End Property

    Public Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc0.Equals(value) Then
                _extDesc0 = value
                PropertyHasChanged("ExtDesc0")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc1.Equals(value) Then
                _extDesc1 = value
                PropertyHasChanged("ExtDesc1")
            End If
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc2.Equals(value) Then
                _extDesc2 = value
                PropertyHasChanged("ExtDesc2")
            End If
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc3.Equals(value) Then
                _extDesc3 = value
                PropertyHasChanged("ExtDesc3")
            End If
        End Set
    End Property

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
            End If
        End Set
    End Property

    Public Property ExtDate0() As String
        Get
            Return _extDate0.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate0.Text.Equals(value) Then
                _extDate0.Text = value
                PropertyHasChanged("ExtDate0")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Text.Equals(value) Then
                _extDate3.Text = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Text.Equals(value) Then
                _extDate4.Text = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property DocNumPref1() As String
        Get
            Return _docNumPref1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumPref1.Equals(value) Then
                _docNumPref1 = value
                PropertyHasChanged("DocNumPref1")
            End If
        End Set
    End Property

    Public Property DocNumPref2() As String
        Get
            Return _docNumPref2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumPref2.Equals(value) Then
                _docNumPref2 = value
                PropertyHasChanged("DocNumPref2")
            End If
        End Set
    End Property

    Public Property DocNumPref3() As String
        Get
            Return _docNumPref3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumPref3.Equals(value) Then
                _docNumPref3 = value
                PropertyHasChanged("DocNumPref3")
            End If
        End Set
    End Property

    Public Property DocNumPref4() As String
        Get
            Return _docNumPref4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumPref4.Equals(value) Then
                _docNumPref4 = value
                PropertyHasChanged("DocNumPref4")
            End If
        End Set
    End Property

    Public Property DocNumber1() As String
        Get
            Return _docNumber1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumber1.Equals(value) Then
                _docNumber1 = value
                PropertyHasChanged("DocNumber1")
            End If
        End Set
    End Property

    Public Property DocNumber2() As String
        Get
            Return _docNumber2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumber2.Equals(value) Then
                _docNumber2 = value
                PropertyHasChanged("DocNumber2")
            End If
        End Set
    End Property

    Public Property DocNumber3() As String
        Get
            Return _docNumber3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumber3.Equals(value) Then
                _docNumber3 = value
                PropertyHasChanged("DocNumber3")
            End If
        End Set
    End Property

    Public Property DocNumber4() As String
        Get
            Return _docNumber4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docNumber4.Equals(value) Then
                _docNumber4 = value
                PropertyHasChanged("DocNumber4")
            End If
        End Set
    End Property

    ''' <summary>The base amount, positive for a debit and negative for a credit.</summary>
    Public ReadOnly Property SAmount() As Decimal
        Get
            Return Signed(_amount)
        End Get
    End Property

    Public ReadOnly Property SOtherAmt() As Decimal
        Get
            Return Signed(_otherAmt)
        End Get
    End Property

    Public ReadOnly Property SReportAmt() As Decimal
        Get
            Return Signed(_reportAmt)
        End Get
    End Property

    Public Overridable ReadOnly Property Debit() As Decimal
        Get
            If _dC = "D" Then Return _amount
            Return 0D
        End Get
    End Property

    Public Overridable ReadOnly Property Credit() As Decimal
        Get
            If _dC = "C" Then Return _amount
            Return 0D
        End Get
    End Property

    Private Function Signed(ByVal value As Decimal) As Decimal
        If _dC = "C" Then Return -value
        Return value
    End Function

    ''' <summary>Called after Amount, OtherAmt, ConvRate, ReportRate or D_C has changed.</summary>
    Protected Overridable Sub OnAmountChanged(ByVal propertyName As String)
    End Sub

    ''' <summary>The journal type of the line; an empty one when it is not defined.</summary>
    Public Function JrnalTypeInfo() As JDInfo
        Return JDInfoList.GetJDInfo(_jrnalType)
    End Function

    ''' <summary>The account of the line; an empty one when it is not defined.</summary>
    Public Function AccntInfo() As CAInfo
        Return CAInfoList.GetCAInfo(_accntCode)
    End Function

    ''' <summary>The broken rules of the line as one text, a rule a line.</summary>
    Public ReadOnly Property BrokenRulesMsg() As String
        Get
            Return BrokenRulesCollection.ToString
        End Get
    End Property

#End Region

#Region " Data Access "

    ''' <summary>The columns of a line's values, in the order AddLineParameters gives them.</summary>
    Friend Const LineColumns As String = "ACCNT_CODE, PERIOD, TRANS_DATE, DUE_DATE, JRNAL_TYPE, JRNAL_SRCE, TREFERENCE, DESCRIPTN, AMOUNT, D_C, ALLOCATION, CONV_CODE, CONV_RATE, OTHER_AMT, REPORT_AMT, REPORT_RATE, MEMO_AMT, ASSET_IND, ASSET_CODE, ASSET_SUB, VCHR_NUM, ANAL_T0, ANAL_T1, ANAL_T2, ANAL_T3, ANAL_T4, ANAL_T5, ANAL_T6, ANAL_T7, ANAL_T8, ANAL_T9, EXT_DESC0, EXT_DESC1, EXT_DESC2, EXT_DESC3, EXT_DESC4, EXT_DATE0, EXT_DATE1, EXT_DATE2, EXT_DATE3, EXT_DATE4, DOC_NUM_PREF1, DOC_NUM_PREF2, DOC_NUM_PREF3, DOC_NUM_PREF4, DOC_NUMBER1, DOC_NUMBER2, DOC_NUMBER3, DOC_NUMBER4"

    Friend Const LineValues As String = "@ACCNT_CODE, @PERIOD, @TRANS_DATE, @DUE_DATE, @JRNAL_TYPE, @JRNAL_SRCE, @TREFERENCE, @DESCRIPTN, @AMOUNT, @D_C, @ALLOCATION, @CONV_CODE, @CONV_RATE, @OTHER_AMT, @REPORT_AMT, @REPORT_RATE, @MEMO_AMT, @ASSET_IND, @ASSET_CODE, @ASSET_SUB, @VCHR_NUM, @ANAL_T0, @ANAL_T1, @ANAL_T2, @ANAL_T3, @ANAL_T4, @ANAL_T5, @ANAL_T6, @ANAL_T7, @ANAL_T8, @ANAL_T9, @EXT_DESC0, @EXT_DESC1, @EXT_DESC2, @EXT_DESC3, @EXT_DESC4, @EXT_DATE0, @EXT_DATE1, @EXT_DATE2, @EXT_DATE3, @EXT_DATE4, @DOC_NUM_PREF1, @DOC_NUM_PREF2, @DOC_NUM_PREF3, @DOC_NUM_PREF4, @DOC_NUMBER1, @DOC_NUMBER2, @DOC_NUMBER3, @DOC_NUMBER4"

    ''' <summary>Reads a row of velvatix_LA_LEDGER or of the posting work table.</summary>
    Friend Sub ReadLine(ByVal dr As SafeDataReader)
        _DTB = dr.GetString("DTB").Trim
        _ledger = dr.GetString("LDG").Trim
        _jrnalNo = dr.GetInt32("JRNAL_NO")
        _jrnalLine = dr.GetInt32("JRNAL_LINE")
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _period = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("PERIOD"))
        _transDate.Text = dr.GetString("TRANS_DATE")
        _dueDate.Text = dr.GetString("DUE_DATE")
        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
        _jrnalSrce = dr.GetString("JRNAL_SRCE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _amount = dr.GetDecimal("AMOUNT")
        _dC = dr.GetString("D_C").Trim
        _allocation = dr.GetString("ALLOCATION").Trim
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = dr.GetDecimal("CONV_RATE")
        _otherAmt = dr.GetDecimal("OTHER_AMT")
        _reportAmt = dr.GetDecimal("REPORT_AMT")
        _reportRate = dr.GetDecimal("REPORT_RATE")
        _memoAmt = dr.GetDecimal("MEMO_AMT")
        _assetInd = dr.GetString("ASSET_IND").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _assetSub = dr.GetString("ASSET_SUB").Trim
        _vchrNum = dr.GetString("VCHR_NUM").Trim
        _analT0 = dr.GetString("ANAL_T0").Trim
        _analT1 = dr.GetString("ANAL_T1").Trim
        _analT2 = dr.GetString("ANAL_T2").Trim
        _analT3 = dr.GetString("ANAL_T3").Trim
        _analT4 = dr.GetString("ANAL_T4").Trim
        _analT5 = dr.GetString("ANAL_T5").Trim
        _analT6 = dr.GetString("ANAL_T6").Trim
        _analT7 = dr.GetString("ANAL_T7").Trim
        _analT8 = dr.GetString("ANAL_T8").Trim
        _analT9 = dr.GetString("ANAL_T9").Trim
        _extDesc0 = dr.GetString("EXT_DESC0").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDate0.Text = dr.GetString("EXT_DATE0")
        _extDate1.Text = dr.GetString("EXT_DATE1")
        _extDate2.Text = dr.GetString("EXT_DATE2")
        _extDate3.Text = dr.GetString("EXT_DATE3")
        _extDate4.Text = dr.GetString("EXT_DATE4")
        _docNumPref1 = dr.GetString("DOC_NUM_PREF1").Trim
        _docNumPref2 = dr.GetString("DOC_NUM_PREF2").Trim
        _docNumPref3 = dr.GetString("DOC_NUM_PREF3").Trim
        _docNumPref4 = dr.GetString("DOC_NUM_PREF4").Trim
        _docNumber1 = dr.GetString("DOC_NUMBER1").Trim
        _docNumber2 = dr.GetString("DOC_NUMBER2").Trim
        _docNumber3 = dr.GetString("DOC_NUMBER3").Trim
        _docNumber4 = dr.GetString("DOC_NUMBER4").Trim
    End Sub

    ''' <summary>Gives the line's values as the parameters named after LineColumns.</summary>
    Friend Sub AddLineParameters(ByVal cm As SqlCommand)
        cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
        cm.Parameters.AddWithValue("@PERIOD", _period.DBValue)
        cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.DBValue)
        cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.DBValue)
        cm.Parameters.AddWithValue("@JRNAL_TYPE", _jrnalType.Trim)
        cm.Parameters.AddWithValue("@JRNAL_SRCE", _jrnalSrce.Trim)
        cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim)
        cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
        cm.Parameters.AddWithValue("@AMOUNT", _amount)
        cm.Parameters.AddWithValue("@D_C", _dC.Trim)
        cm.Parameters.AddWithValue("@ALLOCATION", _allocation.Trim)
        cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
        cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
        cm.Parameters.AddWithValue("@OTHER_AMT", _otherAmt)
        cm.Parameters.AddWithValue("@REPORT_AMT", _reportAmt)
        cm.Parameters.AddWithValue("@REPORT_RATE", _reportRate)
        cm.Parameters.AddWithValue("@MEMO_AMT", _memoAmt)
        cm.Parameters.AddWithValue("@ASSET_IND", _assetInd.Trim)
        cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
        cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim)
        cm.Parameters.AddWithValue("@VCHR_NUM", _vchrNum.Trim)
        cm.Parameters.AddWithValue("@ANAL_T0", _analT0.Trim)
        cm.Parameters.AddWithValue("@ANAL_T1", _analT1.Trim)
        cm.Parameters.AddWithValue("@ANAL_T2", _analT2.Trim)
        cm.Parameters.AddWithValue("@ANAL_T3", _analT3.Trim)
        cm.Parameters.AddWithValue("@ANAL_T4", _analT4.Trim)
        cm.Parameters.AddWithValue("@ANAL_T5", _analT5.Trim)
        cm.Parameters.AddWithValue("@ANAL_T6", _analT6.Trim)
        cm.Parameters.AddWithValue("@ANAL_T7", _analT7.Trim)
        cm.Parameters.AddWithValue("@ANAL_T8", _analT8.Trim)
        cm.Parameters.AddWithValue("@ANAL_T9", _analT9.Trim)
        cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim)
        cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
        cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
        cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
        cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
        cm.Parameters.AddWithValue("@EXT_DATE0", _extDate0.DBValue)
        cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValue)
        cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.DBValue)
        cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.DBValue)
        cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.DBValue)
        cm.Parameters.AddWithValue("@DOC_NUM_PREF1", _docNumPref1.Trim)
        cm.Parameters.AddWithValue("@DOC_NUM_PREF2", _docNumPref2.Trim)
        cm.Parameters.AddWithValue("@DOC_NUM_PREF3", _docNumPref3.Trim)
        cm.Parameters.AddWithValue("@DOC_NUM_PREF4", _docNumPref4.Trim)
        cm.Parameters.AddWithValue("@DOC_NUMBER1", _docNumber1.Trim)
        cm.Parameters.AddWithValue("@DOC_NUMBER2", _docNumber2.Trim)
        cm.Parameters.AddWithValue("@DOC_NUMBER3", _docNumber3.Trim)
        cm.Parameters.AddWithValue("@DOC_NUMBER4", _docNumber4.Trim)
    End Sub

#End Region

End Class
End Namespace
