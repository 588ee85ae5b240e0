Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of HRQInfoList: one of the recruitment requests.
''' </summary>
<Serializable()> _
Public Class HRQInfo
    Inherits ReadOnlyBase(Of HRQInfo)
    Implements IComparable

    Friend _reqId As Integer
    Friend _reqNo As String = String.Empty
    Friend _reqDate As SmartDate
    Friend _submitBy As String = String.Empty
    Friend _apprDate As SmartDate
    Friend _dueDate As SmartDate
    Friend _wloId As String = String.Empty
    Friend _wrkLocation As String = String.Empty
    Friend _qty As Integer
    Friend _ageFrom As Integer
    Friend _ageTo As Integer
    Friend _gender As String = String.Empty
    Friend _education As String = String.Empty
    Friend _experience As String = String.Empty
    Friend _skill As String = String.Empty
    Friend _lang As String = String.Empty
    Friend _it As String = String.Empty
    Friend _extReq1 As String = String.Empty
    Friend _extReq2 As String = String.Empty
    Friend _extReq3 As String = String.Empty
    Friend _extReq4 As String = String.Empty
    Friend _reqReason1 As String = String.Empty
    Friend _reqReason2 As String = String.Empty
    Friend _reqReason3 As String = String.Empty
    Friend _reqReason4 As String = String.Empty

    Public ReadOnly Property ReqId() As Integer
        Get
            Return _reqId
        End Get
    End Property

    Public ReadOnly Property ReqNo() As String
        Get
            Return _reqNo
        End Get
    End Property

    Public ReadOnly Property ReqDate() As String
        Get
            Return _reqDate.Text
        End Get
    End Property

    Public ReadOnly Property SubmitBy() As String
        Get
            Return _submitBy
        End Get
    End Property

    Public ReadOnly Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
    End Property

    Public ReadOnly Property WloId() As String
        Get
            Return _wloId
        End Get
    End Property

    Public ReadOnly Property WrkLocation() As String
        Get
            Return _wrkLocation
        End Get
    End Property

    Public ReadOnly Property Qty() As Integer
        Get
            Return _qty
        End Get
    End Property

    Public ReadOnly Property AgeFrom() As Integer
        Get
            Return _ageFrom
        End Get
    End Property

    Public ReadOnly Property AgeTo() As Integer
        Get
            Return _ageTo
        End Get
    End Property

    Public ReadOnly Property Gender() As String
        Get
            Return _gender
        End Get
    End Property

    Public ReadOnly Property Education() As String
        Get
            Return _education
        End Get
    End Property

    Public ReadOnly Property Experience() As String
        Get
            Return _experience
        End Get
    End Property

    Public ReadOnly Property Skill() As String
        Get
            Return _skill
        End Get
    End Property

    Public ReadOnly Property Lang() As String
        Get
            Return _lang
        End Get
    End Property

    Public ReadOnly Property It() As String
        Get
            Return _it
        End Get
    End Property

    Public ReadOnly Property ExtReq1() As String
        Get
            Return _extReq1
        End Get
    End Property

    Public ReadOnly Property ExtReq2() As String
        Get
            Return _extReq2
        End Get
    End Property

    Public ReadOnly Property ExtReq3() As String
        Get
            Return _extReq3
        End Get
    End Property

    Public ReadOnly Property ExtReq4() As String
        Get
            Return _extReq4
        End Get
    End Property

    Public ReadOnly Property ReqReason1() As String
        Get
            Return _reqReason1
        End Get
    End Property

    Public ReadOnly Property ReqReason2() As String
        Get
            Return _reqReason2
        End Get
    End Property

    Public ReadOnly Property ReqReason3() As String
        Get
            Return _reqReason3
        End Get
    End Property

    Public ReadOnly Property ReqReason4() As String
        Get
            Return _reqReason4
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _reqId
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing HRQ: only its key is set.
    ''' </summary>
    Public Shared Function EmptyHRQInfo(ByVal reqId As Integer) As HRQInfo
        Dim item As New HRQInfo
        item._reqId = reqId
        Return item
    End Function

    Friend Shared Function GetHRQInfo(ByVal dr As Csla.Data.SafeDataReader) As HRQInfo
        Dim item As New HRQInfo
        With item
            ._reqId = dr.GetInt32("REQ_ID")
            ._reqNo = dr.GetString("REQ_NO").Trim
            ._reqDate = New SmartDate(dr.GetSmartDate("REQ_DATE"))
            ._submitBy = dr.GetString("SUBMIT_BY").Trim
            ._apprDate = New SmartDate(dr.GetSmartDate("APPR_DATE"))
            ._dueDate = New SmartDate(dr.GetSmartDate("DUE_DATE"))
            ._wloId = dr.GetString("WLO_ID").Trim
            ._wrkLocation = dr.GetString("WRK_LOCATION").Trim
            ._qty = dr.GetInt32("QTY")
            ._ageFrom = dr.GetInt32("AGE_FROM")
            ._ageTo = dr.GetInt32("AGE_TO")
            ._gender = dr.GetString("GENDER").Trim
            ._education = dr.GetString("EDUCATION").Trim
            ._experience = dr.GetString("EXPERIENCE").Trim
            ._skill = dr.GetString("SKILL").Trim
            ._lang = dr.GetString("LANG").Trim
            ._it = dr.GetString("IT").Trim
            ._extReq1 = dr.GetString("EXT_REQ1").Trim
            ._extReq2 = dr.GetString("EXT_REQ2").Trim
            ._extReq3 = dr.GetString("EXT_REQ3").Trim
            ._extReq4 = dr.GetString("EXT_REQ4").Trim
            ._reqReason1 = dr.GetString("REQ_REASON1").Trim
            ._reqReason2 = dr.GetString("REQ_REASON2").Trim
            ._reqReason3 = dr.GetString("REQ_REASON3").Trim
            ._reqReason4 = dr.GetString("REQ_REASON4").Trim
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
