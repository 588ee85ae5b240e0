Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' Read-only copy of one SR row, an item of SRInfoList.
''' </summary>
<Serializable()> _
Public Class SRInfo
    Inherits ReadOnlyBase(Of SRInfo)
    Implements IInfo

    Private _ratioCode As String = String.Empty
    Private _ratioName As String = String.Empty
    Private _ratio1 As Decimal
    Private _ratio2 As Decimal
    Private _ratio3 As Decimal
    Private _ratio4 As Decimal
    Private _ratio5 As Decimal
    Private _ratio6 As Decimal
    Private _ratio7 As Decimal
    Private _ratio8 As Decimal
    Private _ratio9 As Decimal
    Private _ratio10 As Decimal
    Private _ratio11 As Decimal
    Private _ratio12 As Decimal
    Private _ratio13 As Decimal
    Private _ratio14 As Decimal
    Private _ratio15 As Decimal
    Private _ratio16 As Decimal
    Private _ratio17 As Decimal
    Private _ratio18 As Decimal
    Private _ratio19 As Decimal
    Private _ratio20 As Decimal
    Private _ratio21 As Decimal
    Private _ratio22 As Decimal
    Private _ratio23 As Decimal
    Private _ratio24 As Decimal
    Private _ratio25 As Decimal
    Private _ratio26 As Decimal
    Private _ratio27 As Decimal
    Private _ratio28 As Decimal
    Private _ratio29 As Decimal
    Private _ratio30 As Decimal
    Private _ratio31 As Decimal
    Private _ratio32 As Decimal
    Private _ratio33 As Decimal
    Private _ratio34 As Decimal
    Private _ratio35 As Decimal
    Private _ratio36 As Decimal
    Private _ratio37 As Decimal
    Private _ratio38 As Decimal
    Private _ratio39 As Decimal
    Private _ratio40 As Decimal
    Private _ratio41 As Decimal
    Private _ratio42 As Decimal
    Private _ratio43 As Decimal
    Private _ratio44 As Decimal
    Private _ratio45 As Decimal
    Private _ratio46 As Decimal
    Private _ratio47 As Decimal
    Private _ratio48 As Decimal
    Private _ratio49 As Decimal
    Private _ratio50 As Decimal
    Private _ratio51 As Decimal
    Private _ratio52 As Decimal
    Private _ratio53 As Decimal
    Private _ratio54 As Decimal
    Private _ratio55 As Decimal
    Private _ratio56 As Decimal
    Private _ratio57 As Decimal
    Private _ratio58 As Decimal
    Private _ratio59 As Decimal
    Private _ratio60 As Decimal

    Public ReadOnly Property RatioCode() As String
        Get
            Return _ratioCode
        End Get
    End Property

    Public ReadOnly Property RatioName() As String
        Get
            Return _ratioName
        End Get
    End Property

    Public ReadOnly Property Ratio1() As Decimal
        Get
            Return _ratio1
        End Get
    End Property

    Public ReadOnly Property Ratio2() As Decimal
        Get
            Return _ratio2
        End Get
    End Property

    Public ReadOnly Property Ratio3() As Decimal
        Get
            Return _ratio3
        End Get
    End Property

    Public ReadOnly Property Ratio4() As Decimal
        Get
            Return _ratio4
        End Get
    End Property

    Public ReadOnly Property Ratio5() As Decimal
        Get
            Return _ratio5
        End Get
    End Property

    Public ReadOnly Property Ratio6() As Decimal
        Get
            Return _ratio6
        End Get
    End Property

    Public ReadOnly Property Ratio7() As Decimal
        Get
            Return _ratio7
        End Get
    End Property

    Public ReadOnly Property Ratio8() As Decimal
        Get
            Return _ratio8
        End Get
    End Property

    Public ReadOnly Property Ratio9() As Decimal
        Get
            Return _ratio9
        End Get
    End Property

    Public ReadOnly Property Ratio10() As Decimal
        Get
            Return _ratio10
        End Get
    End Property

    Public ReadOnly Property Ratio11() As Decimal
        Get
            Return _ratio11
        End Get
    End Property

    Public ReadOnly Property Ratio12() As Decimal
        Get
            Return _ratio12
        End Get
    End Property

    Public ReadOnly Property Ratio13() As Decimal
        Get
            Return _ratio13
        End Get
    End Property

    Public ReadOnly Property Ratio14() As Decimal
        Get
            Return _ratio14
        End Get
    End Property

    Public ReadOnly Property Ratio15() As Decimal
        Get
            Return _ratio15
        End Get
    End Property

    Public ReadOnly Property Ratio16() As Decimal
        Get
            Return _ratio16
        End Get
    End Property

    Public ReadOnly Property Ratio17() As Decimal
        Get
            Return _ratio17
        End Get
    End Property

    Public ReadOnly Property Ratio18() As Decimal
        Get
            Return _ratio18
        End Get
    End Property

    Public ReadOnly Property Ratio19() As Decimal
        Get
            Return _ratio19
        End Get
    End Property

    Public ReadOnly Property Ratio20() As Decimal
        Get
            Return _ratio20
        End Get
    End Property

    Public ReadOnly Property Ratio21() As Decimal
        Get
            Return _ratio21
        End Get
    End Property

    Public ReadOnly Property Ratio22() As Decimal
        Get
            Return _ratio22
        End Get
    End Property

    Public ReadOnly Property Ratio23() As Decimal
        Get
            Return _ratio23
        End Get
    End Property

    Public ReadOnly Property Ratio24() As Decimal
        Get
            Return _ratio24
        End Get
    End Property

    Public ReadOnly Property Ratio25() As Decimal
        Get
            Return _ratio25
        End Get
    End Property

    Public ReadOnly Property Ratio26() As Decimal
        Get
            Return _ratio26
        End Get
    End Property

    Public ReadOnly Property Ratio27() As Decimal
        Get
            Return _ratio27
        End Get
    End Property

    Public ReadOnly Property Ratio28() As Decimal
        Get
            Return _ratio28
        End Get
    End Property

    Public ReadOnly Property Ratio29() As Decimal
        Get
            Return _ratio29
        End Get
    End Property

    Public ReadOnly Property Ratio30() As Decimal
        Get
            Return _ratio30
        End Get
    End Property

    Public ReadOnly Property Ratio31() As Decimal
        Get
            Return _ratio31
        End Get
    End Property

    Public ReadOnly Property Ratio32() As Decimal
        Get
            Return _ratio32
        End Get
    End Property

    Public ReadOnly Property Ratio33() As Decimal
        Get
            Return _ratio33
        End Get
    End Property

    Public ReadOnly Property Ratio34() As Decimal
        Get
            Return _ratio34
        End Get
    End Property

    Public ReadOnly Property Ratio35() As Decimal
        Get
            Return _ratio35
        End Get
    End Property

    Public ReadOnly Property Ratio36() As Decimal
        Get
            Return _ratio36
        End Get
    End Property

    Public ReadOnly Property Ratio37() As Decimal
        Get
            Return _ratio37
        End Get
    End Property

    Public ReadOnly Property Ratio38() As Decimal
        Get
            Return _ratio38
        End Get
    End Property

    Public ReadOnly Property Ratio39() As Decimal
        Get
            Return _ratio39
        End Get
    End Property

    Public ReadOnly Property Ratio40() As Decimal
        Get
            Return _ratio40
        End Get
    End Property

    Public ReadOnly Property Ratio41() As Decimal
        Get
            Return _ratio41
        End Get
    End Property

    Public ReadOnly Property Ratio42() As Decimal
        Get
            Return _ratio42
        End Get
    End Property

    Public ReadOnly Property Ratio43() As Decimal
        Get
            Return _ratio43
        End Get
    End Property

    Public ReadOnly Property Ratio44() As Decimal
        Get
            Return _ratio44
        End Get
    End Property

    Public ReadOnly Property Ratio45() As Decimal
        Get
            Return _ratio45
        End Get
    End Property

    Public ReadOnly Property Ratio46() As Decimal
        Get
            Return _ratio46
        End Get
    End Property

    Public ReadOnly Property Ratio47() As Decimal
        Get
            Return _ratio47
        End Get
    End Property

    Public ReadOnly Property Ratio48() As Decimal
        Get
            Return _ratio48
        End Get
    End Property

    Public ReadOnly Property Ratio49() As Decimal
        Get
            Return _ratio49
        End Get
    End Property

    Public ReadOnly Property Ratio50() As Decimal
        Get
            Return _ratio50
        End Get
    End Property

    Public ReadOnly Property Ratio51() As Decimal
        Get
            Return _ratio51
        End Get
    End Property

    Public ReadOnly Property Ratio52() As Decimal
        Get
            Return _ratio52
        End Get
    End Property

    Public ReadOnly Property Ratio53() As Decimal
        Get
            Return _ratio53
        End Get
    End Property

    Public ReadOnly Property Ratio54() As Decimal
        Get
            Return _ratio54
        End Get
    End Property

    Public ReadOnly Property Ratio55() As Decimal
        Get
            Return _ratio55
        End Get
    End Property

    Public ReadOnly Property Ratio56() As Decimal
        Get
            Return _ratio56
        End Get
    End Property

    Public ReadOnly Property Ratio57() As Decimal
        Get
            Return _ratio57
        End Get
    End Property

    Public ReadOnly Property Ratio58() As Decimal
        Get
            Return _ratio58
        End Get
    End Property

    Public ReadOnly Property Ratio59() As Decimal
        Get
            Return _ratio59
        End Get
    End Property

    Public ReadOnly Property Ratio60() As Decimal
        Get
            Return _ratio60
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _ratioCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _ratioName
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        SRInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _ratioCode
    End Function

    Friend Shared Function GetSRInfo(ByVal dr As SafeDataReader) As SRInfo
        Return New SRInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _ratioCode = dr.GetString("RATIO_CODE").Trim
        _ratioName = dr.GetString("RATIO_NAME").Trim
        _ratio1 = dr.GetDecimal("RATIO1")
        _ratio2 = dr.GetDecimal("RATIO2")
        _ratio3 = dr.GetDecimal("RATIO3")
        _ratio4 = dr.GetDecimal("RATIO4")
        _ratio5 = dr.GetDecimal("RATIO5")
        _ratio6 = dr.GetDecimal("RATIO6")
        _ratio7 = dr.GetDecimal("RATIO7")
        _ratio8 = dr.GetDecimal("RATIO8")
        _ratio9 = dr.GetDecimal("RATIO9")
        _ratio10 = dr.GetDecimal("RATIO10")
        _ratio11 = dr.GetDecimal("RATIO11")
        _ratio12 = dr.GetDecimal("RATIO12")
        _ratio13 = dr.GetDecimal("RATIO13")
        _ratio14 = dr.GetDecimal("RATIO14")
        _ratio15 = dr.GetDecimal("RATIO15")
        _ratio16 = dr.GetDecimal("RATIO16")
        _ratio17 = dr.GetDecimal("RATIO17")
        _ratio18 = dr.GetDecimal("RATIO18")
        _ratio19 = dr.GetDecimal("RATIO19")
        _ratio20 = dr.GetDecimal("RATIO20")
        _ratio21 = dr.GetDecimal("RATIO21")
        _ratio22 = dr.GetDecimal("RATIO22")
        _ratio23 = dr.GetDecimal("RATIO23")
        _ratio24 = dr.GetDecimal("RATIO24")
        _ratio25 = dr.GetDecimal("RATIO25")
        _ratio26 = dr.GetDecimal("RATIO26")
        _ratio27 = dr.GetDecimal("RATIO27")
        _ratio28 = dr.GetDecimal("RATIO28")
        _ratio29 = dr.GetDecimal("RATIO29")
        _ratio30 = dr.GetDecimal("RATIO30")
        _ratio31 = dr.GetDecimal("RATIO31")
        _ratio32 = dr.GetDecimal("RATIO32")
        _ratio33 = dr.GetDecimal("RATIO33")
        _ratio34 = dr.GetDecimal("RATIO34")
        _ratio35 = dr.GetDecimal("RATIO35")
        _ratio36 = dr.GetDecimal("RATIO36")
        _ratio37 = dr.GetDecimal("RATIO37")
        _ratio38 = dr.GetDecimal("RATIO38")
        _ratio39 = dr.GetDecimal("RATIO39")
        _ratio40 = dr.GetDecimal("RATIO40")
        _ratio41 = dr.GetDecimal("RATIO41")
        _ratio42 = dr.GetDecimal("RATIO42")
        _ratio43 = dr.GetDecimal("RATIO43")
        _ratio44 = dr.GetDecimal("RATIO44")
        _ratio45 = dr.GetDecimal("RATIO45")
        _ratio46 = dr.GetDecimal("RATIO46")
        _ratio47 = dr.GetDecimal("RATIO47")
        _ratio48 = dr.GetDecimal("RATIO48")
        _ratio49 = dr.GetDecimal("RATIO49")
        _ratio50 = dr.GetDecimal("RATIO50")
        _ratio51 = dr.GetDecimal("RATIO51")
        _ratio52 = dr.GetDecimal("RATIO52")
        _ratio53 = dr.GetDecimal("RATIO53")
        _ratio54 = dr.GetDecimal("RATIO54")
        _ratio55 = dr.GetDecimal("RATIO55")
        _ratio56 = dr.GetDecimal("RATIO56")
        _ratio57 = dr.GetDecimal("RATIO57")
        _ratio58 = dr.GetDecimal("RATIO58")
        _ratio59 = dr.GetDecimal("RATIO59")
        _ratio60 = dr.GetDecimal("RATIO60")
    End Sub
End Class
End Namespace
