Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EADInfoList: one of the appraisal topics.
''' </summary>
<Serializable()> _
Public Class EADInfo
    Inherits ReadOnlyBase(Of EADInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _appraisalNo As Integer
    Friend _code As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _descriptn1 As String = String.Empty
    Friend _rating As String = String.Empty
    Friend _supervisorRating As String = String.Empty
    Friend _actionBy As String = String.Empty
    Friend _aprDate1 As SmartDate
    Friend _aprDate2 As SmartDate
    Friend _aprDate3 As SmartDate
    Friend _aprDate4 As SmartDate
    Friend _aprDate5 As SmartDate
    Friend _aprResult1 As String = String.Empty
    Friend _aprResult2 As String = String.Empty
    Friend _aprResult3 As String = String.Empty
    Friend _aprResult4 As String = String.Empty
    Friend _aprResult5 As String = String.Empty
    Friend _aprComment1 As String = String.Empty
    Friend _aprComment2 As String = String.Empty
    Friend _aprComment3 As String = String.Empty
    Friend _aprComment4 As String = String.Empty
    Friend _aprComment5 As String = String.Empty
    Friend _notes As String = String.Empty
    Friend _updated As SmartDate
    Friend _updatedBy As String = String.Empty
    Friend _status As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property AppraisalNo() As Integer
        Get
            Return _appraisalNo
        End Get
    End Property

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
    End Property

    Public ReadOnly Property Rating() As String
        Get
            Return _rating
        End Get
    End Property

    Public ReadOnly Property SupervisorRating() As String
        Get
            Return _supervisorRating
        End Get
    End Property

    Public ReadOnly Property ActionBy() As String
        Get
            Return _actionBy
        End Get
    End Property

    Public ReadOnly Property AprDate1() As String
        Get
            Return _aprDate1.Text
        End Get
    End Property

    Public ReadOnly Property AprDate2() As String
        Get
            Return _aprDate2.Text
        End Get
    End Property

    Public ReadOnly Property AprDate3() As String
        Get
            Return _aprDate3.Text
        End Get
    End Property

    Public ReadOnly Property AprDate4() As String
        Get
            Return _aprDate4.Text
        End Get
    End Property

    Public ReadOnly Property AprDate5() As String
        Get
            Return _aprDate5.Text
        End Get
    End Property

    Public ReadOnly Property AprResult1() As String
        Get
            Return _aprResult1
        End Get
    End Property

    Public ReadOnly Property AprResult2() As String
        Get
            Return _aprResult2
        End Get
    End Property

    Public ReadOnly Property AprResult3() As String
        Get
            Return _aprResult3
        End Get
    End Property

    Public ReadOnly Property AprResult4() As String
        Get
            Return _aprResult4
        End Get
    End Property

    Public ReadOnly Property AprResult5() As String
        Get
            Return _aprResult5
        End Get
    End Property

    Public ReadOnly Property AprComment1() As String
        Get
            Return _aprComment1
        End Get
    End Property

    Public ReadOnly Property AprComment2() As String
        Get
            Return _aprComment2
        End Get
    End Property

    Public ReadOnly Property AprComment3() As String
        Get
            Return _aprComment3
        End Get
    End Property

    Public ReadOnly Property AprComment4() As String
        Get
            Return _aprComment4
        End Get
    End Property

    Public ReadOnly Property AprComment5() As String
        Get
            Return _aprComment5
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Public ReadOnly Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property EmplName() As String
        Get
            Return EAHInfoList.GetEAHInfo(_appraisalNo).EmplName
        End Get
    End Property

    Public ReadOnly Property AppraisalType() As String
        Get
            Return EAHInfoList.GetEAHInfo(_appraisalNo).AppraisalType
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EAD: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEADInfo(ByVal lineNo As Integer) As EADInfo
        Dim item As New EADInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetEADInfo(ByVal dr As Csla.Data.SafeDataReader) As EADInfo
        Dim item As New EADInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._appraisalNo = dr.GetInt32("APPRAISAL_NO")
            ._code = dr.GetString("CODE").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._descriptn1 = dr.GetString("DESCRIPTN1").Trim
            ._rating = dr.GetString("RATING").Trim
            ._supervisorRating = dr.GetString("SUPERVISOR_RATING").Trim
            ._actionBy = dr.GetString("ACTION_BY").Trim
            ._aprDate1 = New SmartDate(dr.GetSmartDate("APR_DATE1"))
            ._aprDate2 = New SmartDate(dr.GetSmartDate("APR_DATE2"))
            ._aprDate3 = New SmartDate(dr.GetSmartDate("APR_DATE3"))
            ._aprDate4 = New SmartDate(dr.GetSmartDate("APR_DATE4"))
            ._aprDate5 = New SmartDate(dr.GetSmartDate("APR_DATE5"))
            ._aprResult1 = dr.GetString("APR_RESULT1").Trim
            ._aprResult2 = dr.GetString("APR_RESULT2").Trim
            ._aprResult3 = dr.GetString("APR_RESULT3").Trim
            ._aprResult4 = dr.GetString("APR_RESULT4").Trim
            ._aprResult5 = dr.GetString("APR_RESULT5").Trim
            ._aprComment1 = dr.GetString("APR_COMMENT1").Trim
            ._aprComment2 = dr.GetString("APR_COMMENT2").Trim
            ._aprComment3 = dr.GetString("APR_COMMENT3").Trim
            ._aprComment4 = dr.GetString("APR_COMMENT4").Trim
            ._aprComment5 = dr.GetString("APR_COMMENT5").Trim
            ._notes = dr.GetString("NOTES").Trim
            ._updated = New SmartDate(dr.GetSmartDate("UPDATED"))
            ._updatedBy = dr.GetString("UPDATED_BY").Trim
            ._status = dr.GetString("STATUS").Trim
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
