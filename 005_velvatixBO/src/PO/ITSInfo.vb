Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' Read-only copy of one item supplier, an item of ITSInfoList.
''' </summary>
<Serializable()> _
Public Class ITSInfo
    Inherits ReadOnlyBase(Of ITSInfo)

    Private _itemCode As String = String.Empty
    Private _ranking As String = String.Empty
    Private _supplier As String = String.Empty
    Private _suppItemCode As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _purchCost As Decimal
    Private _leadTime As Integer
    Private _unitPurch As String = String.Empty
    Private _wholeUnit As Decimal
    Private _minQty As Decimal

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property Ranking() As String
        Get
            Return _ranking
        End Get
    End Property

    Public ReadOnly Property Supplier() As String
        Get
            Return _supplier
        End Get
    End Property

    Public ReadOnly Property SuppItemCode() As String
        Get
            Return _suppItemCode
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

    Public ReadOnly Property PurchCost() As Decimal
        Get
            Return _purchCost
        End Get
    End Property

    Public ReadOnly Property LeadTime() As Integer
        Get
            Return _leadTime
        End Get
    End Property

    Public ReadOnly Property UnitPurch() As String
        Get
            Return _unitPurch
        End Get
    End Property

    Public ReadOnly Property WholeUnit() As Decimal
        Get
            Return _wholeUnit
        End Get
    End Property

    Public ReadOnly Property MinQty() As Decimal
        Get
            Return _minQty
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _itemCode & ":" & _ranking
    End Function

    Friend Shared Function GetITSInfo(ByVal dr As SafeDataReader) As ITSInfo
        Return New ITSInfo(dr)
    End Function

    Private Sub New(ByVal dr As SafeDataReader)
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _ranking = dr.GetString("RANKING").Trim
        _supplier = dr.GetString("SUPPLIER").Trim
        _suppItemCode = dr.GetString("SUPP_ITEM_CODE").Trim
        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
        _descriptn2 = dr.GetString("DESCRIPTN2").Trim
        _purchCost = dr.GetDecimal("PURCH_COST")
        _leadTime = dr.GetInt32("LEAD_TIME")
        _unitPurch = dr.GetString("UNIT_PURCH").Trim
        _wholeUnit = dr.GetDecimal("WHOLE_UNIT")
        _minQty = dr.GetDecimal("MIN_QTY")
    End Sub
End Class
End Namespace
