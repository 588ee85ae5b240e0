Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only copy of one AR row, an item of ARInfoList.
''' </summary>
<Serializable()> _
Public Class ARInfo
    Inherits ReadOnlyBase(Of ARInfo)
    Implements IInfo, IAssetInfo

    Private _assetCode As String = String.Empty
    Private _name As String = String.Empty
    Private _lookup As String = String.Empty
    Private _status As String = String.Empty
    Private _disposed As String = String.Empty
    Private _lastTrans As SmartDate
    Private _lastPerd As New SmartPeriod
    Private _startPerd As New SmartPeriod
    Private _endPerd As New SmartPeriod
    Private _dispPerd As New SmartPeriod
    Private _baseGross As Decimal
    Private _baseDep As Decimal
    Private _baseNet As Decimal
    Private _baseMeth As String = String.Empty
    Private _basePerc As Decimal
    Private _basePostFinVal As Decimal
    Private _fvOver As String = String.Empty
    Private _bsAc As String = String.Empty
    Private _plAc As String = String.Empty
    Private _baseDays1stPd As Integer
    Private _baseActiveDays As Integer
    Private _otherGros As Decimal
    Private _otherDep As Decimal
    Private _otherNet As Decimal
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

    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property Disposed() As String
        Get
            Return _disposed
        End Get
    End Property

    Public ReadOnly Property LastTrans() As String
        Get
            Return _lastTrans.Text
        End Get
    End Property

    Public ReadOnly Property LastPerd() As String Implements IAssetInfo.LastPerd
        Get
            Return _lastPerd.Text
        End Get
    End Property

    Public ReadOnly Property StartPerd() As String Implements IAssetInfo.StartPerd
        Get
            Return _startPerd.Text
        End Get
    End Property

    Public ReadOnly Property EndPerd() As String Implements IAssetInfo.EndPerd
        Get
            Return _endPerd.Text
        End Get
    End Property

    Public ReadOnly Property DispPerd() As String
        Get
            Return _dispPerd.Text
        End Get
    End Property

    Public ReadOnly Property BaseGross() As Decimal Implements IAssetInfo.BaseGross
        Get
            Return _baseGross
        End Get
    End Property

    Public ReadOnly Property BaseDep() As Decimal Implements IAssetInfo.BaseDep
        Get
            Return _baseDep
        End Get
    End Property

    Public ReadOnly Property BaseNet() As Decimal
        Get
            Return _baseNet
        End Get
    End Property

    Public ReadOnly Property BaseMeth() As String Implements IAssetInfo.BaseMeth
        Get
            Return _baseMeth
        End Get
    End Property

    Public ReadOnly Property BasePerc() As Decimal Implements IAssetInfo.BasePerc
        Get
            Return _basePerc
        End Get
    End Property

    Public ReadOnly Property BasePostFinVal() As Decimal Implements IAssetInfo.BasePostFinVal
        Get
            Return _basePostFinVal
        End Get
    End Property

    Public ReadOnly Property FvOver() As Boolean Implements IAssetInfo.FvOver
        Get
            Return _fvOver = "Y"
        End Get
    End Property

    Public ReadOnly Property BsAc() As String Implements IAssetInfo.BsAc
        Get
            Return _bsAc
        End Get
    End Property

    Public ReadOnly Property PlAc() As String Implements IAssetInfo.PlAc
        Get
            Return _plAc
        End Get
    End Property

    Public ReadOnly Property BaseDays1stPd() As Integer Implements IAssetInfo.BaseDays1stPd
        Get
            Return _baseDays1stPd
        End Get
    End Property

    Public ReadOnly Property BaseActiveDays() As Integer Implements IAssetInfo.BaseActiveDays
        Get
            Return _baseActiveDays
        End Get
    End Property

    Public ReadOnly Property OtherGros() As Decimal Implements IAssetInfo.OtherGros
        Get
            Return _otherGros
        End Get
    End Property

    Public ReadOnly Property OtherDep() As Decimal Implements IAssetInfo.OtherDep
        Get
            Return _otherDep
        End Get
    End Property

    Public ReadOnly Property OtherNet() As Decimal
        Get
            Return _otherNet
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

    ''' <summary>
    ''' Whether the depreciation run takes the asset: not disposed, not stopped by its status, and
    ''' with a method the plan is worked out for (see CDPlan).
    ''' </summary>
    Public ReadOnly Property Depreciable() As Boolean Implements IAssetInfo.Depreciable
        Get
            Return CDPlan.IsDepreciable(_status, _disposed, _baseMeth)
        End Get
    End Property

    ''' <summary>The asset's state in the lists: disposed, suspended or live.</summary>
    Public ReadOnly Property LiveStatus() As String
        Get
            Return CDPlan.LiveStatus(_status, _disposed)
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code, IAssetInfo.Code
        Get
            Return _assetCode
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
        ARInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _assetCode
    End Function

    Friend Shared Function GetARInfo(ByVal dr As SafeDataReader) As ARInfo
        Return New ARInfo(dr)
    End Function

    ''' <summary>The item a code not on file gives: every value empty, not depreciable.</summary>
    Friend Shared Function EmptyARInfo() As ARInfo
        Return New ARInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _name = dr.GetString("NAME").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _status = dr.GetString("STATUS").Trim
        _disposed = dr.GetString("DISPOSED").Trim
        _lastTrans.Text = dr.GetString("LAST_TRANS")
        _lastPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("LAST_PERD"))
        _startPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("START_PERD"))
        _endPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("END_PERD"))
        _dispPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("DISP_PERD"))
        _baseGross = dr.GetDecimal("BASE_GROSS")
        _baseDep = dr.GetDecimal("BASE_DEP")
        _baseNet = dr.GetDecimal("BASE_NET")
        _baseMeth = dr.GetString("BASE_METH").Trim
        _basePerc = dr.GetDecimal("BASE_PERC")
        _basePostFinVal = dr.GetDecimal("BASE_POST_FIN_VAL")
        _fvOver = dr.GetString("FV_OVER").Trim
        _bsAc = dr.GetString("BS_AC").Trim
        _plAc = dr.GetString("PL_AC").Trim
        _baseDays1stPd = dr.GetInt32("BASE_DAYS1ST_PD")
        _baseActiveDays = dr.GetInt32("BASE_ACTIVE_DAYS")
        _otherGros = dr.GetDecimal("OTHER_GROS")
        _otherDep = dr.GetDecimal("OTHER_DEP")
        _otherNet = dr.GetDecimal("OTHER_NET")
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
