Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only copy of one AD row, an item of ADInfoList.
''' </summary>
<Serializable()> _
Public Class ADInfo
    Inherits ReadOnlyBase(Of ADInfo)
    Implements IInfo

    Private _assetCode As String = String.Empty
    Private _page As String = String.Empty
    Private _lookup As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _descriptn3 As String = String.Empty
    Private _descriptn4 As String = String.Empty
    Private _serialNo As String = String.Empty
    Private _purchaseDate As SmartDate
    Private _purchasePrice As Decimal
    Private _commissionDate As SmartDate
    Private _decommisionDate As SmartDate
    Private _disposalDate As SmartDate
    Private _disposalPrice As Decimal
    Private _disposalRef As String = String.Empty
    Private _insureDescr As String = String.Empty
    Private _insureDuePrd As New SmartPeriod
    Private _insureValue As Decimal
    Private _maintenanceDesc As String = String.Empty
    Private _maintenanceFreq As String = String.Empty

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property Page() As String
        Get
            Return _page
        End Get
    End Property

    Public ReadOnly Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
    End Property

    Public ReadOnly Property Descriptn2() As String
        Get
            Return _descriptn2
        End Get
    End Property

    Public ReadOnly Property Descriptn3() As String
        Get
            Return _descriptn3
        End Get
    End Property

    Public ReadOnly Property Descriptn4() As String
        Get
            Return _descriptn4
        End Get
    End Property

    Public ReadOnly Property SerialNo() As String
        Get
            Return _serialNo
        End Get
    End Property

    Public ReadOnly Property PurchaseDate() As String
        Get
            Return _purchaseDate.Text
        End Get
    End Property

    Public ReadOnly Property PurchasePrice() As Decimal
        Get
            Return _purchasePrice
        End Get
    End Property

    Public ReadOnly Property CommissionDate() As String
        Get
            Return _commissionDate.Text
        End Get
    End Property

    Public ReadOnly Property DecommisionDate() As String
        Get
            Return _decommisionDate.Text
        End Get
    End Property

    Public ReadOnly Property DisposalDate() As String
        Get
            Return _disposalDate.Text
        End Get
    End Property

    Public ReadOnly Property DisposalPrice() As Decimal
        Get
            Return _disposalPrice
        End Get
    End Property

    Public ReadOnly Property DisposalRef() As String
        Get
            Return _disposalRef
        End Get
    End Property

    Public ReadOnly Property InsureDescr() As String
        Get
            Return _insureDescr
        End Get
    End Property

    Public ReadOnly Property InsureDuePrd() As String
        Get
            Return _insureDuePrd.Text
        End Get
    End Property

    Public ReadOnly Property InsureValue() As Decimal
        Get
            Return _insureValue
        End Get
    End Property

    Public ReadOnly Property MaintenanceDesc() As String
        Get
            Return _maintenanceDesc
        End Get
    End Property

    Public ReadOnly Property MaintenanceFreq() As String
        Get
            Return _maintenanceFreq
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return String.Format("{0}:{1}", _assetCode, _page)
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn1
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        ADInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _assetCode, _page)
    End Function

    Friend Shared Function GetADInfo(ByVal dr As SafeDataReader) As ADInfo
        Return New ADInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _page = dr.GetString("PAGE").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
        _descriptn2 = dr.GetString("DESCRIPTN2").Trim
        _descriptn3 = dr.GetString("DESCRIPTN3").Trim
        _descriptn4 = dr.GetString("DESCRIPTN4").Trim
        _serialNo = dr.GetString("SERIAL_NO").Trim
        _purchaseDate.Text = dr.GetString("PURCHASE_DATE")
        _purchasePrice = dr.GetDecimal("PURCHASE_PRICE")
        _commissionDate.Text = dr.GetString("COMMISSION_DATE")
        _decommisionDate.Text = dr.GetString("DECOMMISION_DATE")
        _disposalDate.Text = dr.GetString("DISPOSAL_DATE")
        _disposalPrice = dr.GetDecimal("DISPOSAL_PRICE")
        _disposalRef = dr.GetString("DISPOSAL_REF").Trim
        _insureDescr = dr.GetString("INSURE_DESCR").Trim
        _insureDuePrd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("INSURE_DUE_PRD"))
        _insureValue = dr.GetDecimal("INSURE_VALUE")
        _maintenanceDesc = dr.GetString("MAINTENANCE_DESC").Trim
        _maintenanceFreq = dr.GetString("MAINTENANCE_FREQ").Trim
    End Sub
End Class
End Namespace
