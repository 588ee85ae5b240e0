Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only copy of one AA row, an item of AAInfoList.
''' </summary>
<Serializable()> _
Public Class AAInfo
    Inherits ReadOnlyBase(Of AAInfo)
    Implements IInfo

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

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetSubCode() As String
        Get
            Return _assetSubCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Factor() As Decimal
        Get
            Return _factor
        End Get
    End Property

    Public ReadOnly Property AnalT0() As String
        Get
            Return _analT0
        End Get
    End Property

    Public ReadOnly Property AnalT1() As String
        Get
            Return _analT1
        End Get
    End Property

    Public ReadOnly Property AnalT2() As String
        Get
            Return _analT2
        End Get
    End Property

    Public ReadOnly Property AnalT3() As String
        Get
            Return _analT3
        End Get
    End Property

    Public ReadOnly Property AnalT4() As String
        Get
            Return _analT4
        End Get
    End Property

    Public ReadOnly Property AnalT5() As String
        Get
            Return _analT5
        End Get
    End Property

    Public ReadOnly Property AnalT6() As String
        Get
            Return _analT6
        End Get
    End Property

    Public ReadOnly Property AnalT7() As String
        Get
            Return _analT7
        End Get
    End Property

    Public ReadOnly Property AnalT8() As String
        Get
            Return _analT8
        End Get
    End Property

    Public ReadOnly Property AnalT9() As String
        Get
            Return _analT9
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return String.Format("{0}:{1}", _assetCode, _assetSubCode)
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        AAInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _assetCode, _assetSubCode)
    End Function

    Friend Shared Function GetAAInfo(ByVal dr As SafeDataReader) As AAInfo
        Return New AAInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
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
    End Sub
End Class
End Namespace
