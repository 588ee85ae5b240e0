Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ESNInfoList: one of the employee relatives and contacts.
''' </summary>
<Serializable()> _
Public Class ESNInfo
    Inherits ReadOnlyBase(Of ESNInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _cntType As String = String.Empty
    Friend _contactId As String = String.Empty
    Friend _contactName As String = String.Empty
    Friend _nickName As String = String.Empty
    Friend _relEmplCode As String = String.Empty
    Friend _dob As SmartDate
    Friend _occupation As String = String.Empty
    Friend _phone1 As String = String.Empty
    Friend _email As String = String.Empty
    Friend _im As String = String.Empty
    Friend _web As String = String.Empty
    Friend _alive As String = String.Empty
    Friend _isEmergency As String = String.Empty
    Friend _notes As String = String.Empty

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

    Public ReadOnly Property CntType() As String
        Get
            Return _cntType
        End Get
    End Property

    Public ReadOnly Property ContactId() As String
        Get
            Return _contactId
        End Get
    End Property

    Public ReadOnly Property ContactName() As String
        Get
            Return _contactName
        End Get
    End Property

    Public ReadOnly Property NickName() As String
        Get
            Return _nickName
        End Get
    End Property

    Public ReadOnly Property RelEmplCode() As String
        Get
            Return _relEmplCode
        End Get
    End Property

    Public ReadOnly Property Dob() As String
        Get
            Return _dob.Text
        End Get
    End Property

    Public ReadOnly Property Occupation() As String
        Get
            Return _occupation
        End Get
    End Property

    Public ReadOnly Property Phone1() As String
        Get
            Return _phone1
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property Im() As String
        Get
            Return _im
        End Get
    End Property

    Public ReadOnly Property Web() As String
        Get
            Return _web
        End Get
    End Property

    Public ReadOnly Property Alive() As Boolean
        Get
            Return _alive = "Y"
        End Get
    End Property

    Public ReadOnly Property IsEmergency() As Boolean
        Get
            Return _isEmergency = "Y"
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
    ''' An entry that stands for a missing ESN: only its key is set.
    ''' </summary>
    Public Shared Function EmptyESNInfo(ByVal lineNo As Integer) As ESNInfo
        Dim item As New ESNInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetESNInfo(ByVal dr As Csla.Data.SafeDataReader) As ESNInfo
        Dim item As New ESNInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._cntType = dr.GetString("CNT_TYPE").Trim
            ._contactId = dr.GetString("CONTACT_ID").Trim
            ._contactName = dr.GetString("CONTACT_NAME").Trim
            ._nickName = dr.GetString("NICK_NAME").Trim
            ._relEmplCode = dr.GetString("REL_EMPL_CODE").Trim
            ._dob = New SmartDate(dr.GetSmartDate("DOB"))
            ._occupation = dr.GetString("OCCUPATION").Trim
            ._phone1 = dr.GetString("PHONE1").Trim
            ._email = dr.GetString("EMAIL").Trim
            ._im = dr.GetString("IM").Trim
            ._web = dr.GetString("WEB").Trim
            ._alive = dr.GetString("ALIVE").Trim
            ._isEmergency = dr.GetString("IS_EMERGENCY").Trim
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
