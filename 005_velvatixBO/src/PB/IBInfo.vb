Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only copy of one IB row, an item of IBInfoList.
''' </summary>
<Serializable()> _
Public Class IBInfo
    Inherits ReadOnlyBase(Of IBInfo)
    Implements IInfo

    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _binName As String = String.Empty
    Private _minimum As Decimal
    Private _maximum As Decimal
    Private _physical As Decimal
    Private _allocated As Decimal
    Private _picked As Decimal
    Private _onOrder As Decimal
    Private _stdCost As Decimal
    Private _aveCost As Decimal
    Private _latCost As Decimal
    Private _stCurrDt As SmartDate
    Private _stCurrNo As String = String.Empty
    Private _stLastDt As SmartDate
    Private _stLastNo As String = String.Empty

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

    Public ReadOnly Property BinName() As String
        Get
            Return _binName
        End Get
    End Property

    Public ReadOnly Property Minimum() As Decimal
        Get
            Return _minimum
        End Get
    End Property

    Public ReadOnly Property Maximum() As Decimal
        Get
            Return _maximum
        End Get
    End Property

    Public ReadOnly Property Physical() As Decimal
        Get
            Return _physical
        End Get
    End Property

    Public ReadOnly Property Allocated() As Decimal
        Get
            Return _allocated
        End Get
    End Property

    Public ReadOnly Property Picked() As Decimal
        Get
            Return _picked
        End Get
    End Property

    Public ReadOnly Property OnOrder() As Decimal
        Get
            Return _onOrder
        End Get
    End Property

    Public ReadOnly Property StdCost() As Decimal
        Get
            Return _stdCost
        End Get
    End Property

    Public ReadOnly Property AveCost() As Decimal
        Get
            Return _aveCost
        End Get
    End Property

    Public ReadOnly Property LatCost() As Decimal
        Get
            Return _latCost
        End Get
    End Property

    Public ReadOnly Property StCurrDt() As String
        Get
            Return _stCurrDt.Text
        End Get
    End Property

    Public ReadOnly Property StCurrNo() As String
        Get
            Return _stCurrNo
        End Get
    End Property

    Public ReadOnly Property StLastDt() As String
        Get
            Return _stLastDt.Text
        End Get
    End Property

    Public ReadOnly Property StLastNo() As String
        Get
            Return _stLastNo
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return String.Format("{0}:{1}", _itemCode, _location)
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _binName
        End Get
    End Property

#Region " Balances from the posted movements "
    ''' <summary>
    ''' Sets the on-order balance of the item at the location to the sum of its posted movements
    ''' whose type changes the on-order balance (MD.OrderBalance).
    ''' </summary>
    Public Shared Sub Update_On_Order_Bal(ByVal itemCode As String, ByVal location As String)
        Recalculate(itemCode, location, True, False, False)
    End Sub

    ''' <summary>
    ''' Sets the physical balance of the item at the location to the sum of its posted movements
    ''' whose type changes the physical balance (MD.PhBalance): receipts add, issues take away.
    ''' </summary>
    Public Shared Sub Update_PhysicalQty_Bal(ByVal itemCode As String, ByVal location As String)
        Recalculate(itemCode, location, False, True, False)
    End Sub

    ''' <summary>
    ''' Sets the average cost of the item at the location to the value of the stock on hand over
    ''' its quantity, both summed over the posted movements that change the physical balance. With
    ''' nothing on hand the average cost stays as it is.
    ''' </summary>
    Public Shared Sub Update_IB_AVE_Value(ByVal itemCode As String, ByVal location As String)
        Recalculate(itemCode, location, False, False, True)
    End Sub

    ''' <summary>
    ''' Recalculates the on-order and physical balances and the average cost of every item and
    ''' location that has a balance or a posted movement. msg gets a line for each balance that
    ''' changed and for each that could not be saved; the others are recalculated all the same.
    ''' </summary>
    Public Shared Sub ReCalculateIBs(ByVal msg As Text.StringBuilder)
        Dim pairs As New List(Of String())
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT ITEM_CODE, LOCATION FROM velvatix_PI_ME WHERE DTB=@DTB UNION SELECT ITEM_CODE, LOCATION FROM velvatix_PB_IB WHERE DTB=@DTB ORDER BY ITEM_CODE, LOCATION"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        pairs.Add(New String() {dr.GetString("ITEM_CODE").Trim, dr.GetString("LOCATION").Trim})
                    End While
                End Using
            End Using
        End Using
        For Each pair As String() In pairs
            Try
                Dim change As String = Recalculate(pair(0), pair(1), True, True, True)
                If change.Length > 0 Then msg.AppendLine(change)
            Catch ex As Exception
                msg.AppendLine(String.Format("{0}/{1}: {2}", pair(0), pair(1), ex.Message))
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sets the balances asked for from the posted movements, and the latest receipt cost when one
    ''' is given, and saves the balance record (a new one when the item has none at the location
    ''' yet). Returns a line telling the new balances, or an empty string when nothing changed.
    ''' </summary>
    Friend Shared Function Recalculate(ByVal itemCode As String, ByVal location As String, ByVal onOrder As Boolean, ByVal physical As Boolean, ByVal average As Boolean, Optional ByVal latestCost As Decimal? = Nothing) As String
        Dim onOrderSum, physicalSum, physicalValue As Decimal
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>
SELECT SUM(CASE WHEN d.ORDER_BALANCE = 'Y' THEN e.QUANTITY ELSE 0 END) AS ON_ORDER,
       SUM(CASE WHEN d.PH_BALANCE = 'Y' THEN e.QUANTITY ELSE 0 END) AS PHYSICAL,
       SUM(CASE WHEN d.PH_BALANCE = 'Y' THEN e.MVMNT_VALUE ELSE 0 END) AS PHYSICAL_VALUE
FROM velvatix_PI_ME e INNER JOIN velvatix_PI_MD d ON d.DTB = e.DTB AND d.MOVEMENT_TYPE = e.MVMNT_TYPE
WHERE e.DTB = @DTB AND e.ITEM_CODE = @ITEM_CODE AND e.LOCATION = @LOCATION</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ITEM_CODE", itemCode)
                cm.Parameters.AddWithValue("@LOCATION", location)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        onOrderSum = dr.GetDecimal("ON_ORDER")
                        physicalSum = dr.GetDecimal("PHYSICAL")
                        physicalValue = dr.GetDecimal("PHYSICAL_VALUE")
                    End If
                End Using
            End Using
        End Using
        Dim balance As IB = IB.GetIB(itemCode, location)
        If onOrder Then balance.OnOrder = onOrderSum
        If physical Then balance.Physical = physicalSum
        If average AndAlso physicalSum <> 0 Then balance.AveCost = Math.Round(physicalValue / physicalSum, 4)
        If latestCost.HasValue Then balance.LatCost = latestCost.Value
        If Not balance.IsDirty Then Return String.Empty
        balance.Save()
        Return String.Format(SatResourceProxy.ResStr("{0}/{1}: physical {2}, on order {3}, average cost {4}"), itemCode, location, balance.Physical, balance.OnOrder, balance.AveCost)
    End Function
#End Region

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        IBInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _itemCode, _location)
    End Function

    Friend Shared Function GetIBInfo(ByVal dr As SafeDataReader) As IBInfo
        Return New IBInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _location = dr.GetString("LOCATION").Trim
        _binName = dr.GetString("BIN_NAME").Trim
        _minimum = dr.GetDecimal("MINIMUM")
        _maximum = dr.GetDecimal("MAXIMUM")
        _physical = dr.GetDecimal("PHYSICAL")
        _allocated = dr.GetDecimal("ALLOCATED")
        _picked = dr.GetDecimal("PICKED")
        _onOrder = dr.GetDecimal("ON_ORDER")
        _stdCost = dr.GetDecimal("STD_COST")
        _aveCost = dr.GetDecimal("AVE_COST")
        _latCost = dr.GetDecimal("LAT_COST")
        _stCurrDt.Text = dr.GetString("ST_CURR_DT")
        _stCurrNo = dr.GetString("ST_CURR_NO").Trim
        _stLastDt.Text = dr.GetString("ST_LAST_DT")
        _stLastNo = dr.GetString("ST_LAST_NO").Trim
    End Sub
End Class
End Namespace
