Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of WLOInfoList: one of the working locations.
''' </summary>
<Serializable()> _
Public Class WLOInfo
    Inherits ReadOnlyBase(Of WLOInfo)
    Implements IComparable

    Friend _wloId As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _lookup As String = String.Empty
    Friend _site As String = String.Empty
    Friend _department As String = String.Empty
    Friend _groupId As String = String.Empty
    Friend _teamId As String = String.Empty
    Friend _costCenter As String = String.Empty
    Friend _glAccount1 As String = String.Empty
    Friend _glAccount2 As String = String.Empty
    Friend _glAccount3 As String = String.Empty
    Friend _glAccount4 As String = String.Empty
    Friend _glAccount5 As String = String.Empty
    Friend _analL0 As String = String.Empty
    Friend _analL1 As String = String.Empty
    Friend _analL2 As String = String.Empty
    Friend _analL3 As String = String.Empty
    Friend _analL4 As String = String.Empty
    Friend _analL5 As String = String.Empty
    Friend _analL6 As String = String.Empty
    Friend _analL7 As String = String.Empty
    Friend _analL8 As String = String.Empty
    Friend _analL9 As String = String.Empty
    Friend _closed As String = String.Empty
    Friend _notes As String = String.Empty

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

    Public ReadOnly Property Lookup() As String
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Site() As String
        Get
            Return _site
        End Get
    End Property

    Public ReadOnly Property Department() As String
        Get
            Return _department
        End Get
    End Property

    Public ReadOnly Property GroupId() As String
        Get
            Return _groupId
        End Get
    End Property

    Public ReadOnly Property TeamId() As String
        Get
            Return _teamId
        End Get
    End Property

    Public ReadOnly Property CostCenter() As String
        Get
            Return _costCenter
        End Get
    End Property

    Public ReadOnly Property GlAccount1() As String
        Get
            Return _glAccount1
        End Get
    End Property

    Public ReadOnly Property GlAccount2() As String
        Get
            Return _glAccount2
        End Get
    End Property

    Public ReadOnly Property GlAccount3() As String
        Get
            Return _glAccount3
        End Get
    End Property

    Public ReadOnly Property GlAccount4() As String
        Get
            Return _glAccount4
        End Get
    End Property

    Public ReadOnly Property GlAccount5() As String
        Get
            Return _glAccount5
        End Get
    End Property

    Public ReadOnly Property AnalL0() As String
        Get
            Return _analL0
        End Get
    End Property

    Public ReadOnly Property AnalL1() As String
        Get
            Return _analL1
        End Get
    End Property

    Public ReadOnly Property AnalL2() As String
        Get
            Return _analL2
        End Get
    End Property

    Public ReadOnly Property AnalL3() As String
        Get
            Return _analL3
        End Get
    End Property

    Public ReadOnly Property AnalL4() As String
        Get
            Return _analL4
        End Get
    End Property

    Public ReadOnly Property AnalL5() As String
        Get
            Return _analL5
        End Get
    End Property

    Public ReadOnly Property AnalL6() As String
        Get
            Return _analL6
        End Get
    End Property

    Public ReadOnly Property AnalL7() As String
        Get
            Return _analL7
        End Get
    End Property

    Public ReadOnly Property AnalL8() As String
        Get
            Return _analL8
        End Get
    End Property

    Public ReadOnly Property AnalL9() As String
        Get
            Return _analL9
        End Get
    End Property

    Public ReadOnly Property Closed() As String
        Get
            Return _closed
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Code() As String
        Get
            Return _wloId
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _descriptn
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _wloId
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing WLO: only its key is set.
    ''' </summary>
    Public Shared Function EmptyWLOInfo(ByVal wloId As String) As WLOInfo
        Dim item As New WLOInfo
        item._wloId = If(wloId, String.Empty)
        Return item
    End Function

    Friend Shared Function GetWLOInfo(ByVal dr As Csla.Data.SafeDataReader) As WLOInfo
        Dim item As New WLOInfo
        With item
            ._wloId = dr.GetString("WLO_ID").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._lookup = dr.GetString("LOOKUP").Trim
            ._site = dr.GetString("SITE").Trim
            ._department = dr.GetString("DEPARTMENT").Trim
            ._groupId = dr.GetString("GROUP_ID").Trim
            ._teamId = dr.GetString("TEAM_ID").Trim
            ._costCenter = dr.GetString("COST_CENTER").Trim
            ._glAccount1 = dr.GetString("GL_ACCOUNT1").Trim
            ._glAccount2 = dr.GetString("GL_ACCOUNT2").Trim
            ._glAccount3 = dr.GetString("GL_ACCOUNT3").Trim
            ._glAccount4 = dr.GetString("GL_ACCOUNT4").Trim
            ._glAccount5 = dr.GetString("GL_ACCOUNT5").Trim
            ._analL0 = dr.GetString("ANAL_L0").Trim
            ._analL1 = dr.GetString("ANAL_L1").Trim
            ._analL2 = dr.GetString("ANAL_L2").Trim
            ._analL3 = dr.GetString("ANAL_L3").Trim
            ._analL4 = dr.GetString("ANAL_L4").Trim
            ._analL5 = dr.GetString("ANAL_L5").Trim
            ._analL6 = dr.GetString("ANAL_L6").Trim
            ._analL7 = dr.GetString("ANAL_L7").Trim
            ._analL8 = dr.GetString("ANAL_L8").Trim
            ._analL9 = dr.GetString("ANAL_L9").Trim
            ._closed = dr.GetString("CLOSED").Trim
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
