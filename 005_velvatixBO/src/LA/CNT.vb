Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A contact: a person with names, work and home telephone, mail and postal address.
''' </summary>
<Serializable()> _
Public Class CNT
    Inherits Csla.BusinessBase(Of CNT)

#Region " Business Properties "

    Private _DTB As String
    Private _contactId As String = String.Empty
    Private _displayName As String = String.Empty
    Private _title As String = String.Empty
    Private _firstName As String = String.Empty
    Private _middleName As String = String.Empty
    Private _lastName As String = String.Empty
    Private _dearName As String = String.Empty
    Private _contactType As String = String.Empty
    Private _companyId As String = String.Empty
    Private _jobTitle As String = String.Empty
    Private _department As String = String.Empty
    Private _office As String = String.Empty
    Private _wPhone As String = String.Empty
    Private _wFax As String = String.Empty
    Private _wEmail As String = String.Empty
    Private _hPhone As String = String.Empty
    Private _hFax As String = String.Empty
    Private _mobile As String = String.Empty
    Private _email As String = String.Empty
    Private _im As String = String.Empty
    Private _street As String = String.Empty
    Private _townCity As String = String.Empty
    Private _stateCountry As String = String.Empty
    Private _zipPostCode As String = String.Empty
    Private _country As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property ContactId() As String
        Get
            Return _contactId
        End Get
    End Property

    Public Property DisplayName() As String
        Get
            Return _displayName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _displayName.Equals(value) Then
                _displayName = value
                PropertyHasChanged("DisplayName")
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _title.Equals(value) Then
                _title = value
                PropertyHasChanged("Title")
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

    Public Property MiddleName() As String
        Get
            Return _middleName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _middleName.Equals(value) Then
                _middleName = value
                PropertyHasChanged("MiddleName")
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

    Public Property DearName() As String
        Get
            Return _dearName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dearName.Equals(value) Then
                _dearName = value
                PropertyHasChanged("DearName")
            End If
        End Set
    End Property

    Public Property ContactType() As String
        Get
            Return _contactType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contactType.Equals(value) Then
                _contactType = value
                PropertyHasChanged("ContactType")
            End If
        End Set
    End Property

    Public Property CompanyId() As String
        Get
            Return _companyId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _companyId.Equals(value) Then
                _companyId = value
                PropertyHasChanged("CompanyId")
            End If
        End Set
    End Property

    Public Property JobTitle() As String
        Get
            Return _jobTitle
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _jobTitle.Equals(value) Then
                _jobTitle = value
                PropertyHasChanged("JobTitle")
            End If
        End Set
    End Property

    Public Property Department() As String
        Get
            Return _department
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _department.Equals(value) Then
                _department = value
                PropertyHasChanged("Department")
            End If
        End Set
    End Property

    Public Property Office() As String
        Get
            Return _office
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _office.Equals(value) Then
                _office = value
                PropertyHasChanged("Office")
            End If
        End Set
    End Property

    Public Property WPhone() As String
        Get
            Return _wPhone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wPhone.Equals(value) Then
                _wPhone = value
                PropertyHasChanged("WPhone")
            End If
        End Set
    End Property

    Public Property WFax() As String
        Get
            Return _wFax
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wFax.Equals(value) Then
                _wFax = value
                PropertyHasChanged("WFax")
            End If
        End Set
    End Property

    Public Property WEmail() As String
        Get
            Return _wEmail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wEmail.Equals(value) Then
                _wEmail = value
                PropertyHasChanged("WEmail")
            End If
        End Set
    End Property

    Public Property HPhone() As String
        Get
            Return _hPhone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _hPhone.Equals(value) Then
                _hPhone = value
                PropertyHasChanged("HPhone")
            End If
        End Set
    End Property

    Public Property HFax() As String
        Get
            Return _hFax
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _hFax.Equals(value) Then
                _hFax = value
                PropertyHasChanged("HFax")
            End If
        End Set
    End Property

    Public Property Mobile() As String
        Get
            Return _mobile
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mobile.Equals(value) Then
                _mobile = value
                PropertyHasChanged("Mobile")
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

    Public Property Street() As String
        Get
            Return _street
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _street.Equals(value) Then
                _street = value
                PropertyHasChanged("Street")
            End If
        End Set
    End Property

    Public Property TownCity() As String
        Get
            Return _townCity
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _townCity.Equals(value) Then
                _townCity = value
                PropertyHasChanged("TownCity")
            End If
        End Set
    End Property

    Public Property StateCountry() As String
        Get
            Return _stateCountry
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stateCountry.Equals(value) Then
                _stateCountry = value
                PropertyHasChanged("StateCountry")
            End If
        End Set
    End Property

    Public Property ZipPostCode() As String
        Get
            Return _zipPostCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _zipPostCode.Equals(value) Then
                _zipPostCode = value
                PropertyHasChanged("ZipPostCode")
            End If
        End Set
    End Property

    Public Property Country() As String
        Get
            Return _country
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _country.Equals(value) Then
                _country = value
                PropertyHasChanged("Country")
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

    ''' <summary>
    ''' A Google Maps search for the contact's street address, its non-empty parts joined by commas.
    ''' </summary>
    Public Function MyGooggelMapsURL() As String
        Dim parts As String() = (From part As String In New String() {_street, _townCity, _stateCountry, _zipPostCode, _country}
                                 Where Not String.IsNullOrEmpty(part.Trim) Select part.Trim).ToArray
        Return "https://maps.google.com/maps?q=" & Uri.EscapeDataString(String.Join(", ", parts))
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _contactId
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ContactId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ContactId", 20))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankCNT() As CNT
        Dim item As New CNT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewCNT(ByVal contactId As String) As CNT
        If KeyDuplicated(contactId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), contactId)
        End If
        Return DataPortal.Create(Of CNT)(New Criteria(contactId))
    End Function

    Public Shared Function GetCNT(ByVal contactId As String) As CNT
        Return DataPortal.Fetch(Of CNT)(New Criteria(contactId))
    End Function

    Public Shared Sub DeleteCNT(ByVal contactId As String)
        DataPortal.Delete(New Criteria(contactId))
        CNTInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CNT
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CNT")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CNTInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneCNT(ByVal contactId As String) As CNT
        If KeyDuplicated(contactId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), contactId)
        End If
        Dim copy As CNT = MyBase.Clone()
        copy.SetKey(New Criteria(contactId))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _contactId = If(criteria.ContactId, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteCNT drop.
    ''' </summary>
    Public Shared Function Exists(ByVal contactId As String) As Boolean
        Return CNTInfoList.ContainsCode(contactId)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal contactId As String) As Boolean
        Dim criteria As New Criteria(contactId)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_CNT WHERE DTB=@DTB AND CONTACT_ID=@CONTACT_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CONTACT_ID", If(criteria.ContactId, String.Empty))
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CNT WHERE DTB=@DTB AND CONTACT_ID=@CONTACT_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONTACT_ID", If(criteria.ContactId, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _contactId = dr.GetString("CONTACT_ID").Trim
                        _displayName = dr.GetString("DISPLAY_NAME").Trim
                        _title = dr.GetString("TITLE").Trim
                        _firstName = dr.GetString("FIRST_NAME").Trim
                        _middleName = dr.GetString("MIDDLE_NAME").Trim
                        _lastName = dr.GetString("LAST_NAME").Trim
                        _dearName = dr.GetString("DEAR_NAME").Trim
                        _contactType = dr.GetString("CONTACT_TYPE").Trim
                        _companyId = dr.GetString("COMPANY_ID").Trim
                        _jobTitle = dr.GetString("JOB_TITLE").Trim
                        _department = dr.GetString("DEPARTMENT").Trim
                        _office = dr.GetString("OFFICE").Trim
                        _wPhone = dr.GetString("W_PHONE").Trim
                        _wFax = dr.GetString("W_FAX").Trim
                        _wEmail = dr.GetString("W_EMAIL").Trim
                        _hPhone = dr.GetString("H_PHONE").Trim
                        _hFax = dr.GetString("H_FAX").Trim
                        _mobile = dr.GetString("MOBILE").Trim
                        _email = dr.GetString("EMAIL").Trim
                        _im = dr.GetString("IM").Trim
                        _street = dr.GetString("STREET").Trim
                        _townCity = dr.GetString("TOWN_CITY").Trim
                        _stateCountry = dr.GetString("STATE_COUNTRY").Trim
                        _zipPostCode = dr.GetString("ZIP_POST_CODE").Trim
                        _country = dr.GetString("COUNTRY").Trim
                        _notes = dr.GetString("NOTES").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CNT_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONTACT_ID", _contactId.Trim)
                cm.Parameters.AddWithValue("@DISPLAY_NAME", _displayName.Trim)
                cm.Parameters.AddWithValue("@TITLE", _title.Trim)
                cm.Parameters.AddWithValue("@FIRST_NAME", _firstName.Trim)
                cm.Parameters.AddWithValue("@MIDDLE_NAME", _middleName.Trim)
                cm.Parameters.AddWithValue("@LAST_NAME", _lastName.Trim)
                cm.Parameters.AddWithValue("@DEAR_NAME", _dearName.Trim)
                cm.Parameters.AddWithValue("@CONTACT_TYPE", _contactType.Trim)
                cm.Parameters.AddWithValue("@COMPANY_ID", _companyId.Trim)
                cm.Parameters.AddWithValue("@JOB_TITLE", _jobTitle.Trim)
                cm.Parameters.AddWithValue("@DEPARTMENT", _department.Trim)
                cm.Parameters.AddWithValue("@OFFICE", _office.Trim)
                cm.Parameters.AddWithValue("@W_PHONE", _wPhone.Trim)
                cm.Parameters.AddWithValue("@W_FAX", _wFax.Trim)
                cm.Parameters.AddWithValue("@W_EMAIL", _wEmail.Trim)
                cm.Parameters.AddWithValue("@H_PHONE", _hPhone.Trim)
                cm.Parameters.AddWithValue("@H_FAX", _hFax.Trim)
                cm.Parameters.AddWithValue("@MOBILE", _mobile.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@IM", _im.Trim)
                cm.Parameters.AddWithValue("@STREET", _street.Trim)
                cm.Parameters.AddWithValue("@TOWN_CITY", _townCity.Trim)
                cm.Parameters.AddWithValue("@STATE_COUNTRY", _stateCountry.Trim)
                cm.Parameters.AddWithValue("@ZIP_POST_CODE", _zipPostCode.Trim)
                cm.Parameters.AddWithValue("@COUNTRY", _country.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_contactId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_CNT WHERE DTB=@DTB AND CONTACT_ID=@CONTACT_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CONTACT_ID", If(criteria.ContactId, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public ContactId As String
        Public Sub New(ByVal contactId As String)
            Me.ContactId = contactId
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one CNT row, an item of CNTInfoList.
''' </summary>
<Serializable()> _
Public Class CNTInfo
    Inherits ReadOnlyBase(Of CNTInfo)
    Implements IInfo

    Private _contactId As String = String.Empty
    Private _displayName As String = String.Empty
    Private _title As String = String.Empty
    Private _firstName As String = String.Empty
    Private _middleName As String = String.Empty
    Private _lastName As String = String.Empty
    Private _dearName As String = String.Empty
    Private _contactType As String = String.Empty
    Private _companyId As String = String.Empty
    Private _jobTitle As String = String.Empty
    Private _department As String = String.Empty
    Private _office As String = String.Empty
    Private _wPhone As String = String.Empty
    Private _wFax As String = String.Empty
    Private _wEmail As String = String.Empty
    Private _hPhone As String = String.Empty
    Private _hFax As String = String.Empty
    Private _mobile As String = String.Empty
    Private _email As String = String.Empty
    Private _im As String = String.Empty
    Private _street As String = String.Empty
    Private _townCity As String = String.Empty
    Private _stateCountry As String = String.Empty
    Private _zipPostCode As String = String.Empty
    Private _country As String = String.Empty
    Private _notes As String = String.Empty

    Public ReadOnly Property ContactId() As String
        Get
            Return _contactId
        End Get
    End Property

    Public ReadOnly Property DisplayName() As String
        Get
            Return _displayName
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return _title
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return _firstName
        End Get
    End Property

    Public ReadOnly Property MiddleName() As String
        Get
            Return _middleName
        End Get
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return _lastName
        End Get
    End Property

    Public ReadOnly Property DearName() As String
        Get
            Return _dearName
        End Get
    End Property

    Public ReadOnly Property ContactType() As String
        Get
            Return _contactType
        End Get
    End Property

    Public ReadOnly Property CompanyId() As String
        Get
            Return _companyId
        End Get
    End Property

    Public ReadOnly Property JobTitle() As String
        Get
            Return _jobTitle
        End Get
    End Property

    Public ReadOnly Property Department() As String
        Get
            Return _department
        End Get
    End Property

    Public ReadOnly Property Office() As String
        Get
            Return _office
        End Get
    End Property

    Public ReadOnly Property WPhone() As String
        Get
            Return _wPhone
        End Get
    End Property

    Public ReadOnly Property WFax() As String
        Get
            Return _wFax
        End Get
    End Property

    Public ReadOnly Property WEmail() As String
        Get
            Return _wEmail
        End Get
    End Property

    Public ReadOnly Property HPhone() As String
        Get
            Return _hPhone
        End Get
    End Property

    Public ReadOnly Property HFax() As String
        Get
            Return _hFax
        End Get
    End Property

    Public ReadOnly Property Mobile() As String
        Get
            Return _mobile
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

    Public ReadOnly Property Street() As String
        Get
            Return _street
        End Get
    End Property

    Public ReadOnly Property TownCity() As String
        Get
            Return _townCity
        End Get
    End Property

    Public ReadOnly Property StateCountry() As String
        Get
            Return _stateCountry
        End Get
    End Property

    Public ReadOnly Property ZipPostCode() As String
        Get
            Return _zipPostCode
        End Get
    End Property

    Public ReadOnly Property Country() As String
        Get
            Return _country
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _companyId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _displayName
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CNTInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _contactId
    End Function

    Friend Shared Function GetCNTInfo(ByVal dr As SafeDataReader) As CNTInfo
        Return New CNTInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyCNTInfo() As CNTInfo
        Return New CNTInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _contactId = dr.GetString("CONTACT_ID").Trim
        _displayName = dr.GetString("DISPLAY_NAME").Trim
        _title = dr.GetString("TITLE").Trim
        _firstName = dr.GetString("FIRST_NAME").Trim
        _middleName = dr.GetString("MIDDLE_NAME").Trim
        _lastName = dr.GetString("LAST_NAME").Trim
        _dearName = dr.GetString("DEAR_NAME").Trim
        _contactType = dr.GetString("CONTACT_TYPE").Trim
        _companyId = dr.GetString("COMPANY_ID").Trim
        _jobTitle = dr.GetString("JOB_TITLE").Trim
        _department = dr.GetString("DEPARTMENT").Trim
        _office = dr.GetString("OFFICE").Trim
        _wPhone = dr.GetString("W_PHONE").Trim
        _wFax = dr.GetString("W_FAX").Trim
        _wEmail = dr.GetString("W_EMAIL").Trim
        _hPhone = dr.GetString("H_PHONE").Trim
        _hFax = dr.GetString("H_FAX").Trim
        _mobile = dr.GetString("MOBILE").Trim
        _email = dr.GetString("EMAIL").Trim
        _im = dr.GetString("IM").Trim
        _street = dr.GetString("STREET").Trim
        _townCity = dr.GetString("TOWN_CITY").Trim
        _stateCountry = dr.GetString("STATE_COUNTRY").Trim
        _zipPostCode = dr.GetString("ZIP_POST_CODE").Trim
        _country = dr.GetString("COUNTRY").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub
End Class

End Namespace
