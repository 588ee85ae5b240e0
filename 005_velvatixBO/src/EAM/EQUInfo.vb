Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' Read-only copy of one EQU row, an item of EQUInfoList.
''' </summary>
<Serializable()> _
Public Class EQUInfo
    Inherits ReadOnlyBase(Of EQUInfo)
    Implements IInfo

    Private _equNo As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _status As String = String.Empty
    Private _parentEqu As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _bomId As String = String.Empty
    Private _location As String = String.Empty
    Private _deptId As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _criticality As String = String.Empty
    Private _manufacturer As String = String.Empty
    Private _modelNumber As String = String.Empty
    Private _serialNumber As String = String.Empty
    Private _vendor As String = String.Empty
    Private _contractor As String = String.Empty
    Private _dateAcquired As SmartDate
    Private _dateDisposed As SmartDate
    Private _purchasePrice As Decimal
    Private _salvageValue As Decimal
    Private _warrantyContract As String = String.Empty
    Private _warrantyExpiry As SmartDate
    Private _warrantyNotes As String = String.Empty
    Private _notesToTech As String = String.Empty
    Private _comments As String = String.Empty
    Private _eq0 As String = String.Empty
    Private _eq1 As String = String.Empty
    Private _eq2 As String = String.Empty
    Private _eq3 As String = String.Empty
    Private _eq4 As String = String.Empty
    Private _eq5 As String = String.Empty
    Private _eq6 As String = String.Empty
    Private _eq7 As String = String.Empty
    Private _eq8 As String = String.Empty
    Private _eq9 As String = String.Empty

    Public ReadOnly Property EquNo() As String
        Get
            Return _equNo
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property ParentEqu() As String
        Get
            Return _parentEqu
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property BomId() As String
        Get
            Return _bomId
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public ReadOnly Property DeptId() As String
        Get
            Return _deptId
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property Criticality() As String
        Get
            Return _criticality
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return _manufacturer
        End Get
    End Property

    Public ReadOnly Property ModelNumber() As String
        Get
            Return _modelNumber
        End Get
    End Property

    Public ReadOnly Property SerialNumber() As String
        Get
            Return _serialNumber
        End Get
    End Property

    Public ReadOnly Property Vendor() As String
        Get
            Return _vendor
        End Get
    End Property

    Public ReadOnly Property Contractor() As String
        Get
            Return _contractor
        End Get
    End Property

    Public ReadOnly Property DateAcquired() As String
        Get
            Return _dateAcquired.Text
        End Get
    End Property

    Public ReadOnly Property DateDisposed() As String
        Get
            Return _dateDisposed.Text
        End Get
    End Property

    Public ReadOnly Property PurchasePrice() As Decimal
        Get
            Return _purchasePrice
        End Get
    End Property

    Public ReadOnly Property SalvageValue() As Decimal
        Get
            Return _salvageValue
        End Get
    End Property

    Public ReadOnly Property WarrantyContract() As String
        Get
            Return _warrantyContract
        End Get
    End Property

    Public ReadOnly Property WarrantyExpiry() As String
        Get
            Return _warrantyExpiry.Text
        End Get
    End Property

    Public ReadOnly Property WarrantyNotes() As String
        Get
            Return _warrantyNotes
        End Get
    End Property

    Public ReadOnly Property NotesToTech() As String
        Get
            Return _notesToTech
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

    Public ReadOnly Property Eq0() As String
        Get
            Return _eq0
        End Get
    End Property

    Public ReadOnly Property Eq1() As String
        Get
            Return _eq1
        End Get
    End Property

    Public ReadOnly Property Eq2() As String
        Get
            Return _eq2
        End Get
    End Property

    Public ReadOnly Property Eq3() As String
        Get
            Return _eq3
        End Get
    End Property

    Public ReadOnly Property Eq4() As String
        Get
            Return _eq4
        End Get
    End Property

    Public ReadOnly Property Eq5() As String
        Get
            Return _eq5
        End Get
    End Property

    Public ReadOnly Property Eq6() As String
        Get
            Return _eq6
        End Get
    End Property

    Public ReadOnly Property Eq7() As String
        Get
            Return _eq7
        End Get
    End Property

    Public ReadOnly Property Eq8() As String
        Get
            Return _eq8
        End Get
    End Property

    Public ReadOnly Property Eq9() As String
        Get
            Return _eq9
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _equNo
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
        EQUInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _equNo
    End Function

    Friend Shared Function GetEQUInfo(ByVal dr As SafeDataReader) As EQUInfo
        Return New EQUInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _equNo = dr.GetString("EQU_NO").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _status = dr.GetString("STATUS").Trim
        _parentEqu = dr.GetString("PARENT_EQU").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _bomId = dr.GetString("BOM_ID").Trim
        _location = dr.GetString("LOCATION").Trim
        _deptId = dr.GetString("DEPT_ID").Trim
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _criticality = dr.GetString("CRITICALITY").Trim
        _manufacturer = dr.GetString("MANUFACTURER").Trim
        _modelNumber = dr.GetString("MODEL_NUMBER").Trim
        _serialNumber = dr.GetString("SERIAL_NUMBER").Trim
        _vendor = dr.GetString("VENDOR").Trim
        _contractor = dr.GetString("CONTRACTOR").Trim
        _dateAcquired.Text = dr.GetString("DATE_ACQUIRED")
        _dateDisposed.Text = dr.GetString("DATE_DISPOSED")
        _purchasePrice = dr.GetDecimal("PURCHASE_PRICE")
        _salvageValue = dr.GetDecimal("SALVAGE_VALUE")
        _warrantyContract = dr.GetString("WARRANTY_CONTRACT").Trim
        _warrantyExpiry.Text = dr.GetString("WARRANTY_EXPIRY")
        _warrantyNotes = dr.GetString("WARRANTY_NOTES").Trim
        _notesToTech = dr.GetString("NOTES_TO_TECH").Trim
        _comments = dr.GetString("COMMENTS").Trim
        _eq0 = dr.GetString("EQ0").Trim
        _eq1 = dr.GetString("EQ1").Trim
        _eq2 = dr.GetString("EQ2").Trim
        _eq3 = dr.GetString("EQ3").Trim
        _eq4 = dr.GetString("EQ4").Trim
        _eq5 = dr.GetString("EQ5").Trim
        _eq6 = dr.GetString("EQ6").Trim
        _eq7 = dr.GetString("EQ7").Trim
        _eq8 = dr.GetString("EQ8").Trim
        _eq9 = dr.GetString("EQ9").Trim
    End Sub
End Class
End Namespace
