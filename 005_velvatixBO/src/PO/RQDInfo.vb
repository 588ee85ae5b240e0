Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' Read-only copy of one RFQ line, an item of RQDInfoList.
''' </summary>
<Serializable()> _
Public Class RQDInfo
    Inherits ReadOnlyBase(Of RQDInfo)

    Private _lineNo As Integer
    Private _rfqNo As String = String.Empty
    Private _itemNo As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _itemDesc As String = String.Empty
    Private _partNo As String = String.Empty
    Private _itemNotes As String = String.Empty
    Private _quantity As Decimal
    Private _prUnit As String = String.Empty
    Private _unitPrice As Decimal
    Private _txnAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _amount As Decimal
    Private _val0 As String = String.Empty
    Private _val1 As String = String.Empty
    Private _val2 As String = String.Empty
    Private _val3 As String = String.Empty
    Private _val4 As String = String.Empty
    Private _val5 As String = String.Empty
    Private _val6 As String = String.Empty
    Private _val7 As String = String.Empty
    Private _val8 As String = String.Empty
    Private _val9 As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property RfqNo() As String
        Get
            Return _rfqNo
        End Get
    End Property

    Public ReadOnly Property ItemNo() As String
        Get
            Return _itemNo
        End Get
    End Property

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property ItemDesc() As String
        Get
            Return _itemDesc
        End Get
    End Property

    Public ReadOnly Property PartNo() As String
        Get
            Return _partNo
        End Get
    End Property

    Public ReadOnly Property ItemNotes() As String
        Get
            Return _itemNotes
        End Get
    End Property

    Public ReadOnly Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
    End Property

    Public ReadOnly Property PrUnit() As String
        Get
            Return _prUnit
        End Get
    End Property

    Public ReadOnly Property UnitPrice() As Decimal
        Get
            Return _unitPrice
        End Get
    End Property

    Public ReadOnly Property TxnAmount() As Decimal
        Get
            Return _txnAmount
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property Val0() As String
        Get
            Return _val0
        End Get
    End Property

    Public ReadOnly Property Val1() As String
        Get
            Return _val1
        End Get
    End Property

    Public ReadOnly Property Val2() As String
        Get
            Return _val2
        End Get
    End Property

    Public ReadOnly Property Val3() As String
        Get
            Return _val3
        End Get
    End Property

    Public ReadOnly Property Val4() As String
        Get
            Return _val4
        End Get
    End Property

    Public ReadOnly Property Val5() As String
        Get
            Return _val5
        End Get
    End Property

    Public ReadOnly Property Val6() As String
        Get
            Return _val6
        End Get
    End Property

    Public ReadOnly Property Val7() As String
        Get
            Return _val7
        End Get
    End Property

    Public ReadOnly Property Val8() As String
        Get
            Return _val8
        End Get
    End Property

    Public ReadOnly Property Val9() As String
        Get
            Return _val9
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Friend Shared Function GetRQDInfo(ByVal dr As SafeDataReader) As RQDInfo
        Return New RQDInfo(dr)
    End Function

    Private Sub New(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _rfqNo = dr.GetString("RFQ_NO").Trim
        _itemNo = dr.GetString("ITEM_NO").Trim
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _itemDesc = dr.GetString("ITEM_DESC").Trim
        _partNo = dr.GetString("PART_NO").Trim
        _itemNotes = dr.GetString("ITEM_NOTES").Trim
        _quantity = dr.GetDecimal("QUANTITY")
        _prUnit = dr.GetString("PR_UNIT").Trim
        _unitPrice = dr.GetDecimal("UNIT_PRICE")
        _txnAmount = dr.GetDecimal("TXN_AMOUNT")
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = dr.GetDecimal("CONV_RATE")
        _amount = dr.GetDecimal("AMOUNT")
        _val0 = dr.GetString("VAL0").Trim
        _val1 = dr.GetString("VAL1").Trim
        _val2 = dr.GetString("VAL2").Trim
        _val3 = dr.GetString("VAL3").Trim
        _val4 = dr.GetString("VAL4").Trim
        _val5 = dr.GetString("VAL5").Trim
        _val6 = dr.GetString("VAL6").Trim
        _val7 = dr.GetString("VAL7").Trim
        _val8 = dr.GetString("VAL8").Trim
        _val9 = dr.GetString("VAL9").Trim
    End Sub
End Class
End Namespace
