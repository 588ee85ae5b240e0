Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' An asset analysis line: the share (Factor) of an asset that sub code AssetSubCode carries, with its T analysis codes.
''' </summary>
<Serializable()> _
Public Class AA
    Inherits BusinessBase(Of AA)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSubCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookup As String = String.Empty
    Private _factor As Decimal
    Private _analT0 As String = String.Empty
    Private _analT1 As String = String.Empty
    Private _analT2 As String = String.Empty
    Private _analT3 As String = String.Empty
    Private _analT4 As String = String.Empty
    Private _analT5 As String = String.Empty
    Private _analT6 As String = String.Empty
    Private _analT7 As String = String.Empty
    Private _analT8 As String = String.Empty
    Private _analT9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property AssetSubCode() As String
        Get
            Return _assetSubCode
        End Get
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

    Public Property Factor() As Decimal
        Get
            Return _factor
        End Get
        Set(ByVal value As Decimal)
            If _factor <> value Then
                _factor = value
                PropertyHasChanged("Factor")
            End If
        End Set
    End Property

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT0.Equals(value) Then
                _analT0 = value
                PropertyHasChanged("AnalT0")
            End If
        End Set
    End Property

    Public Property AnalT1() As String
        Get
            Return _analT1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT1.Equals(value) Then
                _analT1 = value
                PropertyHasChanged("AnalT1")
            End If
        End Set
    End Property

    Public Property AnalT2() As String
        Get
            Return _analT2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT2.Equals(value) Then
                _analT2 = value
                PropertyHasChanged("AnalT2")
            End If
        End Set
    End Property

    Public Property AnalT3() As String
        Get
            Return _analT3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT3.Equals(value) Then
                _analT3 = value
                PropertyHasChanged("AnalT3")
            End If
        End Set
    End Property

    Public Property AnalT4() As String
        Get
            Return _analT4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT4.Equals(value) Then
                _analT4 = value
                PropertyHasChanged("AnalT4")
            End If
        End Set
    End Property

    Public Property AnalT5() As String
        Get
            Return _analT5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT5.Equals(value) Then
                _analT5 = value
                PropertyHasChanged("AnalT5")
            End If
        End Set
    End Property

    Public Property AnalT6() As String
        Get
            Return _analT6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT6.Equals(value) Then
                _analT6 = value
                PropertyHasChanged("AnalT6")
            End If
        End Set
    End Property

    Public Property AnalT7() As String
        Get
            Return _analT7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT7.Equals(value) Then
                _analT7 = value
                PropertyHasChanged("AnalT7")
            End If
        End Set
    End Property

    Public Property AnalT8() As String
        Get
            Return _analT8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT8.Equals(value) Then
                _analT8 = value
                PropertyHasChanged("AnalT8")
            End If
        End Set
    End Property

    Public Property AnalT9() As String
        Get
            Return _analT9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT9.Equals(value) Then
                _analT9 = value
                PropertyHasChanged("AnalT9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _assetCode, _assetSubCode)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf AssetRules.AssetOnFile, "AssetCode")
        ValidationRules.AddRule(AddressOf FactorPositive, "Factor")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetSubCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetSubCode", 15))
    End Sub

    ''' <summary>The factor is the sub code's share of the asset's depreciation, so it is above zero.</summary>
    Private Shared Function FactorPositive(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CType(target, AA)._factor > 0 Then Return True
        e.Description = SatResourceProxy.ResStr("The factor must be greater than zero")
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

    ''' <summary>An empty AA, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankAA() As AA
        Dim item As New AA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewAA(ByVal assetCode As String, ByVal assetSubCode As String) As AA
        If KeyDuplicated(assetCode, assetSubCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AA"), String.Format("{0}:{1}", assetCode, assetSubCode))
        End If
        Return DataPortal.Create(Of AA)(New Criteria(assetCode, assetSubCode))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetAA(ByVal assetCode As String, ByVal assetSubCode As String) As AA
        Return DataPortal.Fetch(Of AA)(New Criteria(assetCode, assetSubCode))
    End Function

    Public Shared Sub DeleteAA(ByVal assetCode As String, ByVal assetSubCode As String)
        DataPortal.Delete(New Criteria(assetCode, assetSubCode))
        AAInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As AA
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("AA")))
        ApplyEdit()
        Save = MyBase.Save()
        AAInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneAA(ByVal assetCode As String, ByVal assetSubCode As String) As AA
        If KeyDuplicated(assetCode, assetSubCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AA"), String.Format("{0}:{1}", assetCode, assetSubCode))
        End If
        Dim copy As AA = Clone()
        copy._assetCode = If(assetCode, String.Empty).Trim
        copy._assetSubCode = If(assetSubCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached AAInfoList.</summary>
    Public Shared Function Exists(ByVal assetCode As String, ByVal assetSubCode As String) As Boolean
        Return AAInfoList.ContainsCode(assetCode, assetSubCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal assetCode As String, ByVal assetSubCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_AA WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND ASSET_SUB_CODE=@ASSET_SUB_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(assetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB_CODE", If(assetSubCode, String.Empty).Trim)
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
        Return "AA"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return AAInfoList.GetAAInfoList
    End Function

    ''' <summary>
    ''' The id is the key as ToString writes it: the asset code and its sub code apart by a colon.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim keys As String() = If(id, String.Empty).Split(":"c)
        Return GetAA(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = If(newId, String.Empty).Split(":"c)
        Return CloneAA(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public AssetCode As String
        Public AssetSubCode As String
        Public Sub New(ByVal assetCode As String, ByVal assetSubCode As String)
            Me.AssetCode = assetCode
            Me.AssetSubCode = assetSubCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _assetCode = If(criteria.AssetCode, String.Empty).Trim
        _assetSubCode = If(criteria.AssetSubCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_AA WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND ASSET_SUB_CODE=@ASSET_SUB_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB_CODE", If(criteria.AssetSubCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _assetSubCode = dr.GetString("ASSET_SUB_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _factor = dr.GetDecimal("FACTOR")
                        _analT0 = dr.GetString("ANAL_T0").Trim
                        _analT1 = dr.GetString("ANAL_T1").Trim
                        _analT2 = dr.GetString("ANAL_T2").Trim
                        _analT3 = dr.GetString("ANAL_T3").Trim
                        _analT4 = dr.GetString("ANAL_T4").Trim
                        _analT5 = dr.GetString("ANAL_T5").Trim
                        _analT6 = dr.GetString("ANAL_T6").Trim
                        _analT7 = dr.GetString("ANAL_T7").Trim
                        _analT8 = dr.GetString("ANAL_T8").Trim
                        _analT9 = dr.GetString("ANAL_T9").Trim
                        MarkOld()
                    Else
                        _assetCode = If(criteria.AssetCode, String.Empty).Trim
                        _assetSubCode = If(criteria.AssetSubCode, String.Empty).Trim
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
                cm.CommandText = "velvatix_FA_AA_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB_CODE", _assetSubCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@FACTOR", _factor)
                cm.Parameters.AddWithValue("@ANAL_T0", _analT0.Trim)
                cm.Parameters.AddWithValue("@ANAL_T1", _analT1.Trim)
                cm.Parameters.AddWithValue("@ANAL_T2", _analT2.Trim)
                cm.Parameters.AddWithValue("@ANAL_T3", _analT3.Trim)
                cm.Parameters.AddWithValue("@ANAL_T4", _analT4.Trim)
                cm.Parameters.AddWithValue("@ANAL_T5", _analT5.Trim)
                cm.Parameters.AddWithValue("@ANAL_T6", _analT6.Trim)
                cm.Parameters.AddWithValue("@ANAL_T7", _analT7.Trim)
                cm.Parameters.AddWithValue("@ANAL_T8", _analT8.Trim)
                cm.Parameters.AddWithValue("@ANAL_T9", _analT9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_assetCode, _assetSubCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_AA WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND ASSET_SUB_CODE=@ASSET_SUB_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB_CODE", If(criteria.AssetSubCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
