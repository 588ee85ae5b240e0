Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' A page of an asset's details: serial number, purchase, insurance, maintenance and disposal.
''' </summary>
<Serializable()> _
Public Class AD
    Inherits BusinessBase(Of AD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _page As String = String.Empty
    Private _lookup As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _descriptn3 As String = String.Empty
    Private _descriptn4 As String = String.Empty
    Private _serialNo As String = String.Empty
    Private _purchaseDate As SmartDate
    Private _purchasePrice As Decimal
    Private _commissionDate As SmartDate
    Private _decommisionDate As SmartDate
    Private _disposalDate As SmartDate
    Private _disposalPrice As Decimal
    Private _disposalRef As String = String.Empty
    Private _insureDescr As String = String.Empty
    Private _insureDuePrd As New SmartPeriod
    Private _insureValue As Decimal
    Private _maintenanceDesc As String = String.Empty
    Private _maintenanceFreq As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Page() As String
        Get
            Return _page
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

    Public Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn1.Equals(value) Then
                _descriptn1 = value
                PropertyHasChanged("Descriptn1")
            End If
        End Set
    End Property

    Public Property Descriptn2() As String
        Get
            Return _descriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn2.Equals(value) Then
                _descriptn2 = value
                PropertyHasChanged("Descriptn2")
            End If
        End Set
    End Property

    Public Property Descriptn3() As String
        Get
            Return _descriptn3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn3.Equals(value) Then
                _descriptn3 = value
                PropertyHasChanged("Descriptn3")
            End If
        End Set
    End Property

    Public Property Descriptn4() As String
        Get
            Return _descriptn4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn4.Equals(value) Then
                _descriptn4 = value
                PropertyHasChanged("Descriptn4")
            End If
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return _serialNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _serialNo.Equals(value) Then
                _serialNo = value
                PropertyHasChanged("SerialNo")
            End If
        End Set
    End Property

    Public Property PurchaseDate() As String
        Get
            Return _purchaseDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purchaseDate.Text.Equals(value) Then
                _purchaseDate.Text = value
                PropertyHasChanged("PurchaseDate")
            End If
        End Set
    End Property

    Public Property PurchasePrice() As Decimal
        Get
            Return _purchasePrice
        End Get
        Set(ByVal value As Decimal)
            If _purchasePrice <> value Then
                _purchasePrice = value
                PropertyHasChanged("PurchasePrice")
            End If
        End Set
    End Property

    Public Property CommissionDate() As String
        Get
            Return _commissionDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _commissionDate.Text.Equals(value) Then
                _commissionDate.Text = value
                PropertyHasChanged("CommissionDate")
            End If
        End Set
    End Property

    Public Property DecommisionDate() As String
        Get
            Return _decommisionDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _decommisionDate.Text.Equals(value) Then
                _decommisionDate.Text = value
                PropertyHasChanged("DecommisionDate")
            End If
        End Set
    End Property

    Public Property DisposalDate() As String
        Get
            Return _disposalDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposalDate.Text.Equals(value) Then
                _disposalDate.Text = value
                PropertyHasChanged("DisposalDate")
            End If
        End Set
    End Property

    Public Property DisposalPrice() As Decimal
        Get
            Return _disposalPrice
        End Get
        Set(ByVal value As Decimal)
            If _disposalPrice <> value Then
                _disposalPrice = value
                PropertyHasChanged("DisposalPrice")
            End If
        End Set
    End Property

    Public Property DisposalRef() As String
        Get
            Return _disposalRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposalRef.Equals(value) Then
                _disposalRef = value
                PropertyHasChanged("DisposalRef")
            End If
        End Set
    End Property

    Public Property InsureDescr() As String
        Get
            Return _insureDescr
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insureDescr.Equals(value) Then
                _insureDescr = value
                PropertyHasChanged("InsureDescr")
            End If
        End Set
    End Property

    Public Property InsureDuePrd() As String
        Get
            Return _insureDuePrd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _insureDuePrd.Text.Equals(value) Then
                _insureDuePrd.Text = value
                PropertyHasChanged("InsureDuePrd")
            End If
        End Set
    End Property

    Public Property InsureValue() As Decimal
        Get
            Return _insureValue
        End Get
        Set(ByVal value As Decimal)
            If _insureValue <> value Then
                _insureValue = value
                PropertyHasChanged("InsureValue")
            End If
        End Set
    End Property

    Public Property MaintenanceDesc() As String
        Get
            Return _maintenanceDesc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _maintenanceDesc.Equals(value) Then
                _maintenanceDesc = value
                PropertyHasChanged("MaintenanceDesc")
            End If
        End Set
    End Property

    Public Property MaintenanceFreq() As String
        Get
            Return _maintenanceFreq
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _maintenanceFreq.Equals(value) Then
                _maintenanceFreq = value
                PropertyHasChanged("MaintenanceFreq")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _assetCode, _page)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf AssetRules.AssetOnFile, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Page")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Page", 5))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty AD, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankAD() As AD
        Dim item As New AD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewAD(ByVal assetCode As String, ByVal page As String) As AD
        If KeyDuplicated(assetCode, page) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AD"), String.Format("{0}:{1}", assetCode, page))
        End If
        Return DataPortal.Create(Of AD)(New Criteria(assetCode, page))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetAD(ByVal assetCode As String, ByVal page As String) As AD
        Return DataPortal.Fetch(Of AD)(New Criteria(assetCode, page))
    End Function

    Public Shared Sub DeleteAD(ByVal assetCode As String, ByVal page As String)
        DataPortal.Delete(New Criteria(assetCode, page))
        ADInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As AD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("AD")))
        ApplyEdit()
        Save = MyBase.Save()
        ADInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneAD(ByVal assetCode As String, ByVal page As String) As AD
        If KeyDuplicated(assetCode, page) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AD"), String.Format("{0}:{1}", assetCode, page))
        End If
        Dim copy As AD = Clone()
        copy._assetCode = If(assetCode, String.Empty).Trim
        copy._page = If(page, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached ADInfoList.</summary>
    Public Shared Function Exists(ByVal assetCode As String, ByVal page As String) As Boolean
        Return ADInfoList.ContainsCode(assetCode, page)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal assetCode As String, ByVal page As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_AD WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND PAGE=@PAGE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(assetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@PAGE", If(page, String.Empty).Trim)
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
        Return "AD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ADInfoList.GetADInfoList
    End Function

    ''' <summary>
    ''' The id is the key as ToString writes it: the asset code and the page apart by a colon.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim keys As String() = If(id, String.Empty).Split(":"c)
        Return GetAD(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = If(newId, String.Empty).Split(":"c)
        Return CloneAD(keys(0).Trim, If(keys.Length > 1, keys(1).Trim, String.Empty))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public AssetCode As String
        Public Page As String
        Public Sub New(ByVal assetCode As String, ByVal page As String)
            Me.AssetCode = assetCode
            Me.Page = page
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _assetCode = If(criteria.AssetCode, String.Empty).Trim
        _page = If(criteria.Page, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_AD WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND PAGE=@PAGE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@PAGE", If(criteria.Page, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _page = dr.GetString("PAGE").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
                        _descriptn2 = dr.GetString("DESCRIPTN2").Trim
                        _descriptn3 = dr.GetString("DESCRIPTN3").Trim
                        _descriptn4 = dr.GetString("DESCRIPTN4").Trim
                        _serialNo = dr.GetString("SERIAL_NO").Trim
                        _purchaseDate.Text = dr.GetString("PURCHASE_DATE")
                        _purchasePrice = dr.GetDecimal("PURCHASE_PRICE")
                        _commissionDate.Text = dr.GetString("COMMISSION_DATE")
                        _decommisionDate.Text = dr.GetString("DECOMMISION_DATE")
                        _disposalDate.Text = dr.GetString("DISPOSAL_DATE")
                        _disposalPrice = dr.GetDecimal("DISPOSAL_PRICE")
                        _disposalRef = dr.GetString("DISPOSAL_REF").Trim
                        _insureDescr = dr.GetString("INSURE_DESCR").Trim
                        _insureDuePrd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("INSURE_DUE_PRD"))
                        _insureValue = dr.GetDecimal("INSURE_VALUE")
                        _maintenanceDesc = dr.GetString("MAINTENANCE_DESC").Trim
                        _maintenanceFreq = dr.GetString("MAINTENANCE_FREQ").Trim
                        MarkOld()
                    Else
                        _assetCode = If(criteria.AssetCode, String.Empty).Trim
                        _page = If(criteria.Page, String.Empty).Trim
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
                cm.CommandText = "velvatix_FA_AD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@PAGE", _page.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN1", _descriptn1.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN2", _descriptn2.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN3", _descriptn3.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN4", _descriptn4.Trim)
                cm.Parameters.AddWithValue("@SERIAL_NO", _serialNo.Trim)
                cm.Parameters.AddWithValue("@PURCHASE_DATE", _purchaseDate.DBValue)
                cm.Parameters.AddWithValue("@PURCHASE_PRICE", _purchasePrice)
                cm.Parameters.AddWithValue("@COMMISSION_DATE", _commissionDate.DBValue)
                cm.Parameters.AddWithValue("@DECOMMISION_DATE", _decommisionDate.DBValue)
                cm.Parameters.AddWithValue("@DISPOSAL_DATE", _disposalDate.DBValue)
                cm.Parameters.AddWithValue("@DISPOSAL_PRICE", _disposalPrice)
                cm.Parameters.AddWithValue("@DISPOSAL_REF", _disposalRef.Trim)
                cm.Parameters.AddWithValue("@INSURE_DESCR", _insureDescr.Trim)
                cm.Parameters.AddWithValue("@INSURE_DUE_PRD", _insureDuePrd.toSunPeriod)
                cm.Parameters.AddWithValue("@INSURE_VALUE", _insureValue)
                cm.Parameters.AddWithValue("@MAINTENANCE_DESC", _maintenanceDesc.Trim)
                cm.Parameters.AddWithValue("@MAINTENANCE_FREQ", _maintenanceFreq.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_assetCode, _page))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_AD WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE AND PAGE=@PAGE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.Parameters.AddWithValue("@PAGE", If(criteria.Page, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
