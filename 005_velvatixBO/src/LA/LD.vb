Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The definition of a ledger of the business entity: its current and open periods and dates,
''' the number of periods of a year, how journals balance and post (rough mode), and the codes of
''' the sequences, analysis dimensions and layouts the ledger uses. Stored in velvatix_RFMSC under
''' table code LDG (RFMSC_TB.LA_LedgerDefinition), keyed by the ledger code, its values as the
''' attributes of one element in PSM_DATA. The shared factories work on the current ledger.
''' </summary>
<Serializable()> _
Public Class LD
    Inherits Csla.BusinessBase(Of LD)

#Region " Business Properties "

    Private _DTB As String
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

    <DataObjectField(True, False)> _
    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    Public Property DTBName() As String
        Get
            Return _dtbName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dtbName.Equals(value) Then
                _dtbName = value
                PropertyHasChanged("DTBName")
            End If
        End Set
    End Property

    Public Property CurrentPeriod() As String
        Get
            Return _currentPeriod.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _currentPeriod.Text.Equals(value) Then
                _currentPeriod.Text = value
                PropertyHasChanged("CurrentPeriod")
            End If
        End Set
    End Property

    Public Property MaxPeriod() As Integer
        Get
            Return _maxPeriod
        End Get
        Set(ByVal value As Integer)
            If _maxPeriod <> value Then
                _maxPeriod = value
                PropertyHasChanged("MaxPeriod")
            End If
        End Set
    End Property

    Public Property FromPeriod() As String
        Get
            Return _fromPeriod.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fromPeriod.Text.Equals(value) Then
                _fromPeriod.Text = value
                PropertyHasChanged("FromPeriod")
            End If
        End Set
    End Property

    Public Property ToPeriod() As String
        Get
            Return _toPeriod.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toPeriod.Text.Equals(value) Then
                _toPeriod.Text = value
                PropertyHasChanged("ToPeriod")
            End If
        End Set
    End Property

    Public Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fromDate.Text.Equals(value) Then
                _fromDate.Text = value
                PropertyHasChanged("FromDate")
            End If
        End Set
    End Property

    Public Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toDate.Text.Equals(value) Then
                _toDate.Text = value
                PropertyHasChanged("ToDate")
            End If
        End Set
    End Property

    Public Property RoughMode() As String
        Get
            Return _roughMode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _roughMode.Equals(value) Then
                _roughMode = value
                PropertyHasChanged("RoughMode")
            End If
        End Set
    End Property

    Public Property BaseAmountCode() As String
        Get
            Return _baseAmountCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _baseAmountCode.Equals(value) Then
                _baseAmountCode = value
                PropertyHasChanged("BaseAmountCode")
            End If
        End Set
    End Property

    Public Property BalanceBy() As String
        Get
            Return _balanceBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _balanceBy.Equals(value) Then
                _balanceBy = value
                PropertyHasChanged("BalanceBy")
            End If
        End Set
    End Property

    Public Property BalanceByTCode() As String
        Get
            Return _balanceByTCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _balanceByTCode.Equals(value) Then
                _balanceByTCode = value
                PropertyHasChanged("BalanceByTCode")
            End If
        End Set
    End Property

    Public Property OtherAmountBalancing() As String
        Get
            Return _otherAmountBalancing
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _otherAmountBalancing.Equals(value) Then
                _otherAmountBalancing = value
                PropertyHasChanged("OtherAmountBalancing")
            End If
        End Set
    End Property

    Public Property ConvTolerance() As Decimal
        Get
            Return _convTolerance
        End Get
        Set(ByVal value As Decimal)
            If _convTolerance <> value Then
                _convTolerance = value
                PropertyHasChanged("ConvTolerance")
            End If
        End Set
    End Property

    Public Property ConsolidateRate() As String
        Get
            Return _consolidateRate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _consolidateRate.Equals(value) Then
                _consolidateRate = value
                PropertyHasChanged("ConsolidateRate")
            End If
        End Set
    End Property

    Public Property RatioCode() As String
        Get
            Return _ratioCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ratioCode.Equals(value) Then
                _ratioCode = value
                PropertyHasChanged("RatioCode")
            End If
        End Set
    End Property

    Public Property ForceJL() As Boolean
        Get
            Return _forceJL = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_forceJL = "Y") <> value Then
                If value Then _forceJL = "Y" Else _forceJL = String.Empty
                PropertyHasChanged("ForceJL")
            End If
        End Set
    End Property

    Public Property ForceJS() As Boolean
        Get
            Return _forceJS = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_forceJS = "Y") <> value Then
                If value Then _forceJS = "Y" Else _forceJS = String.Empty
                PropertyHasChanged("ForceJS")
            End If
        End Set
    End Property

    Public Property JLFormat() As String
        Get
            Return _jLFormat
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _jLFormat.Equals(value) Then
                _jLFormat = value
                PropertyHasChanged("JLFormat")
            End If
        End Set
    End Property

    Public Property SequenceND() As String
        Get
            Return _sequenceND
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sequenceND.Equals(value) Then
                _sequenceND = value
                PropertyHasChanged("SequenceND")
            End If
        End Set
    End Property

    Public Property DayBookND() As String
        Get
            Return _dayBookND
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dayBookND.Equals(value) Then
                _dayBookND = value
                PropertyHasChanged("DayBookND")
            End If
        End Set
    End Property

    Public Property DiscountND() As String
        Get
            Return _discountND
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _discountND.Equals(value) Then
                _discountND = value
                PropertyHasChanged("DiscountND")
            End If
        End Set
    End Property

    Public Property PaymentTermND() As String
        Get
            Return _paymentTermND
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _paymentTermND.Equals(value) Then
                _paymentTermND = value
                PropertyHasChanged("PaymentTermND")
            End If
        End Set
    End Property

    Public Property TaxND() As String
        Get
            Return _taxND
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _taxND.Equals(value) Then
                _taxND = value
                PropertyHasChanged("TaxND")
            End If
        End Set
    End Property

    Public Property GpSequence() As String
        Get
            Return _gpSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gpSequence.Equals(value) Then
                _gpSequence = value
                PropertyHasChanged("GpSequence")
            End If
        End Set
    End Property

    Public Property GdSequence() As String
        Get
            Return _gdSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gdSequence.Equals(value) Then
                _gdSequence = value
                PropertyHasChanged("GdSequence")
            End If
        End Set
    End Property

    Public Property CdSequence() As String
        Get
            Return _cdSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cdSequence.Equals(value) Then
                _cdSequence = value
                PropertyHasChanged("CdSequence")
            End If
        End Set
    End Property

    Public Property DiSequence() As String
        Get
            Return _diSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _diSequence.Equals(value) Then
                _diSequence = value
                PropertyHasChanged("DiSequence")
            End If
        End Set
    End Property

    Public Property NextAllocationReference() As Integer
        Get
            Return _nextAllocationReference
        End Get
        Set(ByVal value As Integer)
            If _nextAllocationReference <> value Then
                _nextAllocationReference = value
                PropertyHasChanged("NextAllocationReference")
            End If
        End Set
    End Property

    Public Property ExcludeFinalValue() As Boolean
        Get
            Return _excludeFinalValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_excludeFinalValue = "Y") <> value Then
                If value Then _excludeFinalValue = "Y" Else _excludeFinalValue = String.Empty
                PropertyHasChanged("ExcludeFinalValue")
            End If
        End Set
    End Property

    Public Property ExtendDepnPeriodForRemainingOfTheFirstPeriod() As Boolean
        Get
            Return _extendDepnPeriodForRemainingOfTheFirstPeriod = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_extendDepnPeriodForRemainingOfTheFirstPeriod = "Y") <> value Then
                If value Then _extendDepnPeriodForRemainingOfTheFirstPeriod = "Y" Else _extendDepnPeriodForRemainingOfTheFirstPeriod = String.Empty
                PropertyHasChanged("ExtendDepnPeriodForRemainingOfTheFirstPeriod")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _ledger
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CurrentPeriod")
        ValidationRules.AddRule(AddressOf PeriodsFitTheYear, "MaxPeriod")
        ValidationRules.AddRule(AddressOf PeriodsFitTheYear, "CurrentPeriod")
        ValidationRules.AddRule(AddressOf OpenRangeIsOrdered, "ToPeriod")
        ValidationRules.AddRule(AddressOf OpenRangeIsOrdered, "ToDate")
        ValidationRules.AddDependantProperty("MaxPeriod", "CurrentPeriod", True)
        ValidationRules.AddDependantProperty("FromPeriod", "ToPeriod", True)
        ValidationRules.AddDependantProperty("FromDate", "ToDate", True)
        ' Rough mode: empty or 0 posts in full only, 1 posts rough only, 2 offers both.
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("RoughMode", "^[012]?$"))
        ' Journals balance as a whole (empty or J), or by transaction reference (T), period (P) or
        ' transaction date (D); and within each value of one analysis T0 to T9 when one is named.
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("BalanceBy", "^[JTPD]?$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("BalanceByTCode", "^(T[0-9])?$"))
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "BaseAmountCode")
    End Sub

    ''' <summary>
    ''' A year has 1 to 999 periods, and the current period is one of them.
    ''' </summary>
    Private Shared Function PeriodsFitTheYear(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim ledger As LD = CType(target, LD)
        If ledger._maxPeriod < 1 OrElse ledger._maxPeriod > 999 Then
            e.Description = String.Format(SatResourceProxy.ResStr("{0} must be between {1} and {2}"), SatResourceProxy.ResStr("MaxPeriod"), 1, 999)
            Return e.PropertyName <> "MaxPeriod"
        End If
        If ledger._currentPeriod.Period > ledger._maxPeriod Then
            e.Description = String.Format(SatResourceProxy.ResStr("A year of ledger {0} has {1} periods"), ledger._ledger, ledger._maxPeriod)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The open periods and dates, where both ends are given, do not end before they start.
    ''' </summary>
    Private Shared Function OpenRangeIsOrdered(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim ledger As LD = CType(target, LD)
        Dim ordered As Boolean
        If e.PropertyName = "ToPeriod" Then
            ordered = ledger._fromPeriod.IsEmpty OrElse ledger._toPeriod.IsEmpty OrElse ledger._fromPeriod <= ledger._toPeriod
        Else
            ordered = ledger._fromDate.IsEmpty OrElse ledger._toDate.IsEmpty OrElse ledger._fromDate <= ledger._toDate
        End If
        If Not ordered Then e.Description = String.Format(SatResourceProxy.ResStr("ERRORCOMPARE"), SatResourceProxy.ResStr(e.PropertyName))
        Return ordered
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' The definition of the current ledger, new: twelve periods a year, the current period that
    ''' of today. Refused when the ledger is defined already.
    ''' </summary>
    Public Shared Function NewLD() As LD
        If Exists() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), Context.velvatixContext.CurrentLDG)
        End If
        Return DataPortal.Create(Of LD)(New Criteria(Context.velvatixContext.CurrentLDG))
    End Function

    ''' <summary>The definition of the current ledger; new and empty when it is not defined.</summary>
    Public Shared Function GetLD() As LD
        Return DataPortal.Fetch(Of LD)(New Criteria(Context.velvatixContext.CurrentLDG))
    End Function

    Public Shared Function Exists() As Boolean
        Return New RFMSCRepository(VELVATIX_TB).DataExists(Context.velvatixContext.CurrentLDG)
    End Function

    ''' <summary>
    ''' Moves the current ledger to a new current period ("2024004", "4/2024", "+1" ...), saves it
    ''' and puts it into the session. When the year changes, the sequences of the ledger that reset
    ''' themselves start again at 1.
    ''' </summary>
    Public Shared Sub NewPeriod(ByVal period As String)
        Dim target As SmartPeriod = SmartPeriod.StringToPeriod(period)
        If target.IsEmpty Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("ERRORPERIOD"))
        Dim ledger As LD = GetLD()
        If ledger.IsNew Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("LD"), ledger._ledger)
        End If
        Dim previousYear As Integer = ledger._currentPeriod.Year
        ledger.CurrentPeriod = target.Text
        ledger.Save()
        If target.Year <> previousYear Then
            For Each sequence As SNInfo In SNInfoList.GetSNInfoList
                If sequence.Ledger = ledger._ledger AndAlso sequence.AutoReset Then
                    Dim restarted As SN = SN.GetSN(sequence.Code, sequence.Ledger)
                    If restarted.NextNumber <> 1 Then
                        restarted.NextNumber = 1
                        restarted.Save()
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refuses an unchanged or invalid definition. After the save the cached definition and ledger
    ''' names are dropped, and the session takes the current period and period count of its own
    ''' ledger.
    ''' </summary>
    Public Overrides Function Save() As LD
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        LDInfo.InvalidateCache()
        BDInfoList.InvalidateCache()
        If _DTB = Context.velvatixContext.CurrentBECode AndAlso _ledger = Context.velvatixContext.CurrentLDG Then BD.PutPeriodsIntoContext()
    End Function

#End Region

#Region " Data Access "

    Friend Const VELVATIX_TB As String = RFMSC_TB.LA_LedgerDefinition

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ledger = criteria.Ledger
        _maxPeriod = 12
        _currentPeriod = New SmartPeriod(Today.ToSunPeriod)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _ledger = criteria.Ledger
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS</Script>.Value.Trim
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", _ledger)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A ledger not defined yet comes back new, with only its code.
                    If dr.Read() Then
                        ReadData(XElement.Parse(dr.GetString("PSM_DATA")))
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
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

    Friend Function ToXElement() As XElement
        Return <ld
                 DTBName=<%= _dtbName %>
                 CurrentPeriod=<%= CStr(_currentPeriod.DBValue) %>
                 MaxPeriod=<%= _maxPeriod.ToString(Globalization.CultureInfo.InvariantCulture) %>
                 FromPeriod=<%= CStr(_fromPeriod.DBValue) %>
                 ToPeriod=<%= CStr(_toPeriod.DBValue) %>
                 FromDate=<%= CStr(_fromDate.DBValue) %>
                 ToDate=<%= CStr(_toDate.DBValue) %>
                 RoughMode=<%= _roughMode %>
                 BaseAmountCode=<%= _baseAmountCode %>
                 BalanceBy=<%= _balanceBy %>
                 BalanceByTCode=<%= _balanceByTCode %>
                 OtherAmountBalancing=<%= _otherAmountBalancing %>
                 ConvTolerance=<%= _convTolerance.ToString(Globalization.CultureInfo.InvariantCulture) %>
                 ConsolidateRate=<%= _consolidateRate %>
                 RatioCode=<%= _ratioCode %>
                 ForceJL=<%= _forceJL %>
                 ForceJS=<%= _forceJS %>
                 JLFormat=<%= _jLFormat %>
                 SequenceND=<%= _sequenceND %>
                 DayBookND=<%= _dayBookND %>
                 DiscountND=<%= _discountND %>
                 PaymentTermND=<%= _paymentTermND %>
                 TaxND=<%= _taxND %>
                 GpSequence=<%= _gpSequence %>
                 GdSequence=<%= _gdSequence %>
                 CdSequence=<%= _cdSequence %>
                 DiSequence=<%= _diSequence %>
                 NextAllocationReference=<%= _nextAllocationReference.ToString(Globalization.CultureInfo.InvariantCulture) %>
                 ExcludeFinalValue=<%= _excludeFinalValue %>
                 ExtendDepnPeriodForRemainingOfTheFirstPeriod=<%= _extendDepnPeriodForRemainingOfTheFirstPeriod %>
               />
    End Function

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", _ledger)
                cm.Parameters.AddWithValue("@LOOKUP", _dtbName.Trim)
                cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
                cm.Parameters.AddWithValue("@PSM_DATA", ToXElement.ToString)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Ledger As String
        Public Sub New(ByVal ledger As String)
            Me.Ledger = If(ledger, String.Empty).Trim
        End Sub
    End Class

#End Region

End Class
End Namespace
