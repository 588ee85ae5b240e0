Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EPDInfoList: one of the event processor lines.
''' </summary>
<Serializable()> _
Public Class EPDInfo
    Inherits ReadOnlyBase(Of EPDInfo)
    Implements IComparable

    Friend _ephId As Integer
    Friend _lineNo As Integer
    Friend _source As String = String.Empty
    Friend _target As String = String.Empty

    Public ReadOnly Property EphId() As Integer
        Get
            Return _ephId
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property Source() As String
        Get
            Return _source
        End Get
    End Property

    Public ReadOnly Property Target() As String
        Get
            Return _target
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _ephId, _lineNo)
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function EmptyEPDInfo() As EPDInfo
        Return New EPDInfo
    End Function

    Friend Shared Function GetEPDInfo(ByVal dr As Csla.Data.SafeDataReader) As EPDInfo
        Dim item As New EPDInfo
        With item
            ._ephId = dr.GetInt32("EPH_ID")
            ._lineNo = dr.GetInt32("LINE_NO")
            ._source = dr.GetString("SOURCE").Trim
            ._target = dr.GetString("TARGET").Trim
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
