Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A bank account of the business entity (bank details), keyed by bank code and its sequence
''' number, as payments and debits name it.
''' </summary>
<Serializable()> _
Public Class BK
    Inherits Csla.BusinessBase(Of BK)

#Region " Business Properties "

    Private _DTB As String
    Private _bankCode As String = String.Empty
    Private _bankSequence As String = String.Empty
    Private _lookup As String = String.Empty
    Private _bank As String = String.Empty
    Private _branch As String = String.Empty
    Private _accName As String = String.Empty
    Private _accNum As String = String.Empty
    Private _sortCode As String = String.Empty
    Private _addressCode As String = String.Empty
    Private _transRef As String = String.Empty
    Private _transLimit As Decimal
    Private _comments As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property BankCode() As String
        Get
            Return _bankCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property BankSequence() As String
        Get
            Return _bankSequence
        End Get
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

    Public Property Bank() As String
        Get
            Return _bank
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bank.Equals(value) Then
                _bank = value
                PropertyHasChanged("Bank")
            End If
        End Set
    End Property

    Public Property Branch() As String
        Get
            Return _branch
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _branch.Equals(value) Then
                _branch = value
                PropertyHasChanged("Branch")
            End If
        End Set
    End Property

    Public Property AccName() As String
        Get
            Return _accName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accName.Equals(value) Then
                _accName = value
                PropertyHasChanged("AccName")
            End If
        End Set
    End Property

    Public Property AccNum() As String
        Get
            Return _accNum
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accNum.Equals(value) Then
                _accNum = value
                PropertyHasChanged("AccNum")
            End If
        End Set
    End Property

    Public Property SortCode() As String
        Get
            Return _sortCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sortCode.Equals(value) Then
                _sortCode = value
                PropertyHasChanged("SortCode")
            End If
        End Set
    End Property

    Public Property AddressCode() As String
        Get
            Return _addressCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _addressCode.Equals(value) Then
                _addressCode = value
                PropertyHasChanged("AddressCode")
            End If
        End Set
    End Property

    Public Property TransRef() As String
        Get
            Return _transRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transRef.Equals(value) Then
                _transRef = value
                PropertyHasChanged("TransRef")
            End If
        End Set
    End Property

    Public Property TransLimit() As Decimal
        Get
            Return _transLimit
        End Get
        Set(ByVal value As Decimal)
            If _transLimit <> value Then
                _transLimit = value
                PropertyHasChanged("TransLimit")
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

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _bankCode, _bankSequence)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "BankCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BankCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "BankSequence")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("BankSequence", 5))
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
    Public Shared Function BlankBK() As BK
        Dim item As New BK
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewBK(ByVal bankCode As String, ByVal bankSequence As String) As BK
        If KeyDuplicated(bankCode, bankSequence) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", bankCode, bankSequence))
        End If
        Return DataPortal.Create(Of BK)(New Criteria(bankCode, bankSequence))
    End Function

    Public Shared Function GetBK(ByVal bankCode As String, ByVal bankSequence As String) As BK
        Return DataPortal.Fetch(Of BK)(New Criteria(bankCode, bankSequence))
    End Function

    Public Shared Sub DeleteBK(ByVal bankCode As String, ByVal bankSequence As String)
        DataPortal.Delete(New Criteria(bankCode, bankSequence))
        BKInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As BK
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("BK")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        BKInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneBK(ByVal bankCode As String, ByVal bankSequence As String) As BK
        If KeyDuplicated(bankCode, bankSequence) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", bankCode, bankSequence))
        End If
        Dim copy As BK = MyBase.Clone()
        copy.SetKey(New Criteria(bankCode, bankSequence))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _bankCode = If(criteria.BankCode, String.Empty).Trim
        _bankSequence = If(criteria.BankSequence, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteBK drop.
    ''' </summary>
    Public Shared Function Exists(ByVal bankCode As String, ByVal bankSequence As String) As Boolean
        Return BKInfoList.ContainsCode(bankCode, bankSequence)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal bankCode As String, ByVal bankSequence As String) As Boolean
        Dim criteria As New Criteria(bankCode, bankSequence)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_BK WHERE DTB=@DTB AND BANK_CODE=@BANK_CODE AND BANK_SEQUENCE=@BANK_SEQUENCE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@BANK_CODE", If(criteria.BankCode, String.Empty))
                cm.Parameters.AddWithValue("@BANK_SEQUENCE", If(criteria.BankSequence, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_BK WHERE DTB=@DTB AND BANK_CODE=@BANK_CODE AND BANK_SEQUENCE=@BANK_SEQUENCE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BANK_CODE", If(criteria.BankCode, String.Empty))
                cm.Parameters.AddWithValue("@BANK_SEQUENCE", If(criteria.BankSequence, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _bankCode = dr.GetString("BANK_CODE").Trim
                        _bankSequence = dr.GetString("BANK_SEQUENCE").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _bank = dr.GetString("BANK").Trim
                        _branch = dr.GetString("BRANCH").Trim
                        _accName = dr.GetString("ACC_NAME").Trim
                        _accNum = dr.GetString("ACC_NUM").Trim
                        _sortCode = dr.GetString("SORT_CODE").Trim
                        _addressCode = dr.GetString("ADDRESS_CODE").Trim
                        _transRef = dr.GetString("TRANS_REF").Trim
                        _transLimit = dr.GetDecimal("TRANS_LIMIT")
                        _comments = dr.GetString("COMMENTS").Trim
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
                cm.CommandText = "velvatix_BK_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BANK_CODE", _bankCode.Trim)
                cm.Parameters.AddWithValue("@BANK_SEQUENCE", _bankSequence.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@BANK", _bank.Trim)
                cm.Parameters.AddWithValue("@BRANCH", _branch.Trim)
                cm.Parameters.AddWithValue("@ACC_NAME", _accName.Trim)
                cm.Parameters.AddWithValue("@ACC_NUM", _accNum.Trim)
                cm.Parameters.AddWithValue("@SORT_CODE", _sortCode.Trim)
                cm.Parameters.AddWithValue("@ADDRESS_CODE", _addressCode.Trim)
                cm.Parameters.AddWithValue("@TRANS_REF", _transRef.Trim)
                cm.Parameters.AddWithValue("@TRANS_LIMIT", _transLimit)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_bankCode, _bankSequence))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_BK WHERE DTB=@DTB AND BANK_CODE=@BANK_CODE AND BANK_SEQUENCE=@BANK_SEQUENCE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BANK_CODE", If(criteria.BankCode, String.Empty))
                cm.Parameters.AddWithValue("@BANK_SEQUENCE", If(criteria.BankSequence, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public BankCode As String
        Public BankSequence As String
        Public Sub New(ByVal bankCode As String, ByVal bankSequence As String)
            Me.BankCode = bankCode
            Me.BankSequence = bankSequence
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one BK row, an item of BKInfoList.
''' </summary>
<Serializable()> _
Public Class BKInfo
    Inherits ReadOnlyBase(Of BKInfo)
    Implements IInfo

    Private _bankCode As String = String.Empty
    Private _bankSequence As String = String.Empty
    Private _lookup As String = String.Empty
    Private _bank As String = String.Empty
    Private _branch As String = String.Empty
    Private _accName As String = String.Empty
    Private _accNum As String = String.Empty
    Private _sortCode As String = String.Empty
    Private _addressCode As String = String.Empty
    Private _transRef As String = String.Empty
    Private _transLimit As Decimal
    Private _comments As String = String.Empty

    Public ReadOnly Property BankCode() As String
        Get
            Return _bankCode
        End Get
    End Property

    Public ReadOnly Property BankSequence() As String
        Get
            Return _bankSequence
        End Get
    End Property

    Public ReadOnly Property Bank() As String
        Get
            Return _bank
        End Get
    End Property

    Public ReadOnly Property Branch() As String
        Get
            Return _branch
        End Get
    End Property

    Public ReadOnly Property AccName() As String
        Get
            Return _accName
        End Get
    End Property

    Public ReadOnly Property AccNum() As String
        Get
            Return _accNum
        End Get
    End Property

    Public ReadOnly Property SortCode() As String
        Get
            Return _sortCode
        End Get
    End Property

    Public ReadOnly Property AddressCode() As String
        Get
            Return _addressCode
        End Get
    End Property

    Public ReadOnly Property TransRef() As String
        Get
            Return _transRef
        End Get
    End Property

    Public ReadOnly Property TransLimit() As Decimal
        Get
            Return _transLimit
        End Get
    End Property

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _bank
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        BKInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _bankCode, _bankSequence)
    End Function

    Friend Shared Function GetBKInfo(ByVal dr As SafeDataReader) As BKInfo
        Return New BKInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyBKInfo() As BKInfo
        Return New BKInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _bankCode = dr.GetString("BANK_CODE").Trim
        _bankSequence = dr.GetString("BANK_SEQUENCE").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _bank = dr.GetString("BANK").Trim
        _branch = dr.GetString("BRANCH").Trim
        _accName = dr.GetString("ACC_NAME").Trim
        _accNum = dr.GetString("ACC_NUM").Trim
        _sortCode = dr.GetString("SORT_CODE").Trim
        _addressCode = dr.GetString("ADDRESS_CODE").Trim
        _transRef = dr.GetString("TRANS_REF").Trim
        _transLimit = dr.GetDecimal("TRANS_LIMIT")
        _comments = dr.GetString("COMMENTS").Trim
    End Sub
End Class

End Namespace
