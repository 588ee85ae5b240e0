Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' A line of a sales order (SOH, by TransRef): the item and location, quantities, unit price,
''' the values its sales definition calculates (Value1..20), analysis and delivery details.
''' </summary>
<Serializable()> _
Public Class SOD
    Inherits Csla.BusinessBase(Of SOD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _transRef As String = String.Empty
    Private _transLine As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _saleQty As Decimal
    Private _stkQty As Decimal
    Private _unitSale As Decimal
    Private _convCode As String = String.Empty
    Private _delDate As SmartDate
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
    Private _value18 As Decimal
    Private _value19 As Decimal
    Private _value20 As Decimal
    Private _dNoteNo As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _assetInd As String = String.Empty
    Private _movementValue As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransRef() As String
        Get
            Return _transRef
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransLine() As String
        Get
            Return _transLine
        End Get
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

    Public Property SaleQty() As Decimal
        Get
            Return _saleQty
        End Get
        Set(ByVal value As Decimal)
            If _saleQty <> value Then
                _saleQty = value
                PropertyHasChanged("SaleQty")
            End If
        End Set
    End Property

    Public Property StkQty() As Decimal
        Get
            Return _stkQty
        End Get
        Set(ByVal value As Decimal)
            If _stkQty <> value Then
                _stkQty = value
                PropertyHasChanged("StkQty")
            End If
        End Set
    End Property

    Public Property UnitSale() As Decimal
        Get
            Return _unitSale
        End Get
        Set(ByVal value As Decimal)
            If _unitSale <> value Then
                _unitSale = value
                PropertyHasChanged("UnitSale")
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

    Public Property DelDate() As String
        Get
            Return _delDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _delDate.Text.Equals(value) Then
                _delDate.Text = value
                PropertyHasChanged("DelDate")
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

    Public Property Value18() As Decimal
        Get
            Return _value18
        End Get
        Set(ByVal value As Decimal)
            If _value18 <> value Then
                _value18 = value
                PropertyHasChanged("Value18")
            End If
        End Set
    End Property

    Public Property Value19() As Decimal
        Get
            Return _value19
        End Get
        Set(ByVal value As Decimal)
            If _value19 <> value Then
                _value19 = value
                PropertyHasChanged("Value19")
            End If
        End Set
    End Property

    Public Property Value20() As Decimal
        Get
            Return _value20
        End Get
        Set(ByVal value As Decimal)
            If _value20 <> value Then
                _value20 = value
                PropertyHasChanged("Value20")
            End If
        End Set
    End Property

    Public Property DNoteNo() As String
        Get
            Return _dNoteNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dNoteNo.Equals(value) Then
                _dNoteNo = value
                PropertyHasChanged("DNoteNo")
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

    Public Property AssetInd() As String
        Get
            Return _assetInd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetInd.Equals(value) Then
                _assetInd = value
                PropertyHasChanged("AssetInd")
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
        Return _transRef & ":" & _transLine
    End Function

    <NonSerialized()> Private _header As SOHInfo

    ''' <summary>The order the line belongs to (read when first asked for).</summary>
    Public Function GetOrderHeader() As SOHInfo
        If _header Is Nothing OrElse _header.TransRef <> _transRef Then _header = SOHInfoList.GetSOHInfo_Direct(_transRef)
        Return _header
    End Function

    ''' <summary>The sales definition of the line's order type (empty when there is none).</summary>
    Public Function GetTransType() As SDInfo
        Return GetOrderHeader().GetTransType()
    End Function

    <NonSerialized()> Private _calculate As Boolean

    ''' <summary>
    ''' Switches the line's calculation on (the screen does when the line is edited): from then on
    ''' a change of anything but the values themselves runs the calculation workbook of the order
    ''' type (CAL_type) on the line, with the order's customer, date and number, and each of
    ''' Value1..Value20 that the workbook names takes its result.
    ''' </summary>
    Public Sub EnableCalculation()
        _calculate = True
        Calculate()
    End Sub

    Protected Overrides Sub PropertyHasChanged(ByVal propertyName As String)
        MyBase.PropertyHasChanged(propertyName)
        If _calculate AndAlso Not propertyName.StartsWith("Value", StringComparison.Ordinal) Then Calculate()
    End Sub

    Private Sub Calculate()
        Dim header As SOHInfo = GetOrderHeader()
        Dim values As New Dictionary(Of String, String) From {{"CustCode", header.CustCode}, {"OrderDate", header.OrderDate}, {"OrderNo", header.OrderNo}}
        Dim results As Dictionary(Of String, Object) = FlexcelCalculation.Calculate(Me, String.Format("CAL_{0}", GetTransType()), values)
        For i As Integer = 1 To 20
            Dim result As Object = Nothing
            If results.TryGetValue("Value" & i, result) AndAlso IsNumeric(result) Then CallByName(Me, "Value" & i, CallType.Let, CDec(result))
        Next
    End Sub

    ''' <summary>The line's calculated value of that number (Value1..Value20); 0 for any other number.</summary>
    Public Function GetDisplayValue(ByVal index As Integer) As Decimal
        Dim values() As Decimal = {_value1, _value2, _value3, _value4, _value5, _value6, _value7, _value8, _value9, _value10,
                                   _value11, _value12, _value13, _value14, _value15, _value16, _value17, _value18, _value19, _value20}
        If index < 1 OrElse index > values.Length Then Return 0
        Return values(index - 1)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransRef")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankSOD() As SOD
        Dim item As New SOD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' A new line of the order transRef (header, when given, is that order); an empty line number
    ''' gets the next one of the order when the line is saved.
    ''' </summary>
    Public Shared Function NewSOD(ByVal transRef As String, ByVal transLine As String, ByVal header As SOHInfo) As SOD
        If Not String.IsNullOrEmpty(transLine) AndAlso KeyDuplicated(transRef, transLine) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Line '{0}' of order '{1}' exists already"), transLine, transRef)
        End If
        Dim item As SOD = DataPortal.Create(Of SOD)(New Criteria(transRef, transLine))
        item._header = header
        Return item
    End Function

    Public Shared Function GetSOD(ByVal transRef As String, ByVal transLine As String) As SOD
        Return DataPortal.Fetch(Of SOD)(New Criteria(transRef, transLine))
    End Function

    Public Shared Sub DeleteSOD(ByVal transRef As String, ByVal transLine As String)
        DataPortal.Delete(New Criteria(transRef, transLine))
        SODInfoList.InvalidateCache()
        SOHInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As SOD
        Save = MyBase.Save()
        SODInfoList.InvalidateCache()
        SOHInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of the line as a new line of the same order; an empty line number is given on saving.</summary>
    Public Function CloneSOD(ByVal transLine As String) As SOD
        If Not String.IsNullOrEmpty(transLine) AndAlso KeyDuplicated(_transRef, transLine) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Line '{0}' of order '{1}' exists already"), transLine, _transRef)
        End If
        CloneSOD = MyBase.Clone
        CloneSOD._transLine = If(transLine, String.Empty).Trim
        CloneSOD.MarkNew()
        CloneSOD.ValidationRules.CheckRules()
    End Function

    ''' <summary>Saves the line as a line of the order transRef (an order's import).</summary>
    Friend Sub SaveFor(ByVal transRef As String)
        _transRef = transRef
        ValidationRules.CheckRules()
        Save()
    End Sub

    ''' <summary>
    ''' The transfer-in dialog's calls, which name a line by "transRef:transLine"; a line number of
    ''' 0 or less marks a new line, which gets the next number when saved.
    ''' </summary>
    Public Shared Function NewBO(ByVal ID As String) As SOD
        Dim key() As String = SplitKey(ID)
        Return NewSOD(key(0), SOH.NewRowKey(key(1)), Nothing)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As SOD
        Dim key() As String = SplitKey(ID)
        Return GetSOD(key(0), key(1))
    End Function

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Dim key() As String = SplitKey(ID)
        Return KeyDuplicated(key(0), key(1))
    End Function

    Private Shared Function SplitKey(ByVal ID As String) As String()
        Dim parts() As String = If(ID, String.Empty).Split(":"c)
        Return {parts(0), If(parts.Length > 1, parts(1), String.Empty)}
    End Function

    Public Shared Function KeyDuplicated(ByVal transRef As String, ByVal transLine As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_SOD WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF AND TRANS_LINE=@TRANS_LINE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, transRef, transLine)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", "Select", "Setup", "TransferOut"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "SOD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return SODInfoList.GetSODInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneSOD(SplitKey(newId)(1))
    End Function
#End Region

#Region " Data Access "
    ''' <summary>
    ''' A line is a row of velvatix_SOD and, for its values 1 to 20, a row of record type O (the
    ''' order) in the entity's velvatix_SO_DET, whose values the credit limit check of the order
    ''' lines adds up. Value 20 is read from velvatix_SOD, which holds it too.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public TransRef As String
        Public TransLine As String
        Public Sub New(ByVal transRef As String, ByVal transLine As String)
            Me.TransRef = If(transRef, String.Empty).Trim
            Me.TransLine = If(transLine, String.Empty).Trim
        End Sub
    End Class

    Private Const OrderRecord As String = "O"

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal transRef As String, ByVal transLine As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@TRANS_REF", If(transRef, String.Empty).Trim)
        cm.Parameters.AddWithValue("@TRANS_LINE", If(transLine, String.Empty).Trim)
        cm.Parameters.AddWithValue("@REC_TYPE", OrderRecord)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _transRef = criteria.TransRef
        _transLine = criteria.TransLine
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT d.*, v.VALUE_1 AS VALUE1, v.VALUE_2 AS VALUE2, v.VALUE_3 AS VALUE3, v.VALUE_4 AS VALUE4, v.VALUE_5 AS VALUE5, v.VALUE_6 AS VALUE6, v.VALUE_7 AS VALUE7, v.VALUE_8 AS VALUE8, v.VALUE_9 AS VALUE9, v.VALUE_10 AS VALUE10, v.VALUE_11 AS VALUE11, v.VALUE_12 AS VALUE12, v.VALUE_13 AS VALUE13, v.VALUE_14 AS VALUE14, v.VALUE_15 AS VALUE15, v.VALUE_16 AS VALUE16, v.VALUE_17 AS VALUE17, v.VALUE_18 AS VALUE18, v.VALUE_19 AS VALUE19 FROM velvatix_SOD d LEFT JOIN velvatix_SO_DET" & _DTB & " v " & _
                    "ON v.TRANS_REF=d.TRANS_REF AND v.TRANS_LINE=d.TRANS_LINE AND v.REC_TYPE=@REC_TYPE " & _
                    "WHERE d.DTB=@DTB AND d.TRANS_REF=@TRANS_REF AND d.TRANS_LINE=@TRANS_LINE"
                AddKeyParameters(cm, _DTB, criteria.TransRef, criteria.TransLine)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Line '{0}' of order '{1}' is not found"), criteria.TransLine, criteria.TransRef)
                    End If
                    _transRef = dr.GetString("TRANS_REF").Trim
                    _transLine = dr.GetString("TRANS_LINE").Trim
                    _itemCode = dr.GetString("ITEM_CODE").Trim
                    _location = dr.GetString("LOCATION").Trim
                    _descriptn = dr.GetString("DESCRIPTN").Trim
                    _saleQty = dr.GetDecimal("SALE_QTY")
                    _stkQty = dr.GetDecimal("STK_QTY")
                    _unitSale = dr.GetDecimal("UNIT_SALE")
                    _convCode = dr.GetString("CONV_CODE").Trim
                    _delDate.Text = dr.GetString("DEL_DATE")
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
                    _value1 = dr.GetDecimal("VALUE1")
                    _value2 = dr.GetDecimal("VALUE2")
                    _value3 = dr.GetDecimal("VALUE3")
                    _value4 = dr.GetDecimal("VALUE4")
                    _value5 = dr.GetDecimal("VALUE5")
                    _value6 = dr.GetDecimal("VALUE6")
                    _value7 = dr.GetDecimal("VALUE7")
                    _value8 = dr.GetDecimal("VALUE8")
                    _value9 = dr.GetDecimal("VALUE9")
                    _value10 = dr.GetDecimal("VALUE10")
                    _value11 = dr.GetDecimal("VALUE11")
                    _value12 = dr.GetDecimal("VALUE12")
                    _value13 = dr.GetDecimal("VALUE13")
                    _value14 = dr.GetDecimal("VALUE14")
                    _value15 = dr.GetDecimal("VALUE15")
                    _value16 = dr.GetDecimal("VALUE16")
                    _value17 = dr.GetDecimal("VALUE17")
                    _value18 = dr.GetDecimal("VALUE18")
                    _value19 = dr.GetDecimal("VALUE19")
                    _value20 = dr.GetDecimal("VALUE20")
                    _dNoteNo = dr.GetString("DNOTE_NO").Trim
                    _accntCode = dr.GetString("ACCNT_CODE").Trim
                    _assetCode = dr.GetString("ASSET_CODE").Trim
                    _assetSub = dr.GetString("ASSET_SUB").Trim
                    _assetInd = dr.GetString("ASSET_IND").Trim
                    _movementValue = dr.GetDecimal("MOVEMENT_VALUE")
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            If String.IsNullOrEmpty(_transLine) Then
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT TRANS_LINE FROM velvatix_SOD WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF"
                    AddKeyParameters(cm, _DTB, _transRef, _transLine)
                    _transLine = SOH.NextNumber(cm)
                End Using
            End If
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_SOD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@TRANS_REF", _transRef.Trim)
                cm.Parameters.AddWithValue("@TRANS_LINE", _transLine.Trim)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@SALE_QTY", _saleQty)
                cm.Parameters.AddWithValue("@STK_QTY", _stkQty)
                cm.Parameters.AddWithValue("@UNIT_SALE", _unitSale)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@DEL_DATE", _delDate.DBValue)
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
                cm.Parameters.AddWithValue("@VALUE20", _value20)
                cm.Parameters.AddWithValue("@DNOTE_NO", _dNoteNo.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim)
                cm.Parameters.AddWithValue("@ASSET_IND", _assetInd.Trim)
                cm.Parameters.AddWithValue("@MOVEMENT_VALUE", _movementValue)
                cm.ExecuteNonQuery()
            End Using
            DeleteValues(cn, _transRef, _transLine)
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "INSERT INTO velvatix_SO_DET" & _DTB & " (TRANS_REF, TRANS_LINE, REC_TYPE, VALUE_1, VALUE_2, VALUE_3, VALUE_4, VALUE_5, VALUE_6, VALUE_7, VALUE_8, VALUE_9, VALUE_10, VALUE_11, VALUE_12, VALUE_13, VALUE_14, VALUE_15, VALUE_16, VALUE_17, VALUE_18, VALUE_19, VALUE_20) " & _
                    "VALUES (@TRANS_REF, @TRANS_LINE, @REC_TYPE, @VALUE_1, @VALUE_2, @VALUE_3, @VALUE_4, @VALUE_5, @VALUE_6, @VALUE_7, @VALUE_8, @VALUE_9, @VALUE_10, @VALUE_11, @VALUE_12, @VALUE_13, @VALUE_14, @VALUE_15, @VALUE_16, @VALUE_17, @VALUE_18, @VALUE_19, @VALUE_20)"
                AddKeyParameters(cm, _DTB, _transRef, _transLine)
                    cm.Parameters.AddWithValue("@VALUE_1", _value1)
                    cm.Parameters.AddWithValue("@VALUE_2", _value2)
                    cm.Parameters.AddWithValue("@VALUE_3", _value3)
                    cm.Parameters.AddWithValue("@VALUE_4", _value4)
                    cm.Parameters.AddWithValue("@VALUE_5", _value5)
                    cm.Parameters.AddWithValue("@VALUE_6", _value6)
                    cm.Parameters.AddWithValue("@VALUE_7", _value7)
                    cm.Parameters.AddWithValue("@VALUE_8", _value8)
                    cm.Parameters.AddWithValue("@VALUE_9", _value9)
                    cm.Parameters.AddWithValue("@VALUE_10", _value10)
                    cm.Parameters.AddWithValue("@VALUE_11", _value11)
                    cm.Parameters.AddWithValue("@VALUE_12", _value12)
                    cm.Parameters.AddWithValue("@VALUE_13", _value13)
                    cm.Parameters.AddWithValue("@VALUE_14", _value14)
                    cm.Parameters.AddWithValue("@VALUE_15", _value15)
                    cm.Parameters.AddWithValue("@VALUE_16", _value16)
                    cm.Parameters.AddWithValue("@VALUE_17", _value17)
                    cm.Parameters.AddWithValue("@VALUE_18", _value18)
                    cm.Parameters.AddWithValue("@VALUE_19", _value19)
                    cm.Parameters.AddWithValue("@VALUE_20", _value20)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_transRef, _transLine))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_SOD WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF AND TRANS_LINE=@TRANS_LINE"
                AddKeyParameters(cm, _DTB, criteria.TransRef, criteria.TransLine)
                cm.ExecuteNonQuery()
            End Using
            DeleteValues(cn, criteria.TransRef, criteria.TransLine)
        End Using
    End Sub

    Private Sub DeleteValues(ByVal cn As ConnectionManager, ByVal transRef As String, ByVal transLine As String)
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = "DELETE FROM velvatix_SO_DET" & _DTB & " WHERE TRANS_REF=@TRANS_REF AND TRANS_LINE=@TRANS_LINE AND REC_TYPE=@REC_TYPE"
            AddKeyParameters(cm, _DTB, transRef, transLine)
            cm.ExecuteNonQuery()
        End Using
    End Sub
#End Region

End Class
End Namespace
