Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Read-only copy of the definition of the current ledger (LD), kept per business entity and
''' ledger until a definition is saved.
''' </summary>
<Serializable()> _
Public Class LDInfo
    Inherits ReadOnlyBase(Of LDInfo)

    Private _ledger As String = String.Empty
    Private _dtbName As String = String.Empty
    Private _currentPeriod As New SmartPeriod
    Private _maxPeriod As Integer
    Private _fromPeriod As New SmartPeriod
    Private _toPeriod As New SmartPeriod
    Private _fromDate As Helper.SmartDate
    Private _toDate As Helper.SmartDate
    Private _roughMode As String = String.Empty
    Private _baseAmountCode As String = String.Empty
    Private _balanceBy As String = String.Empty
    Private _balanceByTCode As String = String.Empty
    Private _otherAmountBalancing As String = String.Empty
    Private _convTolerance As Decimal
    Private _consolidateRate As String = String.Empty
    Private _ratioCode As String = String.Empty
    Private _forceJL As String = String.Empty
    Private _forceJS As String = String.Empty
    Private _jLFormat As String = String.Empty
    Private _sequenceND As String = String.Empty
    Private _dayBookND As String = String.Empty
    Private _discountND As String = String.Empty
    Private _paymentTermND As String = String.Empty
    Private _taxND As String = String.Empty
    Private _gpSequence As String = String.Empty
    Private _gdSequence As String = String.Empty
    Private _cdSequence As String = String.Empty
    Private _diSequence As String = String.Empty
    Private _nextAllocationReference As Integer
    Private _excludeFinalValue As String = String.Empty
    Private _extendDepnPeriodForRemainingOfTheFirstPeriod As String = String.Empty

    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    ''' <summary>Whether the ledger is defined at all.</summary>
    Public ReadOnly Property IsDefined() As Boolean
        Get
            Return _defined
        End Get
    End Property
    Private _defined As Boolean

    Public ReadOnly Property DTBName() As String
        Get
            Return _dtbName
        End Get
    End Property

    Public ReadOnly Property MaxPeriod() As Integer
        Get
            Return _maxPeriod
        End Get
    End Property

    Public ReadOnly Property FromPeriod() As String
        Get
            Return _fromPeriod.Text
        End Get
    End Property

    Public ReadOnly Property ToPeriod() As String
        Get
            Return _toPeriod.Text
        End Get
    End Property

    Public ReadOnly Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
    End Property

    Public ReadOnly Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
    End Property

    Public ReadOnly Property RoughMode() As String
        Get
            Return _roughMode
        End Get
    End Property

    Public ReadOnly Property BaseAmountCode() As String
        Get
            Return _baseAmountCode
        End Get
    End Property

    Public ReadOnly Property BalanceBy() As String
        Get
            Return _balanceBy
        End Get
    End Property

    Public ReadOnly Property BalanceByTCode() As String
        Get
            Return _balanceByTCode
        End Get
    End Property

    Public ReadOnly Property OtherAmountBalancing() As String
        Get
            Return _otherAmountBalancing
        End Get
    End Property

    Public ReadOnly Property ConvTolerance() As Decimal
        Get
            Return _convTolerance
        End Get
    End Property

    Public ReadOnly Property ConsolidateRate() As String
        Get
            Return _consolidateRate
        End Get
    End Property

    Public ReadOnly Property RatioCode() As String
        Get
            Return _ratioCode
        End Get
    End Property

    Public ReadOnly Property ForceJL() As Boolean
        Get
            Return _forceJL = "Y"
        End Get
    End Property

    Public ReadOnly Property ForceJS() As Boolean
        Get
            Return _forceJS = "Y"
        End Get
    End Property

    Public ReadOnly Property JLFormat() As String
        Get
            Return _jLFormat
        End Get
    End Property

    Public ReadOnly Property SequenceND() As String
        Get
            Return _sequenceND
        End Get
    End Property

    Public ReadOnly Property DayBookND() As String
        Get
            Return _dayBookND
        End Get
    End Property

    Public ReadOnly Property DiscountND() As String
        Get
            Return _discountND
        End Get
    End Property

    Public ReadOnly Property PaymentTermND() As String
        Get
            Return _paymentTermND
        End Get
    End Property

    Public ReadOnly Property TaxND() As String
        Get
            Return _taxND
        End Get
    End Property

    Public ReadOnly Property GpSequence() As String
        Get
            Return _gpSequence
        End Get
    End Property

    Public ReadOnly Property GdSequence() As String
        Get
            Return _gdSequence
        End Get
    End Property

    Public ReadOnly Property CdSequence() As String
        Get
            Return _cdSequence
        End Get
    End Property

    Public ReadOnly Property DiSequence() As String
        Get
            Return _diSequence
        End Get
    End Property

    Public ReadOnly Property NextAllocationReference() As Integer
        Get
            Return _nextAllocationReference
        End Get
    End Property

    Public ReadOnly Property ExcludeFinalValue() As Boolean
        Get
            Return _excludeFinalValue = "Y"
        End Get
    End Property

    Public ReadOnly Property ExtendDepnPeriodForRemainingOfTheFirstPeriod() As Boolean
        Get
            Return _extendDepnPeriodForRemainingOfTheFirstPeriod = "Y"
        End Get
    End Property

    ''' <summary>
    ''' The current period of the current ledger; the session's own (today's, when it has none)
    ''' where the ledger is not defined.
    ''' </summary>
    Public Shared ReadOnly Property CurrentPeriod() As SmartPeriod
        Get
            Dim info As LDInfo = GetLDInfo()
            If info._currentPeriod.IsEmpty Then Return SmartPeriod.CurrentPeriod
            Return SmartPeriod.SunPeriod2SmartPeriod(info._currentPeriod.DBValue)
        End Get
    End Property

    ''' <summary>The number of periods of a year of the current ledger (12 where it has none).</summary>
    Public Shared ReadOnly Property MaxNumOfPeriod() As Integer
        Get
            Dim periods As Integer = GetLDInfo()._maxPeriod
            If periods < 1 Then Return 12
            Return periods
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _ledger
    End Function

    Private Shared _cache As New Dictionary(Of String, LDInfo)
    Private Shared _lockObj As New Object

    ''' <summary>
    ''' The definition of the current ledger of the current entity; an empty one (not defined) when
    ''' the ledger has none.
    ''' </summary>
    Public Shared Function GetLDInfo() As LDInfo
        Dim key As String = Context.velvatixContext.CurrentBECode & ":" & Context.velvatixContext.CurrentLDG
        SyncLock _lockObj
            If Not _cache.ContainsKey(key) Then
                _cache(key) = DataPortal.Fetch(Of LDInfo)(New Criteria(Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentLDG))
            End If
            Return _cache(key)
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _cache.Clear()
        End SyncLock
    End Sub

    Private Sub New()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public DTB As String
        Public Ledger As String
        Public Sub New(ByVal dtb As String, ByVal ledger As String)
            Me.DTB = dtb
            Me.Ledger = ledger
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _ledger = criteria.Ledger
        Dim data As String = New RFMSCRepository(LD.VELVATIX_TB).LoadFromRepository(criteria.Ledger)
        If String.IsNullOrEmpty(data) Then Return
        _defined = True
        ReadData(XElement.Parse(data))
    End Sub

    Private Sub ReadData(ByVal data As XElement)
        _dtbName = If(data.@DTBName, String.Empty)
        _currentPeriod = SmartPeriod.SunPeriod2SmartPeriod(If(data.@CurrentPeriod, String.Empty))
        _maxPeriod = CInt(Val(If(data.@MaxPeriod, "0")))
        _fromPeriod = SmartPeriod.SunPeriod2SmartPeriod(If(data.@FromPeriod, String.Empty))
        _toPeriod = SmartPeriod.SunPeriod2SmartPeriod(If(data.@ToPeriod, String.Empty))
        _fromDate.Text = If(data.@FromDate, String.Empty)
        _toDate.Text = If(data.@ToDate, String.Empty)
        _roughMode = If(data.@RoughMode, String.Empty)
        _baseAmountCode = If(data.@BaseAmountCode, String.Empty)
        _balanceBy = If(data.@BalanceBy, String.Empty)
        _balanceByTCode = If(data.@BalanceByTCode, String.Empty)
        _otherAmountBalancing = If(data.@OtherAmountBalancing, String.Empty)
        _convTolerance = CDec(Val(If(data.@ConvTolerance, "0")))
        _consolidateRate = If(data.@ConsolidateRate, String.Empty)
        _ratioCode = If(data.@RatioCode, String.Empty)
        _forceJL = If(data.@ForceJL, String.Empty)
        _forceJS = If(data.@ForceJS, String.Empty)
        _jLFormat = If(data.@JLFormat, String.Empty)
        _sequenceND = If(data.@SequenceND, String.Empty)
        _dayBookND = If(data.@DayBookND, String.Empty)
        _discountND = If(data.@DiscountND, String.Empty)
        _paymentTermND = If(data.@PaymentTermND, String.Empty)
        _taxND = If(data.@TaxND, String.Empty)
        _gpSequence = If(data.@GpSequence, String.Empty)
        _gdSequence = If(data.@GdSequence, String.Empty)
        _cdSequence = If(data.@CdSequence, String.Empty)
        _diSequence = If(data.@DiSequence, String.Empty)
        _nextAllocationReference = CInt(Val(If(data.@NextAllocationReference, "0")))
        _excludeFinalValue = If(data.@ExcludeFinalValue, String.Empty)
        _extendDepnPeriodForRemainingOfTheFirstPeriod = If(data.@ExtendDepnPeriodForRemainingOfTheFirstPeriod, String.Empty)
    End Sub
End Class
End Namespace
