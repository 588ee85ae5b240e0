Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of INSInfoList: one of the employee insurances.
''' </summary>
<Serializable()> _
Public Class INSInfo
    Inherits ReadOnlyBase(Of INSInfo)
    Implements IComparable

    Friend _insRegNo As String = String.Empty
    Friend _lineNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _insType As String = String.Empty
    Friend _issuedBy As String = String.Empty
    Friend _issuedDate As SmartDate
    Friend _startDate As SmartDate
    Friend _expiryDate As SmartDate
    Friend _hospital As String = String.Empty
    Friend _comPercent As Decimal
    Friend _empPercent As Decimal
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
    Friend _extValue1 As Decimal
    Friend _extValue2 As Decimal
    Friend _extValue3 As Decimal
    Friend _extValue4 As Decimal
    Friend _extValue5 As Decimal
    Friend _notes As String = String.Empty

    Public ReadOnly Property InsRegNo() As String
        Get
            Return _insRegNo
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property InsType() As String
        Get
            Return _insType
        End Get
    End Property

    Public ReadOnly Property IssuedBy() As String
        Get
            Return _issuedBy
        End Get
    End Property

    Public ReadOnly Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
    End Property

    Public ReadOnly Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
    End Property

    Public ReadOnly Property Hospital() As String
        Get
            Return _hospital
        End Get
    End Property

    Public ReadOnly Property ComPercent() As Decimal
        Get
            Return _comPercent
        End Get
    End Property

    Public ReadOnly Property EmpPercent() As Decimal
        Get
            Return _empPercent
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

    Public ReadOnly Property ExtValue1() As Decimal
        Get
            Return _extValue1
        End Get
    End Property

    Public ReadOnly Property ExtValue2() As Decimal
        Get
            Return _extValue2
        End Get
    End Property

    Public ReadOnly Property ExtValue3() As Decimal
        Get
            Return _extValue3
        End Get
    End Property

    Public ReadOnly Property ExtValue4() As Decimal
        Get
            Return _extValue4
        End Get
    End Property

    Public ReadOnly Property ExtValue5() As Decimal
        Get
            Return _extValue5
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _insRegNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing INS: only its key is set.
    ''' </summary>
    Public Shared Function EmptyINSInfo(ByVal insRegNo As String) As INSInfo
        Dim item As New INSInfo
        item._insRegNo = If(insRegNo, String.Empty)
        Return item
    End Function

    Friend Shared Function GetINSInfo(ByVal dr As Csla.Data.SafeDataReader) As INSInfo
        Dim item As New INSInfo
        With item
            ._insRegNo = dr.GetString("INS_REG_NO").Trim
            ._lineNo = dr.GetInt32("LINE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._insType = dr.GetString("INS_TYPE").Trim
            ._issuedBy = dr.GetString("ISSUED_BY").Trim
            ._issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
            ._startDate = New SmartDate(dr.GetSmartDate("START_DATE"))
            ._expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
            ._hospital = dr.GetString("HOSPITAL").Trim
            ._comPercent = CDec(If(IsDBNull(dr("COM_PERCENT")), 0D, dr("COM_PERCENT")))
            ._empPercent = CDec(If(IsDBNull(dr("EMP_PERCENT")), 0D, dr("EMP_PERCENT")))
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
            ._extValue1 = CDec(If(IsDBNull(dr("EXT_VALUE1")), 0D, dr("EXT_VALUE1")))
            ._extValue2 = CDec(If(IsDBNull(dr("EXT_VALUE2")), 0D, dr("EXT_VALUE2")))
            ._extValue3 = CDec(If(IsDBNull(dr("EXT_VALUE3")), 0D, dr("EXT_VALUE3")))
            ._extValue4 = CDec(If(IsDBNull(dr("EXT_VALUE4")), 0D, dr("EXT_VALUE4")))
            ._extValue5 = CDec(If(IsDBNull(dr("EXT_VALUE5")), 0D, dr("EXT_VALUE5")))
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
