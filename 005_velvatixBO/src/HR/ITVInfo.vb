Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ITVInfoList: one of the candidate interviews.
''' </summary>
<Serializable()> _
Public Class ITVInfo
    Inherits ReadOnlyBase(Of ITVInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _cddCode As String = String.Empty
    Friend _applyTo As String = String.Empty
    Friend _interviewer As String = String.Empty
    Friend _ivDate As SmartDate
    Friend _ivTime As String = String.Empty
    Friend _ivPlace As String = String.Empty
    Friend _ivType As String = String.Empty
    Friend _ivStatus As String = String.Empty
    Friend _rate As String = String.Empty
    Friend _summary As String = String.Empty
    Friend _extDate1 As SmartDate
    Friend _extDate2 As SmartDate
    Friend _extDate3 As SmartDate
    Friend _extDate4 As SmartDate
    Friend _extDesc1 As String = String.Empty
    Friend _extDesc2 As String = String.Empty
    Friend _extDesc3 As String = String.Empty
    Friend _extDesc4 As String = String.Empty
    Friend _value1 As Decimal
    Friend _value2 As Decimal
    Friend _value3 As Decimal
    Friend _value4 As Decimal
    Friend _notes As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property CddCode() As String
        Get
            Return _cddCode
        End Get
    End Property

    Public ReadOnly Property ApplyTo() As String
        Get
            Return _applyTo
        End Get
    End Property

    Public ReadOnly Property Interviewer() As String
        Get
            Return _interviewer
        End Get
    End Property

    Public ReadOnly Property IvDate() As String
        Get
            Return _ivDate.Text
        End Get
    End Property

    Public ReadOnly Property IvTime() As String
        Get
            Return _ivTime
        End Get
    End Property

    Public ReadOnly Property IvPlace() As String
        Get
            Return _ivPlace
        End Get
    End Property

    Public ReadOnly Property IvType() As String
        Get
            Return _ivType
        End Get
    End Property

    Public ReadOnly Property IvStatus() As String
        Get
            Return _ivStatus
        End Get
    End Property

    Public ReadOnly Property Rate() As String
        Get
            Return _rate
        End Get
    End Property

    Public ReadOnly Property Summary() As String
        Get
            Return _summary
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

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    ''' <summary>The name of the interviewed candidate.</summary>
    Public ReadOnly Property CddName() As String
        Get
            Return CDDInfoList.GetCDDInfo(_cddCode).CddName
        End Get
    End Property

    Public ReadOnly Property IsFinished() As Boolean
        Get
            Return _ivStatus.Equals(ITV.Finished, StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing ITV: only its key is set.
    ''' </summary>
    Public Shared Function EmptyITVInfo(ByVal lineNo As Integer) As ITVInfo
        Dim item As New ITVInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetITVInfo(ByVal dr As Csla.Data.SafeDataReader) As ITVInfo
        Dim item As New ITVInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._cddCode = dr.GetString("CDD_CODE").Trim
            ._applyTo = dr.GetString("APPLY_TO").Trim
            ._interviewer = dr.GetString("INTERVIEWER").Trim
            ._ivDate = New SmartDate(dr.GetSmartDate("IV_DATE"))
            ._ivTime = dr.GetString("IV_TIME").Trim
            ._ivPlace = dr.GetString("IV_PLACE").Trim
            ._ivType = dr.GetString("IV_TYPE").Trim
            ._ivStatus = dr.GetString("IV_STATUS").Trim
            ._rate = dr.GetString("RATE").Trim
            ._summary = dr.GetString("SUMMARY").Trim
            ._extDate1 = New SmartDate(dr.GetSmartDate("EXT_DATE1"))
            ._extDate2 = New SmartDate(dr.GetSmartDate("EXT_DATE2"))
            ._extDate3 = New SmartDate(dr.GetSmartDate("EXT_DATE3"))
            ._extDate4 = New SmartDate(dr.GetSmartDate("EXT_DATE4"))
            ._extDesc1 = dr.GetString("EXT_DESC1").Trim
            ._extDesc2 = dr.GetString("EXT_DESC2").Trim
            ._extDesc3 = dr.GetString("EXT_DESC3").Trim
            ._extDesc4 = dr.GetString("EXT_DESC4").Trim
            ._value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
            ._value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
            ._value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
            ._value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
            ._notes = dr.GetString("NOTES").Trim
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
