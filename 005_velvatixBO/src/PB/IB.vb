Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' The balance of one item at one location.
''' </summary>
<Serializable()> _
Public Class IB
    Inherits BusinessBase(Of IB)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _binName As String = String.Empty
    Private _minimum As Decimal
    Private _maximum As Decimal
    Private _physical As Decimal
    Private _allocated As Decimal
    Private _picked As Decimal
    Private _onOrder As Decimal
    Private _stdCost As Decimal
    Private _aveCost As Decimal
    Private _latCost As Decimal
    Private _stCurrDt As SmartDate
    Private _stCurrNo As String = String.Empty
    Private _stLastDt As SmartDate
    Private _stLastNo As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public Property BinName() As String
        Get
            Return _binName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _binName.Equals(value) Then
                _binName = value
                PropertyHasChanged("BinName")
            End If
        End Set
    End Property

    Public Property Minimum() As Decimal
        Get
            Return _minimum
        End Get
        Set(ByVal value As Decimal)
            If _minimum <> value Then
                _minimum = value
                PropertyHasChanged("Minimum")
            End If
        End Set
    End Property

    Public Property Maximum() As Decimal
        Get
            Return _maximum
        End Get
        Set(ByVal value As Decimal)
            If _maximum <> value Then
                _maximum = value
                PropertyHasChanged("Maximum")
            End If
        End Set
    End Property

    Public Property Physical() As Decimal
        Get
            Return _physical
        End Get
        Set(ByVal value As Decimal)
            If _physical <> value Then
                _physical = value
                PropertyHasChanged("Physical")
            End If
        End Set
    End Property

    Public Property Allocated() As Decimal
        Get
            Return _allocated
        End Get
        Set(ByVal value As Decimal)
            If _allocated <> value Then
                _allocated = value
                PropertyHasChanged("Allocated")
            End If
        End Set
    End Property

    Public Property Picked() As Decimal
        Get
            Return _picked
        End Get
        Set(ByVal value As Decimal)
            If _picked <> value Then
                _picked = value
                PropertyHasChanged("Picked")
            End If
        End Set
    End Property

    Public Property OnOrder() As Decimal
        Get
            Return _onOrder
        End Get
        Set(ByVal value As Decimal)
            If _onOrder <> value Then
                _onOrder = value
                PropertyHasChanged("OnOrder")
            End If
        End Set
    End Property

    Public Property StdCost() As Decimal
        Get
            Return _stdCost
        End Get
        Set(ByVal value As Decimal)
            If _stdCost <> value Then
                _stdCost = value
                PropertyHasChanged("StdCost")
            End If
        End Set
    End Property

    Public Property AveCost() As Decimal
        Get
            Return _aveCost
        End Get
        Set(ByVal value As Decimal)
            If _aveCost <> value Then
                _aveCost = value
                PropertyHasChanged("AveCost")
            End If
        End Set
    End Property

    Public Property LatCost() As Decimal
        Get
            Return _latCost
        End Get
        Set(ByVal value As Decimal)
            If _latCost <> value Then
                _latCost = value
                PropertyHasChanged("LatCost")
            End If
        End Set
    End Property

    Public Property StCurrDt() As String
        Get
            Return _stCurrDt.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stCurrDt.Text.Equals(value) Then
                _stCurrDt.Text = value
                PropertyHasChanged("StCurrDt")
            End If
        End Set
    End Property

    Public Property StCurrNo() As String
        Get
            Return _stCurrNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stCurrNo.Equals(value) Then
                _stCurrNo = value
                PropertyHasChanged("StCurrNo")
            End If
        End Set
    End Property

    Public Property StLastDt() As String
        Get
            Return _stLastDt.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stLastDt.Text.Equals(value) Then
                _stLastDt.Text = value
                PropertyHasChanged("StLastDt")
            End If
        End Set
    End Property

    Public Property StLastNo() As String
        Get
            Return _stLastNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stLastNo.Equals(value) Then
                _stLastNo = value
                PropertyHasChanged("StLastNo")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _itemCode, _location)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ItemCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Location")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Location", 10))
        ValidationRules.AddRule(AddressOf IRInfoList.ContainsLiveItem, "ItemCode")
        ValidationRules.AddRule(AddressOf LOInfoList.ContainsLiveLocation, "Location")
        ValidationRules.AddRule(AddressOf MaximumAboveMinimum, "Maximum")
    End Sub

    ''' <summary>A maximum of 0 sets no maximum; any other is not below the minimum.</summary>
    Private Shared Function MaximumAboveMinimum(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As IB = CType(target, IB)
        If item._maximum = 0 OrElse item._maximum >= item._minimum Then Return True
        e.Description = SatResourceProxy.ResStr("The maximum can not be below the minimum")
        Return False
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty IB, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankIB() As IB
        Dim item As New IB
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewIB(ByVal itemCode As String, ByVal location As String) As IB
        If KeyDuplicated(itemCode, location) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("IB"), String.Format("{0}:{1}", itemCode, location))
        End If
        Return DataPortal.Create(Of IB)(New Criteria(itemCode, location))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As IB
        Return NewIB(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetIB(ByVal itemCode As String, ByVal location As String) As IB
        Return DataPortal.Fetch(Of IB)(New Criteria(itemCode, location))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As IB
        Return GetIB(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    Public Shared Sub DeleteIB(ByVal itemCode As String, ByVal location As String)
        DataPortal.Delete(New Criteria(itemCode, location))
        IBInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As IB
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("IB")))
        ApplyEdit()
        Save = MyBase.Save()
        IBInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneIB(ByVal itemCode As String, ByVal location As String) As IB
        If KeyDuplicated(itemCode, location) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("IB"), String.Format("{0}:{1}", itemCode, location))
        End If
        Dim copy As IB = Clone()
        copy._itemCode = If(itemCode, String.Empty).Trim
        copy._location = If(location, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached IBInfoList.</summary>
    Public Shared Function Exists(ByVal itemCode As String, ByVal location As String) As Boolean
        Return IBInfoList.ContainsCode(itemCode, location)
    End Function

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return Exists(SplitKey(ID)(0), SplitKey(ID)(1))
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal itemCode As String, ByVal location As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PB_IB WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND LOCATION=@LOCATION"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(itemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@LOCATION", If(location, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>The "ItemCode:Location" key as the transfer-in dialog builds it.</summary>
    Private Shared Function SplitKey(ByVal ID As String) As String()
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        Return New String() {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function
#End Region

#Region " IGenPartObject "
    ''' <summary>The new key is written "a:b", as GetBO takes it.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneIB(SplitKey(newId)(0), SplitKey(newId)(1))
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(IB).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "IB"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return IBInfoList.GetIBInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ItemCode As String
        Public Location As String
        Public Sub New(ByVal itemCode As String, ByVal location As String)
            Me.ItemCode = itemCode
            Me.Location = location
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _itemCode = If(criteria.ItemCode, String.Empty).Trim
        _location = If(criteria.Location, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_IB WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND LOCATION=@LOCATION"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@LOCATION", If(criteria.Location, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _itemCode = dr.GetString("ITEM_CODE").Trim
                        _location = dr.GetString("LOCATION").Trim
                        _binName = dr.GetString("BIN_NAME").Trim
                        _minimum = dr.GetDecimal("MINIMUM")
                        _maximum = dr.GetDecimal("MAXIMUM")
                        _physical = dr.GetDecimal("PHYSICAL")
                        _allocated = dr.GetDecimal("ALLOCATED")
                        _picked = dr.GetDecimal("PICKED")
                        _onOrder = dr.GetDecimal("ON_ORDER")
                        _stdCost = dr.GetDecimal("STD_COST")
                        _aveCost = dr.GetDecimal("AVE_COST")
                        _latCost = dr.GetDecimal("LAT_COST")
                        _stCurrDt.Text = dr.GetString("ST_CURR_DT")
                        _stCurrNo = dr.GetString("ST_CURR_NO").Trim
                        _stLastDt.Text = dr.GetString("ST_LAST_DT")
                        _stLastNo = dr.GetString("ST_LAST_NO").Trim
                        MarkOld()
                    Else
                        _itemCode = If(criteria.ItemCode, String.Empty).Trim
                        _location = If(criteria.Location, String.Empty).Trim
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
                cm.CommandText = "velvatix_IB_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@BIN_NAME", _binName.Trim)
                cm.Parameters.AddWithValue("@MINIMUM", _minimum)
                cm.Parameters.AddWithValue("@MAXIMUM", _maximum)
                cm.Parameters.AddWithValue("@PHYSICAL", _physical)
                cm.Parameters.AddWithValue("@ALLOCATED", _allocated)
                cm.Parameters.AddWithValue("@PICKED", _picked)
                cm.Parameters.AddWithValue("@ON_ORDER", _onOrder)
                cm.Parameters.AddWithValue("@STD_COST", _stdCost)
                cm.Parameters.AddWithValue("@AVE_COST", _aveCost)
                cm.Parameters.AddWithValue("@LAT_COST", _latCost)
                cm.Parameters.AddWithValue("@ST_CURR_DT", _stCurrDt.DBValue)
                cm.Parameters.AddWithValue("@ST_CURR_NO", _stCurrNo.Trim)
                cm.Parameters.AddWithValue("@ST_LAST_DT", _stLastDt.DBValue)
                cm.Parameters.AddWithValue("@ST_LAST_NO", _stLastNo.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_itemCode, _location))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PB_IB WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND LOCATION=@LOCATION"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", If(criteria.ItemCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@LOCATION", If(criteria.Location, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
