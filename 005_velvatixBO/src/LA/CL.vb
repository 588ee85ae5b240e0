Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Client set-up: the ledger settings of a customer or supplier whose name and address (NA)
''' has the same code, its account and its client analysis (C0 to C9).
''' </summary>
<Serializable()> _
Public Class CL
    Inherits Csla.BusinessBase(Of CL)

#Region " Business Properties "

    Private _DTB As String
    Private _adbCode As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _address1 As String = String.Empty
    Private _bankSubcode As String = String.Empty
    Private _analC0 As String = String.Empty
    Private _analC1 As String = String.Empty
    Private _analC2 As String = String.Empty
    Private _analC3 As String = String.Empty
    Private _analC4 As String = String.Empty
    Private _analC5 As String = String.Empty
    Private _analC6 As String = String.Empty
    Private _analC7 As String = String.Empty
    Private _analC8 As String = String.Empty
    Private _analC9 As String = String.Empty
    Private _credLimBlock As Boolean
    Private _creditLimit As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property AdbCode() As String
        Get
            Return _adbCode
        End Get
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

    Public Property Address1() As String
        Get
            Return _address1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address1.Equals(value) Then
                _address1 = value
                PropertyHasChanged("Address1")
            End If
        End Set
    End Property

    Public Property BankSubcode() As String
        Get
            Return _bankSubcode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bankSubcode.Equals(value) Then
                _bankSubcode = value
                PropertyHasChanged("BankSubcode")
            End If
        End Set
    End Property

    Public Property AnalC0() As String
        Get
            Return _analC0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC0.Equals(value) Then
                _analC0 = value
                PropertyHasChanged("AnalC0")
            End If
        End Set
    End Property

    Public Property AnalC1() As String
        Get
            Return _analC1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC1.Equals(value) Then
                _analC1 = value
                PropertyHasChanged("AnalC1")
            End If
        End Set
    End Property

    Public Property AnalC2() As String
        Get
            Return _analC2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC2.Equals(value) Then
                _analC2 = value
                PropertyHasChanged("AnalC2")
            End If
        End Set
    End Property

    Public Property AnalC3() As String
        Get
            Return _analC3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC3.Equals(value) Then
                _analC3 = value
                PropertyHasChanged("AnalC3")
            End If
        End Set
    End Property

    Public Property AnalC4() As String
        Get
            Return _analC4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC4.Equals(value) Then
                _analC4 = value
                PropertyHasChanged("AnalC4")
            End If
        End Set
    End Property

    Public Property AnalC5() As String
        Get
            Return _analC5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC5.Equals(value) Then
                _analC5 = value
                PropertyHasChanged("AnalC5")
            End If
        End Set
    End Property

    Public Property AnalC6() As String
        Get
            Return _analC6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC6.Equals(value) Then
                _analC6 = value
                PropertyHasChanged("AnalC6")
            End If
        End Set
    End Property

    Public Property AnalC7() As String
        Get
            Return _analC7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC7.Equals(value) Then
                _analC7 = value
                PropertyHasChanged("AnalC7")
            End If
        End Set
    End Property

    Public Property AnalC8() As String
        Get
            Return _analC8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC8.Equals(value) Then
                _analC8 = value
                PropertyHasChanged("AnalC8")
            End If
        End Set
    End Property

    Public Property AnalC9() As String
        Get
            Return _analC9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analC9.Equals(value) Then
                _analC9 = value
                PropertyHasChanged("AnalC9")
            End If
        End Set
    End Property

    ''' <summary>Whether orders beyond the client's credit limit are stopped (the sales order lines check it).</summary>
    Public Property CredLimBlock() As Boolean
        Get
            Return _credLimBlock
        End Get
        Set(ByVal value As Boolean)
            If _credLimBlock <> value Then
                _credLimBlock = value
                PropertyHasChanged("CredLimBlock")
            End If
        End Set
    End Property

    Public Property CreditLimit() As Decimal
        Get
            Return _creditLimit
        End Get
        Set(ByVal value As Decimal)
            If _creditLimit <> value Then
                _creditLimit = value
                PropertyHasChanged("CreditLimit")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The client report's data: the client (table CL), its name and address (NA) and its
    ''' account (CA), each a table of one row, or of none where the code is not defined.
    ''' </summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Dim client As DataTable = New ObjectShredder(Of CL)().Shred(New List(Of CL) From {Me}, Nothing, LoadOption.OverwriteChanges)
        client.TableName = "CL"
        Dim address As DataTable = New ObjectShredder(Of NAInfo)().Shred(NAInfoList.GetNAInfoList.Where(Function(a) a.Code = _adbCode), Nothing, LoadOption.OverwriteChanges)
        address.TableName = "NA"
        Dim account As DataTable = New ObjectShredder(Of CAInfo)().Shred(CAInfoList.GetCAInfoList.Where(Function(a) a.Code = _accntCode), Nothing, LoadOption.OverwriteChanges)
        account.TableName = "CA"
        Return New List(Of DataTable) From {client, address, account}
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _adbCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AdbCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AdbCode", 15))
        ' A client is set up for a name and address of the same code, and posts to a live account.
        ValidationRules.AddRule(AddressOf NAInfoList.ContainsCode, "AdbCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntCode")
        ValidationRules.AddRule(AddressOf CAInfoList.ContainsLiveCode, "AccntCode")
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf AnalysisCodeOrEmpty, New AnalRuleArg("AnalC" & i, "C" & i))
        Next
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
    Public Shared Function BlankCL() As CL
        Dim item As New CL
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewCL(ByVal adbCode As String) As CL
        If KeyDuplicated(adbCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), adbCode)
        End If
        Return DataPortal.Create(Of CL)(New Criteria(adbCode))
    End Function

    Public Shared Function GetCL(ByVal adbCode As String) As CL
        Return DataPortal.Fetch(Of CL)(New Criteria(adbCode))
    End Function

    Public Shared Sub DeleteCL(ByVal adbCode As String)
        DataPortal.Delete(New Criteria(adbCode))
        CLInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CL
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CL")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CLInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneCL(ByVal adbCode As String) As CL
        If KeyDuplicated(adbCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), adbCode)
        End If
        Dim copy As CL = MyBase.Clone()
        copy.SetKey(New Criteria(adbCode))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _adbCode = If(criteria.AdbCode, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteCL drop.
    ''' </summary>
    Public Shared Function Exists(ByVal adbCode As String) As Boolean
        Return CLInfoList.ContainsCode(adbCode)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal adbCode As String) As Boolean
        Dim criteria As New Criteria(adbCode)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_CL WHERE DTB=@DTB AND ADB_CODE=@ADB_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ADB_CODE", If(criteria.AdbCode, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CL WHERE DTB=@DTB AND ADB_CODE=@ADB_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADB_CODE", If(criteria.AdbCode, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _adbCode = dr.GetString("ADB_CODE").Trim
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _address1 = dr.GetString("ADDRESS1").Trim
                        _bankSubcode = dr.GetString("BANK_SUBCODE").Trim
                        _analC0 = dr.GetString("ANAL_C0").Trim
                        _analC1 = dr.GetString("ANAL_C1").Trim
                        _analC2 = dr.GetString("ANAL_C2").Trim
                        _analC3 = dr.GetString("ANAL_C3").Trim
                        _analC4 = dr.GetString("ANAL_C4").Trim
                        _analC5 = dr.GetString("ANAL_C5").Trim
                        _analC6 = dr.GetString("ANAL_C6").Trim
                        _analC7 = dr.GetString("ANAL_C7").Trim
                        _analC8 = dr.GetString("ANAL_C8").Trim
                        _analC9 = dr.GetString("ANAL_C9").Trim
                        _credLimBlock = dr.GetString("CRED_LIM_BLOCK").Trim = "Y"
                        _creditLimit = dr.GetDecimal("CREDIT_LIMIT")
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
                cm.CommandText = "velvatix_CL_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADB_CODE", _adbCode.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ADDRESS1", _address1.Trim)
                cm.Parameters.AddWithValue("@BANK_SUBCODE", _bankSubcode.Trim)
                cm.Parameters.AddWithValue("@ANAL_C0", _analC0.Trim)
                cm.Parameters.AddWithValue("@ANAL_C1", _analC1.Trim)
                cm.Parameters.AddWithValue("@ANAL_C2", _analC2.Trim)
                cm.Parameters.AddWithValue("@ANAL_C3", _analC3.Trim)
                cm.Parameters.AddWithValue("@ANAL_C4", _analC4.Trim)
                cm.Parameters.AddWithValue("@ANAL_C5", _analC5.Trim)
                cm.Parameters.AddWithValue("@ANAL_C6", _analC6.Trim)
                cm.Parameters.AddWithValue("@ANAL_C7", _analC7.Trim)
                cm.Parameters.AddWithValue("@ANAL_C8", _analC8.Trim)
                cm.Parameters.AddWithValue("@ANAL_C9", _analC9.Trim)
                cm.Parameters.AddWithValue("@CRED_LIM_BLOCK", If(_credLimBlock, "Y", "N"))
                cm.Parameters.AddWithValue("@CREDIT_LIMIT", _creditLimit)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_adbCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_CL WHERE DTB=@DTB AND ADB_CODE=@ADB_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADB_CODE", If(criteria.AdbCode, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public AdbCode As String
        Public Sub New(ByVal adbCode As String)
            Me.AdbCode = adbCode
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one CL row, an item of CLInfoList.
''' </summary>
<Serializable()> _
Public Class CLInfo
    Inherits ReadOnlyBase(Of CLInfo)
    Implements IInfo

    Private _adbCode As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _address1 As String = String.Empty
    Private _bankSubcode As String = String.Empty
    Private _analC0 As String = String.Empty
    Private _analC1 As String = String.Empty
    Private _analC2 As String = String.Empty
    Private _analC3 As String = String.Empty
    Private _analC4 As String = String.Empty
    Private _analC5 As String = String.Empty
    Private _analC6 As String = String.Empty
    Private _analC7 As String = String.Empty
    Private _analC8 As String = String.Empty
    Private _analC9 As String = String.Empty
    Private _credLimBlock As Boolean
    Private _creditLimit As Decimal

    Public ReadOnly Property AdbCode() As String
        Get
            Return _adbCode
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property Address1() As String
        Get
            Return _address1
        End Get
    End Property

    Public ReadOnly Property BankSubcode() As String
        Get
            Return _bankSubcode
        End Get
    End Property

    Public ReadOnly Property AnalC0() As String
        Get
            Return _analC0
        End Get
    End Property

    Public ReadOnly Property AnalC1() As String
        Get
            Return _analC1
        End Get
    End Property

    Public ReadOnly Property AnalC2() As String
        Get
            Return _analC2
        End Get
    End Property

    Public ReadOnly Property AnalC3() As String
        Get
            Return _analC3
        End Get
    End Property

    Public ReadOnly Property AnalC4() As String
        Get
            Return _analC4
        End Get
    End Property

    Public ReadOnly Property AnalC5() As String
        Get
            Return _analC5
        End Get
    End Property

    Public ReadOnly Property AnalC6() As String
        Get
            Return _analC6
        End Get
    End Property

    Public ReadOnly Property AnalC7() As String
        Get
            Return _analC7
        End Get
    End Property

    Public ReadOnly Property AnalC8() As String
        Get
            Return _analC8
        End Get
    End Property

    Public ReadOnly Property AnalC9() As String
        Get
            Return _analC9
        End Get
    End Property

    Public ReadOnly Property CredLimBlock() As Boolean
        Get
            Return _credLimBlock
        End Get
    End Property

    Public ReadOnly Property CreditLimit() As Decimal
        Get
            Return _creditLimit
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _address1
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CLInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _adbCode
    End Function

    Friend Shared Function GetCLInfo(ByVal dr As SafeDataReader) As CLInfo
        Return New CLInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyCLInfo() As CLInfo
        Return New CLInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _adbCode = dr.GetString("ADB_CODE").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _address1 = dr.GetString("ADDRESS1").Trim
        _bankSubcode = dr.GetString("BANK_SUBCODE").Trim
        _analC0 = dr.GetString("ANAL_C0").Trim
        _analC1 = dr.GetString("ANAL_C1").Trim
        _analC2 = dr.GetString("ANAL_C2").Trim
        _analC3 = dr.GetString("ANAL_C3").Trim
        _analC4 = dr.GetString("ANAL_C4").Trim
        _analC5 = dr.GetString("ANAL_C5").Trim
        _analC6 = dr.GetString("ANAL_C6").Trim
        _analC7 = dr.GetString("ANAL_C7").Trim
        _analC8 = dr.GetString("ANAL_C8").Trim
        _analC9 = dr.GetString("ANAL_C9").Trim
        _credLimBlock = dr.GetString("CRED_LIM_BLOCK").Trim = "Y"
        _creditLimit = dr.GetDecimal("CREDIT_LIMIT")
    End Sub
End Class

End Namespace
