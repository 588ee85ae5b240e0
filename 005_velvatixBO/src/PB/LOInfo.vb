Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only copy of one LO row, an item of LOInfoList.
''' </summary>
<Serializable()> _
Public Class LOInfo
    Inherits ReadOnlyBase(Of LOInfo)
    Implements IInfo

    Private _locationCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _parentLocationCode As String = String.Empty
    Private _glAcc As String = String.Empty
    Private _purchAcc As String = String.Empty
    Private _receiptAcc As String = String.Empty
    Private _suppressstocktaking As String = String.Empty
    Private _suspend As String = String.Empty
    Private _updated As SmartDate

    Public ReadOnly Property LocationCode() As String
        Get
            Return _locationCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property ParentLocationCode() As String
        Get
            Return _parentLocationCode
        End Get
    End Property

    Public ReadOnly Property GlAcc() As String
        Get
            Return _glAcc
        End Get
    End Property

    Public ReadOnly Property PurchAcc() As String
        Get
            Return _purchAcc
        End Get
    End Property

    Public ReadOnly Property ReceiptAcc() As String
        Get
            Return _receiptAcc
        End Get
    End Property

    Public ReadOnly Property Suppressstocktaking() As String
        Get
            Return _suppressstocktaking
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _locationCode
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
        LOInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _locationCode
    End Function

    Friend Shared Function GetLOInfo(ByVal dr As SafeDataReader) As LOInfo
        Return New LOInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _locationCode = dr.GetString("LOCATION_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _parentLocationCode = dr.GetString("PARENT_LOCATION_CODE").Trim
        _glAcc = dr.GetString("GL_ACC").Trim
        _purchAcc = dr.GetString("PURCH_ACC").Trim
        _receiptAcc = dr.GetString("RECEIPT_ACC").Trim
        _suppressstocktaking = dr.GetString("SUPPRESSSTOCKTAKING").Trim
        _suspend = dr.GetString("SUSPEND").Trim
        _updated.Text = dr.GetString("UPDATED")
    End Sub
End Class
End Namespace
