Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' A piece of equipment: where it is, who looks after it, its asset, warranty and bill of materials.
''' </summary>
<Serializable()> _
Public Class EQU
    Inherits BusinessBase(Of EQU)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _equNo As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _status As String = String.Empty
    Private _parentEqu As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _bomId As String = String.Empty
    Private _location As String = String.Empty
    Private _deptId As String = String.Empty
    Private _emplCode As String = String.Empty
    Private _criticality As String = String.Empty
    Private _manufacturer As String = String.Empty
    Private _modelNumber As String = String.Empty
    Private _serialNumber As String = String.Empty
    Private _vendor As String = String.Empty
    Private _contractor As String = String.Empty
    Private _dateAcquired As SmartDate
    Private _dateDisposed As SmartDate
    Private _purchasePrice As Decimal
    Private _salvageValue As Decimal
    Private _warrantyContract As String = String.Empty
    Private _warrantyExpiry As SmartDate
    Private _warrantyNotes As String = String.Empty
    Private _notesToTech As String = String.Empty
    Private _comments As String = String.Empty
    Private _eq0 As String = String.Empty
    Private _eq1 As String = String.Empty
    Private _eq2 As String = String.Empty
    Private _eq3 As String = String.Empty
    Private _eq4 As String = String.Empty
    Private _eq5 As String = String.Empty
    Private _eq6 As String = String.Empty
    Private _eq7 As String = String.Empty
    Private _eq8 As String = String.Empty
    Private _eq9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property EquNo() As String
        Get
            Return _equNo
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

    Public Property ParentEqu() As String
        Get
            Return _parentEqu
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parentEqu.Equals(value) Then
                _parentEqu = value
                PropertyHasChanged("ParentEqu")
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

    Public Property BomId() As String
        Get
            Return _bomId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bomId.Equals(value) Then
                _bomId = value
                PropertyHasChanged("BomId")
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

    Public Property DeptId() As String
        Get
            Return _deptId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _deptId.Equals(value) Then
                _deptId = value
                PropertyHasChanged("DeptId")
            End If
        End Set
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property Criticality() As String
        Get
            Return _criticality
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _criticality.Equals(value) Then
                _criticality = value
                PropertyHasChanged("Criticality")
            End If
        End Set
    End Property

    Public Property Manufacturer() As String
        Get
            Return _manufacturer
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _manufacturer.Equals(value) Then
                _manufacturer = value
                PropertyHasChanged("Manufacturer")
            End If
        End Set
    End Property

    Public Property ModelNumber() As String
        Get
            Return _modelNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _modelNumber.Equals(value) Then
                _modelNumber = value
                PropertyHasChanged("ModelNumber")
            End If
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return _serialNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _serialNumber.Equals(value) Then
                _serialNumber = value
                PropertyHasChanged("SerialNumber")
            End If
        End Set
    End Property

    Public Property Vendor() As String
        Get
            Return _vendor
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vendor.Equals(value) Then
                _vendor = value
                PropertyHasChanged("Vendor")
            End If
        End Set
    End Property

    Public Property Contractor() As String
        Get
            Return _contractor
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contractor.Equals(value) Then
                _contractor = value
                PropertyHasChanged("Contractor")
            End If
        End Set
    End Property

    Public Property DateAcquired() As String
        Get
            Return _dateAcquired.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dateAcquired.Text.Equals(value) Then
                _dateAcquired.Text = value
                PropertyHasChanged("DateAcquired")
            End If
        End Set
    End Property

    Public Property DateDisposed() As String
        Get
            Return _dateDisposed.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dateDisposed.Text.Equals(value) Then
                _dateDisposed.Text = value
                PropertyHasChanged("DateDisposed")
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

    Public Property SalvageValue() As Decimal
        Get
            Return _salvageValue
        End Get
        Set(ByVal value As Decimal)
            If _salvageValue <> value Then
                _salvageValue = value
                PropertyHasChanged("SalvageValue")
            End If
        End Set
    End Property

    Public Property WarrantyContract() As String
        Get
            Return _warrantyContract
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _warrantyContract.Equals(value) Then
                _warrantyContract = value
                PropertyHasChanged("WarrantyContract")
            End If
        End Set
    End Property

    Public Property WarrantyExpiry() As String
        Get
            Return _warrantyExpiry.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _warrantyExpiry.Text.Equals(value) Then
                _warrantyExpiry.Text = value
                PropertyHasChanged("WarrantyExpiry")
            End If
        End Set
    End Property

    Public Property WarrantyNotes() As String
        Get
            Return _warrantyNotes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _warrantyNotes.Equals(value) Then
                _warrantyNotes = value
                PropertyHasChanged("WarrantyNotes")
            End If
        End Set
    End Property

    Public Property NotesToTech() As String
        Get
            Return _notesToTech
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notesToTech.Equals(value) Then
                _notesToTech = value
                PropertyHasChanged("NotesToTech")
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

    Public Property Eq0() As String
        Get
            Return _eq0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq0.Equals(value) Then
                _eq0 = value
                PropertyHasChanged("Eq0")
            End If
        End Set
    End Property

    Public Property Eq1() As String
        Get
            Return _eq1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq1.Equals(value) Then
                _eq1 = value
                PropertyHasChanged("Eq1")
            End If
        End Set
    End Property

    Public Property Eq2() As String
        Get
            Return _eq2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq2.Equals(value) Then
                _eq2 = value
                PropertyHasChanged("Eq2")
            End If
        End Set
    End Property

    Public Property Eq3() As String
        Get
            Return _eq3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq3.Equals(value) Then
                _eq3 = value
                PropertyHasChanged("Eq3")
            End If
        End Set
    End Property

    Public Property Eq4() As String
        Get
            Return _eq4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq4.Equals(value) Then
                _eq4 = value
                PropertyHasChanged("Eq4")
            End If
        End Set
    End Property

    Public Property Eq5() As String
        Get
            Return _eq5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq5.Equals(value) Then
                _eq5 = value
                PropertyHasChanged("Eq5")
            End If
        End Set
    End Property

    Public Property Eq6() As String
        Get
            Return _eq6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq6.Equals(value) Then
                _eq6 = value
                PropertyHasChanged("Eq6")
            End If
        End Set
    End Property

    Public Property Eq7() As String
        Get
            Return _eq7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq7.Equals(value) Then
                _eq7 = value
                PropertyHasChanged("Eq7")
            End If
        End Set
    End Property

    Public Property Eq8() As String
        Get
            Return _eq8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq8.Equals(value) Then
                _eq8 = value
                PropertyHasChanged("Eq8")
            End If
        End Set
    End Property

    Public Property Eq9() As String
        Get
            Return _eq9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eq9.Equals(value) Then
                _eq9 = value
                PropertyHasChanged("Eq9")
            End If
        End Set
    End Property

    ''' <summary>The description (Descriptn), as the screen's title shows it.</summary>
    Public ReadOnly Property Description() As String
        Get
            Return _descriptn
        End Get
    End Property

    ''' <summary>
    ''' The bill of materials of the equipment: the components of its assembled item (BomId), the
    ''' whole structure below it, one row a component with its line number, item, description,
    ''' quantity and the location it is taken from. No item gives no rows.
    ''' </summary>
    Public Function GetMyBOM() As DataTable
        Dim bom As New DataTable("BOM")
        bom.Columns.Add("LineNo", GetType(Integer))
        bom.Columns.Add("ItemCode", GetType(String))
        bom.Columns.Add("Description", GetType(String))
        bom.Columns.Add("Quantity", GetType(Decimal))
        bom.Columns.Add("StoreRoom", GetType(String))
        If _bomId.Length > 0 Then AddComponents(bom, PI.ASTInfoList.GetASTChildOfMasterIR(_bomId))
        Return bom
    End Function

    Private Shared Sub AddComponents(ByVal bom As DataTable, ByVal components As PI.ASTInfoList)
        For Each component As PI.ASTComponent In components
            bom.Rows.Add(bom.Rows.Count + 1, component.ComponentIRCode, component.ComponentName, component.Quantity, component.Location)
            If component.hasChild Then AddComponents(bom, component.myChildrens)
        Next
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _equNo
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf OtherEquipment, "ParentEqu")
        ValidationRules.AddRule(AddressOf FA.AssetRules.AssetOnFile, "AssetCode")
        ValidationRules.AddRule(AddressOf PB.LOInfoList.ContainsLiveLocation, "Location")
        ValidationRules.AddRule(AddressOf PB.IRInfoList.ContainsLiveItem, "BomId")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EquNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EquNo", 20))
    End Sub

    ''' <summary>The equipment this one is part of is other equipment on file.</summary>
    Private Shared Function OtherEquipment(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As EQU = CType(target, EQU)
        If item._parentEqu.Length = 0 Then Return True
        If item._parentEqu.Equals(item._equNo, StringComparison.OrdinalIgnoreCase) Then
            e.Description = SatResourceProxy.ResStr("Equipment can not be part of itself")
            Return False
        End If
        If EQUInfoList.ContainsCode(item._parentEqu) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EQU"), item._parentEqu)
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

    ''' <summary>An empty EQU, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankEQU() As EQU
        Dim item As New EQU
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEQU(ByVal equNo As String) As EQU
        If KeyDuplicated(equNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("EQU"), String.Format("{0}", equNo))
        End If
        Return DataPortal.Create(Of EQU)(New Criteria(equNo))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetEQU(ByVal equNo As String) As EQU
        Return DataPortal.Fetch(Of EQU)(New Criteria(equNo))
    End Function

    Public Shared Sub DeleteEQU(ByVal equNo As String)
        DataPortal.Delete(New Criteria(equNo))
        EQUInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As EQU
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EQU")))
        ApplyEdit()
        Save = MyBase.Save()
        EQUInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneEQU(ByVal equNo As String) As EQU
        If KeyDuplicated(equNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("EQU"), String.Format("{0}", equNo))
        End If
        Dim copy As EQU = Clone()
        copy._equNo = If(equNo, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached EQUInfoList.</summary>
    Public Shared Function Exists(ByVal equNo As String) As Boolean
        Return EQUInfoList.ContainsCode(equNo)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal equNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EAM_EQU WHERE DTB=@DTB AND EQU_NO=@EQU_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@EQU_NO", If(equNo, String.Empty).Trim)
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
        Return "EQU"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EQUInfoList.GetEQUInfoList
    End Function

    ''' <summary>
    ''' The id is the equipment number.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEQU(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEQU(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public EquNo As String
        Public Sub New(ByVal equNo As String)
            Me.EquNo = equNo
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _equNo = If(criteria.EquNo, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_EAM_EQU WHERE DTB=@DTB AND EQU_NO=@EQU_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EQU_NO", If(criteria.EquNo, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _equNo = dr.GetString("EQU_NO").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _status = dr.GetString("STATUS").Trim
                        _parentEqu = dr.GetString("PARENT_EQU").Trim
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _bomId = dr.GetString("BOM_ID").Trim
                        _location = dr.GetString("LOCATION").Trim
                        _deptId = dr.GetString("DEPT_ID").Trim
                        _emplCode = dr.GetString("EMPL_CODE").Trim
                        _criticality = dr.GetString("CRITICALITY").Trim
                        _manufacturer = dr.GetString("MANUFACTURER").Trim
                        _modelNumber = dr.GetString("MODEL_NUMBER").Trim
                        _serialNumber = dr.GetString("SERIAL_NUMBER").Trim
                        _vendor = dr.GetString("VENDOR").Trim
                        _contractor = dr.GetString("CONTRACTOR").Trim
                        _dateAcquired.Text = dr.GetString("DATE_ACQUIRED")
                        _dateDisposed.Text = dr.GetString("DATE_DISPOSED")
                        _purchasePrice = dr.GetDecimal("PURCHASE_PRICE")
                        _salvageValue = dr.GetDecimal("SALVAGE_VALUE")
                        _warrantyContract = dr.GetString("WARRANTY_CONTRACT").Trim
                        _warrantyExpiry.Text = dr.GetString("WARRANTY_EXPIRY")
                        _warrantyNotes = dr.GetString("WARRANTY_NOTES").Trim
                        _notesToTech = dr.GetString("NOTES_TO_TECH").Trim
                        _comments = dr.GetString("COMMENTS").Trim
                        _eq0 = dr.GetString("EQ0").Trim
                        _eq1 = dr.GetString("EQ1").Trim
                        _eq2 = dr.GetString("EQ2").Trim
                        _eq3 = dr.GetString("EQ3").Trim
                        _eq4 = dr.GetString("EQ4").Trim
                        _eq5 = dr.GetString("EQ5").Trim
                        _eq6 = dr.GetString("EQ6").Trim
                        _eq7 = dr.GetString("EQ7").Trim
                        _eq8 = dr.GetString("EQ8").Trim
                        _eq9 = dr.GetString("EQ9").Trim
                        MarkOld()
                    Else
                        _equNo = If(criteria.EquNo, String.Empty).Trim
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
                cm.CommandText = "velvatix_EAM_EQU_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EQU_NO", _equNo.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
                cm.Parameters.AddWithValue("@PARENT_EQU", _parentEqu.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@BOM_ID", _bomId.Trim)
                cm.Parameters.AddWithValue("@LOCATION", _location.Trim)
                cm.Parameters.AddWithValue("@DEPT_ID", _deptId.Trim)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@CRITICALITY", _criticality.Trim)
                cm.Parameters.AddWithValue("@MANUFACTURER", _manufacturer.Trim)
                cm.Parameters.AddWithValue("@MODEL_NUMBER", _modelNumber.Trim)
                cm.Parameters.AddWithValue("@SERIAL_NUMBER", _serialNumber.Trim)
                cm.Parameters.AddWithValue("@VENDOR", _vendor.Trim)
                cm.Parameters.AddWithValue("@CONTRACTOR", _contractor.Trim)
                cm.Parameters.AddWithValue("@DATE_ACQUIRED", _dateAcquired.DBValue)
                cm.Parameters.AddWithValue("@DATE_DISPOSED", _dateDisposed.DBValue)
                cm.Parameters.AddWithValue("@PURCHASE_PRICE", _purchasePrice)
                cm.Parameters.AddWithValue("@SALVAGE_VALUE", _salvageValue)
                cm.Parameters.AddWithValue("@WARRANTY_CONTRACT", _warrantyContract.Trim)
                cm.Parameters.AddWithValue("@WARRANTY_EXPIRY", _warrantyExpiry.DBValue)
                cm.Parameters.AddWithValue("@WARRANTY_NOTES", _warrantyNotes.Trim)
                cm.Parameters.AddWithValue("@NOTES_TO_TECH", _notesToTech.Trim)
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim)
                cm.Parameters.AddWithValue("@EQ0", _eq0.Trim)
                cm.Parameters.AddWithValue("@EQ1", _eq1.Trim)
                cm.Parameters.AddWithValue("@EQ2", _eq2.Trim)
                cm.Parameters.AddWithValue("@EQ3", _eq3.Trim)
                cm.Parameters.AddWithValue("@EQ4", _eq4.Trim)
                cm.Parameters.AddWithValue("@EQ5", _eq5.Trim)
                cm.Parameters.AddWithValue("@EQ6", _eq6.Trim)
                cm.Parameters.AddWithValue("@EQ7", _eq7.Trim)
                cm.Parameters.AddWithValue("@EQ8", _eq8.Trim)
                cm.Parameters.AddWithValue("@EQ9", _eq9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_equNo))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_EAM_EQU WHERE DTB=@DTB AND EQU_NO=@EQU_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@EQU_NO", If(criteria.EquNo, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
