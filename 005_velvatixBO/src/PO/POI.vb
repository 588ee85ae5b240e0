Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Reflection
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A line of a purchase order (POH): the item and location, the supplier's item code and
''' description, quantities, cost, calculated values (Value1..17), analysis and receipt details.
''' </summary>
<Serializable()> _
Public Class POI
    Inherits Csla.BusinessBase(Of POI)

#Region " Business Properties "
    Private _DTB As String
    Private _orderRef As String = String.Empty
    Private _transLine As String = String.Empty
    Private _location As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _suppItemCode As String = String.Empty
    Private _suppDescr As String = String.Empty
    Private _purchQty As Decimal
    Private _purchUnit As String = String.Empty
    Private _stockQty As Decimal
    Private _baseCost As Decimal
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
    Private _grnRef As String = String.Empty
    Private _grnDate As SmartDate
    Private _accntCode As String = String.Empty
    Private _receiptRef As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _movementValue As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property OrderRef() As String
        Get
            Return _orderRef
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransLine() As String
        Get
            Return _transLine
        End Get
    End Property

    Public Property Location() As String
        Get
            Return _location
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _location.Equals(value) Then
                _location = value
                PropertyHasChanged("Location")
            End If
        End Set
    End Property

    Public Property ItemCode() As String
        Get
            Return _itemCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itemCode.Equals(value) Then
                _itemCode = value
                PropertyHasChanged("ItemCode")
            End If
        End Set
    End Property

    Public Property SuppItemCode() As String
        Get
            Return _suppItemCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppItemCode.Equals(value) Then
                _suppItemCode = value
                PropertyHasChanged("SuppItemCode")
            End If
        End Set
    End Property

    Public Property SuppDescr() As String
        Get
            Return _suppDescr
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppDescr.Equals(value) Then
                _suppDescr = value
                PropertyHasChanged("SuppDescr")
            End If
        End Set
    End Property

    Public Property PurchQty() As Decimal
        Get
            Return _purchQty
        End Get
        Set(ByVal value As Decimal)
            If _purchQty <> value Then
                _purchQty = value
                PropertyHasChanged("PurchQty")
            End If
        End Set
    End Property

    Public Property PurchUnit() As String
        Get
            Return _purchUnit
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purchUnit.Equals(value) Then
                _purchUnit = value
                PropertyHasChanged("PurchUnit")
            End If
        End Set
    End Property

    Public Property StockQty() As Decimal
        Get
            Return _stockQty
        End Get
        Set(ByVal value As Decimal)
            If _stockQty <> value Then
                _stockQty = value
                PropertyHasChanged("StockQty")
            End If
        End Set
    End Property

    Public Property BaseCost() As Decimal
        Get
            Return _baseCost
        End Get
        Set(ByVal value As Decimal)
            If _baseCost <> value Then
                _baseCost = value
                PropertyHasChanged("BaseCost")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            If _value1 <> value Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As Decimal
        Get
            Return _value2
        End Get
        Set(ByVal value As Decimal)
            If _value2 <> value Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As Decimal
        Get
            Return _value3
        End Get
        Set(ByVal value As Decimal)
            If _value3 <> value Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As Decimal
        Get
            Return _value4
        End Get
        Set(ByVal value As Decimal)
            If _value4 <> value Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As Decimal
        Get
            Return _value5
        End Get
        Set(ByVal value As Decimal)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property Value6() As Decimal
        Get
            Return _value6
        End Get
        Set(ByVal value As Decimal)
            If _value6 <> value Then
                _value6 = value
                PropertyHasChanged("Value6")
            End If
        End Set
    End Property

    Public Property Value7() As Decimal
        Get
            Return _value7
        End Get
        Set(ByVal value As Decimal)
            If _value7 <> value Then
                _value7 = value
                PropertyHasChanged("Value7")
            End If
        End Set
    End Property

    Public Property Value8() As Decimal
        Get
            Return _value8
        End Get
        Set(ByVal value As Decimal)
            If _value8 <> value Then
                _value8 = value
                PropertyHasChanged("Value8")
            End If
        End Set
    End Property

    Public Property Value9() As Decimal
        Get
            Return _value9
        End Get
        Set(ByVal value As Decimal)
            If _value9 <> value Then
                _value9 = value
                PropertyHasChanged("Value9")
            End If
        End Set
    End Property

    Public Property Value10() As Decimal
        Get
            Return _value10
        End Get
        Set(ByVal value As Decimal)
            If _value10 <> value Then
                _value10 = value
                PropertyHasChanged("Value10")
            End If
        End Set
    End Property

    Public Property Value11() As Decimal
        Get
            Return _value11
        End Get
        Set(ByVal value As Decimal)
            If _value11 <> value Then
                _value11 = value
                PropertyHasChanged("Value11")
            End If
        End Set
    End Property

    Public Property Value12() As Decimal
        Get
            Return _value12
        End Get
        Set(ByVal value As Decimal)
            If _value12 <> value Then
                _value12 = value
                PropertyHasChanged("Value12")
            End If
        End Set
    End Property

    Public Property Value13() As Decimal
        Get
            Return _value13
        End Get
        Set(ByVal value As Decimal)
            If _value13 <> value Then
                _value13 = value
                PropertyHasChanged("Value13")
            End If
        End Set
    End Property

    Public Property Value14() As Decimal
        Get
            Return _value14
        End Get
        Set(ByVal value As Decimal)
            If _value14 <> value Then
                _value14 = value
                PropertyHasChanged("Value14")
            End If
        End Set
    End Property

    Public Property Value15() As Decimal
        Get
            Return _value15
        End Get
        Set(ByVal value As Decimal)
            If _value15 <> value Then
                _value15 = value
                PropertyHasChanged("Value15")
            End If
        End Set
    End Property

    Public Property Value16() As Decimal
        Get
            Return _value16
        End Get
        Set(ByVal value As Decimal)
            If _value16 <> value Then
                _value16 = value
                PropertyHasChanged("Value16")
            End If
        End Set
    End Property

    Public Property Value17() As Decimal
        Get
            Return _value17
        End Get
        Set(ByVal value As Decimal)
            If _value17 <> value Then
                _value17 = value
                PropertyHasChanged("Value17")
            End If
        End Set
    End Property

    Public Property AnalM0() As String
        Get
            Return _analM0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM0.Equals(value) Then
                _analM0 = value
                PropertyHasChanged("AnalM0")
            End If
        End Set
    End Property

    Public Property AnalM1() As String
        Get
            Return _analM1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM1.Equals(value) Then
                _analM1 = value
                PropertyHasChanged("AnalM1")
            End If
        End Set
    End Property

    Public Property AnalM2() As String
        Get
            Return _analM2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM2.Equals(value) Then
                _analM2 = value
                PropertyHasChanged("AnalM2")
            End If
        End Set
    End Property

    Public Property AnalM3() As String
        Get
            Return _analM3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM3.Equals(value) Then
                _analM3 = value
                PropertyHasChanged("AnalM3")
            End If
        End Set
    End Property

    Public Property AnalM4() As String
        Get
            Return _analM4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM4.Equals(value) Then
                _analM4 = value
                PropertyHasChanged("AnalM4")
            End If
        End Set
    End Property

    Public Property AnalM5() As String
        Get
            Return _analM5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM5.Equals(value) Then
                _analM5 = value
                PropertyHasChanged("AnalM5")
            End If
        End Set
    End Property

    Public Property AnalM6() As String
        Get
            Return _analM6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM6.Equals(value) Then
                _analM6 = value
                PropertyHasChanged("AnalM6")
            End If
        End Set
    End Property

    Public Property AnalM7() As String
        Get
            Return _analM7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM7.Equals(value) Then
                _analM7 = value
                PropertyHasChanged("AnalM7")
            End If
        End Set
    End Property

    Public Property AnalM8() As String
        Get
            Return _analM8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM8.Equals(value) Then
                _analM8 = value
                PropertyHasChanged("AnalM8")
            End If
        End Set
    End Property

    Public Property AnalM9() As String
        Get
            Return _analM9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM9.Equals(value) Then
                _analM9 = value
                PropertyHasChanged("AnalM9")
            End If
        End Set
    End Property

    Public Property GrnRef() As String
        Get
            Return _grnRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _grnRef.Equals(value) Then
                _grnRef = value
                PropertyHasChanged("GrnRef")
            End If
        End Set
    End Property

    Public Property GrnDate() As String
        Get
            Return _grnDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _grnDate.Text.Equals(value) Then
                _grnDate.Text = value
                PropertyHasChanged("GrnDate")
            End If
        End Set
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property ReceiptRef() As String
        Get
            Return _receiptRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _receiptRef.Equals(value) Then
                _receiptRef = value
                PropertyHasChanged("ReceiptRef")
            End If
        End Set
    End Property

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AssetSub() As String
        Get
            Return _assetSub
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetSub.Equals(value) Then
                _assetSub = value
                PropertyHasChanged("AssetSub")
            End If
        End Set
    End Property

    Public Property MovementValue() As Decimal
        Get
            Return _movementValue
        End Get
        Set(ByVal value As Decimal)
            If _movementValue <> value Then
                _movementValue = value
                PropertyHasChanged("MovementValue")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _orderRef & ":" & _transLine
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>The line's properties, by which the import screen names its columns.</summary>
    Public NotInheritable Class Prop
        Private Sub New()
        End Sub

        Public Shared ReadOnly TransLine As PropertyInfo = GetType(POI).GetProperty("TransLine")
        Public Shared ReadOnly Location As PropertyInfo = GetType(POI).GetProperty("Location")
        Public Shared ReadOnly ItemCode As PropertyInfo = GetType(POI).GetProperty("ItemCode")
        Public Shared ReadOnly SuppItemCode As PropertyInfo = GetType(POI).GetProperty("SuppItemCode")
        Public Shared ReadOnly SuppDescr As PropertyInfo = GetType(POI).GetProperty("SuppDescr")
        Public Shared ReadOnly PurchQty As PropertyInfo = GetType(POI).GetProperty("PurchQty")
        Public Shared ReadOnly PurchUnit As PropertyInfo = GetType(POI).GetProperty("PurchUnit")
        Public Shared ReadOnly StockQty As PropertyInfo = GetType(POI).GetProperty("StockQty")
        Public Shared ReadOnly BaseCost As PropertyInfo = GetType(POI).GetProperty("BaseCost")
        Public Shared ReadOnly Value1 As PropertyInfo = GetType(POI).GetProperty("Value1")
        Public Shared ReadOnly Value2 As PropertyInfo = GetType(POI).GetProperty("Value2")
        Public Shared ReadOnly Value3 As PropertyInfo = GetType(POI).GetProperty("Value3")
        Public Shared ReadOnly Value4 As PropertyInfo = GetType(POI).GetProperty("Value4")
        Public Shared ReadOnly Value5 As PropertyInfo = GetType(POI).GetProperty("Value5")
        Public Shared ReadOnly Value6 As PropertyInfo = GetType(POI).GetProperty("Value6")
        Public Shared ReadOnly Value7 As PropertyInfo = GetType(POI).GetProperty("Value7")
        Public Shared ReadOnly Value8 As PropertyInfo = GetType(POI).GetProperty("Value8")
        Public Shared ReadOnly Value9 As PropertyInfo = GetType(POI).GetProperty("Value9")
        Public Shared ReadOnly Value10 As PropertyInfo = GetType(POI).GetProperty("Value10")
        Public Shared ReadOnly Value11 As PropertyInfo = GetType(POI).GetProperty("Value11")
        Public Shared ReadOnly Value12 As PropertyInfo = GetType(POI).GetProperty("Value12")
        Public Shared ReadOnly Value13 As PropertyInfo = GetType(POI).GetProperty("Value13")
        Public Shared ReadOnly Value14 As PropertyInfo = GetType(POI).GetProperty("Value14")
        Public Shared ReadOnly Value15 As PropertyInfo = GetType(POI).GetProperty("Value15")
        Public Shared ReadOnly Value16 As PropertyInfo = GetType(POI).GetProperty("Value16")
        Public Shared ReadOnly Value17 As PropertyInfo = GetType(POI).GetProperty("Value17")
        Public Shared ReadOnly AnalM0 As PropertyInfo = GetType(POI).GetProperty("AnalM0")
        Public Shared ReadOnly AnalM1 As PropertyInfo = GetType(POI).GetProperty("AnalM1")
        Public Shared ReadOnly AnalM2 As PropertyInfo = GetType(POI).GetProperty("AnalM2")
        Public Shared ReadOnly AnalM3 As PropertyInfo = GetType(POI).GetProperty("AnalM3")
        Public Shared ReadOnly AnalM4 As PropertyInfo = GetType(POI).GetProperty("AnalM4")
        Public Shared ReadOnly AnalM5 As PropertyInfo = GetType(POI).GetProperty("AnalM5")
        Public Shared ReadOnly AnalM6 As PropertyInfo = GetType(POI).GetProperty("AnalM6")
        Public Shared ReadOnly AnalM7 As PropertyInfo = GetType(POI).GetProperty("AnalM7")
        Public Shared ReadOnly AnalM8 As PropertyInfo = GetType(POI).GetProperty("AnalM8")
        Public Shared ReadOnly AnalM9 As PropertyInfo = GetType(POI).GetProperty("AnalM9")
        Public Shared ReadOnly GrnRef As PropertyInfo = GetType(POI).GetProperty("GrnRef")
        Public Shared ReadOnly GrnDate As PropertyInfo = GetType(POI).GetProperty("GrnDate")
        Public Shared ReadOnly AccntCode As PropertyInfo = GetType(POI).GetProperty("AccntCode")
        Public Shared ReadOnly ReceiptRef As PropertyInfo = GetType(POI).GetProperty("ReceiptRef")
        Public Shared ReadOnly AssetCode As PropertyInfo = GetType(POI).GetProperty("AssetCode")
        Public Shared ReadOnly AssetSub As PropertyInfo = GetType(POI).GetProperty("AssetSub")
        Public Shared ReadOnly MovementValue As PropertyInfo = GetType(POI).GetProperty("MovementValue")
    End Class

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>A line for an order that is being imported; its order (POH) saves it.</summary>
    Friend Shared Function NewPOI(ByVal transLine As String) As POI
        Dim item As New POI
        item._transLine = If(transLine, String.Empty).Trim
        item.MarkNew()
        Return item
    End Function

    ''' <summary>Saves the line as a line of the order, under lineNo when it has no line number.</summary>
    Friend Sub SaveFor(ByVal orderRef As String, ByVal lineNo As String)
        _orderRef = orderRef
        If String.IsNullOrEmpty(_transLine) Then _transLine = lineNo
        Save()
    End Sub
#End Region

#Region " Data Access "
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_POI_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ORDER_REF", _orderRef.Trim)
                cm.Parameters.AddWithValue("@TRANS_LINE", _transLine.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@SUPP_ITEM_CODE", _suppItemCode.Trim)
                cm.Parameters.AddWithValue("@SUPP_DESCR", _suppDescr.Trim)
                cm.Parameters.AddWithValue("@PURCH_QTY", _purchQty)
                cm.Parameters.AddWithValue("@PURCH_UNIT", _purchUnit.Trim)
                cm.Parameters.AddWithValue("@STOCK_QTY", _stockQty)
                cm.Parameters.AddWithValue("@BASE_COST", _baseCost)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@VALUE6", _value6)
                cm.Parameters.AddWithValue("@VALUE7", _value7)
                cm.Parameters.AddWithValue("@VALUE8", _value8)
                cm.Parameters.AddWithValue("@VALUE9", _value9)
                cm.Parameters.AddWithValue("@VALUE10", _value10)
                cm.Parameters.AddWithValue("@VALUE11", _value11)
                cm.Parameters.AddWithValue("@VALUE12", _value12)
                cm.Parameters.AddWithValue("@VALUE13", _value13)
                cm.Parameters.AddWithValue("@VALUE14", _value14)
                cm.Parameters.AddWithValue("@VALUE15", _value15)
                cm.Parameters.AddWithValue("@VALUE16", _value16)
                cm.Parameters.AddWithValue("@VALUE17", _value17)
                cm.Parameters.AddWithValue("@ANAL_M0", _analM0.Trim)
                cm.Parameters.AddWithValue("@ANAL_M1", _analM1.Trim)
                cm.Parameters.AddWithValue("@ANAL_M2", _analM2.Trim)
                cm.Parameters.AddWithValue("@ANAL_M3", _analM3.Trim)
                cm.Parameters.AddWithValue("@ANAL_M4", _analM4.Trim)
                cm.Parameters.AddWithValue("@ANAL_M5", _analM5.Trim)
                cm.Parameters.AddWithValue("@ANAL_M6", _analM6.Trim)
                cm.Parameters.AddWithValue("@ANAL_M7", _analM7.Trim)
                cm.Parameters.AddWithValue("@ANAL_M8", _analM8.Trim)
                cm.Parameters.AddWithValue("@ANAL_M9", _analM9.Trim)
                cm.Parameters.AddWithValue("@GRN_REF", _grnRef.Trim)
                cm.Parameters.AddWithValue("@GRN_DATE", _grnDate.DBValue)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@RECEIPT_REF", _receiptRef.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim)
                cm.Parameters.AddWithValue("@MOVEMENT_VALUE", _movementValue)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

#End Region

End Class
End Namespace
