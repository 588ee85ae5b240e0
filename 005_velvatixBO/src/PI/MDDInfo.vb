Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only copy of one MDD row, an item of MDDInfoList.
''' </summary>
<Serializable()> _
Public Class MDDInfo
    Inherits ReadOnlyBase(Of MDDInfo)
    Implements IInfo

    Private _mddCode As String = String.Empty
    Private _icexDoc1 As String = String.Empty
    Private _icexDoc2 As String = String.Empty
    Private _icexDoc3 As String = String.Empty
    Private _icexDoc4 As String = String.Empty
    Private _icexMovDate1 As String = String.Empty
    Private _icexMovDate2 As String = String.Empty
    Private _icexMovDate3 As String = String.Empty
    Private _icexMovDate4 As String = String.Empty
    Private _icexMovDate5 As String = String.Empty
    Private _icexMovDesc1 As String = String.Empty
    Private _icexMovDesc2 As String = String.Empty
    Private _icexMovDesc3 As String = String.Empty
    Private _icexMovDesc4 As String = String.Empty
    Private _icexMovDesc5 As String = String.Empty

    Public ReadOnly Property MddCode() As String
        Get
            Return _mddCode
        End Get
    End Property

    Public ReadOnly Property IcexDoc1() As String
        Get
            Return _icexDoc1
        End Get
    End Property

    Public ReadOnly Property IcexDoc2() As String
        Get
            Return _icexDoc2
        End Get
    End Property

    Public ReadOnly Property IcexDoc3() As String
        Get
            Return _icexDoc3
        End Get
    End Property

    Public ReadOnly Property IcexDoc4() As String
        Get
            Return _icexDoc4
        End Get
    End Property

    Public ReadOnly Property IcexMovDate1() As String
        Get
            Return _icexMovDate1
        End Get
    End Property

    Public ReadOnly Property IcexMovDate2() As String
        Get
            Return _icexMovDate2
        End Get
    End Property

    Public ReadOnly Property IcexMovDate3() As String
        Get
            Return _icexMovDate3
        End Get
    End Property

    Public ReadOnly Property IcexMovDate4() As String
        Get
            Return _icexMovDate4
        End Get
    End Property

    Public ReadOnly Property IcexMovDate5() As String
        Get
            Return _icexMovDate5
        End Get
    End Property

    Public ReadOnly Property IcexMovDesc1() As String
        Get
            Return _icexMovDesc1
        End Get
    End Property

    Public ReadOnly Property IcexMovDesc2() As String
        Get
            Return _icexMovDesc2
        End Get
    End Property

    Public ReadOnly Property IcexMovDesc3() As String
        Get
            Return _icexMovDesc3
        End Get
    End Property

    Public ReadOnly Property IcexMovDesc4() As String
        Get
            Return _icexMovDesc4
        End Get
    End Property

    Public ReadOnly Property IcexMovDesc5() As String
        Get
            Return _icexMovDesc5
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _mddCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _icexMovDesc1
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        MDDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _mddCode
    End Function

    Friend Shared Function GetMDDInfo(ByVal dr As SafeDataReader) As MDDInfo
        Return New MDDInfo(dr)
    End Function

    ''' <summary>Placeholder for a missing code: every field empty.</summary>
    Friend Shared Function EmptyMDDInfo() As MDDInfo
        Return New MDDInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _mddCode = dr.GetString("MDD_CODE").Trim
        _icexDoc1 = dr.GetString("ICEX_DOC1").Trim
        _icexDoc2 = dr.GetString("ICEX_DOC2").Trim
        _icexDoc3 = dr.GetString("ICEX_DOC3").Trim
        _icexDoc4 = dr.GetString("ICEX_DOC4").Trim
        _icexMovDate1 = dr.GetString("ICEX_MOV_DATE1").Trim
        _icexMovDate2 = dr.GetString("ICEX_MOV_DATE2").Trim
        _icexMovDate3 = dr.GetString("ICEX_MOV_DATE3").Trim
        _icexMovDate4 = dr.GetString("ICEX_MOV_DATE4").Trim
        _icexMovDate5 = dr.GetString("ICEX_MOV_DATE5").Trim
        _icexMovDesc1 = dr.GetString("ICEX_MOV_DESC1").Trim
        _icexMovDesc2 = dr.GetString("ICEX_MOV_DESC2").Trim
        _icexMovDesc3 = dr.GetString("ICEX_MOV_DESC3").Trim
        _icexMovDesc4 = dr.GetString("ICEX_MOV_DESC4").Trim
        _icexMovDesc5 = dr.GetString("ICEX_MOV_DESC5").Trim
    End Sub
End Class
End Namespace
