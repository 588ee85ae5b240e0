Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of TPHInfoList: one of the timesheet presets.
''' </summary>
<Serializable()> _
Public Class TPHInfo
    Inherits ReadOnlyBase(Of TPHInfo)
    Implements IComparable

    Friend _presetCode As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _emplCode As String = String.Empty
    Friend _wlo As String = String.Empty
    Friend _dag As String = String.Empty
    Friend _suspend As String = String.Empty

    Public ReadOnly Property PresetCode() As String
        Get
            Return _presetCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Wlo() As String
        Get
            Return _wlo
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _presetCode
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing TPH: only its key is set.
    ''' </summary>
    Public Shared Function EmptyTPHInfo(ByVal presetCode As String) As TPHInfo
        Dim item As New TPHInfo
        item._presetCode = If(presetCode, String.Empty)
        Return item
    End Function

    Friend Shared Function GetTPHInfo(ByVal dr As Csla.Data.SafeDataReader) As TPHInfo
        Dim item As New TPHInfo
        With item
            ._presetCode = dr.GetString("PRESET_CODE").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._wlo = dr.GetString("WLO").Trim
            ._dag = dr.GetString("DAG").Trim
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
