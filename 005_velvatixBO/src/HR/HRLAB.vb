Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Xml.Linq
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' The captions of the HR screens' extension fields (certificates, contracts, insurances, payroll
''' values, recruitment, timesheet values) for the current business entity. A field whose caption is
''' empty is hidden by its screen. Kept as one velvatix_RFMSC row (table code HLB), the captions as XML
''' in PSM_DATA.
''' </summary>
<Serializable()> _
Public Class HRLAB
    Inherits BusinessBase(Of HRLAB)
    Implements IGenPartObject

    Friend Const VELVATIX_TB As String = "HLB"
    Friend Const KEY_FIELDS As String = "HRLAB"

#Region " Business Properties "

    Private _DTB As String
    Private _cerExtDesc0 As String = String.Empty
    Private _cerExtDesc1 As String = String.Empty
    Private _cerExtDesc2 As String = String.Empty
    Private _cerExtDesc3 As String = String.Empty
    Private _cerExtDesc4 As String = String.Empty
    Private _cerExtDesc5 As String = String.Empty
    Private _cerExtDesc6 As String = String.Empty
    Private _cerExtDesc7 As String = String.Empty
    Private _cerExtDesc8 As String = String.Empty
    Private _cerExtDesc9 As String = String.Empty
    Private _ctrExtDesc0 As String = String.Empty
    Private _ctrExtDesc1 As String = String.Empty
    Private _ctrExtDesc2 As String = String.Empty
    Private _ctrExtDesc3 As String = String.Empty
    Private _ctrExtDesc4 As String = String.Empty
    Private _ctrExtDesc5 As String = String.Empty
    Private _ctrExtDesc6 As String = String.Empty
    Private _ctrExtDesc7 As String = String.Empty
    Private _ctrExtDesc8 As String = String.Empty
    Private _ctrExtDesc9 As String = String.Empty
    Private _ctrValue0 As String = String.Empty
    Private _ctrValue1 As String = String.Empty
    Private _ctrValue2 As String = String.Empty
    Private _ctrValue3 As String = String.Empty
    Private _ctrValue4 As String = String.Empty
    Private _ctrValue5 As String = String.Empty
    Private _ctrValue6 As String = String.Empty
    Private _ctrValue7 As String = String.Empty
    Private _ctrValue8 As String = String.Empty
    Private _ctrValue9 As String = String.Empty
    Private _eprExtDate1 As String = String.Empty
    Private _eprExtDate2 As String = String.Empty
    Private _eprExtDate3 As String = String.Empty
    Private _eprExtDate4 As String = String.Empty
    Private _eprExtDate5 As String = String.Empty
    Private _eprExtDesc1 As String = String.Empty
    Private _eprExtDesc2 As String = String.Empty
    Private _eprExtDesc3 As String = String.Empty
    Private _eprExtDesc4 As String = String.Empty
    Private _eprExtDesc5 As String = String.Empty
    Private _eprValue01 As String = String.Empty
    Private _eprValue02 As String = String.Empty
    Private _eprValue03 As String = String.Empty
    Private _eprValue04 As String = String.Empty
    Private _eprValue05 As String = String.Empty
    Private _eprValue06 As String = String.Empty
    Private _eprValue07 As String = String.Empty
    Private _eprValue08 As String = String.Empty
    Private _eprValue09 As String = String.Empty
    Private _eprValue10 As String = String.Empty
    Private _eprValue11 As String = String.Empty
    Private _eprValue12 As String = String.Empty
    Private _eprValue13 As String = String.Empty
    Private _eprValue14 As String = String.Empty
    Private _eprValue15 As String = String.Empty
    Private _eprValue16 As String = String.Empty
    Private _eprValue17 As String = String.Empty
    Private _eprValue18 As String = String.Empty
    Private _eprValue19 As String = String.Empty
    Private _eprValue20 As String = String.Empty
    Private _eprValue21 As String = String.Empty
    Private _eprValue22 As String = String.Empty
    Private _eprValue23 As String = String.Empty
    Private _eprValue24 As String = String.Empty
    Private _eprValue25 As String = String.Empty
    Private _eprValue26 As String = String.Empty
    Private _eprValue27 As String = String.Empty
    Private _eprValue28 As String = String.Empty
    Private _eprValue29 As String = String.Empty
    Private _eprValue30 As String = String.Empty
    Private _insExtDate1 As String = String.Empty
    Private _insExtDate2 As String = String.Empty
    Private _insExtDate3 As String = String.Empty
    Private _insExtDate4 As String = String.Empty
    Private _insExtDate5 As String = String.Empty
    Private _insExtDesc1 As String = String.Empty
    Private _insExtDesc2 As String = String.Empty
    Private _insExtDesc3 As String = String.Empty
    Private _insExtDesc4 As String = String.Empty
    Private _insExtDesc5 As String = String.Empty
    Private _insExtValue1 As String = String.Empty
    Private _insExtValue2 As String = String.Empty
    Private _insExtValue3 As String = String.Empty
    Private _insExtValue4 As String = String.Empty
    Private _insExtValue5 As String = String.Empty
    Private _rcrExtDesc1 As String = String.Empty
    Private _rcrExtDesc2 As String = String.Empty
    Private _rcrExtDesc3 As String = String.Empty
    Private _rcrExtDesc4 As String = String.Empty
    Private _recruitmentAdmin As String = String.Empty
    Private _tshValue1 As String = String.Empty
    Private _tshValue2 As String = String.Empty
    Private _tshValue3 As String = String.Empty
    Private _tshValue4 As String = String.Empty
    Private _tshValue5 As String = String.Empty

    Public Property CerExtDesc0() As String
        Get
            Return _cerExtDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc0.Equals(value) Then
                _cerExtDesc0 = value
                PropertyHasChanged("CerExtDesc0")
            End If
        End Set
    End Property

    Public Property CerExtDesc1() As String
        Get
            Return _cerExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc1.Equals(value) Then
                _cerExtDesc1 = value
                PropertyHasChanged("CerExtDesc1")
            End If
        End Set
    End Property

    Public Property CerExtDesc2() As String
        Get
            Return _cerExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc2.Equals(value) Then
                _cerExtDesc2 = value
                PropertyHasChanged("CerExtDesc2")
            End If
        End Set
    End Property

    Public Property CerExtDesc3() As String
        Get
            Return _cerExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc3.Equals(value) Then
                _cerExtDesc3 = value
                PropertyHasChanged("CerExtDesc3")
            End If
        End Set
    End Property

    Public Property CerExtDesc4() As String
        Get
            Return _cerExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc4.Equals(value) Then
                _cerExtDesc4 = value
                PropertyHasChanged("CerExtDesc4")
            End If
        End Set
    End Property

    Public Property CerExtDesc5() As String
        Get
            Return _cerExtDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc5.Equals(value) Then
                _cerExtDesc5 = value
                PropertyHasChanged("CerExtDesc5")
            End If
        End Set
    End Property

    Public Property CerExtDesc6() As String
        Get
            Return _cerExtDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc6.Equals(value) Then
                _cerExtDesc6 = value
                PropertyHasChanged("CerExtDesc6")
            End If
        End Set
    End Property

    Public Property CerExtDesc7() As String
        Get
            Return _cerExtDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc7.Equals(value) Then
                _cerExtDesc7 = value
                PropertyHasChanged("CerExtDesc7")
            End If
        End Set
    End Property

    Public Property CerExtDesc8() As String
        Get
            Return _cerExtDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc8.Equals(value) Then
                _cerExtDesc8 = value
                PropertyHasChanged("CerExtDesc8")
            End If
        End Set
    End Property

    Public Property CerExtDesc9() As String
        Get
            Return _cerExtDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cerExtDesc9.Equals(value) Then
                _cerExtDesc9 = value
                PropertyHasChanged("CerExtDesc9")
            End If
        End Set
    End Property

    Public Property CtrExtDesc0() As String
        Get
            Return _ctrExtDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc0.Equals(value) Then
                _ctrExtDesc0 = value
                PropertyHasChanged("CtrExtDesc0")
            End If
        End Set
    End Property

    Public Property CtrExtDesc1() As String
        Get
            Return _ctrExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc1.Equals(value) Then
                _ctrExtDesc1 = value
                PropertyHasChanged("CtrExtDesc1")
            End If
        End Set
    End Property

    Public Property CtrExtDesc2() As String
        Get
            Return _ctrExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc2.Equals(value) Then
                _ctrExtDesc2 = value
                PropertyHasChanged("CtrExtDesc2")
            End If
        End Set
    End Property

    Public Property CtrExtDesc3() As String
        Get
            Return _ctrExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc3.Equals(value) Then
                _ctrExtDesc3 = value
                PropertyHasChanged("CtrExtDesc3")
            End If
        End Set
    End Property

    Public Property CtrExtDesc4() As String
        Get
            Return _ctrExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc4.Equals(value) Then
                _ctrExtDesc4 = value
                PropertyHasChanged("CtrExtDesc4")
            End If
        End Set
    End Property

    Public Property CtrExtDesc5() As String
        Get
            Return _ctrExtDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc5.Equals(value) Then
                _ctrExtDesc5 = value
                PropertyHasChanged("CtrExtDesc5")
            End If
        End Set
    End Property

    Public Property CtrExtDesc6() As String
        Get
            Return _ctrExtDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc6.Equals(value) Then
                _ctrExtDesc6 = value
                PropertyHasChanged("CtrExtDesc6")
            End If
        End Set
    End Property

    Public Property CtrExtDesc7() As String
        Get
            Return _ctrExtDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc7.Equals(value) Then
                _ctrExtDesc7 = value
                PropertyHasChanged("CtrExtDesc7")
            End If
        End Set
    End Property

    Public Property CtrExtDesc8() As String
        Get
            Return _ctrExtDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc8.Equals(value) Then
                _ctrExtDesc8 = value
                PropertyHasChanged("CtrExtDesc8")
            End If
        End Set
    End Property

    Public Property CtrExtDesc9() As String
        Get
            Return _ctrExtDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrExtDesc9.Equals(value) Then
                _ctrExtDesc9 = value
                PropertyHasChanged("CtrExtDesc9")
            End If
        End Set
    End Property

    Public Property CtrValue0() As String
        Get
            Return _ctrValue0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue0.Equals(value) Then
                _ctrValue0 = value
                PropertyHasChanged("CtrValue0")
            End If
        End Set
    End Property

    Public Property CtrValue1() As String
        Get
            Return _ctrValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue1.Equals(value) Then
                _ctrValue1 = value
                PropertyHasChanged("CtrValue1")
            End If
        End Set
    End Property

    Public Property CtrValue2() As String
        Get
            Return _ctrValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue2.Equals(value) Then
                _ctrValue2 = value
                PropertyHasChanged("CtrValue2")
            End If
        End Set
    End Property

    Public Property CtrValue3() As String
        Get
            Return _ctrValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue3.Equals(value) Then
                _ctrValue3 = value
                PropertyHasChanged("CtrValue3")
            End If
        End Set
    End Property

    Public Property CtrValue4() As String
        Get
            Return _ctrValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue4.Equals(value) Then
                _ctrValue4 = value
                PropertyHasChanged("CtrValue4")
            End If
        End Set
    End Property

    Public Property CtrValue5() As String
        Get
            Return _ctrValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue5.Equals(value) Then
                _ctrValue5 = value
                PropertyHasChanged("CtrValue5")
            End If
        End Set
    End Property

    Public Property CtrValue6() As String
        Get
            Return _ctrValue6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue6.Equals(value) Then
                _ctrValue6 = value
                PropertyHasChanged("CtrValue6")
            End If
        End Set
    End Property

    Public Property CtrValue7() As String
        Get
            Return _ctrValue7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue7.Equals(value) Then
                _ctrValue7 = value
                PropertyHasChanged("CtrValue7")
            End If
        End Set
    End Property

    Public Property CtrValue8() As String
        Get
            Return _ctrValue8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue8.Equals(value) Then
                _ctrValue8 = value
                PropertyHasChanged("CtrValue8")
            End If
        End Set
    End Property

    Public Property CtrValue9() As String
        Get
            Return _ctrValue9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrValue9.Equals(value) Then
                _ctrValue9 = value
                PropertyHasChanged("CtrValue9")
            End If
        End Set
    End Property

    Public Property EprExtDate1() As String
        Get
            Return _eprExtDate1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDate1.Equals(value) Then
                _eprExtDate1 = value
                PropertyHasChanged("EprExtDate1")
            End If
        End Set
    End Property

    Public Property EprExtDate2() As String
        Get
            Return _eprExtDate2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDate2.Equals(value) Then
                _eprExtDate2 = value
                PropertyHasChanged("EprExtDate2")
            End If
        End Set
    End Property

    Public Property EprExtDate3() As String
        Get
            Return _eprExtDate3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDate3.Equals(value) Then
                _eprExtDate3 = value
                PropertyHasChanged("EprExtDate3")
            End If
        End Set
    End Property

    Public Property EprExtDate4() As String
        Get
            Return _eprExtDate4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDate4.Equals(value) Then
                _eprExtDate4 = value
                PropertyHasChanged("EprExtDate4")
            End If
        End Set
    End Property

    Public Property EprExtDate5() As String
        Get
            Return _eprExtDate5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDate5.Equals(value) Then
                _eprExtDate5 = value
                PropertyHasChanged("EprExtDate5")
            End If
        End Set
    End Property

    Public Property EprExtDesc1() As String
        Get
            Return _eprExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDesc1.Equals(value) Then
                _eprExtDesc1 = value
                PropertyHasChanged("EprExtDesc1")
            End If
        End Set
    End Property

    Public Property EprExtDesc2() As String
        Get
            Return _eprExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDesc2.Equals(value) Then
                _eprExtDesc2 = value
                PropertyHasChanged("EprExtDesc2")
            End If
        End Set
    End Property

    Public Property EprExtDesc3() As String
        Get
            Return _eprExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDesc3.Equals(value) Then
                _eprExtDesc3 = value
                PropertyHasChanged("EprExtDesc3")
            End If
        End Set
    End Property

    Public Property EprExtDesc4() As String
        Get
            Return _eprExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDesc4.Equals(value) Then
                _eprExtDesc4 = value
                PropertyHasChanged("EprExtDesc4")
            End If
        End Set
    End Property

    Public Property EprExtDesc5() As String
        Get
            Return _eprExtDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprExtDesc5.Equals(value) Then
                _eprExtDesc5 = value
                PropertyHasChanged("EprExtDesc5")
            End If
        End Set
    End Property

    Public Property EprValue01() As String
        Get
            Return _eprValue01
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue01.Equals(value) Then
                _eprValue01 = value
                PropertyHasChanged("EprValue01")
            End If
        End Set
    End Property

    Public Property EprValue02() As String
        Get
            Return _eprValue02
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue02.Equals(value) Then
                _eprValue02 = value
                PropertyHasChanged("EprValue02")
            End If
        End Set
    End Property

    Public Property EprValue03() As String
        Get
            Return _eprValue03
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue03.Equals(value) Then
                _eprValue03 = value
                PropertyHasChanged("EprValue03")
            End If
        End Set
    End Property

    Public Property EprValue04() As String
        Get
            Return _eprValue04
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue04.Equals(value) Then
                _eprValue04 = value
                PropertyHasChanged("EprValue04")
            End If
        End Set
    End Property

    Public Property EprValue05() As String
        Get
            Return _eprValue05
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue05.Equals(value) Then
                _eprValue05 = value
                PropertyHasChanged("EprValue05")
            End If
        End Set
    End Property

    Public Property EprValue06() As String
        Get
            Return _eprValue06
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue06.Equals(value) Then
                _eprValue06 = value
                PropertyHasChanged("EprValue06")
            End If
        End Set
    End Property

    Public Property EprValue07() As String
        Get
            Return _eprValue07
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue07.Equals(value) Then
                _eprValue07 = value
                PropertyHasChanged("EprValue07")
            End If
        End Set
    End Property

    Public Property EprValue08() As String
        Get
            Return _eprValue08
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue08.Equals(value) Then
                _eprValue08 = value
                PropertyHasChanged("EprValue08")
            End If
        End Set
    End Property

    Public Property EprValue09() As String
        Get
            Return _eprValue09
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue09.Equals(value) Then
                _eprValue09 = value
                PropertyHasChanged("EprValue09")
            End If
        End Set
    End Property

    Public Property EprValue10() As String
        Get
            Return _eprValue10
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue10.Equals(value) Then
                _eprValue10 = value
                PropertyHasChanged("EprValue10")
            End If
        End Set
    End Property

    Public Property EprValue11() As String
        Get
            Return _eprValue11
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue11.Equals(value) Then
                _eprValue11 = value
                PropertyHasChanged("EprValue11")
            End If
        End Set
    End Property

    Public Property EprValue12() As String
        Get
            Return _eprValue12
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue12.Equals(value) Then
                _eprValue12 = value
                PropertyHasChanged("EprValue12")
            End If
        End Set
    End Property

    Public Property EprValue13() As String
        Get
            Return _eprValue13
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue13.Equals(value) Then
                _eprValue13 = value
                PropertyHasChanged("EprValue13")
            End If
        End Set
    End Property

    Public Property EprValue14() As String
        Get
            Return _eprValue14
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue14.Equals(value) Then
                _eprValue14 = value
                PropertyHasChanged("EprValue14")
            End If
        End Set
    End Property

    Public Property EprValue15() As String
        Get
            Return _eprValue15
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue15.Equals(value) Then
                _eprValue15 = value
                PropertyHasChanged("EprValue15")
            End If
        End Set
    End Property

    Public Property EprValue16() As String
        Get
            Return _eprValue16
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue16.Equals(value) Then
                _eprValue16 = value
                PropertyHasChanged("EprValue16")
            End If
        End Set
    End Property

    Public Property EprValue17() As String
        Get
            Return _eprValue17
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue17.Equals(value) Then
                _eprValue17 = value
                PropertyHasChanged("EprValue17")
            End If
        End Set
    End Property

    Public Property EprValue18() As String
        Get
            Return _eprValue18
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue18.Equals(value) Then
                _eprValue18 = value
                PropertyHasChanged("EprValue18")
            End If
        End Set
    End Property

    Public Property EprValue19() As String
        Get
            Return _eprValue19
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue19.Equals(value) Then
                _eprValue19 = value
                PropertyHasChanged("EprValue19")
            End If
        End Set
    End Property

    Public Property EprValue20() As String
        Get
            Return _eprValue20
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue20.Equals(value) Then
                _eprValue20 = value
                PropertyHasChanged("EprValue20")
            End If
        End Set
    End Property

    Public Property EprValue21() As String
        Get
            Return _eprValue21
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue21.Equals(value) Then
                _eprValue21 = value
                PropertyHasChanged("EprValue21")
            End If
        End Set
    End Property

    Public Property EprValue22() As String
        Get
            Return _eprValue22
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue22.Equals(value) Then
                _eprValue22 = value
                PropertyHasChanged("EprValue22")
            End If
        End Set
    End Property

    Public Property EprValue23() As String
        Get
            Return _eprValue23
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue23.Equals(value) Then
                _eprValue23 = value
                PropertyHasChanged("EprValue23")
            End If
        End Set
    End Property

    Public Property EprValue24() As String
        Get
            Return _eprValue24
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue24.Equals(value) Then
                _eprValue24 = value
                PropertyHasChanged("EprValue24")
            End If
        End Set
    End Property

    Public Property EprValue25() As String
        Get
            Return _eprValue25
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue25.Equals(value) Then
                _eprValue25 = value
                PropertyHasChanged("EprValue25")
            End If
        End Set
    End Property

    Public Property EprValue26() As String
        Get
            Return _eprValue26
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue26.Equals(value) Then
                _eprValue26 = value
                PropertyHasChanged("EprValue26")
            End If
        End Set
    End Property

    Public Property EprValue27() As String
        Get
            Return _eprValue27
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue27.Equals(value) Then
                _eprValue27 = value
                PropertyHasChanged("EprValue27")
            End If
        End Set
    End Property

    Public Property EprValue28() As String
        Get
            Return _eprValue28
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue28.Equals(value) Then
                _eprValue28 = value
                PropertyHasChanged("EprValue28")
            End If
        End Set
    End Property

    Public Property EprValue29() As String
        Get
            Return _eprValue29
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue29.Equals(value) Then
                _eprValue29 = value
                PropertyHasChanged("EprValue29")
            End If
        End Set
    End Property

    Public Property EprValue30() As String
        Get
            Return _eprValue30
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eprValue30.Equals(value) Then
                _eprValue30 = value
                PropertyHasChanged("EprValue30")
            End If
        End Set
    End Property

    Public Property InsExtDate1() As String
        Get
            Return _insExtDate1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDate1.Equals(value) Then
                _insExtDate1 = value
                PropertyHasChanged("InsExtDate1")
            End If
        End Set
    End Property

    Public Property InsExtDate2() As String
        Get
            Return _insExtDate2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDate2.Equals(value) Then
                _insExtDate2 = value
                PropertyHasChanged("InsExtDate2")
            End If
        End Set
    End Property

    Public Property InsExtDate3() As String
        Get
            Return _insExtDate3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDate3.Equals(value) Then
                _insExtDate3 = value
                PropertyHasChanged("InsExtDate3")
            End If
        End Set
    End Property

    Public Property InsExtDate4() As String
        Get
            Return _insExtDate4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDate4.Equals(value) Then
                _insExtDate4 = value
                PropertyHasChanged("InsExtDate4")
            End If
        End Set
    End Property

    Public Property InsExtDate5() As String
        Get
            Return _insExtDate5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDate5.Equals(value) Then
                _insExtDate5 = value
                PropertyHasChanged("InsExtDate5")
            End If
        End Set
    End Property

    Public Property InsExtDesc1() As String
        Get
            Return _insExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDesc1.Equals(value) Then
                _insExtDesc1 = value
                PropertyHasChanged("InsExtDesc1")
            End If
        End Set
    End Property

    Public Property InsExtDesc2() As String
        Get
            Return _insExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDesc2.Equals(value) Then
                _insExtDesc2 = value
                PropertyHasChanged("InsExtDesc2")
            End If
        End Set
    End Property

    Public Property InsExtDesc3() As String
        Get
            Return _insExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDesc3.Equals(value) Then
                _insExtDesc3 = value
                PropertyHasChanged("InsExtDesc3")
            End If
        End Set
    End Property

    Public Property InsExtDesc4() As String
        Get
            Return _insExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDesc4.Equals(value) Then
                _insExtDesc4 = value
                PropertyHasChanged("InsExtDesc4")
            End If
        End Set
    End Property

    Public Property InsExtDesc5() As String
        Get
            Return _insExtDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtDesc5.Equals(value) Then
                _insExtDesc5 = value
                PropertyHasChanged("InsExtDesc5")
            End If
        End Set
    End Property

    Public Property InsExtValue1() As String
        Get
            Return _insExtValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtValue1.Equals(value) Then
                _insExtValue1 = value
                PropertyHasChanged("InsExtValue1")
            End If
        End Set
    End Property

    Public Property InsExtValue2() As String
        Get
            Return _insExtValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtValue2.Equals(value) Then
                _insExtValue2 = value
                PropertyHasChanged("InsExtValue2")
            End If
        End Set
    End Property

    Public Property InsExtValue3() As String
        Get
            Return _insExtValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtValue3.Equals(value) Then
                _insExtValue3 = value
                PropertyHasChanged("InsExtValue3")
            End If
        End Set
    End Property

    Public Property InsExtValue4() As String
        Get
            Return _insExtValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtValue4.Equals(value) Then
                _insExtValue4 = value
                PropertyHasChanged("InsExtValue4")
            End If
        End Set
    End Property

    Public Property InsExtValue5() As String
        Get
            Return _insExtValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insExtValue5.Equals(value) Then
                _insExtValue5 = value
                PropertyHasChanged("InsExtValue5")
            End If
        End Set
    End Property

    Public Property RcrExtDesc1() As String
        Get
            Return _rcrExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rcrExtDesc1.Equals(value) Then
                _rcrExtDesc1 = value
                PropertyHasChanged("RcrExtDesc1")
            End If
        End Set
    End Property

    Public Property RcrExtDesc2() As String
        Get
            Return _rcrExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rcrExtDesc2.Equals(value) Then
                _rcrExtDesc2 = value
                PropertyHasChanged("RcrExtDesc2")
            End If
        End Set
    End Property

    Public Property RcrExtDesc3() As String
        Get
            Return _rcrExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rcrExtDesc3.Equals(value) Then
                _rcrExtDesc3 = value
                PropertyHasChanged("RcrExtDesc3")
            End If
        End Set
    End Property

    Public Property RcrExtDesc4() As String
        Get
            Return _rcrExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rcrExtDesc4.Equals(value) Then
                _rcrExtDesc4 = value
                PropertyHasChanged("RcrExtDesc4")
            End If
        End Set
    End Property

    Public Property RecruitmentAdmin() As String
        Get
            Return _recruitmentAdmin
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _recruitmentAdmin.Equals(value) Then
                _recruitmentAdmin = value
                PropertyHasChanged("RecruitmentAdmin")
            End If
        End Set
    End Property

    Public Property TshValue1() As String
        Get
            Return _tshValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tshValue1.Equals(value) Then
                _tshValue1 = value
                PropertyHasChanged("TshValue1")
            End If
        End Set
    End Property

    Public Property TshValue2() As String
        Get
            Return _tshValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tshValue2.Equals(value) Then
                _tshValue2 = value
                PropertyHasChanged("TshValue2")
            End If
        End Set
    End Property

    Public Property TshValue3() As String
        Get
            Return _tshValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tshValue3.Equals(value) Then
                _tshValue3 = value
                PropertyHasChanged("TshValue3")
            End If
        End Set
    End Property

    Public Property TshValue4() As String
        Get
            Return _tshValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tshValue4.Equals(value) Then
                _tshValue4 = value
                PropertyHasChanged("TshValue4")
            End If
        End Set
    End Property

    Public Property TshValue5() As String
        Get
            Return _tshValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tshValue5.Equals(value) Then
                _tshValue5 = value
                PropertyHasChanged("TshValue5")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return KEY_FIELDS
    End Function

    ''' <summary>Every caption property; each is kept as one element of PSM_DATA.</summary>
    Private Shared Function Captions() As IEnumerable(Of PropertyInfo)
        Return From p In GetType(HRLAB).GetProperties(BindingFlags.Public Or BindingFlags.Instance)
               Where p.PropertyType Is GetType(String) AndAlso p.CanWrite
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>Whether the current business entity has saved its HR labels.</summary>
    Public Shared Function Exists() As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Shared Function NewHRLabels() As HRLAB
        Return DataPortal.Create(Of HRLAB)(New Criteria())
    End Function

    ''' <summary>The labels of the current business entity; all empty when none were saved.</summary>
    Public Shared Function GetLBL() As HRLAB
        Return DataPortal.Fetch(Of HRLAB)(New Criteria())
    End Function

    Public Overrides Function Save() As HRLAB
        ApplyEdit()
        Return MyBase.Save()
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Dim data As String = Nothing
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PSM_DATA FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then data = dr.GetString("PSM_DATA")
                End Using
            End Using
        End Using
        If data Is Nothing Then
            MarkNew()
            Return
        End If
        If data.Length > 0 Then
            Dim values As XElement = XElement.Parse(data)
            For Each caption As PropertyInfo In Captions()
                Dim element As XElement = values.Element(caption.Name)
                If element IsNot Nothing Then caption.SetValue(Me, element.Value, Nothing)
            Next
        End If
        MarkOld()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Dim data As New XElement("HRLAB", From caption In Captions() Select New XElement(caption.Name, caption.GetValue(Me, Nothing)))
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                cm.Parameters.AddWithValue("@LOOKUP", String.Empty)
                cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
                cm.Parameters.AddWithValue("@PSM_DATA", data.ToString(SaveOptions.DisableFormatting))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return Clone()
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetLBL()
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Amend}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "HRLAB"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

#End Region

End Class
End Namespace
