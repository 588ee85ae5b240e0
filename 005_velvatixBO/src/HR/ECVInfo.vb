Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ECVInfoList: one of the employee CV pages.
''' </summary>
<Serializable()> _
Public Class ECVInfo
    Inherits ReadOnlyBase(Of ECVInfo)
    Implements IComparable

    Friend _pageNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _fromDate As SmartDate
    Friend _toDate As SmartDate
    Friend _company As String = String.Empty
    Friend _workPosition As String = String.Empty
    Friend _project As String = String.Empty
    Friend _achivements As String = String.Empty
    Friend _reference As String = String.Empty
    Friend _notes As String = String.Empty

    Public ReadOnly Property PageNo() As Integer
        Get
            Return _pageNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
    End Property

    Public ReadOnly Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
    End Property

    Public ReadOnly Property Company() As String
        Get
            Return _company
        End Get
    End Property

    Public ReadOnly Property WorkPosition() As String
        Get
            Return _workPosition
        End Get
    End Property

    Public ReadOnly Property Project() As String
        Get
            Return _project
        End Get
    End Property

    Public ReadOnly Property Achivements() As String
        Get
            Return _achivements
        End Get
    End Property

    Public ReadOnly Property Reference() As String
        Get
            Return _reference
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _pageNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing ECV: only its key is set.
    ''' </summary>
    Public Shared Function EmptyECVInfo(ByVal pageNo As Integer) As ECVInfo
        Dim item As New ECVInfo
        item._pageNo = pageNo
        Return item
    End Function

    Friend Shared Function GetECVInfo(ByVal dr As Csla.Data.SafeDataReader) As ECVInfo
        Dim item As New ECVInfo
        With item
            ._pageNo = dr.GetInt32("PAGE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._fromDate = New SmartDate(dr.GetSmartDate("FROM_DATE"))
            ._toDate = New SmartDate(dr.GetSmartDate("TO_DATE"))
            ._company = dr.GetString("COMPANY").Trim
            ._workPosition = dr.GetString("WORK_POSITION").Trim
            ._project = dr.GetString("PROJECT").Trim
            ._achivements = dr.GetString("ACHIVEMENTS").Trim
            ._reference = dr.GetString("REFERENCE").Trim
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
