Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A purchase definition: how the orders of one transaction type are numbered, printed,
''' calculated and interfaced, and which analysis fields their headers (H) and lines (D) take.
''' </summary>
<Serializable()> _
Public Class PD
    Inherits Csla.BusinessBase(Of PD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _transType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accntPerLine As String = String.Empty
    Private _assetPerLine As String = String.Empty
    Private _aveValue As String = String.Empty
    Private _budgetValue As String = String.Empty
    Private _cal01 As String = String.Empty
    Private _cal02 As String = String.Empty
    Private _cal03 As String = String.Empty
    Private _cal04 As String = String.Empty
    Private _cal05 As String = String.Empty
    Private _cal06 As String = String.Empty
    Private _cal07 As String = String.Empty
    Private _cal08 As String = String.Empty
    Private _cal09 As String = String.Empty
    Private _cal10 As String = String.Empty
    Private _cal11 As String = String.Empty
    Private _cal12 As String = String.Empty
    Private _cal13 As String = String.Empty
    Private _cal14 As String = String.Empty
    Private _cal15 As String = String.Empty
    Private _cal16 As String = String.Empty
    Private _cal17 As String = String.Empty
    Private _cal01Mode As String = String.Empty
    Private _cal02Mode As String = String.Empty
    Private _cal03Mode As String = String.Empty
    Private _cal04Mode As String = String.Empty
    Private _cal05Mode As String = String.Empty
    Private _cal06Mode As String = String.Empty
    Private _cal07Mode As String = String.Empty
    Private _cal08Mode As String = String.Empty
    Private _cal09Mode As String = String.Empty
    Private _cal10Mode As String = String.Empty
    Private _cal11Mode As String = String.Empty
    Private _cal12Mode As String = String.Empty
    Private _cal13Mode As String = String.Empty
    Private _cal14Mode As String = String.Empty
    Private _cal15Mode As String = String.Empty
    Private _cal16Mode As String = String.Empty
    Private _cal17Mode As String = String.Empty
    Private _directPrint As String = String.Empty
    Private _expValue As String = String.Empty
    Private _invAddrCode As String = String.Empty
    Private _latValue As String = String.Empty
    Private _liApprInv As String = String.Empty
    Private _liCommitment As String = String.Empty
    Private _liInventory As String = String.Empty
    Private _lineValue As String = String.Empty
    Private _matchValue1 As String = String.Empty
    Private _matchValue2 As String = String.Empty
    Private _matchValue3 As String = String.Empty
    Private _matchValue4 As String = String.Empty
    Private _ordInvEntry As String = String.Empty
    Private _ordRet As String = String.Empty
    Private _overrideBpc As String = String.Empty
    Private _poFormat As String = String.Empty
    Private _poPrefix As String = String.Empty
    Private _splitValue As String = String.Empty
    Private _stdValue As String = String.Empty
    Private _updateStock As String = String.Empty
    Private _dAnalM0 As String = String.Empty
    Private _dAnalM1 As String = String.Empty
    Private _dAnalM2 As String = String.Empty
    Private _dAnalM3 As String = String.Empty
    Private _dAnalM4 As String = String.Empty
    Private _dAnalM5 As String = String.Empty
    Private _dAnalM6 As String = String.Empty
    Private _dAnalM7 As String = String.Empty
    Private _dAnalM8 As String = String.Empty
    Private _dAnalM9 As String = String.Empty
    Private _hAnalM0 As String = String.Empty
    Private _hAnalM1 As String = String.Empty
    Private _hAnalM2 As String = String.Empty
    Private _hAnalM3 As String = String.Empty
    Private _hAnalM4 As String = String.Empty
    Private _hAnalM5 As String = String.Empty
    Private _hAnalM6 As String = String.Empty
    Private _hAnalM7 As String = String.Empty
    Private _hAnalM8 As String = String.Empty
    Private _hAnalM9 As String = String.Empty
    Private _dueDatePerLine As String = String.Empty
    Private _grn As String = String.Empty
    Private _receiptPerLine As String = String.Empty
    Private _auditDate As String = String.Empty
    Private _manualRef As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransType() As String
        Get
            Return _transType
        End Get
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property AccntPerLine() As String
        Get
            Return _accntPerLine
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntPerLine.Equals(value) Then
                _accntPerLine = value
                PropertyHasChanged("AccntPerLine")
            End If
        End Set
    End Property

    Public Property AssetPerLine() As String
        Get
            Return _assetPerLine
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetPerLine.Equals(value) Then
                _assetPerLine = value
                PropertyHasChanged("AssetPerLine")
            End If
        End Set
    End Property

    Public Property AveValue() As String
        Get
            Return _aveValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _aveValue.Equals(value) Then
                _aveValue = value
                PropertyHasChanged("AveValue")
            End If
        End Set
    End Property

    Public Property BudgetValue() As String
        Get
            Return _budgetValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _budgetValue.Equals(value) Then
                _budgetValue = value
                PropertyHasChanged("BudgetValue")
            End If
        End Set
    End Property

    Public Property Cal01() As String
        Get
            Return _cal01
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal01.Equals(value) Then
                _cal01 = value
                PropertyHasChanged("Cal01")
            End If
        End Set
    End Property

    Public Property Cal02() As String
        Get
            Return _cal02
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal02.Equals(value) Then
                _cal02 = value
                PropertyHasChanged("Cal02")
            End If
        End Set
    End Property

    Public Property Cal03() As String
        Get
            Return _cal03
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal03.Equals(value) Then
                _cal03 = value
                PropertyHasChanged("Cal03")
            End If
        End Set
    End Property

    Public Property Cal04() As String
        Get
            Return _cal04
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal04.Equals(value) Then
                _cal04 = value
                PropertyHasChanged("Cal04")
            End If
        End Set
    End Property

    Public Property Cal05() As String
        Get
            Return _cal05
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal05.Equals(value) Then
                _cal05 = value
                PropertyHasChanged("Cal05")
            End If
        End Set
    End Property

    Public Property Cal06() As String
        Get
            Return _cal06
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal06.Equals(value) Then
                _cal06 = value
                PropertyHasChanged("Cal06")
            End If
        End Set
    End Property

    Public Property Cal07() As String
        Get
            Return _cal07
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal07.Equals(value) Then
                _cal07 = value
                PropertyHasChanged("Cal07")
            End If
        End Set
    End Property

    Public Property Cal08() As String
        Get
            Return _cal08
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal08.Equals(value) Then
                _cal08 = value
                PropertyHasChanged("Cal08")
            End If
        End Set
    End Property

    Public Property Cal09() As String
        Get
            Return _cal09
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal09.Equals(value) Then
                _cal09 = value
                PropertyHasChanged("Cal09")
            End If
        End Set
    End Property

    Public Property Cal10() As String
        Get
            Return _cal10
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal10.Equals(value) Then
                _cal10 = value
                PropertyHasChanged("Cal10")
            End If
        End Set
    End Property

    Public Property Cal11() As String
        Get
            Return _cal11
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal11.Equals(value) Then
                _cal11 = value
                PropertyHasChanged("Cal11")
            End If
        End Set
    End Property

    Public Property Cal12() As String
        Get
            Return _cal12
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal12.Equals(value) Then
                _cal12 = value
                PropertyHasChanged("Cal12")
            End If
        End Set
    End Property

    Public Property Cal13() As String
        Get
            Return _cal13
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal13.Equals(value) Then
                _cal13 = value
                PropertyHasChanged("Cal13")
            End If
        End Set
    End Property

    Public Property Cal14() As String
        Get
            Return _cal14
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal14.Equals(value) Then
                _cal14 = value
                PropertyHasChanged("Cal14")
            End If
        End Set
    End Property

    Public Property Cal15() As String
        Get
            Return _cal15
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal15.Equals(value) Then
                _cal15 = value
                PropertyHasChanged("Cal15")
            End If
        End Set
    End Property

    Public Property Cal16() As String
        Get
            Return _cal16
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal16.Equals(value) Then
                _cal16 = value
                PropertyHasChanged("Cal16")
            End If
        End Set
    End Property

    Public Property Cal17() As String
        Get
            Return _cal17
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal17.Equals(value) Then
                _cal17 = value
                PropertyHasChanged("Cal17")
            End If
        End Set
    End Property

    Public Property Cal01Mode() As String
        Get
            Return _cal01Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal01Mode.Equals(value) Then
                _cal01Mode = value
                PropertyHasChanged("Cal01Mode")
            End If
        End Set
    End Property

    Public Property Cal02Mode() As String
        Get
            Return _cal02Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal02Mode.Equals(value) Then
                _cal02Mode = value
                PropertyHasChanged("Cal02Mode")
            End If
        End Set
    End Property

    Public Property Cal03Mode() As String
        Get
            Return _cal03Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal03Mode.Equals(value) Then
                _cal03Mode = value
                PropertyHasChanged("Cal03Mode")
            End If
        End Set
    End Property

    Public Property Cal04Mode() As String
        Get
            Return _cal04Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal04Mode.Equals(value) Then
                _cal04Mode = value
                PropertyHasChanged("Cal04Mode")
            End If
        End Set
    End Property

    Public Property Cal05Mode() As String
        Get
            Return _cal05Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal05Mode.Equals(value) Then
                _cal05Mode = value
                PropertyHasChanged("Cal05Mode")
            End If
        End Set
    End Property

    Public Property Cal06Mode() As String
        Get
            Return _cal06Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal06Mode.Equals(value) Then
                _cal06Mode = value
                PropertyHasChanged("Cal06Mode")
            End If
        End Set
    End Property

    Public Property Cal07Mode() As String
        Get
            Return _cal07Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal07Mode.Equals(value) Then
                _cal07Mode = value
                PropertyHasChanged("Cal07Mode")
            End If
        End Set
    End Property

    Public Property Cal08Mode() As String
        Get
            Return _cal08Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal08Mode.Equals(value) Then
                _cal08Mode = value
                PropertyHasChanged("Cal08Mode")
            End If
        End Set
    End Property

    Public Property Cal09Mode() As String
        Get
            Return _cal09Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal09Mode.Equals(value) Then
                _cal09Mode = value
                PropertyHasChanged("Cal09Mode")
            End If
        End Set
    End Property

    Public Property Cal10Mode() As String
        Get
            Return _cal10Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal10Mode.Equals(value) Then
                _cal10Mode = value
                PropertyHasChanged("Cal10Mode")
            End If
        End Set
    End Property

    Public Property Cal11Mode() As String
        Get
            Return _cal11Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal11Mode.Equals(value) Then
                _cal11Mode = value
                PropertyHasChanged("Cal11Mode")
            End If
        End Set
    End Property

    Public Property Cal12Mode() As String
        Get
            Return _cal12Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal12Mode.Equals(value) Then
                _cal12Mode = value
                PropertyHasChanged("Cal12Mode")
            End If
        End Set
    End Property

    Public Property Cal13Mode() As String
        Get
            Return _cal13Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal13Mode.Equals(value) Then
                _cal13Mode = value
                PropertyHasChanged("Cal13Mode")
            End If
        End Set
    End Property

    Public Property Cal14Mode() As String
        Get
            Return _cal14Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal14Mode.Equals(value) Then
                _cal14Mode = value
                PropertyHasChanged("Cal14Mode")
            End If
        End Set
    End Property

    Public Property Cal15Mode() As String
        Get
            Return _cal15Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal15Mode.Equals(value) Then
                _cal15Mode = value
                PropertyHasChanged("Cal15Mode")
            End If
        End Set
    End Property

    Public Property Cal16Mode() As String
        Get
            Return _cal16Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal16Mode.Equals(value) Then
                _cal16Mode = value
                PropertyHasChanged("Cal16Mode")
            End If
        End Set
    End Property

    Public Property Cal17Mode() As String
        Get
            Return _cal17Mode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal17Mode.Equals(value) Then
                _cal17Mode = value
                PropertyHasChanged("Cal17Mode")
            End If
        End Set
    End Property

    Public Property DirectPrint() As String
        Get
            Return _directPrint
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _directPrint.Equals(value) Then
                _directPrint = value
                PropertyHasChanged("DirectPrint")
            End If
        End Set
    End Property

    Public Property ExpValue() As String
        Get
            Return _expValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _expValue.Equals(value) Then
                _expValue = value
                PropertyHasChanged("ExpValue")
            End If
        End Set
    End Property

    Public Property InvAddrCode() As String
        Get
            Return _invAddrCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _invAddrCode.Equals(value) Then
                _invAddrCode = value
                PropertyHasChanged("InvAddrCode")
            End If
        End Set
    End Property

    Public Property LatValue() As String
        Get
            Return _latValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _latValue.Equals(value) Then
                _latValue = value
                PropertyHasChanged("LatValue")
            End If
        End Set
    End Property

    Public Property LiApprInv() As String
        Get
            Return _liApprInv
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _liApprInv.Equals(value) Then
                _liApprInv = value
                PropertyHasChanged("LiApprInv")
            End If
        End Set
    End Property

    Public Property LiCommitment() As String
        Get
            Return _liCommitment
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _liCommitment.Equals(value) Then
                _liCommitment = value
                PropertyHasChanged("LiCommitment")
            End If
        End Set
    End Property

    Public Property LiInventory() As String
        Get
            Return _liInventory
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _liInventory.Equals(value) Then
                _liInventory = value
                PropertyHasChanged("LiInventory")
            End If
        End Set
    End Property

    Public Property LineValue() As String
        Get
            Return _lineValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lineValue.Equals(value) Then
                _lineValue = value
                PropertyHasChanged("LineValue")
            End If
        End Set
    End Property

    Public Property MatchValue1() As String
        Get
            Return _matchValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _matchValue1.Equals(value) Then
                _matchValue1 = value
                PropertyHasChanged("MatchValue1")
            End If
        End Set
    End Property

    Public Property MatchValue2() As String
        Get
            Return _matchValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _matchValue2.Equals(value) Then
                _matchValue2 = value
                PropertyHasChanged("MatchValue2")
            End If
        End Set
    End Property

    Public Property MatchValue3() As String
        Get
            Return _matchValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _matchValue3.Equals(value) Then
                _matchValue3 = value
                PropertyHasChanged("MatchValue3")
            End If
        End Set
    End Property

    Public Property MatchValue4() As String
        Get
            Return _matchValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _matchValue4.Equals(value) Then
                _matchValue4 = value
                PropertyHasChanged("MatchValue4")
            End If
        End Set
    End Property

    Public Property OrdInvEntry() As String
        Get
            Return _ordInvEntry
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ordInvEntry.Equals(value) Then
                _ordInvEntry = value
                PropertyHasChanged("OrdInvEntry")
            End If
        End Set
    End Property

    Public Property OrdRet() As String
        Get
            Return _ordRet
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ordRet.Equals(value) Then
                _ordRet = value
                PropertyHasChanged("OrdRet")
            End If
        End Set
    End Property

    Public Property OverrideBpc() As String
        Get
            Return _overrideBpc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _overrideBpc.Equals(value) Then
                _overrideBpc = value
                PropertyHasChanged("OverrideBpc")
            End If
        End Set
    End Property

    Public Property PoFormat() As String
        Get
            Return _poFormat
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _poFormat.Equals(value) Then
                _poFormat = value
                PropertyHasChanged("PoFormat")
            End If
        End Set
    End Property

    Public Property PoPrefix() As String
        Get
            Return _poPrefix
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _poPrefix.Equals(value) Then
                _poPrefix = value
                PropertyHasChanged("PoPrefix")
            End If
        End Set
    End Property

    Public Property SplitValue() As String
        Get
            Return _splitValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _splitValue.Equals(value) Then
                _splitValue = value
                PropertyHasChanged("SplitValue")
            End If
        End Set
    End Property

    Public Property StdValue() As String
        Get
            Return _stdValue
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stdValue.Equals(value) Then
                _stdValue = value
                PropertyHasChanged("StdValue")
            End If
        End Set
    End Property

    Public Property UpdateStock() As String
        Get
            Return _updateStock
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updateStock.Equals(value) Then
                _updateStock = value
                PropertyHasChanged("UpdateStock")
            End If
        End Set
    End Property

    Public Property DAnalM0() As Boolean
        Get
            Return _dAnalM0 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM0 = "Y") <> value Then
                _dAnalM0 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM0")
            End If
        End Set
    End Property

    Public Property DAnalM1() As Boolean
        Get
            Return _dAnalM1 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM1 = "Y") <> value Then
                _dAnalM1 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM1")
            End If
        End Set
    End Property

    Public Property DAnalM2() As Boolean
        Get
            Return _dAnalM2 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM2 = "Y") <> value Then
                _dAnalM2 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM2")
            End If
        End Set
    End Property

    Public Property DAnalM3() As Boolean
        Get
            Return _dAnalM3 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM3 = "Y") <> value Then
                _dAnalM3 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM3")
            End If
        End Set
    End Property

    Public Property DAnalM4() As Boolean
        Get
            Return _dAnalM4 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM4 = "Y") <> value Then
                _dAnalM4 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM4")
            End If
        End Set
    End Property

    Public Property DAnalM5() As Boolean
        Get
            Return _dAnalM5 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM5 = "Y") <> value Then
                _dAnalM5 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM5")
            End If
        End Set
    End Property

    Public Property DAnalM6() As Boolean
        Get
            Return _dAnalM6 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM6 = "Y") <> value Then
                _dAnalM6 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM6")
            End If
        End Set
    End Property

    Public Property DAnalM7() As Boolean
        Get
            Return _dAnalM7 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM7 = "Y") <> value Then
                _dAnalM7 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM7")
            End If
        End Set
    End Property

    Public Property DAnalM8() As Boolean
        Get
            Return _dAnalM8 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM8 = "Y") <> value Then
                _dAnalM8 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM8")
            End If
        End Set
    End Property

    Public Property DAnalM9() As Boolean
        Get
            Return _dAnalM9 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM9 = "Y") <> value Then
                _dAnalM9 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM9")
            End If
        End Set
    End Property

    Public Property HAnalM0() As Boolean
        Get
            Return _hAnalM0 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM0 = "Y") <> value Then
                _hAnalM0 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM0")
            End If
        End Set
    End Property

    Public Property HAnalM1() As Boolean
        Get
            Return _hAnalM1 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM1 = "Y") <> value Then
                _hAnalM1 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM1")
            End If
        End Set
    End Property

    Public Property HAnalM2() As Boolean
        Get
            Return _hAnalM2 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM2 = "Y") <> value Then
                _hAnalM2 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM2")
            End If
        End Set
    End Property

    Public Property HAnalM3() As Boolean
        Get
            Return _hAnalM3 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM3 = "Y") <> value Then
                _hAnalM3 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM3")
            End If
        End Set
    End Property

    Public Property HAnalM4() As Boolean
        Get
            Return _hAnalM4 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM4 = "Y") <> value Then
                _hAnalM4 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM4")
            End If
        End Set
    End Property

    Public Property HAnalM5() As Boolean
        Get
            Return _hAnalM5 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM5 = "Y") <> value Then
                _hAnalM5 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM5")
            End If
        End Set
    End Property

    Public Property HAnalM6() As Boolean
        Get
            Return _hAnalM6 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM6 = "Y") <> value Then
                _hAnalM6 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM6")
            End If
        End Set
    End Property

    Public Property HAnalM7() As Boolean
        Get
            Return _hAnalM7 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM7 = "Y") <> value Then
                _hAnalM7 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM7")
            End If
        End Set
    End Property

    Public Property HAnalM8() As Boolean
        Get
            Return _hAnalM8 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM8 = "Y") <> value Then
                _hAnalM8 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM8")
            End If
        End Set
    End Property

    Public Property HAnalM9() As Boolean
        Get
            Return _hAnalM9 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM9 = "Y") <> value Then
                _hAnalM9 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM9")
            End If
        End Set
    End Property

    Public Property DueDatePerLine() As Boolean
        Get
            Return _dueDatePerLine = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dueDatePerLine = "Y") <> value Then
                _dueDatePerLine = If(value, "Y", String.Empty)
                PropertyHasChanged("DueDatePerLine")
            End If
        End Set
    End Property

    Public Property Grn() As Boolean
        Get
            Return _grn = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_grn = "Y") <> value Then
                _grn = If(value, "Y", String.Empty)
                PropertyHasChanged("Grn")
            End If
        End Set
    End Property

    Public Property ReceiptPerLine() As Boolean
        Get
            Return _receiptPerLine = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_receiptPerLine = "Y") <> value Then
                _receiptPerLine = If(value, "Y", String.Empty)
                PropertyHasChanged("ReceiptPerLine")
            End If
        End Set
    End Property

    Public Property AuditDate() As Boolean
        Get
            Return _auditDate = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_auditDate = "Y") <> value Then
                _auditDate = If(value, "Y", String.Empty)
                PropertyHasChanged("AuditDate")
            End If
        End Set
    End Property

    Public Property ManualRef() As Boolean
        Get
            Return _manualRef = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_manualRef = "Y") <> value Then
                _manualRef = If(value, "Y", String.Empty)
                PropertyHasChanged("ManualRef")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransType")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankPD() As PD
        Dim item As New PD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewPD(ByVal transType As String) As PD
        If Exists(transType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transType)
        End If
        Return DataPortal.Create(Of PD)(New Criteria(transType))
    End Function

    Public Shared Function GetPD(ByVal transType As String) As PD
        Return DataPortal.Fetch(Of PD)(New Criteria(transType))
    End Function

    Public Shared Sub DeletePD(ByVal transType As String)
        DataPortal.Delete(New Criteria(transType))
        PDInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As PD
        Save = MyBase.Save()
        PDInfoList.InvalidateCache()
    End Function

    Public Function ClonePD(ByVal transType As String) As PD
        If Exists(transType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transType)
        End If
        ClonePD = MyBase.Clone
        ClonePD._transType = transType
        ClonePD.MarkNew()
        ClonePD.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a definition by its transaction type.</summary>
    Public Shared Function NewBO(ByVal ID As String) As PD
        Return NewPD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As PD
        Return GetPD(ID)
    End Function

    Public Shared Function Exists(ByVal transType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, transType)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "PD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return PDInfoList.GetPDInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetPD(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return ClonePD(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public TransType As String
        Public Sub New(ByVal transType As String)
            Me.TransType = If(transType, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal transType As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@TRANS_TYPE", transType)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _transType = criteria.TransType
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, _DTB, criteria.TransType)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.TransType)
                    End If
                    _transType = dr.GetString("TRANS_TYPE").Trim
                    _descriptn = dr.GetString("DESCRIPTN").Trim
                    _accntPerLine = dr.GetString("ACCNT_PER_LINE").Trim
                    _assetPerLine = dr.GetString("ASSET_PER_LINE").Trim
                    _aveValue = dr.GetString("AVE_VALUE").Trim
                    _budgetValue = dr.GetString("BUDGET_VALUE").Trim
                    _cal01 = dr.GetString("CAL01").Trim
                    _cal02 = dr.GetString("CAL02").Trim
                    _cal03 = dr.GetString("CAL03").Trim
                    _cal04 = dr.GetString("CAL04").Trim
                    _cal05 = dr.GetString("CAL05").Trim
                    _cal06 = dr.GetString("CAL06").Trim
                    _cal07 = dr.GetString("CAL07").Trim
                    _cal08 = dr.GetString("CAL08").Trim
                    _cal09 = dr.GetString("CAL09").Trim
                    _cal10 = dr.GetString("CAL10").Trim
                    _cal11 = dr.GetString("CAL11").Trim
                    _cal12 = dr.GetString("CAL12").Trim
                    _cal13 = dr.GetString("CAL13").Trim
                    _cal14 = dr.GetString("CAL14").Trim
                    _cal15 = dr.GetString("CAL15").Trim
                    _cal16 = dr.GetString("CAL16").Trim
                    _cal17 = dr.GetString("CAL17").Trim
                    _cal01Mode = dr.GetString("CAL01_MODE").Trim
                    _cal02Mode = dr.GetString("CAL02_MODE").Trim
                    _cal03Mode = dr.GetString("CAL03_MODE").Trim
                    _cal04Mode = dr.GetString("CAL04_MODE").Trim
                    _cal05Mode = dr.GetString("CAL05_MODE").Trim
                    _cal06Mode = dr.GetString("CAL06_MODE").Trim
                    _cal07Mode = dr.GetString("CAL07_MODE").Trim
                    _cal08Mode = dr.GetString("CAL08_MODE").Trim
                    _cal09Mode = dr.GetString("CAL09_MODE").Trim
                    _cal10Mode = dr.GetString("CAL10_MODE").Trim
                    _cal11Mode = dr.GetString("CAL11_MODE").Trim
                    _cal12Mode = dr.GetString("CAL12_MODE").Trim
                    _cal13Mode = dr.GetString("CAL13_MODE").Trim
                    _cal14Mode = dr.GetString("CAL14_MODE").Trim
                    _cal15Mode = dr.GetString("CAL15_MODE").Trim
                    _cal16Mode = dr.GetString("CAL16_MODE").Trim
                    _cal17Mode = dr.GetString("CAL17_MODE").Trim
                    _directPrint = dr.GetString("DIRECT_PRINT").Trim
                    _expValue = dr.GetString("EXP_VALUE").Trim
                    _invAddrCode = dr.GetString("INV_ADDR_CODE").Trim
                    _latValue = dr.GetString("LAT_VALUE").Trim
                    _liApprInv = dr.GetString("LI_APPR_INV").Trim
                    _liCommitment = dr.GetString("LI_COMMITMENT").Trim
                    _liInventory = dr.GetString("LI_INVENTORY").Trim
                    _lineValue = dr.GetString("LINE_VALUE").Trim
                    _matchValue1 = dr.GetString("MATCH_VALUE1").Trim
                    _matchValue2 = dr.GetString("MATCH_VALUE2").Trim
                    _matchValue3 = dr.GetString("MATCH_VALUE3").Trim
                    _matchValue4 = dr.GetString("MATCH_VALUE4").Trim
                    _ordInvEntry = dr.GetString("ORD_INV_ENTRY").Trim
                    _ordRet = dr.GetString("ORD_RET").Trim
                    _overrideBpc = dr.GetString("OVERRIDE_BPC").Trim
                    _poFormat = dr.GetString("PO_FORMAT").Trim
                    _poPrefix = dr.GetString("PO_PREFIX").Trim
                    _splitValue = dr.GetString("SPLIT_VALUE").Trim
                    _stdValue = dr.GetString("STD_VALUE").Trim
                    _updateStock = dr.GetString("UPDATE_STOCK").Trim
                    _dAnalM0 = dr.GetString("DANAL_M0").Trim
                    _dAnalM1 = dr.GetString("DANAL_M1").Trim
                    _dAnalM2 = dr.GetString("DANAL_M2").Trim
                    _dAnalM3 = dr.GetString("DANAL_M3").Trim
                    _dAnalM4 = dr.GetString("DANAL_M4").Trim
                    _dAnalM5 = dr.GetString("DANAL_M5").Trim
                    _dAnalM6 = dr.GetString("DANAL_M6").Trim
                    _dAnalM7 = dr.GetString("DANAL_M7").Trim
                    _dAnalM8 = dr.GetString("DANAL_M8").Trim
                    _dAnalM9 = dr.GetString("DANAL_M9").Trim
                    _hAnalM0 = dr.GetString("HANAL_M0").Trim
                    _hAnalM1 = dr.GetString("HANAL_M1").Trim
                    _hAnalM2 = dr.GetString("HANAL_M2").Trim
                    _hAnalM3 = dr.GetString("HANAL_M3").Trim
                    _hAnalM4 = dr.GetString("HANAL_M4").Trim
                    _hAnalM5 = dr.GetString("HANAL_M5").Trim
                    _hAnalM6 = dr.GetString("HANAL_M6").Trim
                    _hAnalM7 = dr.GetString("HANAL_M7").Trim
                    _hAnalM8 = dr.GetString("HANAL_M8").Trim
                    _hAnalM9 = dr.GetString("HANAL_M9").Trim
                    _dueDatePerLine = dr.GetString("DUE_DATE_PER_LINE").Trim
                    _grn = dr.GetString("GRN").Trim
                    _receiptPerLine = dr.GetString("RECEIPT_PER_LINE").Trim
                    _auditDate = dr.GetString("AUDIT_DATE").Trim
                    _manualRef = dr.GetString("MANUAL_REF").Trim
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_PD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@TRANS_TYPE", _transType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@ACCNT_PER_LINE", _accntPerLine.Trim)
                cm.Parameters.AddWithValue("@ASSET_PER_LINE", _assetPerLine.Trim)
                cm.Parameters.AddWithValue("@AVE_VALUE", _aveValue.Trim)
                cm.Parameters.AddWithValue("@BUDGET_VALUE", _budgetValue.Trim)
                cm.Parameters.AddWithValue("@CAL01", _cal01.Trim)
                cm.Parameters.AddWithValue("@CAL02", _cal02.Trim)
                cm.Parameters.AddWithValue("@CAL03", _cal03.Trim)
                cm.Parameters.AddWithValue("@CAL04", _cal04.Trim)
                cm.Parameters.AddWithValue("@CAL05", _cal05.Trim)
                cm.Parameters.AddWithValue("@CAL06", _cal06.Trim)
                cm.Parameters.AddWithValue("@CAL07", _cal07.Trim)
                cm.Parameters.AddWithValue("@CAL08", _cal08.Trim)
                cm.Parameters.AddWithValue("@CAL09", _cal09.Trim)
                cm.Parameters.AddWithValue("@CAL10", _cal10.Trim)
                cm.Parameters.AddWithValue("@CAL11", _cal11.Trim)
                cm.Parameters.AddWithValue("@CAL12", _cal12.Trim)
                cm.Parameters.AddWithValue("@CAL13", _cal13.Trim)
                cm.Parameters.AddWithValue("@CAL14", _cal14.Trim)
                cm.Parameters.AddWithValue("@CAL15", _cal15.Trim)
                cm.Parameters.AddWithValue("@CAL16", _cal16.Trim)
                cm.Parameters.AddWithValue("@CAL17", _cal17.Trim)
                cm.Parameters.AddWithValue("@CAL01_MODE", _cal01Mode.Trim)
                cm.Parameters.AddWithValue("@CAL02_MODE", _cal02Mode.Trim)
                cm.Parameters.AddWithValue("@CAL03_MODE", _cal03Mode.Trim)
                cm.Parameters.AddWithValue("@CAL04_MODE", _cal04Mode.Trim)
                cm.Parameters.AddWithValue("@CAL05_MODE", _cal05Mode.Trim)
                cm.Parameters.AddWithValue("@CAL06_MODE", _cal06Mode.Trim)
                cm.Parameters.AddWithValue("@CAL07_MODE", _cal07Mode.Trim)
                cm.Parameters.AddWithValue("@CAL08_MODE", _cal08Mode.Trim)
                cm.Parameters.AddWithValue("@CAL09_MODE", _cal09Mode.Trim)
                cm.Parameters.AddWithValue("@CAL10_MODE", _cal10Mode.Trim)
                cm.Parameters.AddWithValue("@CAL11_MODE", _cal11Mode.Trim)
                cm.Parameters.AddWithValue("@CAL12_MODE", _cal12Mode.Trim)
                cm.Parameters.AddWithValue("@CAL13_MODE", _cal13Mode.Trim)
                cm.Parameters.AddWithValue("@CAL14_MODE", _cal14Mode.Trim)
                cm.Parameters.AddWithValue("@CAL15_MODE", _cal15Mode.Trim)
                cm.Parameters.AddWithValue("@CAL16_MODE", _cal16Mode.Trim)
                cm.Parameters.AddWithValue("@CAL17_MODE", _cal17Mode.Trim)
                cm.Parameters.AddWithValue("@DIRECT_PRINT", _directPrint.Trim)
                cm.Parameters.AddWithValue("@EXP_VALUE", _expValue.Trim)
                cm.Parameters.AddWithValue("@INV_ADDR_CODE", _invAddrCode.Trim)
                cm.Parameters.AddWithValue("@LAT_VALUE", _latValue.Trim)
                cm.Parameters.AddWithValue("@LI_APPR_INV", _liApprInv.Trim)
                cm.Parameters.AddWithValue("@LI_COMMITMENT", _liCommitment.Trim)
                cm.Parameters.AddWithValue("@LI_INVENTORY", _liInventory.Trim)
                cm.Parameters.AddWithValue("@LINE_VALUE", _lineValue.Trim)
                cm.Parameters.AddWithValue("@MATCH_VALUE1", _matchValue1.Trim)
                cm.Parameters.AddWithValue("@MATCH_VALUE2", _matchValue2.Trim)
                cm.Parameters.AddWithValue("@MATCH_VALUE3", _matchValue3.Trim)
                cm.Parameters.AddWithValue("@MATCH_VALUE4", _matchValue4.Trim)
                cm.Parameters.AddWithValue("@ORD_INV_ENTRY", _ordInvEntry.Trim)
                cm.Parameters.AddWithValue("@ORD_RET", _ordRet.Trim)
                cm.Parameters.AddWithValue("@OVERRIDE_BPC", _overrideBpc.Trim)
                cm.Parameters.AddWithValue("@PO_FORMAT", _poFormat.Trim)
                cm.Parameters.AddWithValue("@PO_PREFIX", _poPrefix.Trim)
                cm.Parameters.AddWithValue("@SPLIT_VALUE", _splitValue.Trim)
                cm.Parameters.AddWithValue("@STD_VALUE", _stdValue.Trim)
                cm.Parameters.AddWithValue("@UPDATE_STOCK", _updateStock.Trim)
                cm.Parameters.AddWithValue("@DANAL_M0", _dAnalM0)
                cm.Parameters.AddWithValue("@DANAL_M1", _dAnalM1)
                cm.Parameters.AddWithValue("@DANAL_M2", _dAnalM2)
                cm.Parameters.AddWithValue("@DANAL_M3", _dAnalM3)
                cm.Parameters.AddWithValue("@DANAL_M4", _dAnalM4)
                cm.Parameters.AddWithValue("@DANAL_M5", _dAnalM5)
                cm.Parameters.AddWithValue("@DANAL_M6", _dAnalM6)
                cm.Parameters.AddWithValue("@DANAL_M7", _dAnalM7)
                cm.Parameters.AddWithValue("@DANAL_M8", _dAnalM8)
                cm.Parameters.AddWithValue("@DANAL_M9", _dAnalM9)
                cm.Parameters.AddWithValue("@HANAL_M0", _hAnalM0)
                cm.Parameters.AddWithValue("@HANAL_M1", _hAnalM1)
                cm.Parameters.AddWithValue("@HANAL_M2", _hAnalM2)
                cm.Parameters.AddWithValue("@HANAL_M3", _hAnalM3)
                cm.Parameters.AddWithValue("@HANAL_M4", _hAnalM4)
                cm.Parameters.AddWithValue("@HANAL_M5", _hAnalM5)
                cm.Parameters.AddWithValue("@HANAL_M6", _hAnalM6)
                cm.Parameters.AddWithValue("@HANAL_M7", _hAnalM7)
                cm.Parameters.AddWithValue("@HANAL_M8", _hAnalM8)
                cm.Parameters.AddWithValue("@HANAL_M9", _hAnalM9)
                cm.Parameters.AddWithValue("@DUE_DATE_PER_LINE", _dueDatePerLine)
                cm.Parameters.AddWithValue("@GRN", _grn)
                cm.Parameters.AddWithValue("@RECEIPT_PER_LINE", _receiptPerLine)
                cm.Parameters.AddWithValue("@AUDIT_DATE", _auditDate)
                cm.Parameters.AddWithValue("@MANUAL_REF", _manualRef)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_transType))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, _DTB, criteria.TransType)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
