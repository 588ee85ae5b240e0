Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' Read-only copy of one sales order line, an item of SODInfoList.
''' </summary>
<Serializable()> _
Public Class SODInfo
    Inherits ReadOnlyBase(Of SODInfo)

    Private _transRef As String = String.Empty
    Private _transLine As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _saleQty As Decimal
    Private _stkQty As Decimal
    Private _unitSale As Decimal
    Private _convCode As String = String.Empty
    Private _delDate As SmartDate
    Private _analM0 As String = String.Empty
    Private _analM1 As String = String.Empty
    Private _analM2 As String = String.Empty
    Private _analM3 As String = String.Empty
    Private _analM4 As String = String.Empty
    Private _analM5 As String = String.Empty
    Private _analM6 As String = String.Empty
    Private _analM7 As String = String.Empty
    Private _analM8 As String = String.Empty
    Private _analM9 As String = String.Empty
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _value6 As Decimal
    Private _value7 As Decimal
    Private _value8 As Decimal
    Private _value9 As Decimal
    Private _value10 As Decimal
    Private _value11 As Decimal
    Private _value12 As Decimal
    Private _value13 As Decimal
    Private _value14 As Decimal
    Private _value15 As Decimal
    Private _value16 As Decimal
    Private _value17 As Decimal
    Private _value18 As Decimal
    Private _value19 As Decimal
    Private _value20 As Decimal
    Private _dNoteNo As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _assetInd As String = String.Empty
    Private _movementValue As Decimal

    Public ReadOnly Property TransRef() As String
        Get
            Return _transRef
        End Get
    End Property

    Public ReadOnly Property TransLine() As String
        Get
            Return _transLine
        End Get
    End Property

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property SaleQty() As Decimal
        Get
            Return _saleQty
        End Get
    End Property

    Public ReadOnly Property StkQty() As Decimal
        Get
            Return _stkQty
        End Get
    End Property

    Public ReadOnly Property UnitSale() As Decimal
        Get
            Return _unitSale
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property DelDate() As String
        Get
            Return _delDate.Text
        End Get
    End Property

    Public ReadOnly Property AnalM0() As String
        Get
            Return _analM0
        End Get
    End Property

    Public ReadOnly Property AnalM1() As String
        Get
            Return _analM1
        End Get
    End Property

    Public ReadOnly Property AnalM2() As String
        Get
            Return _analM2
        End Get
    End Property

    Public ReadOnly Property AnalM3() As String
        Get
            Return _analM3
        End Get
    End Property

    Public ReadOnly Property AnalM4() As String
        Get
            Return _analM4
        End Get
    End Property

    Public ReadOnly Property AnalM5() As String
        Get
            Return _analM5
        End Get
    End Property

    Public ReadOnly Property AnalM6() As String
        Get
            Return _analM6
        End Get
    End Property

    Public ReadOnly Property AnalM7() As String
        Get
            Return _analM7
        End Get
    End Property

    Public ReadOnly Property AnalM8() As String
        Get
            Return _analM8
        End Get
    End Property

    Public ReadOnly Property AnalM9() As String
        Get
            Return _analM9
        End Get
    End Property

    Public ReadOnly Property Value1() As Decimal
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As Decimal
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As Decimal
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As Decimal
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As Decimal
        Get
            Return _value5
        End Get
    End Property

    Public ReadOnly Property Value6() As Decimal
        Get
            Return _value6
        End Get
    End Property

    Public ReadOnly Property Value7() As Decimal
        Get
            Return _value7
        End Get
    End Property

    Public ReadOnly Property Value8() As Decimal
        Get
            Return _value8
        End Get
    End Property

    Public ReadOnly Property Value9() As Decimal
        Get
            Return _value9
        End Get
    End Property

    Public ReadOnly Property Value10() As Decimal
        Get
            Return _value10
        End Get
    End Property

    Public ReadOnly Property Value11() As Decimal
        Get
            Return _value11
        End Get
    End Property

    Public ReadOnly Property Value12() As Decimal
        Get
            Return _value12
        End Get
    End Property

    Public ReadOnly Property Value13() As Decimal
        Get
            Return _value13
        End Get
    End Property

    Public ReadOnly Property Value14() As Decimal
        Get
            Return _value14
        End Get
    End Property

    Public ReadOnly Property Value15() As Decimal
        Get
            Return _value15
        End Get
    End Property

    Public ReadOnly Property Value16() As Decimal
        Get
            Return _value16
        End Get
    End Property

    Public ReadOnly Property Value17() As Decimal
        Get
            Return _value17
        End Get
    End Property

    Public ReadOnly Property Value18() As Decimal
        Get
            Return _value18
        End Get
    End Property

    Public ReadOnly Property Value19() As Decimal
        Get
            Return _value19
        End Get
    End Property

    Public ReadOnly Property Value20() As Decimal
        Get
            Return _value20
        End Get
    End Property

    Public ReadOnly Property DNoteNo() As String
        Get
            Return _dNoteNo
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetSub() As String
        Get
            Return _assetSub
        End Get
    End Property

    Public ReadOnly Property AssetInd() As String
        Get
            Return _assetInd
        End Get
    End Property

    Public ReadOnly Property MovementValue() As Decimal
        Get
            Return _movementValue
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transRef & ":" & _transLine
    End Function

    Friend Shared Function GetSODInfo(ByVal dr As SafeDataReader) As SODInfo
        Return New SODInfo(dr)
    End Function

    Private Sub New(ByVal dr As SafeDataReader)
        _transRef = dr.GetString("TRANS_REF").Trim
        _transLine = dr.GetString("TRANS_LINE").Trim
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _location = dr.GetString("LOCATION").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _saleQty = dr.GetDecimal("SALE_QTY")
        _stkQty = dr.GetDecimal("STK_QTY")
        _unitSale = dr.GetDecimal("UNIT_SALE")
        _convCode = dr.GetString("CONV_CODE").Trim
        _delDate.Text = dr.GetString("DEL_DATE")
        _analM0 = dr.GetString("ANAL_M0").Trim
        _analM1 = dr.GetString("ANAL_M1").Trim
        _analM2 = dr.GetString("ANAL_M2").Trim
        _analM3 = dr.GetString("ANAL_M3").Trim
        _analM4 = dr.GetString("ANAL_M4").Trim
        _analM5 = dr.GetString("ANAL_M5").Trim
        _analM6 = dr.GetString("ANAL_M6").Trim
        _analM7 = dr.GetString("ANAL_M7").Trim
        _analM8 = dr.GetString("ANAL_M8").Trim
        _analM9 = dr.GetString("ANAL_M9").Trim
        _value1 = dr.GetDecimal("VALUE1")
        _value2 = dr.GetDecimal("VALUE2")
        _value3 = dr.GetDecimal("VALUE3")
        _value4 = dr.GetDecimal("VALUE4")
        _value5 = dr.GetDecimal("VALUE5")
        _value6 = dr.GetDecimal("VALUE6")
        _value7 = dr.GetDecimal("VALUE7")
        _value8 = dr.GetDecimal("VALUE8")
        _value9 = dr.GetDecimal("VALUE9")
        _value10 = dr.GetDecimal("VALUE10")
        _value11 = dr.GetDecimal("VALUE11")
        _value12 = dr.GetDecimal("VALUE12")
        _value13 = dr.GetDecimal("VALUE13")
        _value14 = dr.GetDecimal("VALUE14")
        _value15 = dr.GetDecimal("VALUE15")
        _value16 = dr.GetDecimal("VALUE16")
        _value17 = dr.GetDecimal("VALUE17")
        _value18 = dr.GetDecimal("VALUE18")
        _value19 = dr.GetDecimal("VALUE19")
        _value20 = dr.GetDecimal("VALUE20")
        _dNoteNo = dr.GetString("DNOTE_NO").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _assetSub = dr.GetString("ASSET_SUB").Trim
        _assetInd = dr.GetString("ASSET_IND").Trim
        _movementValue = dr.GetDecimal("MOVEMENT_VALUE")
    End Sub
End Class
End Namespace
