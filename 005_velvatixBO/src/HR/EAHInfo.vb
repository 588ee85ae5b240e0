Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EAHInfoList: one of the employee appraisals.
''' </summary>
<Serializable()> _
Public Class EAHInfo
    Inherits ReadOnlyBase(Of EAHInfo)
    Implements IComparable

    Friend _appraisalNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _appraisalType As String = String.Empty
    Friend _appraisalDate As SmartDate
    Friend _dueDate As SmartDate
    Friend _performanceReviewCycle As String = String.Empty
    Friend _wloId As String = String.Empty
    Friend _yearInPosition As String = String.Empty
    Friend _superior As String = String.Empty
    Friend _superiorWloId As String = String.Empty
    Friend _superiorPosition As String = String.Empty
    Friend _apprStatus As String = String.Empty
    Friend _userData As String = String.Empty

    Public ReadOnly Property AppraisalNo() As Integer
        Get
            Return _appraisalNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property AppraisalType() As String
        Get
            Return _appraisalType
        End Get
    End Property

    Public ReadOnly Property AppraisalDate() As String
        Get
            Return _appraisalDate.Text
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
    End Property

    Public ReadOnly Property PerformanceReviewCycle() As String
        Get
            Return _performanceReviewCycle
        End Get
    End Property

    Public ReadOnly Property WloId() As String
        Get
            Return _wloId
        End Get
    End Property

    Public ReadOnly Property YearInPosition() As String
        Get
            Return _yearInPosition
        End Get
    End Property

    Public ReadOnly Property Superior() As String
        Get
            Return _superior
        End Get
    End Property

    Public ReadOnly Property SuperiorWloId() As String
        Get
            Return _superiorWloId
        End Get
    End Property

    Public ReadOnly Property SuperiorPosition() As String
        Get
            Return _superiorPosition
        End Get
    End Property

    Public ReadOnly Property ApprStatus() As String
        Get
            Return _apprStatus
        End Get
    End Property

    Public ReadOnly Property UserData() As String
        Get
            Return _userData
        End Get
    End Property

    Public ReadOnly Property EmplName() As String
        Get
            Return GetEmpInfo.Name
        End Get
    End Property

    ''' <summary>The description of the appraisal's working location.</summary>
    Public ReadOnly Property WorkLocation() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).Descriptn
        End Get
    End Property

    ''' <summary>The analysis codes (L0 to L9) of the appraisal's working location.</summary>
    Public ReadOnly Property AnalL0() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL0
        End Get
    End Property

    Public ReadOnly Property AnalL1() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL1
        End Get
    End Property

    Public ReadOnly Property AnalL2() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL2
        End Get
    End Property

    Public ReadOnly Property AnalL3() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL3
        End Get
    End Property

    Public ReadOnly Property AnalL4() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL4
        End Get
    End Property

    Public ReadOnly Property AnalL5() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL5
        End Get
    End Property

    Public ReadOnly Property AnalL6() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL6
        End Get
    End Property

    Public ReadOnly Property AnalL7() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL7
        End Get
    End Property

    Public ReadOnly Property AnalL8() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL8
        End Get
    End Property

    Public ReadOnly Property AnalL9() As String
        Get
            Return WLOInfoList.GetWLOInfo(_wloId).AnalL9
        End Get
    End Property

    Public Function GetEmpInfo() As EMPInfo
        Return EMPInfoList.GetEMPInfo(_emplCode)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _appraisalNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EAH: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEAHInfo(ByVal appraisalNo As Integer) As EAHInfo
        Dim item As New EAHInfo
        item._appraisalNo = appraisalNo
        Return item
    End Function

    Friend Shared Function GetEAHInfo(ByVal dr As Csla.Data.SafeDataReader) As EAHInfo
        Dim item As New EAHInfo
        With item
            ._appraisalNo = dr.GetInt32("APPRAISAL_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._appraisalType = dr.GetString("APPRAISAL_TYPE").Trim
            ._appraisalDate = New SmartDate(dr.GetSmartDate("APPRAISAL_DATE"))
            ._dueDate = New SmartDate(dr.GetSmartDate("DUE_DATE"))
            ._performanceReviewCycle = dr.GetString("PERFORMANCE_REVIEW_CYCLE").Trim
            ._wloId = dr.GetString("WLO_ID").Trim
            ._yearInPosition = dr.GetString("YEAR_IN_POSITION").Trim
            ._superior = dr.GetString("SUPERIOR").Trim
            ._superiorWloId = dr.GetString("SUPERIOR_WLO_ID").Trim
            ._superiorPosition = dr.GetString("SUPERIOR_POSITION").Trim
            ._apprStatus = dr.GetString("APPR_STATUS").Trim
            ._userData = dr.GetString("USER_DATA").Trim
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
