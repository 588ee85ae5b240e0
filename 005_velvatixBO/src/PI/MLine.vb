Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' One line of a movement (M) being entered: an item, a location and a quantity, with its cost.
''' The quantity is entered without sign; the movement type gives it (SQuantity): a receipt (R)
''' adds it to the location, an issue (I) takes it away, and a transfer (T) moves it from the
''' location to ToLocation. Line values are in the entity's currency (TxnAmount = Quantity x
''' Cost); on a multi-currency movement Amount in ConvCode times ConvRate gives TxnAmount.
''' </summary>
<Serializable()> _
Public Class MLine
    Inherits BusinessBase(Of MLine)
    Implements IDocLink

#Region " Business Properties "
    Private _DTB As String = String.Empty
    <NonSerialized()> Private _parent As MLines
    Private _batchLine As Integer
    Private _quantity As Decimal
    Private _cost As Decimal
    Private _txnAmount As Decimal
    Private _amount As Decimal
    Private _convRate As Decimal
    Private _mvmntType As String = String.Empty
    Private _mvmntRef As String = String.Empty
    Private _mvmntDate As SmartDate
    Private _period As Integer
    Private _auditDate As SmartDate
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _toLocation As String = String.Empty
    Private _val04 As Decimal
    Private _val05 As Decimal
    Private _convCode As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _recptRef As String = String.Empty
    Private _movDesc1 As String = String.Empty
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
    Private _toAnalM0 As String = String.Empty
    Private _toAnalM1 As String = String.Empty
    Private _toAnalM2 As String = String.Empty
    Private _toAnalM3 As String = String.Empty
    Private _toAnalM4 As String = String.Empty
    Private _toAnalM5 As String = String.Empty
    Private _toAnalM6 As String = String.Empty
    Private _toAnalM7 As String = String.Empty
    Private _toAnalM8 As String = String.Empty
    Private _toAnalM9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property BatchLine() As Integer
        Get
            Return _batchLine
        End Get
    End Property

    Public Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntType.Equals(value) Then
                _mvmntType = value
                PropertyHasChanged("MvmntType")
            End If
        End Set
    End Property

    Public Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntRef.Equals(value) Then
                _mvmntRef = value
                PropertyHasChanged("MvmntRef")
            End If
        End Set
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

    Public Property ToLocation() As String
        Get
            Return _toLocation
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toLocation.Equals(value) Then
                _toLocation = value
                PropertyHasChanged("ToLocation")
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

    Public Property ToAnalM0() As String
        Get
            Return _toAnalM0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM0.Equals(value) Then
                _toAnalM0 = value
                PropertyHasChanged("ToAnalM0")
            End If
        End Set
    End Property

    Public Property ToAnalM1() As String
        Get
            Return _toAnalM1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM1.Equals(value) Then
                _toAnalM1 = value
                PropertyHasChanged("ToAnalM1")
            End If
        End Set
    End Property

    Public Property ToAnalM2() As String
        Get
            Return _toAnalM2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM2.Equals(value) Then
                _toAnalM2 = value
                PropertyHasChanged("ToAnalM2")
            End If
        End Set
    End Property

    Public Property ToAnalM3() As String
        Get
            Return _toAnalM3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM3.Equals(value) Then
                _toAnalM3 = value
                PropertyHasChanged("ToAnalM3")
            End If
        End Set
    End Property

    Public Property ToAnalM4() As String
        Get
            Return _toAnalM4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM4.Equals(value) Then
                _toAnalM4 = value
                PropertyHasChanged("ToAnalM4")
            End If
        End Set
    End Property

    Public Property ToAnalM5() As String
        Get
            Return _toAnalM5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM5.Equals(value) Then
                _toAnalM5 = value
                PropertyHasChanged("ToAnalM5")
            End If
        End Set
    End Property

    Public Property ToAnalM6() As String
        Get
            Return _toAnalM6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM6.Equals(value) Then
                _toAnalM6 = value
                PropertyHasChanged("ToAnalM6")
            End If
        End Set
    End Property

    Public Property ToAnalM7() As String
        Get
            Return _toAnalM7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM7.Equals(value) Then
                _toAnalM7 = value
                PropertyHasChanged("ToAnalM7")
            End If
        End Set
    End Property

    Public Property ToAnalM8() As String
        Get
            Return _toAnalM8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM8.Equals(value) Then
                _toAnalM8 = value
                PropertyHasChanged("ToAnalM8")
            End If
        End Set
    End Property

    Public Property ToAnalM9() As String
        Get
            Return _toAnalM9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM9.Equals(value) Then
                _toAnalM9 = value
                PropertyHasChanged("ToAnalM9")
            End If
        End Set
    End Property

    ''' <summary>The quantity as entered, without sign; a new quantity values the line at its cost.</summary>
    Public Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> value Then
                _quantity = value
                _txnAmount = Math.Round(_quantity * _cost, 2)
                PropertyHasChanged("Quantity")
            End If
        End Set
    End Property

    ''' <summary>The quantity with the sign of the movement type: negative for issues and transfers.</summary>
    Public ReadOnly Property SQuantity() As Decimal
        Get
            Return MvmntTypeInfo.Sign * _quantity
        End Get
    End Property

    ''' <summary>The cost of one unit; a new cost values the line again.</summary>
    Public Property Cost() As Decimal
        Get
            Return _cost
        End Get
        Set(ByVal value As Decimal)
            If _cost <> value Then
                _cost = value
                _txnAmount = Math.Round(_quantity * _cost, 2)
                PropertyHasChanged("Cost")
            End If
        End Set
    End Property

    ''' <summary>The cost as the entry box shows and takes it; text that is no number is 0.</summary>
    Public Property CostStr() As String
        Get
            Return _cost.ToString()
        End Get
        Set(ByVal value As String)
            Cost = If(value, String.Empty).Trim.ToDecimal
        End Set
    End Property

    ''' <summary>The line value; a new value sets the cost of one unit when there is a quantity.</summary>
    Public Property TxnAmount() As Decimal
        Get
            Return _txnAmount
        End Get
        Set(ByVal value As Decimal)
            If _txnAmount <> value Then
                _txnAmount = value
                If _quantity <> 0 Then _cost = _txnAmount / _quantity
                PropertyHasChanged("TxnAmount")
            End If
        End Set
    End Property

    ''' <summary>The line value, the column the movement preview sums.</summary>
    Public ReadOnly Property Value1() As Decimal
        Get
            Return _txnAmount
        End Get
    End Property

    ''' <summary>The line value in the movement's currency (ConvCode).</summary>
    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                ValueFromAmount()
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    ''' <summary>Units of the entity's currency for one unit of ConvCode.</summary>
    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                ValueFromAmount()
                PropertyHasChanged("ConvRate")
            End If
        End Set
    End Property

    Private Sub ValueFromAmount()
        If _convRate = 0 Then Return
        _txnAmount = Math.Round(_amount * _convRate, 2)
        If _quantity <> 0 Then _cost = _txnAmount / _quantity
    End Sub

    ''' <summary>The physical balance of the item at the location as stored now.</summary>
    Public ReadOnly Property ItemBalance() As Decimal
        Get
            Return IBDynamicInfo.GetIBDynamicInfo(_itemCode, _location, False).Physical
        End Get
    End Property

    ''' <summary>The definition of the line's movement type (an empty one for a type not on file).</summary>
    Public ReadOnly Property MvmntTypeInfo() As MDInfo
        Get
            Return MDInfoList.GetMDinfo(_mvmntType)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _mvmntRef, _batchLine)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MvmntType")
        ValidationRules.AddRule(AddressOf MDInfoList.ContainsMovementType, "MvmntType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf IRInfoList.ContainsLiveItem, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Location")
        ValidationRules.AddRule(AddressOf LOInfoList.ContainsLiveLocation, "Location")
        ValidationRules.AddRule(AddressOf TransferDestination, "ToLocation")
        ValidationRules.AddRule(AddressOf QuantityAsAllowed, "Quantity")
        ValidationRules.AddRule(AddressOf MovementRules.OpenPeriod, "Period")
        ValidationRules.AddRule(AddressOf MovementRules.OpenDate, "MvmntDate")
        MovementRules.AddAnalysisRules(ValidationRules)
        ValidationRules.AddDependantProperty("MvmntType", "ToLocation")
        ValidationRules.AddDependantProperty("Location", "ToLocation")
        ValidationRules.AddDependantProperty("ItemCode", "Quantity")
    End Sub

    ''' <summary>
    ''' A transfer (movement type T) names the location it moves to: one on file, and another than
    ''' the one it moves from. Other movements leave ToLocation unchecked.
    ''' </summary>
    Private Shared Function TransferDestination(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim line As MLine = CType(target, MLine)
        If line.MvmntTypeInfo.Rit <> "T" Then Return True
        If line._toLocation.Length = 0 Then
            e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), SatResourceProxy.ResStr("ToLocation"))
            Return False
        End If
        If line._toLocation.Equals(line._location) Then
            e.Description = SatResourceProxy.ResStr("A transfer moves stock to another location")
            Return False
        End If
        Return LOInfoList.ContainsLiveLocation(target, e)
    End Function

    ''' <summary>
    ''' The quantity is not below zero (the movement type gives the sign), and it is a whole number
    ''' when the inventory settings ask for whole quantities (BD.IntegerQty) or the item is kept
    ''' in whole units (IR.WholeUnit).
    ''' </summary>
    Private Shared Function QuantityAsAllowed(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim line As MLine = CType(target, MLine)
        If line._quantity < 0 Then
            e.Description = SatResourceProxy.ResStr("The quantity is entered without sign; the movement type gives it")
            Return False
        End If
        If line._quantity = Decimal.Truncate(line._quantity) Then Return True
        Dim item As IRInfo = Nothing
        If BDInfo.GetBDInfo.IntegerQty OrElse (IRInfoList.ContainsCode(line._itemCode, item) AndAlso item.WholeUnit) Then
            e.Description = SatResourceProxy.ResStr("The quantity must be a whole number")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Whether a user may go on with a quantity larger than the stock: only while the inventory
    ''' settings do not lock balances (BD.LockBalance).
    ''' </summary>
    Public Shared ReadOnly Property CanOverrideInsufficientStock() As Boolean
        Get
            Return Not BDInfo.GetBDInfo.LockBalance
        End Get
    End Property

    ''' <summary>
    ''' A line that takes stock away from its location (an issue or a transfer of a type that
    ''' changes the physical balance) takes no more than the physical balance there. When it does,
    ''' msg tells the item, location, balance and quantity, and the answer is False.
    ''' </summary>
    Public Function IsQuantityValid(ByRef msg As String) As Boolean
        Dim info As MDInfo = MvmntTypeInfo
        If Not info.PhBalance OrElse info.Sign > 0 Then Return True
        Dim balance As Decimal = ItemBalance
        If _quantity <= balance Then Return True
        msg = InsufficientStock(_itemCode, _location, balance, _quantity)
        Return False
    End Function

    Friend Shared Function InsufficientStock(ByVal itemCode As String, ByVal location As String, ByVal balance As Decimal, ByVal quantity As Decimal) As String
        Return String.Format(SatResourceProxy.ResStr("Insufficient stock of {0} at {1}: {2} on hand, {3} asked for"), itemCode, location, balance, quantity)
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' A new line of the movement, numbered after its last line. It takes the movement's type,
    ''' reference, date, period, currency, description and analysis; the location, destination and
    ''' the date and period come from the line entered before (PrevLine) when there is one.
    ''' </summary>
    Friend Shared Function NewMLine(ByVal movement As M, ByVal lines As MLines) As MLine
        Dim line As New MLine
        line._parent = lines
        line._batchLine = If(lines.Count = 0, 1, lines.Max(Function(l) l._batchLine) + 1)
        line._mvmntType = movement.MvmntType
        line._mvmntRef = movement.MvmntRef
        line._mvmntDate.Text = movement.MvmntDate
        line._period = New SmartPeriod(movement.Period).DBValue
        line._convCode = movement.ConvCode
        line._movDesc1 = movement.MovDesc1
        For i As Integer = 0 To 9
            CallByName(line, "AnalM" & i, CallType.Let, CallByName(movement, "AnalM" & i, CallType.Get))
        Next
        Dim previous As MLine = lines.PrevLine
        If previous IsNot Nothing Then
            line._location = previous._location
            line._toLocation = previous._toLocation
            line._mvmntDate = previous._mvmntDate
            line._period = previous._period
        End If
        line.ValidationRules.CheckRules()
        Return line
    End Function

    ''' <summary>
    ''' A copy of this line added to its movement right after it, numbered after the last line.
    ''' </summary>
    Public Function CloneLine() As MLine
        Dim copy As MLine = Clone()
        copy._parent = _parent
        copy._batchLine = _parent.Max(Function(l) l._batchLine) + 1
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        _parent.Insert(_parent.IndexOf(Me) + 1, copy)
        Return copy
    End Function

    Friend Sub SetParent(ByVal lines As MLines)
        _parent = lines
    End Sub

    ''' <summary>
    ''' A copy of the line for another item, quantity and cost, numbered after the last line of
    ''' lines; an empty location keeps the line's own.
    ''' </summary>
    Friend Function CopyFor(ByVal lines As MLines, ByVal itemCode As String, ByVal quantity As Decimal, ByVal location As String, ByVal cost As Decimal) As MLine
        Dim copy As MLine = Clone()
        copy._parent = lines
        copy._batchLine = lines.Count + 1
        copy._itemCode = itemCode
        copy._quantity = quantity
        copy._cost = cost
        copy._txnAmount = Math.Round(quantity * cost, 2)
        If Not String.IsNullOrEmpty(location) Then copy._location = location
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Friend Sub MarkSaved()
        MarkOld()
    End Sub
#End Region

#Region " IDocLink "
    ''' <summary>Documents are attached to the movement reference: "type#reference".</summary>
    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        Return String.Format("{0}#{1}", Get_TransType(), _mvmntRef)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return _mvmntType
    End Function
#End Region

#Region " Data Access "
    ''' <summary>A held line as MHL stores it.</summary>
    Friend Shared Function GetMLine(ByVal dr As SafeDataReader, ByVal lines As MLines) As MLine
        Dim line As New MLine
        line._parent = lines
        line.Fetch(dr)
        Return line
    End Function

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _batchLine = dr.GetInt32("BATCH_LINE")
        _mvmntType = dr.GetString("MVMNT_TYPE").Trim
        _mvmntRef = dr.GetString("MVMNT_REF").Trim
        _mvmntDate.Text = dr.GetString("MVMNT_DATE")
        _period = dr.GetInt32("PERIOD")
        _auditDate.Text = dr.GetString("AUDIT_DATE")
        _itemCode = dr.GetString("ITEM_CODE").Trim
        _location = dr.GetString("LOCATION").Trim
        _toLocation = dr.GetString("TO_LOCATION").Trim
        _val04 = dr.GetDecimal("VAL04")
        _val05 = dr.GetDecimal("VAL05")
        _convCode = dr.GetString("CONV_CODE").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _recptRef = dr.GetString("RECPT_REF").Trim
        _movDesc1 = dr.GetString("MOV_DESC1").Trim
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
        _toAnalM0 = dr.GetString("TO_ANAL_M0").Trim
        _toAnalM1 = dr.GetString("TO_ANAL_M1").Trim
        _toAnalM2 = dr.GetString("TO_ANAL_M2").Trim
        _toAnalM3 = dr.GetString("TO_ANAL_M3").Trim
        _toAnalM4 = dr.GetString("TO_ANAL_M4").Trim
        _toAnalM5 = dr.GetString("TO_ANAL_M5").Trim
        _toAnalM6 = dr.GetString("TO_ANAL_M6").Trim
        _toAnalM7 = dr.GetString("TO_ANAL_M7").Trim
        _toAnalM8 = dr.GetString("TO_ANAL_M8").Trim
        _toAnalM9 = dr.GetString("TO_ANAL_M9").Trim
        _quantity = dr.GetDecimal("QUANTITY")
        _cost = dr.GetDecimal("COST")
        _txnAmount = dr.GetDecimal("TXN_AMOUNT")
        _amount = dr.GetDecimal("AMOUNT")
        _convRate = dr.GetDecimal("CONV_RATE")
        MarkOld()
    End Sub

    ''' <summary>
    ''' Checks every rule of a fetched line. The rules read the cached item, location and type
    ''' lists, which may load from the database, so this runs once the line's reader is closed.
    ''' </summary>
    Friend Sub CheckRules()
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>Writes the line as a held line of batch batchNo (velvatix_MLine_InsertUpdate).</summary>
    Friend Sub Hold(ByVal batchNo As Integer)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_MLine_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", batchNo)
                cm.Parameters.AddWithValue("@BATCH_LINE", _batchLine)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", _mvmntType.Trim)
                cm.Parameters.AddWithValue("@MVMNT_REF", _mvmntRef.Trim)
                cm.Parameters.AddWithValue("@MVMNT_DATE", _mvmntDate.DBValue)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@AUDIT_DATE", _auditDate.DBValue)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@TO_LOCATION", _toLocation.Trim)
                cm.Parameters.AddWithValue("@VAL04", _val04)
                cm.Parameters.AddWithValue("@VAL05", _val05)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@RECPT_REF", _recptRef.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC1", _movDesc1.Trim)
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
                cm.Parameters.AddWithValue("@TO_ANAL_M0", _toAnalM0.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M1", _toAnalM1.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M2", _toAnalM2.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M3", _toAnalM3.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M4", _toAnalM4.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M5", _toAnalM5.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M6", _toAnalM6.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M7", _toAnalM7.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M8", _toAnalM8.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M9", _toAnalM9.Trim)
                cm.Parameters.AddWithValue("@QUANTITY", _quantity)
                cm.Parameters.AddWithValue("@COST", _cost)
                cm.Parameters.AddWithValue("@TXN_AMOUNT", _txnAmount)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
