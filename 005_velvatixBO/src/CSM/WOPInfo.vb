Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' Read-only copy of one WOP row, an item of WOPInfoList.
''' </summary>
<Serializable()> _
Public Class WOPInfo
    Inherits ReadOnlyBase(Of WOPInfo)
    Implements IInfo

    Private _lineNo As Integer
    Private _woId As Integer
    Private _itemCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _location As String = String.Empty
    Private _qty As Decimal
    Private _cost As Decimal
    Private _transAmt As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _amount As Decimal
    Private _charge As String = String.Empty
    Private _value1 As String = String.Empty
    Private _value2 As String = String.Empty
    Private _value3 As String = String.Empty
    Private _value4 As String = String.Empty
    Private _value5 As String = String.Empty
    Private _notes As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property WoId() As Integer
        Get
            Return _woId
        End Get
    End Property

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public ReadOnly Property Qty() As Decimal
        Get
            Return _qty
        End Get
    End Property

    Public ReadOnly Property Cost() As Decimal
        Get
            Return _cost
        End Get
    End Property

    Public ReadOnly Property TransAmt() As Decimal
        Get
            Return _transAmt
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

    Public ReadOnly Property Charge() As Boolean
        Get
            Return _charge = "Y"
        End Get
    End Property

    Public ReadOnly Property Value1() As String
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As String
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As String
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As String
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As String
        Get
            Return _value5
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _lineNo.ToString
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
        WOPInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Friend Shared Function GetWOPInfo(ByVal dr As SafeDataReader) As WOPInfo
        Return New WOPInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _woId = dr.GetInt32("WO_ID")
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _location = dr.GetString("LOCATION").Trim
        _qty = dr.GetDecimal("QTY")
        _cost = dr.GetDecimal("COST")
        _transAmt = dr.GetDecimal("TRANS_AMT")
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = dr.GetDecimal("CONV_RATE")
        _amount = dr.GetDecimal("AMOUNT")
        _charge = dr.GetString("CHARGE").Trim
        _value1 = dr.GetString("VALUE1").Trim
        _value2 = dr.GetString("VALUE2").Trim
        _value3 = dr.GetString("VALUE3").Trim
        _value4 = dr.GetString("VALUE4").Trim
        _value5 = dr.GetString("VALUE5").Trim
        _notes = dr.GetString("NOTES").Trim
    End Sub
End Class
End Namespace
