Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' The balance of one item at one location as stored at this moment, read past the cached
''' IBInfoList: what a sales or movement line shows while it is being entered.
''' </summary>
<Serializable()> _
Public Class IBDynamicInfo
    Inherits ReadOnlyBase(Of IBDynamicInfo)

    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _physical As Decimal
    Private _allocated As Decimal
    Private _onOrder As Decimal

    Public ReadOnly Property Physical() As Decimal
        Get
            Return _physical
        End Get
    End Property

    ''' <summary>The physical balance less what is allocated to orders.</summary>
    Public ReadOnly Property Free() As Decimal
        Get
            Return _physical - _allocated
        End Get
    End Property

    Public ReadOnly Property OnOrder() As Decimal
        Get
            Return _onOrder
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _itemCode, _location)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' Balances are kept in the item's stock unit (IR.UnitStock). With inSaleUnit they come back in
    ''' its sale unit (IR.UnitSale), converted through the unit conversions (UC). An item with no
    ''' balance at the location has balances of 0.
    ''' </summary>
    Public Shared Function GetIBDynamicInfo(ByVal itemCode As String, ByVal location As String, ByVal inSaleUnit As Boolean) As IBDynamicInfo
        Dim info As New IBDynamicInfo
        info._itemCode = If(itemCode, String.Empty).Trim
        info._location = If(location, String.Empty).Trim
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PHYSICAL, ALLOCATED, ON_ORDER FROM velvatix_PB_IB WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND LOCATION=@LOCATION"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ITEM_CODE", info._itemCode)
                cm.Parameters.AddWithValue("@LOCATION", info._location)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        info._physical = dr.GetDecimal("PHYSICAL")
                        info._allocated = dr.GetDecimal("ALLOCATED")
                        info._onOrder = dr.GetDecimal("ON_ORDER")
                    End If
                End Using
            End Using
        End Using
        If inSaleUnit Then
            Dim item As IRInfo = Nothing
            If IRInfoList.ContainsCode(info._itemCode, item) Then
                info._physical = UCInfoList.ConvertQuantity(info._physical, item.UnitStock, item.UnitSale)
                info._allocated = UCInfoList.ConvertQuantity(info._allocated, item.UnitStock, item.UnitSale)
                info._onOrder = UCInfoList.ConvertQuantity(info._onOrder, item.UnitStock, item.UnitSale)
            End If
        End If
        Return info
    End Function
End Class
End Namespace
