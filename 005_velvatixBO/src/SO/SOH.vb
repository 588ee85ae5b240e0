Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla.Validation
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' A sales order: its customer, type (whose sales definition, SD, says what it takes), dates,
''' extra fields and status, which SO_StateMachine moves on; its lines are SOD records of the same
''' TransRef. A new order without a reference gets the next number when it is saved.
''' </summary>
<Serializable()> _
Public Class SOH
    Inherits Csla.BusinessBase(Of SOH)
    Implements IGenPartObject
    Implements ILockable

#Region " Business Properties "
    Private _DTB As String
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

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransRef() As String
        Get
            Return _transRef
        End Get
    End Property

    Public Property TransCode() As String
        Get
            Return _transCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transCode.Equals(value) Then
                _transCode = value
                PropertyHasChanged("TransCode")
            End If
        End Set
    End Property

    Public Property OrderNo() As String
        Get
            Return _orderNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _orderNo.Equals(value) Then
                _orderNo = value
                PropertyHasChanged("OrderNo")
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

    Public Property CustCode() As String
        Get
            Return _custCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _custCode.Equals(value) Then
                _custCode = value
                PropertyHasChanged("CustCode")
            End If
        End Set
    End Property

    Public Property CustRef() As String
        Get
            Return _custRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _custRef.Equals(value) Then
                _custRef = value
                PropertyHasChanged("CustRef")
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

    ''' <summary>
    ''' Where the order stands: empty while it is drafted, then Verified, Released or Reject as
    ''' SO_StateMachine moves it.
    ''' </summary>
    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Friend Sub SetStatus(ByVal value As String)
        If Not _status.Equals(value) Then
            _status = value
            PropertyHasChanged("Status")
        End If
    End Sub

    Public Property DelivAdd() As String
        Get
            Return _delivAdd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _delivAdd.Equals(value) Then
                _delivAdd = value
                PropertyHasChanged("DelivAdd")
            End If
        End Set
    End Property

    Public Property DelivAddress() As String
        Get
            Return _delivAddress
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _delivAddress.Equals(value) Then
                _delivAddress = value
                PropertyHasChanged("DelivAddress")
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

    Public Property PickDate() As String
        Get
            Return _pickDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _pickDate.Text.Equals(value) Then
                _pickDate.Text = value
                PropertyHasChanged("PickDate")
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

    Public Property PayDate() As String
        Get
            Return _payDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _payDate.Text.Equals(value) Then
                _payDate.Text = value
                PropertyHasChanged("PayDate")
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

    Public Property ExCustCode1() As String
        Get
            Return _exCustCode1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exCustCode1.Equals(value) Then
                _exCustCode1 = value
                PropertyHasChanged("ExCustCode1")
            End If
        End Set
    End Property

    Public Property ExCustCode2() As String
        Get
            Return _exCustCode2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exCustCode2.Equals(value) Then
                _exCustCode2 = value
                PropertyHasChanged("ExCustCode2")
            End If
        End Set
    End Property

    Public Property ExDate1() As String
        Get
            Return _exDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate1.Text.Equals(value) Then
                _exDate1.Text = value
                PropertyHasChanged("ExDate1")
            End If
        End Set
    End Property

    Public Property ExDate2() As String
        Get
            Return _exDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate2.Text.Equals(value) Then
                _exDate2.Text = value
                PropertyHasChanged("ExDate2")
            End If
        End Set
    End Property

    Public Property ExDate3() As String
        Get
            Return _exDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate3.Text.Equals(value) Then
                _exDate3.Text = value
                PropertyHasChanged("ExDate3")
            End If
        End Set
    End Property

    Public Property ExDate4() As String
        Get
            Return _exDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate4.Text.Equals(value) Then
                _exDate4.Text = value
                PropertyHasChanged("ExDate4")
            End If
        End Set
    End Property

    Public Property ExDate5() As String
        Get
            Return _exDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate5.Text.Equals(value) Then
                _exDate5.Text = value
                PropertyHasChanged("ExDate5")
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

    Public Property ExVal4() As Decimal
        Get
            Return _exVal4
        End Get
        Set(ByVal value As Decimal)
            If _exVal4 <> value Then
                _exVal4 = value
                PropertyHasChanged("ExVal4")
            End If
        End Set
    End Property

    Public Property ExVal5() As Decimal
        Get
            Return _exVal5
        End Get
        Set(ByVal value As Decimal)
            If _exVal5 <> value Then
                _exVal5 = value
                PropertyHasChanged("ExVal5")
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

    ''' <summary>Set once the order has been interfaced to the ledger, after which it is locked.</summary>
    Public ReadOnly Property IsInterface() As Boolean
        Get
            Return _interfaced = "Y"
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transRef
    End Function

    ''' <summary>The sales definition of the order's type (empty when there is none).</summary>
    Public Function GetTransType() As SDInfo
        Return SDInfoList.GetSDInfo(_transCode)
    End Function

    ''' <summary>The order (SOH, with its totals) and its lines (SOD), as its report prints them.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {
            New ObjectShredder(Of SOHInfo)().ShredSingle(SOHInfoList.GetSOHInfo_Direct(_transRef), New DataTable("SOH"), LoadOption.OverwriteChanges),
            New ObjectShredder(Of SODInfo)().Shred(SODInfoList.GetSODInfoList_ByRef(_transRef), New DataTable("SOD"), LoadOption.OverwriteChanges)}
    End Function

#Region " Locking "
    ''' <summary>
    ''' An order is locked for one user at a time (velvatix_LOCKS, by its reference); the order's
    ''' family is the order itself.
    ''' </summary>
    Public Function isLocked() As Boolean Implements ILockable.isLocked
        Return Not String.IsNullOrEmpty(isLockedBy)
    End Function

    ''' <summary>The user who holds the lock; empty when nobody does.</summary>
    Public Function isLockedBy() As String Implements ILockable.isLockedBy
        Dim lockedBy As String = String.Empty
        If LOCK.IsLocked(Me, lockedBy) Then Return lockedBy
        Return String.Empty
    End Function

    Public Function LockingMessage() As String Implements ILockable.LockingMessage
        Return String.Format(SatResourceProxy.ResStr("Sales order {0} is locked by {1}"), _transRef, isLockedBy)
    End Function

    Public Function isLockedsomeWhereInFamily() As Boolean Implements ILockable.isLockedsomeWhereInFamily
        Return isLocked()
    End Function

    ''' <summary>Locks the order for the current user; False when another user holds it.</summary>
    Public Function LockMe() As Boolean Implements ILockable.LockMe
        Return LOCK.LockObject(Me, String.Empty)
    End Function

    Public Function LockMyFamily() As Boolean Implements ILockable.LockMyFamily
        Return LockMe()
    End Function
#End Region

    Private _lines As New List(Of SOD)

    ''' <summary>
    ''' The lines an import brings with the sales order; saving writes them in place of its stored
    ''' lines.
    ''' </summary>
    Public ReadOnly Property Lines() As List(Of SOD)
        Get
            Return _lines
        End Get
    End Property
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf TransCodeDefined, "TransCode")
    End Sub

    ''' <summary>The order's type must have a sales definition (SD).</summary>
    Private Shared Function TransCodeDefined(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim transCode As String = CType(target, SOH).TransCode
        If SDInfoList.ContainsCode(transCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Transaction type '{0}' has no sales definition"), transCode)
        Return False
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankSOH() As SOH
        Dim item As New SOH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new order; an empty reference gets the next number when the order is saved.</summary>
    Public Shared Function NewSOH(ByVal transRef As String) As SOH
        If Not String.IsNullOrEmpty(transRef) AndAlso Exists(transRef) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transRef)
        End If
        Return DataPortal.Create(Of SOH)(New Criteria(transRef))
    End Function

    Public Shared Function GetSOH(ByVal transRef As String) As SOH
        Return DataPortal.Fetch(Of SOH)(New Criteria(transRef))
    End Function

    ''' <summary>Deletes the sales order with its lines.</summary>
    Public Shared Sub DeleteSOH(ByVal transRef As String)
        DataPortal.Delete(New Criteria(transRef))
        SOHInfoList.InvalidateCache()
        SODInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' The orders of a workbook (see RowImport.ReadWorkbook), each the first row of its TransRef with
    ''' all the rows of that TransRef as its lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As SOHList
        Dim lines As DataTable = PO.RowImport.ReadWorkbook(fileName)
        Return ImportFromDataTable(PO.RowImport.FirstRowPer(lines, "TransRef"), lines)
    End Function

    ''' <summary>
    ''' One sales order for each row of master, with the rows of detail whose TransRef is its own as its
    ''' lines; nothing is saved until the list's PostRevision.
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As SOHList
        Dim list As New SOHList
        For Each row As DataRow In master.Rows
            Dim item As SOH = DataPortal.Create(Of SOH)(New Criteria(PO.RowImport.Text(row, "TransRef")))
            PO.RowImport.Fill(item, row)
            If detail IsNot Nothing Then
                For Each lineRow As DataRow In detail.Select()
                    If PO.RowImport.Text(lineRow, "TransRef") <> item.TransRef Then Continue For
                    Dim line As SOD = SOD.NewSOD(String.Empty, PO.RowImport.Text(lineRow, "TransLine"), Nothing)
                    PO.RowImport.Fill(line, lineRow)
                    item.Lines.Add(line)
                Next
            End If
            item.ValidationRules.CheckRules()
            list.Add(item)
        Next
        Return list
    End Function

    Public Overloads Overrides Function Save() As SOH
        Save = MyBase.Save()
        SOHInfoList.InvalidateCache()
    End Function

    Public Function CloneSOH(ByVal transRef As String) As SOH
        If Not String.IsNullOrEmpty(transRef) AndAlso Exists(transRef) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transRef)
        End If
        CloneSOH = MyBase.Clone
        CloneSOH._transRef = transRef
        CloneSOH.MarkNew()
        CloneSOH.ValidationRules.CheckRules()
    End Function

    ''' <summary>
    ''' The transfer-in dialog's calls, which name an order by its reference; it marks the rows of
    ''' new orders with 0 or a negative number, and those get the next number when saved.
    ''' </summary>
    Public Shared Function NewBO(ByVal ID As String) As SOH
        Return NewSOH(NewRowKey(ID))
    End Function

    Friend Shared Function NewRowKey(ByVal ID As String) As String
        Dim number As Integer
        If Integer.TryParse(ID, number) AndAlso number <= 0 Then Return String.Empty
        Return ID
    End Function

    Public Shared Function GetBO(ByVal ID As String) As SOH
        Return GetSOH(ID)
    End Function

    Public Shared Function Exists(ByVal transRef As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_SOH WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, transRef)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", "Release", "Verify", "Reject", "Lock", "Detail"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "SOH"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return SOHInfoList.GetSOHInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetSOH(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneSOH(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public TransRef As String
        Public Sub New(ByVal transRef As String)
            Me.TransRef = If(transRef, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal transRef As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@TRANS_REF", transRef)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _transRef = criteria.TransRef
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_SOH WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF"
                AddKeyParameters(cm, _DTB, criteria.TransRef)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.TransRef)
                    End If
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
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            If String.IsNullOrEmpty(_transRef) Then
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT TRANS_REF FROM velvatix_SOH WHERE DTB=@DTB"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    _transRef = NextNumber(cm)
                End Using
            End If
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_SOH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@TRANS_REF", _transRef.Trim)
                cm.Parameters.AddWithValue("@TRANS_CODE", _transCode.Trim)
                cm.Parameters.AddWithValue("@ORDER_NO", _orderNo.Trim)
                cm.Parameters.AddWithValue("@ORDER_DATE", _orderDate.DBValue)
                cm.Parameters.AddWithValue("@CUST_CODE", _custCode.Trim)
                cm.Parameters.AddWithValue("@CUST_REF", _custRef.Trim)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
                cm.Parameters.AddWithValue("@DELIV_ADD", _delivAdd.Trim)
                cm.Parameters.AddWithValue("@DELIV_ADDRESS", _delivAddress.Trim)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.Parameters.AddWithValue("@DNOTE_NO", _dNoteNo.Trim)
                cm.Parameters.AddWithValue("@DEL_DATE", _delDate.DBValue)
                cm.Parameters.AddWithValue("@PICK_DATE", _pickDate.DBValue)
                cm.Parameters.AddWithValue("@ACK_DATE", _ackDate.DBValue)
                cm.Parameters.AddWithValue("@PAY_DATE", _payDate.DBValue)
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
                cm.Parameters.AddWithValue("@EX_CUST_CODE1", _exCustCode1.Trim)
                cm.Parameters.AddWithValue("@EX_CUST_CODE2", _exCustCode2.Trim)
                cm.Parameters.AddWithValue("@EX_DATE1", _exDate1.DBValue)
                cm.Parameters.AddWithValue("@EX_DATE2", _exDate2.DBValue)
                cm.Parameters.AddWithValue("@EX_DATE3", _exDate3.DBValue)
                cm.Parameters.AddWithValue("@EX_DATE4", _exDate4.DBValue)
                cm.Parameters.AddWithValue("@EX_DATE5", _exDate5.DBValue)
                cm.Parameters.AddWithValue("@EX_VAL1", _exVal1)
                cm.Parameters.AddWithValue("@EX_VAL2", _exVal2)
                cm.Parameters.AddWithValue("@EX_VAL3", _exVal3)
                cm.Parameters.AddWithValue("@EX_VAL4", _exVal4)
                cm.Parameters.AddWithValue("@EX_VAL5", _exVal5)
                cm.Parameters.AddWithValue("@EX_TEXT1", _exText1.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT2", _exText2.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT3", _exText3.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT4", _exText4.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT5", _exText5.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT6", _exText6.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT7", _exText7.Trim)
                cm.Parameters.AddWithValue("@INTERFACED", _interfaced)
                cm.ExecuteNonQuery()
            End Using
            If _lines.Count > 0 Then
                DeleteLines(_transRef)
                For Each line As SOD In _lines
                    line.SaveFor(_transRef)
                Next
                _lines.Clear()
                SODInfoList.InvalidateCache()
            End If
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_transRef))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_SOH WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF"
                AddKeyParameters(cm, _DTB, criteria.TransRef)
                cm.ExecuteNonQuery()
            End Using
            DeleteLines(criteria.TransRef)
        End Using
    End Sub

    ''' <summary>Deletes the order's lines and their values (velvatix_SO_DET of the entity).</summary>
    Private Sub DeleteLines(ByVal transRef As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each sql As String In {"DELETE FROM velvatix_SOD WHERE DTB=@DTB AND TRANS_REF=@TRANS_REF", _
                                       "DELETE FROM velvatix_SO_DET" & _DTB & " WHERE TRANS_REF=@TRANS_REF"}
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = sql
                    AddKeyParameters(cm, _DTB, transRef)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' One more than the greatest number among the values the command reads; 1 when none is a
    ''' number. Orders and their lines are numbered so.
    ''' </summary>
    Friend Shared Function NextNumber(ByVal cm As SqlCommand) As String
        Dim last As Long = 0
        Using dr As SqlDataReader = cm.ExecuteReader
            While dr.Read
                Dim n As Long
                If Long.TryParse(Convert.ToString(dr(0)).Trim, n) Then last = Math.Max(last, n)
            End While
        End Using
        Return (last + 1).ToString
    End Function
#End Region

End Class
End Namespace
