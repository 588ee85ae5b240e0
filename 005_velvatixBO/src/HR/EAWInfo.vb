Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EAWInfoList: one of the assignments to working locations.
''' </summary>
<Serializable()> _
Public Class EAWInfo
    Inherits ReadOnlyBase(Of EAWInfo)
    Implements IComparable

    Friend _lineId As Integer
    Friend _emplCode As String = String.Empty
    Friend _wloId As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _mvmntDate As SmartDate
    Friend _effectiveDate As SmartDate
    Friend _expiryDate As SmartDate
    Friend _reference As String = String.Empty
    Friend _concurrent As String = String.Empty
    Friend _suspend As String = String.Empty

    Public ReadOnly Property LineId() As Integer
        Get
            Return _lineId
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property WloId() As String
        Get
            Return _wloId
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property MvmntDate() As String
        Get
            Return _mvmntDate.Text
        End Get
    End Property

    Public ReadOnly Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
    End Property

    Public ReadOnly Property Reference() As String
        Get
            Return _reference
        End Get
    End Property

    Public ReadOnly Property Concurrent() As Boolean
        Get
            Return _concurrent = "Y"
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineId
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EAW: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEAWInfo(ByVal lineId As Integer) As EAWInfo
        Dim item As New EAWInfo
        item._lineId = lineId
        Return item
    End Function

    Friend Shared Function GetEAWInfo(ByVal dr As Csla.Data.SafeDataReader) As EAWInfo
        Dim item As New EAWInfo
        With item
            ._lineId = dr.GetInt32("LINE_ID")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._wloId = dr.GetString("WLO_ID").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._mvmntDate = New SmartDate(dr.GetSmartDate("MVMNT_DATE"))
            ._effectiveDate = New SmartDate(dr.GetSmartDate("EFFECTIVE_DATE"))
            ._expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
            ._reference = dr.GetString("REFERENCE").Trim
            ._concurrent = dr.GetString("CONCURRENT").Trim
            ._suspend = dr.GetString("SUSPEND").Trim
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
