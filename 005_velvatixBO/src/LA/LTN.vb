Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A loan transaction of a contract: amounts, interest, dates and ten analysis codes. Once
''' approved it is locked against editing.
''' </summary>
<Serializable()> _
Public Class LTN
    Inherits Csla.BusinessBase(Of LTN)

#Region " Business Properties "

    Private _DTB As String
    Private _lineId As Integer
    Private _ctrNo As String = String.Empty
    Private _transType As String = String.Empty
    Private _treference As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _transDate As Helper.SmartDate
    Private _payDate As Helper.SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _interest As Decimal
    Private _interestDate As Helper.SmartDate
    Private _interestPrd As String = String.Empty
    Private _extDate1 As Helper.SmartDate
    Private _extDate2 As Helper.SmartDate
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _nclt0 As String = String.Empty
    Private _nclt1 As String = String.Empty
    Private _nclt2 As String = String.Empty
    Private _nclt3 As String = String.Empty
    Private _nclt4 As String = String.Empty
    Private _nclt5 As String = String.Empty
    Private _nclt6 As String = String.Empty
    Private _nclt7 As String = String.Empty
    Private _nclt8 As String = String.Empty
    Private _nclt9 As String = String.Empty
    Private _entryBy As String = String.Empty
    Private _entryDate As Helper.SmartDate
    Private _status As String = String.Empty
    Private _approvedBy As String = String.Empty
    Private _approvedDate As Helper.SmartDate
    Private _approvalNotes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineId() As Integer
        Get
            Return _lineId
        End Get
    End Property

    Public Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ctrNo.Equals(value) Then
                _ctrNo = value
                PropertyHasChanged("CtrNo")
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

    Public Property Treference() As String
        Get
            Return _treference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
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

    Public Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Text.Equals(value) Then
                _transDate.Text = value
                PropertyHasChanged("TransDate")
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

    Public Property TransAmount() As Decimal
        Get
            Return _transAmount
        End Get
        Set(ByVal value As Decimal)
            If _transAmount <> value Then
                _transAmount = value
                PropertyHasChanged("TransAmount")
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
            End If
        End Set
    End Property

    Public Property Interest() As Decimal
        Get
            Return _interest
        End Get
        Set(ByVal value As Decimal)
            If _interest <> value Then
                _interest = value
                PropertyHasChanged("Interest")
            End If
        End Set
    End Property

    Public Property InterestDate() As String
        Get
            Return _interestDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _interestDate.Text.Equals(value) Then
                _interestDate.Text = value
                PropertyHasChanged("InterestDate")
            End If
        End Set
    End Property

    Public Property InterestPrd() As String
        Get
            Return _interestPrd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _interestPrd.Equals(value) Then
                _interestPrd = value
                PropertyHasChanged("InterestPrd")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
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

    Public Property Nclt0() As String
        Get
            Return _nclt0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt0.Equals(value) Then
                _nclt0 = value
                PropertyHasChanged("Nclt0")
            End If
        End Set
    End Property

    Public Property Nclt1() As String
        Get
            Return _nclt1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt1.Equals(value) Then
                _nclt1 = value
                PropertyHasChanged("Nclt1")
            End If
        End Set
    End Property

    Public Property Nclt2() As String
        Get
            Return _nclt2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt2.Equals(value) Then
                _nclt2 = value
                PropertyHasChanged("Nclt2")
            End If
        End Set
    End Property

    Public Property Nclt3() As String
        Get
            Return _nclt3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt3.Equals(value) Then
                _nclt3 = value
                PropertyHasChanged("Nclt3")
            End If
        End Set
    End Property

    Public Property Nclt4() As String
        Get
            Return _nclt4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt4.Equals(value) Then
                _nclt4 = value
                PropertyHasChanged("Nclt4")
            End If
        End Set
    End Property

    Public Property Nclt5() As String
        Get
            Return _nclt5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt5.Equals(value) Then
                _nclt5 = value
                PropertyHasChanged("Nclt5")
            End If
        End Set
    End Property

    Public Property Nclt6() As String
        Get
            Return _nclt6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt6.Equals(value) Then
                _nclt6 = value
                PropertyHasChanged("Nclt6")
            End If
        End Set
    End Property

    Public Property Nclt7() As String
        Get
            Return _nclt7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt7.Equals(value) Then
                _nclt7 = value
                PropertyHasChanged("Nclt7")
            End If
        End Set
    End Property

    Public Property Nclt8() As String
        Get
            Return _nclt8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt8.Equals(value) Then
                _nclt8 = value
                PropertyHasChanged("Nclt8")
            End If
        End Set
    End Property

    Public Property Nclt9() As String
        Get
            Return _nclt9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nclt9.Equals(value) Then
                _nclt9 = value
                PropertyHasChanged("Nclt9")
            End If
        End Set
    End Property

    Public Property EntryBy() As String
        Get
            Return _entryBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _entryBy.Equals(value) Then
                _entryBy = value
                PropertyHasChanged("EntryBy")
            End If
        End Set
    End Property

    Public Property EntryDate() As String
        Get
            Return _entryDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _entryDate.Text.Equals(value) Then
                _entryDate.Text = value
                PropertyHasChanged("EntryDate")
            End If
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _status.Equals(value) Then
                _status = value
                PropertyHasChanged("Status")
            End If
        End Set
    End Property

    Public Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvedBy.Equals(value) Then
                _approvedBy = value
                PropertyHasChanged("ApprovedBy")
            End If
        End Set
    End Property

    Public Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvedDate.Text.Equals(value) Then
                _approvedDate.Text = value
                PropertyHasChanged("ApprovedDate")
            End If
        End Set
    End Property

    Public Property ApprovalNotes() As String
        Get
            Return _approvalNotes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvalNotes.Equals(value) Then
                _approvalNotes = value
                PropertyHasChanged("ApprovalNotes")
            End If
        End Set
    End Property

    ''' <summary>An approved transaction is locked: closed for further editing.</summary>
    Public Function isLocked() As Boolean
        Return _status = "L"
    End Function

    ''' <summary>Stops editing or deleting a locked transaction.</summary>
    Public Sub CheckStatusBeforeEditing()
        If isLocked() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Transaction {0} has been locked by {1} on {2}"), _lineId, _approvedBy, _approvedDate.Text)
        End If
    End Sub

    ''' <summary>
    ''' Locks the transaction with the approver's notes and saves it. It needs the permission
    ''' velvatix.BO.LA.LTN.Approve, and a locked transaction can not be approved again.
    ''' </summary>
    Public Sub Approve(ByVal notes As String)
        If Not UsrMan.Permission.isPermited(GetType(LTN).ToString & ".Approve") Then
            ExceptionThower.NoAccess(GetType(LTN).ToString & ".Approve")
        End If
        CheckStatusBeforeEditing()
        _status = "L"
        _approvedBy = Context.velvatixContext.CurrentUserCode
        _approvedDate.Date = Today
        _approvalNotes = If(notes, String.Empty)
        MarkDirty()
        Save()
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _lineId.ToString
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CNInfoList.ContainsCode, "ConvCode")
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankLTN() As LTN
        Dim item As New LTN
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity. Line id 0 takes the next free
    ''' one when the line is saved.
    ''' </summary>
    Public Shared Function NewLTN(ByVal lineId As Integer) As LTN
        If lineId <> 0 AndAlso KeyDuplicated(lineId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), lineId.ToString)
        End If
        Return DataPortal.Create(Of LTN)(New Criteria(lineId))
    End Function

    Public Shared Function GetLTN(ByVal lineId As Integer) As LTN
        Return DataPortal.Fetch(Of LTN)(New Criteria(lineId))
    End Function

    Public Shared Sub DeleteLTN(ByVal lineId As Integer)
        DataPortal.Delete(New Criteria(lineId))
        LTNInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As LTN
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LTN")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        LTNInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneLTN(ByVal lineId As Integer) As LTN
        If lineId <> 0 AndAlso KeyDuplicated(lineId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), lineId.ToString)
        End If
        Dim copy As LTN = MyBase.Clone()
        copy.SetKey(New Criteria(lineId))
        ' The copy is a new transaction: not approved yet.
        copy._status = String.Empty
        copy._approvedBy = String.Empty
        copy._approvedDate = New Helper.SmartDate
        copy._approvalNotes = String.Empty
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _lineId = criteria.LineId
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteLTN drop.
    ''' </summary>
    Public Shared Function Exists(ByVal lineId As Integer) As Boolean
        Return LTNInfoList.ContainsCode(lineId)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal lineId As Integer) As Boolean
        Dim criteria As New Criteria(lineId)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_LTN WHERE DTB=@DTB AND LINE_ID=@LINE_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LINE_ID", criteria.LineId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LTN WHERE DTB=@DTB AND LINE_ID=@LINE_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria.LineId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _lineId = dr.GetInt32("LINE_ID")
                        _ctrNo = dr.GetString("CTR_NO").Trim
                        _transType = dr.GetString("TRANS_TYPE").Trim
                        _treference = dr.GetString("TREFERENCE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _transDate.Text = dr.GetString("TRANS_DATE")
                        _payDate.Text = dr.GetString("PAY_DATE")
                        _amount = dr.GetDecimal("AMOUNT")
                        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _convRate = dr.GetDecimal("CONV_RATE")
                        _interest = dr.GetDecimal("INTEREST")
                        _interestDate.Text = dr.GetString("INTEREST_DATE")
                        _interestPrd = dr.GetString("INTEREST_PRD").Trim
                        _extDate1.Text = dr.GetString("EXT_DATE1")
                        _extDate2.Text = dr.GetString("EXT_DATE2")
                        _value1 = dr.GetDecimal("VALUE1")
                        _value2 = dr.GetDecimal("VALUE2")
                        _value3 = dr.GetDecimal("VALUE3")
                        _value4 = dr.GetDecimal("VALUE4")
                        _value5 = dr.GetDecimal("VALUE5")
                        _nclt0 = dr.GetString("NCLT0").Trim
                        _nclt1 = dr.GetString("NCLT1").Trim
                        _nclt2 = dr.GetString("NCLT2").Trim
                        _nclt3 = dr.GetString("NCLT3").Trim
                        _nclt4 = dr.GetString("NCLT4").Trim
                        _nclt5 = dr.GetString("NCLT5").Trim
                        _nclt6 = dr.GetString("NCLT6").Trim
                        _nclt7 = dr.GetString("NCLT7").Trim
                        _nclt8 = dr.GetString("NCLT8").Trim
                        _nclt9 = dr.GetString("NCLT9").Trim
                        _entryBy = dr.GetString("ENTRY_BY").Trim
                        _entryDate.Text = dr.GetString("ENTRY_DATE")
                        _status = dr.GetString("STATUS").Trim
                        _approvedBy = dr.GetString("APPROVED_BY").Trim
                        _approvedDate.Text = dr.GetString("APPROVED_DATE")
                        _approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                If IsNew Then
                    If _lineId = 0 Then _lineId = NextLineId(cn)
                    _entryBy = Context.velvatixContext.CurrentUserCode
                    _entryDate.Date = Today
                End If
                cm.CommandText = "velvatix_LTN_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", _lineId)
                cm.Parameters.AddWithValue("@CTR_NO", _ctrNo.Trim)
                cm.Parameters.AddWithValue("@TRANS_TYPE", _transType.Trim)
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.DBValue)
                cm.Parameters.AddWithValue("@PAY_DATE", _payDate.DBValue)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@TRANS_AMOUNT", _transAmount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@INTEREST", _interest)
                cm.Parameters.AddWithValue("@INTEREST_DATE", _interestDate.DBValue)
                cm.Parameters.AddWithValue("@INTEREST_PRD", _interestPrd.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValue)
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.DBValue)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@NCLT0", _nclt0.Trim)
                cm.Parameters.AddWithValue("@NCLT1", _nclt1.Trim)
                cm.Parameters.AddWithValue("@NCLT2", _nclt2.Trim)
                cm.Parameters.AddWithValue("@NCLT3", _nclt3.Trim)
                cm.Parameters.AddWithValue("@NCLT4", _nclt4.Trim)
                cm.Parameters.AddWithValue("@NCLT5", _nclt5.Trim)
                cm.Parameters.AddWithValue("@NCLT6", _nclt6.Trim)
                cm.Parameters.AddWithValue("@NCLT7", _nclt7.Trim)
                cm.Parameters.AddWithValue("@NCLT8", _nclt8.Trim)
                cm.Parameters.AddWithValue("@NCLT9", _nclt9.Trim)
                cm.Parameters.AddWithValue("@ENTRY_BY", _entryBy.Trim)
                cm.Parameters.AddWithValue("@ENTRY_DATE", _entryDate.DBValue)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
                cm.Parameters.AddWithValue("@APPROVED_BY", _approvedBy.Trim)
                cm.Parameters.AddWithValue("@APPROVED_DATE", _approvedDate.DBValue)
                cm.Parameters.AddWithValue("@APPROVAL_NOTES", _approvalNotes.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function NextLineId(ByVal cn As ConnectionManager) As Integer
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = <Script>SELECT COALESCE(MAX(LINE_ID), 0) + 1 FROM velvatix_LA_LTN WHERE DTB=@DTB</Script>.Value.Trim
            cm.Parameters.AddWithValue("@DTB", _DTB)
            Return CInt(cm.ExecuteScalar())
        End Using
    End Function

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_LTN WHERE DTB=@DTB AND LINE_ID=@LINE_ID</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_ID", criteria.LineId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public LineId As Integer
        Public Sub New(ByVal lineId As Integer)
            Me.LineId = lineId
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one LTN row, an item of LTNInfoList.
''' </summary>
<Serializable()> _
Public Class LTNInfo
    Inherits ReadOnlyBase(Of LTNInfo)
    Implements IInfo

    Private _lineId As Integer
    Private _ctrNo As String = String.Empty
    Private _transType As String = String.Empty
    Private _treference As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _transDate As Helper.SmartDate
    Private _payDate As Helper.SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _interest As Decimal
    Private _interestDate As Helper.SmartDate
    Private _interestPrd As String = String.Empty
    Private _extDate1 As Helper.SmartDate
    Private _extDate2 As Helper.SmartDate
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _nclt0 As String = String.Empty
    Private _nclt1 As String = String.Empty
    Private _nclt2 As String = String.Empty
    Private _nclt3 As String = String.Empty
    Private _nclt4 As String = String.Empty
    Private _nclt5 As String = String.Empty
    Private _nclt6 As String = String.Empty
    Private _nclt7 As String = String.Empty
    Private _nclt8 As String = String.Empty
    Private _nclt9 As String = String.Empty
    Private _entryBy As String = String.Empty
    Private _entryDate As Helper.SmartDate
    Private _status As String = String.Empty
    Private _approvedBy As String = String.Empty
    Private _approvedDate As Helper.SmartDate
    Private _approvalNotes As String = String.Empty

    Public ReadOnly Property LineId() As Integer
        Get
            Return _lineId
        End Get
    End Property

    Public ReadOnly Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
    End Property

    Public ReadOnly Property TransType() As String
        Get
            Return _transType
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
    End Property

    Public ReadOnly Property PayDate() As String
        Get
            Return _payDate.Text
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property TransAmount() As Decimal
        Get
            Return _transAmount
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

    Public ReadOnly Property Interest() As Decimal
        Get
            Return _interest
        End Get
    End Property

    Public ReadOnly Property InterestDate() As String
        Get
            Return _interestDate.Text
        End Get
    End Property

    Public ReadOnly Property InterestPrd() As String
        Get
            Return _interestPrd
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
    End Property

    Public ReadOnly Property Value1() As Decimal
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As Decimal
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As Decimal
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As Decimal
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As Decimal
        Get
            Return _value5
        End Get
    End Property

    Public ReadOnly Property Nclt0() As String
        Get
            Return _nclt0
        End Get
    End Property

    Public ReadOnly Property Nclt1() As String
        Get
            Return _nclt1
        End Get
    End Property

    Public ReadOnly Property Nclt2() As String
        Get
            Return _nclt2
        End Get
    End Property

    Public ReadOnly Property Nclt3() As String
        Get
            Return _nclt3
        End Get
    End Property

    Public ReadOnly Property Nclt4() As String
        Get
            Return _nclt4
        End Get
    End Property

    Public ReadOnly Property Nclt5() As String
        Get
            Return _nclt5
        End Get
    End Property

    Public ReadOnly Property Nclt6() As String
        Get
            Return _nclt6
        End Get
    End Property

    Public ReadOnly Property Nclt7() As String
        Get
            Return _nclt7
        End Get
    End Property

    Public ReadOnly Property Nclt8() As String
        Get
            Return _nclt8
        End Get
    End Property

    Public ReadOnly Property Nclt9() As String
        Get
            Return _nclt9
        End Get
    End Property

    Public ReadOnly Property EntryBy() As String
        Get
            Return _entryBy
        End Get
    End Property

    Public ReadOnly Property EntryDate() As String
        Get
            Return _entryDate.Text
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
    End Property

    Public ReadOnly Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprovalNotes() As String
        Get
            Return _approvalNotes
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _ctrNo
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    ''' <summary>
    ''' Stops changes to a transaction dated before the ledger's open dates: once the ledger has
    ''' been closed up to a date, what lies before it stays as it is.
    ''' </summary>
    Public Sub CheckOpenTimeBeforeEditing()
        Dim openFrom As New Helper.SmartDate(LDInfo.GetLDInfo.FromDate)
        If Not openFrom.IsEmpty AndAlso _transDate.Date < openFrom.Date Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Transaction {0} of {1} lies before the open date {2} of the ledger"), _lineId, _transDate.Text, openFrom.Text)
        End If
    End Sub

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        LTNInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _lineId.ToString
    End Function

    Friend Shared Function GetLTNInfo(ByVal dr As SafeDataReader) As LTNInfo
        Return New LTNInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyLTNInfo() As LTNInfo
        Return New LTNInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _lineId = dr.GetInt32("LINE_ID")
        _ctrNo = dr.GetString("CTR_NO").Trim
        _transType = dr.GetString("TRANS_TYPE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _transDate.Text = dr.GetString("TRANS_DATE")
        _payDate.Text = dr.GetString("PAY_DATE")
        _amount = dr.GetDecimal("AMOUNT")
        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = dr.GetDecimal("CONV_RATE")
        _interest = dr.GetDecimal("INTEREST")
        _interestDate.Text = dr.GetString("INTEREST_DATE")
        _interestPrd = dr.GetString("INTEREST_PRD").Trim
        _extDate1.Text = dr.GetString("EXT_DATE1")
        _extDate2.Text = dr.GetString("EXT_DATE2")
        _value1 = dr.GetDecimal("VALUE1")
        _value2 = dr.GetDecimal("VALUE2")
        _value3 = dr.GetDecimal("VALUE3")
        _value4 = dr.GetDecimal("VALUE4")
        _value5 = dr.GetDecimal("VALUE5")
        _nclt0 = dr.GetString("NCLT0").Trim
        _nclt1 = dr.GetString("NCLT1").Trim
        _nclt2 = dr.GetString("NCLT2").Trim
        _nclt3 = dr.GetString("NCLT3").Trim
        _nclt4 = dr.GetString("NCLT4").Trim
        _nclt5 = dr.GetString("NCLT5").Trim
        _nclt6 = dr.GetString("NCLT6").Trim
        _nclt7 = dr.GetString("NCLT7").Trim
        _nclt8 = dr.GetString("NCLT8").Trim
        _nclt9 = dr.GetString("NCLT9").Trim
        _entryBy = dr.GetString("ENTRY_BY").Trim
        _entryDate.Text = dr.GetString("ENTRY_DATE")
        _status = dr.GetString("STATUS").Trim
        _approvedBy = dr.GetString("APPROVED_BY").Trim
        _approvedDate.Text = dr.GetString("APPROVED_DATE")
        _approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
    End Sub
End Class

End Namespace
