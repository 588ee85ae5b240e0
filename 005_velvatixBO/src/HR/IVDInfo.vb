Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of IVDInfoList: one of the interview rounds.
''' </summary>
<Serializable()> _
Public Class IVDInfo
    Inherits ReadOnlyBase(Of IVDInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _itvNo As Integer
    Friend _roundNo As Integer
    Friend _itvDate As SmartDate
    Friend _interviewer As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _result1 As String = String.Empty
    Friend _result2 As String = String.Empty
    Friend _result3 As String = String.Empty
    Friend _result4 As String = String.Empty
    Friend _result5 As String = String.Empty
    Friend _comments1 As String = String.Empty
    Friend _comments2 As String = String.Empty
    Friend _comments3 As String = String.Empty
    Friend _comments4 As String = String.Empty
    Friend _comments5 As String = String.Empty
    Friend _notes As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property ItvNo() As Integer
        Get
            Return _itvNo
        End Get
    End Property

    Public ReadOnly Property RoundNo() As Integer
        Get
            Return _roundNo
        End Get
    End Property

    Public ReadOnly Property ItvDate() As String
        Get
            Return _itvDate.Text
        End Get
    End Property

    Public ReadOnly Property Interviewer() As String
        Get
            Return _interviewer
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Result1() As String
        Get
            Return _result1
        End Get
    End Property

    Public ReadOnly Property Result2() As String
        Get
            Return _result2
        End Get
    End Property

    Public ReadOnly Property Result3() As String
        Get
            Return _result3
        End Get
    End Property

    Public ReadOnly Property Result4() As String
        Get
            Return _result4
        End Get
    End Property

    Public ReadOnly Property Result5() As String
        Get
            Return _result5
        End Get
    End Property

    Public ReadOnly Property Comments1() As String
        Get
            Return _comments1
        End Get
    End Property

    Public ReadOnly Property Comments2() As String
        Get
            Return _comments2
        End Get
    End Property

    Public ReadOnly Property Comments3() As String
        Get
            Return _comments3
        End Get
    End Property

    Public ReadOnly Property Comments4() As String
        Get
            Return _comments4
        End Get
    End Property

    Public ReadOnly Property Comments5() As String
        Get
            Return _comments5
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing IVD: only its key is set.
    ''' </summary>
    Public Shared Function EmptyIVDInfo(ByVal lineNo As Integer) As IVDInfo
        Dim item As New IVDInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetIVDInfo(ByVal dr As Csla.Data.SafeDataReader) As IVDInfo
        Dim item As New IVDInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._itvNo = dr.GetInt32("ITV_NO")
            ._roundNo = dr.GetInt32("ROUND_NO")
            ._itvDate = New SmartDate(dr.GetSmartDate("ITV_DATE"))
            ._interviewer = dr.GetString("INTERVIEWER").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._result1 = dr.GetString("RESULT1").Trim
            ._result2 = dr.GetString("RESULT2").Trim
            ._result3 = dr.GetString("RESULT3").Trim
            ._result4 = dr.GetString("RESULT4").Trim
            ._result5 = dr.GetString("RESULT5").Trim
            ._comments1 = dr.GetString("COMMENTS1").Trim
            ._comments2 = dr.GetString("COMMENTS2").Trim
            ._comments3 = dr.GetString("COMMENTS3").Trim
            ._comments4 = dr.GetString("COMMENTS4").Trim
            ._comments5 = dr.GetString("COMMENTS5").Trim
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
