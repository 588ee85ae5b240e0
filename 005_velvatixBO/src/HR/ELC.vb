Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A labour contract of an employee, by its number. Each revision is kept: the contract reads as its
''' latest version, and a released version is changed only through a new revision.
''' </summary>
<Serializable()> _
Public Class ELC
    Inherits BusinessBase(Of ELC)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _ctrNo As String = String.Empty
    Private _version As Integer
    Private _emplCode As String = String.Empty
    Private _ctrType As String = String.Empty
    Private _ctrStatus As String = String.Empty
    Private _issuedDate As SmartDate
    Private _effectiveDate As SmartDate
    Private _expiryDate As SmartDate
    Private _baseSalary As Decimal
    Private _convCode As String = String.Empty
    Private _bankName As String = String.Empty
    Private _bankAcc As String = String.Empty
    Private _beneficiary As String = String.Empty
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _extDesc6 As String = String.Empty
    Private _extDesc7 As String = String.Empty
    Private _extDesc8 As String = String.Empty
    Private _extDesc9 As String = String.Empty
    Private _value0 As Decimal
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _value6 As Decimal
    Private _value7 As Decimal
    Private _value8 As Decimal
    Private _value9 As Decimal
    Private _elcDate0 As SmartDate
    Private _elcDate1 As SmartDate
    Private _elcDate2 As SmartDate
    Private _elcDate3 As SmartDate
    Private _elcDate4 As SmartDate
    Private _elcPeriod1 As Integer
    Private _elcPeriod2 As Integer
    Private _elcPeriod3 As Integer
    Private _elcPeriod4 As Integer
    Private _elcPeriod5 As Integer
    Private _elcValue01 As Decimal
    Private _elcValue02 As Decimal
    Private _elcValue03 As Decimal
    Private _elcValue04 As Decimal
    Private _elcValue05 As Decimal
    Private _elcValue06 As Decimal
    Private _elcValue07 As Decimal
    Private _elcValue08 As Decimal
    Private _elcValue09 As Decimal
    Private _elcValue10 As Decimal
    Private _elcValue11 As Decimal
    Private _elcValue12 As Decimal
    Private _elcValue13 As Decimal
    Private _elcValue14 As Decimal
    Private _elcValue15 As Decimal
    Private _elcValue16 As Decimal
    Private _elcValue17 As Decimal
    Private _elcValue18 As Decimal
    Private _elcValue19 As Decimal
    Private _elcValue20 As Decimal
    Private _elcValue21 As Decimal
    Private _elcValue22 As Decimal
    Private _elcValue23 As Decimal
    Private _elcValue24 As Decimal
    Private _elcValue25 As Decimal
    Private _elcValue26 As Decimal
    Private _elcValue27 As Decimal
    Private _elcValue28 As Decimal
    Private _elcValue29 As Decimal
    Private _elcValue30 As Decimal
    Private _elcValue31 As Decimal
    Private _elcValue32 As Decimal
    Private _elcValue33 As Decimal
    Private _elcValue34 As Decimal
    Private _elcValue35 As Decimal
    Private _elcValue36 As Decimal
    Private _elcValue37 As Decimal
    Private _elcValue38 As Decimal
    Private _elcValue39 As Decimal
    Private _ncElc0 As String = String.Empty
    Private _ncElc1 As String = String.Empty
    Private _ncElc2 As String = String.Empty
    Private _ncElc3 As String = String.Empty
    Private _ncElc4 As String = String.Empty
    Private _ncElc5 As String = String.Empty
    Private _ncElc6 As String = String.Empty
    Private _ncElc7 As String = String.Empty
    Private _ncElc8 As String = String.Empty
    Private _ncElc9 As String = String.Empty
    Private _notes As String = String.Empty
    Private _suspend As String = String.Empty
    Private _approvedBy As String = String.Empty
    Private _approvedDate As SmartDate
    Private _approvalNotes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
    End Property

    ''' <summary>The revision number: 1 for a new contract, one more for each new revision.</summary>
    Public ReadOnly Property Version() As Integer
        Get
            Return _version
        End Get
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property CtrType() As String
        Get
            Return _ctrType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrType.Equals(value) Then
                _ctrType = value
                PropertyHasChanged("CtrType")
            End If
        End Set
    End Property

    ''' <summary>"Released" once the version is approved; empty while it is a draft.</summary>
    Public ReadOnly Property CtrStatus() As String
        Get
            Return _ctrStatus
        End Get
    End Property

    Public Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _issuedDate.Text.Equals(value) Then
                _issuedDate.Text = value
                PropertyHasChanged("IssuedDate")
            End If
        End Set
    End Property

    Public Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _effectiveDate.Text.Equals(value) Then
                _effectiveDate.Text = value
                PropertyHasChanged("EffectiveDate")
            End If
        End Set
    End Property

    Public Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expiryDate.Text.Equals(value) Then
                _expiryDate.Text = value
                PropertyHasChanged("ExpiryDate")
            End If
        End Set
    End Property

    Public Property BaseSalary() As Decimal
        Get
            Return _baseSalary
        End Get
        Set(ByVal value As Decimal)
            If _baseSalary <> value Then
                _baseSalary = value
                PropertyHasChanged("BaseSalary")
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

    Public Property BankName() As String
        Get
            Return _bankName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bankName.Equals(value) Then
                _bankName = value
                PropertyHasChanged("BankName")
            End If
        End Set
    End Property

    Public Property BankAcc() As String
        Get
            Return _bankAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bankAcc.Equals(value) Then
                _bankAcc = value
                PropertyHasChanged("BankAcc")
            End If
        End Set
    End Property

    Public Property Beneficiary() As String
        Get
            Return _beneficiary
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _beneficiary.Equals(value) Then
                _beneficiary = value
                PropertyHasChanged("Beneficiary")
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

    Public Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc5.Equals(value) Then
                _extDesc5 = value
                PropertyHasChanged("ExtDesc5")
            End If
        End Set
    End Property

    Public Property ExtDesc6() As String
        Get
            Return _extDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc6.Equals(value) Then
                _extDesc6 = value
                PropertyHasChanged("ExtDesc6")
            End If
        End Set
    End Property

    Public Property ExtDesc7() As String
        Get
            Return _extDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc7.Equals(value) Then
                _extDesc7 = value
                PropertyHasChanged("ExtDesc7")
            End If
        End Set
    End Property

    Public Property ExtDesc8() As String
        Get
            Return _extDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc8.Equals(value) Then
                _extDesc8 = value
                PropertyHasChanged("ExtDesc8")
            End If
        End Set
    End Property

    Public Property ExtDesc9() As String
        Get
            Return _extDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc9.Equals(value) Then
                _extDesc9 = value
                PropertyHasChanged("ExtDesc9")
            End If
        End Set
    End Property

    Public Property Value0() As Decimal
        Get
            Return _value0
        End Get
        Set(ByVal value As Decimal)
            If _value0 <> value Then
                _value0 = value
                PropertyHasChanged("Value0")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            If _value1 <> value Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As Decimal
        Get
            Return _value2
        End Get
        Set(ByVal value As Decimal)
            If _value2 <> value Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As Decimal
        Get
            Return _value3
        End Get
        Set(ByVal value As Decimal)
            If _value3 <> value Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As Decimal
        Get
            Return _value4
        End Get
        Set(ByVal value As Decimal)
            If _value4 <> value Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As Decimal
        Get
            Return _value5
        End Get
        Set(ByVal value As Decimal)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property Value6() As Decimal
        Get
            Return _value6
        End Get
        Set(ByVal value As Decimal)
            If _value6 <> value Then
                _value6 = value
                PropertyHasChanged("Value6")
            End If
        End Set
    End Property

    Public Property Value7() As Decimal
        Get
            Return _value7
        End Get
        Set(ByVal value As Decimal)
            If _value7 <> value Then
                _value7 = value
                PropertyHasChanged("Value7")
            End If
        End Set
    End Property

    Public Property Value8() As Decimal
        Get
            Return _value8
        End Get
        Set(ByVal value As Decimal)
            If _value8 <> value Then
                _value8 = value
                PropertyHasChanged("Value8")
            End If
        End Set
    End Property

    Public Property Value9() As Decimal
        Get
            Return _value9
        End Get
        Set(ByVal value As Decimal)
            If _value9 <> value Then
                _value9 = value
                PropertyHasChanged("Value9")
            End If
        End Set
    End Property

    Public Property ElcDate0() As String
        Get
            Return _elcDate0.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _elcDate0.Text.Equals(value) Then
                _elcDate0.Text = value
                PropertyHasChanged("ElcDate0")
            End If
        End Set
    End Property

    Public Property ElcDate1() As String
        Get
            Return _elcDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _elcDate1.Text.Equals(value) Then
                _elcDate1.Text = value
                PropertyHasChanged("ElcDate1")
            End If
        End Set
    End Property

    Public Property ElcDate2() As String
        Get
            Return _elcDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _elcDate2.Text.Equals(value) Then
                _elcDate2.Text = value
                PropertyHasChanged("ElcDate2")
            End If
        End Set
    End Property

    Public Property ElcDate3() As String
        Get
            Return _elcDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _elcDate3.Text.Equals(value) Then
                _elcDate3.Text = value
                PropertyHasChanged("ElcDate3")
            End If
        End Set
    End Property

    Public Property ElcDate4() As String
        Get
            Return _elcDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _elcDate4.Text.Equals(value) Then
                _elcDate4.Text = value
                PropertyHasChanged("ElcDate4")
            End If
        End Set
    End Property

    Public Property ElcPeriod1() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod1).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _elcPeriod1 <> period Then
                _elcPeriod1 = period
                PropertyHasChanged("ElcPeriod1")
            End If
        End Set
    End Property

    Public Property ElcPeriod2() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod2).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _elcPeriod2 <> period Then
                _elcPeriod2 = period
                PropertyHasChanged("ElcPeriod2")
            End If
        End Set
    End Property

    Public Property ElcPeriod3() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod3).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _elcPeriod3 <> period Then
                _elcPeriod3 = period
                PropertyHasChanged("ElcPeriod3")
            End If
        End Set
    End Property

    Public Property ElcPeriod4() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod4).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _elcPeriod4 <> period Then
                _elcPeriod4 = period
                PropertyHasChanged("ElcPeriod4")
            End If
        End Set
    End Property

    Public Property ElcPeriod5() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod5).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _elcPeriod5 <> period Then
                _elcPeriod5 = period
                PropertyHasChanged("ElcPeriod5")
            End If
        End Set
    End Property

    Public Property ElcValue01() As Decimal
        Get
            Return _elcValue01
        End Get
        Set(ByVal value As Decimal)
            If _elcValue01 <> value Then
                _elcValue01 = value
                PropertyHasChanged("ElcValue01")
            End If
        End Set
    End Property

    Public Property ElcValue02() As Decimal
        Get
            Return _elcValue02
        End Get
        Set(ByVal value As Decimal)
            If _elcValue02 <> value Then
                _elcValue02 = value
                PropertyHasChanged("ElcValue02")
            End If
        End Set
    End Property

    Public Property ElcValue03() As Decimal
        Get
            Return _elcValue03
        End Get
        Set(ByVal value As Decimal)
            If _elcValue03 <> value Then
                _elcValue03 = value
                PropertyHasChanged("ElcValue03")
            End If
        End Set
    End Property

    Public Property ElcValue04() As Decimal
        Get
            Return _elcValue04
        End Get
        Set(ByVal value As Decimal)
            If _elcValue04 <> value Then
                _elcValue04 = value
                PropertyHasChanged("ElcValue04")
            End If
        End Set
    End Property

    Public Property ElcValue05() As Decimal
        Get
            Return _elcValue05
        End Get
        Set(ByVal value As Decimal)
            If _elcValue05 <> value Then
                _elcValue05 = value
                PropertyHasChanged("ElcValue05")
            End If
        End Set
    End Property

    Public Property ElcValue06() As Decimal
        Get
            Return _elcValue06
        End Get
        Set(ByVal value As Decimal)
            If _elcValue06 <> value Then
                _elcValue06 = value
                PropertyHasChanged("ElcValue06")
            End If
        End Set
    End Property

    Public Property ElcValue07() As Decimal
        Get
            Return _elcValue07
        End Get
        Set(ByVal value As Decimal)
            If _elcValue07 <> value Then
                _elcValue07 = value
                PropertyHasChanged("ElcValue07")
            End If
        End Set
    End Property

    Public Property ElcValue08() As Decimal
        Get
            Return _elcValue08
        End Get
        Set(ByVal value As Decimal)
            If _elcValue08 <> value Then
                _elcValue08 = value
                PropertyHasChanged("ElcValue08")
            End If
        End Set
    End Property

    Public Property ElcValue09() As Decimal
        Get
            Return _elcValue09
        End Get
        Set(ByVal value As Decimal)
            If _elcValue09 <> value Then
                _elcValue09 = value
                PropertyHasChanged("ElcValue09")
            End If
        End Set
    End Property

    Public Property ElcValue10() As Decimal
        Get
            Return _elcValue10
        End Get
        Set(ByVal value As Decimal)
            If _elcValue10 <> value Then
                _elcValue10 = value
                PropertyHasChanged("ElcValue10")
            End If
        End Set
    End Property

    Public Property ElcValue11() As Decimal
        Get
            Return _elcValue11
        End Get
        Set(ByVal value As Decimal)
            If _elcValue11 <> value Then
                _elcValue11 = value
                PropertyHasChanged("ElcValue11")
            End If
        End Set
    End Property

    Public Property ElcValue12() As Decimal
        Get
            Return _elcValue12
        End Get
        Set(ByVal value As Decimal)
            If _elcValue12 <> value Then
                _elcValue12 = value
                PropertyHasChanged("ElcValue12")
            End If
        End Set
    End Property

    Public Property ElcValue13() As Decimal
        Get
            Return _elcValue13
        End Get
        Set(ByVal value As Decimal)
            If _elcValue13 <> value Then
                _elcValue13 = value
                PropertyHasChanged("ElcValue13")
            End If
        End Set
    End Property

    Public Property ElcValue14() As Decimal
        Get
            Return _elcValue14
        End Get
        Set(ByVal value As Decimal)
            If _elcValue14 <> value Then
                _elcValue14 = value
                PropertyHasChanged("ElcValue14")
            End If
        End Set
    End Property

    Public Property ElcValue15() As Decimal
        Get
            Return _elcValue15
        End Get
        Set(ByVal value As Decimal)
            If _elcValue15 <> value Then
                _elcValue15 = value
                PropertyHasChanged("ElcValue15")
            End If
        End Set
    End Property

    Public Property ElcValue16() As Decimal
        Get
            Return _elcValue16
        End Get
        Set(ByVal value As Decimal)
            If _elcValue16 <> value Then
                _elcValue16 = value
                PropertyHasChanged("ElcValue16")
            End If
        End Set
    End Property

    Public Property ElcValue17() As Decimal
        Get
            Return _elcValue17
        End Get
        Set(ByVal value As Decimal)
            If _elcValue17 <> value Then
                _elcValue17 = value
                PropertyHasChanged("ElcValue17")
            End If
        End Set
    End Property

    Public Property ElcValue18() As Decimal
        Get
            Return _elcValue18
        End Get
        Set(ByVal value As Decimal)
            If _elcValue18 <> value Then
                _elcValue18 = value
                PropertyHasChanged("ElcValue18")
            End If
        End Set
    End Property

    Public Property ElcValue19() As Decimal
        Get
            Return _elcValue19
        End Get
        Set(ByVal value As Decimal)
            If _elcValue19 <> value Then
                _elcValue19 = value
                PropertyHasChanged("ElcValue19")
            End If
        End Set
    End Property

    Public Property ElcValue20() As Decimal
        Get
            Return _elcValue20
        End Get
        Set(ByVal value As Decimal)
            If _elcValue20 <> value Then
                _elcValue20 = value
                PropertyHasChanged("ElcValue20")
            End If
        End Set
    End Property

    Public Property ElcValue21() As Decimal
        Get
            Return _elcValue21
        End Get
        Set(ByVal value As Decimal)
            If _elcValue21 <> value Then
                _elcValue21 = value
                PropertyHasChanged("ElcValue21")
            End If
        End Set
    End Property

    Public Property ElcValue22() As Decimal
        Get
            Return _elcValue22
        End Get
        Set(ByVal value As Decimal)
            If _elcValue22 <> value Then
                _elcValue22 = value
                PropertyHasChanged("ElcValue22")
            End If
        End Set
    End Property

    Public Property ElcValue23() As Decimal
        Get
            Return _elcValue23
        End Get
        Set(ByVal value As Decimal)
            If _elcValue23 <> value Then
                _elcValue23 = value
                PropertyHasChanged("ElcValue23")
            End If
        End Set
    End Property

    Public Property ElcValue24() As Decimal
        Get
            Return _elcValue24
        End Get
        Set(ByVal value As Decimal)
            If _elcValue24 <> value Then
                _elcValue24 = value
                PropertyHasChanged("ElcValue24")
            End If
        End Set
    End Property

    Public Property ElcValue25() As Decimal
        Get
            Return _elcValue25
        End Get
        Set(ByVal value As Decimal)
            If _elcValue25 <> value Then
                _elcValue25 = value
                PropertyHasChanged("ElcValue25")
            End If
        End Set
    End Property

    Public Property ElcValue26() As Decimal
        Get
            Return _elcValue26
        End Get
        Set(ByVal value As Decimal)
            If _elcValue26 <> value Then
                _elcValue26 = value
                PropertyHasChanged("ElcValue26")
            End If
        End Set
    End Property

    Public Property ElcValue27() As Decimal
        Get
            Return _elcValue27
        End Get
        Set(ByVal value As Decimal)
            If _elcValue27 <> value Then
                _elcValue27 = value
                PropertyHasChanged("ElcValue27")
            End If
        End Set
    End Property

    Public Property ElcValue28() As Decimal
        Get
            Return _elcValue28
        End Get
        Set(ByVal value As Decimal)
            If _elcValue28 <> value Then
                _elcValue28 = value
                PropertyHasChanged("ElcValue28")
            End If
        End Set
    End Property

    Public Property ElcValue29() As Decimal
        Get
            Return _elcValue29
        End Get
        Set(ByVal value As Decimal)
            If _elcValue29 <> value Then
                _elcValue29 = value
                PropertyHasChanged("ElcValue29")
            End If
        End Set
    End Property

    Public Property ElcValue30() As Decimal
        Get
            Return _elcValue30
        End Get
        Set(ByVal value As Decimal)
            If _elcValue30 <> value Then
                _elcValue30 = value
                PropertyHasChanged("ElcValue30")
            End If
        End Set
    End Property

    Public Property ElcValue31() As Decimal
        Get
            Return _elcValue31
        End Get
        Set(ByVal value As Decimal)
            If _elcValue31 <> value Then
                _elcValue31 = value
                PropertyHasChanged("ElcValue31")
            End If
        End Set
    End Property

    Public Property ElcValue32() As Decimal
        Get
            Return _elcValue32
        End Get
        Set(ByVal value As Decimal)
            If _elcValue32 <> value Then
                _elcValue32 = value
                PropertyHasChanged("ElcValue32")
            End If
        End Set
    End Property

    Public Property ElcValue33() As Decimal
        Get
            Return _elcValue33
        End Get
        Set(ByVal value As Decimal)
            If _elcValue33 <> value Then
                _elcValue33 = value
                PropertyHasChanged("ElcValue33")
            End If
        End Set
    End Property

    Public Property ElcValue34() As Decimal
        Get
            Return _elcValue34
        End Get
        Set(ByVal value As Decimal)
            If _elcValue34 <> value Then
                _elcValue34 = value
                PropertyHasChanged("ElcValue34")
            End If
        End Set
    End Property

    Public Property ElcValue35() As Decimal
        Get
            Return _elcValue35
        End Get
        Set(ByVal value As Decimal)
            If _elcValue35 <> value Then
                _elcValue35 = value
                PropertyHasChanged("ElcValue35")
            End If
        End Set
    End Property

    Public Property ElcValue36() As Decimal
        Get
            Return _elcValue36
        End Get
        Set(ByVal value As Decimal)
            If _elcValue36 <> value Then
                _elcValue36 = value
                PropertyHasChanged("ElcValue36")
            End If
        End Set
    End Property

    Public Property ElcValue37() As Decimal
        Get
            Return _elcValue37
        End Get
        Set(ByVal value As Decimal)
            If _elcValue37 <> value Then
                _elcValue37 = value
                PropertyHasChanged("ElcValue37")
            End If
        End Set
    End Property

    Public Property ElcValue38() As Decimal
        Get
            Return _elcValue38
        End Get
        Set(ByVal value As Decimal)
            If _elcValue38 <> value Then
                _elcValue38 = value
                PropertyHasChanged("ElcValue38")
            End If
        End Set
    End Property

    Public Property ElcValue39() As Decimal
        Get
            Return _elcValue39
        End Get
        Set(ByVal value As Decimal)
            If _elcValue39 <> value Then
                _elcValue39 = value
                PropertyHasChanged("ElcValue39")
            End If
        End Set
    End Property

    Public Property NcElc0() As String
        Get
            Return _ncElc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc0.Equals(value) Then
                _ncElc0 = value
                PropertyHasChanged("NcElc0")
            End If
        End Set
    End Property

    Public Property NcElc1() As String
        Get
            Return _ncElc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc1.Equals(value) Then
                _ncElc1 = value
                PropertyHasChanged("NcElc1")
            End If
        End Set
    End Property

    Public Property NcElc2() As String
        Get
            Return _ncElc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc2.Equals(value) Then
                _ncElc2 = value
                PropertyHasChanged("NcElc2")
            End If
        End Set
    End Property

    Public Property NcElc3() As String
        Get
            Return _ncElc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc3.Equals(value) Then
                _ncElc3 = value
                PropertyHasChanged("NcElc3")
            End If
        End Set
    End Property

    Public Property NcElc4() As String
        Get
            Return _ncElc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc4.Equals(value) Then
                _ncElc4 = value
                PropertyHasChanged("NcElc4")
            End If
        End Set
    End Property

    Public Property NcElc5() As String
        Get
            Return _ncElc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc5.Equals(value) Then
                _ncElc5 = value
                PropertyHasChanged("NcElc5")
            End If
        End Set
    End Property

    Public Property NcElc6() As String
        Get
            Return _ncElc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc6.Equals(value) Then
                _ncElc6 = value
                PropertyHasChanged("NcElc6")
            End If
        End Set
    End Property

    Public Property NcElc7() As String
        Get
            Return _ncElc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc7.Equals(value) Then
                _ncElc7 = value
                PropertyHasChanged("NcElc7")
            End If
        End Set
    End Property

    Public Property NcElc8() As String
        Get
            Return _ncElc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc8.Equals(value) Then
                _ncElc8 = value
                PropertyHasChanged("NcElc8")
            End If
        End Set
    End Property

    Public Property NcElc9() As String
        Get
            Return _ncElc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncElc9.Equals(value) Then
                _ncElc9 = value
                PropertyHasChanged("NcElc9")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    ''' <summary>"Y" while the contract is suspended.</summary>
    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
    End Property

    Public ReadOnly Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprovalNotes() As String
        Get
            Return _approvalNotes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _ctrNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CtrNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CtrNo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CtrType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CtrStatus", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ConvCode", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BankName", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BankAcc", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Beneficiary", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc0", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc5", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc6", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc7", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc8", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc9", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcElc9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Suspend", 1))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApprovedBy", 50))
    End Sub

#End Region

#Region " Business Methods "

    Friend Const Released As String = "Released"

    Public ReadOnly Property IsReleased() As Boolean
        Get
            Return _ctrStatus = Released
        End Get
    End Property

    ''' <summary>Refuses to change or delete a released or suspended version.</summary>
    Public Sub CheckStatusBeforeEditing()
        If IsReleased Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Contract {0}_{1} has been released."), _ctrNo, _version)
        End If
        If _suspend = "Y" Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Contract {0}_{1} is suspended."), _ctrNo, _version)
        End If
    End Sub

    ''' <summary>Releases this version in the name of the signed-in user, with the approval notes.</summary>
    Public Sub Approve(ByVal notes As String)
        CheckStatusBeforeEditing()
        _ctrStatus = Released
        _approvedBy = Context.velvatixContext.CurrentUserCode
        _approvedDate = New SmartDate(Today)
        _approvalNotes = If(notes, String.Empty)
        MarkDirty()
        Save()
    End Sub

    ''' <summary>Suspends the contract, or lifts its suspension, and saves it.</summary>
    Public Sub SwitchSuspend()
        _suspend = If(_suspend = "Y", String.Empty, "Y")
        MarkDirty()
        Save()
    End Sub

    ''' <summary>
    ''' Keeps the current version as it is and saves a copy as the next version, a draft again. Gives
    ''' back the new revision as "contract_version".
    ''' </summary>
    Public Function NewVersion() As String
        If IsNew Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ELC"), _ctrNo)
        End If
        _version += 1
        _ctrStatus = String.Empty
        _approvedBy = String.Empty
        _approvedDate = New SmartDate
        _approvalNotes = String.Empty
        MarkNew()
        Save()
        Return String.Format("{0}_{1}", _ctrNo, _version)
    End Function

    ''' <summary>The report data of this contract: the contract and its employee, a table each.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Dim contracts As New ObjectShredder(Of ELC)
        Dim employees As New ObjectShredder(Of EMPInfo)
        Return New List(Of DataTable) From {contracts.ShredSingle(Me, Nothing, LoadOption.OverwriteChanges), _
                                            employees.ShredSingle(EMPInfoList.GetEMPInfo(_emplCode), Nothing, LoadOption.OverwriteChanges)}
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankELC() As ELC
        Dim item As New ELC
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewELC(ByVal ctrNo As String) As ELC
        If KeyDuplicated(ctrNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ELC"), ctrNo)
        End If
        Return DataPortal.Create(Of ELC)(New Criteria(ctrNo))
    End Function

    Public Shared Function GetELC(ByVal ctrNo As String) As ELC
        Return DataPortal.Fetch(Of ELC)(New Criteria(ctrNo))
    End Function

    ''' <summary>Deletes the contract with all its versions.</summary>
    Public Shared Sub DeleteELC(ByVal ctrNo As String)
        DataPortal.Delete(New Criteria(ctrNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ELCInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal ctrNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_ELC WHERE DTB=@DTB AND CTR_NO=@CTR_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CTR_NO", If(ctrNo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As ELC
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ELC")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ELCInfoList.InvalidateCache()
    End Function

    Public Function CloneELC(ByVal newId As String) As ELC
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ELC"), newId)
        End If
        Dim copy As ELC = MyBase.Clone
        copy._ctrNo = newId
        copy._version = 1
        copy._ctrStatus = String.Empty
        copy._approvedBy = String.Empty
        copy._approvedDate = New SmartDate
        copy._approvalNotes = String.Empty
        copy._suspend = String.Empty
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _ctrNo As String
        Public Sub New(ByVal ctrNo As String)
            _ctrNo = If(ctrNo, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ctrNo = criteria._ctrNo
        _version = 1
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT TOP 1 * FROM velvatix_ELC WHERE DTB=@DTB AND CTR_NO=@CTR_NO ORDER BY VERSION DESC"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", criteria._ctrNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ELC"), criteria._ctrNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _ctrNo = dr.GetString("CTR_NO").Trim
        _version = dr.GetInt32("VERSION")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _ctrType = dr.GetString("CTR_TYPE").Trim
        _ctrStatus = dr.GetString("CTR_STATUS").Trim
        _issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
        _effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
        _expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
        _baseSalary = CDec(If(IsDBNull(dr("BASE_SALARY")), 0D, dr("BASE_SALARY")))
        _convCode = dr.GetString("CONV_CODE").Trim
        _bankName = dr.GetString("BANK_NAME").Trim
        _bankAcc = dr.GetString("BANK_ACC").Trim
        _beneficiary = dr.GetString("BENEFICIARY").Trim
        _extDesc0 = dr.GetString("EXT_DESC0").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDesc5 = dr.GetString("EXT_DESC5").Trim
        _extDesc6 = dr.GetString("EXT_DESC6").Trim
        _extDesc7 = dr.GetString("EXT_DESC7").Trim
        _extDesc8 = dr.GetString("EXT_DESC8").Trim
        _extDesc9 = dr.GetString("EXT_DESC9").Trim
        _value0 = CDec(If(IsDBNull(dr("VALUE0")), 0D, dr("VALUE0")))
        _value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
        _value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
        _value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
        _value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
        _value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
        _value6 = CDec(If(IsDBNull(dr("VALUE6")), 0D, dr("VALUE6")))
        _value7 = CDec(If(IsDBNull(dr("VALUE7")), 0D, dr("VALUE7")))
        _value8 = CDec(If(IsDBNull(dr("VALUE8")), 0D, dr("VALUE8")))
        _value9 = CDec(If(IsDBNull(dr("VALUE9")), 0D, dr("VALUE9")))
        _elcDate0 = New SmartDate(dr.GetSmartDate("ELC_DATE0"))
        _elcDate1 = New SmartDate(dr.GetSmartDate("ELC_DATE1"))
        _elcDate2 = New SmartDate(dr.GetSmartDate("ELC_DATE2"))
        _elcDate3 = New SmartDate(dr.GetSmartDate("ELC_DATE3"))
        _elcDate4 = New SmartDate(dr.GetSmartDate("ELC_DATE4"))
        _elcPeriod1 = dr.GetInt32("ELC_PERIOD1")
        _elcPeriod2 = dr.GetInt32("ELC_PERIOD2")
        _elcPeriod3 = dr.GetInt32("ELC_PERIOD3")
        _elcPeriod4 = dr.GetInt32("ELC_PERIOD4")
        _elcPeriod5 = dr.GetInt32("ELC_PERIOD5")
        _elcValue01 = CDec(If(IsDBNull(dr("ELC_VALUE01")), 0D, dr("ELC_VALUE01")))
        _elcValue02 = CDec(If(IsDBNull(dr("ELC_VALUE02")), 0D, dr("ELC_VALUE02")))
        _elcValue03 = CDec(If(IsDBNull(dr("ELC_VALUE03")), 0D, dr("ELC_VALUE03")))
        _elcValue04 = CDec(If(IsDBNull(dr("ELC_VALUE04")), 0D, dr("ELC_VALUE04")))
        _elcValue05 = CDec(If(IsDBNull(dr("ELC_VALUE05")), 0D, dr("ELC_VALUE05")))
        _elcValue06 = CDec(If(IsDBNull(dr("ELC_VALUE06")), 0D, dr("ELC_VALUE06")))
        _elcValue07 = CDec(If(IsDBNull(dr("ELC_VALUE07")), 0D, dr("ELC_VALUE07")))
        _elcValue08 = CDec(If(IsDBNull(dr("ELC_VALUE08")), 0D, dr("ELC_VALUE08")))
        _elcValue09 = CDec(If(IsDBNull(dr("ELC_VALUE09")), 0D, dr("ELC_VALUE09")))
        _elcValue10 = CDec(If(IsDBNull(dr("ELC_VALUE10")), 0D, dr("ELC_VALUE10")))
        _elcValue11 = CDec(If(IsDBNull(dr("ELC_VALUE11")), 0D, dr("ELC_VALUE11")))
        _elcValue12 = CDec(If(IsDBNull(dr("ELC_VALUE12")), 0D, dr("ELC_VALUE12")))
        _elcValue13 = CDec(If(IsDBNull(dr("ELC_VALUE13")), 0D, dr("ELC_VALUE13")))
        _elcValue14 = CDec(If(IsDBNull(dr("ELC_VALUE14")), 0D, dr("ELC_VALUE14")))
        _elcValue15 = CDec(If(IsDBNull(dr("ELC_VALUE15")), 0D, dr("ELC_VALUE15")))
        _elcValue16 = CDec(If(IsDBNull(dr("ELC_VALUE16")), 0D, dr("ELC_VALUE16")))
        _elcValue17 = CDec(If(IsDBNull(dr("ELC_VALUE17")), 0D, dr("ELC_VALUE17")))
        _elcValue18 = CDec(If(IsDBNull(dr("ELC_VALUE18")), 0D, dr("ELC_VALUE18")))
        _elcValue19 = CDec(If(IsDBNull(dr("ELC_VALUE19")), 0D, dr("ELC_VALUE19")))
        _elcValue20 = CDec(If(IsDBNull(dr("ELC_VALUE20")), 0D, dr("ELC_VALUE20")))
        _elcValue21 = CDec(If(IsDBNull(dr("ELC_VALUE21")), 0D, dr("ELC_VALUE21")))
        _elcValue22 = CDec(If(IsDBNull(dr("ELC_VALUE22")), 0D, dr("ELC_VALUE22")))
        _elcValue23 = CDec(If(IsDBNull(dr("ELC_VALUE23")), 0D, dr("ELC_VALUE23")))
        _elcValue24 = CDec(If(IsDBNull(dr("ELC_VALUE24")), 0D, dr("ELC_VALUE24")))
        _elcValue25 = CDec(If(IsDBNull(dr("ELC_VALUE25")), 0D, dr("ELC_VALUE25")))
        _elcValue26 = CDec(If(IsDBNull(dr("ELC_VALUE26")), 0D, dr("ELC_VALUE26")))
        _elcValue27 = CDec(If(IsDBNull(dr("ELC_VALUE27")), 0D, dr("ELC_VALUE27")))
        _elcValue28 = CDec(If(IsDBNull(dr("ELC_VALUE28")), 0D, dr("ELC_VALUE28")))
        _elcValue29 = CDec(If(IsDBNull(dr("ELC_VALUE29")), 0D, dr("ELC_VALUE29")))
        _elcValue30 = CDec(If(IsDBNull(dr("ELC_VALUE30")), 0D, dr("ELC_VALUE30")))
        _elcValue31 = CDec(If(IsDBNull(dr("ELC_VALUE31")), 0D, dr("ELC_VALUE31")))
        _elcValue32 = CDec(If(IsDBNull(dr("ELC_VALUE32")), 0D, dr("ELC_VALUE32")))
        _elcValue33 = CDec(If(IsDBNull(dr("ELC_VALUE33")), 0D, dr("ELC_VALUE33")))
        _elcValue34 = CDec(If(IsDBNull(dr("ELC_VALUE34")), 0D, dr("ELC_VALUE34")))
        _elcValue35 = CDec(If(IsDBNull(dr("ELC_VALUE35")), 0D, dr("ELC_VALUE35")))
        _elcValue36 = CDec(If(IsDBNull(dr("ELC_VALUE36")), 0D, dr("ELC_VALUE36")))
        _elcValue37 = CDec(If(IsDBNull(dr("ELC_VALUE37")), 0D, dr("ELC_VALUE37")))
        _elcValue38 = CDec(If(IsDBNull(dr("ELC_VALUE38")), 0D, dr("ELC_VALUE38")))
        _elcValue39 = CDec(If(IsDBNull(dr("ELC_VALUE39")), 0D, dr("ELC_VALUE39")))
        _ncElc0 = dr.GetString("NC_ELC0").Trim
        _ncElc1 = dr.GetString("NC_ELC1").Trim
        _ncElc2 = dr.GetString("NC_ELC2").Trim
        _ncElc3 = dr.GetString("NC_ELC3").Trim
        _ncElc4 = dr.GetString("NC_ELC4").Trim
        _ncElc5 = dr.GetString("NC_ELC5").Trim
        _ncElc6 = dr.GetString("NC_ELC6").Trim
        _ncElc7 = dr.GetString("NC_ELC7").Trim
        _ncElc8 = dr.GetString("NC_ELC8").Trim
        _ncElc9 = dr.GetString("NC_ELC9").Trim
        _notes = dr.GetString("NOTES").Trim
        _suspend = dr.GetString("SUSPEND").Trim
        _approvedBy = dr.GetString("APPROVED_BY").Trim
        _approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
        _approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ELC_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", _ctrNo.Trim)
                cm.Parameters.AddWithValue("@VERSION", _version)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@CTR_TYPE", _ctrType.Trim)
                cm.Parameters.AddWithValue("@CTR_STATUS", _ctrStatus.Trim)
                cm.Parameters.AddWithValue("@ISSUED_DATE", _issuedDate.DBValueTime)
                cm.Parameters.AddWithValue("@EFFECTIVE_DATE", _effectiveDate.DBValueTime)
                cm.Parameters.AddWithValue("@EXPIRY_DATE", _expiryDate.DBValueTime)
                cm.Parameters.AddWithValue("@BASE_SALARY", _baseSalary)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@BANK_NAME", _bankName.Trim)
                cm.Parameters.AddWithValue("@BANK_ACC", _bankAcc.Trim)
                cm.Parameters.AddWithValue("@BENEFICIARY", _beneficiary.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC5", _extDesc5.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC6", _extDesc6.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC7", _extDesc7.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC8", _extDesc8.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC9", _extDesc9.Trim)
                cm.Parameters.AddWithValue("@VALUE0", _value0)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@VALUE6", _value6)
                cm.Parameters.AddWithValue("@VALUE7", _value7)
                cm.Parameters.AddWithValue("@VALUE8", _value8)
                cm.Parameters.AddWithValue("@VALUE9", _value9)
                cm.Parameters.AddWithValue("@ELC_DATE0", _elcDate0.DBValueTime)
                cm.Parameters.AddWithValue("@ELC_DATE1", _elcDate1.DBValueTime)
                cm.Parameters.AddWithValue("@ELC_DATE2", _elcDate2.DBValueTime)
                cm.Parameters.AddWithValue("@ELC_DATE3", _elcDate3.DBValueTime)
                cm.Parameters.AddWithValue("@ELC_DATE4", _elcDate4.DBValueTime)
                cm.Parameters.AddWithValue("@ELC_PERIOD1", _elcPeriod1)
                cm.Parameters.AddWithValue("@ELC_PERIOD2", _elcPeriod2)
                cm.Parameters.AddWithValue("@ELC_PERIOD3", _elcPeriod3)
                cm.Parameters.AddWithValue("@ELC_PERIOD4", _elcPeriod4)
                cm.Parameters.AddWithValue("@ELC_PERIOD5", _elcPeriod5)
                cm.Parameters.AddWithValue("@ELC_VALUE01", _elcValue01)
                cm.Parameters.AddWithValue("@ELC_VALUE02", _elcValue02)
                cm.Parameters.AddWithValue("@ELC_VALUE03", _elcValue03)
                cm.Parameters.AddWithValue("@ELC_VALUE04", _elcValue04)
                cm.Parameters.AddWithValue("@ELC_VALUE05", _elcValue05)
                cm.Parameters.AddWithValue("@ELC_VALUE06", _elcValue06)
                cm.Parameters.AddWithValue("@ELC_VALUE07", _elcValue07)
                cm.Parameters.AddWithValue("@ELC_VALUE08", _elcValue08)
                cm.Parameters.AddWithValue("@ELC_VALUE09", _elcValue09)
                cm.Parameters.AddWithValue("@ELC_VALUE10", _elcValue10)
                cm.Parameters.AddWithValue("@ELC_VALUE11", _elcValue11)
                cm.Parameters.AddWithValue("@ELC_VALUE12", _elcValue12)
                cm.Parameters.AddWithValue("@ELC_VALUE13", _elcValue13)
                cm.Parameters.AddWithValue("@ELC_VALUE14", _elcValue14)
                cm.Parameters.AddWithValue("@ELC_VALUE15", _elcValue15)
                cm.Parameters.AddWithValue("@ELC_VALUE16", _elcValue16)
                cm.Parameters.AddWithValue("@ELC_VALUE17", _elcValue17)
                cm.Parameters.AddWithValue("@ELC_VALUE18", _elcValue18)
                cm.Parameters.AddWithValue("@ELC_VALUE19", _elcValue19)
                cm.Parameters.AddWithValue("@ELC_VALUE20", _elcValue20)
                cm.Parameters.AddWithValue("@ELC_VALUE21", _elcValue21)
                cm.Parameters.AddWithValue("@ELC_VALUE22", _elcValue22)
                cm.Parameters.AddWithValue("@ELC_VALUE23", _elcValue23)
                cm.Parameters.AddWithValue("@ELC_VALUE24", _elcValue24)
                cm.Parameters.AddWithValue("@ELC_VALUE25", _elcValue25)
                cm.Parameters.AddWithValue("@ELC_VALUE26", _elcValue26)
                cm.Parameters.AddWithValue("@ELC_VALUE27", _elcValue27)
                cm.Parameters.AddWithValue("@ELC_VALUE28", _elcValue28)
                cm.Parameters.AddWithValue("@ELC_VALUE29", _elcValue29)
                cm.Parameters.AddWithValue("@ELC_VALUE30", _elcValue30)
                cm.Parameters.AddWithValue("@ELC_VALUE31", _elcValue31)
                cm.Parameters.AddWithValue("@ELC_VALUE32", _elcValue32)
                cm.Parameters.AddWithValue("@ELC_VALUE33", _elcValue33)
                cm.Parameters.AddWithValue("@ELC_VALUE34", _elcValue34)
                cm.Parameters.AddWithValue("@ELC_VALUE35", _elcValue35)
                cm.Parameters.AddWithValue("@ELC_VALUE36", _elcValue36)
                cm.Parameters.AddWithValue("@ELC_VALUE37", _elcValue37)
                cm.Parameters.AddWithValue("@ELC_VALUE38", _elcValue38)
                cm.Parameters.AddWithValue("@ELC_VALUE39", _elcValue39)
                cm.Parameters.AddWithValue("@NC_ELC0", _ncElc0.Trim)
                cm.Parameters.AddWithValue("@NC_ELC1", _ncElc1.Trim)
                cm.Parameters.AddWithValue("@NC_ELC2", _ncElc2.Trim)
                cm.Parameters.AddWithValue("@NC_ELC3", _ncElc3.Trim)
                cm.Parameters.AddWithValue("@NC_ELC4", _ncElc4.Trim)
                cm.Parameters.AddWithValue("@NC_ELC5", _ncElc5.Trim)
                cm.Parameters.AddWithValue("@NC_ELC6", _ncElc6.Trim)
                cm.Parameters.AddWithValue("@NC_ELC7", _ncElc7.Trim)
                cm.Parameters.AddWithValue("@NC_ELC8", _ncElc8.Trim)
                cm.Parameters.AddWithValue("@NC_ELC9", _ncElc9.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.Parameters.AddWithValue("@APPROVED_BY", _approvedBy.Trim)
                cm.Parameters.AddWithValue("@APPROVED_DATE", _approvedDate.DBValueTime)
                cm.Parameters.AddWithValue("@APPROVAL_NOTES", _approvalNotes.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ctrNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_ELC WHERE DTB=@DTB AND CTR_NO=@CTR_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CTR_NO", criteria._ctrNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ELCInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneELC(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetELC(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "NewRevision", "Release", "Print", "ExcelF", "Word", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ELC"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ELCInfoList.GetELCInfoList
    End Function

#End Region

End Class
End Namespace
