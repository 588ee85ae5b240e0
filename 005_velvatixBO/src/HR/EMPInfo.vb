Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EMPInfoList: one employee.
''' </summary>
<Serializable()> _
Public Class EMPInfo
    Inherits ReadOnlyBase(Of EMPInfo)
    Implements IComparable

    Friend _emplCode As String = String.Empty
    Friend _firstName As String = String.Empty
    Friend _midName As String = String.Empty
    Friend _lastName As String = String.Empty
    Friend _otherName As String = String.Empty
    Friend _dob As SmartDate
    Friend _gender As String = String.Empty
    Friend _cellPhone As String = String.Empty
    Friend _email As String = String.Empty
    Friend _analE0 As String = String.Empty
    Friend _analE1 As String = String.Empty
    Friend _analE2 As String = String.Empty
    Friend _analE3 As String = String.Empty
    Friend _analE4 As String = String.Empty
    Friend _analE5 As String = String.Empty
    Friend _analE6 As String = String.Empty
    Friend _analE7 As String = String.Empty
    Friend _analE8 As String = String.Empty
    Friend _analE9 As String = String.Empty
    Friend _emergencyContact As String = String.Empty
    Friend _suspend As String = String.Empty
    Friend _dataAccessGroup As String = String.Empty

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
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

    Public ReadOnly Property OtherName() As String
        Get
            Return _otherName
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

    Public ReadOnly Property AnalE0() As String
        Get
            Return _analE0
        End Get
    End Property

    Public ReadOnly Property AnalE1() As String
        Get
            Return _analE1
        End Get
    End Property

    Public ReadOnly Property AnalE2() As String
        Get
            Return _analE2
        End Get
    End Property

    Public ReadOnly Property AnalE3() As String
        Get
            Return _analE3
        End Get
    End Property

    Public ReadOnly Property AnalE4() As String
        Get
            Return _analE4
        End Get
    End Property

    Public ReadOnly Property AnalE5() As String
        Get
            Return _analE5
        End Get
    End Property

    Public ReadOnly Property AnalE6() As String
        Get
            Return _analE6
        End Get
    End Property

    Public ReadOnly Property AnalE7() As String
        Get
            Return _analE7
        End Get
    End Property

    Public ReadOnly Property AnalE8() As String
        Get
            Return _analE8
        End Get
    End Property

    Public ReadOnly Property AnalE9() As String
        Get
            Return _analE9
        End Get
    End Property

    Public ReadOnly Property EmergencyContact() As String
        Get
            Return _emergencyContact
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
    End Property

    ''' <summary>The employee code, as other lists name their keys.</summary>
    Public ReadOnly Property Code() As String
        Get
            Return _emplCode
        End Get
    End Property

    ''' <summary>First, middle and last name as the HR business definition combines them.</summary>
    Public ReadOnly Property Name() As String
        Get
            Return HRBDInfo.GetHRBDInfo.CombineName(_firstName, _midName, _lastName)
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return Name
        End Get
    End Property

    ''' <summary>A copy of this entry whose analysis codes read "code - description".</summary>
    Friend Function WithCodeDescriptions() As EMPInfo
        Dim copy As EMPInfo = CType(MemberwiseClone(), EMPInfo)
        With copy
            ._analE0 = Describe("E0", _analE0)
            ._analE1 = Describe("E1", _analE1)
            ._analE2 = Describe("E2", _analE2)
            ._analE3 = Describe("E3", _analE3)
            ._analE4 = Describe("E4", _analE4)
            ._analE5 = Describe("E5", _analE5)
            ._analE6 = Describe("E6", _analE6)
            ._analE7 = Describe("E7", _analE7)
            ._analE8 = Describe("E8", _analE8)
            ._analE9 = Describe("E9", _analE9)
        End With
        Return copy
    End Function

    Private Shared Function Describe(ByVal category As String, ByVal code As String) As String
        Dim info As LA.NCInfo = Nothing
        If String.IsNullOrEmpty(code) OrElse Not LA.NCInfoList.ContainsCode(category, code, info) Then Return code
        Return String.Format("{0} - {1}", code, info.Description)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _emplCode
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EMP: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEMPInfo(ByVal emplCode As String) As EMPInfo
        Dim item As New EMPInfo
        item._emplCode = If(emplCode, String.Empty)
        Return item
    End Function

    Friend Shared Function GetEMPInfo(ByVal dr As Csla.Data.SafeDataReader) As EMPInfo
        Dim item As New EMPInfo
        With item
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._firstName = dr.GetString("FIRST_NAME").Trim
            ._midName = dr.GetString("MID_NAME").Trim
            ._lastName = dr.GetString("LAST_NAME").Trim
            ._otherName = dr.GetString("OTHER_NAME").Trim
            ._dob = New SmartDate(dr.GetSmartDate("DOB"))
            ._gender = dr.GetString("GENDER").Trim
            ._cellPhone = dr.GetString("CELL_PHONE").Trim
            ._email = dr.GetString("EMAIL").Trim
            ._analE0 = dr.GetString("ANAL_E0").Trim
            ._analE1 = dr.GetString("ANAL_E1").Trim
            ._analE2 = dr.GetString("ANAL_E2").Trim
            ._analE3 = dr.GetString("ANAL_E3").Trim
            ._analE4 = dr.GetString("ANAL_E4").Trim
            ._analE5 = dr.GetString("ANAL_E5").Trim
            ._analE6 = dr.GetString("ANAL_E6").Trim
            ._analE7 = dr.GetString("ANAL_E7").Trim
            ._analE8 = dr.GetString("ANAL_E8").Trim
            ._analE9 = dr.GetString("ANAL_E9").Trim
            ._emergencyContact = dr.GetString("EMERGENCY_CONTACT").Trim
            ._suspend = dr.GetString("SUSPEND").Trim
            ._dataAccessGroup = dr.GetString("DAG").Trim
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
