Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' The preset values a new movement line of one movement type starts with.
''' </summary>
<Serializable()> _
Public Class MP
    Inherits BusinessBase(Of MP)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _mvmntType As String = String.Empty
    Private _tips As String = String.Empty
    Private _mvmntRef As String = String.Empty
    Private _mvmntDate As String = String.Empty
    Private _period As String = String.Empty
    Private _auditDate As String = String.Empty
    Private _itemCode As String = String.Empty
    Private _location As String = String.Empty
    Private _toLocation As String = String.Empty
    Private _quantity As Decimal
    Private _cost1 As Decimal
    Private _cost2 As Decimal
    Private _cost3 As Decimal
    Private _stdValue As Decimal
    Private _aveValue As Decimal
    Private _latValue As Decimal
    Private _accntCode As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _recptRef As String = String.Empty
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
    Private _toAnalM0 As String = String.Empty
    Private _toAnalM1 As String = String.Empty
    Private _toAnalM2 As String = String.Empty
    Private _toAnalM3 As String = String.Empty
    Private _toAnalM4 As String = String.Empty
    Private _toAnalM5 As String = String.Empty
    Private _toAnalM6 As String = String.Empty
    Private _toAnalM7 As String = String.Empty
    Private _toAnalM8 As String = String.Empty
    Private _toAnalM9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
    End Property

    Public Property Tips() As String
        Get
            Return _tips
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tips.Equals(value) Then
                _tips = value
                PropertyHasChanged("Tips")
            End If
        End Set
    End Property

    Public Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntRef.Equals(value) Then
                _mvmntRef = value
                PropertyHasChanged("MvmntRef")
            End If
        End Set
    End Property

    Public Property MvmntDate() As String
        Get
            Return _mvmntDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntDate.Equals(value) Then
                _mvmntDate = value
                PropertyHasChanged("MvmntDate")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return _period
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _period.Equals(value) Then
                _period = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property AuditDate() As String
        Get
            Return _auditDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _auditDate.Equals(value) Then
                _auditDate = value
                PropertyHasChanged("AuditDate")
            End If
        End Set
    End Property

    Public Property ItemCode() As String
        Get
            Return _itemCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _itemCode.Equals(value) Then
                _itemCode = value
                PropertyHasChanged("ItemCode")
            End If
        End Set
    End Property

    Public Property Location() As String
        Get
            Return _location
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _location.Equals(value) Then
                _location = value
                PropertyHasChanged("Location")
            End If
        End Set
    End Property

    Public Property ToLocation() As String
        Get
            Return _toLocation
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toLocation.Equals(value) Then
                _toLocation = value
                PropertyHasChanged("ToLocation")
            End If
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
        Set(ByVal value As Decimal)
            If _quantity <> value Then
                _quantity = value
                PropertyHasChanged("Quantity")
            End If
        End Set
    End Property

    Public Property Cost1() As Decimal
        Get
            Return _cost1
        End Get
        Set(ByVal value As Decimal)
            If _cost1 <> value Then
                _cost1 = value
                PropertyHasChanged("Cost1")
            End If
        End Set
    End Property

    Public Property Cost2() As Decimal
        Get
            Return _cost2
        End Get
        Set(ByVal value As Decimal)
            If _cost2 <> value Then
                _cost2 = value
                PropertyHasChanged("Cost2")
            End If
        End Set
    End Property

    Public Property Cost3() As Decimal
        Get
            Return _cost3
        End Get
        Set(ByVal value As Decimal)
            If _cost3 <> value Then
                _cost3 = value
                PropertyHasChanged("Cost3")
            End If
        End Set
    End Property

    Public Property StdValue() As Decimal
        Get
            Return _stdValue
        End Get
        Set(ByVal value As Decimal)
            If _stdValue <> value Then
                _stdValue = value
                PropertyHasChanged("StdValue")
            End If
        End Set
    End Property

    Public Property AveValue() As Decimal
        Get
            Return _aveValue
        End Get
        Set(ByVal value As Decimal)
            If _aveValue <> value Then
                _aveValue = value
                PropertyHasChanged("AveValue")
            End If
        End Set
    End Property

    Public Property LatValue() As Decimal
        Get
            Return _latValue
        End Get
        Set(ByVal value As Decimal)
            If _latValue <> value Then
                _latValue = value
                PropertyHasChanged("LatValue")
            End If
        End Set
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

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AssetSub() As String
        Get
            Return _assetSub
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetSub.Equals(value) Then
                _assetSub = value
                PropertyHasChanged("AssetSub")
            End If
        End Set
    End Property

    Public Property RecptRef() As String
        Get
            Return _recptRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _recptRef.Equals(value) Then
                _recptRef = value
                PropertyHasChanged("RecptRef")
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

    Public Property ToAnalM0() As String
        Get
            Return _toAnalM0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM0.Equals(value) Then
                _toAnalM0 = value
                PropertyHasChanged("ToAnalM0")
            End If
        End Set
    End Property

    Public Property ToAnalM1() As String
        Get
            Return _toAnalM1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM1.Equals(value) Then
                _toAnalM1 = value
                PropertyHasChanged("ToAnalM1")
            End If
        End Set
    End Property

    Public Property ToAnalM2() As String
        Get
            Return _toAnalM2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM2.Equals(value) Then
                _toAnalM2 = value
                PropertyHasChanged("ToAnalM2")
            End If
        End Set
    End Property

    Public Property ToAnalM3() As String
        Get
            Return _toAnalM3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM3.Equals(value) Then
                _toAnalM3 = value
                PropertyHasChanged("ToAnalM3")
            End If
        End Set
    End Property

    Public Property ToAnalM4() As String
        Get
            Return _toAnalM4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM4.Equals(value) Then
                _toAnalM4 = value
                PropertyHasChanged("ToAnalM4")
            End If
        End Set
    End Property

    Public Property ToAnalM5() As String
        Get
            Return _toAnalM5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM5.Equals(value) Then
                _toAnalM5 = value
                PropertyHasChanged("ToAnalM5")
            End If
        End Set
    End Property

    Public Property ToAnalM6() As String
        Get
            Return _toAnalM6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM6.Equals(value) Then
                _toAnalM6 = value
                PropertyHasChanged("ToAnalM6")
            End If
        End Set
    End Property

    Public Property ToAnalM7() As String
        Get
            Return _toAnalM7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM7.Equals(value) Then
                _toAnalM7 = value
                PropertyHasChanged("ToAnalM7")
            End If
        End Set
    End Property

    Public Property ToAnalM8() As String
        Get
            Return _toAnalM8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM8.Equals(value) Then
                _toAnalM8 = value
                PropertyHasChanged("ToAnalM8")
            End If
        End Set
    End Property

    Public Property ToAnalM9() As String
        Get
            Return _toAnalM9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toAnalM9.Equals(value) Then
                _toAnalM9 = value
                PropertyHasChanged("ToAnalM9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _mvmntType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MvmntType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MvmntType", 5))
        ValidationRules.AddRule(AddressOf MDInfoList.ContainsMovementType, "MvmntType")
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty MP, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankMP() As MP
        Dim item As New MP
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewMP(ByVal mvmntType As String) As MP
        If KeyDuplicated(mvmntType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MP"), mvmntType)
        End If
        Return DataPortal.Create(Of MP)(New Criteria(mvmntType))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As MP
        Return NewMP(ID.Trim)
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetMP(ByVal mvmntType As String) As MP
        Return DataPortal.Fetch(Of MP)(New Criteria(mvmntType))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MP
        Return GetMP(ID.Trim)
    End Function

    Public Shared Sub DeleteMP(ByVal mvmntType As String)
        DataPortal.Delete(New Criteria(mvmntType))
        MPInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As MP
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MP")))
        ApplyEdit()
        Save = MyBase.Save()
        MPInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneMP(ByVal mvmntType As String) As MP
        If KeyDuplicated(mvmntType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MP"), mvmntType)
        End If
        Dim copy As MP = Clone()
        copy._mvmntType = If(mvmntType, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached MPInfoList.</summary>
    Public Shared Function Exists(ByVal mvmntType As String) As Boolean
        Return MPInfoList.ContainsCode(mvmntType)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal mvmntType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PI_MP WHERE DTB=@DTB AND MVMNT_TYPE=@MVMNT_TYPE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", If(mvmntType, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMP(If(newId, String.Empty).Trim)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(MP).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MP"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return MPInfoList.GetMPInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public MvmntType As String
        Public Sub New(ByVal mvmntType As String)
            Me.MvmntType = mvmntType
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _mvmntType = If(criteria.MvmntType, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MP WHERE DTB=@DTB AND MVMNT_TYPE=@MVMNT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", If(criteria.MvmntType, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _mvmntType = dr.GetString("MVMNT_TYPE").Trim
                        _tips = dr.GetString("TIPS").Trim
                        _mvmntRef = dr.GetString("MVMNT_REF").Trim
                        _mvmntDate = dr.GetString("MVMNT_DATE").Trim
                        _period = dr.GetString("PERIOD").Trim
                        _auditDate = dr.GetString("AUDIT_DATE").Trim
                        _itemCode = dr.GetString("ITEM_CODE").Trim
                        _location = dr.GetString("LOCATION").Trim
                        _toLocation = dr.GetString("TO_LOCATION").Trim
                        _quantity = dr.GetDecimal("QUANTITY")
                        _cost1 = dr.GetDecimal("COST1")
                        _cost2 = dr.GetDecimal("COST2")
                        _cost3 = dr.GetDecimal("COST3")
                        _stdValue = dr.GetDecimal("STD_VALUE")
                        _aveValue = dr.GetDecimal("AVE_VALUE")
                        _latValue = dr.GetDecimal("LAT_VALUE")
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _assetSub = dr.GetString("ASSET_SUB").Trim
                        _recptRef = dr.GetString("RECPT_REF").Trim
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
                        _toAnalM0 = dr.GetString("TO_ANAL_M0").Trim
                        _toAnalM1 = dr.GetString("TO_ANAL_M1").Trim
                        _toAnalM2 = dr.GetString("TO_ANAL_M2").Trim
                        _toAnalM3 = dr.GetString("TO_ANAL_M3").Trim
                        _toAnalM4 = dr.GetString("TO_ANAL_M4").Trim
                        _toAnalM5 = dr.GetString("TO_ANAL_M5").Trim
                        _toAnalM6 = dr.GetString("TO_ANAL_M6").Trim
                        _toAnalM7 = dr.GetString("TO_ANAL_M7").Trim
                        _toAnalM8 = dr.GetString("TO_ANAL_M8").Trim
                        _toAnalM9 = dr.GetString("TO_ANAL_M9").Trim
                        MarkOld()
                    Else
                        _mvmntType = If(criteria.MvmntType, String.Empty).Trim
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
                cm.CommandText = "velvatix_MP_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", _mvmntType.Trim)
                cm.Parameters.AddWithValue("@TIPS", _tips.Trim)
                cm.Parameters.AddWithValue("@MVMNT_REF", _mvmntRef.Trim)
                cm.Parameters.AddWithValue("@MVMNT_DATE", _mvmntDate.Trim)
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim)
                cm.Parameters.AddWithValue("@AUDIT_DATE", _auditDate.Trim)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@TO_LOCATION", _toLocation.Trim)
                cm.Parameters.AddWithValue("@QUANTITY", _quantity)
                cm.Parameters.AddWithValue("@COST1", _cost1)
                cm.Parameters.AddWithValue("@COST2", _cost2)
                cm.Parameters.AddWithValue("@COST3", _cost3)
                cm.Parameters.AddWithValue("@STD_VALUE", _stdValue)
                cm.Parameters.AddWithValue("@AVE_VALUE", _aveValue)
                cm.Parameters.AddWithValue("@LAT_VALUE", _latValue)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim)
                cm.Parameters.AddWithValue("@RECPT_REF", _recptRef.Trim)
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
                cm.Parameters.AddWithValue("@TO_ANAL_M0", _toAnalM0.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M1", _toAnalM1.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M2", _toAnalM2.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M3", _toAnalM3.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M4", _toAnalM4.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M5", _toAnalM5.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M6", _toAnalM6.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M7", _toAnalM7.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M8", _toAnalM8.Trim)
                cm.Parameters.AddWithValue("@TO_ANAL_M9", _toAnalM9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_mvmntType))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PI_MP WHERE DTB=@DTB AND MVMNT_TYPE=@MVMNT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", If(criteria.MvmntType, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
