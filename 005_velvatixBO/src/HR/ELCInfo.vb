Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ELCInfoList: one labour contract, as its latest version.
''' </summary>
<Serializable()> _
Public Class ELCInfo
    Inherits ReadOnlyBase(Of ELCInfo)
    Implements IComparable

    Friend _ctrNo As String = String.Empty
    Friend _version As Integer
    Friend _emplCode As String = String.Empty
    Friend _ctrType As String = String.Empty
    Friend _ctrStatus As String = String.Empty
    Friend _issuedDate As SmartDate
    Friend _effectiveDate As SmartDate
    Friend _expiryDate As SmartDate
    Friend _baseSalary As Decimal
    Friend _convCode As String = String.Empty
    Friend _bankName As String = String.Empty
    Friend _bankAcc As String = String.Empty
    Friend _beneficiary As String = String.Empty
    Friend _extDesc0 As String = String.Empty
    Friend _extDesc1 As String = String.Empty
    Friend _extDesc2 As String = String.Empty
    Friend _extDesc3 As String = String.Empty
    Friend _extDesc4 As String = String.Empty
    Friend _extDesc5 As String = String.Empty
    Friend _extDesc6 As String = String.Empty
    Friend _extDesc7 As String = String.Empty
    Friend _extDesc8 As String = String.Empty
    Friend _extDesc9 As String = String.Empty
    Friend _value0 As Decimal
    Friend _value1 As Decimal
    Friend _value2 As Decimal
    Friend _value3 As Decimal
    Friend _value4 As Decimal
    Friend _value5 As Decimal
    Friend _value6 As Decimal
    Friend _value7 As Decimal
    Friend _value8 As Decimal
    Friend _value9 As Decimal
    Friend _elcDate0 As SmartDate
    Friend _elcDate1 As SmartDate
    Friend _elcDate2 As SmartDate
    Friend _elcDate3 As SmartDate
    Friend _elcDate4 As SmartDate
    Friend _elcPeriod1 As Integer
    Friend _elcPeriod2 As Integer
    Friend _elcPeriod3 As Integer
    Friend _elcPeriod4 As Integer
    Friend _elcPeriod5 As Integer
    Friend _elcValue01 As Decimal
    Friend _elcValue02 As Decimal
    Friend _elcValue03 As Decimal
    Friend _elcValue04 As Decimal
    Friend _elcValue05 As Decimal
    Friend _elcValue06 As Decimal
    Friend _elcValue07 As Decimal
    Friend _elcValue08 As Decimal
    Friend _elcValue09 As Decimal
    Friend _elcValue10 As Decimal
    Friend _elcValue11 As Decimal
    Friend _elcValue12 As Decimal
    Friend _elcValue13 As Decimal
    Friend _elcValue14 As Decimal
    Friend _elcValue15 As Decimal
    Friend _elcValue16 As Decimal
    Friend _elcValue17 As Decimal
    Friend _elcValue18 As Decimal
    Friend _elcValue19 As Decimal
    Friend _elcValue20 As Decimal
    Friend _elcValue21 As Decimal
    Friend _elcValue22 As Decimal
    Friend _elcValue23 As Decimal
    Friend _elcValue24 As Decimal
    Friend _elcValue25 As Decimal
    Friend _elcValue26 As Decimal
    Friend _elcValue27 As Decimal
    Friend _elcValue28 As Decimal
    Friend _elcValue29 As Decimal
    Friend _elcValue30 As Decimal
    Friend _elcValue31 As Decimal
    Friend _elcValue32 As Decimal
    Friend _elcValue33 As Decimal
    Friend _elcValue34 As Decimal
    Friend _elcValue35 As Decimal
    Friend _elcValue36 As Decimal
    Friend _elcValue37 As Decimal
    Friend _elcValue38 As Decimal
    Friend _elcValue39 As Decimal
    Friend _ncElc0 As String = String.Empty
    Friend _ncElc1 As String = String.Empty
    Friend _ncElc2 As String = String.Empty
    Friend _ncElc3 As String = String.Empty
    Friend _ncElc4 As String = String.Empty
    Friend _ncElc5 As String = String.Empty
    Friend _ncElc6 As String = String.Empty
    Friend _ncElc7 As String = String.Empty
    Friend _ncElc8 As String = String.Empty
    Friend _ncElc9 As String = String.Empty
    Friend _notes As String = String.Empty
    Friend _suspend As String = String.Empty
    Friend _approvedBy As String = String.Empty
    Friend _approvedDate As SmartDate
    Friend _approvalNotes As String = String.Empty

    Public ReadOnly Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
    End Property

    Public ReadOnly Property Version() As Integer
        Get
            Return _version
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property CtrType() As String
        Get
            Return _ctrType
        End Get
    End Property

    Public ReadOnly Property CtrStatus() As String
        Get
            Return _ctrStatus
        End Get
    End Property

    Public ReadOnly Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
    End Property

    Public ReadOnly Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
    End Property

    Public ReadOnly Property BaseSalary() As Decimal
        Get
            Return _baseSalary
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property BankName() As String
        Get
            Return _bankName
        End Get
    End Property

    Public ReadOnly Property BankAcc() As String
        Get
            Return _bankAcc
        End Get
    End Property

    Public ReadOnly Property Beneficiary() As String
        Get
            Return _beneficiary
        End Get
    End Property

    Public ReadOnly Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
    End Property

    Public ReadOnly Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
    End Property

    Public ReadOnly Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
    End Property

    Public ReadOnly Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
    End Property

    Public ReadOnly Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
    End Property

    Public ReadOnly Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
    End Property

    Public ReadOnly Property ExtDesc6() As String
        Get
            Return _extDesc6
        End Get
    End Property

    Public ReadOnly Property ExtDesc7() As String
        Get
            Return _extDesc7
        End Get
    End Property

    Public ReadOnly Property ExtDesc8() As String
        Get
            Return _extDesc8
        End Get
    End Property

    Public ReadOnly Property ExtDesc9() As String
        Get
            Return _extDesc9
        End Get
    End Property

    Public ReadOnly Property Value0() As Decimal
        Get
            Return _value0
        End Get
    End Property

    Public ReadOnly Property Value1() As Decimal
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As Decimal
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As Decimal
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As Decimal
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As Decimal
        Get
            Return _value5
        End Get
    End Property

    Public ReadOnly Property Value6() As Decimal
        Get
            Return _value6
        End Get
    End Property

    Public ReadOnly Property Value7() As Decimal
        Get
            Return _value7
        End Get
    End Property

    Public ReadOnly Property Value8() As Decimal
        Get
            Return _value8
        End Get
    End Property

    Public ReadOnly Property Value9() As Decimal
        Get
            Return _value9
        End Get
    End Property

    Public ReadOnly Property ElcDate0() As String
        Get
            Return _elcDate0.Text
        End Get
    End Property

    Public ReadOnly Property ElcDate1() As String
        Get
            Return _elcDate1.Text
        End Get
    End Property

    Public ReadOnly Property ElcDate2() As String
        Get
            Return _elcDate2.Text
        End Get
    End Property

    Public ReadOnly Property ElcDate3() As String
        Get
            Return _elcDate3.Text
        End Get
    End Property

    Public ReadOnly Property ElcDate4() As String
        Get
            Return _elcDate4.Text
        End Get
    End Property

    Public ReadOnly Property ElcPeriod1() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod1).Text
        End Get
    End Property

    Public ReadOnly Property ElcPeriod2() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod2).Text
        End Get
    End Property

    Public ReadOnly Property ElcPeriod3() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod3).Text
        End Get
    End Property

    Public ReadOnly Property ElcPeriod4() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod4).Text
        End Get
    End Property

    Public ReadOnly Property ElcPeriod5() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_elcPeriod5).Text
        End Get
    End Property

    Public ReadOnly Property ElcValue01() As Decimal
        Get
            Return _elcValue01
        End Get
    End Property

    Public ReadOnly Property ElcValue02() As Decimal
        Get
            Return _elcValue02
        End Get
    End Property

    Public ReadOnly Property ElcValue03() As Decimal
        Get
            Return _elcValue03
        End Get
    End Property

    Public ReadOnly Property ElcValue04() As Decimal
        Get
            Return _elcValue04
        End Get
    End Property

    Public ReadOnly Property ElcValue05() As Decimal
        Get
            Return _elcValue05
        End Get
    End Property

    Public ReadOnly Property ElcValue06() As Decimal
        Get
            Return _elcValue06
        End Get
    End Property

    Public ReadOnly Property ElcValue07() As Decimal
        Get
            Return _elcValue07
        End Get
    End Property

    Public ReadOnly Property ElcValue08() As Decimal
        Get
            Return _elcValue08
        End Get
    End Property

    Public ReadOnly Property ElcValue09() As Decimal
        Get
            Return _elcValue09
        End Get
    End Property

    Public ReadOnly Property ElcValue10() As Decimal
        Get
            Return _elcValue10
        End Get
    End Property

    Public ReadOnly Property ElcValue11() As Decimal
        Get
            Return _elcValue11
        End Get
    End Property

    Public ReadOnly Property ElcValue12() As Decimal
        Get
            Return _elcValue12
        End Get
    End Property

    Public ReadOnly Property ElcValue13() As Decimal
        Get
            Return _elcValue13
        End Get
    End Property

    Public ReadOnly Property ElcValue14() As Decimal
        Get
            Return _elcValue14
        End Get
    End Property

    Public ReadOnly Property ElcValue15() As Decimal
        Get
            Return _elcValue15
        End Get
    End Property

    Public ReadOnly Property ElcValue16() As Decimal
        Get
            Return _elcValue16
        End Get
    End Property

    Public ReadOnly Property ElcValue17() As Decimal
        Get
            Return _elcValue17
        End Get
    End Property

    Public ReadOnly Property ElcValue18() As Decimal
        Get
            Return _elcValue18
        End Get
    End Property

    Public ReadOnly Property ElcValue19() As Decimal
        Get
            Return _elcValue19
        End Get
    End Property

    Public ReadOnly Property ElcValue20() As Decimal
        Get
            Return _elcValue20
        End Get
    End Property

    Public ReadOnly Property ElcValue21() As Decimal
        Get
            Return _elcValue21
        End Get
    End Property

    Public ReadOnly Property ElcValue22() As Decimal
        Get
            Return _elcValue22
        End Get
    End Property

    Public ReadOnly Property ElcValue23() As Decimal
        Get
            Return _elcValue23
        End Get
    End Property

    Public ReadOnly Property ElcValue24() As Decimal
        Get
            Return _elcValue24
        End Get
    End Property

    Public ReadOnly Property ElcValue25() As Decimal
        Get
            Return _elcValue25
        End Get
    End Property

    Public ReadOnly Property ElcValue26() As Decimal
        Get
            Return _elcValue26
        End Get
    End Property

    Public ReadOnly Property ElcValue27() As Decimal
        Get
            Return _elcValue27
        End Get
    End Property

    Public ReadOnly Property ElcValue28() As Decimal
        Get
            Return _elcValue28
        End Get
    End Property

    Public ReadOnly Property ElcValue29() As Decimal
        Get
            Return _elcValue29
        End Get
    End Property

    Public ReadOnly Property ElcValue30() As Decimal
        Get
            Return _elcValue30
        End Get
    End Property

    Public ReadOnly Property ElcValue31() As Decimal
        Get
            Return _elcValue31
        End Get
    End Property

    Public ReadOnly Property ElcValue32() As Decimal
        Get
            Return _elcValue32
        End Get
    End Property

    Public ReadOnly Property ElcValue33() As Decimal
        Get
            Return _elcValue33
        End Get
    End Property

    Public ReadOnly Property ElcValue34() As Decimal
        Get
            Return _elcValue34
        End Get
    End Property

    Public ReadOnly Property ElcValue35() As Decimal
        Get
            Return _elcValue35
        End Get
    End Property

    Public ReadOnly Property ElcValue36() As Decimal
        Get
            Return _elcValue36
        End Get
    End Property

    Public ReadOnly Property ElcValue37() As Decimal
        Get
            Return _elcValue37
        End Get
    End Property

    Public ReadOnly Property ElcValue38() As Decimal
        Get
            Return _elcValue38
        End Get
    End Property

    Public ReadOnly Property ElcValue39() As Decimal
        Get
            Return _elcValue39
        End Get
    End Property

    Public ReadOnly Property NcElc0() As String
        Get
            Return _ncElc0
        End Get
    End Property

    Public ReadOnly Property NcElc1() As String
        Get
            Return _ncElc1
        End Get
    End Property

    Public ReadOnly Property NcElc2() As String
        Get
            Return _ncElc2
        End Get
    End Property

    Public ReadOnly Property NcElc3() As String
        Get
            Return _ncElc3
        End Get
    End Property

    Public ReadOnly Property NcElc4() As String
        Get
            Return _ncElc4
        End Get
    End Property

    Public ReadOnly Property NcElc5() As String
        Get
            Return _ncElc5
        End Get
    End Property

    Public ReadOnly Property NcElc6() As String
        Get
            Return _ncElc6
        End Get
    End Property

    Public ReadOnly Property NcElc7() As String
        Get
            Return _ncElc7
        End Get
    End Property

    Public ReadOnly Property NcElc8() As String
        Get
            Return _ncElc8
        End Get
    End Property

    Public ReadOnly Property NcElc9() As String
        Get
            Return _ncElc9
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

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

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing ELC: only its key is set.
    ''' </summary>
    Public Shared Function EmptyELCInfo(ByVal ctrNo As String) As ELCInfo
        Dim item As New ELCInfo
        item._ctrNo = If(ctrNo, String.Empty)
        Return item
    End Function

    Friend Shared Function GetELCInfo(ByVal dr As Csla.Data.SafeDataReader) As ELCInfo
        Dim item As New ELCInfo
        With item
            ._ctrNo = dr.GetString("CTR_NO").Trim
            ._version = dr.GetInt32("VERSION")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._ctrType = dr.GetString("CTR_TYPE").Trim
            ._ctrStatus = dr.GetString("CTR_STATUS").Trim
            ._issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
            ._effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
            ._expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
            ._baseSalary = CDec(If(IsDBNull(dr("BASE_SALARY")), 0D, dr("BASE_SALARY")))
            ._convCode = dr.GetString("CONV_CODE").Trim
            ._bankName = dr.GetString("BANK_NAME").Trim
            ._bankAcc = dr.GetString("BANK_ACC").Trim
            ._beneficiary = dr.GetString("BENEFICIARY").Trim
            ._extDesc0 = dr.GetString("EXT_DESC0").Trim
            ._extDesc1 = dr.GetString("EXT_DESC1").Trim
            ._extDesc2 = dr.GetString("EXT_DESC2").Trim
            ._extDesc3 = dr.GetString("EXT_DESC3").Trim
            ._extDesc4 = dr.GetString("EXT_DESC4").Trim
            ._extDesc5 = dr.GetString("EXT_DESC5").Trim
            ._extDesc6 = dr.GetString("EXT_DESC6").Trim
            ._extDesc7 = dr.GetString("EXT_DESC7").Trim
            ._extDesc8 = dr.GetString("EXT_DESC8").Trim
            ._extDesc9 = dr.GetString("EXT_DESC9").Trim
            ._value0 = CDec(If(IsDBNull(dr("VALUE0")), 0D, dr("VALUE0")))
            ._value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
            ._value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
            ._value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
            ._value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
            ._value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
            ._value6 = CDec(If(IsDBNull(dr("VALUE6")), 0D, dr("VALUE6")))
            ._value7 = CDec(If(IsDBNull(dr("VALUE7")), 0D, dr("VALUE7")))
            ._value8 = CDec(If(IsDBNull(dr("VALUE8")), 0D, dr("VALUE8")))
            ._value9 = CDec(If(IsDBNull(dr("VALUE9")), 0D, dr("VALUE9")))
            ._elcDate0 = New SmartDate(dr.GetSmartDate("ELC_DATE0"))
            ._elcDate1 = New SmartDate(dr.GetSmartDate("ELC_DATE1"))
            ._elcDate2 = New SmartDate(dr.GetSmartDate("ELC_DATE2"))
            ._elcDate3 = New SmartDate(dr.GetSmartDate("ELC_DATE3"))
            ._elcDate4 = New SmartDate(dr.GetSmartDate("ELC_DATE4"))
            ._elcPeriod1 = dr.GetInt32("ELC_PERIOD1")
            ._elcPeriod2 = dr.GetInt32("ELC_PERIOD2")
            ._elcPeriod3 = dr.GetInt32("ELC_PERIOD3")
            ._elcPeriod4 = dr.GetInt32("ELC_PERIOD4")
            ._elcPeriod5 = dr.GetInt32("ELC_PERIOD5")
            ._elcValue01 = CDec(If(IsDBNull(dr("ELC_VALUE01")), 0D, dr("ELC_VALUE01")))
            ._elcValue02 = CDec(If(IsDBNull(dr("ELC_VALUE02")), 0D, dr("ELC_VALUE02")))
            ._elcValue03 = CDec(If(IsDBNull(dr("ELC_VALUE03")), 0D, dr("ELC_VALUE03")))
            ._elcValue04 = CDec(If(IsDBNull(dr("ELC_VALUE04")), 0D, dr("ELC_VALUE04")))
            ._elcValue05 = CDec(If(IsDBNull(dr("ELC_VALUE05")), 0D, dr("ELC_VALUE05")))
            ._elcValue06 = CDec(If(IsDBNull(dr("ELC_VALUE06")), 0D, dr("ELC_VALUE06")))
            ._elcValue07 = CDec(If(IsDBNull(dr("ELC_VALUE07")), 0D, dr("ELC_VALUE07")))
            ._elcValue08 = CDec(If(IsDBNull(dr("ELC_VALUE08")), 0D, dr("ELC_VALUE08")))
            ._elcValue09 = CDec(If(IsDBNull(dr("ELC_VALUE09")), 0D, dr("ELC_VALUE09")))
            ._elcValue10 = CDec(If(IsDBNull(dr("ELC_VALUE10")), 0D, dr("ELC_VALUE10")))
            ._elcValue11 = CDec(If(IsDBNull(dr("ELC_VALUE11")), 0D, dr("ELC_VALUE11")))
            ._elcValue12 = CDec(If(IsDBNull(dr("ELC_VALUE12")), 0D, dr("ELC_VALUE12")))
            ._elcValue13 = CDec(If(IsDBNull(dr("ELC_VALUE13")), 0D, dr("ELC_VALUE13")))
            ._elcValue14 = CDec(If(IsDBNull(dr("ELC_VALUE14")), 0D, dr("ELC_VALUE14")))
            ._elcValue15 = CDec(If(IsDBNull(dr("ELC_VALUE15")), 0D, dr("ELC_VALUE15")))
            ._elcValue16 = CDec(If(IsDBNull(dr("ELC_VALUE16")), 0D, dr("ELC_VALUE16")))
            ._elcValue17 = CDec(If(IsDBNull(dr("ELC_VALUE17")), 0D, dr("ELC_VALUE17")))
            ._elcValue18 = CDec(If(IsDBNull(dr("ELC_VALUE18")), 0D, dr("ELC_VALUE18")))
            ._elcValue19 = CDec(If(IsDBNull(dr("ELC_VALUE19")), 0D, dr("ELC_VALUE19")))
            ._elcValue20 = CDec(If(IsDBNull(dr("ELC_VALUE20")), 0D, dr("ELC_VALUE20")))
            ._elcValue21 = CDec(If(IsDBNull(dr("ELC_VALUE21")), 0D, dr("ELC_VALUE21")))
            ._elcValue22 = CDec(If(IsDBNull(dr("ELC_VALUE22")), 0D, dr("ELC_VALUE22")))
            ._elcValue23 = CDec(If(IsDBNull(dr("ELC_VALUE23")), 0D, dr("ELC_VALUE23")))
            ._elcValue24 = CDec(If(IsDBNull(dr("ELC_VALUE24")), 0D, dr("ELC_VALUE24")))
            ._elcValue25 = CDec(If(IsDBNull(dr("ELC_VALUE25")), 0D, dr("ELC_VALUE25")))
            ._elcValue26 = CDec(If(IsDBNull(dr("ELC_VALUE26")), 0D, dr("ELC_VALUE26")))
            ._elcValue27 = CDec(If(IsDBNull(dr("ELC_VALUE27")), 0D, dr("ELC_VALUE27")))
            ._elcValue28 = CDec(If(IsDBNull(dr("ELC_VALUE28")), 0D, dr("ELC_VALUE28")))
            ._elcValue29 = CDec(If(IsDBNull(dr("ELC_VALUE29")), 0D, dr("ELC_VALUE29")))
            ._elcValue30 = CDec(If(IsDBNull(dr("ELC_VALUE30")), 0D, dr("ELC_VALUE30")))
            ._elcValue31 = CDec(If(IsDBNull(dr("ELC_VALUE31")), 0D, dr("ELC_VALUE31")))
            ._elcValue32 = CDec(If(IsDBNull(dr("ELC_VALUE32")), 0D, dr("ELC_VALUE32")))
            ._elcValue33 = CDec(If(IsDBNull(dr("ELC_VALUE33")), 0D, dr("ELC_VALUE33")))
            ._elcValue34 = CDec(If(IsDBNull(dr("ELC_VALUE34")), 0D, dr("ELC_VALUE34")))
            ._elcValue35 = CDec(If(IsDBNull(dr("ELC_VALUE35")), 0D, dr("ELC_VALUE35")))
            ._elcValue36 = CDec(If(IsDBNull(dr("ELC_VALUE36")), 0D, dr("ELC_VALUE36")))
            ._elcValue37 = CDec(If(IsDBNull(dr("ELC_VALUE37")), 0D, dr("ELC_VALUE37")))
            ._elcValue38 = CDec(If(IsDBNull(dr("ELC_VALUE38")), 0D, dr("ELC_VALUE38")))
            ._elcValue39 = CDec(If(IsDBNull(dr("ELC_VALUE39")), 0D, dr("ELC_VALUE39")))
            ._ncElc0 = dr.GetString("NC_ELC0").Trim
            ._ncElc1 = dr.GetString("NC_ELC1").Trim
            ._ncElc2 = dr.GetString("NC_ELC2").Trim
            ._ncElc3 = dr.GetString("NC_ELC3").Trim
            ._ncElc4 = dr.GetString("NC_ELC4").Trim
            ._ncElc5 = dr.GetString("NC_ELC5").Trim
            ._ncElc6 = dr.GetString("NC_ELC6").Trim
            ._ncElc7 = dr.GetString("NC_ELC7").Trim
            ._ncElc8 = dr.GetString("NC_ELC8").Trim
            ._ncElc9 = dr.GetString("NC_ELC9").Trim
            ._notes = dr.GetString("NOTES").Trim
            ._suspend = dr.GetString("SUSPEND").Trim
            ._approvedBy = dr.GetString("APPROVED_BY").Trim
            ._approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
            ._approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
