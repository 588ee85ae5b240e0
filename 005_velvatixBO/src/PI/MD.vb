Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' A movement definition: what a movement type does (receipt, issue or transfer), which balances it changes and what its entry asks for.
''' </summary>
<Serializable()> _
Public Class MD
    Inherits BusinessBase(Of MD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _movementType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _rit As String = String.Empty
    Private _mddCode As String = String.Empty
    Private _sequenceCode As String = String.Empty
    Private _refDesc As String = String.Empty
    Private _docFormat As String = String.Empty
    Private _dag As String = String.Empty
    Private _glInterface As String = String.Empty
    Private _explodeType As String = String.Empty
    Private _explodePosting As String = String.Empty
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
    Private _cost1 As String = String.Empty
    Private _cost1Ctrl As String = String.Empty
    Private _cost2 As String = String.Empty
    Private _cost2Ctrl As String = String.Empty
    Private _cost3 As String = String.Empty
    Private _cost3Ctrl As String = String.Empty
    Private _accntPerLine As String = String.Empty
    Private _assetCodePerLine As String = String.Empty
    Private _auditDate As String = String.Empty
    Private _isMultiCurrency As String = String.Empty
    Private _manualAlloc As String = String.Empty
    Private _orderBalance As String = String.Empty
    Private _phBalance As String = String.Empty
    Private _printDoc As String = String.Empty
    Private _receiptRef As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property MovementType() As String
        Get
            Return _movementType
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

    Public Property Rit() As String
        Get
            Return _rit
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rit.Equals(value) Then
                _rit = value
                PropertyHasChanged("Rit")
            End If
        End Set
    End Property

    Public Property MddCode() As String
        Get
            Return _mddCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mddCode.Equals(value) Then
                _mddCode = value
                PropertyHasChanged("MddCode")
            End If
        End Set
    End Property

    Public Property SequenceCode() As String
        Get
            Return _sequenceCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sequenceCode.Equals(value) Then
                _sequenceCode = value
                PropertyHasChanged("SequenceCode")
            End If
        End Set
    End Property

    Public Property RefDesc() As String
        Get
            Return _refDesc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _refDesc.Equals(value) Then
                _refDesc = value
                PropertyHasChanged("RefDesc")
            End If
        End Set
    End Property

    Public Property DocFormat() As String
        Get
            Return _docFormat
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docFormat.Equals(value) Then
                _docFormat = value
                PropertyHasChanged("DocFormat")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property GlInterface() As String
        Get
            Return _glInterface
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _glInterface.Equals(value) Then
                _glInterface = value
                PropertyHasChanged("GlInterface")
            End If
        End Set
    End Property

    Public Property ExplodeType() As String
        Get
            Return _explodeType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _explodeType.Equals(value) Then
                _explodeType = value
                PropertyHasChanged("ExplodeType")
            End If
        End Set
    End Property

    Public Property ExplodePosting() As String
        Get
            Return _explodePosting
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _explodePosting.Equals(value) Then
                _explodePosting = value
                PropertyHasChanged("ExplodePosting")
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

    Public Property Cost1() As String
        Get
            Return _cost1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost1.Equals(value) Then
                _cost1 = value
                PropertyHasChanged("Cost1")
            End If
        End Set
    End Property

    Public Property Cost1Ctrl() As String
        Get
            Return _cost1Ctrl
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost1Ctrl.Equals(value) Then
                _cost1Ctrl = value
                PropertyHasChanged("Cost1Ctrl")
            End If
        End Set
    End Property

    Public Property Cost2() As String
        Get
            Return _cost2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost2.Equals(value) Then
                _cost2 = value
                PropertyHasChanged("Cost2")
            End If
        End Set
    End Property

    Public Property Cost2Ctrl() As String
        Get
            Return _cost2Ctrl
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost2Ctrl.Equals(value) Then
                _cost2Ctrl = value
                PropertyHasChanged("Cost2Ctrl")
            End If
        End Set
    End Property

    Public Property Cost3() As String
        Get
            Return _cost3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost3.Equals(value) Then
                _cost3 = value
                PropertyHasChanged("Cost3")
            End If
        End Set
    End Property

    Public Property Cost3Ctrl() As String
        Get
            Return _cost3Ctrl
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cost3Ctrl.Equals(value) Then
                _cost3Ctrl = value
                PropertyHasChanged("Cost3Ctrl")
            End If
        End Set
    End Property

    Public Property AccntPerLine() As Boolean
        Get
            Return _accntPerLine = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_accntPerLine = "Y") <> value Then
                _accntPerLine = If(value, "Y", String.Empty)
                PropertyHasChanged("AccntPerLine")
            End If
        End Set
    End Property

    Public Property AssetCodePerLine() As Boolean
        Get
            Return _assetCodePerLine = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_assetCodePerLine = "Y") <> value Then
                _assetCodePerLine = If(value, "Y", String.Empty)
                PropertyHasChanged("AssetCodePerLine")
            End If
        End Set
    End Property

    Public Property AuditDate() As Boolean
        Get
            Return _auditDate = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_auditDate = "Y") <> value Then
                _auditDate = If(value, "Y", String.Empty)
                PropertyHasChanged("AuditDate")
            End If
        End Set
    End Property

    Public Property IsMultiCurrency() As Boolean
        Get
            Return _isMultiCurrency = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_isMultiCurrency = "Y") <> value Then
                _isMultiCurrency = If(value, "Y", String.Empty)
                PropertyHasChanged("IsMultiCurrency")
            End If
        End Set
    End Property

    Public Property ManualAlloc() As Boolean
        Get
            Return _manualAlloc = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_manualAlloc = "Y") <> value Then
                _manualAlloc = If(value, "Y", String.Empty)
                PropertyHasChanged("ManualAlloc")
            End If
        End Set
    End Property

    Public Property OrderBalance() As Boolean
        Get
            Return _orderBalance = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_orderBalance = "Y") <> value Then
                _orderBalance = If(value, "Y", String.Empty)
                PropertyHasChanged("OrderBalance")
            End If
        End Set
    End Property

    Public Property PhBalance() As Boolean
        Get
            Return _phBalance = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_phBalance = "Y") <> value Then
                _phBalance = If(value, "Y", String.Empty)
                PropertyHasChanged("PhBalance")
            End If
        End Set
    End Property

    Public Property PrintDoc() As Boolean
        Get
            Return _printDoc = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_printDoc = "Y") <> value Then
                _printDoc = If(value, "Y", String.Empty)
                PropertyHasChanged("PrintDoc")
            End If
        End Set
    End Property

    Public Property ReceiptRef() As Boolean
        Get
            Return _receiptRef = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_receiptRef = "Y") <> value Then
                _receiptRef = If(value, "Y", String.Empty)
                PropertyHasChanged("ReceiptRef")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _movementType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MovementType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MovementType", 5))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Descriptn")
        ' R receipt, I issue, T transfer from one location to another.
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Rit", "^[RIT]$"))
        ' Each cost is hidden (N or empty), displayed (D) or entered (I).
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Cost1Ctrl", "^[NDI]?$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Cost2Ctrl", "^[NDI]?$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Cost3Ctrl", "^[NDI]?$"))
        ValidationRules.AddRule(AddressOf DocumentDefinitionOnFile, "MddCode")
    End Sub

    ''' <summary>The document definition, when named, is one on file (MDD).</summary>
    Private Shared Function DocumentDefinitionOnFile(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim code As String = CType(target, MD)._mddCode
        If code.Length = 0 OrElse MDDInfoList.ContainsCode(code) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("MDD"), code)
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

    ''' <summary>An empty MD, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankMD() As MD
        Dim item As New MD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewMD(ByVal movementType As String) As MD
        If KeyDuplicated(movementType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MD"), movementType)
        End If
        Return DataPortal.Create(Of MD)(New Criteria(movementType))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As MD
        Return NewMD(ID.Trim)
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetMD(ByVal movementType As String) As MD
        Return DataPortal.Fetch(Of MD)(New Criteria(movementType))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MD
        Return GetMD(ID.Trim)
    End Function

    Public Shared Sub DeleteMD(ByVal movementType As String)
        DataPortal.Delete(New Criteria(movementType))
        MDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As MD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MD")))
        ApplyEdit()
        Save = MyBase.Save()
        MDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneMD(ByVal movementType As String) As MD
        If KeyDuplicated(movementType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MD"), movementType)
        End If
        Dim copy As MD = Clone()
        copy._movementType = If(movementType, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached MDInfoList.</summary>
    Public Shared Function Exists(ByVal movementType As String) As Boolean
        Return MDInfoList.ContainsCode(movementType)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal movementType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PI_MD WHERE DTB=@DTB AND MOVEMENT_TYPE=@MOVEMENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@MOVEMENT_TYPE", If(movementType, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMD(If(newId, String.Empty).Trim)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(MD).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MD"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return MDInfoList.GetMDInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public MovementType As String
        Public Sub New(ByVal movementType As String)
            Me.MovementType = movementType
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _movementType = If(criteria.MovementType, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MD WHERE DTB=@DTB AND MOVEMENT_TYPE=@MOVEMENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MOVEMENT_TYPE", If(criteria.MovementType, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _movementType = dr.GetString("MOVEMENT_TYPE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _rit = dr.GetString("RIT").Trim
                        _mddCode = dr.GetString("MDD_CODE").Trim
                        _sequenceCode = dr.GetString("SEQUENCE_CODE").Trim
                        _refDesc = dr.GetString("REF_DESC").Trim
                        _docFormat = dr.GetString("DOC_FORMAT").Trim
                        _dag = dr.GetString("DAG").Trim
                        _glInterface = dr.GetString("GL_INTERFACE").Trim
                        _explodeType = dr.GetString("EXPLODE_TYPE").Trim
                        _explodePosting = dr.GetString("EXPLODE_POSTING").Trim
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
                        _cost1 = dr.GetString("COST1").Trim
                        _cost1Ctrl = dr.GetString("COST1_CTRL").Trim
                        _cost2 = dr.GetString("COST2").Trim
                        _cost2Ctrl = dr.GetString("COST2_CTRL").Trim
                        _cost3 = dr.GetString("COST3").Trim
                        _cost3Ctrl = dr.GetString("COST3_CTRL").Trim
                        _accntPerLine = dr.GetString("ACCNT_PER_LINE").Trim
                        _assetCodePerLine = dr.GetString("ASSET_CODE_PER_LINE").Trim
                        _auditDate = dr.GetString("AUDIT_DATE").Trim
                        _isMultiCurrency = dr.GetString("IS_MULTI_CURRENCY").Trim
                        _manualAlloc = dr.GetString("MANUAL_ALLOC").Trim
                        _orderBalance = dr.GetString("ORDER_BALANCE").Trim
                        _phBalance = dr.GetString("PH_BALANCE").Trim
                        _printDoc = dr.GetString("PRINT_DOC").Trim
                        _receiptRef = dr.GetString("RECEIPT_REF").Trim
                        MarkOld()
                    Else
                        _movementType = If(criteria.MovementType, String.Empty).Trim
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
                cm.CommandText = "velvatix_MD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MOVEMENT_TYPE", _movementType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@RIT", _rit.Trim)
                cm.Parameters.AddWithValue("@MDD_CODE", _mddCode.Trim)
                cm.Parameters.AddWithValue("@SEQUENCE_CODE", _sequenceCode.Trim)
                cm.Parameters.AddWithValue("@REF_DESC", _refDesc.Trim)
                cm.Parameters.AddWithValue("@DOC_FORMAT", _docFormat.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@GL_INTERFACE", _glInterface.Trim)
                cm.Parameters.AddWithValue("@EXPLODE_TYPE", _explodeType.Trim)
                cm.Parameters.AddWithValue("@EXPLODE_POSTING", _explodePosting.Trim)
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
                cm.Parameters.AddWithValue("@COST1", _cost1.Trim)
                cm.Parameters.AddWithValue("@COST1_CTRL", _cost1Ctrl.Trim)
                cm.Parameters.AddWithValue("@COST2", _cost2.Trim)
                cm.Parameters.AddWithValue("@COST2_CTRL", _cost2Ctrl.Trim)
                cm.Parameters.AddWithValue("@COST3", _cost3.Trim)
                cm.Parameters.AddWithValue("@COST3_CTRL", _cost3Ctrl.Trim)
                cm.Parameters.AddWithValue("@ACCNT_PER_LINE", _accntPerLine)
                cm.Parameters.AddWithValue("@ASSET_CODE_PER_LINE", _assetCodePerLine)
                cm.Parameters.AddWithValue("@AUDIT_DATE", _auditDate)
                cm.Parameters.AddWithValue("@IS_MULTI_CURRENCY", _isMultiCurrency)
                cm.Parameters.AddWithValue("@MANUAL_ALLOC", _manualAlloc)
                cm.Parameters.AddWithValue("@ORDER_BALANCE", _orderBalance)
                cm.Parameters.AddWithValue("@PH_BALANCE", _phBalance)
                cm.Parameters.AddWithValue("@PRINT_DOC", _printDoc)
                cm.Parameters.AddWithValue("@RECEIPT_REF", _receiptRef)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_movementType))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PI_MD WHERE DTB=@DTB AND MOVEMENT_TYPE=@MOVEMENT_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MOVEMENT_TYPE", If(criteria.MovementType, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
