Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A conversion rate of a currency for one period and account range: the rate and its operator
''' ("*" or "/") turn an other amount into the base amount.
''' </summary>
<Serializable()> _
Public Class CV
    Inherits Csla.BusinessBase(Of CV)

#Region " Business Properties "

    Private _DTB As String
    Private _code As String = String.Empty
    Private _period As New SmartPeriod
    Private _fromAcct As String = String.Empty
    Private _toAcct As String = String.Empty
    Private _name As String = String.Empty
    Private _operator As String = String.Empty
    Private _rate As Decimal
    Private _reportingRate As Decimal
    Private _gainAcctReal As String = String.Empty
    Private _lossAcctReal As String = String.Empty
    Private _netAcctReal As String = String.Empty
    Private _gainAcctNonReal As String = String.Empty
    Private _lossAcctNonReal As String = String.Empty
    Private _netAcctNonReal As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Period() As String
        Get
            Return _period.Text
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property FromAcct() As String
        Get
            Return _fromAcct
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property ToAcct() As String
        Get
            Return _toAcct
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _name.Equals(value) Then
                _name = value
                PropertyHasChanged("Name")
            End If
        End Set
    End Property

    Public Property [Operator]() As String
        Get
            Return _operator
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _operator.Equals(value) Then
                _operator = value
                PropertyHasChanged("Operator")
            End If
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return _rate
        End Get
        Set(ByVal value As Decimal)
            If _rate <> value Then
                _rate = value
                PropertyHasChanged("Rate")
            End If
        End Set
    End Property

    Public Property ReportingRate() As Decimal
        Get
            Return _reportingRate
        End Get
        Set(ByVal value As Decimal)
            If _reportingRate <> value Then
                _reportingRate = value
                PropertyHasChanged("ReportingRate")
            End If
        End Set
    End Property

    Public Property GainAcctReal() As String
        Get
            Return _gainAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gainAcctReal.Equals(value) Then
                _gainAcctReal = value
                PropertyHasChanged("GainAcctReal")
            End If
        End Set
    End Property

    Public Property LossAcctReal() As String
        Get
            Return _lossAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lossAcctReal.Equals(value) Then
                _lossAcctReal = value
                PropertyHasChanged("LossAcctReal")
            End If
        End Set
    End Property

    Public Property NetAcctReal() As String
        Get
            Return _netAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _netAcctReal.Equals(value) Then
                _netAcctReal = value
                PropertyHasChanged("NetAcctReal")
            End If
        End Set
    End Property

    Public Property GainAcctNonReal() As String
        Get
            Return _gainAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gainAcctNonReal.Equals(value) Then
                _gainAcctNonReal = value
                PropertyHasChanged("GainAcctNonReal")
            End If
        End Set
    End Property

    Public Property LossAcctNonReal() As String
        Get
            Return _lossAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lossAcctNonReal.Equals(value) Then
                _lossAcctNonReal = value
                PropertyHasChanged("LossAcctNonReal")
            End If
        End Set
    End Property

    Public Property NetAcctNonReal() As String
        Get
            Return _netAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _netAcctNonReal.Equals(value) Then
                _netAcctNonReal = value
                PropertyHasChanged("NetAcctNonReal")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}", _code, _period.Text, _fromAcct, _toAcct)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 5))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("FromAcct", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ToAcct", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Period")
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Operator", "^[*/]$"))
        ValidationRules.AddRule(AddressOf RateIsPositive, "Rate")
    End Sub

    ''' <summary>
    ''' A rate divides or multiplies amounts, so it must be above zero.
    ''' </summary>
    Friend Shared Function RateIsPositive(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CDec(CallByName(target, e.PropertyName, CallType.Get)) > 0 Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("{0} must be greater than zero"), SatResourceProxy.ResStr(e.PropertyName))
        Return False
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankCV() As CV
        Dim item As New CV
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewCV(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As CV
        If KeyDuplicated(code, period, fromAcct, toAcct) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}:{2}:{3}", code, New SmartPeriod(period).Text, fromAcct, toAcct))
        End If
        Return DataPortal.Create(Of CV)(New Criteria(code, period, fromAcct, toAcct))
    End Function

    Public Shared Function GetCV(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As CV
        Return DataPortal.Fetch(Of CV)(New Criteria(code, period, fromAcct, toAcct))
    End Function

    Public Shared Sub DeleteCV(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String)
        DataPortal.Delete(New Criteria(code, period, fromAcct, toAcct))
        CVInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CV
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CV")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CVInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneCV(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As CV
        If KeyDuplicated(code, period, fromAcct, toAcct) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}:{2}:{3}", code, New SmartPeriod(period).Text, fromAcct, toAcct))
        End If
        Dim copy As CV = MyBase.Clone()
        copy.SetKey(New Criteria(code, period, fromAcct, toAcct))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _code = If(criteria.Code, String.Empty).Trim
        _period = SmartPeriod.SunPeriod2SmartPeriod(criteria.Period)
        _fromAcct = If(criteria.FromAcct, String.Empty).Trim
        _toAcct = If(criteria.ToAcct, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteCV drop.
    ''' </summary>
    Public Shared Function Exists(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As Boolean
        Return CVInfoList.ContainsCode(code, period, fromAcct, toAcct)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String) As Boolean
        Dim criteria As New Criteria(code, period, fromAcct, toAcct)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_CV WHERE DTB=@DTB AND CODE=@CODE AND PERIOD=@PERIOD AND FROM_ACCT=@FROM_ACCT AND TO_ACCT=@TO_ACCT</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.Parameters.AddWithValue("@PERIOD", criteria.Period)
                cm.Parameters.AddWithValue("@FROM_ACCT", If(criteria.FromAcct, String.Empty))
                cm.Parameters.AddWithValue("@TO_ACCT", If(criteria.ToAcct, String.Empty))
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CV WHERE DTB=@DTB AND CODE=@CODE AND PERIOD=@PERIOD AND FROM_ACCT=@FROM_ACCT AND TO_ACCT=@TO_ACCT</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.Parameters.AddWithValue("@PERIOD", criteria.Period)
                cm.Parameters.AddWithValue("@FROM_ACCT", If(criteria.FromAcct, String.Empty))
                cm.Parameters.AddWithValue("@TO_ACCT", If(criteria.ToAcct, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _code = dr.GetString("CODE").Trim
                        _period = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("PERIOD"))
                        _fromAcct = dr.GetString("FROM_ACCT").Trim
                        _toAcct = dr.GetString("TO_ACCT").Trim
                        _name = dr.GetString("NAME").Trim
                        _operator = dr.GetString("OPERATOR").Trim
                        _rate = dr.GetDecimal("RATE")
                        _reportingRate = dr.GetDecimal("REPORTING_RATE")
                        _gainAcctReal = dr.GetString("GAIN_ACCT_REAL").Trim
                        _lossAcctReal = dr.GetString("LOSS_ACCT_REAL").Trim
                        _netAcctReal = dr.GetString("NET_ACCT_REAL").Trim
                        _gainAcctNonReal = dr.GetString("GAIN_ACCT_NON_REAL").Trim
                        _lossAcctNonReal = dr.GetString("LOSS_ACCT_NON_REAL").Trim
                        _netAcctNonReal = dr.GetString("NET_ACCT_NON_REAL").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CV_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", _code.Trim)
                cm.Parameters.AddWithValue("@PERIOD", _period.DBValue)
                cm.Parameters.AddWithValue("@FROM_ACCT", _fromAcct.Trim)
                cm.Parameters.AddWithValue("@TO_ACCT", _toAcct.Trim)
                cm.Parameters.AddWithValue("@NAME", _name.Trim)
                cm.Parameters.AddWithValue("@OPERATOR", _operator.Trim)
                cm.Parameters.AddWithValue("@RATE", _rate)
                cm.Parameters.AddWithValue("@REPORTING_RATE", _reportingRate)
                cm.Parameters.AddWithValue("@GAIN_ACCT_REAL", _gainAcctReal.Trim)
                cm.Parameters.AddWithValue("@LOSS_ACCT_REAL", _lossAcctReal.Trim)
                cm.Parameters.AddWithValue("@NET_ACCT_REAL", _netAcctReal.Trim)
                cm.Parameters.AddWithValue("@GAIN_ACCT_NON_REAL", _gainAcctNonReal.Trim)
                cm.Parameters.AddWithValue("@LOSS_ACCT_NON_REAL", _lossAcctNonReal.Trim)
                cm.Parameters.AddWithValue("@NET_ACCT_NON_REAL", _netAcctNonReal.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_code, _period.Text, _fromAcct, _toAcct))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_CV WHERE DTB=@DTB AND CODE=@CODE AND PERIOD=@PERIOD AND FROM_ACCT=@FROM_ACCT AND TO_ACCT=@TO_ACCT</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.Parameters.AddWithValue("@PERIOD", criteria.Period)
                cm.Parameters.AddWithValue("@FROM_ACCT", If(criteria.FromAcct, String.Empty))
                cm.Parameters.AddWithValue("@TO_ACCT", If(criteria.ToAcct, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Code As String
        Public Period As Integer
        Public FromAcct As String
        Public ToAcct As String
        Public Sub New(ByVal code As String, ByVal period As String, ByVal fromAcct As String, ByVal toAcct As String)
            Me.Code = code
            Me.Period = New SmartPeriod(period).DBValue
            Me.FromAcct = fromAcct
            Me.ToAcct = toAcct
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one CV row, an item of CVInfoList.
''' </summary>
<Serializable()> _
Public Class CVInfo
    Inherits ReadOnlyBase(Of CVInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _period As New SmartPeriod
    Private _fromAcct As String = String.Empty
    Private _toAcct As String = String.Empty
    Private _name As String = String.Empty
    Private _operator As String = String.Empty
    Private _rate As Decimal
    Private _reportingRate As Decimal
    Private _gainAcctReal As String = String.Empty
    Private _lossAcctReal As String = String.Empty
    Private _netAcctReal As String = String.Empty
    Private _gainAcctNonReal As String = String.Empty
    Private _lossAcctNonReal As String = String.Empty
    Private _netAcctNonReal As String = String.Empty

    Public ReadOnly Property Period() As String
        Get
            Return _period.Text
        End Get
    End Property

    Public ReadOnly Property FromAcct() As String
        Get
            Return _fromAcct
        End Get
    End Property

    Public ReadOnly Property ToAcct() As String
        Get
            Return _toAcct
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property [Operator]() As String
        Get
            Return _operator
        End Get
    End Property

    Public ReadOnly Property Rate() As Decimal
        Get
            Return _rate
        End Get
    End Property

    Public ReadOnly Property ReportingRate() As Decimal
        Get
            Return _reportingRate
        End Get
    End Property

    Public ReadOnly Property GainAcctReal() As String
        Get
            Return _gainAcctReal
        End Get
    End Property

    Public ReadOnly Property LossAcctReal() As String
        Get
            Return _lossAcctReal
        End Get
    End Property

    Public ReadOnly Property NetAcctReal() As String
        Get
            Return _netAcctReal
        End Get
    End Property

    Public ReadOnly Property GainAcctNonReal() As String
        Get
            Return _gainAcctNonReal
        End Get
    End Property

    Public ReadOnly Property LossAcctNonReal() As String
        Get
            Return _lossAcctNonReal
        End Get
    End Property

    Public ReadOnly Property NetAcctNonReal() As String
        Get
            Return _netAcctNonReal
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _name
        End Get
    End Property

    ''' <summary>
    ''' The base amount of an other amount at this rate: multiplied, or divided when the operator
    ''' is "/".
    ''' </summary>
    Public Function ToBase(ByVal otherAmt As Decimal) As Decimal
        If _operator = "/" Then Return otherAmt / _rate
        Return otherAmt * _rate
    End Function

    ''' <summary>Whether the account lies in the range; an empty bound leaves that side open.</summary>
    Friend Function Covers(ByVal accntCode As String) As Boolean
        If _fromAcct.Length > 0 AndAlso String.CompareOrdinal(accntCode, _fromAcct) < 0 Then Return False
        If _toAcct.Length > 0 AndAlso String.CompareOrdinal(accntCode, _toAcct) > 0 Then Return False
        Return True
    End Function

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CVInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}", _code, _period.Text, _fromAcct, _toAcct)
    End Function

    Friend Shared Function GetCVInfo(ByVal dr As SafeDataReader) As CVInfo
        Return New CVInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyCVInfo() As CVInfo
        Return New CVInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").Trim
        _period = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("PERIOD"))
        _fromAcct = dr.GetString("FROM_ACCT").Trim
        _toAcct = dr.GetString("TO_ACCT").Trim
        _name = dr.GetString("NAME").Trim
        _operator = dr.GetString("OPERATOR").Trim
        _rate = dr.GetDecimal("RATE")
        _reportingRate = dr.GetDecimal("REPORTING_RATE")
        _gainAcctReal = dr.GetString("GAIN_ACCT_REAL").Trim
        _lossAcctReal = dr.GetString("LOSS_ACCT_REAL").Trim
        _netAcctReal = dr.GetString("NET_ACCT_REAL").Trim
        _gainAcctNonReal = dr.GetString("GAIN_ACCT_NON_REAL").Trim
        _lossAcctNonReal = dr.GetString("LOSS_ACCT_NON_REAL").Trim
        _netAcctNonReal = dr.GetString("NET_ACCT_NON_REAL").Trim
    End Sub
End Class

End Namespace
