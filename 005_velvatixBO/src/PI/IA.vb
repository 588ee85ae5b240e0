Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' A posted movement row (velvatix_PI_ME): the stock an item gained (positive Quantity) or lost
''' (negative) at one location, with its value. A posted transfer is two rows, the issue and the
''' receipt. Each row also keeps the item's standard, average and latest cost at posting, so the
''' movement can be valued at each. The inquiry screens amend rows in place (IAList), split them,
''' and show a total row (IsTotalLine) that is never saved.
''' </summary>
<Serializable()> _
Public Class IA
    Inherits BusinessBase(Of IA)
    Implements IDocLink

#Region " Business Properties "
    Private _DTB As String = String.Empty
    <NonSerialized()> Private _parent As IAList
    Private _isTotalLine As Boolean
    Private _received As Decimal
    Private _issued As Decimal
    Private _batchNo As Integer
    Private _lineNo As Integer
    Private _batchLine As Integer
    Private _mvmntLine As Integer
    Private _quantity As Decimal
    Private _cost As Decimal
    Private _mvmntValue As Decimal
    Private _stdCost As Decimal
    Private _aveCost As Decimal
    Private _latCost As Decimal
    Private _mvmntType As String = String.Empty
    Private _mvmntRef As String = String.Empty
    Private _mvmntDate As SmartDate
    Private _period As Integer
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _auditDate As SmartDate
    Private _recptRef As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _convCode As String = String.Empty
    Private _movDesc1 As String = String.Empty
    Private _movDesc2 As String = String.Empty
    Private _movDesc3 As String = String.Empty
    Private _movDesc4 As String = String.Empty
    Private _movDesc5 As String = String.Empty
    Private _movDate1 As SmartDate
    Private _movDate2 As SmartDate
    Private _movDate3 As SmartDate
    Private _movDate4 As SmartDate
    Private _movDate5 As SmartDate
    Private _docPref1 As String = String.Empty
    Private _docPref2 As String = String.Empty
    Private _docPref3 As String = String.Empty
    Private _docPref4 As String = String.Empty
    Private _docPref5 As String = String.Empty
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
    Private _val04 As Decimal
    Private _val05 As Decimal
    Private _amount As Decimal
    Private _convRate As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property BatchNo() As String
        Get
            Return _batchNo.ToString
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    ''' <summary>The number of the movement line the row was posted from, within its batch.</summary>
    Public ReadOnly Property BatchLine() As Integer
        Get
            Return _batchLine
        End Get
    End Property

    ''' <summary>The line number within the movement reference.</summary>
    Public ReadOnly Property MvmntLine() As Integer
        Get
            Return _mvmntLine
        End Get
    End Property

    Public ReadOnly Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
    End Property

    Public ReadOnly Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
    End Property

    Public Property MvmntDate() As String
        Get
            Return _mvmntDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntDate.Text.Equals(value) Then
                _mvmntDate.Text = value
                PropertyHasChanged("MvmntDate")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _period <> period Then
                _period = period
                PropertyHasChanged("Period")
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

    Public Property AuditDate() As String
        Get
            Return _auditDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _auditDate.Text.Equals(value) Then
                _auditDate.Text = value
                PropertyHasChanged("AuditDate")
            End If
        End Set
    End Property

    Public Property RecptRef() As String
        Get
            Return _recptRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _recptRef.Equals(value) Then
                _recptRef = value
                PropertyHasChanged("RecptRef")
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

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property MovDesc1() As String
        Get
            Return _movDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc1.Equals(value) Then
                _movDesc1 = value
                PropertyHasChanged("MovDesc1")
            End If
        End Set
    End Property

    Public Property MovDesc2() As String
        Get
            Return _movDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc2.Equals(value) Then
                _movDesc2 = value
                PropertyHasChanged("MovDesc2")
            End If
        End Set
    End Property

    Public Property MovDesc3() As String
        Get
            Return _movDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc3.Equals(value) Then
                _movDesc3 = value
                PropertyHasChanged("MovDesc3")
            End If
        End Set
    End Property

    Public Property MovDesc4() As String
        Get
            Return _movDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc4.Equals(value) Then
                _movDesc4 = value
                PropertyHasChanged("MovDesc4")
            End If
        End Set
    End Property

    Public Property MovDesc5() As String
        Get
            Return _movDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc5.Equals(value) Then
                _movDesc5 = value
                PropertyHasChanged("MovDesc5")
            End If
        End Set
    End Property

    Public Property MovDate1() As String
        Get
            Return _movDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate1.Text.Equals(value) Then
                _movDate1.Text = value
                PropertyHasChanged("MovDate1")
            End If
        End Set
    End Property

    Public Property MovDate2() As String
        Get
            Return _movDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate2.Text.Equals(value) Then
                _movDate2.Text = value
                PropertyHasChanged("MovDate2")
            End If
        End Set
    End Property

    Public Property MovDate3() As String
        Get
            Return _movDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate3.Text.Equals(value) Then
                _movDate3.Text = value
                PropertyHasChanged("MovDate3")
            End If
        End Set
    End Property

    Public Property MovDate4() As String
        Get
            Return _movDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate4.Text.Equals(value) Then
                _movDate4.Text = value
                PropertyHasChanged("MovDate4")
            End If
        End Set
    End Property

    Public Property MovDate5() As String
        Get
            Return _movDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate5.Text.Equals(value) Then
                _movDate5.Text = value
                PropertyHasChanged("MovDate5")
            End If
        End Set
    End Property

    Public Property DocPref1() As String
        Get
            Return _docPref1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref1.Equals(value) Then
                _docPref1 = value
                PropertyHasChanged("DocPref1")
            End If
        End Set
    End Property

    Public Property DocPref2() As String
        Get
            Return _docPref2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref2.Equals(value) Then
                _docPref2 = value
                PropertyHasChanged("DocPref2")
            End If
        End Set
    End Property

    Public Property DocPref3() As String
        Get
            Return _docPref3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref3.Equals(value) Then
                _docPref3 = value
                PropertyHasChanged("DocPref3")
            End If
        End Set
    End Property

    Public Property DocPref4() As String
        Get
            Return _docPref4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref4.Equals(value) Then
                _docPref4 = value
                PropertyHasChanged("DocPref4")
            End If
        End Set
    End Property

    Public Property DocPref5() As String
        Get
            Return _docPref5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref5.Equals(value) Then
                _docPref5 = value
                PropertyHasChanged("DocPref5")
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

    Public Property Val04() As Decimal
        Get
            Return _val04
        End Get
        Set(ByVal value As Decimal)
            If _val04 <> value Then
                _val04 = value
                PropertyHasChanged("Val04")
            End If
        End Set
    End Property

    Public Property Val05() As Decimal
        Get
            Return _val05
        End Get
        Set(ByVal value As Decimal)
            If _val05 <> value Then
                _val05 = value
                PropertyHasChanged("Val05")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
            End If
        End Set
    End Property

    ''' <summary>The signed quantity; a new quantity values the row at its cost.</summary>
    Public Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> value Then
                _quantity = value
                _mvmntValue = Math.Round(_quantity * _cost, 2)
                PropertyHasChanged("Quantity")
            End If
        End Set
    End Property

    ''' <summary>The quantity the location gained: the quantity of a receipt row, else 0.</summary>
    Public ReadOnly Property Received() As Decimal
        Get
            If _isTotalLine Then Return _received
            Return Math.Max(_quantity, 0D)
        End Get
    End Property

    ''' <summary>The quantity the location lost, without sign: that of an issue row, else 0.</summary>
    Public ReadOnly Property Issued() As Decimal
        Get
            If _isTotalLine Then Return _issued
            Return Math.Max(-_quantity, 0D)
        End Get
    End Property

    ''' <summary>The cost of one unit; a new cost values the row again.</summary>
    Public Property Cost() As Decimal
        Get
            Return _cost
        End Get
        Set(ByVal value As Decimal)
            If _cost <> value Then
                _cost = value
                _mvmntValue = Math.Round(_quantity * _cost, 2)
                PropertyHasChanged("Cost")
            End If
        End Set
    End Property

    ''' <summary>The signed value of the row; a new value sets the cost of one unit.</summary>
    Public Property MvmntValue() As Decimal
        Get
            Return _mvmntValue
        End Get
        Set(ByVal value As Decimal)
            If _mvmntValue <> value Then
                _mvmntValue = value
                If _quantity <> 0 Then _cost = _mvmntValue / _quantity
                PropertyHasChanged("MvmntValue")
            End If
        End Set
    End Property

    Public Property StdCost() As Decimal
        Get
            Return _stdCost
        End Get
        Set(ByVal value As Decimal)
            If _stdCost <> value Then
                _stdCost = value
                PropertyHasChanged("StdCost")
            End If
        End Set
    End Property

    ''' <summary>The row valued at the standard cost; a new value sets that cost.</summary>
    Public Property StdValue() As Decimal
        Get
            Return Math.Round(_quantity * _stdCost, 2)
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> 0 Then StdCost = value / _quantity
        End Set
    End Property

    Public Property AveCost() As Decimal
        Get
            Return _aveCost
        End Get
        Set(ByVal value As Decimal)
            If _aveCost <> value Then
                _aveCost = value
                PropertyHasChanged("AveCost")
            End If
        End Set
    End Property

    ''' <summary>The row valued at the average cost; a new value sets that cost.</summary>
    Public Property AveValue() As Decimal
        Get
            Return Math.Round(_quantity * _aveCost, 2)
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> 0 Then AveCost = value / _quantity
        End Set
    End Property

    Public Property LatCost() As Decimal
        Get
            Return _latCost
        End Get
        Set(ByVal value As Decimal)
            If _latCost <> value Then
                _latCost = value
                PropertyHasChanged("LatCost")
            End If
        End Set
    End Property

    ''' <summary>The row valued at the latest cost; a new value sets that cost.</summary>
    Public Property LatValue() As Decimal
        Get
            Return Math.Round(_quantity * _latCost, 2)
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> 0 Then LatCost = value / _quantity
        End Set
    End Property

    ''' <summary>The item's description.</summary>
    Public ReadOnly Property Descriptn() As String
        Get
            If _isTotalLine Then Return String.Empty
            Return IRInfoList.GetDescription(_itemCode)
        End Get
    End Property

    ''' <summary>The total row that IAList.AddTotalLine adds: shown, never saved.</summary>
    Public ReadOnly Property IsTotalLine() As Boolean
        Get
            Return _isTotalLine
        End Get
    End Property

    ''' <summary>The definition of the row's movement type (an empty one for a type not on file).</summary>
    Public ReadOnly Property MvmntTypeInfo() As MDInfo
        Get
            Return MDInfoList.GetMDinfo(_mvmntType)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _batchNo, _lineNo)
    End Function
#End Region

#Region " Validation Rules "
    ''' <summary>
    ''' The rules of an amended row. A fetched row is not checked as a whole, so rows posted in
    ''' periods closed since stay valid until one of their values is changed.
    ''' </summary>
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf IRInfoList.ContainsLiveItem, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Location")
        ValidationRules.AddRule(AddressOf LOInfoList.ContainsLiveLocation, "Location")
        ValidationRules.AddRule(AddressOf MovementRules.OpenPeriod, "Period")
        ValidationRules.AddRule(AddressOf MovementRules.OpenDate, "MvmntDate")
        MovementRules.AddAnalysisRules(ValidationRules)
    End Sub
#End Region

#Region " Split "
    ''' <summary>
    ''' Splits the row in two: this row keeps quantity (without sign; the row's sign stays) and a
    ''' new row right after it takes the rest, at the same cost. The two rows add up to the
    ''' quantity and the value of the row before the split. The split is saved with the list.
    ''' </summary>
    Public Sub Split(ByVal quantity As Decimal)
        Dim whole As Decimal = Math.Abs(_quantity)
        If _isTotalLine OrElse _parent Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Only a movement row of a list can be split"))
        If quantity <= 0 OrElse quantity >= whole Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The split quantity lies between 0 and {0}"), whole)
        End If
        Dim sign As Integer = Math.Sign(_quantity)
        Dim wholeValue As Decimal = _mvmntValue
        Dim rest As IA = Clone()
        rest._lineNo = 0
        rest.MarkNew()
        Me.Quantity = sign * quantity
        rest._quantity = sign * (whole - quantity)
        rest._mvmntValue = wholeValue - _mvmntValue
        _parent.Insert(_parent.IndexOf(Me) + 1, rest)
    End Sub

    ''' <summary>
    ''' The row that undoes this one: a new row of the batch, every quantity and value with the
    ''' opposite sign, at the same costs.
    ''' </summary>
    Friend Function Reversal(ByVal batchNo As Integer, ByVal lineNo As Integer, ByVal mvmntLine As Integer) As IA
        Dim row As IA = Clone()
        row._batchNo = batchNo
        row._lineNo = lineNo
        row._mvmntLine = mvmntLine
        row._quantity = -_quantity
        row._mvmntValue = -_mvmntValue
        row._amount = -_amount
        row._val04 = -_val04
        row._val05 = -_val05
        row.MarkNew()
        Return row
    End Function
#End Region

#Region " IDocLink "
    ''' <summary>Documents are attached to the movement reference: "type#reference", as MLine.</summary>
    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        Return String.Format("{0}#{1}", Get_TransType(), _mvmntRef)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return _mvmntType
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Friend Sub SetParent(ByVal list As IAList)
        _parent = list
    End Sub

    ''' <summary>
    ''' The rows a movement line posts: one at its location with the sign of its type, and, for a
    ''' transfer, the receipt at ToLocation with the ToAnalM codes. A line taking stock away with
    ''' no cost is valued at the average cost of the item at its location; the receipt of a
    ''' transfer takes the cost of its issue. rowsBefore rows of the batch come before them.
    ''' </summary>
    Friend Shared Function NewIA(ByVal movement As M, ByVal line As MLine, ByVal batchNo As Integer, ByVal rowsBefore As Integer, ByVal mvmntLine As Integer) As List(Of IA)
        Dim info As MDInfo = line.MvmntTypeInfo
        Dim rows As New List(Of IA)
        Dim row As IA = FromLine(movement, line, batchNo, rowsBefore + 1, mvmntLine, line.Location)
        If info.Sign > 0 Then
            row._cost = line.Cost
            row._mvmntValue = line.TxnAmount
        Else
            row._cost = If(line.Cost <> 0, line.Cost, row._aveCost)
            row._mvmntValue = -If(line.Cost <> 0, line.TxnAmount, Math.Round(line.Quantity * row._cost, 2))
        End If
        row._quantity = info.Sign * line.Quantity
        rows.Add(row)
        If info.Rit = "T" Then
            Dim receipt As IA = FromLine(movement, line, batchNo, rowsBefore + 2, mvmntLine, line.ToLocation)
            receipt._quantity = line.Quantity
            receipt._cost = row._cost
            receipt._mvmntValue = -row._mvmntValue
            For i As Integer = 0 To 9
                CallByName(receipt, "AnalM" & i, CallType.Let, CallByName(line, "ToAnalM" & i, CallType.Get))
            Next
            rows.Add(receipt)
        End If
        Return rows
    End Function

    Private Shared Function FromLine(ByVal movement As M, ByVal line As MLine, ByVal batchNo As Integer, ByVal lineNo As Integer, ByVal mvmntLine As Integer, ByVal location As String) As IA
        Dim row As New IA
        row._batchNo = batchNo
        row._lineNo = lineNo
        row._batchLine = line.BatchLine
        row._mvmntLine = mvmntLine
        row._mvmntType = line.MvmntType
        row._mvmntRef = line.MvmntRef
        row._mvmntDate.Text = line.MvmntDate
        row._period = New SmartPeriod(line.Period).DBValue
        row._itemCode = line.ItemCode
        row._location = location
        row._auditDate.Text = line.AuditDate
        row._recptRef = line.RecptRef
        row._accntCode = line.AccntCode
        row._assetCode = line.AssetCode
        row._convCode = line.ConvCode
        row._convRate = line.ConvRate
        row._amount = line.Amount
        row._val04 = line.Val04
        row._val05 = line.Val05
        row._movDesc1 = If(line.MovDesc1.Length > 0, line.MovDesc1, movement.MovDesc1)
        row._movDesc2 = movement.MovDesc2
        row._movDesc3 = movement.MovDesc3
        row._movDesc4 = movement.MovDesc4
        row._movDate1.Text = movement.MovDate1
        row._movDate2.Text = movement.MovDate2
        row._movDate3.Text = movement.MovDate3
        row._movDate4.Text = movement.MovDate4
        row._docPref1 = movement.DocPref1
        row._docPref2 = movement.DocPref2
        row._docPref3 = movement.DocPref3
        row._docPref4 = movement.DocPref4
        row._analM0 = line.AnalM0
        row._analM1 = line.AnalM1
        row._analM2 = line.AnalM2
        row._analM3 = line.AnalM3
        row._analM4 = line.AnalM4
        row._analM5 = line.AnalM5
        row._analM6 = line.AnalM6
        row._analM7 = line.AnalM7
        row._analM8 = line.AnalM8
        row._analM9 = line.AnalM9
        Dim item As IRInfo = Nothing
        If IRInfoList.ContainsCode(line.ItemCode, item) Then row._stdCost = item.StdCost
        Dim balance As IB = IB.GetIB(line.ItemCode, location)
        row._aveCost = balance.AveCost
        row._latCost = balance.LatCost
        Return row
    End Function

    ''' <summary>The total row of a list: quantities and values added up, nothing else.</summary>
    Friend Shared Function NewTotalLine(ByVal rows As IEnumerable(Of IA)) As IA
        Dim total As New IA
        total._isTotalLine = True
        For Each row As IA In rows
            total._quantity += row._quantity
            total._received += row.Received
            total._issued += row.Issued
            total._mvmntValue += row._mvmntValue
        Next
        total.MarkOld()
        Return total
    End Function

    Friend Shared Function GetIA(ByVal dr As SafeDataReader) As IA
        Dim row As New IA
        row.Fetch(dr)
        Return row
    End Function
#End Region

#Region " Data Access "
    Private Sub Fetch(ByVal dr As SafeDataReader)
        _batchNo = dr.GetInt32("BATCH_NO")
        _lineNo = dr.GetInt32("LINE_NO")
        _batchLine = dr.GetInt32("BATCH_LINE")
        _mvmntLine = dr.GetInt32("MVMNT_LINE")
        _mvmntType = dr.GetString("MVMNT_TYPE").Trim
        _mvmntRef = dr.GetString("MVMNT_REF").Trim
        _mvmntDate.Text = dr.GetString("MVMNT_DATE")
        _period = dr.GetInt32("PERIOD")
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _location = dr.GetString("LOCATION").Trim
        _auditDate.Text = dr.GetString("AUDIT_DATE")
        _recptRef = dr.GetString("RECPT_REF").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _convCode = dr.GetString("CONV_CODE").Trim
        _movDesc1 = dr.GetString("MOV_DESC1").Trim
        _movDesc2 = dr.GetString("MOV_DESC2").Trim
        _movDesc3 = dr.GetString("MOV_DESC3").Trim
        _movDesc4 = dr.GetString("MOV_DESC4").Trim
        _movDesc5 = dr.GetString("MOV_DESC5").Trim
        _movDate1.Text = dr.GetString("MOV_DATE1")
        _movDate2.Text = dr.GetString("MOV_DATE2")
        _movDate3.Text = dr.GetString("MOV_DATE3")
        _movDate4.Text = dr.GetString("MOV_DATE4")
        _movDate5.Text = dr.GetString("MOV_DATE5")
        _docPref1 = dr.GetString("DOC_PREF1").Trim
        _docPref2 = dr.GetString("DOC_PREF2").Trim
        _docPref3 = dr.GetString("DOC_PREF3").Trim
        _docPref4 = dr.GetString("DOC_PREF4").Trim
        _docPref5 = dr.GetString("DOC_PREF5").Trim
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
        _val04 = dr.GetDecimal("VAL04")
        _val05 = dr.GetDecimal("VAL05")
        _amount = dr.GetDecimal("AMOUNT")
        _convRate = dr.GetDecimal("CONV_RATE")
        _quantity = dr.GetDecimal("QUANTITY")
        _cost = dr.GetDecimal("COST")
        _mvmntValue = dr.GetDecimal("MVMNT_VALUE")
        _stdCost = dr.GetDecimal("STD_COST")
        _aveCost = dr.GetDecimal("AVE_COST")
        _latCost = dr.GetDecimal("LAT_COST")
        MarkOld()
    End Sub

    ''' <summary>A new row is numbered after the last row of its batch.</summary>
    Friend Sub Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COALESCE(MAX(LINE_NO), 0) + 1 FROM velvatix_PI_ME WHERE DTB=@DTB AND BATCH_NO=@BATCH_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", _batchNo)
                If _lineNo = 0 Then _lineNo = Convert.ToInt32(cm.ExecuteScalar())
            End Using
        End Using
        Update()
    End Sub

    Friend Sub Update()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_IA_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", _batchNo)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@BATCH_LINE", _batchLine)
                cm.Parameters.AddWithValue("@MVMNT_LINE", _mvmntLine)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", _mvmntType.Trim)
                cm.Parameters.AddWithValue("@MVMNT_REF", _mvmntRef.Trim)
                cm.Parameters.AddWithValue("@MVMNT_DATE", _mvmntDate.DBValue)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@AUDIT_DATE", _auditDate.DBValue)
                cm.Parameters.AddWithValue("@RECPT_REF", _recptRef.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC1", _movDesc1.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC2", _movDesc2.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC3", _movDesc3.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC4", _movDesc4.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC5", _movDesc5.Trim)
                cm.Parameters.AddWithValue("@MOV_DATE1", _movDate1.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE2", _movDate2.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE3", _movDate3.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE4", _movDate4.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE5", _movDate5.DBValue)
                cm.Parameters.AddWithValue("@DOC_PREF1", _docPref1.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF2", _docPref2.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF3", _docPref3.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF4", _docPref4.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF5", _docPref5.Trim)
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
                cm.Parameters.AddWithValue("@VAL04", _val04)
                cm.Parameters.AddWithValue("@VAL05", _val05)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@QUANTITY", _quantity)
                cm.Parameters.AddWithValue("@COST", _cost)
                cm.Parameters.AddWithValue("@MVMNT_VALUE", _mvmntValue)
                cm.Parameters.AddWithValue("@STD_COST", _stdCost)
                cm.Parameters.AddWithValue("@AVE_COST", _aveCost)
                cm.Parameters.AddWithValue("@LAT_COST", _latCost)
                cm.ExecuteNonQuery()
            End Using
        End Using
        MarkOld()
    End Sub

    Friend Sub DeleteRow()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PI_ME WHERE DTB=@DTB AND BATCH_NO=@BATCH_NO AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", _batchNo)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
