Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only copy of one MP row, an item of MPInfoList.
''' </summary>
<Serializable()> _
Public Class MPInfo
    Inherits ReadOnlyBase(Of MPInfo)
    Implements IInfo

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

    Public ReadOnly Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
    End Property

    Public ReadOnly Property Tips() As String
        Get
            Return _tips
        End Get
    End Property

    Public ReadOnly Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
    End Property

    Public ReadOnly Property MvmntDate() As String
        Get
            Return _mvmntDate
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period
        End Get
    End Property

    Public ReadOnly Property AuditDate() As String
        Get
            Return _auditDate
        End Get
    End Property

    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return _location
        End Get
    End Property

    Public ReadOnly Property ToLocation() As String
        Get
            Return _toLocation
        End Get
    End Property

    Public ReadOnly Property Quantity() As Decimal
        Get
            Return _quantity
        End Get
    End Property

    Public ReadOnly Property Cost1() As Decimal
        Get
            Return _cost1
        End Get
    End Property

    Public ReadOnly Property Cost2() As Decimal
        Get
            Return _cost2
        End Get
    End Property

    Public ReadOnly Property Cost3() As Decimal
        Get
            Return _cost3
        End Get
    End Property

    Public ReadOnly Property StdValue() As Decimal
        Get
            Return _stdValue
        End Get
    End Property

    Public ReadOnly Property AveValue() As Decimal
        Get
            Return _aveValue
        End Get
    End Property

    Public ReadOnly Property LatValue() As Decimal
        Get
            Return _latValue
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetSub() As String
        Get
            Return _assetSub
        End Get
    End Property

    Public ReadOnly Property RecptRef() As String
        Get
            Return _recptRef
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

    Public ReadOnly Property ToAnalM0() As String
        Get
            Return _toAnalM0
        End Get
    End Property

    Public ReadOnly Property ToAnalM1() As String
        Get
            Return _toAnalM1
        End Get
    End Property

    Public ReadOnly Property ToAnalM2() As String
        Get
            Return _toAnalM2
        End Get
    End Property

    Public ReadOnly Property ToAnalM3() As String
        Get
            Return _toAnalM3
        End Get
    End Property

    Public ReadOnly Property ToAnalM4() As String
        Get
            Return _toAnalM4
        End Get
    End Property

    Public ReadOnly Property ToAnalM5() As String
        Get
            Return _toAnalM5
        End Get
    End Property

    Public ReadOnly Property ToAnalM6() As String
        Get
            Return _toAnalM6
        End Get
    End Property

    Public ReadOnly Property ToAnalM7() As String
        Get
            Return _toAnalM7
        End Get
    End Property

    Public ReadOnly Property ToAnalM8() As String
        Get
            Return _toAnalM8
        End Get
    End Property

    Public ReadOnly Property ToAnalM9() As String
        Get
            Return _toAnalM9
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _mvmntType
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _tips
        End Get
    End Property

    ''' <summary>
    ''' Gives a new movement line the preset values of its movement type: each preset that is not
    ''' empty (or 0) replaces the line's value. Cost 1 presets the line's cost, costs 2 and 3 its
    ''' second and third values (Val04, Val05). The type of an empty preset (EmptyMPInfo) presets
    ''' nothing.
    ''' </summary>
    Public Sub ApplyPreset(ByVal line As MLine)
        Dim texts As New Dictionary(Of String, String) From {
            {"MvmntRef", _mvmntRef}, {"MvmntDate", _mvmntDate}, {"Period", _period}, {"AuditDate", _auditDate},
            {"ItemCode", _itemCode}, {"Location", _location}, {"ToLocation", _toLocation},
            {"AccntCode", _accntCode}, {"AssetCode", _assetCode}, {"RecptRef", _recptRef}}
        For i As Integer = 0 To 9
            texts.Add("AnalM" & i, CStr(CallByName(Me, "AnalM" & i, CallType.Get)))
            texts.Add("ToAnalM" & i, CStr(CallByName(Me, "ToAnalM" & i, CallType.Get)))
        Next
        For Each preset As KeyValuePair(Of String, String) In texts
            If preset.Value.Length > 0 Then CallByName(line, preset.Key, CallType.Let, preset.Value)
        Next
        If _quantity <> 0 Then line.Quantity = _quantity
        If _cost1 <> 0 Then line.Cost = _cost1
        If _cost2 <> 0 Then line.Val04 = _cost2
        If _cost3 <> 0 Then line.Val05 = _cost3
    End Sub

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        MPInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _mvmntType
    End Function

    Friend Shared Function GetMPInfo(ByVal dr As SafeDataReader) As MPInfo
        Return New MPInfo(dr)
    End Function

    ''' <summary>Placeholder for a missing code: every field empty.</summary>
    Friend Shared Function EmptyMPInfo() As MPInfo
        Return New MPInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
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
    End Sub
End Class
End Namespace
