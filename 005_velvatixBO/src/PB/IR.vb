Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' An item record: the item master of the current business entity (velvatix_PB_IR).
''' </summary>
<Serializable()> _
Public Class IR
    Inherits BusinessBase(Of IR)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _allocMeth As String = String.Empty
    Private _altItemCode As String = String.Empty
    Private _analI0 As String = String.Empty
    Private _analI1 As String = String.Empty
    Private _analI2 As String = String.Empty
    Private _analI3 As String = String.Empty
    Private _analI4 As String = String.Empty
    Private _analI5 As String = String.Empty
    Private _analI6 As String = String.Empty
    Private _analI7 As String = String.Empty
    Private _analI8 As String = String.Empty
    Private _analI9 As String = String.Empty
    Private _assemblyLevel As String = String.Empty
    Private _aveCost As Decimal
    Private _basePrice1 As Decimal
    Private _basePrice2 As Decimal
    Private _basePrice3 As Decimal
    Private _basePrice4 As Decimal
    Private _commCode As String = String.Empty
    Private _comments As String = String.Empty
    Private _custCntrl As String = String.Empty
    Private _defPurchPrice As Decimal
    Private _descriptn As String = String.Empty
    Private _gliAccount1 As String = String.Empty
    Private _gliAccount2 As String = String.Empty
    Private _gliAccount3 As String = String.Empty
    Private _gliAccount4 As String = String.Empty
    Private _gliAccount5 As String = String.Empty
    Private _gliAccount6 As String = String.Empty
    Private _gliAccount7 As String = String.Empty
    Private _gliAccount8 As String = String.Empty
    Private _latCost As Decimal
    Private _lookup As String = String.Empty
    Private _processComp As String = String.Empty
    Private _purchAcc As String = String.Empty
    Private _salesAcc As String = String.Empty
    Private _stFreq As String = String.Empty
    Private _stdCost As Decimal
    Private _suppCntrl As String = String.Empty
    Private _unitSale As String = String.Empty
    Private _unitStock As String = String.Empty
    Private _unitWght As Decimal
    Private _updPurchPrice As String = String.Empty
    Private _longDescriptn As String = String.Empty
    Private _nextDate1 As SmartDate
    Private _nextDate2 As SmartDate
    Private _nextDate3 As SmartDate
    Private _nextDate4 As SmartDate
    Private _nextPrice1 As Decimal
    Private _nextPrice2 As Decimal
    Private _nextPrice3 As Decimal
    Private _nextPrice4 As Decimal
    Private _pickByXDate As String = String.Empty
    Private _suspend As String = String.Empty
    Private _wholeUnit As String = String.Empty
    Private _wholeUnitSale As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public Property AllocMeth() As String
        Get
            Return _allocMeth
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _allocMeth.Equals(value) Then
                _allocMeth = value
                PropertyHasChanged("AllocMeth")
            End If
        End Set
    End Property

    Public Property AltItemCode() As String
        Get
            Return _altItemCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _altItemCode.Equals(value) Then
                _altItemCode = value
                PropertyHasChanged("AltItemCode")
            End If
        End Set
    End Property

    Public Property AnalI0() As String
        Get
            Return _analI0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI0.Equals(value) Then
                _analI0 = value
                PropertyHasChanged("AnalI0")
            End If
        End Set
    End Property

    Public Property AnalI1() As String
        Get
            Return _analI1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI1.Equals(value) Then
                _analI1 = value
                PropertyHasChanged("AnalI1")
            End If
        End Set
    End Property

    Public Property AnalI2() As String
        Get
            Return _analI2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI2.Equals(value) Then
                _analI2 = value
                PropertyHasChanged("AnalI2")
            End If
        End Set
    End Property

    Public Property AnalI3() As String
        Get
            Return _analI3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI3.Equals(value) Then
                _analI3 = value
                PropertyHasChanged("AnalI3")
            End If
        End Set
    End Property

    Public Property AnalI4() As String
        Get
            Return _analI4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI4.Equals(value) Then
                _analI4 = value
                PropertyHasChanged("AnalI4")
            End If
        End Set
    End Property

    Public Property AnalI5() As String
        Get
            Return _analI5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI5.Equals(value) Then
                _analI5 = value
                PropertyHasChanged("AnalI5")
            End If
        End Set
    End Property

    Public Property AnalI6() As String
        Get
            Return _analI6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI6.Equals(value) Then
                _analI6 = value
                PropertyHasChanged("AnalI6")
            End If
        End Set
    End Property

    Public Property AnalI7() As String
        Get
            Return _analI7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI7.Equals(value) Then
                _analI7 = value
                PropertyHasChanged("AnalI7")
            End If
        End Set
    End Property

    Public Property AnalI8() As String
        Get
            Return _analI8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI8.Equals(value) Then
                _analI8 = value
                PropertyHasChanged("AnalI8")
            End If
        End Set
    End Property

    Public Property AnalI9() As String
        Get
            Return _analI9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analI9.Equals(value) Then
                _analI9 = value
                PropertyHasChanged("AnalI9")
            End If
        End Set
    End Property

    Public Property AssemblyLevel() As String
        Get
            Return _assemblyLevel
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assemblyLevel.Equals(value) Then
                _assemblyLevel = value
                PropertyHasChanged("AssemblyLevel")
            End If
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

    Public Property BasePrice1() As Decimal
        Get
            Return _basePrice1
        End Get
        Set(ByVal value As Decimal)
            If _basePrice1 <> value Then
                _basePrice1 = value
                PropertyHasChanged("BasePrice1")
            End If
        End Set
    End Property

    Public Property BasePrice2() As Decimal
        Get
            Return _basePrice2
        End Get
        Set(ByVal value As Decimal)
            If _basePrice2 <> value Then
                _basePrice2 = value
                PropertyHasChanged("BasePrice2")
            End If
        End Set
    End Property

    Public Property BasePrice3() As Decimal
        Get
            Return _basePrice3
        End Get
        Set(ByVal value As Decimal)
            If _basePrice3 <> value Then
                _basePrice3 = value
                PropertyHasChanged("BasePrice3")
            End If
        End Set
    End Property

    Public Property BasePrice4() As Decimal
        Get
            Return _basePrice4
        End Get
        Set(ByVal value As Decimal)
            If _basePrice4 <> value Then
                _basePrice4 = value
                PropertyHasChanged("BasePrice4")
            End If
        End Set
    End Property

    Public Property CommCode() As String
        Get
            Return _commCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _commCode.Equals(value) Then
                _commCode = value
                PropertyHasChanged("CommCode")
            End If
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return _comments
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comments.Equals(value) Then
                _comments = value
                PropertyHasChanged("Comments")
            End If
        End Set
    End Property

    Public Property CustCntrl() As String
        Get
            Return _custCntrl
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _custCntrl.Equals(value) Then
                _custCntrl = value
                PropertyHasChanged("CustCntrl")
            End If
        End Set
    End Property

    Public Property DefPurchPrice() As Decimal
        Get
            Return _defPurchPrice
        End Get
        Set(ByVal value As Decimal)
            If _defPurchPrice <> value Then
                _defPurchPrice = value
                PropertyHasChanged("DefPurchPrice")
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

    Public Property GliAccount1() As String
        Get
            Return _gliAccount1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount1.Equals(value) Then
                _gliAccount1 = value
                PropertyHasChanged("GliAccount1")
            End If
        End Set
    End Property

    Public Property GliAccount2() As String
        Get
            Return _gliAccount2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount2.Equals(value) Then
                _gliAccount2 = value
                PropertyHasChanged("GliAccount2")
            End If
        End Set
    End Property

    Public Property GliAccount3() As String
        Get
            Return _gliAccount3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount3.Equals(value) Then
                _gliAccount3 = value
                PropertyHasChanged("GliAccount3")
            End If
        End Set
    End Property

    Public Property GliAccount4() As String
        Get
            Return _gliAccount4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount4.Equals(value) Then
                _gliAccount4 = value
                PropertyHasChanged("GliAccount4")
            End If
        End Set
    End Property

    Public Property GliAccount5() As String
        Get
            Return _gliAccount5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount5.Equals(value) Then
                _gliAccount5 = value
                PropertyHasChanged("GliAccount5")
            End If
        End Set
    End Property

    Public Property GliAccount6() As String
        Get
            Return _gliAccount6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount6.Equals(value) Then
                _gliAccount6 = value
                PropertyHasChanged("GliAccount6")
            End If
        End Set
    End Property

    Public Property GliAccount7() As String
        Get
            Return _gliAccount7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount7.Equals(value) Then
                _gliAccount7 = value
                PropertyHasChanged("GliAccount7")
            End If
        End Set
    End Property

    Public Property GliAccount8() As String
        Get
            Return _gliAccount8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gliAccount8.Equals(value) Then
                _gliAccount8 = value
                PropertyHasChanged("GliAccount8")
            End If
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

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property ProcessComp() As String
        Get
            Return _processComp
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _processComp.Equals(value) Then
                _processComp = value
                PropertyHasChanged("ProcessComp")
            End If
        End Set
    End Property

    Public Property PurchAcc() As String
        Get
            Return _purchAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purchAcc.Equals(value) Then
                _purchAcc = value
                PropertyHasChanged("PurchAcc")
            End If
        End Set
    End Property

    Public Property SalesAcc() As String
        Get
            Return _salesAcc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _salesAcc.Equals(value) Then
                _salesAcc = value
                PropertyHasChanged("SalesAcc")
            End If
        End Set
    End Property

    Public Property StFreq() As String
        Get
            Return _stFreq
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stFreq.Equals(value) Then
                _stFreq = value
                PropertyHasChanged("StFreq")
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

    Public Property SuppCntrl() As String
        Get
            Return _suppCntrl
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppCntrl.Equals(value) Then
                _suppCntrl = value
                PropertyHasChanged("SuppCntrl")
            End If
        End Set
    End Property

    Public Property UnitSale() As String
        Get
            Return _unitSale
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _unitSale.Equals(value) Then
                _unitSale = value
                PropertyHasChanged("UnitSale")
            End If
        End Set
    End Property

    Public Property UnitStock() As String
        Get
            Return _unitStock
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _unitStock.Equals(value) Then
                _unitStock = value
                PropertyHasChanged("UnitStock")
            End If
        End Set
    End Property

    Public Property UnitWght() As Decimal
        Get
            Return _unitWght
        End Get
        Set(ByVal value As Decimal)
            If _unitWght <> value Then
                _unitWght = value
                PropertyHasChanged("UnitWght")
            End If
        End Set
    End Property

    Public Property UpdPurchPrice() As String
        Get
            Return _updPurchPrice
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updPurchPrice.Equals(value) Then
                _updPurchPrice = value
                PropertyHasChanged("UpdPurchPrice")
            End If
        End Set
    End Property

    Public Property LongDescriptn() As String
        Get
            Return _longDescriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _longDescriptn.Equals(value) Then
                _longDescriptn = value
                PropertyHasChanged("LongDescriptn")
            End If
        End Set
    End Property

    Public Property NextDate1() As String
        Get
            Return _nextDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nextDate1.Text.Equals(value) Then
                _nextDate1.Text = value
                PropertyHasChanged("NextDate1")
            End If
        End Set
    End Property

    Public Property NextDate2() As String
        Get
            Return _nextDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nextDate2.Text.Equals(value) Then
                _nextDate2.Text = value
                PropertyHasChanged("NextDate2")
            End If
        End Set
    End Property

    Public Property NextDate3() As String
        Get
            Return _nextDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nextDate3.Text.Equals(value) Then
                _nextDate3.Text = value
                PropertyHasChanged("NextDate3")
            End If
        End Set
    End Property

    Public Property NextDate4() As String
        Get
            Return _nextDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nextDate4.Text.Equals(value) Then
                _nextDate4.Text = value
                PropertyHasChanged("NextDate4")
            End If
        End Set
    End Property

    Public Property NextPrice1() As Decimal
        Get
            Return _nextPrice1
        End Get
        Set(ByVal value As Decimal)
            If _nextPrice1 <> value Then
                _nextPrice1 = value
                PropertyHasChanged("NextPrice1")
            End If
        End Set
    End Property

    Public Property NextPrice2() As Decimal
        Get
            Return _nextPrice2
        End Get
        Set(ByVal value As Decimal)
            If _nextPrice2 <> value Then
                _nextPrice2 = value
                PropertyHasChanged("NextPrice2")
            End If
        End Set
    End Property

    Public Property NextPrice3() As Decimal
        Get
            Return _nextPrice3
        End Get
        Set(ByVal value As Decimal)
            If _nextPrice3 <> value Then
                _nextPrice3 = value
                PropertyHasChanged("NextPrice3")
            End If
        End Set
    End Property

    Public Property NextPrice4() As Decimal
        Get
            Return _nextPrice4
        End Get
        Set(ByVal value As Decimal)
            If _nextPrice4 <> value Then
                _nextPrice4 = value
                PropertyHasChanged("NextPrice4")
            End If
        End Set
    End Property

    Public Property PickByXDate() As Boolean
        Get
            Return _pickByXDate = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_pickByXDate = "Y") <> value Then
                _pickByXDate = If(value, "Y", String.Empty)
                PropertyHasChanged("PickByXDate")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Public Property WholeUnit() As Boolean
        Get
            Return _wholeUnit = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_wholeUnit = "Y") <> value Then
                _wholeUnit = If(value, "Y", String.Empty)
                PropertyHasChanged("WholeUnit")
            End If
        End Set
    End Property

    Public Property WholeUnitSale() As Boolean
        Get
            Return _wholeUnitSale = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_wholeUnitSale = "Y") <> value Then
                _wholeUnitSale = If(value, "Y", String.Empty)
                PropertyHasChanged("WholeUnitSale")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _itemCode
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ItemCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Descriptn")
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty IR, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankIR() As IR
        Dim item As New IR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewIR(ByVal itemCode As String) As IR
        If KeyDuplicated(itemCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("IR"), itemCode)
        End If
        Return DataPortal.Create(Of IR)(New Criteria(itemCode))
    End Function

    ''' <summary>
    ''' A new item record made from a template: it takes the template's values, and its code is the
    ''' next free one of the template's ItemCodeFormat, whose "#" characters stand for a running
    ''' number. With "BLT-###" and BLT-001 to BLT-007 on file, the new item is BLT-008.
    ''' </summary>
    Public Shared Function NewIR(ByVal template As IRTInfo) As IR
        Dim item As IR = NewIR(NextItemCode(template.ItemCodeFormat))
        ' The template's properties and the item's properties of the same name are the values a
        ' new item starts with (ItemTemplate, ItemCodeFormat and the like have no counterpart).
        Csla.Data.DataMapper.Map(template, item, True)
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Private Shared Function NextItemCode(ByVal codeFormat As String) As String
        Dim match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(codeFormat, String.Empty).Trim, "^([^#]*)(#+)$")
        If Not match.Success Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The item code format {0} has no running number (#)"), codeFormat)
        End If
        Dim prefix As String = match.Groups(1).Value
        Dim digits As Integer = match.Groups(2).Value.Length
        Dim pattern As String = "^" & Text.RegularExpressions.Regex.Escape(prefix) & "(\d{" & digits & "})$"
        Dim last As Integer = 0
        For Each info As IRInfo In IRInfoList.GetIRInfoList
            Dim found As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(info.ItemCode, pattern)
            If found.Success Then last = Math.Max(last, CInt(found.Groups(1).Value))
        Next
        Return prefix & (last + 1).ToString(New String("0"c, digits))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As IR
        Return NewIR(ID.Trim)
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetIR(ByVal itemCode As String) As IR
        Return DataPortal.Fetch(Of IR)(New Criteria(itemCode))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As IR
        Return GetIR(ID.Trim)
    End Function

    Public Shared Sub DeleteIR(ByVal itemCode As String)
        DataPortal.Delete(New Criteria(itemCode))
        IRInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As IR
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("IR")))
        ApplyEdit()
        Save = MyBase.Save()
        IRInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneIR(ByVal itemCode As String) As IR
        If KeyDuplicated(itemCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("IR"), itemCode)
        End If
        Dim copy As IR = Clone()
        copy._itemCode = If(itemCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached IRInfoList.</summary>
    Public Shared Function Exists(ByVal itemCode As String) As Boolean
        Return IRInfoList.ContainsCode(itemCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal itemCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PB_IR WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(itemCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneIR(If(newId, String.Empty).Trim)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(IR).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "IR"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return IRInfoList.GetIRInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ItemCode As String
        Public Sub New(ByVal itemCode As String)
            Me.ItemCode = itemCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _itemCode = If(criteria.ItemCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_IR WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _itemCode = dr.GetString("ITEM_CODE").Trim
                        _allocMeth = dr.GetString("ALLOC_METH").Trim
                        _altItemCode = dr.GetString("ALT_ITEM_CODE").Trim
                        _analI0 = dr.GetString("ANAL_I0").Trim
                        _analI1 = dr.GetString("ANAL_I1").Trim
                        _analI2 = dr.GetString("ANAL_I2").Trim
                        _analI3 = dr.GetString("ANAL_I3").Trim
                        _analI4 = dr.GetString("ANAL_I4").Trim
                        _analI5 = dr.GetString("ANAL_I5").Trim
                        _analI6 = dr.GetString("ANAL_I6").Trim
                        _analI7 = dr.GetString("ANAL_I7").Trim
                        _analI8 = dr.GetString("ANAL_I8").Trim
                        _analI9 = dr.GetString("ANAL_I9").Trim
                        _assemblyLevel = dr.GetString("ASSEMBLY_LEVEL").Trim
                        _aveCost = dr.GetDecimal("AVE_COST")
                        _basePrice1 = dr.GetDecimal("BASE_PRICE1")
                        _basePrice2 = dr.GetDecimal("BASE_PRICE2")
                        _basePrice3 = dr.GetDecimal("BASE_PRICE3")
                        _basePrice4 = dr.GetDecimal("BASE_PRICE4")
                        _commCode = dr.GetString("COMM_CODE").Trim
                        _comments = dr.GetString("COMMENTS").Trim
                        _custCntrl = dr.GetString("CUST_CNTRL").Trim
                        _defPurchPrice = dr.GetDecimal("DEF_PURCH_PRICE")
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _gliAccount1 = dr.GetString("GLI_ACCOUNT1").Trim
                        _gliAccount2 = dr.GetString("GLI_ACCOUNT2").Trim
                        _gliAccount3 = dr.GetString("GLI_ACCOUNT3").Trim
                        _gliAccount4 = dr.GetString("GLI_ACCOUNT4").Trim
                        _gliAccount5 = dr.GetString("GLI_ACCOUNT5").Trim
                        _gliAccount6 = dr.GetString("GLI_ACCOUNT6").Trim
                        _gliAccount7 = dr.GetString("GLI_ACCOUNT7").Trim
                        _gliAccount8 = dr.GetString("GLI_ACCOUNT8").Trim
                        _latCost = dr.GetDecimal("LAT_COST")
                        _lookup = dr.GetString("LOOKUP").Trim
                        _processComp = dr.GetString("PROCESS_COMP").Trim
                        _purchAcc = dr.GetString("PURCH_ACC").Trim
                        _salesAcc = dr.GetString("SALES_ACC").Trim
                        _stFreq = dr.GetString("ST_FREQ").Trim
                        _stdCost = dr.GetDecimal("STD_COST")
                        _suppCntrl = dr.GetString("SUPP_CNTRL").Trim
                        _unitSale = dr.GetString("UNIT_SALE").Trim
                        _unitStock = dr.GetString("UNIT_STOCK").Trim
                        _unitWght = dr.GetDecimal("UNIT_WGHT")
                        _updPurchPrice = dr.GetString("UPD_PURCH_PRICE").Trim
                        _longDescriptn = dr.GetString("LONG_DESCRIPTN").Trim
                        _nextDate1.Text = dr.GetString("NEXT_DATE1")
                        _nextDate2.Text = dr.GetString("NEXT_DATE2")
                        _nextDate3.Text = dr.GetString("NEXT_DATE3")
                        _nextDate4.Text = dr.GetString("NEXT_DATE4")
                        _nextPrice1 = dr.GetDecimal("NEXT_PRICE1")
                        _nextPrice2 = dr.GetDecimal("NEXT_PRICE2")
                        _nextPrice3 = dr.GetDecimal("NEXT_PRICE3")
                        _nextPrice4 = dr.GetDecimal("NEXT_PRICE4")
                        _pickByXDate = dr.GetString("PICK_BY_X_DATE").Trim
                        _suspend = dr.GetString("SUSPEND").Trim
                        _wholeUnit = dr.GetString("WHOLE_UNIT").Trim
                        _wholeUnitSale = dr.GetString("WHOLE_UNIT_SALE").Trim
                        MarkOld()
                    Else
                        _itemCode = If(criteria.ItemCode, String.Empty).Trim
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_IR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@ALLOC_METH", _allocMeth.Trim)
                cm.Parameters.AddWithValue("@ALT_ITEM_CODE", _altItemCode.Trim)
                cm.Parameters.AddWithValue("@ANAL_I0", _analI0.Trim)
                cm.Parameters.AddWithValue("@ANAL_I1", _analI1.Trim)
                cm.Parameters.AddWithValue("@ANAL_I2", _analI2.Trim)
                cm.Parameters.AddWithValue("@ANAL_I3", _analI3.Trim)
                cm.Parameters.AddWithValue("@ANAL_I4", _analI4.Trim)
                cm.Parameters.AddWithValue("@ANAL_I5", _analI5.Trim)
                cm.Parameters.AddWithValue("@ANAL_I6", _analI6.Trim)
                cm.Parameters.AddWithValue("@ANAL_I7", _analI7.Trim)
                cm.Parameters.AddWithValue("@ANAL_I8", _analI8.Trim)
                cm.Parameters.AddWithValue("@ANAL_I9", _analI9.Trim)
                cm.Parameters.AddWithValue("@ASSEMBLY_LEVEL", _assemblyLevel.Trim)
                cm.Parameters.AddWithValue("@AVE_COST", _aveCost)
                cm.Parameters.AddWithValue("@BASE_PRICE1", _basePrice1)
                cm.Parameters.AddWithValue("@BASE_PRICE2", _basePrice2)
                cm.Parameters.AddWithValue("@BASE_PRICE3", _basePrice3)
                cm.Parameters.AddWithValue("@BASE_PRICE4", _basePrice4)
                cm.Parameters.AddWithValue("@COMM_CODE", _commCode.Trim)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.Parameters.AddWithValue("@CUST_CNTRL", _custCntrl.Trim)
                cm.Parameters.AddWithValue("@DEF_PURCH_PRICE", _defPurchPrice)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT1", _gliAccount1.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT2", _gliAccount2.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT3", _gliAccount3.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT4", _gliAccount4.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT5", _gliAccount5.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT6", _gliAccount6.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT7", _gliAccount7.Trim)
                cm.Parameters.AddWithValue("@GLI_ACCOUNT8", _gliAccount8.Trim)
                cm.Parameters.AddWithValue("@LAT_COST", _latCost)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@PROCESS_COMP", _processComp.Trim)
                cm.Parameters.AddWithValue("@PURCH_ACC", _purchAcc.Trim)
                cm.Parameters.AddWithValue("@SALES_ACC", _salesAcc.Trim)
                cm.Parameters.AddWithValue("@ST_FREQ", _stFreq.Trim)
                cm.Parameters.AddWithValue("@STD_COST", _stdCost)
                cm.Parameters.AddWithValue("@SUPP_CNTRL", _suppCntrl.Trim)
                cm.Parameters.AddWithValue("@UNIT_SALE", _unitSale.Trim)
                cm.Parameters.AddWithValue("@UNIT_STOCK", _unitStock.Trim)
                cm.Parameters.AddWithValue("@UNIT_WGHT", _unitWght)
                cm.Parameters.AddWithValue("@UPD_PURCH_PRICE", _updPurchPrice.Trim)
                cm.Parameters.AddWithValue("@LONG_DESCRIPTN", _longDescriptn.Trim)
                cm.Parameters.AddWithValue("@NEXT_DATE1", _nextDate1.DBValue)
                cm.Parameters.AddWithValue("@NEXT_DATE2", _nextDate2.DBValue)
                cm.Parameters.AddWithValue("@NEXT_DATE3", _nextDate3.DBValue)
                cm.Parameters.AddWithValue("@NEXT_DATE4", _nextDate4.DBValue)
                cm.Parameters.AddWithValue("@NEXT_PRICE1", _nextPrice1)
                cm.Parameters.AddWithValue("@NEXT_PRICE2", _nextPrice2)
                cm.Parameters.AddWithValue("@NEXT_PRICE3", _nextPrice3)
                cm.Parameters.AddWithValue("@NEXT_PRICE4", _nextPrice4)
                cm.Parameters.AddWithValue("@PICK_BY_X_DATE", _pickByXDate)
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
                cm.Parameters.AddWithValue("@WHOLE_UNIT", _wholeUnit)
                cm.Parameters.AddWithValue("@WHOLE_UNIT_SALE", _wholeUnitSale)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_itemCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PB_IR WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
