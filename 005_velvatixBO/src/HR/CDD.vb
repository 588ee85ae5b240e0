Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A recruitment candidate: personal data, the position applied to and, once hired, the employee code.
''' </summary>
<Serializable()> _
Public Class CDD
    Inherits BusinessBase(Of CDD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _cddCode As String = String.Empty
    Private _cddName As String = String.Empty
    Private _firstName As String = String.Empty
    Private _midName As String = String.Empty
    Private _lastName As String = String.Empty
    Private _dob As SmartDate
    Private _gender As String = String.Empty
    Private _nationality As String = String.Empty
    Private _ethnic As String = String.Empty
    Private _maritalStatus As String = String.Empty
    Private _idCardNo As String = String.Empty
    Private _passportNo As String = String.Empty
    Private _homeTel As String = String.Empty
    Private _cellPhone As String = String.Empty
    Private _email As String = String.Empty
    Private _im As String = String.Empty
    Private _currentAddr As String = String.Empty
    Private _currentCity As String = String.Empty
    Private _permanentAddr As String = String.Empty
    Private _permanentCity As String = String.Empty
    Private _agent As String = String.Empty
    Private _applyDate As SmartDate
    Private _applyPeriod As Integer
    Private _applyTo As String = String.Empty
    Private _availableDate As SmartDate
    Private _dag As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _hired As String = String.Empty
    Private _ncCdd0 As String = String.Empty
    Private _ncCdd1 As String = String.Empty
    Private _ncCdd2 As String = String.Empty
    Private _ncCdd3 As String = String.Empty
    Private _ncCdd4 As String = String.Empty
    Private _ncCdd5 As String = String.Empty
    Private _ncCdd6 As String = String.Empty
    Private _ncCdd7 As String = String.Empty
    Private _ncCdd8 As String = String.Empty
    Private _ncCdd9 As String = String.Empty
    Private _tags As String = String.Empty
    Private _notes As String = String.Empty
    Private _cddStatus As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property CddCode() As String
        Get
            Return _cddCode
        End Get
    End Property

    Public Property CddName() As String
        Get
            Return _cddName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cddName.Equals(value) Then
                _cddName = value
                PropertyHasChanged("CddName")
            End If
        End Set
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

    Public Property Agent() As String
        Get
            Return _agent
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _agent.Equals(value) Then
                _agent = value
                PropertyHasChanged("Agent")
            End If
        End Set
    End Property

    Public Property ApplyDate() As String
        Get
            Return _applyDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _applyDate.Text.Equals(value) Then
                _applyDate.Text = value
                PropertyHasChanged("ApplyDate")
            End If
        End Set
    End Property

    Public Property ApplyPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_applyPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _applyPeriod <> period Then
                _applyPeriod = period
                PropertyHasChanged("ApplyPeriod")
            End If
        End Set
    End Property

    Public Property ApplyTo() As String
        Get
            Return _applyTo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _applyTo.Equals(value) Then
                _applyTo = value
                PropertyHasChanged("ApplyTo")
            End If
        End Set
    End Property

    Public Property AvailableDate() As String
        Get
            Return _availableDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _availableDate.Text.Equals(value) Then
                _availableDate.Text = value
                PropertyHasChanged("AvailableDate")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property Hired() As Boolean
        Get
            Return _hired = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hired = "Y") <> value Then
                _hired = If(value, "Y", String.Empty)
                PropertyHasChanged("Hired")
            End If
        End Set
    End Property

    Public Property NcCdd0() As String
        Get
            Return _ncCdd0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd0.Equals(value) Then
                _ncCdd0 = value
                PropertyHasChanged("NcCdd0")
            End If
        End Set
    End Property

    Public Property NcCdd1() As String
        Get
            Return _ncCdd1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd1.Equals(value) Then
                _ncCdd1 = value
                PropertyHasChanged("NcCdd1")
            End If
        End Set
    End Property

    Public Property NcCdd2() As String
        Get
            Return _ncCdd2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd2.Equals(value) Then
                _ncCdd2 = value
                PropertyHasChanged("NcCdd2")
            End If
        End Set
    End Property

    Public Property NcCdd3() As String
        Get
            Return _ncCdd3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd3.Equals(value) Then
                _ncCdd3 = value
                PropertyHasChanged("NcCdd3")
            End If
        End Set
    End Property

    Public Property NcCdd4() As String
        Get
            Return _ncCdd4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd4.Equals(value) Then
                _ncCdd4 = value
                PropertyHasChanged("NcCdd4")
            End If
        End Set
    End Property

    Public Property NcCdd5() As String
        Get
            Return _ncCdd5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd5.Equals(value) Then
                _ncCdd5 = value
                PropertyHasChanged("NcCdd5")
            End If
        End Set
    End Property

    Public Property NcCdd6() As String
        Get
            Return _ncCdd6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd6.Equals(value) Then
                _ncCdd6 = value
                PropertyHasChanged("NcCdd6")
            End If
        End Set
    End Property

    Public Property NcCdd7() As String
        Get
            Return _ncCdd7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd7.Equals(value) Then
                _ncCdd7 = value
                PropertyHasChanged("NcCdd7")
            End If
        End Set
    End Property

    Public Property NcCdd8() As String
        Get
            Return _ncCdd8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd8.Equals(value) Then
                _ncCdd8 = value
                PropertyHasChanged("NcCdd8")
            End If
        End Set
    End Property

    Public Property NcCdd9() As String
        Get
            Return _ncCdd9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncCdd9.Equals(value) Then
                _ncCdd9 = value
                PropertyHasChanged("NcCdd9")
            End If
        End Set
    End Property

    Public Property Tags() As String
        Get
            Return _tags
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tags.Equals(value) Then
                _tags = value
                PropertyHasChanged("Tags")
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

    Public Property CddStatus() As String
        Get
            Return _cddStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cddStatus.Equals(value) Then
                _cddStatus = value
                PropertyHasChanged("CddStatus")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _cddCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CddCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CddCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CddName", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("FirstName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MidName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("LastName", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Gender", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Nationality", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ethnic", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MaritalStatus", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IdCardNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PassportNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("HomeTel", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CellPhone", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Email", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Im", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CurrentAddr", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CurrentCity", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PermanentAddr", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PermanentCity", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Agent", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApplyTo", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Dag", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("NcCdd9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Tags", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CddStatus", 20))
    End Sub

#End Region

#Region " Business Methods "

    Friend Const Rejected As String = "Rejected"

    ''' <summary>Marks the candidate for hiring and saves it; the notes are added to the candidate's notes.</summary>
    Public Sub MarkedAsHired(ByVal notes As String)
        CheckStatus()
        _hired = "Y"
        _cddStatus = String.Empty
        AddNotes(notes)
        Save()
    End Sub

    ''' <summary>Rejects the candidate and saves it; the notes are added to the candidate's notes.</summary>
    Public Sub MarkedAsReject(ByVal notes As String)
        CheckStatus()
        _cddStatus = Rejected
        AddNotes(notes)
        Save()
    End Sub

    ''' <summary>A candidate already hired, or made an employee, is neither hired nor rejected again.</summary>
    Private Sub CheckStatus()
        If _hired = "Y" OrElse _emplCode.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Candidate has been hired"))
        End If
    End Sub

    Private Sub AddNotes(ByVal notes As String)
        If Not String.IsNullOrEmpty(notes) Then
            _notes = If(_notes.Length > 0, _notes & Environment.NewLine, String.Empty) & notes
        End If
        MarkDirty()
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankCDD() As CDD
        Dim item As New CDD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewCDD(ByVal cddCode As String) As CDD
        If KeyDuplicated(cddCode) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("CDD"), cddCode)
        End If
        Return DataPortal.Create(Of CDD)(New Criteria(cddCode))
    End Function

    Public Shared Function GetCDD(ByVal cddCode As String) As CDD
        Return DataPortal.Fetch(Of CDD)(New Criteria(cddCode))
    End Function

    Public Shared Sub DeleteCDD(ByVal cddCode As String)
        DataPortal.Delete(New Criteria(cddCode))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return CDDInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal cddCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CDD WHERE DTB=@DTB AND CDD_CODE=@CDD_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CDD_CODE", If(cddCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As CDD
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CDD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CDDInfoList.InvalidateCache()
    End Function

    Public Function CloneCDD(ByVal newId As String) As CDD
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("CDD"), newId)
        End If
        Dim copy As CDD = MyBase.Clone
        copy._cddCode = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _cddCode As String
        Public Sub New(ByVal cddCode As String)
            _cddCode = If(cddCode, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _cddCode = criteria._cddCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_CDD WHERE DTB=@DTB AND CDD_CODE=@CDD_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CDD_CODE", criteria._cddCode)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("CDD"), criteria._cddCode)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _cddCode = dr.GetString("CDD_CODE").Trim
        _cddName = dr.GetString("CDD_NAME").Trim
        _firstName = dr.GetString("FIRST_NAME").Trim
        _midName = dr.GetString("MID_NAME").Trim
        _lastName = dr.GetString("LAST_NAME").Trim
        _dob = New SmartDate(dr.GetSmartDate("DOB"))
        _gender = dr.GetString("GENDER").Trim
        _nationality = dr.GetString("NATIONALITY").Trim
        _ethnic = dr.GetString("ETHNIC").Trim
        _maritalStatus = dr.GetString("MARITAL_STATUS").Trim
        _idCardNo = dr.GetString("ID_CARD_NO").Trim
        _passportNo = dr.GetString("PASSPORT_NO").Trim
        _homeTel = dr.GetString("HOME_TEL").Trim
        _cellPhone = dr.GetString("CELL_PHONE").Trim
        _email = dr.GetString("EMAIL").Trim
        _im = dr.GetString("IM").Trim
        _currentAddr = dr.GetString("CURRENT_ADDR").Trim
        _currentCity = dr.GetString("CURRENT_CITY").Trim
        _permanentAddr = dr.GetString("PERMANENT_ADDR").Trim
        _permanentCity = dr.GetString("PERMANENT_CITY").Trim
        _agent = dr.GetString("AGENT").Trim
        _applyDate = New SmartDate(dr.GetSmartDate("APPLY_DATE"))
        _applyPeriod = dr.GetInt32("APPLY_PERIOD")
        _applyTo = dr.GetString("APPLY_TO").Trim
        _availableDate = New SmartDate(dr.GetSmartDate("AVAILABLE_DATE"))
        _dag = dr.GetString("DAG").Trim
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _hired = dr.GetString("HIRED").Trim
        _ncCdd0 = dr.GetString("NC_CDD0").Trim
        _ncCdd1 = dr.GetString("NC_CDD1").Trim
        _ncCdd2 = dr.GetString("NC_CDD2").Trim
        _ncCdd3 = dr.GetString("NC_CDD3").Trim
        _ncCdd4 = dr.GetString("NC_CDD4").Trim
        _ncCdd5 = dr.GetString("NC_CDD5").Trim
        _ncCdd6 = dr.GetString("NC_CDD6").Trim
        _ncCdd7 = dr.GetString("NC_CDD7").Trim
        _ncCdd8 = dr.GetString("NC_CDD8").Trim
        _ncCdd9 = dr.GetString("NC_CDD9").Trim
        _tags = dr.GetString("TAGS").Trim
        _notes = dr.GetString("NOTES").Trim
        _cddStatus = dr.GetString("CDD_STATUS").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CDD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CDD_CODE", _cddCode.Trim)
                cm.Parameters.AddWithValue("@CDD_NAME", _cddName.Trim)
                cm.Parameters.AddWithValue("@FIRST_NAME", _firstName.Trim)
                cm.Parameters.AddWithValue("@MID_NAME", _midName.Trim)
                cm.Parameters.AddWithValue("@LAST_NAME", _lastName.Trim)
                cm.Parameters.AddWithValue("@DOB", _dob.DBValueTime)
                cm.Parameters.AddWithValue("@GENDER", _gender.Trim)
                cm.Parameters.AddWithValue("@NATIONALITY", _nationality.Trim)
                cm.Parameters.AddWithValue("@ETHNIC", _ethnic.Trim)
                cm.Parameters.AddWithValue("@MARITAL_STATUS", _maritalStatus.Trim)
                cm.Parameters.AddWithValue("@ID_CARD_NO", _idCardNo.Trim)
                cm.Parameters.AddWithValue("@PASSPORT_NO", _passportNo.Trim)
                cm.Parameters.AddWithValue("@HOME_TEL", _homeTel.Trim)
                cm.Parameters.AddWithValue("@CELL_PHONE", _cellPhone.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@IM", _im.Trim)
                cm.Parameters.AddWithValue("@CURRENT_ADDR", _currentAddr.Trim)
                cm.Parameters.AddWithValue("@CURRENT_CITY", _currentCity.Trim)
                cm.Parameters.AddWithValue("@PERMANENT_ADDR", _permanentAddr.Trim)
                cm.Parameters.AddWithValue("@PERMANENT_CITY", _permanentCity.Trim)
                cm.Parameters.AddWithValue("@AGENT", _agent.Trim)
                cm.Parameters.AddWithValue("@APPLY_DATE", _applyDate.DBValueTime)
                cm.Parameters.AddWithValue("@APPLY_PERIOD", _applyPeriod)
                cm.Parameters.AddWithValue("@APPLY_TO", _applyTo.Trim)
                cm.Parameters.AddWithValue("@AVAILABLE_DATE", _availableDate.DBValueTime)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@HIRED", _hired.Trim)
                cm.Parameters.AddWithValue("@NC_CDD0", _ncCdd0.Trim)
                cm.Parameters.AddWithValue("@NC_CDD1", _ncCdd1.Trim)
                cm.Parameters.AddWithValue("@NC_CDD2", _ncCdd2.Trim)
                cm.Parameters.AddWithValue("@NC_CDD3", _ncCdd3.Trim)
                cm.Parameters.AddWithValue("@NC_CDD4", _ncCdd4.Trim)
                cm.Parameters.AddWithValue("@NC_CDD5", _ncCdd5.Trim)
                cm.Parameters.AddWithValue("@NC_CDD6", _ncCdd6.Trim)
                cm.Parameters.AddWithValue("@NC_CDD7", _ncCdd7.Trim)
                cm.Parameters.AddWithValue("@NC_CDD8", _ncCdd8.Trim)
                cm.Parameters.AddWithValue("@NC_CDD9", _ncCdd9.Trim)
                cm.Parameters.AddWithValue("@TAGS", _tags.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.Parameters.AddWithValue("@CDD_STATUS", _cddStatus.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_cddCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_CDD WHERE DTB=@DTB AND CDD_CODE=@CDD_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CDD_CODE", criteria._cddCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        CDDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneCDD(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCDD(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "Hired", "Reject", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CDD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CDDInfoList.GetCDDInfoList
    End Function

#End Region

End Class
End Namespace
