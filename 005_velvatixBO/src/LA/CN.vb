Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A conversion (currency) definition: its names, decimal places, whether daily rates are used
''' and for how many days, and the accounts of realised and unrealised gains and losses.
''' </summary>
<Serializable()> _
Public Class CN
    Inherits Csla.BusinessBase(Of CN)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _code As String = String.Empty
    Private _convName As String = String.Empty
    Private _currName As String = String.Empty
    Private _currUnitName As String = String.Empty
    Private _decPlaces As Integer
    Private _useDaily As String = String.Empty
    Private _dayLimit As Integer
    Private _debitAc As String = String.Empty
    Private _gainAcctReal As String = String.Empty
    Private _lossAcctReal As String = String.Empty
    Private _netAcctReal As String = String.Empty
    Private _gainAcctNonReal As String = String.Empty
    Private _lossAcctNonReal As String = String.Empty
    Private _netAcctNonReal As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public Property ConvName() As String
        Get
            Return _convName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convName.Equals(value) Then
                _convName = value
                PropertyHasChanged("ConvName")
            End If
        End Set
    End Property

    Public Property CurrName() As String
        Get
            Return _currName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _currName.Equals(value) Then
                _currName = value
                PropertyHasChanged("CurrName")
            End If
        End Set
    End Property

    Public Property CurrUnitName() As String
        Get
            Return _currUnitName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _currUnitName.Equals(value) Then
                _currUnitName = value
                PropertyHasChanged("CurrUnitName")
            End If
        End Set
    End Property

    Public Property DecPlaces() As Integer
        Get
            Return _decPlaces
        End Get
        Set(ByVal value As Integer)
            If _decPlaces <> value Then
                _decPlaces = value
                PropertyHasChanged("DecPlaces")
            End If
        End Set
    End Property

    Public Property UseDaily() As Boolean
        Get
            Return _useDaily = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_useDaily = "Y") <> value Then
                If value Then _useDaily = "Y" Else _useDaily = String.Empty
                PropertyHasChanged("UseDaily")
            End If
        End Set
    End Property

    Public Property DayLimit() As Integer
        Get
            Return _dayLimit
        End Get
        Set(ByVal value As Integer)
            If _dayLimit <> value Then
                _dayLimit = value
                PropertyHasChanged("DayLimit")
            End If
        End Set
    End Property

    Public Property DebitAc() As String
        Get
            Return _debitAc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _debitAc.Equals(value) Then
                _debitAc = value
                PropertyHasChanged("DebitAc")
            End If
        End Set
    End Property

    Public Property GainAcctReal() As String
        Get
            Return _gainAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gainAcctReal.Equals(value) Then
                _gainAcctReal = value
                PropertyHasChanged("GainAcctReal")
            End If
        End Set
    End Property

    Public Property LossAcctReal() As String
        Get
            Return _lossAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lossAcctReal.Equals(value) Then
                _lossAcctReal = value
                PropertyHasChanged("LossAcctReal")
            End If
        End Set
    End Property

    Public Property NetAcctReal() As String
        Get
            Return _netAcctReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _netAcctReal.Equals(value) Then
                _netAcctReal = value
                PropertyHasChanged("NetAcctReal")
            End If
        End Set
    End Property

    Public Property GainAcctNonReal() As String
        Get
            Return _gainAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _gainAcctNonReal.Equals(value) Then
                _gainAcctNonReal = value
                PropertyHasChanged("GainAcctNonReal")
            End If
        End Set
    End Property

    Public Property LossAcctNonReal() As String
        Get
            Return _lossAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lossAcctNonReal.Equals(value) Then
                _lossAcctNonReal = value
                PropertyHasChanged("LossAcctNonReal")
            End If
        End Set
    End Property

    Public Property NetAcctNonReal() As String
        Get
            Return _netAcctNonReal
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _netAcctNonReal.Equals(value) Then
                _netAcctNonReal = value
                PropertyHasChanged("NetAcctNonReal")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 5))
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
    Public Shared Function BlankCN() As CN
        Dim item As New CN
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewCN(ByVal code As String) As CN
        If KeyDuplicated(code) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), code)
        End If
        Return DataPortal.Create(Of CN)(New Criteria(code))
    End Function

    Public Shared Function GetCN(ByVal code As String) As CN
        Return DataPortal.Fetch(Of CN)(New Criteria(code))
    End Function

    Public Shared Sub DeleteCN(ByVal code As String)
        DataPortal.Delete(New Criteria(code))
        CNInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As CN
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CN")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        CNInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneCN(ByVal code As String) As CN
        If KeyDuplicated(code) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), code)
        End If
        Dim copy As CN = MyBase.Clone()
        copy.SetKey(New Criteria(code))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _code = If(criteria.Code, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteCN drop.
    ''' </summary>
    Public Shared Function Exists(ByVal code As String) As Boolean
        Return CNInfoList.ContainsCode(code)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal code As String) As Boolean
        Dim criteria As New Criteria(code)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_CN WHERE DTB=@DTB AND CODE=@CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_CN WHERE DTB=@DTB AND CODE=@CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _code = dr.GetString("CODE").Trim
                        _convName = dr.GetString("CONV_NAME").Trim
                        _currName = dr.GetString("CURR_NAME").Trim
                        _currUnitName = dr.GetString("CURR_UNIT_NAME").Trim
                        _decPlaces = dr.GetInt32("DEC_PLACES")
                        _useDaily = dr.GetString("USE_DAILY").Trim
                        _dayLimit = dr.GetInt32("DAY_LIMIT")
                        _debitAc = dr.GetString("DEBIT_AC").Trim
                        _gainAcctReal = dr.GetString("GAIN_ACCT_REAL").Trim
                        _lossAcctReal = dr.GetString("LOSS_ACCT_REAL").Trim
                        _netAcctReal = dr.GetString("NET_ACCT_REAL").Trim
                        _gainAcctNonReal = dr.GetString("GAIN_ACCT_NON_REAL").Trim
                        _lossAcctNonReal = dr.GetString("LOSS_ACCT_NON_REAL").Trim
                        _netAcctNonReal = dr.GetString("NET_ACCT_NON_REAL").Trim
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
                cm.CommandText = "velvatix_CN_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", _code.Trim)
                cm.Parameters.AddWithValue("@CONV_NAME", _convName.Trim)
                cm.Parameters.AddWithValue("@CURR_NAME", _currName.Trim)
                cm.Parameters.AddWithValue("@CURR_UNIT_NAME", _currUnitName.Trim)
                cm.Parameters.AddWithValue("@DEC_PLACES", _decPlaces)
                cm.Parameters.AddWithValue("@USE_DAILY", _useDaily)
                cm.Parameters.AddWithValue("@DAY_LIMIT", _dayLimit)
                cm.Parameters.AddWithValue("@DEBIT_AC", _debitAc.Trim)
                cm.Parameters.AddWithValue("@GAIN_ACCT_REAL", _gainAcctReal.Trim)
                cm.Parameters.AddWithValue("@LOSS_ACCT_REAL", _lossAcctReal.Trim)
                cm.Parameters.AddWithValue("@NET_ACCT_REAL", _netAcctReal.Trim)
                cm.Parameters.AddWithValue("@GAIN_ACCT_NON_REAL", _gainAcctNonReal.Trim)
                cm.Parameters.AddWithValue("@LOSS_ACCT_NON_REAL", _lossAcctNonReal.Trim)
                cm.Parameters.AddWithValue("@NET_ACCT_NON_REAL", _netAcctNonReal.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_code))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_CN WHERE DTB=@DTB AND CODE=@CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CN"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CNInfoList.GetCNInfoList
    End Function

    ''' <summary>
    ''' The id is the key as ToString writes it.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCN(id)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneCN(newId)
    End Function
#End Region

    <Serializable()> _
    Private Class Criteria
        Public Code As String
        Public Sub New(ByVal code As String)
            Me.Code = code
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one CN row, an item of CNInfoList.
''' </summary>
<Serializable()> _
Public Class CNInfo
    Inherits ReadOnlyBase(Of CNInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _convName As String = String.Empty
    Private _currName As String = String.Empty
    Private _currUnitName As String = String.Empty
    Private _decPlaces As Integer
    Private _useDaily As String = String.Empty
    Private _dayLimit As Integer
    Private _debitAc As String = String.Empty
    Private _gainAcctReal As String = String.Empty
    Private _lossAcctReal As String = String.Empty
    Private _netAcctReal As String = String.Empty
    Private _gainAcctNonReal As String = String.Empty
    Private _lossAcctNonReal As String = String.Empty
    Private _netAcctNonReal As String = String.Empty

    Public ReadOnly Property ConvName() As String
        Get
            Return _convName
        End Get
    End Property

    Public ReadOnly Property CurrName() As String
        Get
            Return _currName
        End Get
    End Property

    Public ReadOnly Property CurrUnitName() As String
        Get
            Return _currUnitName
        End Get
    End Property

    Public ReadOnly Property DecPlaces() As Integer
        Get
            Return _decPlaces
        End Get
    End Property

    Public ReadOnly Property UseDaily() As Boolean
        Get
            Return _useDaily = "Y"
        End Get
    End Property

    Public ReadOnly Property DayLimit() As Integer
        Get
            Return _dayLimit
        End Get
    End Property

    Public ReadOnly Property DebitAc() As String
        Get
            Return _debitAc
        End Get
    End Property

    Public ReadOnly Property GainAcctReal() As String
        Get
            Return _gainAcctReal
        End Get
    End Property

    Public ReadOnly Property LossAcctReal() As String
        Get
            Return _lossAcctReal
        End Get
    End Property

    Public ReadOnly Property NetAcctReal() As String
        Get
            Return _netAcctReal
        End Get
    End Property

    Public ReadOnly Property GainAcctNonReal() As String
        Get
            Return _gainAcctNonReal
        End Get
    End Property

    Public ReadOnly Property LossAcctNonReal() As String
        Get
            Return _lossAcctNonReal
        End Get
    End Property

    Public ReadOnly Property NetAcctNonReal() As String
        Get
            Return _netAcctNonReal
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _currName
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _convName
        End Get
    End Property

    ''' <summary>The decimals a currency has: two for a code that is not defined, at most five.</summary>
    Public Shared Function DecimalPlaces(ByVal convCode As String) As Integer
        Dim info As CNInfo = Nothing
        If CNInfoList.ContainsCode(convCode, info) Then Return Math.Max(0, Math.Min(info.DecPlaces, 5))
        Return 2
    End Function

    ''' <summary>
    ''' The display format of an amount in this currency: as many decimals as DecimalPlaces
    ''' gives, e.g. "#,##0.00".
    ''' </summary>
    Public Shared Function getFormatString(ByVal convCode As String) As String
        Dim places As Integer = DecimalPlaces(convCode)
        If places = 0 Then Return "#,##0"
        Return "#,##0." & New String("0"c, places)
    End Function

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CNInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Shared Function GetCNInfo(ByVal dr As SafeDataReader) As CNInfo
        Return New CNInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyCNInfo() As CNInfo
        Return New CNInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").Trim
        _convName = dr.GetString("CONV_NAME").Trim
        _currName = dr.GetString("CURR_NAME").Trim
        _currUnitName = dr.GetString("CURR_UNIT_NAME").Trim
        _decPlaces = dr.GetInt32("DEC_PLACES")
        _useDaily = dr.GetString("USE_DAILY").Trim
        _dayLimit = dr.GetInt32("DAY_LIMIT")
        _debitAc = dr.GetString("DEBIT_AC").Trim
        _gainAcctReal = dr.GetString("GAIN_ACCT_REAL").Trim
        _lossAcctReal = dr.GetString("LOSS_ACCT_REAL").Trim
        _netAcctReal = dr.GetString("NET_ACCT_REAL").Trim
        _gainAcctNonReal = dr.GetString("GAIN_ACCT_NON_REAL").Trim
        _lossAcctNonReal = dr.GetString("LOSS_ACCT_NON_REAL").Trim
        _netAcctNonReal = dr.GetString("NET_ACCT_NON_REAL").Trim
    End Sub
End Class

End Namespace
