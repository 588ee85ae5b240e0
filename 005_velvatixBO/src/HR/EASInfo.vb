Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EASInfoList: one of the assets held by employees.
''' </summary>
<Serializable()> _
Public Class EASInfo
    Inherits ReadOnlyBase(Of EASInfo)
    Implements IComparable

    Friend _lineId As Integer
    Friend _emplCode As String = String.Empty
    Friend _assetCode As String = String.Empty
    Friend _assetName As String = String.Empty
    Friend _receivingDate As SmartDate
    Friend _returnDate As SmartDate
    Friend _notes As String = String.Empty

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

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetName() As String
        Get
            Return _assetName
        End Get
    End Property

    Public ReadOnly Property ReceivingDate() As String
        Get
            Return _receivingDate.Text
        End Get
    End Property

    Public ReadOnly Property ReturnDate() As String
        Get
            Return _returnDate.Text
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineId
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EAS: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEASInfo(ByVal lineId As Integer) As EASInfo
        Dim item As New EASInfo
        item._lineId = lineId
        Return item
    End Function

    Friend Shared Function GetEASInfo(ByVal dr As Csla.Data.SafeDataReader) As EASInfo
        Dim item As New EASInfo
        With item
            ._lineId = dr.GetInt32("LINE_ID")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._assetCode = dr.GetString("ASSET_CODE").Trim
            ._assetName = dr.GetString("ASSET_NAME").Trim
            ._receivingDate = New SmartDate(dr.GetSmartDate("RECEIVING_DATE"))
            ._returnDate = New SmartDate(dr.GetSmartDate("RETURN_DATE"))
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
