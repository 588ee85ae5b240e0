Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only copy of one ID row, an item of IDInfoList.
''' </summary>
<Serializable()> _
Public Class IDInfo
    Inherits ReadOnlyBase(Of IDInfo)
    Implements IInfo

    Private _itemCode As String = String.Empty
    Private _recordNumber As String = String.Empty
    Private _additionalCode As String = String.Empty
    Private _descriptn As String = String.Empty

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property RecordNumber() As String
        Get
            Return _recordNumber
        End Get
    End Property

    Public ReadOnly Property AdditionalCode() As String
        Get
            Return _additionalCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return String.Format("{0}:{1}", _itemCode, _recordNumber)
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        IDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _itemCode, _recordNumber)
    End Function

    Friend Shared Function GetIDInfo(ByVal dr As SafeDataReader) As IDInfo
        Return New IDInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _recordNumber = dr.GetString("RECORD_NUMBER").Trim
        _additionalCode = dr.GetString("ADDITIONAL_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
    End Sub
End Class
End Namespace
