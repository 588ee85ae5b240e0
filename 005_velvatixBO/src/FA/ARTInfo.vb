Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only copy of one ART row, an item of ARTInfoList.
''' </summary>
<Serializable()> _
Public Class ARTInfo
    Inherits ReadOnlyBase(Of ARTInfo)
    Implements IInfo

    Private _assetTemplate As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _name As String = String.Empty
    Private _lookup As String = String.Empty
    Private _baseMeth As String = String.Empty
    Private _basePerc As Decimal
    Private _basePostFinVal As Decimal
    Private _bsAc As String = String.Empty
    Private _plAc As String = String.Empty
    Private _startPerd As String = String.Empty
    Private _endPerd As String = String.Empty
    Private _analF0 As String = String.Empty
    Private _analF1 As String = String.Empty
    Private _analF2 As String = String.Empty
    Private _analF3 As String = String.Empty
    Private _analF4 As String = String.Empty
    Private _analF5 As String = String.Empty
    Private _analF6 As String = String.Empty
    Private _analF7 As String = String.Empty
    Private _analF8 As String = String.Empty
    Private _analF9 As String = String.Empty

    Public ReadOnly Property AssetTemplate() As String
        Get
            Return _assetTemplate
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property BaseMeth() As String
        Get
            Return _baseMeth
        End Get
    End Property

    Public ReadOnly Property BasePerc() As Decimal
        Get
            Return _basePerc
        End Get
    End Property

    Public ReadOnly Property BasePostFinVal() As Decimal
        Get
            Return _basePostFinVal
        End Get
    End Property

    Public ReadOnly Property BsAc() As String
        Get
            Return _bsAc
        End Get
    End Property

    Public ReadOnly Property PlAc() As String
        Get
            Return _plAc
        End Get
    End Property

    Public ReadOnly Property StartPerd() As String
        Get
            Return _startPerd
        End Get
    End Property

    Public ReadOnly Property EndPerd() As String
        Get
            Return _endPerd
        End Get
    End Property

    Public ReadOnly Property AnalF0() As String
        Get
            Return _analF0
        End Get
    End Property

    Public ReadOnly Property AnalF1() As String
        Get
            Return _analF1
        End Get
    End Property

    Public ReadOnly Property AnalF2() As String
        Get
            Return _analF2
        End Get
    End Property

    Public ReadOnly Property AnalF3() As String
        Get
            Return _analF3
        End Get
    End Property

    Public ReadOnly Property AnalF4() As String
        Get
            Return _analF4
        End Get
    End Property

    Public ReadOnly Property AnalF5() As String
        Get
            Return _analF5
        End Get
    End Property

    Public ReadOnly Property AnalF6() As String
        Get
            Return _analF6
        End Get
    End Property

    Public ReadOnly Property AnalF7() As String
        Get
            Return _analF7
        End Get
    End Property

    Public ReadOnly Property AnalF8() As String
        Get
            Return _analF8
        End Get
    End Property

    Public ReadOnly Property AnalF9() As String
        Get
            Return _analF9
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _assetTemplate
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _name
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        ARTInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _assetTemplate
    End Function

    Friend Shared Function GetARTInfo(ByVal dr As SafeDataReader) As ARTInfo
        Return New ARTInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _assetTemplate = dr.GetString("ASSET_TEMPLATE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _name = dr.GetString("NAME").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _baseMeth = dr.GetString("BASE_METH").Trim
        _basePerc = dr.GetDecimal("BASE_PERC")
        _basePostFinVal = dr.GetDecimal("BASE_POST_FIN_VAL")
        _bsAc = dr.GetString("BS_AC").Trim
        _plAc = dr.GetString("PL_AC").Trim
        _startPerd = dr.GetString("START_PERD").Trim
        _endPerd = dr.GetString("END_PERD").Trim
        _analF0 = dr.GetString("ANAL_F0").Trim
        _analF1 = dr.GetString("ANAL_F1").Trim
        _analF2 = dr.GetString("ANAL_F2").Trim
        _analF3 = dr.GetString("ANAL_F3").Trim
        _analF4 = dr.GetString("ANAL_F4").Trim
        _analF5 = dr.GetString("ANAL_F5").Trim
        _analF6 = dr.GetString("ANAL_F6").Trim
        _analF7 = dr.GetString("ANAL_F7").Trim
        _analF8 = dr.GetString("ANAL_F8").Trim
        _analF9 = dr.GetString("ANAL_F9").Trim
    End Sub
End Class
End Namespace
