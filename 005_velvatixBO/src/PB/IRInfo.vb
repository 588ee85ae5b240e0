Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only copy of one IR row, an item of IRInfoList.
''' </summary>
<Serializable()> _
Public Class IRInfo
    Inherits ReadOnlyBase(Of IRInfo)
    Implements IInfo

    Private _itemCode As String = String.Empty
    Private _allocMeth As String = String.Empty
    Private _altItemCode As String = String.Empty
    Private _analI0 As String = String.Empty
    Private _analI1 As String = String.Empty
    Private _analI2 As String = String.Empty
    Private _analI3 As String = String.Empty
    Private _analI4 As String = String.Empty
    Private _analI5 As String = String.Empty
    Private _analI6 As String = String.Empty
    Private _analI7 As String = String.Empty
    Private _analI8 As String = String.Empty
    Private _analI9 As String = String.Empty
    Private _assemblyLevel As String = String.Empty
    Private _aveCost As Decimal
    Private _basePrice1 As Decimal
    Private _basePrice2 As Decimal
    Private _basePrice3 As Decimal
    Private _basePrice4 As Decimal
    Private _commCode As String = String.Empty
    Private _comments As String = String.Empty
    Private _custCntrl As String = String.Empty
    Private _defPurchPrice As Decimal
    Private _descriptn As String = String.Empty
    Private _gliAccount1 As String = String.Empty
    Private _gliAccount2 As String = String.Empty
    Private _gliAccount3 As String = String.Empty
    Private _gliAccount4 As String = String.Empty
    Private _gliAccount5 As String = String.Empty
    Private _gliAccount6 As String = String.Empty
    Private _gliAccount7 As String = String.Empty
    Private _gliAccount8 As String = String.Empty
    Private _latCost As Decimal
    Private _lookup As String = String.Empty
    Private _processComp As String = String.Empty
    Private _purchAcc As String = String.Empty
    Private _salesAcc As String = String.Empty
    Private _stFreq As String = String.Empty
    Private _stdCost As Decimal
    Private _suppCntrl As String = String.Empty
    Private _unitSale As String = String.Empty
    Private _unitStock As String = String.Empty
    Private _unitWght As Decimal
    Private _updPurchPrice As String = String.Empty
    Private _longDescriptn As String = String.Empty
    Private _nextDate1 As SmartDate
    Private _nextDate2 As SmartDate
    Private _nextDate3 As SmartDate
    Private _nextDate4 As SmartDate
    Private _nextPrice1 As Decimal
    Private _nextPrice2 As Decimal
    Private _nextPrice3 As Decimal
    Private _nextPrice4 As Decimal
    Private _pickByXDate As String = String.Empty
    Private _suspend As String = String.Empty
    Private _wholeUnit As String = String.Empty
    Private _wholeUnitSale As String = String.Empty

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property AllocMeth() As String
        Get
            Return _allocMeth
        End Get
    End Property

    Public ReadOnly Property AltItemCode() As String
        Get
            Return _altItemCode
        End Get
    End Property

    Public ReadOnly Property AnalI0() As String
        Get
            Return _analI0
        End Get
    End Property

    Public ReadOnly Property AnalI1() As String
        Get
            Return _analI1
        End Get
    End Property

    Public ReadOnly Property AnalI2() As String
        Get
            Return _analI2
        End Get
    End Property

    Public ReadOnly Property AnalI3() As String
        Get
            Return _analI3
        End Get
    End Property

    Public ReadOnly Property AnalI4() As String
        Get
            Return _analI4
        End Get
    End Property

    Public ReadOnly Property AnalI5() As String
        Get
            Return _analI5
        End Get
    End Property

    Public ReadOnly Property AnalI6() As String
        Get
            Return _analI6
        End Get
    End Property

    Public ReadOnly Property AnalI7() As String
        Get
            Return _analI7
        End Get
    End Property

    Public ReadOnly Property AnalI8() As String
        Get
            Return _analI8
        End Get
    End Property

    Public ReadOnly Property AnalI9() As String
        Get
            Return _analI9
        End Get
    End Property

    Public ReadOnly Property AssemblyLevel() As String
        Get
            Return _assemblyLevel
        End Get
    End Property

    Public ReadOnly Property AveCost() As Decimal
        Get
            Return _aveCost
        End Get
    End Property

    Public ReadOnly Property BasePrice1() As Decimal
        Get
            Return _basePrice1
        End Get
    End Property

    Public ReadOnly Property BasePrice2() As Decimal
        Get
            Return _basePrice2
        End Get
    End Property

    Public ReadOnly Property BasePrice3() As Decimal
        Get
            Return _basePrice3
        End Get
    End Property

    Public ReadOnly Property BasePrice4() As Decimal
        Get
            Return _basePrice4
        End Get
    End Property

    Public ReadOnly Property CommCode() As String
        Get
            Return _commCode
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

    Public ReadOnly Property CustCntrl() As String
        Get
            Return _custCntrl
        End Get
    End Property

    Public ReadOnly Property DefPurchPrice() As Decimal
        Get
            Return _defPurchPrice
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property GliAccount1() As String
        Get
            Return _gliAccount1
        End Get
    End Property

    Public ReadOnly Property GliAccount2() As String
        Get
            Return _gliAccount2
        End Get
    End Property

    Public ReadOnly Property GliAccount3() As String
        Get
            Return _gliAccount3
        End Get
    End Property

    Public ReadOnly Property GliAccount4() As String
        Get
            Return _gliAccount4
        End Get
    End Property

    Public ReadOnly Property GliAccount5() As String
        Get
            Return _gliAccount5
        End Get
    End Property

    Public ReadOnly Property GliAccount6() As String
        Get
            Return _gliAccount6
        End Get
    End Property

    Public ReadOnly Property GliAccount7() As String
        Get
            Return _gliAccount7
        End Get
    End Property

    Public ReadOnly Property GliAccount8() As String
        Get
            Return _gliAccount8
        End Get
    End Property

    Public ReadOnly Property LatCost() As Decimal
        Get
            Return _latCost
        End Get
    End Property

    Public ReadOnly Property ProcessComp() As String
        Get
            Return _processComp
        End Get
    End Property

    Public ReadOnly Property PurchAcc() As String
        Get
            Return _purchAcc
        End Get
    End Property

    Public ReadOnly Property SalesAcc() As String
        Get
            Return _salesAcc
        End Get
    End Property

    Public ReadOnly Property StFreq() As String
        Get
            Return _stFreq
        End Get
    End Property

    Public ReadOnly Property StdCost() As Decimal
        Get
            Return _stdCost
        End Get
    End Property

    Public ReadOnly Property SuppCntrl() As String
        Get
            Return _suppCntrl
        End Get
    End Property

    Public ReadOnly Property UnitSale() As String
        Get
            Return _unitSale
        End Get
    End Property

    Public ReadOnly Property UnitStock() As String
        Get
            Return _unitStock
        End Get
    End Property

    Public ReadOnly Property UnitWght() As Decimal
        Get
            Return _unitWght
        End Get
    End Property

    Public ReadOnly Property UpdPurchPrice() As String
        Get
            Return _updPurchPrice
        End Get
    End Property

    Public ReadOnly Property LongDescriptn() As String
        Get
            Return _longDescriptn
        End Get
    End Property

    Public ReadOnly Property NextDate1() As String
        Get
            Return _nextDate1.Text
        End Get
    End Property

    Public ReadOnly Property NextDate2() As String
        Get
            Return _nextDate2.Text
        End Get
    End Property

    Public ReadOnly Property NextDate3() As String
        Get
            Return _nextDate3.Text
        End Get
    End Property

    Public ReadOnly Property NextDate4() As String
        Get
            Return _nextDate4.Text
        End Get
    End Property

    Public ReadOnly Property NextPrice1() As Decimal
        Get
            Return _nextPrice1
        End Get
    End Property

    Public ReadOnly Property NextPrice2() As Decimal
        Get
            Return _nextPrice2
        End Get
    End Property

    Public ReadOnly Property NextPrice3() As Decimal
        Get
            Return _nextPrice3
        End Get
    End Property

    Public ReadOnly Property NextPrice4() As Decimal
        Get
            Return _nextPrice4
        End Get
    End Property

    Public ReadOnly Property PickByXDate() As Boolean
        Get
            Return _pickByXDate = "Y"
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property WholeUnit() As Boolean
        Get
            Return _wholeUnit = "Y"
        End Get
    End Property

    Public ReadOnly Property WholeUnitSale() As Boolean
        Get
            Return _wholeUnitSale = "Y"
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        IRInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _itemCode
    End Function

    Friend Shared Function GetIRInfo(ByVal dr As SafeDataReader) As IRInfo
        Return New IRInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _allocMeth = dr.GetString("ALLOC_METH").Trim
        _altItemCode = dr.GetString("ALT_ITEM_CODE").Trim
        _analI0 = dr.GetString("ANAL_I0").Trim
        _analI1 = dr.GetString("ANAL_I1").Trim
        _analI2 = dr.GetString("ANAL_I2").Trim
        _analI3 = dr.GetString("ANAL_I3").Trim
        _analI4 = dr.GetString("ANAL_I4").Trim
        _analI5 = dr.GetString("ANAL_I5").Trim
        _analI6 = dr.GetString("ANAL_I6").Trim
        _analI7 = dr.GetString("ANAL_I7").Trim
        _analI8 = dr.GetString("ANAL_I8").Trim
        _analI9 = dr.GetString("ANAL_I9").Trim
        _assemblyLevel = dr.GetString("ASSEMBLY_LEVEL").Trim
        _aveCost = dr.GetDecimal("AVE_COST")
        _basePrice1 = dr.GetDecimal("BASE_PRICE1")
        _basePrice2 = dr.GetDecimal("BASE_PRICE2")
        _basePrice3 = dr.GetDecimal("BASE_PRICE3")
        _basePrice4 = dr.GetDecimal("BASE_PRICE4")
        _commCode = dr.GetString("COMM_CODE").Trim
        _comments = dr.GetString("COMMENTS").Trim
        _custCntrl = dr.GetString("CUST_CNTRL").Trim
        _defPurchPrice = dr.GetDecimal("DEF_PURCH_PRICE")
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _gliAccount1 = dr.GetString("GLI_ACCOUNT1").Trim
        _gliAccount2 = dr.GetString("GLI_ACCOUNT2").Trim
        _gliAccount3 = dr.GetString("GLI_ACCOUNT3").Trim
        _gliAccount4 = dr.GetString("GLI_ACCOUNT4").Trim
        _gliAccount5 = dr.GetString("GLI_ACCOUNT5").Trim
        _gliAccount6 = dr.GetString("GLI_ACCOUNT6").Trim
        _gliAccount7 = dr.GetString("GLI_ACCOUNT7").Trim
        _gliAccount8 = dr.GetString("GLI_ACCOUNT8").Trim
        _latCost = dr.GetDecimal("LAT_COST")
        _lookup = dr.GetString("LOOKUP").Trim
        _processComp = dr.GetString("PROCESS_COMP").Trim
        _purchAcc = dr.GetString("PURCH_ACC").Trim
        _salesAcc = dr.GetString("SALES_ACC").Trim
        _stFreq = dr.GetString("ST_FREQ").Trim
        _stdCost = dr.GetDecimal("STD_COST")
        _suppCntrl = dr.GetString("SUPP_CNTRL").Trim
        _unitSale = dr.GetString("UNIT_SALE").Trim
        _unitStock = dr.GetString("UNIT_STOCK").Trim
        _unitWght = dr.GetDecimal("UNIT_WGHT")
        _updPurchPrice = dr.GetString("UPD_PURCH_PRICE").Trim
        _longDescriptn = dr.GetString("LONG_DESCRIPTN").Trim
        _nextDate1.Text = dr.GetString("NEXT_DATE1")
        _nextDate2.Text = dr.GetString("NEXT_DATE2")
        _nextDate3.Text = dr.GetString("NEXT_DATE3")
        _nextDate4.Text = dr.GetString("NEXT_DATE4")
        _nextPrice1 = dr.GetDecimal("NEXT_PRICE1")
        _nextPrice2 = dr.GetDecimal("NEXT_PRICE2")
        _nextPrice3 = dr.GetDecimal("NEXT_PRICE3")
        _nextPrice4 = dr.GetDecimal("NEXT_PRICE4")
        _pickByXDate = dr.GetString("PICK_BY_X_DATE").Trim
        _suspend = dr.GetString("SUSPEND").Trim
        _wholeUnit = dr.GetString("WHOLE_UNIT").Trim
        _wholeUnitSale = dr.GetString("WHOLE_UNIT_SALE").Trim
    End Sub
End Class
End Namespace
