Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' A commitment: a line (PoLine) of a purchase or sales order (PoNo) charged to a budget code of the
''' work breakdown, with its amounts, values and analysis codes. A line keeps its versions: a new
''' version (NewVersion) is a copy, not yet approved, that replaces the approved one as the line's
''' current version (the one GetCMM and the list give); older versions stay stored.
''' </summary>
<Serializable()> _
Public Class CMM
    Inherits BusinessBase(Of CMM)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _poNo As String = String.Empty
    Private _poLine As Integer
    Private _version As Integer
    Private _budgetCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _analN0 As String = String.Empty
    Private _analN1 As String = String.Empty
    Private _analN2 As String = String.Empty
    Private _analN3 As String = String.Empty
    Private _analN4 As String = String.Empty
    Private _analN5 As String = String.Empty
    Private _analN6 As String = String.Empty
    Private _analN7 As String = String.Empty
    Private _analN8 As String = String.Empty
    Private _analN9 As String = String.Empty
    Private _apprStatus As String = String.Empty
    Private _apprBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _apprNotes As String = String.Empty

    Public ReadOnly Property PoNo() As String
        Get
            Return _poNo
        End Get
    End Property

    Public ReadOnly Property PoLine() As Integer
        Get
            Return _poLine
        End Get
    End Property

    Public Property Version() As Integer
        Get
            Return _version
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("Version", True)
            If _version <> value Then
                _version = value
                PropertyHasChanged("Version")
            End If
        End Set
    End Property

    Public Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("BudgetCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _budgetCode.Equals(value) Then
                _budgetCode = value
                PropertyHasChanged("BudgetCode")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return _period
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Period", True)
            If value Is Nothing Then value = String.Empty
            If Not _period.Equals(value) Then
                _period = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("TransDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Text.Equals(value) Then
                _transDate.Text = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("Amount", True)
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
            CanWriteProperty("TransAmount", True)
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
            CanWriteProperty("ConvCode", True)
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
            CanWriteProperty("ConvRate", True)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("Value1", True)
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
            CanWriteProperty("Value2", True)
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
            CanWriteProperty("Value3", True)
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
            CanWriteProperty("Value4", True)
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
            CanWriteProperty("Value5", True)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property AnalN0() As String
        Get
            Return _analN0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN0", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN0.Equals(value) Then
                _analN0 = value
                PropertyHasChanged("AnalN0")
            End If
        End Set
    End Property

    Public Property AnalN1() As String
        Get
            Return _analN1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN1", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN1.Equals(value) Then
                _analN1 = value
                PropertyHasChanged("AnalN1")
            End If
        End Set
    End Property

    Public Property AnalN2() As String
        Get
            Return _analN2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN2", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN2.Equals(value) Then
                _analN2 = value
                PropertyHasChanged("AnalN2")
            End If
        End Set
    End Property

    Public Property AnalN3() As String
        Get
            Return _analN3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN3", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN3.Equals(value) Then
                _analN3 = value
                PropertyHasChanged("AnalN3")
            End If
        End Set
    End Property

    Public Property AnalN4() As String
        Get
            Return _analN4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN4", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN4.Equals(value) Then
                _analN4 = value
                PropertyHasChanged("AnalN4")
            End If
        End Set
    End Property

    Public Property AnalN5() As String
        Get
            Return _analN5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN5", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN5.Equals(value) Then
                _analN5 = value
                PropertyHasChanged("AnalN5")
            End If
        End Set
    End Property

    Public Property AnalN6() As String
        Get
            Return _analN6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN6", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN6.Equals(value) Then
                _analN6 = value
                PropertyHasChanged("AnalN6")
            End If
        End Set
    End Property

    Public Property AnalN7() As String
        Get
            Return _analN7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN7", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN7.Equals(value) Then
                _analN7 = value
                PropertyHasChanged("AnalN7")
            End If
        End Set
    End Property

    Public Property AnalN8() As String
        Get
            Return _analN8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN8", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN8.Equals(value) Then
                _analN8 = value
                PropertyHasChanged("AnalN8")
            End If
        End Set
    End Property

    Public Property AnalN9() As String
        Get
            Return _analN9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalN9", True)
            If value Is Nothing Then value = String.Empty
            If Not _analN9.Equals(value) Then
                _analN9 = value
                PropertyHasChanged("AnalN9")
            End If
        End Set
    End Property

    Public Property ApprStatus() As String
        Get
            Return _apprStatus
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprStatus", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprStatus.Equals(value) Then
                _apprStatus = value
                PropertyHasChanged("ApprStatus")
            End If
        End Set
    End Property

    Public Property ApprBy() As String
        Get
            Return _apprBy
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprBy", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprBy.Equals(value) Then
                _apprBy = value
                PropertyHasChanged("ApprBy")
            End If
        End Set
    End Property

    Public Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprDate.Text.Equals(value) Then
                _apprDate.Text = value
                PropertyHasChanged("ApprDate")
            End If
        End Set
    End Property

    Public Property ApprNotes() As String
        Get
            Return _apprNotes
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprNotes", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprNotes.Equals(value) Then
                _apprNotes = value
                PropertyHasChanged("ApprNotes")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _poNo, _poLine)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PoNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PoNo", 20))
        ValidationRules.AddRule(AddressOf BudgetCodeIsStored, "BudgetCode")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The line is charged to the code of a stored item of the work breakdown.</summary>
    Private Shared Function BudgetCodeIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If WBIInfoList.GetWBICodeDic.ContainsKey(CType(target, CMM)._budgetCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("WBS code {0} is not defined"), CType(target, CMM)._budgetCode)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewCMM(ByVal pPoNo As String, ByVal pPoLine As Integer) As CMM
        If KeyDuplicated(pPoNo, pPoLine) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("CMM"))
        End If
        Return DataPortal.Create(Of CMM)(New Criteria(pPoNo, pPoLine))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetCMM(ByVal pPoNo As String, ByVal pPoLine As Integer) As CMM
        Return DataPortal.Fetch(Of CMM)(New Criteria(pPoNo, pPoLine))
    End Function

    Public Shared Sub DeleteCMM(ByVal pPoNo As String, ByVal pPoLine As Integer)
        DataPortal.Delete(New Criteria(pPoNo, pPoLine))
    End Sub

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pPoNo As String, ByVal pPoLine As Integer) As Boolean
        Return CMMInfoList.ContainsCode(pPoNo, pPoLine)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pPoNo As String, ByVal pPoLine As Integer) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CMM WHERE DTB = @DTB AND PO_NO = @PO_NO AND PO_LINE = @PO_LINE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pPoNo, pPoLine)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As CMM
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CMM")))
        ApplyEdit()
        Save = MyBase.Save()
        CMMInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy of this line, not approved, to be inserted when saved as the first version of another
    ''' line: pPoLine of pPoNo, else the next line of this order.
    ''' </summary>
    Public Function CloneCMM(Optional ByVal pPoNo As String = Nothing, Optional ByVal pPoLine As Integer = 0) As CMM
        If String.IsNullOrEmpty(pPoNo) Then pPoNo = _poNo
        If pPoLine = 0 Then pPoLine = CMMInfoList.GetCMMInfoList().Where(Function(c) c.PoNo = pPoNo).Select(Function(c) c.PoLine).DefaultIfEmpty(0).Max + 1
        If KeyDuplicated(pPoNo, pPoLine) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("CMM"))
        End If
        Dim item As CMM = MyBase.Clone()
        item._poNo = pPoNo
        item._poLine = pPoLine
        item._version = 1
        item.ClearApproval()
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Approve", "NewRevision"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CMM"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CMMInfoList.GetCMMInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it (order:line).</summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim keys As String() = (id & ":").Split(":"c)
        Return GetCMM(keys(0), CInt(keys(1)))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = (newId & ":").Split(":"c)
        Return CloneCMM(keys(0), CInt(keys(1)))
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pPoNo As String, ByVal pPoLine As Integer)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@PO_NO", If(pPoNo, String.Empty).Trim())
        cm.Parameters.AddWithValue("@PO_LINE", pPoLine)
    End Sub

    Public Const Approved As String = "Approved"

    ''' <summary>The name of the item of the line's budget code.</summary>
    Public ReadOnly Property WbsName() As String
        Get
            Dim item As WBIInfo = Nothing
            If WBIInfoList.GetWBICodeDic.TryGetValue(_budgetCode, item) Then Return item.WbsName
            Return String.Empty
        End Get
    End Property

    ''' <summary>An approved line may not be changed (a new version may be made of it).</summary>
    Public Sub CheckStatusBeforeEditing()
        If _apprStatus = Approved Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} has been {2}"), SatResourceProxy.ResStr("CMM"), ToString, _apprStatus)
        End If
    End Sub

    ''' <summary>Approves the line with the approver's notes and saves it.</summary>
    Public Sub Approve(ByVal pNotes As String)
        CheckStatusBeforeEditing()
        ApprStatus = Approved
        ApprBy = Context.velvatixContext.CurrentUserCode
        ApprDate = New SmartDate(Today).Text
        ApprNotes = pNotes
        Save()
    End Sub

    ''' <summary>Stores a copy of the line as its next version, not approved; its number.</summary>
    Public Function NewVersion() As Integer
        Dim item As CMM = MyBase.Clone()
        item._version = _version + 1
        item.ClearApproval()
        item.MarkNew()
        item.Save()
        Return item._version
    End Function

    Private Sub ClearApproval()
        _apprStatus = String.Empty
        _apprBy = String.Empty
        _apprDate = New SmartDate()
        _apprNotes = String.Empty
    End Sub

    ''' <summary>The line as a table, for its form.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {New ObjectShredder(Of CMM)().ShredSingle(Me, Nothing, LoadOption.OverwriteChanges)}
    End Function

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _poNo = criteria.PoNo
        _poLine = criteria.PoLine
        _version = 1
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT TOP 1 * FROM velvatix_CMM WHERE DTB = @DTB AND PO_NO = @PO_NO AND PO_LINE = @PO_LINE ORDER BY VERSION DESC"
                AddKeyParameters(cm, _DTB, criteria.PoNo, criteria.PoLine)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _poNo = dr.GetString("PO_NO").TrimEnd()
                        _poLine = dr.GetInt32("PO_LINE")
                        _version = dr.GetInt32("VERSION")
                        _budgetCode = dr.GetString("BUDGET_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _period = dr.GetString("PERIOD").TrimEnd()
                        _transDate = New SmartDate(dr.GetDateTime("TRANS_DATE"))
                        _amount = dr.GetDecimal("AMOUNT")
                        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
                        _convCode = dr.GetString("CONV_CODE").TrimEnd()
                        _convRate = dr.GetDecimal("CONV_RATE")
                        _value1 = dr.GetDecimal("VALUE1")
                        _value2 = dr.GetDecimal("VALUE2")
                        _value3 = dr.GetDecimal("VALUE3")
                        _value4 = dr.GetDecimal("VALUE4")
                        _value5 = dr.GetDecimal("VALUE5")
                        _analN0 = dr.GetString("ANAL_N0").TrimEnd()
                        _analN1 = dr.GetString("ANAL_N1").TrimEnd()
                        _analN2 = dr.GetString("ANAL_N2").TrimEnd()
                        _analN3 = dr.GetString("ANAL_N3").TrimEnd()
                        _analN4 = dr.GetString("ANAL_N4").TrimEnd()
                        _analN5 = dr.GetString("ANAL_N5").TrimEnd()
                        _analN6 = dr.GetString("ANAL_N6").TrimEnd()
                        _analN7 = dr.GetString("ANAL_N7").TrimEnd()
                        _analN8 = dr.GetString("ANAL_N8").TrimEnd()
                        _analN9 = dr.GetString("ANAL_N9").TrimEnd()
                        _apprStatus = dr.GetString("APPR_STATUS").TrimEnd()
                        _apprBy = dr.GetString("APPR_BY").TrimEnd()
                        _apprDate = New SmartDate(dr.GetDateTime("APPR_DATE"))
                        _apprNotes = dr.GetString("APPR_NOTES").TrimEnd()
                        MarkOld()
                    Else
                        _poNo = criteria.PoNo
                        _poLine = criteria.PoLine
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CMM_InsertUpdate"
                AddKeyParameters(cm, _DTB, _poNo, _poLine)
                cm.Parameters.AddWithValue("@VERSION", _version)
                cm.Parameters.AddWithValue("@BUDGET_CODE", _budgetCode.Trim())
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim())
                cm.Parameters.AddWithValue("@TRANS_DATE", If(_transDate.IsEmpty, CObj(DBNull.Value), _transDate.Date))
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@TRANS_AMOUNT", _transAmount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim())
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@ANAL_N0", _analN0.Trim())
                cm.Parameters.AddWithValue("@ANAL_N1", _analN1.Trim())
                cm.Parameters.AddWithValue("@ANAL_N2", _analN2.Trim())
                cm.Parameters.AddWithValue("@ANAL_N3", _analN3.Trim())
                cm.Parameters.AddWithValue("@ANAL_N4", _analN4.Trim())
                cm.Parameters.AddWithValue("@ANAL_N5", _analN5.Trim())
                cm.Parameters.AddWithValue("@ANAL_N6", _analN6.Trim())
                cm.Parameters.AddWithValue("@ANAL_N7", _analN7.Trim())
                cm.Parameters.AddWithValue("@ANAL_N8", _analN8.Trim())
                cm.Parameters.AddWithValue("@ANAL_N9", _analN9.Trim())
                cm.Parameters.AddWithValue("@APPR_STATUS", _apprStatus.Trim())
                cm.Parameters.AddWithValue("@APPR_BY", _apprBy.Trim())
                cm.Parameters.AddWithValue("@APPR_DATE", If(_apprDate.IsEmpty, CObj(DBNull.Value), _apprDate.Date))
                cm.Parameters.AddWithValue("@APPR_NOTES", _apprNotes.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_poNo, _poLine))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CMM WHERE DTB = @DTB AND PO_NO = @PO_NO AND PO_LINE = @PO_LINE"
                AddKeyParameters(cm, _DTB, criteria.PoNo, criteria.PoLine)
                cm.ExecuteNonQuery()
            End Using
        End Using
        CMMInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public PoNo As String
        Public PoLine As Integer
        Public Sub New(ByVal pPoNo As String, ByVal pPoLine As Integer)
            PoNo = pPoNo
            PoLine = pPoLine
        End Sub
    End Class

#End Region

End Class

End Namespace
