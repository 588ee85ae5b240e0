Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An employee of the current business entity: personal data, addresses, the ten employee analysis
''' codes (categories E0 to E9) and free extension fields.
''' </summary>
<Serializable()> _
Public Class EMP
    Inherits BusinessBase(Of EMP)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _emplCode As String = String.Empty
    Private _firstName As String = String.Empty
    Private _midName As String = String.Empty
    Private _lastName As String = String.Empty
    Private _otherName As String = String.Empty
    Private _dob As SmartDate
    Private _pob As String = String.Empty
    Private _nationality As String = String.Empty
    Private _ethnic As String = String.Empty
    Private _maritalStatus As String = String.Empty
    Private _idCardNo As String = String.Empty
    Private _gender As String = String.Empty
    Private _passportNo As String = String.Empty
    Private _homeTel As String = String.Empty
    Private _permanentAddr As String = String.Empty
    Private _permanentCity As String = String.Empty
    Private _cellPhone As String = String.Empty
    Private _currentAddr As String = String.Empty
    Private _currentCity As String = String.Empty
    Private _email As String = String.Empty
    Private _im As String = String.Empty
    Private _www As String = String.Empty
    Private _analE0 As String = String.Empty
    Private _analE1 As String = String.Empty
    Private _analE2 As String = String.Empty
    Private _analE3 As String = String.Empty
    Private _analE4 As String = String.Empty
    Private _analE5 As String = String.Empty
    Private _analE6 As String = String.Empty
    Private _analE7 As String = String.Empty
    Private _analE8 As String = String.Empty
    Private _analE9 As String = String.Empty
    Private _emergencyContact As String = String.Empty
    Private _empDate0 As SmartDate
    Private _empDate1 As SmartDate
    Private _empDate2 As SmartDate
    Private _empDate3 As SmartDate
    Private _empDate4 As SmartDate
    Private _empDesc0 As String = String.Empty
    Private _empDesc1 As String = String.Empty
    Private _empDesc2 As String = String.Empty
    Private _empDesc3 As String = String.Empty
    Private _empDesc4 As String = String.Empty
    Private _empDesc5 As String = String.Empty
    Private _empDesc6 As String = String.Empty
    Private _empDesc7 As String = String.Empty
    Private _empDesc8 As String = String.Empty
    Private _empDesc9 As String = String.Empty
    Private _empNote1 As String = String.Empty
    Private _empNote2 As String = String.Empty
    Private _empNote3 As String = String.Empty
    Private _empNote4 As String = String.Empty
    Private _empNote5 As String = String.Empty
    Private _empPeriod0 As Integer
    Private _empPeriod1 As Integer
    Private _empPeriod2 As Integer
    Private _empPeriod3 As Integer
    Private _empPeriod4 As Integer
    Private _hobby As String = String.Empty
    Private _notes As String = String.Empty
    Private _suspend As String = String.Empty
    Private _dataAccessGroup As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public Property FirstName() As String
        Get
            Return _firstName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _firstName.Equals(value) Then
                _firstName = value
                PropertyHasChanged("FirstName")
            End If
        End Set
    End Property

    Public Property MidName() As String
        Get
            Return _midName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _midName.Equals(value) Then
                _midName = value
                PropertyHasChanged("MidName")
            End If
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return _lastName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastName.Equals(value) Then
                _lastName = value
                PropertyHasChanged("LastName")
            End If
        End Set
    End Property

    Public Property OtherName() As String
        Get
            Return _otherName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _otherName.Equals(value) Then
                _otherName = value
                PropertyHasChanged("OtherName")
            End If
        End Set
    End Property

    Public Property Dob() As String
        Get
            Return _dob.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dob.Text.Equals(value) Then
                _dob.Text = value
                PropertyHasChanged("Dob")
            End If
        End Set
    End Property

    Public Property Pob() As String
        Get
            Return _pob
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _pob.Equals(value) Then
                _pob = value
                PropertyHasChanged("Pob")
            End If
        End Set
    End Property

    Public Property Nationality() As String
        Get
            Return _nationality
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nationality.Equals(value) Then
                _nationality = value
                PropertyHasChanged("Nationality")
            End If
        End Set
    End Property

    Public Property Ethnic() As String
        Get
            Return _ethnic
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ethnic.Equals(value) Then
                _ethnic = value
                PropertyHasChanged("Ethnic")
            End If
        End Set
    End Property

    Public Property MaritalStatus() As String
        Get
            Return _maritalStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _maritalStatus.Equals(value) Then
                _maritalStatus = value
                PropertyHasChanged("MaritalStatus")
            End If
        End Set
    End Property

    Public Property IdCardNo() As String
        Get
            Return _idCardNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _idCardNo.Equals(value) Then
                _idCardNo = value
                PropertyHasChanged("IdCardNo")
            End If
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return _gender
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gender.Equals(value) Then
                _gender = value
                PropertyHasChanged("Gender")
            End If
        End Set
    End Property

    Public Property PassportNo() As String
        Get
            Return _passportNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _passportNo.Equals(value) Then
                _passportNo = value
                PropertyHasChanged("PassportNo")
            End If
        End Set
    End Property

    Public Property HomeTel() As String
        Get
            Return _homeTel
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _homeTel.Equals(value) Then
                _homeTel = value
                PropertyHasChanged("HomeTel")
            End If
        End Set
    End Property

    Public Property PermanentAddr() As String
        Get
            Return _permanentAddr
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _permanentAddr.Equals(value) Then
                _permanentAddr = value
                PropertyHasChanged("PermanentAddr")
            End If
        End Set
    End Property

    Public Property PermanentCity() As String
        Get
            Return _permanentCity
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _permanentCity.Equals(value) Then
                _permanentCity = value
                PropertyHasChanged("PermanentCity")
            End If
        End Set
    End Property

    Public Property CellPhone() As String
        Get
            Return _cellPhone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cellPhone.Equals(value) Then
                _cellPhone = value
                PropertyHasChanged("CellPhone")
            End If
        End Set
    End Property

    Public Property CurrentAddr() As String
        Get
            Return _currentAddr
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _currentAddr.Equals(value) Then
                _currentAddr = value
                PropertyHasChanged("CurrentAddr")
            End If
        End Set
    End Property

    Public Property CurrentCity() As String
        Get
            Return _currentCity
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _currentCity.Equals(value) Then
                _currentCity = value
                PropertyHasChanged("CurrentCity")
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _email.Equals(value) Then
                _email = value
                PropertyHasChanged("Email")
            End If
        End Set
    End Property

    Public Property Im() As String
        Get
            Return _im
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _im.Equals(value) Then
                _im = value
                PropertyHasChanged("Im")
            End If
        End Set
    End Property

    Public Property Www() As String
        Get
            Return _www
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _www.Equals(value) Then
                _www = value
                PropertyHasChanged("Www")
            End If
        End Set
    End Property

    Public Property AnalE0() As String
        Get
            Return _analE0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE0.Equals(value) Then
                _analE0 = value
                PropertyHasChanged("AnalE0")
            End If
        End Set
    End Property

    Public Property AnalE1() As String
        Get
            Return _analE1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE1.Equals(value) Then
                _analE1 = value
                PropertyHasChanged("AnalE1")
            End If
        End Set
    End Property

    Public Property AnalE2() As String
        Get
            Return _analE2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE2.Equals(value) Then
                _analE2 = value
                PropertyHasChanged("AnalE2")
            End If
        End Set
    End Property

    Public Property AnalE3() As String
        Get
            Return _analE3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE3.Equals(value) Then
                _analE3 = value
                PropertyHasChanged("AnalE3")
            End If
        End Set
    End Property

    Public Property AnalE4() As String
        Get
            Return _analE4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE4.Equals(value) Then
                _analE4 = value
                PropertyHasChanged("AnalE4")
            End If
        End Set
    End Property

    Public Property AnalE5() As String
        Get
            Return _analE5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE5.Equals(value) Then
                _analE5 = value
                PropertyHasChanged("AnalE5")
            End If
        End Set
    End Property

    Public Property AnalE6() As String
        Get
            Return _analE6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE6.Equals(value) Then
                _analE6 = value
                PropertyHasChanged("AnalE6")
            End If
        End Set
    End Property

    Public Property AnalE7() As String
        Get
            Return _analE7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE7.Equals(value) Then
                _analE7 = value
                PropertyHasChanged("AnalE7")
            End If
        End Set
    End Property

    Public Property AnalE8() As String
        Get
            Return _analE8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE8.Equals(value) Then
                _analE8 = value
                PropertyHasChanged("AnalE8")
            End If
        End Set
    End Property

    Public Property AnalE9() As String
        Get
            Return _analE9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analE9.Equals(value) Then
                _analE9 = value
                PropertyHasChanged("AnalE9")
            End If
        End Set
    End Property

    Public Property EmergencyContact() As String
        Get
            Return _emergencyContact
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emergencyContact.Equals(value) Then
                _emergencyContact = value
                PropertyHasChanged("EmergencyContact")
            End If
        End Set
    End Property

    Public Property EmpDate0() As String
        Get
            Return _empDate0.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDate0.Text.Equals(value) Then
                _empDate0.Text = value
                PropertyHasChanged("EmpDate0")
            End If
        End Set
    End Property

    Public Property EmpDate1() As String
        Get
            Return _empDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDate1.Text.Equals(value) Then
                _empDate1.Text = value
                PropertyHasChanged("EmpDate1")
            End If
        End Set
    End Property

    Public Property EmpDate2() As String
        Get
            Return _empDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDate2.Text.Equals(value) Then
                _empDate2.Text = value
                PropertyHasChanged("EmpDate2")
            End If
        End Set
    End Property

    Public Property EmpDate3() As String
        Get
            Return _empDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDate3.Text.Equals(value) Then
                _empDate3.Text = value
                PropertyHasChanged("EmpDate3")
            End If
        End Set
    End Property

    Public Property EmpDate4() As String
        Get
            Return _empDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDate4.Text.Equals(value) Then
                _empDate4.Text = value
                PropertyHasChanged("EmpDate4")
            End If
        End Set
    End Property

    Public Property EmpDesc0() As String
        Get
            Return _empDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc0.Equals(value) Then
                _empDesc0 = value
                PropertyHasChanged("EmpDesc0")
            End If
        End Set
    End Property

    Public Property EmpDesc1() As String
        Get
            Return _empDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc1.Equals(value) Then
                _empDesc1 = value
                PropertyHasChanged("EmpDesc1")
            End If
        End Set
    End Property

    Public Property EmpDesc2() As String
        Get
            Return _empDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc2.Equals(value) Then
                _empDesc2 = value
                PropertyHasChanged("EmpDesc2")
            End If
        End Set
    End Property

    Public Property EmpDesc3() As String
        Get
            Return _empDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc3.Equals(value) Then
                _empDesc3 = value
                PropertyHasChanged("EmpDesc3")
            End If
        End Set
    End Property

    Public Property EmpDesc4() As String
        Get
            Return _empDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc4.Equals(value) Then
                _empDesc4 = value
                PropertyHasChanged("EmpDesc4")
            End If
        End Set
    End Property

    Public Property EmpDesc5() As String
        Get
            Return _empDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc5.Equals(value) Then
                _empDesc5 = value
                PropertyHasChanged("EmpDesc5")
            End If
        End Set
    End Property

    Public Property EmpDesc6() As String
        Get
            Return _empDesc6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc6.Equals(value) Then
                _empDesc6 = value
                PropertyHasChanged("EmpDesc6")
            End If
        End Set
    End Property

    Public Property EmpDesc7() As String
        Get
            Return _empDesc7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc7.Equals(value) Then
                _empDesc7 = value
                PropertyHasChanged("EmpDesc7")
            End If
        End Set
    End Property

    Public Property EmpDesc8() As String
        Get
            Return _empDesc8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc8.Equals(value) Then
                _empDesc8 = value
                PropertyHasChanged("EmpDesc8")
            End If
        End Set
    End Property

    Public Property EmpDesc9() As String
        Get
            Return _empDesc9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empDesc9.Equals(value) Then
                _empDesc9 = value
                PropertyHasChanged("EmpDesc9")
            End If
        End Set
    End Property

    Public Property EmpNote1() As String
        Get
            Return _empNote1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empNote1.Equals(value) Then
                _empNote1 = value
                PropertyHasChanged("EmpNote1")
            End If
        End Set
    End Property

    Public Property EmpNote2() As String
        Get
            Return _empNote2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empNote2.Equals(value) Then
                _empNote2 = value
                PropertyHasChanged("EmpNote2")
            End If
        End Set
    End Property

    Public Property EmpNote3() As String
        Get
            Return _empNote3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empNote3.Equals(value) Then
                _empNote3 = value
                PropertyHasChanged("EmpNote3")
            End If
        End Set
    End Property

    Public Property EmpNote4() As String
        Get
            Return _empNote4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empNote4.Equals(value) Then
                _empNote4 = value
                PropertyHasChanged("EmpNote4")
            End If
        End Set
    End Property

    Public Property EmpNote5() As String
        Get
            Return _empNote5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _empNote5.Equals(value) Then
                _empNote5 = value
                PropertyHasChanged("EmpNote5")
            End If
        End Set
    End Property

    Public Property EmpPeriod0() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_empPeriod0).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _empPeriod0 <> period Then
                _empPeriod0 = period
                PropertyHasChanged("EmpPeriod0")
            End If
        End Set
    End Property

    Public Property EmpPeriod1() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_empPeriod1).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _empPeriod1 <> period Then
                _empPeriod1 = period
                PropertyHasChanged("EmpPeriod1")
            End If
        End Set
    End Property

    Public Property EmpPeriod2() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_empPeriod2).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _empPeriod2 <> period Then
                _empPeriod2 = period
                PropertyHasChanged("EmpPeriod2")
            End If
        End Set
    End Property

    Public Property EmpPeriod3() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_empPeriod3).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _empPeriod3 <> period Then
                _empPeriod3 = period
                PropertyHasChanged("EmpPeriod3")
            End If
        End Set
    End Property

    Public Property EmpPeriod4() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_empPeriod4).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _empPeriod4 <> period Then
                _empPeriod4 = period
                PropertyHasChanged("EmpPeriod4")
            End If
        End Set
    End Property

    Public Property Hobby() As String
        Get
            Return _hobby
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _hobby.Equals(value) Then
                _hobby = value
                PropertyHasChanged("Hobby")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Public Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dataAccessGroup.Equals(value) Then
                _dataAccessGroup = value
                PropertyHasChanged("DataAccessGroup")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _emplCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ' The analysis codes are codes of categories E0 to E9, live and seen by the user, where the
        ' category is defined as a validated dimension.
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf LA.NCInfoList.ContainsLiveCode, New AnalRuleArg("AnalE" & i, "E" & i))
        Next
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("FirstName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MidName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("LastName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("OtherName", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Pob", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Nationality", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ethnic", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MaritalStatus", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IdCardNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Gender", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PassportNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("HomeTel", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PermanentAddr", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PermanentCity", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CellPhone", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CurrentAddr", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CurrentCity", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Email", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Im", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Www", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalE9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmergencyContact", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc0", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc5", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc6", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc7", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc8", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmpDesc9", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Hobby", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Suspend", 1))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DataAccessGroup", 20))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEMP() As EMP
        Dim item As New EMP
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEMP(ByVal emplCode As String) As EMP
        If KeyDuplicated(emplCode) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EMP"), emplCode)
        End If
        Return DataPortal.Create(Of EMP)(New Criteria(emplCode))
    End Function

    Public Shared Function GetEMP(ByVal emplCode As String) As EMP
        Return DataPortal.Fetch(Of EMP)(New Criteria(emplCode))
    End Function

    Public Shared Sub DeleteEMP(ByVal emplCode As String)
        DataPortal.Delete(New Criteria(emplCode))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EMPInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal emplCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EMP WHERE DTB=@DTB AND EMPL_CODE=@EMPL_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EMPL_CODE", If(emplCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As EMP
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EMP")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EMPInfoList.InvalidateCache()
    End Function

    Public Function CloneEMP(ByVal newId As String) As EMP
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EMP"), newId)
        End If
        Dim copy As EMP = MyBase.Clone
        copy._emplCode = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _emplCode As String
        Public Sub New(ByVal emplCode As String)
            _emplCode = If(emplCode, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _emplCode = criteria._emplCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EMP WHERE DTB=@DTB AND EMPL_CODE=@EMPL_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EMPL_CODE", criteria._emplCode)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EMP"), criteria._emplCode)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _firstName = dr.GetString("FIRST_NAME").Trim
        _midName = dr.GetString("MID_NAME").Trim
        _lastName = dr.GetString("LAST_NAME").Trim
        _otherName = dr.GetString("OTHER_NAME").Trim
        _dob = New SmartDate(dr.GetSmartDate("DOB"))
        _pob = dr.GetString("POB").Trim
        _nationality = dr.GetString("NATIONALITY").Trim
        _ethnic = dr.GetString("ETHNIC").Trim
        _maritalStatus = dr.GetString("MARITAL_STATUS").Trim
        _idCardNo = dr.GetString("ID_CARD_NO").Trim
        _gender = dr.GetString("GENDER").Trim
        _passportNo = dr.GetString("PASSPORT_NO").Trim
        _homeTel = dr.GetString("HOME_TEL").Trim
        _permanentAddr = dr.GetString("PERMANENT_ADDR").Trim
        _permanentCity = dr.GetString("PERMANENT_CITY").Trim
        _cellPhone = dr.GetString("CELL_PHONE").Trim
        _currentAddr = dr.GetString("CURRENT_ADDR").Trim
        _currentCity = dr.GetString("CURRENT_CITY").Trim
        _email = dr.GetString("EMAIL").Trim
        _im = dr.GetString("IM").Trim
        _www = dr.GetString("WWW").Trim
        _analE0 = dr.GetString("ANAL_E0").Trim
        _analE1 = dr.GetString("ANAL_E1").Trim
        _analE2 = dr.GetString("ANAL_E2").Trim
        _analE3 = dr.GetString("ANAL_E3").Trim
        _analE4 = dr.GetString("ANAL_E4").Trim
        _analE5 = dr.GetString("ANAL_E5").Trim
        _analE6 = dr.GetString("ANAL_E6").Trim
        _analE7 = dr.GetString("ANAL_E7").Trim
        _analE8 = dr.GetString("ANAL_E8").Trim
        _analE9 = dr.GetString("ANAL_E9").Trim
        _emergencyContact = dr.GetString("EMERGENCY_CONTACT").Trim
        _empDate0 = New SmartDate(dr.GetSmartDate("EMP_DATE0"))
        _empDate1 = New SmartDate(dr.GetSmartDate("EMP_DATE1"))
        _empDate2 = New SmartDate(dr.GetSmartDate("EMP_DATE2"))
        _empDate3 = New SmartDate(dr.GetSmartDate("EMP_DATE3"))
        _empDate4 = New SmartDate(dr.GetSmartDate("EMP_DATE4"))
        _empDesc0 = dr.GetString("EMP_DESC0").Trim
        _empDesc1 = dr.GetString("EMP_DESC1").Trim
        _empDesc2 = dr.GetString("EMP_DESC2").Trim
        _empDesc3 = dr.GetString("EMP_DESC3").Trim
        _empDesc4 = dr.GetString("EMP_DESC4").Trim
        _empDesc5 = dr.GetString("EMP_DESC5").Trim
        _empDesc6 = dr.GetString("EMP_DESC6").Trim
        _empDesc7 = dr.GetString("EMP_DESC7").Trim
        _empDesc8 = dr.GetString("EMP_DESC8").Trim
        _empDesc9 = dr.GetString("EMP_DESC9").Trim
        _empNote1 = dr.GetString("EMP_NOTE1").Trim
        _empNote2 = dr.GetString("EMP_NOTE2").Trim
        _empNote3 = dr.GetString("EMP_NOTE3").Trim
        _empNote4 = dr.GetString("EMP_NOTE4").Trim
        _empNote5 = dr.GetString("EMP_NOTE5").Trim
        _empPeriod0 = dr.GetInt32("EMP_PERIOD0")
        _empPeriod1 = dr.GetInt32("EMP_PERIOD1")
        _empPeriod2 = dr.GetInt32("EMP_PERIOD2")
        _empPeriod3 = dr.GetInt32("EMP_PERIOD3")
        _empPeriod4 = dr.GetInt32("EMP_PERIOD4")
        _hobby = dr.GetString("HOBBY").Trim
        _notes = dr.GetString("NOTES").Trim
        _suspend = dr.GetString("SUSPEND").Trim
        _dataAccessGroup = dr.GetString("DAG").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EMP_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@FIRST_NAME", _firstName.Trim)
                cm.Parameters.AddWithValue("@MID_NAME", _midName.Trim)
                cm.Parameters.AddWithValue("@LAST_NAME", _lastName.Trim)
                cm.Parameters.AddWithValue("@OTHER_NAME", _otherName.Trim)
                cm.Parameters.AddWithValue("@DOB", _dob.DBValueTime)
                cm.Parameters.AddWithValue("@POB", _pob.Trim)
                cm.Parameters.AddWithValue("@NATIONALITY", _nationality.Trim)
                cm.Parameters.AddWithValue("@ETHNIC", _ethnic.Trim)
                cm.Parameters.AddWithValue("@MARITAL_STATUS", _maritalStatus.Trim)
                cm.Parameters.AddWithValue("@ID_CARD_NO", _idCardNo.Trim)
                cm.Parameters.AddWithValue("@GENDER", _gender.Trim)
                cm.Parameters.AddWithValue("@PASSPORT_NO", _passportNo.Trim)
                cm.Parameters.AddWithValue("@HOME_TEL", _homeTel.Trim)
                cm.Parameters.AddWithValue("@PERMANENT_ADDR", _permanentAddr.Trim)
                cm.Parameters.AddWithValue("@PERMANENT_CITY", _permanentCity.Trim)
                cm.Parameters.AddWithValue("@CELL_PHONE", _cellPhone.Trim)
                cm.Parameters.AddWithValue("@CURRENT_ADDR", _currentAddr.Trim)
                cm.Parameters.AddWithValue("@CURRENT_CITY", _currentCity.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@IM", _im.Trim)
                cm.Parameters.AddWithValue("@WWW", _www.Trim)
                cm.Parameters.AddWithValue("@ANAL_E0", _analE0.Trim)
                cm.Parameters.AddWithValue("@ANAL_E1", _analE1.Trim)
                cm.Parameters.AddWithValue("@ANAL_E2", _analE2.Trim)
                cm.Parameters.AddWithValue("@ANAL_E3", _analE3.Trim)
                cm.Parameters.AddWithValue("@ANAL_E4", _analE4.Trim)
                cm.Parameters.AddWithValue("@ANAL_E5", _analE5.Trim)
                cm.Parameters.AddWithValue("@ANAL_E6", _analE6.Trim)
                cm.Parameters.AddWithValue("@ANAL_E7", _analE7.Trim)
                cm.Parameters.AddWithValue("@ANAL_E8", _analE8.Trim)
                cm.Parameters.AddWithValue("@ANAL_E9", _analE9.Trim)
                cm.Parameters.AddWithValue("@EMERGENCY_CONTACT", _emergencyContact.Trim)
                cm.Parameters.AddWithValue("@EMP_DATE0", _empDate0.DBValueTime)
                cm.Parameters.AddWithValue("@EMP_DATE1", _empDate1.DBValueTime)
                cm.Parameters.AddWithValue("@EMP_DATE2", _empDate2.DBValueTime)
                cm.Parameters.AddWithValue("@EMP_DATE3", _empDate3.DBValueTime)
                cm.Parameters.AddWithValue("@EMP_DATE4", _empDate4.DBValueTime)
                cm.Parameters.AddWithValue("@EMP_DESC0", _empDesc0.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC1", _empDesc1.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC2", _empDesc2.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC3", _empDesc3.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC4", _empDesc4.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC5", _empDesc5.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC6", _empDesc6.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC7", _empDesc7.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC8", _empDesc8.Trim)
                cm.Parameters.AddWithValue("@EMP_DESC9", _empDesc9.Trim)
                cm.Parameters.AddWithValue("@EMP_NOTE1", _empNote1.Trim)
                cm.Parameters.AddWithValue("@EMP_NOTE2", _empNote2.Trim)
                cm.Parameters.AddWithValue("@EMP_NOTE3", _empNote3.Trim)
                cm.Parameters.AddWithValue("@EMP_NOTE4", _empNote4.Trim)
                cm.Parameters.AddWithValue("@EMP_NOTE5", _empNote5.Trim)
                cm.Parameters.AddWithValue("@EMP_PERIOD0", _empPeriod0)
                cm.Parameters.AddWithValue("@EMP_PERIOD1", _empPeriod1)
                cm.Parameters.AddWithValue("@EMP_PERIOD2", _empPeriod2)
                cm.Parameters.AddWithValue("@EMP_PERIOD3", _empPeriod3)
                cm.Parameters.AddWithValue("@EMP_PERIOD4", _empPeriod4)
                cm.Parameters.AddWithValue("@HOBBY", _hobby.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.Parameters.AddWithValue("@DAG", _dataAccessGroup.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_emplCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EMP WHERE DTB=@DTB AND EMPL_CODE=@EMPL_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EMPL_CODE", criteria._emplCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EMPInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEMP(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEMP(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EMP"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EMPInfoList.GetEMPInfoList
    End Function

#End Region

End Class
End Namespace
