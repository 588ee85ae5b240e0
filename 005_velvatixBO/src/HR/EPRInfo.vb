Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EPRInfoList: one of the payroll entries.
''' </summary>
<Serializable()> _
Public Class EPRInfo
    Inherits ReadOnlyBase(Of EPRInfo)
    Implements IComparable

    Friend _jrnalNo As Integer
    Friend _jrnalLine As Integer
    Friend _emplCode As String = String.Empty
    Friend _treference As String = String.Empty
    Friend _period As Integer
    Friend _transDate As SmartDate
    Friend _descriptn As String = String.Empty
    Friend _baseSalary As Decimal
    Friend _value01 As Decimal
    Friend _value02 As Decimal
    Friend _value03 As Decimal
    Friend _value04 As Decimal
    Friend _value05 As Decimal
    Friend _value06 As Decimal
    Friend _value07 As Decimal
    Friend _value08 As Decimal
    Friend _value09 As Decimal
    Friend _value10 As Decimal
    Friend _value11 As Decimal
    Friend _value12 As Decimal
    Friend _value13 As Decimal
    Friend _value14 As Decimal
    Friend _value15 As Decimal
    Friend _value16 As Decimal
    Friend _value17 As Decimal
    Friend _value18 As Decimal
    Friend _value19 As Decimal
    Friend _value20 As Decimal
    Friend _value21 As Decimal
    Friend _value22 As Decimal
    Friend _value23 As Decimal
    Friend _value24 As Decimal
    Friend _value25 As Decimal
    Friend _value26 As Decimal
    Friend _value27 As Decimal
    Friend _value28 As Decimal
    Friend _value29 As Decimal
    Friend _value30 As Decimal
    Friend _convCode As String = String.Empty
    Friend _analY0 As String = String.Empty
    Friend _analY1 As String = String.Empty
    Friend _analY2 As String = String.Empty
    Friend _analY3 As String = String.Empty
    Friend _analY4 As String = String.Empty
    Friend _analY5 As String = String.Empty
    Friend _analY6 As String = String.Empty
    Friend _analY7 As String = String.Empty
    Friend _analY8 As String = String.Empty
    Friend _analY9 As String = String.Empty
    Friend _extDate1 As SmartDate
    Friend _extDate2 As SmartDate
    Friend _extDate3 As SmartDate
    Friend _extDate4 As SmartDate
    Friend _extDate5 As SmartDate
    Friend _extDesc1 As String = String.Empty
    Friend _extDesc2 As String = String.Empty
    Friend _extDesc3 As String = String.Empty
    Friend _extDesc4 As String = String.Empty
    Friend _extDesc5 As String = String.Empty
    Friend _approvedBy As String = String.Empty
    Friend _approvedDate As SmartDate
    Friend _approvalNotes As String = String.Empty
    Friend _postedBy As String = String.Empty
    Friend _postedDate As SmartDate
    Friend _postingNotes As String = String.Empty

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

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
    End Property

    Public ReadOnly Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property BaseSalary() As Decimal
        Get
            Return _baseSalary
        End Get
    End Property

    Public ReadOnly Property Value01() As Decimal
        Get
            Return _value01
        End Get
    End Property

    Public ReadOnly Property Value02() As Decimal
        Get
            Return _value02
        End Get
    End Property

    Public ReadOnly Property Value03() As Decimal
        Get
            Return _value03
        End Get
    End Property

    Public ReadOnly Property Value04() As Decimal
        Get
            Return _value04
        End Get
    End Property

    Public ReadOnly Property Value05() As Decimal
        Get
            Return _value05
        End Get
    End Property

    Public ReadOnly Property Value06() As Decimal
        Get
            Return _value06
        End Get
    End Property

    Public ReadOnly Property Value07() As Decimal
        Get
            Return _value07
        End Get
    End Property

    Public ReadOnly Property Value08() As Decimal
        Get
            Return _value08
        End Get
    End Property

    Public ReadOnly Property Value09() As Decimal
        Get
            Return _value09
        End Get
    End Property

    Public ReadOnly Property Value10() As Decimal
        Get
            Return _value10
        End Get
    End Property

    Public ReadOnly Property Value11() As Decimal
        Get
            Return _value11
        End Get
    End Property

    Public ReadOnly Property Value12() As Decimal
        Get
            Return _value12
        End Get
    End Property

    Public ReadOnly Property Value13() As Decimal
        Get
            Return _value13
        End Get
    End Property

    Public ReadOnly Property Value14() As Decimal
        Get
            Return _value14
        End Get
    End Property

    Public ReadOnly Property Value15() As Decimal
        Get
            Return _value15
        End Get
    End Property

    Public ReadOnly Property Value16() As Decimal
        Get
            Return _value16
        End Get
    End Property

    Public ReadOnly Property Value17() As Decimal
        Get
            Return _value17
        End Get
    End Property

    Public ReadOnly Property Value18() As Decimal
        Get
            Return _value18
        End Get
    End Property

    Public ReadOnly Property Value19() As Decimal
        Get
            Return _value19
        End Get
    End Property

    Public ReadOnly Property Value20() As Decimal
        Get
            Return _value20
        End Get
    End Property

    Public ReadOnly Property Value21() As Decimal
        Get
            Return _value21
        End Get
    End Property

    Public ReadOnly Property Value22() As Decimal
        Get
            Return _value22
        End Get
    End Property

    Public ReadOnly Property Value23() As Decimal
        Get
            Return _value23
        End Get
    End Property

    Public ReadOnly Property Value24() As Decimal
        Get
            Return _value24
        End Get
    End Property

    Public ReadOnly Property Value25() As Decimal
        Get
            Return _value25
        End Get
    End Property

    Public ReadOnly Property Value26() As Decimal
        Get
            Return _value26
        End Get
    End Property

    Public ReadOnly Property Value27() As Decimal
        Get
            Return _value27
        End Get
    End Property

    Public ReadOnly Property Value28() As Decimal
        Get
            Return _value28
        End Get
    End Property

    Public ReadOnly Property Value29() As Decimal
        Get
            Return _value29
        End Get
    End Property

    Public ReadOnly Property Value30() As Decimal
        Get
            Return _value30
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property AnalY0() As String
        Get
            Return _analY0
        End Get
    End Property

    Public ReadOnly Property AnalY1() As String
        Get
            Return _analY1
        End Get
    End Property

    Public ReadOnly Property AnalY2() As String
        Get
            Return _analY2
        End Get
    End Property

    Public ReadOnly Property AnalY3() As String
        Get
            Return _analY3
        End Get
    End Property

    Public ReadOnly Property AnalY4() As String
        Get
            Return _analY4
        End Get
    End Property

    Public ReadOnly Property AnalY5() As String
        Get
            Return _analY5
        End Get
    End Property

    Public ReadOnly Property AnalY6() As String
        Get
            Return _analY6
        End Get
    End Property

    Public ReadOnly Property AnalY7() As String
        Get
            Return _analY7
        End Get
    End Property

    Public ReadOnly Property AnalY8() As String
        Get
            Return _analY8
        End Get
    End Property

    Public ReadOnly Property AnalY9() As String
        Get
            Return _analY9
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate5() As String
        Get
            Return _extDate5.Text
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

    Public ReadOnly Property PostedBy() As String
        Get
            Return _postedBy
        End Get
    End Property

    Public ReadOnly Property PostedDate() As String
        Get
            Return _postedDate.Text
        End Get
    End Property

    Public ReadOnly Property PostingNotes() As String
        Get
            Return _postingNotes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _jrnalNo, _jrnalLine)
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function EmptyEPRInfo() As EPRInfo
        Return New EPRInfo
    End Function

    Friend Shared Function GetEPRInfo(ByVal dr As Csla.Data.SafeDataReader) As EPRInfo
        Dim item As New EPRInfo
        With item
            ._jrnalNo = dr.GetInt32("JRNAL_NO")
            ._jrnalLine = dr.GetInt32("JRNAL_LINE")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._treference = dr.GetString("TREFERENCE").Trim
            ._period = dr.GetInt32("PERIOD")
            ._transDate = New SmartDate(dr.GetSmartDate("TRANS_DATE"))
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._baseSalary = CDec(If(IsDBNull(dr("BASE_SALARY")), 0D, dr("BASE_SALARY")))
            ._value01 = CDec(If(IsDBNull(dr("VALUE01")), 0D, dr("VALUE01")))
            ._value02 = CDec(If(IsDBNull(dr("VALUE02")), 0D, dr("VALUE02")))
            ._value03 = CDec(If(IsDBNull(dr("VALUE03")), 0D, dr("VALUE03")))
            ._value04 = CDec(If(IsDBNull(dr("VALUE04")), 0D, dr("VALUE04")))
            ._value05 = CDec(If(IsDBNull(dr("VALUE05")), 0D, dr("VALUE05")))
            ._value06 = CDec(If(IsDBNull(dr("VALUE06")), 0D, dr("VALUE06")))
            ._value07 = CDec(If(IsDBNull(dr("VALUE07")), 0D, dr("VALUE07")))
            ._value08 = CDec(If(IsDBNull(dr("VALUE08")), 0D, dr("VALUE08")))
            ._value09 = CDec(If(IsDBNull(dr("VALUE09")), 0D, dr("VALUE09")))
            ._value10 = CDec(If(IsDBNull(dr("VALUE10")), 0D, dr("VALUE10")))
            ._value11 = CDec(If(IsDBNull(dr("VALUE11")), 0D, dr("VALUE11")))
            ._value12 = CDec(If(IsDBNull(dr("VALUE12")), 0D, dr("VALUE12")))
            ._value13 = CDec(If(IsDBNull(dr("VALUE13")), 0D, dr("VALUE13")))
            ._value14 = CDec(If(IsDBNull(dr("VALUE14")), 0D, dr("VALUE14")))
            ._value15 = CDec(If(IsDBNull(dr("VALUE15")), 0D, dr("VALUE15")))
            ._value16 = CDec(If(IsDBNull(dr("VALUE16")), 0D, dr("VALUE16")))
            ._value17 = CDec(If(IsDBNull(dr("VALUE17")), 0D, dr("VALUE17")))
            ._value18 = CDec(If(IsDBNull(dr("VALUE18")), 0D, dr("VALUE18")))
            ._value19 = CDec(If(IsDBNull(dr("VALUE19")), 0D, dr("VALUE19")))
            ._value20 = CDec(If(IsDBNull(dr("VALUE20")), 0D, dr("VALUE20")))
            ._value21 = CDec(If(IsDBNull(dr("VALUE21")), 0D, dr("VALUE21")))
            ._value22 = CDec(If(IsDBNull(dr("VALUE22")), 0D, dr("VALUE22")))
            ._value23 = CDec(If(IsDBNull(dr("VALUE23")), 0D, dr("VALUE23")))
            ._value24 = CDec(If(IsDBNull(dr("VALUE24")), 0D, dr("VALUE24")))
            ._value25 = CDec(If(IsDBNull(dr("VALUE25")), 0D, dr("VALUE25")))
            ._value26 = CDec(If(IsDBNull(dr("VALUE26")), 0D, dr("VALUE26")))
            ._value27 = CDec(If(IsDBNull(dr("VALUE27")), 0D, dr("VALUE27")))
            ._value28 = CDec(If(IsDBNull(dr("VALUE28")), 0D, dr("VALUE28")))
            ._value29 = CDec(If(IsDBNull(dr("VALUE29")), 0D, dr("VALUE29")))
            ._value30 = CDec(If(IsDBNull(dr("VALUE30")), 0D, dr("VALUE30")))
            ._convCode = dr.GetString("CONV_CODE").Trim
            ._analY0 = dr.GetString("ANAL_Y0").Trim
            ._analY1 = dr.GetString("ANAL_Y1").Trim
            ._analY2 = dr.GetString("ANAL_Y2").Trim
            ._analY3 = dr.GetString("ANAL_Y3").Trim
            ._analY4 = dr.GetString("ANAL_Y4").Trim
            ._analY5 = dr.GetString("ANAL_Y5").Trim
            ._analY6 = dr.GetString("ANAL_Y6").Trim
            ._analY7 = dr.GetString("ANAL_Y7").Trim
            ._analY8 = dr.GetString("ANAL_Y8").Trim
            ._analY9 = dr.GetString("ANAL_Y9").Trim
            ._extDate1 = New SmartDate(dr.GetSmartDate("EXT_DATE1"))
            ._extDate2 = New SmartDate(dr.GetSmartDate("EXT_DATE2"))
            ._extDate3 = New SmartDate(dr.GetSmartDate("EXT_DATE3"))
            ._extDate4 = New SmartDate(dr.GetSmartDate("EXT_DATE4"))
            ._extDate5 = New SmartDate(dr.GetSmartDate("EXT_DATE5"))
            ._extDesc1 = dr.GetString("EXT_DESC1").Trim
            ._extDesc2 = dr.GetString("EXT_DESC2").Trim
            ._extDesc3 = dr.GetString("EXT_DESC3").Trim
            ._extDesc4 = dr.GetString("EXT_DESC4").Trim
            ._extDesc5 = dr.GetString("EXT_DESC5").Trim
            ._approvedBy = dr.GetString("APPROVED_BY").Trim
            ._approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
            ._approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
            ._postedBy = dr.GetString("POSTED_BY").Trim
            ._postedDate = New SmartDate(dr.GetSmartDate("POSTED_DATE"))
            ._postingNotes = dr.GetString("POSTING_NOTES").Trim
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
