Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EHRInfoList: one of the employee health record pages.
''' </summary>
<Serializable()> _
Public Class EHRInfo
    Inherits ReadOnlyBase(Of EHRInfo)
    Implements IComparable

    Friend _pageNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _updated As SmartDate
    Friend _height As String = String.Empty
    Friend _weight As String = String.Empty
    Friend _bloodGroup As String = String.Empty
    Friend _bloodPressure As String = String.Empty
    Friend _tensionOfPulse As String = String.Empty
    Friend _opticLeftEye As String = String.Empty
    Friend _opticRightEye As String = String.Empty
    Friend _thoraxAverage As String = String.Empty
    Friend _thoraxAspiration As String = String.Empty
    Friend _thoraxExhale As String = String.Empty
    Friend _allergy As String = String.Empty
    Friend _disability As String = String.Empty
    Friend _heart As String = String.Empty
    Friend _lung As String = String.Empty
    Friend _digest As String = String.Empty
    Friend _nervous As String = String.Empty
    Friend _dermal As String = String.Empty
    Friend _ear As String = String.Empty
    Friend _nose As String = String.Empty
    Friend _throat As String = String.Empty
    Friend _tooth As String = String.Empty
    Friend _urethra As String = String.Empty
    Friend _reproduction As String = String.Empty
    Friend _doctorName As String = String.Empty
    Friend _doctorContact As String = String.Empty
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

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Public ReadOnly Property Height() As String
        Get
            Return _height
        End Get
    End Property

    Public ReadOnly Property Weight() As String
        Get
            Return _weight
        End Get
    End Property

    Public ReadOnly Property BloodGroup() As String
        Get
            Return _bloodGroup
        End Get
    End Property

    Public ReadOnly Property BloodPressure() As String
        Get
            Return _bloodPressure
        End Get
    End Property

    Public ReadOnly Property TensionOfPulse() As String
        Get
            Return _tensionOfPulse
        End Get
    End Property

    Public ReadOnly Property OpticLeftEye() As String
        Get
            Return _opticLeftEye
        End Get
    End Property

    Public ReadOnly Property OpticRightEye() As String
        Get
            Return _opticRightEye
        End Get
    End Property

    Public ReadOnly Property ThoraxAverage() As String
        Get
            Return _thoraxAverage
        End Get
    End Property

    Public ReadOnly Property ThoraxAspiration() As String
        Get
            Return _thoraxAspiration
        End Get
    End Property

    Public ReadOnly Property ThoraxExhale() As String
        Get
            Return _thoraxExhale
        End Get
    End Property

    Public ReadOnly Property Allergy() As String
        Get
            Return _allergy
        End Get
    End Property

    Public ReadOnly Property Disability() As String
        Get
            Return _disability
        End Get
    End Property

    Public ReadOnly Property Heart() As String
        Get
            Return _heart
        End Get
    End Property

    Public ReadOnly Property Lung() As String
        Get
            Return _lung
        End Get
    End Property

    Public ReadOnly Property Digest() As String
        Get
            Return _digest
        End Get
    End Property

    Public ReadOnly Property Nervous() As String
        Get
            Return _nervous
        End Get
    End Property

    Public ReadOnly Property Dermal() As String
        Get
            Return _dermal
        End Get
    End Property

    Public ReadOnly Property Ear() As String
        Get
            Return _ear
        End Get
    End Property

    Public ReadOnly Property Nose() As String
        Get
            Return _nose
        End Get
    End Property

    Public ReadOnly Property Throat() As String
        Get
            Return _throat
        End Get
    End Property

    Public ReadOnly Property Tooth() As String
        Get
            Return _tooth
        End Get
    End Property

    Public ReadOnly Property Urethra() As String
        Get
            Return _urethra
        End Get
    End Property

    Public ReadOnly Property Reproduction() As String
        Get
            Return _reproduction
        End Get
    End Property

    Public ReadOnly Property DoctorName() As String
        Get
            Return _doctorName
        End Get
    End Property

    Public ReadOnly Property DoctorContact() As String
        Get
            Return _doctorContact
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
    ''' An entry that stands for a missing EHR: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEHRInfo(ByVal pageNo As Integer) As EHRInfo
        Dim item As New EHRInfo
        item._pageNo = pageNo
        Return item
    End Function

    Friend Shared Function GetEHRInfo(ByVal dr As Csla.Data.SafeDataReader) As EHRInfo
        Dim item As New EHRInfo
        With item
            ._pageNo = dr.GetInt32("PAGE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._updated = New SmartDate(dr.GetSmartDate("UPDATED"))
            ._height = dr.GetString("HEIGHT").Trim
            ._weight = dr.GetString("WEIGHT").Trim
            ._bloodGroup = dr.GetString("BLOOD_GROUP").Trim
            ._bloodPressure = dr.GetString("BLOOD_PRESSURE").Trim
            ._tensionOfPulse = dr.GetString("TENSION_OF_PULSE").Trim
            ._opticLeftEye = dr.GetString("OPTIC_LEFT_EYE").Trim
            ._opticRightEye = dr.GetString("OPTIC_RIGHT_EYE").Trim
            ._thoraxAverage = dr.GetString("THORAX_AVERAGE").Trim
            ._thoraxAspiration = dr.GetString("THORAX_ASPIRATION").Trim
            ._thoraxExhale = dr.GetString("THORAX_EXHALE").Trim
            ._allergy = dr.GetString("ALLERGY").Trim
            ._disability = dr.GetString("DISABILITY").Trim
            ._heart = dr.GetString("HEART").Trim
            ._lung = dr.GetString("LUNG").Trim
            ._digest = dr.GetString("DIGEST").Trim
            ._nervous = dr.GetString("NERVOUS").Trim
            ._dermal = dr.GetString("DERMAL").Trim
            ._ear = dr.GetString("EAR").Trim
            ._nose = dr.GetString("NOSE").Trim
            ._throat = dr.GetString("THROAT").Trim
            ._tooth = dr.GetString("TOOTH").Trim
            ._urethra = dr.GetString("URETHRA").Trim
            ._reproduction = dr.GetString("REPRODUCTION").Trim
            ._doctorName = dr.GetString("DOCTOR_NAME").Trim
            ._doctorContact = dr.GetString("DOCTOR_CONTACT").Trim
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
