Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace RE

''' <summary>
''' Read-only copy of one contract, an item of CTRInfoList, from which its payment plan is made.
''' </summary>
<Serializable()> _
Public Class CTRInfo
    Inherits ReadOnlyBase(Of CTRInfo)

    Private _contractId As String = String.Empty
    Private _title As String = String.Empty
    Private _contrDate As SmartDate
    Private _clientId As String = String.Empty
    Private _propertyId As String = String.Empty
    Private _emplId As String = String.Empty
    Private _startDate As SmartDate
    Private _endDate As SmartDate
    Private _annualRevDate As SmartDate
    Private _notifyDays As Integer
    Private _amount As Decimal
    Private _convCode As String = String.Empty
    Private _taxRate As Decimal
    Private _paymtTerms As String = String.Empty
    Private _signedBy As String = String.Empty
    Private _contrTemplate As String = String.Empty
    Private _dag As String = String.Empty
    Private _notes As String = String.Empty
    Private _analO0 As String = String.Empty
    Private _analO1 As String = String.Empty
    Private _analO2 As String = String.Empty
    Private _analO3 As String = String.Empty
    Private _analO4 As String = String.Empty
    Private _analO5 As String = String.Empty
    Private _analO6 As String = String.Empty
    Private _analO7 As String = String.Empty
    Private _analO8 As String = String.Empty
    Private _analO9 As String = String.Empty
    Private _extDesc01 As String = String.Empty
    Private _extDesc02 As String = String.Empty
    Private _extDesc03 As String = String.Empty
    Private _extDesc04 As String = String.Empty
    Private _extDesc05 As String = String.Empty
    Private _extDesc06 As String = String.Empty
    Private _extDesc07 As String = String.Empty
    Private _extDesc08 As String = String.Empty
    Private _extDesc09 As String = String.Empty
    Private _extDesc10 As String = String.Empty
    Private _contrStatus As CTRStatus

    Public ReadOnly Property ContractId() As String
        Get
            Return _contractId
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return _title
        End Get
    End Property

    Public ReadOnly Property ContrDate() As String
        Get
            Return _contrDate.Text
        End Get
    End Property

    Public ReadOnly Property ClientId() As String
        Get
            Return _clientId
        End Get
    End Property

    Public ReadOnly Property PropertyId() As String
        Get
            Return _propertyId
        End Get
    End Property

    Public ReadOnly Property EmplId() As String
        Get
            Return _emplId
        End Get
    End Property

    Public ReadOnly Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
    End Property

    Public ReadOnly Property EndDate() As String
        Get
            Return _endDate.Text
        End Get
    End Property

    Public ReadOnly Property AnnualRevDate() As String
        Get
            Return _annualRevDate.Text
        End Get
    End Property

    Public ReadOnly Property NotifyDays() As Integer
        Get
            Return _notifyDays
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property TaxRate() As Decimal
        Get
            Return _taxRate
        End Get
    End Property

    Public ReadOnly Property PaymtTerms() As String
        Get
            Return _paymtTerms
        End Get
    End Property

    Public ReadOnly Property SignedBy() As String
        Get
            Return _signedBy
        End Get
    End Property

    Public ReadOnly Property ContrTemplate() As String
        Get
            Return _contrTemplate
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property AnalO0() As String
        Get
            Return _analO0
        End Get
    End Property

    Public ReadOnly Property AnalO1() As String
        Get
            Return _analO1
        End Get
    End Property

    Public ReadOnly Property AnalO2() As String
        Get
            Return _analO2
        End Get
    End Property

    Public ReadOnly Property AnalO3() As String
        Get
            Return _analO3
        End Get
    End Property

    Public ReadOnly Property AnalO4() As String
        Get
            Return _analO4
        End Get
    End Property

    Public ReadOnly Property AnalO5() As String
        Get
            Return _analO5
        End Get
    End Property

    Public ReadOnly Property AnalO6() As String
        Get
            Return _analO6
        End Get
    End Property

    Public ReadOnly Property AnalO7() As String
        Get
            Return _analO7
        End Get
    End Property

    Public ReadOnly Property AnalO8() As String
        Get
            Return _analO8
        End Get
    End Property

    Public ReadOnly Property AnalO9() As String
        Get
            Return _analO9
        End Get
    End Property

    Public ReadOnly Property ExtDesc01() As String
        Get
            Return _extDesc01
        End Get
    End Property

    Public ReadOnly Property ExtDesc02() As String
        Get
            Return _extDesc02
        End Get
    End Property

    Public ReadOnly Property ExtDesc03() As String
        Get
            Return _extDesc03
        End Get
    End Property

    Public ReadOnly Property ExtDesc04() As String
        Get
            Return _extDesc04
        End Get
    End Property

    Public ReadOnly Property ExtDesc05() As String
        Get
            Return _extDesc05
        End Get
    End Property

    Public ReadOnly Property ExtDesc06() As String
        Get
            Return _extDesc06
        End Get
    End Property

    Public ReadOnly Property ExtDesc07() As String
        Get
            Return _extDesc07
        End Get
    End Property

    Public ReadOnly Property ExtDesc08() As String
        Get
            Return _extDesc08
        End Get
    End Property

    Public ReadOnly Property ExtDesc09() As String
        Get
            Return _extDesc09
        End Get
    End Property

    Public ReadOnly Property ExtDesc10() As String
        Get
            Return _extDesc10
        End Get
    End Property

    Public ReadOnly Property ContrStatus() As CTRStatus
        Get
            Return _contrStatus
        End Get
    End Property

    ''' <summary>The client's name, as its client set-up gives it.</summary>
    Public ReadOnly Property ClientName() As String
        Get
            Return LA.CLInfoList.GetCLInfo(_clientId).Description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _contractId
    End Function

    Friend Shared Function GetCTRInfo(ByVal dr As SafeDataReader) As CTRInfo
        Return New CTRInfo(dr)
    End Function

    ''' <summary>An empty contract of that id, for a screen that has none selected.</summary>
    Public Shared Function EmptyCTRInfo(ByVal contractId As String) As CTRInfo
        Return New CTRInfo With {._contractId = If(contractId, String.Empty)}
    End Function

    ''' <summary>
    ''' The contract's payment plan, a receivables journal to post: its Amount in equal monthly
    ''' instalments from StartDate to EndDate (the last one takes what rounding leaves), each a debit
    ''' to the client due on the contract's day of its month and in that month's period. A contract
    ''' without a start date has no plan; one without an end date pays in one instalment.
    ''' </summary>
    Public Function CreatePaymentPlan() As ARJ
        Dim plan As New ARJ
        If _startDate.IsEmpty Then Return plan
        Dim start As Date = _startDate.Date
        Dim months As Integer = Math.Max(1, (_endDate.Date.Year - start.Year) * 12 + _endDate.Date.Month - start.Month + 1)
        Dim instalment As Decimal = Math.Round(_amount / months, 2)
        For i As Integer = 0 To months - 1
            Dim due As Date = start.AddMonths(i)
            Dim value As Decimal = If(i = months - 1, _amount - instalment * (months - 1), instalment)
            plan.Lines.InsertExistedLine(New ARJLine With {
                .Treference = _contractId, .Period = due.ToSunPeriod, .TransDate = due, .DueDate = due,
                .Descriptn = _title, .D_C = "D", .SAmount = value, .SOtherAmt = value, .ConvCode = _convCode,
                .ConvRate = 1D, .PropertyId = _propertyId, .ContractId = _contractId, .ClientId = _clientId})
        Next
        Return plan
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _contractId = dr.GetString("CONTRACT_ID").Trim
        _title = dr.GetString("TITLE").Trim
        _contrDate.Text = dr.GetString("CONTR_DATE")
        _clientId = dr.GetString("CLIENT_ID").Trim
        _propertyId = dr.GetString("PROPERTY_ID").Trim
        _emplId = dr.GetString("EMPL_ID").Trim
        _startDate.Text = dr.GetString("START_DATE")
        _endDate.Text = dr.GetString("END_DATE")
        _annualRevDate.Text = dr.GetString("ANNUAL_REV_DATE")
        _notifyDays = dr.GetInt32("NOTIFY_DAYS")
        _amount = dr.GetDecimal("AMOUNT")
        _convCode = dr.GetString("CONV_CODE").Trim
        _taxRate = dr.GetDecimal("TAX_RATE")
        _paymtTerms = dr.GetString("PAYMT_TERMS").Trim
        _signedBy = dr.GetString("SIGNED_BY").Trim
        _contrTemplate = dr.GetString("CONTR_TEMPLATE").Trim
        _dag = dr.GetString("DAG").Trim
        _notes = dr.GetString("NOTES").Trim
        _analO0 = dr.GetString("ANAL_O0").Trim
        _analO1 = dr.GetString("ANAL_O1").Trim
        _analO2 = dr.GetString("ANAL_O2").Trim
        _analO3 = dr.GetString("ANAL_O3").Trim
        _analO4 = dr.GetString("ANAL_O4").Trim
        _analO5 = dr.GetString("ANAL_O5").Trim
        _analO6 = dr.GetString("ANAL_O6").Trim
        _analO7 = dr.GetString("ANAL_O7").Trim
        _analO8 = dr.GetString("ANAL_O8").Trim
        _analO9 = dr.GetString("ANAL_O9").Trim
        _extDesc01 = dr.GetString("EXT_DESC01").Trim
        _extDesc02 = dr.GetString("EXT_DESC02").Trim
        _extDesc03 = dr.GetString("EXT_DESC03").Trim
        _extDesc04 = dr.GetString("EXT_DESC04").Trim
        _extDesc05 = dr.GetString("EXT_DESC05").Trim
        _extDesc06 = dr.GetString("EXT_DESC06").Trim
        _extDesc07 = dr.GetString("EXT_DESC07").Trim
        _extDesc08 = dr.GetString("EXT_DESC08").Trim
        _extDesc09 = dr.GetString("EXT_DESC09").Trim
        _extDesc10 = dr.GetString("EXT_DESC10").Trim
        _contrStatus = CType(dr.GetInt32("CONTR_STATUS"), CTRStatus)
    End Sub
End Class
End Namespace
