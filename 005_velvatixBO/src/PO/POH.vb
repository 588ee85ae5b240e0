Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Reflection
Imports Csla.Validation
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A purchase order: its supplier, dates, transaction type (whose purchase definition, PD, says
''' how it is printed), totals and status; its lines are POI records of the same OrderRef. Orders
''' come from imports (POHList) and move on through POStateMachine.
''' </summary>
<Serializable()> _
Public Class POH
    Inherits Csla.BusinessBase(Of POH)

#Region " Business Properties "
    Private _DTB As String
    Private _orderRef As String = String.Empty
    Private _suppCode As String = String.Empty
    Private _orderDate As SmartDate
    Private _orderPrd As String = String.Empty
    Private _secondRef As String = String.Empty
    Private _transType As String = String.Empty
    Private _delAdd As String = String.Empty
    Private _comments As String = String.Empty
    Private _ackRef As String = String.Empty
    Private _ackDate As SmartDate
    Private _delDate As SmartDate
    Private _delAdvisd As String = String.Empty
    Private _orderVal As Decimal
    Private _orderQty As Decimal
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
    Private _exSuppCode1 As String = String.Empty
    Private _exSuppCode2 As String = String.Empty
    Private _exText1 As String = String.Empty
    Private _exText2 As String = String.Empty
    Private _exText3 As String = String.Empty
    Private _exText4 As String = String.Empty
    Private _exText5 As String = String.Empty
    Private _exText6 As String = String.Empty
    Private _exText7 As String = String.Empty
    Private _exVal1 As Decimal
    Private _exVal2 As Decimal
    Private _exVal3 As Decimal
    Private _status As POHStatus

    <DataObjectField(True, False)> _
    Public ReadOnly Property OrderRef() As String
        Get
            Return _orderRef
        End Get
    End Property

    Public Property SuppCode() As String
        Get
            Return _suppCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppCode.Equals(value) Then
                _suppCode = value
                PropertyHasChanged("SuppCode")
            End If
        End Set
    End Property

    Public Property OrderDate() As String
        Get
            Return _orderDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _orderDate.Text.Equals(value) Then
                _orderDate.Text = value
                PropertyHasChanged("OrderDate")
            End If
        End Set
    End Property

    Public Property OrderPrd() As String
        Get
            Return _orderPrd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _orderPrd.Equals(value) Then
                _orderPrd = value
                PropertyHasChanged("OrderPrd")
            End If
        End Set
    End Property

    Public Property SecondRef() As String
        Get
            Return _secondRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _secondRef.Equals(value) Then
                _secondRef = value
                PropertyHasChanged("SecondRef")
            End If
        End Set
    End Property

    Public Property TransType() As String
        Get
            Return _transType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transType.Equals(value) Then
                _transType = value
                PropertyHasChanged("TransType")
            End If
        End Set
    End Property

    Public Property DelAdd() As String
        Get
            Return _delAdd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _delAdd.Equals(value) Then
                _delAdd = value
                PropertyHasChanged("DelAdd")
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

    Public Property AckRef() As String
        Get
            Return _ackRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ackRef.Equals(value) Then
                _ackRef = value
                PropertyHasChanged("AckRef")
            End If
        End Set
    End Property

    Public Property AckDate() As String
        Get
            Return _ackDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ackDate.Text.Equals(value) Then
                _ackDate.Text = value
                PropertyHasChanged("AckDate")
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

    Public Property DelAdvisd() As String
        Get
            Return _delAdvisd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _delAdvisd.Equals(value) Then
                _delAdvisd = value
                PropertyHasChanged("DelAdvisd")
            End If
        End Set
    End Property

    Public Property OrderVal() As Decimal
        Get
            Return _orderVal
        End Get
        Set(ByVal value As Decimal)
            If _orderVal <> value Then
                _orderVal = value
                PropertyHasChanged("OrderVal")
            End If
        End Set
    End Property

    Public Property OrderQty() As Decimal
        Get
            Return _orderQty
        End Get
        Set(ByVal value As Decimal)
            If _orderQty <> value Then
                _orderQty = value
                PropertyHasChanged("OrderQty")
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

    Public Property ExSuppCode1() As String
        Get
            Return _exSuppCode1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exSuppCode1.Equals(value) Then
                _exSuppCode1 = value
                PropertyHasChanged("ExSuppCode1")
            End If
        End Set
    End Property

    Public Property ExSuppCode2() As String
        Get
            Return _exSuppCode2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exSuppCode2.Equals(value) Then
                _exSuppCode2 = value
                PropertyHasChanged("ExSuppCode2")
            End If
        End Set
    End Property

    Public Property ExText1() As String
        Get
            Return _exText1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText1.Equals(value) Then
                _exText1 = value
                PropertyHasChanged("ExText1")
            End If
        End Set
    End Property

    Public Property ExText2() As String
        Get
            Return _exText2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText2.Equals(value) Then
                _exText2 = value
                PropertyHasChanged("ExText2")
            End If
        End Set
    End Property

    Public Property ExText3() As String
        Get
            Return _exText3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText3.Equals(value) Then
                _exText3 = value
                PropertyHasChanged("ExText3")
            End If
        End Set
    End Property

    Public Property ExText4() As String
        Get
            Return _exText4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText4.Equals(value) Then
                _exText4 = value
                PropertyHasChanged("ExText4")
            End If
        End Set
    End Property

    Public Property ExText5() As String
        Get
            Return _exText5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText5.Equals(value) Then
                _exText5 = value
                PropertyHasChanged("ExText5")
            End If
        End Set
    End Property

    Public Property ExText6() As String
        Get
            Return _exText6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText6.Equals(value) Then
                _exText6 = value
                PropertyHasChanged("ExText6")
            End If
        End Set
    End Property

    Public Property ExText7() As String
        Get
            Return _exText7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText7.Equals(value) Then
                _exText7 = value
                PropertyHasChanged("ExText7")
            End If
        End Set
    End Property

    Public Property ExVal1() As Decimal
        Get
            Return _exVal1
        End Get
        Set(ByVal value As Decimal)
            If _exVal1 <> value Then
                _exVal1 = value
                PropertyHasChanged("ExVal1")
            End If
        End Set
    End Property

    Public Property ExVal2() As Decimal
        Get
            Return _exVal2
        End Get
        Set(ByVal value As Decimal)
            If _exVal2 <> value Then
                _exVal2 = value
                PropertyHasChanged("ExVal2")
            End If
        End Set
    End Property

    Public Property ExVal3() As Decimal
        Get
            Return _exVal3
        End Get
        Set(ByVal value As Decimal)
            If _exVal3 <> value Then
                _exVal3 = value
                PropertyHasChanged("ExVal3")
            End If
        End Set
    End Property

    ''' <summary>Where the order stands; POStateMachine moves it on.</summary>
    Public ReadOnly Property Status() As POHStatus
        Get
            Return _status
        End Get
    End Property

    Friend Sub SetStatus(ByVal value As POHStatus)
        If _status <> value Then
            _status = value
            PropertyHasChanged("Status")
        End If
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _orderRef
    End Function

    ''' <summary>The header's properties, by which the import screen names its columns.</summary>
    Public NotInheritable Class Prop
        Private Sub New()
        End Sub

        Public Shared ReadOnly OrderRef As PropertyInfo = GetType(POH).GetProperty("OrderRef")
        Public Shared ReadOnly SuppCode As PropertyInfo = GetType(POH).GetProperty("SuppCode")
        Public Shared ReadOnly OrderDate As PropertyInfo = GetType(POH).GetProperty("OrderDate")
        Public Shared ReadOnly OrderPrd As PropertyInfo = GetType(POH).GetProperty("OrderPrd")
        Public Shared ReadOnly SecondRef As PropertyInfo = GetType(POH).GetProperty("SecondRef")
        Public Shared ReadOnly TransType As PropertyInfo = GetType(POH).GetProperty("TransType")
        Public Shared ReadOnly DelAdd As PropertyInfo = GetType(POH).GetProperty("DelAdd")
        Public Shared ReadOnly Comments As PropertyInfo = GetType(POH).GetProperty("Comments")
        Public Shared ReadOnly AckRef As PropertyInfo = GetType(POH).GetProperty("AckRef")
        Public Shared ReadOnly AckDate As PropertyInfo = GetType(POH).GetProperty("AckDate")
        Public Shared ReadOnly DelDate As PropertyInfo = GetType(POH).GetProperty("DelDate")
        Public Shared ReadOnly DelAdvisd As PropertyInfo = GetType(POH).GetProperty("DelAdvisd")
        Public Shared ReadOnly OrderVal As PropertyInfo = GetType(POH).GetProperty("OrderVal")
        Public Shared ReadOnly OrderQty As PropertyInfo = GetType(POH).GetProperty("OrderQty")
        Public Shared ReadOnly AnalM0 As PropertyInfo = GetType(POH).GetProperty("AnalM0")
        Public Shared ReadOnly AnalM1 As PropertyInfo = GetType(POH).GetProperty("AnalM1")
        Public Shared ReadOnly AnalM2 As PropertyInfo = GetType(POH).GetProperty("AnalM2")
        Public Shared ReadOnly AnalM3 As PropertyInfo = GetType(POH).GetProperty("AnalM3")
        Public Shared ReadOnly AnalM4 As PropertyInfo = GetType(POH).GetProperty("AnalM4")
        Public Shared ReadOnly AnalM5 As PropertyInfo = GetType(POH).GetProperty("AnalM5")
        Public Shared ReadOnly AnalM6 As PropertyInfo = GetType(POH).GetProperty("AnalM6")
        Public Shared ReadOnly AnalM7 As PropertyInfo = GetType(POH).GetProperty("AnalM7")
        Public Shared ReadOnly AnalM8 As PropertyInfo = GetType(POH).GetProperty("AnalM8")
        Public Shared ReadOnly AnalM9 As PropertyInfo = GetType(POH).GetProperty("AnalM9")
        Public Shared ReadOnly ExSuppCode1 As PropertyInfo = GetType(POH).GetProperty("ExSuppCode1")
        Public Shared ReadOnly ExSuppCode2 As PropertyInfo = GetType(POH).GetProperty("ExSuppCode2")
        Public Shared ReadOnly ExText1 As PropertyInfo = GetType(POH).GetProperty("ExText1")
        Public Shared ReadOnly ExText2 As PropertyInfo = GetType(POH).GetProperty("ExText2")
        Public Shared ReadOnly ExText3 As PropertyInfo = GetType(POH).GetProperty("ExText3")
        Public Shared ReadOnly ExText4 As PropertyInfo = GetType(POH).GetProperty("ExText4")
        Public Shared ReadOnly ExText5 As PropertyInfo = GetType(POH).GetProperty("ExText5")
        Public Shared ReadOnly ExText6 As PropertyInfo = GetType(POH).GetProperty("ExText6")
        Public Shared ReadOnly ExText7 As PropertyInfo = GetType(POH).GetProperty("ExText7")
        Public Shared ReadOnly ExVal1 As PropertyInfo = GetType(POH).GetProperty("ExVal1")
        Public Shared ReadOnly ExVal2 As PropertyInfo = GetType(POH).GetProperty("ExVal2")
        Public Shared ReadOnly ExVal3 As PropertyInfo = GetType(POH).GetProperty("ExVal3")
    End Class

    Private _lines As New List(Of POI)

    ''' <summary>
    ''' The lines an import brings with the order; saving writes them in place of its stored lines
    ''' and makes OrderQty and OrderVal their totals.
    ''' </summary>
    Public ReadOnly Property Lines() As List(Of POI)
        Get
            Return _lines
        End Get
    End Property

    ''' <summary>The purchase definition of the order's transaction type (empty when there is none).</summary>
    Public Function TransTypeInfo() As PDInfo
        Return PDInfoList.GetPDInfo(_transType)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "OrderRef")
        ValidationRules.AddRule(AddressOf TransTypeDefined, "TransType")
    End Sub

    ''' <summary>The transaction type must have a purchase definition (PD).</summary>
    Private Shared Function TransTypeDefined(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim transType As String = CType(target, POH).TransType
        If PDInfoList.ContainsCode(transType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Transaction type '{0}' has no purchase definition"), transType)
        Return False
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function GetPOH(ByVal orderRef As String) As POH
        Return DataPortal.Fetch(Of POH)(New Criteria(orderRef))
    End Function

    ''' <summary>
    ''' The orders of a workbook (see RowImport.ReadWorkbook), each the first row of its OrderRef with
    ''' all the rows of that OrderRef as its lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As POHList
        Dim lines As DataTable = RowImport.ReadWorkbook(fileName)
        Return ImportFromDataTable(RowImport.FirstRowPer(lines, "OrderRef"), lines)
    End Function

    ''' <summary>
    ''' One order for each row of master, in the current PO period when the row names none, with the
    ''' rows of detail whose OrderRef is its own as its lines; nothing is saved until the list's
    ''' PostRevision.
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As POHList
        Dim list As New POHList
        For Each row As DataRow In master.Rows
            Dim item As POH = DataPortal.Create(Of POH)(New Criteria(RowImport.Text(row, "OrderRef")))
            RowImport.Fill(item, row)
            If String.IsNullOrEmpty(item.OrderPrd) Then item.OrderPrd = POBD.CurrentPeriod
            If detail IsNot Nothing Then
                For Each lineRow As DataRow In detail.Select()
                    If RowImport.Text(lineRow, "OrderRef") <> item.OrderRef Then Continue For
                    Dim line As POI = POI.NewPOI(RowImport.Text(lineRow, "TransLine"))
                    RowImport.Fill(line, lineRow)
                    item.Lines.Add(line)
                Next
            End If
            item.ValidationRules.CheckRules()
            list.Add(item)
        Next
        Return list
    End Function

    Public Shared Function Exists(ByVal orderRef As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_POH WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, orderRef)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public OrderRef As String
        Public Sub New(ByVal orderRef As String)
            Me.OrderRef = If(orderRef, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal orderRef As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@ORDER_REF", orderRef)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _orderRef = criteria.OrderRef
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_POH WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF"
                AddKeyParameters(cm, _DTB, criteria.OrderRef)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.OrderRef)
                    End If
                    _orderRef = dr.GetString("ORDER_REF").Trim
                    _suppCode = dr.GetString("SUPP_CODE").Trim
                    _orderDate.Text = dr.GetString("ORDER_DATE")
                    _orderPrd = dr.GetString("ORDER_PRD").Trim
                    _secondRef = dr.GetString("SECOND_REF").Trim
                    _transType = dr.GetString("TRANS_TYPE").Trim
                    _delAdd = dr.GetString("DEL_ADD").Trim
                    _comments = dr.GetString("COMMENTS").Trim
                    _ackRef = dr.GetString("ACK_REF").Trim
                    _ackDate.Text = dr.GetString("ACK_DATE")
                    _delDate.Text = dr.GetString("DEL_DATE")
                    _delAdvisd = dr.GetString("DEL_ADVISD").Trim
                    _orderVal = dr.GetDecimal("ORDER_VAL")
                    _orderQty = dr.GetDecimal("ORDER_QTY")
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
                    _exSuppCode1 = dr.GetString("EX_SUPP_CODE1").Trim
                    _exSuppCode2 = dr.GetString("EX_SUPP_CODE2").Trim
                    _exText1 = dr.GetString("EX_TEXT1").Trim
                    _exText2 = dr.GetString("EX_TEXT2").Trim
                    _exText3 = dr.GetString("EX_TEXT3").Trim
                    _exText4 = dr.GetString("EX_TEXT4").Trim
                    _exText5 = dr.GetString("EX_TEXT5").Trim
                    _exText6 = dr.GetString("EX_TEXT6").Trim
                    _exText7 = dr.GetString("EX_TEXT7").Trim
                    _exVal1 = dr.GetDecimal("EX_VAL1")
                    _exVal2 = dr.GetDecimal("EX_VAL2")
                    _exVal3 = dr.GetDecimal("EX_VAL3")
                    _status = CType(dr.GetInt32("STATUS"), POHStatus)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        If _lines.Count > 0 Then
            _orderQty = _lines.Sum(Function(line) line.PurchQty)
            _orderVal = _lines.Sum(Function(line) line.PurchQty * line.BaseCost)
        End If
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_POH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ORDER_REF", _orderRef.Trim)
                cm.Parameters.AddWithValue("@SUPP_CODE", _suppCode.Trim)
                cm.Parameters.AddWithValue("@ORDER_DATE", _orderDate.DBValue)
                cm.Parameters.AddWithValue("@ORDER_PRD", _orderPrd.Trim)
                cm.Parameters.AddWithValue("@SECOND_REF", _secondRef.Trim)
                cm.Parameters.AddWithValue("@TRANS_TYPE", _transType.Trim)
                cm.Parameters.AddWithValue("@DEL_ADD", _delAdd.Trim)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.Parameters.AddWithValue("@ACK_REF", _ackRef.Trim)
                cm.Parameters.AddWithValue("@ACK_DATE", _ackDate.DBValue)
                cm.Parameters.AddWithValue("@DEL_DATE", _delDate.DBValue)
                cm.Parameters.AddWithValue("@DEL_ADVISD", _delAdvisd.Trim)
                cm.Parameters.AddWithValue("@ORDER_VAL", _orderVal)
                cm.Parameters.AddWithValue("@ORDER_QTY", _orderQty)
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
                cm.Parameters.AddWithValue("@EX_SUPP_CODE1", _exSuppCode1.Trim)
                cm.Parameters.AddWithValue("@EX_SUPP_CODE2", _exSuppCode2.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT1", _exText1.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT2", _exText2.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT3", _exText3.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT4", _exText4.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT5", _exText5.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT6", _exText6.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT7", _exText7.Trim)
                cm.Parameters.AddWithValue("@EX_VAL1", _exVal1)
                cm.Parameters.AddWithValue("@EX_VAL2", _exVal2)
                cm.Parameters.AddWithValue("@EX_VAL3", _exVal3)
                cm.Parameters.AddWithValue("@STATUS", CInt(_status))
                cm.ExecuteNonQuery()
            End Using
            If _lines.Count > 0 Then
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "DELETE FROM velvatix_POI WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF"
                    AddKeyParameters(cm, _DTB, _orderRef)
                    cm.ExecuteNonQuery()
                End Using
                For i As Integer = 0 To _lines.Count - 1
                    ' Lines the import left unnumbered are numbered by their place in the order.
                    _lines(i).SaveFor(_orderRef, (i + 1).ToString)
                Next
                _lines.Clear()
            End If
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

#End Region

End Class
End Namespace
