Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A line of a request for quotation: the item, quantity and price quoted.
''' </summary>
<Serializable()> _
Public Class RQD
    Inherits Csla.BusinessBase(Of RQD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _lineNo As Integer
    Private _rfqNo As String = String.Empty
    Private _itemNo As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _itemDesc As String = String.Empty
    Private _partNo As String = String.Empty
    Private _itemNotes As String = String.Empty
    Private _quantity As Decimal
    Private _prUnit As String = String.Empty
    Private _unitPrice As Decimal
    Private _txnAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _amount As Decimal
    Private _val0 As String = String.Empty
    Private _val1 As String = String.Empty
    Private _val2 As String = String.Empty
    Private _val3 As String = String.Empty
    Private _val4 As String = String.Empty
    Private _val5 As String = String.Empty
    Private _val6 As String = String.Empty
    Private _val7 As String = String.Empty
    Private _val8 As String = String.Empty
    Private _val9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property RfqNo() As String
        Get
            Return _rfqNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rfqNo.Equals(value) Then
                _rfqNo = value
                PropertyHasChanged("RfqNo")
            End If
        End Set
    End Property

    Public Property ItemNo() As String
        Get
            Return _itemNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itemNo.Equals(value) Then
                _itemNo = value
                PropertyHasChanged("ItemNo")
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

    Public Property ItemDesc() As String
        Get
            Return _itemDesc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itemDesc.Equals(value) Then
                _itemDesc = value
                PropertyHasChanged("ItemDesc")
            End If
        End Set
    End Property

    Public Property PartNo() As String
        Get
            Return _partNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partNo.Equals(value) Then
                _partNo = value
                PropertyHasChanged("PartNo")
            End If
        End Set
    End Property

    Public Property ItemNotes() As String
        Get
            Return _itemNotes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itemNotes.Equals(value) Then
                _itemNotes = value
                PropertyHasChanged("ItemNotes")
            End If
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> value Then
                _quantity = value
                PropertyHasChanged("Quantity")
                CalculateAmounts()
            End If
        End Set
    End Property

    Public Property PrUnit() As String
        Get
            Return _prUnit
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prUnit.Equals(value) Then
                _prUnit = value
                PropertyHasChanged("PrUnit")
            End If
        End Set
    End Property

    Public Property UnitPrice() As Decimal
        Get
            Return _unitPrice
        End Get
        Set(ByVal value As Decimal)
            If _unitPrice <> value Then
                _unitPrice = value
                PropertyHasChanged("UnitPrice")
                CalculateAmounts()
            End If
        End Set
    End Property

    Public Property TxnAmount() As Decimal
        Get
            Return _txnAmount
        End Get
        Set(ByVal value As Decimal)
            If _txnAmount <> value Then
                _txnAmount = value
                PropertyHasChanged("TxnAmount")
                _amount = BaseAmount(_txnAmount)
                PropertyHasChanged("Amount")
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

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
                CalculateAmounts()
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

    Public Property Val0() As String
        Get
            Return _val0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val0.Equals(value) Then
                _val0 = value
                PropertyHasChanged("Val0")
            End If
        End Set
    End Property

    Public Property Val1() As String
        Get
            Return _val1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val1.Equals(value) Then
                _val1 = value
                PropertyHasChanged("Val1")
            End If
        End Set
    End Property

    Public Property Val2() As String
        Get
            Return _val2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val2.Equals(value) Then
                _val2 = value
                PropertyHasChanged("Val2")
            End If
        End Set
    End Property

    Public Property Val3() As String
        Get
            Return _val3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val3.Equals(value) Then
                _val3 = value
                PropertyHasChanged("Val3")
            End If
        End Set
    End Property

    Public Property Val4() As String
        Get
            Return _val4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val4.Equals(value) Then
                _val4 = value
                PropertyHasChanged("Val4")
            End If
        End Set
    End Property

    Public Property Val5() As String
        Get
            Return _val5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val5.Equals(value) Then
                _val5 = value
                PropertyHasChanged("Val5")
            End If
        End Set
    End Property

    Public Property Val6() As String
        Get
            Return _val6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val6.Equals(value) Then
                _val6 = value
                PropertyHasChanged("Val6")
            End If
        End Set
    End Property

    Public Property Val7() As String
        Get
            Return _val7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val7.Equals(value) Then
                _val7 = value
                PropertyHasChanged("Val7")
            End If
        End Set
    End Property

    Public Property Val8() As String
        Get
            Return _val8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val8.Equals(value) Then
                _val8 = value
                PropertyHasChanged("Val8")
            End If
        End Set
    End Property

    Public Property Val9() As String
        Get
            Return _val9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _val9.Equals(value) Then
                _val9 = value
                PropertyHasChanged("Val9")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The line's amounts follow its quantity, price and rate: TxnAmount is Quantity times UnitPrice
    ''' and Amount, in the base currency, is TxnAmount times ConvRate (TxnAmount itself while no rate
    ''' is set).
    ''' </summary>
    Private Sub CalculateAmounts()
        _txnAmount = _quantity * _unitPrice
        _amount = BaseAmount(_txnAmount)
        PropertyHasChanged("TxnAmount")
        PropertyHasChanged("Amount")
    End Sub

    Private Function BaseAmount(ByVal txnAmount As Decimal) As Decimal
        Return If(_convRate = 0, txnAmount, txnAmount * _convRate)
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RfqNo")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankRQD() As RQD
        Dim item As New RQD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A line to add; a line number of 0 or less gets the next number when it is saved.</summary>
    Public Shared Function NewRQD(ByVal lineNo As Integer) As RQD
        If lineNo > 0 AndAlso Exists(lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), lineNo)
        End If
        Return DataPortal.Create(Of RQD)(New Criteria(lineNo))
    End Function

    Public Shared Function GetRQD(ByVal lineNo As Integer) As RQD
        Return DataPortal.Fetch(Of RQD)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteRQD(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
        RQDInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As RQD
        Save = MyBase.Save()
        RQDInfoList.InvalidateCache()
    End Function

    Public Function CloneRQD(ByVal lineNo As Integer) As RQD
        If lineNo > 0 AndAlso Exists(lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), lineNo)
        End If
        CloneRQD = MyBase.Clone
        CloneRQD._lineNo = lineNo
        CloneRQD.MarkNew()
        CloneRQD.ValidationRules.CheckRules()
    End Function

    ''' <summary>
    ''' The screens' and the transfer-in dialog's calls, which give the line number as typed; text
    ''' that is no number names no line.
    ''' </summary>
    Public Shared Function NewBO(ByVal ID As String) As RQD
        Return NewRQD(CInt(Val(ID)))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As RQD
        Return GetRQD(CInt(ID))
    End Function

    Public Overloads Shared Function Exists(ByVal ID As String) As Boolean
        Dim lineNo As Integer
        Return Integer.TryParse(ID, lineNo) AndAlso Exists(lineNo)
    End Function

    Public Overloads Shared Function Exists(ByVal lineNo As Integer) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RQD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, lineNo)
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
        Return "RQD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return RQDInfoList.GetRQDInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetRQD(CInt(Val(id)))
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneRQD(CInt(Val(newId)))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public LineNo As Integer
        Public Sub New(ByVal lineNo As Integer)
            Me.LineNo = lineNo
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal lineNo As Integer)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@LINE_NO", lineNo)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineNo = criteria.LineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_RQD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                AddKeyParameters(cm, _DTB, criteria.LineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.LineNo)
                    End If
                    _lineNo = dr.GetInt32("LINE_NO")
                    _rfqNo = dr.GetString("RFQ_NO").Trim
                    _itemNo = dr.GetString("ITEM_NO").Trim
                    _itemCode = dr.GetString("ITEM_CODE").Trim
                    _itemDesc = dr.GetString("ITEM_DESC").Trim
                    _partNo = dr.GetString("PART_NO").Trim
                    _itemNotes = dr.GetString("ITEM_NOTES").Trim
                    _quantity = dr.GetDecimal("QUANTITY")
                    _prUnit = dr.GetString("PR_UNIT").Trim
                    _unitPrice = dr.GetDecimal("UNIT_PRICE")
                    _txnAmount = dr.GetDecimal("TXN_AMOUNT")
                    _convCode = dr.GetString("CONV_CODE").Trim
                    _convRate = dr.GetDecimal("CONV_RATE")
                    _amount = dr.GetDecimal("AMOUNT")
                    _val0 = dr.GetString("VAL0").Trim
                    _val1 = dr.GetString("VAL1").Trim
                    _val2 = dr.GetString("VAL2").Trim
                    _val3 = dr.GetString("VAL3").Trim
                    _val4 = dr.GetString("VAL4").Trim
                    _val5 = dr.GetString("VAL5").Trim
                    _val6 = dr.GetString("VAL6").Trim
                    _val7 = dr.GetString("VAL7").Trim
                    _val8 = dr.GetString("VAL8").Trim
                    _val9 = dr.GetString("VAL9").Trim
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
                cm.CommandText = "velvatix_RQD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                ' LINE_NO goes in and comes back: 0 for a new line, which gets the next number.
                cm.Parameters.AddWithValue("@LINE_NO", Math.Max(_lineNo, 0)).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@RFQ_NO", _rfqNo.Trim)
                cm.Parameters.AddWithValue("@ITEM_NO", _itemNo.Trim)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@ITEM_DESC", _itemDesc.Trim)
                cm.Parameters.AddWithValue("@PART_NO", _partNo.Trim)
                cm.Parameters.AddWithValue("@ITEM_NOTES", _itemNotes.Trim)
                cm.Parameters.AddWithValue("@QUANTITY", _quantity)
                cm.Parameters.AddWithValue("@PR_UNIT", _prUnit.Trim)
                cm.Parameters.AddWithValue("@UNIT_PRICE", _unitPrice)
                cm.Parameters.AddWithValue("@TXN_AMOUNT", _txnAmount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@VAL0", _val0.Trim)
                cm.Parameters.AddWithValue("@VAL1", _val1.Trim)
                cm.Parameters.AddWithValue("@VAL2", _val2.Trim)
                cm.Parameters.AddWithValue("@VAL3", _val3.Trim)
                cm.Parameters.AddWithValue("@VAL4", _val4.Trim)
                cm.Parameters.AddWithValue("@VAL5", _val5.Trim)
                cm.Parameters.AddWithValue("@VAL6", _val6.Trim)
                cm.Parameters.AddWithValue("@VAL7", _val7.Trim)
                cm.Parameters.AddWithValue("@VAL8", _val8.Trim)
                cm.Parameters.AddWithValue("@VAL9", _val9.Trim)
                cm.ExecuteNonQuery()
                _lineNo = CInt(cm.Parameters("@LINE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RQD WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                AddKeyParameters(cm, _DTB, criteria.LineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
