Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' An asset in a budget ledger: its values there.
''' </summary>
<Serializable()> _
Public Class AB
    Inherits BusinessBase(Of AB)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _budget As String = String.Empty
    Private _status As String = String.Empty
    Private _disposed As String = String.Empty
    Private _lastTrans As SmartDate
    Private _lastPerd As New SmartPeriod
    Private _startPerd As New SmartPeriod
    Private _endPerd As New SmartPeriod
    Private _dispPerd As New SmartPeriod
    Private _baseGross As Decimal
    Private _baseDep As Decimal
    Private _baseNet As Decimal
    Private _baseMeth As String = String.Empty
    Private _basePerc As Decimal
    Private _basePostFinVal As Decimal
    Private _fvOver As String = String.Empty
    Private _bsAc As String = String.Empty
    Private _plAc As String = String.Empty
    Private _baseDays1stPd As Integer
    Private _baseActiveDays As Integer
    Private _otherGros As Decimal
    Private _otherDep As Decimal
    Private _otherNet As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Budget() As String
        Get
            Return _budget
        End Get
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

    Public Property Disposed() As String
        Get
            Return _disposed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposed.Equals(value) Then
                _disposed = value
                PropertyHasChanged("Disposed")
            End If
        End Set
    End Property

    Public Property LastTrans() As String
        Get
            Return _lastTrans.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastTrans.Text.Equals(value) Then
                _lastTrans.Text = value
                PropertyHasChanged("LastTrans")
            End If
        End Set
    End Property

    Public Property LastPerd() As String
        Get
            Return _lastPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastPerd.Text.Equals(value) Then
                _lastPerd.Text = value
                PropertyHasChanged("LastPerd")
            End If
        End Set
    End Property

    Public Property StartPerd() As String
        Get
            Return _startPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _startPerd.Text.Equals(value) Then
                _startPerd.Text = value
                PropertyHasChanged("StartPerd")
            End If
        End Set
    End Property

    Public Property EndPerd() As String
        Get
            Return _endPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _endPerd.Text.Equals(value) Then
                _endPerd.Text = value
                PropertyHasChanged("EndPerd")
            End If
        End Set
    End Property

    Public Property DispPerd() As String
        Get
            Return _dispPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dispPerd.Text.Equals(value) Then
                _dispPerd.Text = value
                PropertyHasChanged("DispPerd")
            End If
        End Set
    End Property

    Public Property BaseGross() As Decimal
        Get
            Return _baseGross
        End Get
        Set(ByVal value As Decimal)
            If _baseGross <> value Then
                _baseGross = value
                PropertyHasChanged("BaseGross")
                _baseNet = _baseGross - _baseDep
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    Public Property BaseDep() As Decimal
        Get
            Return _baseDep
        End Get
        Set(ByVal value As Decimal)
            If _baseDep <> value Then
                _baseDep = value
                PropertyHasChanged("BaseDep")
                _baseNet = _baseGross - _baseDep
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    ''' <summary>What remains of the gross value: set again whenever the gross value or the depreciation changes.</summary>
    Public Property BaseNet() As Decimal
        Get
            Return _baseNet
        End Get
        Set(ByVal value As Decimal)
            If _baseNet <> value Then
                _baseNet = value
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    Public Property BaseMeth() As String
        Get
            Return _baseMeth
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _baseMeth.Equals(value) Then
                _baseMeth = value
                PropertyHasChanged("BaseMeth")
            End If
        End Set
    End Property

    Public Property BasePerc() As Decimal
        Get
            Return _basePerc
        End Get
        Set(ByVal value As Decimal)
            If _basePerc <> value Then
                _basePerc = value
                PropertyHasChanged("BasePerc")
            End If
        End Set
    End Property

    Public Property BasePostFinVal() As Decimal
        Get
            Return _basePostFinVal
        End Get
        Set(ByVal value As Decimal)
            If _basePostFinVal <> value Then
                _basePostFinVal = value
                PropertyHasChanged("BasePostFinVal")
            End If
        End Set
    End Property

    Public Property FvOver() As Boolean
        Get
            Return _fvOver = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_fvOver = "Y") <> value Then
                _fvOver = If(value, "Y", String.Empty)
                PropertyHasChanged("FvOver")
            End If
        End Set
    End Property

    Public Property BsAc() As String
        Get
            Return _bsAc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bsAc.Equals(value) Then
                _bsAc = value
                PropertyHasChanged("BsAc")
            End If
        End Set
    End Property

    Public Property PlAc() As String
        Get
            Return _plAc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _plAc.Equals(value) Then
                _plAc = value
                PropertyHasChanged("PlAc")
            End If
        End Set
    End Property

    Public Property BaseDays1stPd() As Integer
        Get
            Return _baseDays1stPd
        End Get
        Set(ByVal value As Integer)
            If _baseDays1stPd <> value Then
                _baseDays1stPd = value
                PropertyHasChanged("BaseDays1stPd")
            End If
        End Set
    End Property

    Public Property BaseActiveDays() As Integer
        Get
            Return _baseActiveDays
        End Get
        Set(ByVal value As Integer)
            If _baseActiveDays <> value Then
                _baseActiveDays = value
                PropertyHasChanged("BaseActiveDays")
            End If
        End Set
    End Property

    Public Property OtherGros() As Decimal
        Get
            Return _otherGros
        End Get
        Set(ByVal value As Decimal)
            If _otherGros <> value Then
                _otherGros = value
                PropertyHasChanged("OtherGros")
                _otherNet = _otherGros - _otherDep
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    Public Property OtherDep() As Decimal
        Get
            Return _otherDep
        End Get
        Set(ByVal value As Decimal)
            If _otherDep <> value Then
                _otherDep = value
                PropertyHasChanged("OtherDep")
                _otherNet = _otherGros - _otherDep
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    ''' <summary>As BaseNet, in the other amount.</summary>
    Public Property OtherNet() As Decimal
        Get
            Return _otherNet
        End Get
        Set(ByVal value As Decimal)
            If _otherNet <> value Then
                _otherNet = value
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _assetCode, _budget)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf AssetRules.AssetOnFile, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Budget", velvatixRegex.BudgetCode))
        AssetRules.AddLedgerRules(ValidationRules)
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Budget")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Budget", 1))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty AB, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankAB() As AB
        Dim item As New AB
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewAB(ByVal assetCode As String, ByVal budget As String) As AB
        If KeyDuplicated(assetCode, budget) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AB"), String.Format("{0}:{1}", assetCode, budget))
        End If
        Return DataPortal.Create(Of AB)(New Criteria(assetCode, budget))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetAB(ByVal assetCode As String, ByVal budget As String) As AB
        Return DataPortal.Fetch(Of AB)(New Criteria(assetCode, budget))
    End Function

    Public Shared Sub DeleteAB(ByVal assetCode As String, ByVal budget As String)
        DataPortal.Delete(New Criteria(assetCode, budget))
        ABInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As AB
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("AB")))
        ApplyEdit()
        Save = MyBase.Save()
        ABInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneAB(ByVal assetCode As String, ByVal budget As String) As AB
        If KeyDuplicated(assetCode, budget) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AB"), String.Format("{0}:{1}", assetCode, budget))
        End If
        Dim copy As AB = Clone()
        copy._assetCode = If(assetCode, String.Empty).Trim
        copy._budget = If(budget, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal assetCode As String, ByVal budget As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_AB WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND BUDGET=@BUDGET"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(assetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@BUDGET", If(budget, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "AB"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ABInfoList.GetABInfoList
    End Function

    ''' <summary>
    ''' The id is the key as ToString writes it: the asset code and the budget apart by a colon.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim keys As String() = If(id, String.Empty).Split(":"c)
        Return GetAB(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = If(newId, String.Empty).Split(":"c)
        Return CloneAB(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public AssetCode As String
        Public Budget As String
        Public Sub New(ByVal assetCode As String, ByVal budget As String)
            Me.AssetCode = assetCode
            Me.Budget = budget
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _assetCode = If(criteria.AssetCode, String.Empty).Trim
        _budget = If(criteria.Budget, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_AB WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND BUDGET=@BUDGET"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@BUDGET", If(criteria.Budget, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _budget = dr.GetString("BUDGET").Trim
                        _status = dr.GetString("STATUS").Trim
                        _disposed = dr.GetString("DISPOSED").Trim
                        _lastTrans.Text = dr.GetString("LAST_TRANS")
                        _lastPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("LAST_PERD"))
                        _startPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("START_PERD"))
                        _endPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("END_PERD"))
                        _dispPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("DISP_PERD"))
                        _baseGross = dr.GetDecimal("BASE_GROSS")
                        _baseDep = dr.GetDecimal("BASE_DEP")
                        _baseNet = dr.GetDecimal("BASE_NET")
                        _baseMeth = dr.GetString("BASE_METH").Trim
                        _basePerc = dr.GetDecimal("BASE_PERC")
                        _basePostFinVal = dr.GetDecimal("BASE_POST_FIN_VAL")
                        _fvOver = dr.GetString("FV_OVER").Trim
                        _bsAc = dr.GetString("BS_AC").Trim
                        _plAc = dr.GetString("PL_AC").Trim
                        _baseDays1stPd = dr.GetInt32("BASE_DAYS1ST_PD")
                        _baseActiveDays = dr.GetInt32("BASE_ACTIVE_DAYS")
                        _otherGros = dr.GetDecimal("OTHER_GROS")
                        _otherDep = dr.GetDecimal("OTHER_DEP")
                        _otherNet = dr.GetDecimal("OTHER_NET")
                        MarkOld()
                    Else
                        _assetCode = If(criteria.AssetCode, String.Empty).Trim
                        _budget = If(criteria.Budget, String.Empty).Trim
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
                cm.CommandText = "velvatix_FA_AB_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@BUDGET", _budget.Trim)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
                cm.Parameters.AddWithValue("@DISPOSED", _disposed.Trim)
                cm.Parameters.AddWithValue("@LAST_TRANS", _lastTrans.DBValue)
                cm.Parameters.AddWithValue("@LAST_PERD", _lastPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@START_PERD", _startPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@END_PERD", _endPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@DISP_PERD", _dispPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@BASE_GROSS", _baseGross)
                cm.Parameters.AddWithValue("@BASE_DEP", _baseDep)
                cm.Parameters.AddWithValue("@BASE_NET", _baseNet)
                cm.Parameters.AddWithValue("@BASE_METH", _baseMeth.Trim)
                cm.Parameters.AddWithValue("@BASE_PERC", _basePerc)
                cm.Parameters.AddWithValue("@BASE_POST_FIN_VAL", _basePostFinVal)
                cm.Parameters.AddWithValue("@FV_OVER", _fvOver)
                cm.Parameters.AddWithValue("@BS_AC", _bsAc.Trim)
                cm.Parameters.AddWithValue("@PL_AC", _plAc.Trim)
                cm.Parameters.AddWithValue("@BASE_DAYS1ST_PD", _baseDays1stPd)
                cm.Parameters.AddWithValue("@BASE_ACTIVE_DAYS", _baseActiveDays)
                cm.Parameters.AddWithValue("@OTHER_GROS", _otherGros)
                cm.Parameters.AddWithValue("@OTHER_DEP", _otherDep)
                cm.Parameters.AddWithValue("@OTHER_NET", _otherNet)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_assetCode, _budget))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_AB WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND BUDGET=@BUDGET"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@BUDGET", If(criteria.Budget, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
