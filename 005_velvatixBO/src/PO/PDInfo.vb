Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' Read-only copy of one purchase definition, an item of PDInfoList: what the orders of its
''' transaction type look up (their print layout).
''' </summary>
<Serializable()> _
Public Class PDInfo
    Inherits ReadOnlyBase(Of PDInfo)

    Private _transType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _poFormat As String = String.Empty

    Public ReadOnly Property TransType() As String
        Get
            Return _transType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    ''' <summary>The report layout (RD code) the orders of this type print with.</summary>
    Public ReadOnly Property PoFormat() As String
        Get
            Return _poFormat
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transType
    End Function

    Friend Shared Function GetPDInfo(ByVal dr As SafeDataReader) As PDInfo
        Return New PDInfo(dr)
    End Function

    Friend Shared Function EmptyPDInfo() As PDInfo
        Return New PDInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _transType = dr.GetString("TRANS_TYPE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _poFormat = dr.GetString("PO_FORMAT").Trim
    End Sub
End Class
End Namespace
