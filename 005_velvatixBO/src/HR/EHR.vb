Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A page of an employee's health record: one medical check-up and its results.
''' </summary>
<Serializable()> _
Public Class EHR
    Inherits BusinessBase(Of EHR)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _pageNo As Integer
    Private _emplCode As String = String.Empty
    Private _updated As SmartDate
    Private _height As String = String.Empty
    Private _weight As String = String.Empty
    Private _bloodGroup As String = String.Empty
    Private _bloodPressure As String = String.Empty
    Private _tensionOfPulse As String = String.Empty
    Private _opticLeftEye As String = String.Empty
    Private _opticRightEye As String = String.Empty
    Private _thoraxAverage As String = String.Empty
    Private _thoraxAspiration As String = String.Empty
    Private _thoraxExhale As String = String.Empty
    Private _allergy As String = String.Empty
    Private _disability As String = String.Empty
    Private _heart As String = String.Empty
    Private _lung As String = String.Empty
    Private _digest As String = String.Empty
    Private _nervous As String = String.Empty
    Private _dermal As String = String.Empty
    Private _ear As String = String.Empty
    Private _nose As String = String.Empty
    Private _throat As String = String.Empty
    Private _tooth As String = String.Empty
    Private _urethra As String = String.Empty
    Private _reproduction As String = String.Empty
    Private _doctorName As String = String.Empty
    Private _doctorContact As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property PageNo() As Integer
        Get
            Return _pageNo
        End Get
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

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    Public Property Height() As String
        Get
            Return _height
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _height.Equals(value) Then
                _height = value
                PropertyHasChanged("Height")
            End If
        End Set
    End Property

    Public Property Weight() As String
        Get
            Return _weight
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _weight.Equals(value) Then
                _weight = value
                PropertyHasChanged("Weight")
            End If
        End Set
    End Property

    Public Property BloodGroup() As String
        Get
            Return _bloodGroup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bloodGroup.Equals(value) Then
                _bloodGroup = value
                PropertyHasChanged("BloodGroup")
            End If
        End Set
    End Property

    Public Property BloodPressure() As String
        Get
            Return _bloodPressure
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bloodPressure.Equals(value) Then
                _bloodPressure = value
                PropertyHasChanged("BloodPressure")
            End If
        End Set
    End Property

    Public Property TensionOfPulse() As String
        Get
            Return _tensionOfPulse
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tensionOfPulse.Equals(value) Then
                _tensionOfPulse = value
                PropertyHasChanged("TensionOfPulse")
            End If
        End Set
    End Property

    Public Property OpticLeftEye() As String
        Get
            Return _opticLeftEye
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _opticLeftEye.Equals(value) Then
                _opticLeftEye = value
                PropertyHasChanged("OpticLeftEye")
            End If
        End Set
    End Property

    Public Property OpticRightEye() As String
        Get
            Return _opticRightEye
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _opticRightEye.Equals(value) Then
                _opticRightEye = value
                PropertyHasChanged("OpticRightEye")
            End If
        End Set
    End Property

    Public Property ThoraxAverage() As String
        Get
            Return _thoraxAverage
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _thoraxAverage.Equals(value) Then
                _thoraxAverage = value
                PropertyHasChanged("ThoraxAverage")
            End If
        End Set
    End Property

    Public Property ThoraxAspiration() As String
        Get
            Return _thoraxAspiration
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _thoraxAspiration.Equals(value) Then
                _thoraxAspiration = value
                PropertyHasChanged("ThoraxAspiration")
            End If
        End Set
    End Property

    Public Property ThoraxExhale() As String
        Get
            Return _thoraxExhale
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _thoraxExhale.Equals(value) Then
                _thoraxExhale = value
                PropertyHasChanged("ThoraxExhale")
            End If
        End Set
    End Property

    Public Property Allergy() As String
        Get
            Return _allergy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _allergy.Equals(value) Then
                _allergy = value
                PropertyHasChanged("Allergy")
            End If
        End Set
    End Property

    Public Property Disability() As String
        Get
            Return _disability
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disability.Equals(value) Then
                _disability = value
                PropertyHasChanged("Disability")
            End If
        End Set
    End Property

    Public Property Heart() As String
        Get
            Return _heart
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _heart.Equals(value) Then
                _heart = value
                PropertyHasChanged("Heart")
            End If
        End Set
    End Property

    Public Property Lung() As String
        Get
            Return _lung
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lung.Equals(value) Then
                _lung = value
                PropertyHasChanged("Lung")
            End If
        End Set
    End Property

    Public Property Digest() As String
        Get
            Return _digest
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _digest.Equals(value) Then
                _digest = value
                PropertyHasChanged("Digest")
            End If
        End Set
    End Property

    Public Property Nervous() As String
        Get
            Return _nervous
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nervous.Equals(value) Then
                _nervous = value
                PropertyHasChanged("Nervous")
            End If
        End Set
    End Property

    Public Property Dermal() As String
        Get
            Return _dermal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dermal.Equals(value) Then
                _dermal = value
                PropertyHasChanged("Dermal")
            End If
        End Set
    End Property

    Public Property Ear() As String
        Get
            Return _ear
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ear.Equals(value) Then
                _ear = value
                PropertyHasChanged("Ear")
            End If
        End Set
    End Property

    Public Property Nose() As String
        Get
            Return _nose
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nose.Equals(value) Then
                _nose = value
                PropertyHasChanged("Nose")
            End If
        End Set
    End Property

    Public Property Throat() As String
        Get
            Return _throat
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _throat.Equals(value) Then
                _throat = value
                PropertyHasChanged("Throat")
            End If
        End Set
    End Property

    Public Property Tooth() As String
        Get
            Return _tooth
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tooth.Equals(value) Then
                _tooth = value
                PropertyHasChanged("Tooth")
            End If
        End Set
    End Property

    Public Property Urethra() As String
        Get
            Return _urethra
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _urethra.Equals(value) Then
                _urethra = value
                PropertyHasChanged("Urethra")
            End If
        End Set
    End Property

    Public Property Reproduction() As String
        Get
            Return _reproduction
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reproduction.Equals(value) Then
                _reproduction = value
                PropertyHasChanged("Reproduction")
            End If
        End Set
    End Property

    Public Property DoctorName() As String
        Get
            Return _doctorName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _doctorName.Equals(value) Then
                _doctorName = value
                PropertyHasChanged("DoctorName")
            End If
        End Set
    End Property

    Public Property DoctorContact() As String
        Get
            Return _doctorContact
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _doctorContact.Equals(value) Then
                _doctorContact = value
                PropertyHasChanged("DoctorContact")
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

    Protected Overrides Function GetIdValue() As Object
        Return _pageNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Height", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Weight", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BloodGroup", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BloodPressure", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TensionOfPulse", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("OpticLeftEye", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("OpticRightEye", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ThoraxAverage", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ThoraxAspiration", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ThoraxExhale", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Allergy", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Disability", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Heart", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Lung", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Digest", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Nervous", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Dermal", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ear", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Nose", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Throat", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Tooth", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Urethra", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Reproduction", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DoctorName", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DoctorContact", 100))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEHR() As EHR
        Dim item As New EHR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEHR(ByVal pageNo As String) As EHR
        Return DataPortal.Create(Of EHR)(New Criteria(0))
    End Function

    Public Shared Function GetEHR(ByVal pageNo As Integer) As EHR
        Return DataPortal.Fetch(Of EHR)(New Criteria(pageNo))
    End Function

    Public Shared Sub DeleteEHR(ByVal pageNo As Integer)
        DataPortal.Delete(New Criteria(pageNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EHRInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EHR
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EHR")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EHRInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEHR(ByVal pageNo As String) As EHR
        Dim copy As EHR = MyBase.Clone
        copy._pageNo = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _pageNo As Integer
        Public Sub New(ByVal pageNo As Integer)
            _pageNo = pageNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _pageNo = criteria._pageNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EHR WHERE DTB=@DTB AND PAGE_NO=@PAGE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", criteria._pageNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EHR"), criteria._pageNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _pageNo = dr.GetInt32("PAGE_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _updated = New SmartDate(dr.GetSmartDate("UPDATED"))
        _height = dr.GetString("HEIGHT").Trim
        _weight = dr.GetString("WEIGHT").Trim
        _bloodGroup = dr.GetString("BLOOD_GROUP").Trim
        _bloodPressure = dr.GetString("BLOOD_PRESSURE").Trim
        _tensionOfPulse = dr.GetString("TENSION_OF_PULSE").Trim
        _opticLeftEye = dr.GetString("OPTIC_LEFT_EYE").Trim
        _opticRightEye = dr.GetString("OPTIC_RIGHT_EYE").Trim
        _thoraxAverage = dr.GetString("THORAX_AVERAGE").Trim
        _thoraxAspiration = dr.GetString("THORAX_ASPIRATION").Trim
        _thoraxExhale = dr.GetString("THORAX_EXHALE").Trim
        _allergy = dr.GetString("ALLERGY").Trim
        _disability = dr.GetString("DISABILITY").Trim
        _heart = dr.GetString("HEART").Trim
        _lung = dr.GetString("LUNG").Trim
        _digest = dr.GetString("DIGEST").Trim
        _nervous = dr.GetString("NERVOUS").Trim
        _dermal = dr.GetString("DERMAL").Trim
        _ear = dr.GetString("EAR").Trim
        _nose = dr.GetString("NOSE").Trim
        _throat = dr.GetString("THROAT").Trim
        _tooth = dr.GetString("TOOTH").Trim
        _urethra = dr.GetString("URETHRA").Trim
        _reproduction = dr.GetString("REPRODUCTION").Trim
        _doctorName = dr.GetString("DOCTOR_NAME").Trim
        _doctorContact = dr.GetString("DOCTOR_CONTACT").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EHR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", _pageNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@UPDATED", _updated.DBValueTime)
                cm.Parameters.AddWithValue("@HEIGHT", _height.Trim)
                cm.Parameters.AddWithValue("@WEIGHT", _weight.Trim)
                cm.Parameters.AddWithValue("@BLOOD_GROUP", _bloodGroup.Trim)
                cm.Parameters.AddWithValue("@BLOOD_PRESSURE", _bloodPressure.Trim)
                cm.Parameters.AddWithValue("@TENSION_OF_PULSE", _tensionOfPulse.Trim)
                cm.Parameters.AddWithValue("@OPTIC_LEFT_EYE", _opticLeftEye.Trim)
                cm.Parameters.AddWithValue("@OPTIC_RIGHT_EYE", _opticRightEye.Trim)
                cm.Parameters.AddWithValue("@THORAX_AVERAGE", _thoraxAverage.Trim)
                cm.Parameters.AddWithValue("@THORAX_ASPIRATION", _thoraxAspiration.Trim)
                cm.Parameters.AddWithValue("@THORAX_EXHALE", _thoraxExhale.Trim)
                cm.Parameters.AddWithValue("@ALLERGY", _allergy.Trim)
                cm.Parameters.AddWithValue("@DISABILITY", _disability.Trim)
                cm.Parameters.AddWithValue("@HEART", _heart.Trim)
                cm.Parameters.AddWithValue("@LUNG", _lung.Trim)
                cm.Parameters.AddWithValue("@DIGEST", _digest.Trim)
                cm.Parameters.AddWithValue("@NERVOUS", _nervous.Trim)
                cm.Parameters.AddWithValue("@DERMAL", _dermal.Trim)
                cm.Parameters.AddWithValue("@EAR", _ear.Trim)
                cm.Parameters.AddWithValue("@NOSE", _nose.Trim)
                cm.Parameters.AddWithValue("@THROAT", _throat.Trim)
                cm.Parameters.AddWithValue("@TOOTH", _tooth.Trim)
                cm.Parameters.AddWithValue("@URETHRA", _urethra.Trim)
                cm.Parameters.AddWithValue("@REPRODUCTION", _reproduction.Trim)
                cm.Parameters.AddWithValue("@DOCTOR_NAME", _doctorName.Trim)
                cm.Parameters.AddWithValue("@DOCTOR_CONTACT", _doctorContact.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
                _pageNo = CInt(cm.Parameters("@PAGE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_pageNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EHR WHERE DTB=@DTB AND PAGE_NO=@PAGE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PAGE_NO", criteria._pageNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EHRInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEHR(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEHR(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EHR"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EHRInfoList.GetEHRInfoList
    End Function

#End Region

End Class
End Namespace
