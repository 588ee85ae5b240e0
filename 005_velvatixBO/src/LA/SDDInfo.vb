Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' An extended description template: the captions of the extended fields (descriptions,
''' dates, document numbers and prefixes, voucher number) of journal lines that follow it, and
''' the captions Desc1 to Desc6 of the six texts of their extended description (ESR). Kept in
''' velvatix_LA_SDD; an item of SDDInfoList.
''' </summary>
<Serializable()> _
Public Class SDDInfo
    Inherits ReadOnlyBase(Of SDDInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _showExtendedLedgerInfo As String = String.Empty
    Private _vchrNum As String = String.Empty
    Private _desc1 As String = String.Empty
    Private _desc2 As String = String.Empty
    Private _desc3 As String = String.Empty
    Private _desc4 As String = String.Empty
    Private _desc5 As String = String.Empty
    Private _desc6 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDate1 As String = String.Empty
    Private _extDate2 As String = String.Empty
    Private _extDate3 As String = String.Empty
    Private _extDate4 As String = String.Empty
    Private _docNumPref1 As String = String.Empty
    Private _docNumPref2 As String = String.Empty
    Private _docNumPref3 As String = String.Empty
    Private _docNumPref4 As String = String.Empty
    Private _docNumber1 As String = String.Empty
    Private _docNumber2 As String = String.Empty
    Private _docNumber3 As String = String.Empty
    Private _docNumber4 As String = String.Empty

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property ShowExtendedLedgerInfo() As Boolean
        Get
            Return _showExtendedLedgerInfo = "Y"
        End Get
    End Property

    Public ReadOnly Property VchrNum() As String
        Get
            Return _vchrNum
        End Get
    End Property

    Public ReadOnly Property Desc1() As String
        Get
            Return _desc1
        End Get
    End Property

    Public ReadOnly Property Desc2() As String
        Get
            Return _desc2
        End Get
    End Property

    Public ReadOnly Property Desc3() As String
        Get
            Return _desc3
        End Get
    End Property

    Public ReadOnly Property Desc4() As String
        Get
            Return _desc4
        End Get
    End Property

    Public ReadOnly Property Desc5() As String
        Get
            Return _desc5
        End Get
    End Property

    Public ReadOnly Property Desc6() As String
        Get
            Return _desc6
        End Get
    End Property

    Public ReadOnly Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
    End Property

    Public ReadOnly Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
    End Property

    Public ReadOnly Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
    End Property

    Public ReadOnly Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1
        End Get
    End Property

    Public ReadOnly Property ExtDate2() As String
        Get
            Return _extDate2
        End Get
    End Property

    Public ReadOnly Property ExtDate3() As String
        Get
            Return _extDate3
        End Get
    End Property

    Public ReadOnly Property ExtDate4() As String
        Get
            Return _extDate4
        End Get
    End Property

    Public ReadOnly Property DocNumPref1() As String
        Get
            Return _docNumPref1
        End Get
    End Property

    Public ReadOnly Property DocNumPref2() As String
        Get
            Return _docNumPref2
        End Get
    End Property

    Public ReadOnly Property DocNumPref3() As String
        Get
            Return _docNumPref3
        End Get
    End Property

    Public ReadOnly Property DocNumPref4() As String
        Get
            Return _docNumPref4
        End Get
    End Property

    Public ReadOnly Property DocNumber1() As String
        Get
            Return _docNumber1
        End Get
    End Property

    Public ReadOnly Property DocNumber2() As String
        Get
            Return _docNumber2
        End Get
    End Property

    Public ReadOnly Property DocNumber3() As String
        Get
            Return _docNumber3
        End Get
    End Property

    Public ReadOnly Property DocNumber4() As String
        Get
            Return _docNumber4
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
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

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        SDDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Shared Function GetSDDInfo(ByVal dr As SafeDataReader) As SDDInfo
        Return New SDDInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing template: only the code, every caption empty.</summary>
    Public Shared Function EmptySDDInfo(ByVal code As String) As SDDInfo
        Return New SDDInfo() With {._code = If(code, String.Empty)}
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _showExtendedLedgerInfo = dr.GetString("SHOW_EXTENDED_LEDGER_INFO").Trim
        _vchrNum = dr.GetString("VCHR_NUM").Trim
        _desc1 = dr.GetString("DESC1").Trim
        _desc2 = dr.GetString("DESC2").Trim
        _desc3 = dr.GetString("DESC3").Trim
        _desc4 = dr.GetString("DESC4").Trim
        _desc5 = dr.GetString("DESC5").Trim
        _desc6 = dr.GetString("DESC6").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDate1 = dr.GetString("EXT_DATE1").Trim
        _extDate2 = dr.GetString("EXT_DATE2").Trim
        _extDate3 = dr.GetString("EXT_DATE3").Trim
        _extDate4 = dr.GetString("EXT_DATE4").Trim
        _docNumPref1 = dr.GetString("DOC_NUM_PREF1").Trim
        _docNumPref2 = dr.GetString("DOC_NUM_PREF2").Trim
        _docNumPref3 = dr.GetString("DOC_NUM_PREF3").Trim
        _docNumPref4 = dr.GetString("DOC_NUM_PREF4").Trim
        _docNumber1 = dr.GetString("DOC_NUMBER1").Trim
        _docNumber2 = dr.GetString("DOC_NUMBER2").Trim
        _docNumber3 = dr.GetString("DOC_NUMBER3").Trim
        _docNumber4 = dr.GetString("DOC_NUMBER4").Trim
    End Sub
End Class

End Namespace
