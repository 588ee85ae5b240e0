Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of CDDInfoList: one of the recruitment candidates.
''' </summary>
<Serializable()> _
Public Class CDDInfo
    Inherits ReadOnlyBase(Of CDDInfo)
    Implements IComparable

    Friend _cddCode As String = String.Empty
    Friend _cddName As String = String.Empty
    Friend _firstName As String = String.Empty
    Friend _midName As String = String.Empty
    Friend _lastName As String = String.Empty
    Friend _dob As SmartDate
    Friend _gender As String = String.Empty
    Friend _nationality As String = String.Empty
    Friend _ethnic As String = String.Empty
    Friend _maritalStatus As String = String.Empty
    Friend _idCardNo As String = String.Empty
    Friend _passportNo As String = String.Empty
    Friend _homeTel As String = String.Empty
    Friend _cellPhone As String = String.Empty
    Friend _email As String = String.Empty
    Friend _im As String = String.Empty
    Friend _currentAddr As String = String.Empty
    Friend _currentCity As String = String.Empty
    Friend _permanentAddr As String = String.Empty
    Friend _permanentCity As String = String.Empty
    Friend _agent As String = String.Empty
    Friend _applyDate As SmartDate
    Friend _applyPeriod As Integer
    Friend _applyTo As String = String.Empty
    Friend _availableDate As SmartDate
    Friend _dag As String = String.Empty
    Friend _emplCode As String = String.Empty
    Friend _hired As String = String.Empty
    Friend _ncCdd0 As String = String.Empty
    Friend _ncCdd1 As String = String.Empty
    Friend _ncCdd2 As String = String.Empty
    Friend _ncCdd3 As String = String.Empty
    Friend _ncCdd4 As String = String.Empty
    Friend _ncCdd5 As String = String.Empty
    Friend _ncCdd6 As String = String.Empty
    Friend _ncCdd7 As String = String.Empty
    Friend _ncCdd8 As String = String.Empty
    Friend _ncCdd9 As String = String.Empty
    Friend _tags As String = String.Empty
    Friend _notes As String = String.Empty
    Friend _cddStatus As String = String.Empty

    Public ReadOnly Property CddCode() As String
        Get
            Return _cddCode
        End Get
    End Property

    Public ReadOnly Property CddName() As String
        Get
            Return _cddName
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return _firstName
        End Get
    End Property

    Public ReadOnly Property MidName() As String
        Get
            Return _midName
        End Get
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return _lastName
        End Get
    End Property

    Public ReadOnly Property Dob() As String
        Get
            Return _dob.Text
        End Get
    End Property

    Public ReadOnly Property Gender() As String
        Get
            Return _gender
        End Get
    End Property

    Public ReadOnly Property Nationality() As String
        Get
            Return _nationality
        End Get
    End Property

    Public ReadOnly Property Ethnic() As String
        Get
            Return _ethnic
        End Get
    End Property

    Public ReadOnly Property MaritalStatus() As String
        Get
            Return _maritalStatus
        End Get
    End Property

    Public ReadOnly Property IdCardNo() As String
        Get
            Return _idCardNo
        End Get
    End Property

    Public ReadOnly Property PassportNo() As String
        Get
            Return _passportNo
        End Get
    End Property

    Public ReadOnly Property HomeTel() As String
        Get
            Return _homeTel
        End Get
    End Property

    Public ReadOnly Property CellPhone() As String
        Get
            Return _cellPhone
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

    Public ReadOnly Property CurrentAddr() As String
        Get
            Return _currentAddr
        End Get
    End Property

    Public ReadOnly Property CurrentCity() As String
        Get
            Return _currentCity
        End Get
    End Property

    Public ReadOnly Property PermanentAddr() As String
        Get
            Return _permanentAddr
        End Get
    End Property

    Public ReadOnly Property PermanentCity() As String
        Get
            Return _permanentCity
        End Get
    End Property

    Public ReadOnly Property Agent() As String
        Get
            Return _agent
        End Get
    End Property

    Public ReadOnly Property ApplyDate() As String
        Get
            Return _applyDate.Text
        End Get
    End Property

    Public ReadOnly Property ApplyPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_applyPeriod).Text
        End Get
    End Property

    Public ReadOnly Property ApplyTo() As String
        Get
            Return _applyTo
        End Get
    End Property

    Public ReadOnly Property AvailableDate() As String
        Get
            Return _availableDate.Text
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Hired() As Boolean
        Get
            Return _hired = "Y"
        End Get
    End Property

    Public ReadOnly Property NcCdd0() As String
        Get
            Return _ncCdd0
        End Get
    End Property

    Public ReadOnly Property NcCdd1() As String
        Get
            Return _ncCdd1
        End Get
    End Property

    Public ReadOnly Property NcCdd2() As String
        Get
            Return _ncCdd2
        End Get
    End Property

    Public ReadOnly Property NcCdd3() As String
        Get
            Return _ncCdd3
        End Get
    End Property

    Public ReadOnly Property NcCdd4() As String
        Get
            Return _ncCdd4
        End Get
    End Property

    Public ReadOnly Property NcCdd5() As String
        Get
            Return _ncCdd5
        End Get
    End Property

    Public ReadOnly Property NcCdd6() As String
        Get
            Return _ncCdd6
        End Get
    End Property

    Public ReadOnly Property NcCdd7() As String
        Get
            Return _ncCdd7
        End Get
    End Property

    Public ReadOnly Property NcCdd8() As String
        Get
            Return _ncCdd8
        End Get
    End Property

    Public ReadOnly Property NcCdd9() As String
        Get
            Return _ncCdd9
        End Get
    End Property

    Public ReadOnly Property Tags() As String
        Get
            Return _tags
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property CddStatus() As String
        Get
            Return _cddStatus
        End Get
    End Property

    ''' <summary>Whether the candidate became an employee: an employee code was given to it.</summary>
    Public ReadOnly Property CONF() As Boolean
        Get
            Return _emplCode.Length > 0
        End Get
    End Property

    ''' <summary>A candidate equals its code, given as text; otherwise as any object.</summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If TypeOf obj Is String Then Return _cddCode.Equals(CStr(obj).Trim, StringComparison.OrdinalIgnoreCase)
        Return MyBase.Equals(obj)
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return _cddCode.ToUpperInvariant.GetHashCode
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _cddCode
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing CDD: only its key is set.
    ''' </summary>
    Public Shared Function EmptyCDDInfo(ByVal cddCode As String) As CDDInfo
        Dim item As New CDDInfo
        item._cddCode = If(cddCode, String.Empty)
        Return item
    End Function

    Friend Shared Function GetCDDInfo(ByVal dr As Csla.Data.SafeDataReader) As CDDInfo
        Dim item As New CDDInfo
        With item
            ._cddCode = dr.GetString("CDD_CODE").Trim
            ._cddName = dr.GetString("CDD_NAME").Trim
            ._firstName = dr.GetString("FIRST_NAME").Trim
            ._midName = dr.GetString("MID_NAME").Trim
            ._lastName = dr.GetString("LAST_NAME").Trim
            ._dob = New SmartDate(dr.GetSmartDate("DOB"))
            ._gender = dr.GetString("GENDER").Trim
            ._nationality = dr.GetString("NATIONALITY").Trim
            ._ethnic = dr.GetString("ETHNIC").Trim
            ._maritalStatus = dr.GetString("MARITAL_STATUS").Trim
            ._idCardNo = dr.GetString("ID_CARD_NO").Trim
            ._passportNo = dr.GetString("PASSPORT_NO").Trim
            ._homeTel = dr.GetString("HOME_TEL").Trim
            ._cellPhone = dr.GetString("CELL_PHONE").Trim
            ._email = dr.GetString("EMAIL").Trim
            ._im = dr.GetString("IM").Trim
            ._currentAddr = dr.GetString("CURRENT_ADDR").Trim
            ._currentCity = dr.GetString("CURRENT_CITY").Trim
            ._permanentAddr = dr.GetString("PERMANENT_ADDR").Trim
            ._permanentCity = dr.GetString("PERMANENT_CITY").Trim
            ._agent = dr.GetString("AGENT").Trim
            ._applyDate = New SmartDate(dr.GetSmartDate("APPLY_DATE"))
            ._applyPeriod = dr.GetInt32("APPLY_PERIOD")
            ._applyTo = dr.GetString("APPLY_TO").Trim
            ._availableDate = New SmartDate(dr.GetSmartDate("AVAILABLE_DATE"))
            ._dag = dr.GetString("DAG").Trim
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._hired = dr.GetString("HIRED").Trim
            ._ncCdd0 = dr.GetString("NC_CDD0").Trim
            ._ncCdd1 = dr.GetString("NC_CDD1").Trim
            ._ncCdd2 = dr.GetString("NC_CDD2").Trim
            ._ncCdd3 = dr.GetString("NC_CDD3").Trim
            ._ncCdd4 = dr.GetString("NC_CDD4").Trim
            ._ncCdd5 = dr.GetString("NC_CDD5").Trim
            ._ncCdd6 = dr.GetString("NC_CDD6").Trim
            ._ncCdd7 = dr.GetString("NC_CDD7").Trim
            ._ncCdd8 = dr.GetString("NC_CDD8").Trim
            ._ncCdd9 = dr.GetString("NC_CDD9").Trim
            ._tags = dr.GetString("TAGS").Trim
            ._notes = dr.GetString("NOTES").Trim
            ._cddStatus = dr.GetString("CDD_STATUS").Trim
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
