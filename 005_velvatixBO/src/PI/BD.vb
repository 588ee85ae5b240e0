Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' The inventory settings of the current business entity (velvatix_PI_BD, one row an entity):
''' the open periods and dates that movements are posted in, whether quantities are whole
''' numbers, whether a balance may go below zero, and how postings reach the ledger.
''' </summary>
<Serializable()> _
Public Class BD
    Inherits BusinessBase(Of BD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _dTBName As String = String.Empty
    Private _currentPeriod As Integer
    Private _fromPeriod As Integer
    Private _toPeriod As Integer
    Private _maxPeriod As Integer
    Private _fromDate As SmartDate
    Private _toDate As SmartDate
    Private _convCode As String = String.Empty
    Private _allocationType As String = String.Empty
    Private _integerQty As String = String.Empty
    Private _lockBalance As String = String.Empty
    Private _rvsIssuing As String = String.Empty
    Private _rvsReceiving As String = String.Empty
    Private _defaultStkTakeCycle As String = String.Empty
    Private _stkTakePerYear As Integer
    Private _stkTakeTolerance As Decimal
    Private _stkTakeApproval As String = String.Empty
    Private _ledgerPost As String = String.Empty

    Public Property DTBName() As String
        Get
            Return _dTBName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dTBName.Equals(value) Then
                _dTBName = value
                PropertyHasChanged("DTBName")
            End If
        End Set
    End Property

    Public Property CurrentPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_currentPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _currentPeriod <> period Then
                _currentPeriod = period
                PropertyHasChanged("CurrentPeriod")
            End If
        End Set
    End Property

    Public Property FromPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_fromPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _fromPeriod <> period Then
                _fromPeriod = period
                PropertyHasChanged("FromPeriod")
            End If
        End Set
    End Property

    Public Property ToPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_toPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _toPeriod <> period Then
                _toPeriod = period
                PropertyHasChanged("ToPeriod")
            End If
        End Set
    End Property

    Public Property MaxPeriod() As Integer
        Get
            Return _maxPeriod
        End Get
        Set(ByVal value As Integer)
            If _maxPeriod <> value Then
                _maxPeriod = value
                PropertyHasChanged("MaxPeriod")
            End If
        End Set
    End Property

    Public Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fromDate.Text.Equals(value) Then
                _fromDate.Text = value
                PropertyHasChanged("FromDate")
            End If
        End Set
    End Property

    Public Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toDate.Text.Equals(value) Then
                _toDate.Text = value
                PropertyHasChanged("ToDate")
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

    Public Property AllocationType() As String
        Get
            Return _allocationType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _allocationType.Equals(value) Then
                _allocationType = value
                PropertyHasChanged("AllocationType")
            End If
        End Set
    End Property

    Public Property IntegerQty() As Boolean
        Get
            Return _integerQty = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_integerQty = "Y") <> value Then
                _integerQty = If(value, "Y", String.Empty)
                PropertyHasChanged("IntegerQty")
            End If
        End Set
    End Property

    Public Property LockBalance() As Boolean
        Get
            Return _lockBalance = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_lockBalance = "Y") <> value Then
                _lockBalance = If(value, "Y", String.Empty)
                PropertyHasChanged("LockBalance")
            End If
        End Set
    End Property

    Public Property RvsIssuing() As String
        Get
            Return _rvsIssuing
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rvsIssuing.Equals(value) Then
                _rvsIssuing = value
                PropertyHasChanged("RvsIssuing")
            End If
        End Set
    End Property

    Public Property RvsReceiving() As String
        Get
            Return _rvsReceiving
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rvsReceiving.Equals(value) Then
                _rvsReceiving = value
                PropertyHasChanged("RvsReceiving")
            End If
        End Set
    End Property

    Public Property DefaultStkTakeCycle() As String
        Get
            Return _defaultStkTakeCycle
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _defaultStkTakeCycle.Equals(value) Then
                _defaultStkTakeCycle = value
                PropertyHasChanged("DefaultStkTakeCycle")
            End If
        End Set
    End Property

    Public Property StkTakePerYear() As Integer
        Get
            Return _stkTakePerYear
        End Get
        Set(ByVal value As Integer)
            If _stkTakePerYear <> value Then
                _stkTakePerYear = value
                PropertyHasChanged("StkTakePerYear")
            End If
        End Set
    End Property

    Public Property StkTakeTolerance() As Decimal
        Get
            Return _stkTakeTolerance
        End Get
        Set(ByVal value As Decimal)
            If _stkTakeTolerance <> value Then
                _stkTakeTolerance = value
                PropertyHasChanged("StkTakeTolerance")
            End If
        End Set
    End Property

    Public Property StkTakeApproval() As String
        Get
            Return _stkTakeApproval
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stkTakeApproval.Equals(value) Then
                _stkTakeApproval = value
                PropertyHasChanged("StkTakeApproval")
            End If
        End Set
    End Property

#Region " Ledger posting "
    ''' <summary>
    ''' How a posted movement reaches the ledger, one of four, stored as one letter: H (held at
    ''' once), R (posted rough at once), P (posted at once) or M (posted by hand later). The four
    ''' properties below are its radio buttons: setting one to True picks its letter.
    ''' </summary>
    Private Sub SetLedgerPost(ByVal letter As String, ByVal value As Boolean)
        If value AndAlso Not _ledgerPost.Equals(letter) Then
            _ledgerPost = letter
            PropertyHasChanged("LedgerPost")
        End If
    End Sub

    Public Property LedgerHold_Immediately() As Boolean
        Get
            Return _ledgerPost = "H"
        End Get
        Set(ByVal value As Boolean)
            SetLedgerPost("H", value)
        End Set
    End Property

    Public Property LedgerPostRough_Immediately() As Boolean
        Get
            Return _ledgerPost = "R"
        End Get
        Set(ByVal value As Boolean)
            SetLedgerPost("R", value)
        End Set
    End Property

    Public Property LedgerPost_Immediately() As Boolean
        Get
            Return _ledgerPost = "P"
        End Get
        Set(ByVal value As Boolean)
            SetLedgerPost("P", value)
        End Set
    End Property

    Public Property LedgerPost_Manual() As Boolean
        Get
            Return _ledgerPost = "M"
        End Get
        Set(ByVal value As Boolean)
            SetLedgerPost("M", value)
        End Set
    End Property
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _DTB
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf PeriodsInOrder, "ToPeriod")
        ValidationRules.AddRule(AddressOf DatesInOrder, "ToDate")
    End Sub

    ''' <summary>The open periods run from FromPeriod to ToPeriod; either may be left empty.</summary>
    Private Shared Function PeriodsInOrder(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As BD = CType(target, BD)
        If item._fromPeriod = 0 OrElse item._toPeriod = 0 OrElse item._fromPeriod <= item._toPeriod Then Return True
        e.Description = SatResourceProxy.ResStr("The last open period is before the first one")
        Return False
    End Function

    ''' <summary>The open dates run from FromDate to ToDate; either may be left empty.</summary>
    Private Shared Function DatesInOrder(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As BD = CType(target, BD)
        If item._fromDate.IsEmpty OrElse item._toDate.IsEmpty OrElse item._fromDate.Date <= item._toDate.Date Then Return True
        e.Description = SatResourceProxy.ResStr("The last open date is before the first one")
        Return False
    End Function
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>True when the current business entity has its settings on file.</summary>
    Public Shared Function Exists() As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PI_BD WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>New settings for the current entity; refused when it has some already.</summary>
    Public Shared Function NewBD() As BD
        If Exists() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("BD"), Context.velvatixContext.CurrentBECode)
        End If
        Return DataPortal.Create(Of BD)(New Criteria(Context.velvatixContext.CurrentBECode))
    End Function

    Public Shared Function GetBD() As BD
        Return DataPortal.Fetch(Of BD)(New Criteria(Context.velvatixContext.CurrentBECode))
    End Function

    Public Shared Sub DeleteBD()
        DataPortal.Delete(New Criteria(Context.velvatixContext.CurrentBECode))
        BDInfo.InvalidateCache()
    End Sub

    Public Overrides Function Save() As BD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("BD")))
        ApplyEdit()
        Save = MyBase.Save()
        BDInfo.InvalidateCache()
    End Function
#End Region

#Region " IGenPartObject "
    ''' <summary>An entity has one set of settings, so a copy has no other key to go under.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return Clone()
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBD()
    End Function

    ''' <summary>The settings are amended (made when missing) and deleted, never created apart.</summary>
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return New String() {velvatix.Helper.Action._Amend, velvatix.Helper.Action._Delete, "|", velvatix.Helper.Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(BD).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "BD"
    End Function

    ''' <summary>There is no list to pick from: the current entity has one set of settings.</summary>
    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    ''' <summary>New settings post by hand to the ledger and allow 12 periods a year.</summary>
    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        _ledgerPost = "M"
        _maxPeriod = 12
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_BD WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _dTBName = dr.GetString("DTB_NAME").Trim
                        _currentPeriod = dr.GetInt32("CURRENT_PERIOD")
                        _fromPeriod = dr.GetInt32("FROM_PERIOD")
                        _toPeriod = dr.GetInt32("TO_PERIOD")
                        _maxPeriod = dr.GetInt32("MAX_PERIOD")
                        _fromDate.Text = dr.GetString("FROM_DATE")
                        _toDate.Text = dr.GetString("TO_DATE")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _allocationType = dr.GetString("ALLOCATION_TYPE").Trim
                        _integerQty = dr.GetString("INTEGER_QTY").Trim
                        _lockBalance = dr.GetString("LOCK_BALANCE").Trim
                        _rvsIssuing = dr.GetString("RVS_ISSUING").Trim
                        _rvsReceiving = dr.GetString("RVS_RECEIVING").Trim
                        _defaultStkTakeCycle = dr.GetString("DEFAULT_STK_TAKE_CYCLE").Trim
                        _stkTakePerYear = dr.GetInt32("STK_TAKE_PER_YEAR")
                        _stkTakeTolerance = dr.GetDecimal("STK_TAKE_TOLERANCE")
                        _stkTakeApproval = dr.GetString("STK_TAKE_APPROVAL").Trim
                        _ledgerPost = dr.GetString("LEDGER_POST").Trim
                        MarkOld()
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
                cm.CommandText = "velvatix_BD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@DTB_NAME", _dTBName.Trim)
                cm.Parameters.AddWithValue("@CURRENT_PERIOD", _currentPeriod)
                cm.Parameters.AddWithValue("@FROM_PERIOD", _fromPeriod)
                cm.Parameters.AddWithValue("@TO_PERIOD", _toPeriod)
                cm.Parameters.AddWithValue("@MAX_PERIOD", _maxPeriod)
                cm.Parameters.AddWithValue("@FROM_DATE", _fromDate.DBValue)
                cm.Parameters.AddWithValue("@TO_DATE", _toDate.DBValue)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@ALLOCATION_TYPE", _allocationType.Trim)
                cm.Parameters.AddWithValue("@INTEGER_QTY", _integerQty)
                cm.Parameters.AddWithValue("@LOCK_BALANCE", _lockBalance)
                cm.Parameters.AddWithValue("@RVS_ISSUING", _rvsIssuing.Trim)
                cm.Parameters.AddWithValue("@RVS_RECEIVING", _rvsReceiving.Trim)
                cm.Parameters.AddWithValue("@DEFAULT_STK_TAKE_CYCLE", _defaultStkTakeCycle.Trim)
                cm.Parameters.AddWithValue("@STK_TAKE_PER_YEAR", _stkTakePerYear)
                cm.Parameters.AddWithValue("@STK_TAKE_TOLERANCE", _stkTakeTolerance)
                cm.Parameters.AddWithValue("@STK_TAKE_APPROVAL", _stkTakeApproval.Trim)
                cm.Parameters.AddWithValue("@LEDGER_POST", _ledgerPost.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_DTB))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PI_BD WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
