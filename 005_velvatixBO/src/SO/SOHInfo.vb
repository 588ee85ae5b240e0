Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' Read-only copy of a sales order's header with its totals, an item of SOHInfoList.
''' </summary>
<Serializable()> _
Public Class SOHInfo
    Inherits ReadOnlyBase(Of SOHInfo)
    Implements IInfo

    Private _transRef As String = String.Empty
    Private _transCode As String = String.Empty
    Private _orderNo As String = String.Empty
    Private _orderDate As SmartDate
    Private _custCode As String = String.Empty
    Private _custRef As String = String.Empty
    Private _convCode As String = String.Empty
    Private _status As String = String.Empty
    Private _delivAdd As String = String.Empty
    Private _delivAddress As String = String.Empty
    Private _comments As String = String.Empty
    Private _dNoteNo As String = String.Empty
    Private _delDate As SmartDate
    Private _pickDate As SmartDate
    Private _ackDate As SmartDate
    Private _payDate As SmartDate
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
    Private _exCustCode1 As String = String.Empty
    Private _exCustCode2 As String = String.Empty
    Private _exDate1 As SmartDate
    Private _exDate2 As SmartDate
    Private _exDate3 As SmartDate
    Private _exDate4 As SmartDate
    Private _exDate5 As SmartDate
    Private _exVal1 As Decimal
    Private _exVal2 As Decimal
    Private _exVal3 As Decimal
    Private _exVal4 As Decimal
    Private _exVal5 As Decimal
    Private _exText1 As String = String.Empty
    Private _exText2 As String = String.Empty
    Private _exText3 As String = String.Empty
    Private _exText4 As String = String.Empty
    Private _exText5 As String = String.Empty
    Private _exText6 As String = String.Empty
    Private _exText7 As String = String.Empty
    Private _interfaced As String = String.Empty
    Private _orderValue As Decimal
    Private _lines As Integer

    Public ReadOnly Property TransRef() As String
        Get
            Return _transRef
        End Get
    End Property

    Public ReadOnly Property TransCode() As String
        Get
            Return _transCode
        End Get
    End Property

    Public ReadOnly Property OrderNo() As String
        Get
            Return _orderNo
        End Get
    End Property

    Public ReadOnly Property OrderDate() As String
        Get
            Return _orderDate.Text
        End Get
    End Property

    Public ReadOnly Property CustCode() As String
        Get
            Return _custCode
        End Get
    End Property

    Public ReadOnly Property CustRef() As String
        Get
            Return _custRef
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property DelivAdd() As String
        Get
            Return _delivAdd
        End Get
    End Property

    Public ReadOnly Property DelivAddress() As String
        Get
            Return _delivAddress
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

    Public ReadOnly Property DNoteNo() As String
        Get
            Return _dNoteNo
        End Get
    End Property

    Public ReadOnly Property DelDate() As String
        Get
            Return _delDate.Text
        End Get
    End Property

    Public ReadOnly Property PickDate() As String
        Get
            Return _pickDate.Text
        End Get
    End Property

    Public ReadOnly Property AckDate() As String
        Get
            Return _ackDate.Text
        End Get
    End Property

    Public ReadOnly Property PayDate() As String
        Get
            Return _payDate.Text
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

    Public ReadOnly Property ExCustCode1() As String
        Get
            Return _exCustCode1
        End Get
    End Property

    Public ReadOnly Property ExCustCode2() As String
        Get
            Return _exCustCode2
        End Get
    End Property

    Public ReadOnly Property ExDate1() As String
        Get
            Return _exDate1.Text
        End Get
    End Property

    Public ReadOnly Property ExDate2() As String
        Get
            Return _exDate2.Text
        End Get
    End Property

    Public ReadOnly Property ExDate3() As String
        Get
            Return _exDate3.Text
        End Get
    End Property

    Public ReadOnly Property ExDate4() As String
        Get
            Return _exDate4.Text
        End Get
    End Property

    Public ReadOnly Property ExDate5() As String
        Get
            Return _exDate5.Text
        End Get
    End Property

    Public ReadOnly Property ExVal1() As Decimal
        Get
            Return _exVal1
        End Get
    End Property

    Public ReadOnly Property ExVal2() As Decimal
        Get
            Return _exVal2
        End Get
    End Property

    Public ReadOnly Property ExVal3() As Decimal
        Get
            Return _exVal3
        End Get
    End Property

    Public ReadOnly Property ExVal4() As Decimal
        Get
            Return _exVal4
        End Get
    End Property

    Public ReadOnly Property ExVal5() As Decimal
        Get
            Return _exVal5
        End Get
    End Property

    Public ReadOnly Property ExText1() As String
        Get
            Return _exText1
        End Get
    End Property

    Public ReadOnly Property ExText2() As String
        Get
            Return _exText2
        End Get
    End Property

    Public ReadOnly Property ExText3() As String
        Get
            Return _exText3
        End Get
    End Property

    Public ReadOnly Property ExText4() As String
        Get
            Return _exText4
        End Get
    End Property

    Public ReadOnly Property ExText5() As String
        Get
            Return _exText5
        End Get
    End Property

    Public ReadOnly Property ExText6() As String
        Get
            Return _exText6
        End Get
    End Property

    Public ReadOnly Property ExText7() As String
        Get
            Return _exText7
        End Get
    End Property

    ''' <summary>Set once the order has been interfaced to the ledger, after which it is locked.</summary>
    Public ReadOnly Property IsInterface() As Boolean
        Get
            Return _interfaced = "Y"
        End Get
    End Property

    ''' <summary>The order's value: its lines' quantities times their unit prices.</summary>
    Public ReadOnly Property OrderValue() As Decimal
        Get
            Return _orderValue
        End Get
    End Property

    ''' <summary>How many lines the order has.</summary>
    Public ReadOnly Property Lines() As Integer
        Get
            Return _lines
        End Get
    End Property

    ''' <summary>True while a user holds the order's lock (see SOH).</summary>
    Public Function isLocked() As Boolean
        Dim lockedBy As String = String.Empty
        Return LOCK.IsLockedByID(_transRef, GetType(SOH).ToString, lockedBy)
    End Function

    ''' <summary>The sales definition of the order's type (empty when there is none).</summary>
    Public Function GetTransType() As SDInfo
        Return SDInfoList.GetSDInfo(_transCode)
    End Function

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _transRef
        End Get
    End Property

    ''' <summary>The order number and customer, as the pickers show them.</summary>
    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return String.Format("{0} {1}", _orderNo, _custCode).Trim
        End Get
    End Property

    Private ReadOnly Property LookUp() As String = String.Empty Implements IInfo.LookUp

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        SOHInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    ''' <summary>The client set-up of the order's customer (an empty one when it has none).</summary>
    Public Function GetCLInfo() As LA.CLInfo
        Return LA.CLInfoList.GetCLInfo(_custCode)
    End Function

    ''' <summary>The customer's name, as its client set-up gives it.</summary>
    Public ReadOnly Property CustName() As String
        Get
            Return GetCLInfo().Description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transRef
    End Function

    Friend Shared Function GetSOHInfo(ByVal dr As SafeDataReader) As SOHInfo
        Return New SOHInfo(dr)
    End Function

    Friend Shared Function EmptySOHInfo() As SOHInfo
        Return New SOHInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _transRef = dr.GetString("TRANS_REF").Trim
        _transCode = dr.GetString("TRANS_CODE").Trim
        _orderNo = dr.GetString("ORDER_NO").Trim
        _orderDate.Text = dr.GetString("ORDER_DATE")
        _custCode = dr.GetString("CUST_CODE").Trim
        _custRef = dr.GetString("CUST_REF").Trim
        _convCode = dr.GetString("CONV_CODE").Trim
        _status = dr.GetString("STATUS").Trim
        _delivAdd = dr.GetString("DELIV_ADD").Trim
        _delivAddress = dr.GetString("DELIV_ADDRESS").Trim
        _comments = dr.GetString("COMMENTS").Trim
        _dNoteNo = dr.GetString("DNOTE_NO").Trim
        _delDate.Text = dr.GetString("DEL_DATE")
        _pickDate.Text = dr.GetString("PICK_DATE")
        _ackDate.Text = dr.GetString("ACK_DATE")
        _payDate.Text = dr.GetString("PAY_DATE")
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
        _exCustCode1 = dr.GetString("EX_CUST_CODE1").Trim
        _exCustCode2 = dr.GetString("EX_CUST_CODE2").Trim
        _exDate1.Text = dr.GetString("EX_DATE1")
        _exDate2.Text = dr.GetString("EX_DATE2")
        _exDate3.Text = dr.GetString("EX_DATE3")
        _exDate4.Text = dr.GetString("EX_DATE4")
        _exDate5.Text = dr.GetString("EX_DATE5")
        _exVal1 = dr.GetDecimal("EX_VAL1")
        _exVal2 = dr.GetDecimal("EX_VAL2")
        _exVal3 = dr.GetDecimal("EX_VAL3")
        _exVal4 = dr.GetDecimal("EX_VAL4")
        _exVal5 = dr.GetDecimal("EX_VAL5")
        _exText1 = dr.GetString("EX_TEXT1").Trim
        _exText2 = dr.GetString("EX_TEXT2").Trim
        _exText3 = dr.GetString("EX_TEXT3").Trim
        _exText4 = dr.GetString("EX_TEXT4").Trim
        _exText5 = dr.GetString("EX_TEXT5").Trim
        _exText6 = dr.GetString("EX_TEXT6").Trim
        _exText7 = dr.GetString("EX_TEXT7").Trim
        _interfaced = dr.GetString("INTERFACED").Trim
        _orderValue = dr.GetDecimal("ORDER_VALUE")
        _lines = dr.GetInt32("LINE_COUNT")
    End Sub
End Class
End Namespace
