Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' An account of the chart of accounts. Its type (T, C and D carry address, payment and
''' discount terms), its currency and the transaction analysis (T0 to T9) each of its journal
''' lines needs.
''' </summary>
<Serializable()> _
Public Class CA
    Inherits Csla.BusinessBase(Of CA)

#Region " Business Properties "

    Private _DTB As String
    Private _accntCode As String = String.Empty
    Private _accntName As String = String.Empty
    Private _lookup As String = String.Empty
    Private _accntType As String = String.Empty
    Private _balnceOpn As String = String.Empty
    Private _suspend As String = String.Empty
    Private _convCode As String = String.Empty
    Private _convCntrl As String = String.Empty
    Private _dataAccessGroup As String = String.Empty
    Private _addCode As String = String.Empty
    Private _defBankCode As String = String.Empty
    Private _paymntTrm As String = String.Empty
    Private _paymntDay As Integer
    Private _discDays As Integer
    Private _discount As Decimal
    Private _discDays2 As Integer
    Private _discount2 As Decimal
    Private _taxCode As String = String.Empty
    Private _transPres As String = String.Empty
    Private _esrTemplate As String = String.Empty
    Private _lastTrans As Helper.SmartDate
    Private _analA0 As String = String.Empty
    Private _analA1 As String = String.Empty
    Private _analA2 As String = String.Empty
    Private _analA3 As String = String.Empty
    Private _analA4 As String = String.Empty
    Private _analA5 As String = String.Empty
    Private _analA6 As String = String.Empty
    Private _analA7 As String = String.Empty
    Private _analA8 As String = String.Empty
    Private _analA9 As String = String.Empty
    Private _requiredT0 As String = String.Empty
    Private _requiredT1 As String = String.Empty
    Private _requiredT2 As String = String.Empty
    Private _requiredT3 As String = String.Empty
    Private _requiredT4 As String = String.Empty
    Private _requiredT5 As String = String.Empty
    Private _requiredT6 As String = String.Empty
    Private _requiredT7 As String = String.Empty
    Private _requiredT8 As String = String.Empty
    Private _requiredT9 As String = String.Empty
    Private _comments As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public Property AccntName() As String
        Get
            Return _accntName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntName.Equals(value) Then
                _accntName = value
                PropertyHasChanged("AccntName")
            End If
        End Set
    End Property

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property AccntType() As String
        Get
            Return _accntType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntType.Equals(value) Then
                _accntType = value
                PropertyHasChanged("AccntType")
            End If
        End Set
    End Property

    Public Property BalnceOpn() As String
        Get
            Return _balnceOpn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _balnceOpn.Equals(value) Then
                _balnceOpn = value
                PropertyHasChanged("BalnceOpn")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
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

    Public Property ConvCntrl() As Boolean
        Get
            Return _convCntrl = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_convCntrl = "Y") <> value Then
                If value Then _convCntrl = "Y" Else _convCntrl = String.Empty
                PropertyHasChanged("ConvCntrl")
            End If
        End Set
    End Property

    Public Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dataAccessGroup.Equals(value) Then
                _dataAccessGroup = value
                PropertyHasChanged("DataAccessGroup")
            End If
        End Set
    End Property

    Public Property AddCode() As String
        Get
            Return _addCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _addCode.Equals(value) Then
                _addCode = value
                PropertyHasChanged("AddCode")
            End If
        End Set
    End Property

    Public Property DefBankCode() As String
        Get
            Return _defBankCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _defBankCode.Equals(value) Then
                _defBankCode = value
                PropertyHasChanged("DefBankCode")
            End If
        End Set
    End Property

    Public Property PaymntTrm() As String
        Get
            Return _paymntTrm
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _paymntTrm.Equals(value) Then
                _paymntTrm = value
                PropertyHasChanged("PaymntTrm")
            End If
        End Set
    End Property

    Public Property PaymntDay() As Integer
        Get
            Return _paymntDay
        End Get
        Set(ByVal value As Integer)
            If _paymntDay <> value Then
                _paymntDay = value
                PropertyHasChanged("PaymntDay")
            End If
        End Set
    End Property

    Public Property DiscDays() As Integer
        Get
            Return _discDays
        End Get
        Set(ByVal value As Integer)
            If _discDays <> value Then
                _discDays = value
                PropertyHasChanged("DiscDays")
            End If
        End Set
    End Property

    Public Property Discount() As Decimal
        Get
            Return _discount
        End Get
        Set(ByVal value As Decimal)
            If _discount <> value Then
                _discount = value
                PropertyHasChanged("Discount")
            End If
        End Set
    End Property

    Public Property DiscDays2() As Integer
        Get
            Return _discDays2
        End Get
        Set(ByVal value As Integer)
            If _discDays2 <> value Then
                _discDays2 = value
                PropertyHasChanged("DiscDays2")
            End If
        End Set
    End Property

    Public Property Discount2() As Decimal
        Get
            Return _discount2
        End Get
        Set(ByVal value As Decimal)
            If _discount2 <> value Then
                _discount2 = value
                PropertyHasChanged("Discount2")
            End If
        End Set
    End Property

    Public Property TaxCode() As String
        Get
            Return _taxCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _taxCode.Equals(value) Then
                _taxCode = value
                PropertyHasChanged("TaxCode")
            End If
        End Set
    End Property

    Public Property TransPres() As String
        Get
            Return _transPres
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transPres.Equals(value) Then
                _transPres = value
                PropertyHasChanged("TransPres")
            End If
        End Set
    End Property

    Public Property EsrTemplate() As String
        Get
            Return _esrTemplate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _esrTemplate.Equals(value) Then
                _esrTemplate = value
                PropertyHasChanged("EsrTemplate")
            End If
        End Set
    End Property

    Public Property LastTrans() As String
        Get
            Return _lastTrans.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastTrans.Text.Equals(value) Then
                _lastTrans.Text = value
                PropertyHasChanged("LastTrans")
            End If
        End Set
    End Property

    Public Property AnalA0() As String
        Get
            Return _analA0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA0.Equals(value) Then
                _analA0 = value
                PropertyHasChanged("AnalA0")
            End If
        End Set
    End Property

    Public Property AnalA1() As String
        Get
            Return _analA1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA1.Equals(value) Then
                _analA1 = value
                PropertyHasChanged("AnalA1")
            End If
        End Set
    End Property

    Public Property AnalA2() As String
        Get
            Return _analA2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA2.Equals(value) Then
                _analA2 = value
                PropertyHasChanged("AnalA2")
            End If
        End Set
    End Property

    Public Property AnalA3() As String
        Get
            Return _analA3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA3.Equals(value) Then
                _analA3 = value
                PropertyHasChanged("AnalA3")
            End If
        End Set
    End Property

    Public Property AnalA4() As String
        Get
            Return _analA4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA4.Equals(value) Then
                _analA4 = value
                PropertyHasChanged("AnalA4")
            End If
        End Set
    End Property

    Public Property AnalA5() As String
        Get
            Return _analA5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA5.Equals(value) Then
                _analA5 = value
                PropertyHasChanged("AnalA5")
            End If
        End Set
    End Property

    Public Property AnalA6() As String
        Get
            Return _analA6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA6.Equals(value) Then
                _analA6 = value
                PropertyHasChanged("AnalA6")
            End If
        End Set
    End Property

    Public Property AnalA7() As String
        Get
            Return _analA7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA7.Equals(value) Then
                _analA7 = value
                PropertyHasChanged("AnalA7")
            End If
        End Set
    End Property

    Public Property AnalA8() As String
        Get
            Return _analA8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA8.Equals(value) Then
                _analA8 = value
                PropertyHasChanged("AnalA8")
            End If
        End Set
    End Property

    Public Property AnalA9() As String
        Get
            Return _analA9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analA9.Equals(value) Then
                _analA9 = value
                PropertyHasChanged("AnalA9")
            End If
        End Set
    End Property

    Public Property RequiredT0() As String
        Get
            Return _requiredT0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT0.Equals(value) Then
                _requiredT0 = value
                PropertyHasChanged("RequiredT0")
            End If
        End Set
    End Property

    Public Property RequiredT1() As String
        Get
            Return _requiredT1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT1.Equals(value) Then
                _requiredT1 = value
                PropertyHasChanged("RequiredT1")
            End If
        End Set
    End Property

    Public Property RequiredT2() As String
        Get
            Return _requiredT2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT2.Equals(value) Then
                _requiredT2 = value
                PropertyHasChanged("RequiredT2")
            End If
        End Set
    End Property

    Public Property RequiredT3() As String
        Get
            Return _requiredT3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT3.Equals(value) Then
                _requiredT3 = value
                PropertyHasChanged("RequiredT3")
            End If
        End Set
    End Property

    Public Property RequiredT4() As String
        Get
            Return _requiredT4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT4.Equals(value) Then
                _requiredT4 = value
                PropertyHasChanged("RequiredT4")
            End If
        End Set
    End Property

    Public Property RequiredT5() As String
        Get
            Return _requiredT5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT5.Equals(value) Then
                _requiredT5 = value
                PropertyHasChanged("RequiredT5")
            End If
        End Set
    End Property

    Public Property RequiredT6() As String
        Get
            Return _requiredT6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT6.Equals(value) Then
                _requiredT6 = value
                PropertyHasChanged("RequiredT6")
            End If
        End Set
    End Property

    Public Property RequiredT7() As String
        Get
            Return _requiredT7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT7.Equals(value) Then
                _requiredT7 = value
                PropertyHasChanged("RequiredT7")
            End If
        End Set
    End Property

    Public Property RequiredT8() As String
        Get
            Return _requiredT8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT8.Equals(value) Then
                _requiredT8 = value
                PropertyHasChanged("RequiredT8")
            End If
        End Set
    End Property

    Public Property RequiredT9() As String
        Get
            Return _requiredT9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _requiredT9.Equals(value) Then
                _requiredT9 = value
                PropertyHasChanged("RequiredT9")
            End If
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return _comments
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments.Equals(value) Then
                _comments = value
                PropertyHasChanged("Comments")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _accntCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AccntCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntName")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntType")
        ' The conversion code, when given, is a currency of CN.
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "ConvCode")
        ' Account analysis A0 to A9 takes live codes of the dimensions of the same name.
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalA" & i, "A" & i))
        Next
    End Sub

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
    Public Shared Function BlankCA() As CA
        Dim item As New CA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewCA(ByVal accntCode As String) As CA
        If KeyDuplicated(accntCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), accntCode)
        End If
        Return DataPortal.Create(Of CA)(New Criteria(accntCode))
    End Function

    Public Shared Function GetCA(ByVal accntCode As String) As CA
        Return DataPortal.Fetch(Of CA)(New Criteria(accntCode))
    End Function

    Public Shared Sub DeleteCA(ByVal accntCode As String)
        DataPortal.Delete(New Criteria(accntCode))
        CAInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CA
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CA")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CAInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneCA(ByVal accntCode As String) As CA
        If KeyDuplicated(accntCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), accntCode)
        End If
        Dim copy As CA = MyBase.Clone()
        copy.SetKey(New Criteria(accntCode))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _accntCode = If(criteria.AccntCode, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteCA drop.
    ''' </summary>
    Public Shared Function Exists(ByVal accntCode As String) As Boolean
        Return CAInfoList.ContainsCode(accntCode)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal accntCode As String) As Boolean
        Dim criteria As New Criteria(accntCode)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_CA WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CA WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _accntName = dr.GetString("ACCNT_NAME").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _accntType = dr.GetString("ACCNT_TYPE").Trim
                        _balnceOpn = dr.GetString("BALNCE_OPN").Trim
                        _suspend = dr.GetString("SUSPEND").Trim
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _convCntrl = dr.GetString("CONV_CNTRL").Trim
                        _dataAccessGroup = dr.GetString("DATA_ACCESS_GROUP").Trim
                        _addCode = dr.GetString("ADD_CODE").Trim
                        _defBankCode = dr.GetString("DEF_BANK_CODE").Trim
                        _paymntTrm = dr.GetString("PAYMNT_TRM").Trim
                        _paymntDay = dr.GetInt32("PAYMNT_DAY")
                        _discDays = dr.GetInt32("DISC_DAYS")
                        _discount = dr.GetDecimal("DISCOUNT")
                        _discDays2 = dr.GetInt32("DISC_DAYS2")
                        _discount2 = dr.GetDecimal("DISCOUNT2")
                        _taxCode = dr.GetString("TAX_CODE").Trim
                        _transPres = dr.GetString("TRANS_PRES").Trim
                        _esrTemplate = dr.GetString("ESR_TEMPLATE").Trim
                        _lastTrans.Text = dr.GetString("LAST_TRANS")
                        _analA0 = dr.GetString("ANAL_A0").Trim
                        _analA1 = dr.GetString("ANAL_A1").Trim
                        _analA2 = dr.GetString("ANAL_A2").Trim
                        _analA3 = dr.GetString("ANAL_A3").Trim
                        _analA4 = dr.GetString("ANAL_A4").Trim
                        _analA5 = dr.GetString("ANAL_A5").Trim
                        _analA6 = dr.GetString("ANAL_A6").Trim
                        _analA7 = dr.GetString("ANAL_A7").Trim
                        _analA8 = dr.GetString("ANAL_A8").Trim
                        _analA9 = dr.GetString("ANAL_A9").Trim
                        _requiredT0 = dr.GetString("REQUIRED_T0").Trim
                        _requiredT1 = dr.GetString("REQUIRED_T1").Trim
                        _requiredT2 = dr.GetString("REQUIRED_T2").Trim
                        _requiredT3 = dr.GetString("REQUIRED_T3").Trim
                        _requiredT4 = dr.GetString("REQUIRED_T4").Trim
                        _requiredT5 = dr.GetString("REQUIRED_T5").Trim
                        _requiredT6 = dr.GetString("REQUIRED_T6").Trim
                        _requiredT7 = dr.GetString("REQUIRED_T7").Trim
                        _requiredT8 = dr.GetString("REQUIRED_T8").Trim
                        _requiredT9 = dr.GetString("REQUIRED_T9").Trim
                        _comments = dr.GetString("COMMENTS").Trim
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
                cm.CommandText = "velvatix_CA_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ACCNT_NAME", _accntName.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@ACCNT_TYPE", _accntType.Trim)
                cm.Parameters.AddWithValue("@BALNCE_OPN", _balnceOpn.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_CNTRL", _convCntrl)
                cm.Parameters.AddWithValue("@DATA_ACCESS_GROUP", _dataAccessGroup.Trim)
                cm.Parameters.AddWithValue("@ADD_CODE", _addCode.Trim)
                cm.Parameters.AddWithValue("@DEF_BANK_CODE", _defBankCode.Trim)
                cm.Parameters.AddWithValue("@PAYMNT_TRM", _paymntTrm.Trim)
                cm.Parameters.AddWithValue("@PAYMNT_DAY", _paymntDay)
                cm.Parameters.AddWithValue("@DISC_DAYS", _discDays)
                cm.Parameters.AddWithValue("@DISCOUNT", _discount)
                cm.Parameters.AddWithValue("@DISC_DAYS2", _discDays2)
                cm.Parameters.AddWithValue("@DISCOUNT2", _discount2)
                cm.Parameters.AddWithValue("@TAX_CODE", _taxCode.Trim)
                cm.Parameters.AddWithValue("@TRANS_PRES", _transPres.Trim)
                cm.Parameters.AddWithValue("@ESR_TEMPLATE", _esrTemplate.Trim)
                cm.Parameters.AddWithValue("@LAST_TRANS", _lastTrans.DBValue)
                cm.Parameters.AddWithValue("@ANAL_A0", _analA0.Trim)
                cm.Parameters.AddWithValue("@ANAL_A1", _analA1.Trim)
                cm.Parameters.AddWithValue("@ANAL_A2", _analA2.Trim)
                cm.Parameters.AddWithValue("@ANAL_A3", _analA3.Trim)
                cm.Parameters.AddWithValue("@ANAL_A4", _analA4.Trim)
                cm.Parameters.AddWithValue("@ANAL_A5", _analA5.Trim)
                cm.Parameters.AddWithValue("@ANAL_A6", _analA6.Trim)
                cm.Parameters.AddWithValue("@ANAL_A7", _analA7.Trim)
                cm.Parameters.AddWithValue("@ANAL_A8", _analA8.Trim)
                cm.Parameters.AddWithValue("@ANAL_A9", _analA9.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T0", _requiredT0.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T1", _requiredT1.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T2", _requiredT2.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T3", _requiredT3.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T4", _requiredT4.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T5", _requiredT5.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T6", _requiredT6.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T7", _requiredT7.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T8", _requiredT8.Trim)
                cm.Parameters.AddWithValue("@REQUIRED_T9", _requiredT9.Trim)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_accntCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_CA WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public AccntCode As String
        Public Sub New(ByVal accntCode As String)
            Me.AccntCode = accntCode
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one CA row, an item of CAInfoList.
''' </summary>
<Serializable()> _
Public Class CAInfo
    Inherits ReadOnlyBase(Of CAInfo)
    Implements IInfo, IInfoStatus

    Private _accntCode As String = String.Empty
    Private _accntName As String = String.Empty
    Private _lookup As String = String.Empty
    Private _accntType As String = String.Empty
    Private _balnceOpn As String = String.Empty
    Private _suspend As String = String.Empty
    Private _convCode As String = String.Empty
    Private _convCntrl As String = String.Empty
    Private _dataAccessGroup As String = String.Empty
    Private _addCode As String = String.Empty
    Private _defBankCode As String = String.Empty
    Private _paymntTrm As String = String.Empty
    Private _paymntDay As Integer
    Private _discDays As Integer
    Private _discount As Decimal
    Private _discDays2 As Integer
    Private _discount2 As Decimal
    Private _taxCode As String = String.Empty
    Private _transPres As String = String.Empty
    Private _esrTemplate As String = String.Empty
    Private _lastTrans As Helper.SmartDate
    Private _analA0 As String = String.Empty
    Private _analA1 As String = String.Empty
    Private _analA2 As String = String.Empty
    Private _analA3 As String = String.Empty
    Private _analA4 As String = String.Empty
    Private _analA5 As String = String.Empty
    Private _analA6 As String = String.Empty
    Private _analA7 As String = String.Empty
    Private _analA8 As String = String.Empty
    Private _analA9 As String = String.Empty
    Private _requiredT0 As String = String.Empty
    Private _requiredT1 As String = String.Empty
    Private _requiredT2 As String = String.Empty
    Private _requiredT3 As String = String.Empty
    Private _requiredT4 As String = String.Empty
    Private _requiredT5 As String = String.Empty
    Private _requiredT6 As String = String.Empty
    Private _requiredT7 As String = String.Empty
    Private _requiredT8 As String = String.Empty
    Private _requiredT9 As String = String.Empty
    Private _comments As String = String.Empty

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property AccntName() As String
        Get
            Return _accntName
        End Get
    End Property

    Public ReadOnly Property AccntType() As String
        Get
            Return _accntType
        End Get
    End Property

    Public ReadOnly Property BalnceOpn() As String
        Get
            Return _balnceOpn
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property ConvCntrl() As Boolean
        Get
            Return _convCntrl = "Y"
        End Get
    End Property

    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
    End Property

    Public ReadOnly Property AddCode() As String
        Get
            Return _addCode
        End Get
    End Property

    Public ReadOnly Property DefBankCode() As String
        Get
            Return _defBankCode
        End Get
    End Property

    Public ReadOnly Property PaymntTrm() As String
        Get
            Return _paymntTrm
        End Get
    End Property

    Public ReadOnly Property PaymntDay() As Integer
        Get
            Return _paymntDay
        End Get
    End Property

    Public ReadOnly Property DiscDays() As Integer
        Get
            Return _discDays
        End Get
    End Property

    Public ReadOnly Property Discount() As Decimal
        Get
            Return _discount
        End Get
    End Property

    Public ReadOnly Property DiscDays2() As Integer
        Get
            Return _discDays2
        End Get
    End Property

    Public ReadOnly Property Discount2() As Decimal
        Get
            Return _discount2
        End Get
    End Property

    Public ReadOnly Property TaxCode() As String
        Get
            Return _taxCode
        End Get
    End Property

    Public ReadOnly Property TransPres() As String
        Get
            Return _transPres
        End Get
    End Property

    Public ReadOnly Property EsrTemplate() As String
        Get
            Return _esrTemplate
        End Get
    End Property

    Public ReadOnly Property LastTrans() As String
        Get
            Return _lastTrans.Text
        End Get
    End Property

    Public ReadOnly Property AnalA0() As String
        Get
            Return _analA0
        End Get
    End Property

    Public ReadOnly Property AnalA1() As String
        Get
            Return _analA1
        End Get
    End Property

    Public ReadOnly Property AnalA2() As String
        Get
            Return _analA2
        End Get
    End Property

    Public ReadOnly Property AnalA3() As String
        Get
            Return _analA3
        End Get
    End Property

    Public ReadOnly Property AnalA4() As String
        Get
            Return _analA4
        End Get
    End Property

    Public ReadOnly Property AnalA5() As String
        Get
            Return _analA5
        End Get
    End Property

    Public ReadOnly Property AnalA6() As String
        Get
            Return _analA6
        End Get
    End Property

    Public ReadOnly Property AnalA7() As String
        Get
            Return _analA7
        End Get
    End Property

    Public ReadOnly Property AnalA8() As String
        Get
            Return _analA8
        End Get
    End Property

    Public ReadOnly Property AnalA9() As String
        Get
            Return _analA9
        End Get
    End Property

    Public ReadOnly Property RequiredT0() As String
        Get
            Return _requiredT0
        End Get
    End Property

    Public ReadOnly Property RequiredT1() As String
        Get
            Return _requiredT1
        End Get
    End Property

    Public ReadOnly Property RequiredT2() As String
        Get
            Return _requiredT2
        End Get
    End Property

    Public ReadOnly Property RequiredT3() As String
        Get
            Return _requiredT3
        End Get
    End Property

    Public ReadOnly Property RequiredT4() As String
        Get
            Return _requiredT4
        End Get
    End Property

    Public ReadOnly Property RequiredT5() As String
        Get
            Return _requiredT5
        End Get
    End Property

    Public ReadOnly Property RequiredT6() As String
        Get
            Return _requiredT6
        End Get
    End Property

    Public ReadOnly Property RequiredT7() As String
        Get
            Return _requiredT7
        End Get
    End Property

    Public ReadOnly Property RequiredT8() As String
        Get
            Return _requiredT8
        End Get
    End Property

    Public ReadOnly Property RequiredT9() As String
        Get
            Return _requiredT9
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _accntName
        End Get
    End Property

    ''' <summary>
    ''' Suspend holds C for a closed account and S for a suspended one; anything else is open.
    ''' </summary>
    Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
        Get
            Select Case _suspend.ToUpper
                Case "C" : Return InfoStatus.Close
                Case "S" : Return InfoStatus.Suspend
                Case Else : Return InfoStatus.Open
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Whether journal lines of this account ask for analysis T0 to T9 ("T3"); a flag set to
    ''' anything but N asks for it.
    ''' </summary>
    Public Function RequiresT(ByVal tCode As String) As Boolean
        Dim flag As String = CStr(CallByName(Me, "Required" & tCode.Trim.ToUpper, CallType.Get))
        Return Not String.IsNullOrEmpty(flag) AndAlso Not flag.Trim.ToUpper.Equals("N")
    End Function

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CAInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _accntCode
    End Function

    Friend Shared Function GetCAInfo(ByVal dr As SafeDataReader) As CAInfo
        Return New CAInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyCAInfo() As CAInfo
        Return New CAInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _accntName = dr.GetString("ACCNT_NAME").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _accntType = dr.GetString("ACCNT_TYPE").Trim
        _balnceOpn = dr.GetString("BALNCE_OPN").Trim
        _suspend = dr.GetString("SUSPEND").Trim
        _convCode = dr.GetString("CONV_CODE").Trim
        _convCntrl = dr.GetString("CONV_CNTRL").Trim
        _dataAccessGroup = dr.GetString("DATA_ACCESS_GROUP").Trim
        _addCode = dr.GetString("ADD_CODE").Trim
        _defBankCode = dr.GetString("DEF_BANK_CODE").Trim
        _paymntTrm = dr.GetString("PAYMNT_TRM").Trim
        _paymntDay = dr.GetInt32("PAYMNT_DAY")
        _discDays = dr.GetInt32("DISC_DAYS")
        _discount = dr.GetDecimal("DISCOUNT")
        _discDays2 = dr.GetInt32("DISC_DAYS2")
        _discount2 = dr.GetDecimal("DISCOUNT2")
        _taxCode = dr.GetString("TAX_CODE").Trim
        _transPres = dr.GetString("TRANS_PRES").Trim
        _esrTemplate = dr.GetString("ESR_TEMPLATE").Trim
        _lastTrans.Text = dr.GetString("LAST_TRANS")
        _analA0 = dr.GetString("ANAL_A0").Trim
        _analA1 = dr.GetString("ANAL_A1").Trim
        _analA2 = dr.GetString("ANAL_A2").Trim
        _analA3 = dr.GetString("ANAL_A3").Trim
        _analA4 = dr.GetString("ANAL_A4").Trim
        _analA5 = dr.GetString("ANAL_A5").Trim
        _analA6 = dr.GetString("ANAL_A6").Trim
        _analA7 = dr.GetString("ANAL_A7").Trim
        _analA8 = dr.GetString("ANAL_A8").Trim
        _analA9 = dr.GetString("ANAL_A9").Trim
        _requiredT0 = dr.GetString("REQUIRED_T0").Trim
        _requiredT1 = dr.GetString("REQUIRED_T1").Trim
        _requiredT2 = dr.GetString("REQUIRED_T2").Trim
        _requiredT3 = dr.GetString("REQUIRED_T3").Trim
        _requiredT4 = dr.GetString("REQUIRED_T4").Trim
        _requiredT5 = dr.GetString("REQUIRED_T5").Trim
        _requiredT6 = dr.GetString("REQUIRED_T6").Trim
        _requiredT7 = dr.GetString("REQUIRED_T7").Trim
        _requiredT8 = dr.GetString("REQUIRED_T8").Trim
        _requiredT9 = dr.GetString("REQUIRED_T9").Trim
        _comments = dr.GetString("COMMENTS").Trim
    End Sub
End Class

End Namespace
