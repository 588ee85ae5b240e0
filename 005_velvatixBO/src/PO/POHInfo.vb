Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' Read-only copy of a purchase order's header, an item of POHInfoList: what the order inquiry
''' shows of it.
''' </summary>
<Serializable()> _
Public Class POHInfo
    Inherits ReadOnlyBase(Of POHInfo)

    Private _orderRef As String = String.Empty
    Private _suppCode As String = String.Empty
    Private _secondRef As String = String.Empty
    Private _orderDate As SmartDate
    Private _comments As String = String.Empty
    Private _status As POHStatus
    Private _orderVal As Decimal
    Private _orderQty As Decimal
    Private _orderPrd As String = String.Empty
    Private _transType As String = String.Empty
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

    Public ReadOnly Property OrderRef() As String
        Get
            Return _orderRef
        End Get
    End Property
    Public ReadOnly Property SuppCode() As String
        Get
            Return _suppCode
        End Get
    End Property
    Public ReadOnly Property SecondRef() As String
        Get
            Return _secondRef
        End Get
    End Property
    Public ReadOnly Property OrderDate() As String
        Get
            Return _orderDate.Text
        End Get
    End Property
    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property
    Public ReadOnly Property Status() As POHStatus
        Get
            Return _status
        End Get
    End Property
    Public ReadOnly Property OrderVal() As Decimal
        Get
            Return _orderVal
        End Get
    End Property
    Public ReadOnly Property OrderQty() As Decimal
        Get
            Return _orderQty
        End Get
    End Property
    Public ReadOnly Property OrderPrd() As String
        Get
            Return _orderPrd
        End Get
    End Property
    Public ReadOnly Property TransType() As String
        Get
            Return _transType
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

    ''' <summary>The purchase definition of the order's transaction type (empty when there is none).</summary>
    Public Function GetTransTypeInfo() As PDInfo
        Return PDInfoList.GetPDInfo(_transType)
    End Function

    ''' <summary>The supplier's name, as its client set-up gives it.</summary>
    Public ReadOnly Property SuppName() As String
        Get
            Return LA.CLInfoList.GetCLInfo(_suppCode).Description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _orderRef
    End Function

    Friend Shared Function GetPOHInfo(ByVal dr As SafeDataReader) As POHInfo
        Return New POHInfo(dr)
    End Function

    Private Sub New(ByVal dr As SafeDataReader)
        _orderRef = dr.GetString("ORDER_REF").Trim
        _suppCode = dr.GetString("SUPP_CODE").Trim
        _secondRef = dr.GetString("SECOND_REF").Trim
        _orderDate.Text = dr.GetString("ORDER_DATE")
        _comments = dr.GetString("COMMENTS").Trim
        _status = CType(dr.GetInt32("STATUS"), POHStatus)
        _orderVal = dr.GetDecimal("ORDER_VAL")
        _orderQty = dr.GetDecimal("ORDER_QTY")
        _orderPrd = dr.GetString("ORDER_PRD").Trim
        _transType = dr.GetString("TRANS_TYPE").Trim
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
    End Sub
End Class
End Namespace
