Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of TPDInfoList: one of the timesheet preset lines.
''' </summary>
<Serializable()> _
Public Class TPDInfo
    Inherits ReadOnlyBase(Of TPDInfo)
    Implements IComparable

    Friend _presetCode As String = String.Empty
    Friend _lineNo As Integer
    Friend _descriptn As String = String.Empty
    Friend _ts0 As String = String.Empty
    Friend _ts1 As String = String.Empty
    Friend _ts2 As String = String.Empty
    Friend _ts3 As String = String.Empty
    Friend _ts4 As String = String.Empty
    Friend _ts5 As String = String.Empty
    Friend _ts6 As String = String.Empty
    Friend _ts7 As String = String.Empty
    Friend _ts8 As String = String.Empty
    Friend _ts9 As String = String.Empty
    Friend _unit As String = String.Empty

    Public ReadOnly Property PresetCode() As String
        Get
            Return _presetCode
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Ts0() As String
        Get
            Return _ts0
        End Get
    End Property

    Public ReadOnly Property Ts1() As String
        Get
            Return _ts1
        End Get
    End Property

    Public ReadOnly Property Ts2() As String
        Get
            Return _ts2
        End Get
    End Property

    Public ReadOnly Property Ts3() As String
        Get
            Return _ts3
        End Get
    End Property

    Public ReadOnly Property Ts4() As String
        Get
            Return _ts4
        End Get
    End Property

    Public ReadOnly Property Ts5() As String
        Get
            Return _ts5
        End Get
    End Property

    Public ReadOnly Property Ts6() As String
        Get
            Return _ts6
        End Get
    End Property

    Public ReadOnly Property Ts7() As String
        Get
            Return _ts7
        End Get
    End Property

    Public ReadOnly Property Ts8() As String
        Get
            Return _ts8
        End Get
    End Property

    Public ReadOnly Property Ts9() As String
        Get
            Return _ts9
        End Get
    End Property

    Public ReadOnly Property Unit() As String
        Get
            Return _unit
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _presetCode, _lineNo)
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function EmptyTPDInfo() As TPDInfo
        Return New TPDInfo
    End Function

    Friend Shared Function GetTPDInfo(ByVal dr As Csla.Data.SafeDataReader) As TPDInfo
        Dim item As New TPDInfo
        With item
            ._presetCode = dr.GetString("PRESET_CODE").Trim
            ._lineNo = dr.GetInt32("LINE_NO")
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._ts0 = dr.GetString("TS0").Trim
            ._ts1 = dr.GetString("TS1").Trim
            ._ts2 = dr.GetString("TS2").Trim
            ._ts3 = dr.GetString("TS3").Trim
            ._ts4 = dr.GetString("TS4").Trim
            ._ts5 = dr.GetString("TS5").Trim
            ._ts6 = dr.GetString("TS6").Trim
            ._ts7 = dr.GetString("TS7").Trim
            ._ts8 = dr.GetString("TS8").Trim
            ._ts9 = dr.GetString("TS9").Trim
            ._unit = dr.GetString("UNIT").Trim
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
