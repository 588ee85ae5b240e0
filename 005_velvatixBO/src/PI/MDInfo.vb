Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only copy of one MD row, an item of MDInfoList.
''' </summary>
<Serializable()> _
Public Class MDInfo
    Inherits ReadOnlyBase(Of MDInfo)
    Implements IInfo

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

    Public ReadOnly Property MovementType() As String
        Get
            Return _movementType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Rit() As String
        Get
            Return _rit
        End Get
    End Property

    Public ReadOnly Property MddCode() As String
        Get
            Return _mddCode
        End Get
    End Property

    Public ReadOnly Property SequenceCode() As String
        Get
            Return _sequenceCode
        End Get
    End Property

    Public ReadOnly Property RefDesc() As String
        Get
            Return _refDesc
        End Get
    End Property

    Public ReadOnly Property DocFormat() As String
        Get
            Return _docFormat
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property GlInterface() As String
        Get
            Return _glInterface
        End Get
    End Property

    Public ReadOnly Property ExplodeType() As String
        Get
            Return _explodeType
        End Get
    End Property

    Public ReadOnly Property ExplodePosting() As String
        Get
            Return _explodePosting
        End Get
    End Property

    Public ReadOnly Property AnalM0() As String
        Get
            Return _analM0
        End Get
    End Property

    Public ReadOnly Property AnalM1() As String
        Get
            Return _analM1
        End Get
    End Property

    Public ReadOnly Property AnalM2() As String
        Get
            Return _analM2
        End Get
    End Property

    Public ReadOnly Property AnalM3() As String
        Get
            Return _analM3
        End Get
    End Property

    Public ReadOnly Property AnalM4() As String
        Get
            Return _analM4
        End Get
    End Property

    Public ReadOnly Property AnalM5() As String
        Get
            Return _analM5
        End Get
    End Property

    Public ReadOnly Property AnalM6() As String
        Get
            Return _analM6
        End Get
    End Property

    Public ReadOnly Property AnalM7() As String
        Get
            Return _analM7
        End Get
    End Property

    Public ReadOnly Property AnalM8() As String
        Get
            Return _analM8
        End Get
    End Property

    Public ReadOnly Property AnalM9() As String
        Get
            Return _analM9
        End Get
    End Property

    Public ReadOnly Property Cost1() As String
        Get
            Return _cost1
        End Get
    End Property

    Public ReadOnly Property Cost1Ctrl() As String
        Get
            Return _cost1Ctrl
        End Get
    End Property

    Public ReadOnly Property Cost2() As String
        Get
            Return _cost2
        End Get
    End Property

    Public ReadOnly Property Cost2Ctrl() As String
        Get
            Return _cost2Ctrl
        End Get
    End Property

    Public ReadOnly Property Cost3() As String
        Get
            Return _cost3
        End Get
    End Property

    Public ReadOnly Property Cost3Ctrl() As String
        Get
            Return _cost3Ctrl
        End Get
    End Property

    Public ReadOnly Property AccntPerLine() As Boolean
        Get
            Return _accntPerLine = "Y"
        End Get
    End Property

    Public ReadOnly Property AssetCodePerLine() As Boolean
        Get
            Return _assetCodePerLine = "Y"
        End Get
    End Property

    Public ReadOnly Property AuditDate() As Boolean
        Get
            Return _auditDate = "Y"
        End Get
    End Property

    Public ReadOnly Property IsMultiCurrency() As Boolean
        Get
            Return _isMultiCurrency = "Y"
        End Get
    End Property

    Public ReadOnly Property ManualAlloc() As Boolean
        Get
            Return _manualAlloc = "Y"
        End Get
    End Property

    Public ReadOnly Property OrderBalance() As Boolean
        Get
            Return _orderBalance = "Y"
        End Get
    End Property

    Public ReadOnly Property PhBalance() As Boolean
        Get
            Return _phBalance = "Y"
        End Get
    End Property

    Public ReadOnly Property PrintDoc() As Boolean
        Get
            Return _printDoc = "Y"
        End Get
    End Property

    Public ReadOnly Property ReceiptRef() As Boolean
        Get
            Return _receiptRef = "Y"
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _movementType
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

#Region " What the movement entry asks for "
    ''' <summary>
    ''' The sign of a quantity of this type at its (first) location: +1 for a receipt, -1 for an
    ''' issue or a transfer, which takes the stock away to its destination.
    ''' </summary>
    Friend ReadOnly Property Sign() As Integer
        Get
            If _rit = "R" Then Return 1
            Return -1
        End Get
    End Property

    ''' <summary>
    ''' Whether the movement asks for analysis code M0 to M9 (name "M0" to "M9"): its flag is set
    ''' to anything but N. Another name is an error.
    ''' </summary>
    Public Function NeedM(ByVal name As String) As Boolean
        Dim flag As String
        Select Case If(name, String.Empty).Trim.ToUpper
            Case "M0" : flag = _analM0
            Case "M1" : flag = _analM1
            Case "M2" : flag = _analM2
            Case "M3" : flag = _analM3
            Case "M4" : flag = _analM4
            Case "M5" : flag = _analM5
            Case "M6" : flag = _analM6
            Case "M7" : flag = _analM7
            Case "M8" : flag = _analM8
            Case "M9" : flag = _analM9
            Case Else : Throw New ArgumentException(String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ND"), name))
        End Select
        Return flag.Length > 0 AndAlso flag <> "N"
    End Function

    ''' <summary>The document definition (MDD) the type names; an empty one when it names none.</summary>
    Public Function GetMddInfo() As MDDInfo
        Return MDDInfoList.GetMDDInfo(_mddCode)
    End Function

    ''' <summary>Cost 1 is shown when it is displayed (D) or entered (I).</summary>
    Public ReadOnly Property isVisibleCost() As Boolean
        Get
            Return _cost1Ctrl = "D" OrElse _cost1Ctrl = "I"
        End Get
    End Property

    Public ReadOnly Property isCostInput() As Boolean
        Get
            Return _cost1Ctrl = "I"
        End Get
    End Property

    Public ReadOnly Property isVisibleCost2() As Boolean
        Get
            Return _cost2Ctrl = "D" OrElse _cost2Ctrl = "I"
        End Get
    End Property

    Public ReadOnly Property isCost2Input() As Boolean
        Get
            Return _cost2Ctrl = "I"
        End Get
    End Property

    Public ReadOnly Property isVisibleCost3() As Boolean
        Get
            Return _cost3Ctrl = "D" OrElse _cost3Ctrl = "I"
        End Get
    End Property

    Public ReadOnly Property isCost3Input() As Boolean
        Get
            Return _cost3Ctrl = "I"
        End Get
    End Property
#End Region

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        MDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _movementType
    End Function

    Friend Shared Function GetMDInfo(ByVal dr As SafeDataReader) As MDInfo
        Return New MDInfo(dr)
    End Function

    ''' <summary>Placeholder for a missing code: every field empty.</summary>
    Friend Shared Function EmptyMDInfo() As MDInfo
        Return New MDInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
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
    End Sub
End Class
End Namespace
