Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' Read-only copy of one CER row, an item of CERInfoList.
''' </summary>
<Serializable()> _
Public Class CERInfo
    Inherits ReadOnlyBase(Of CERInfo)
    Implements IInfo

    Private _cerNo As String = String.Empty
    Private _cerType As String = String.Empty
    Private _cerStatus As String = String.Empty
    Private _equCode As String = String.Empty
    Private _issuedBy As String = String.Empty
    Private _issuedDate As SmartDate
    Private _expiryDate As SmartDate
    Private _extDate1 As SmartDate
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _extDesc6 As String = String.Empty
    Private _extDesc7 As String = String.Empty
    Private _extDesc8 As String = String.Empty
    Private _extDesc9 As String = String.Empty

    Public ReadOnly Property CerNo() As String
        Get
            Return _cerNo
        End Get
    End Property

    Public ReadOnly Property CerType() As String
        Get
            Return _cerType
        End Get
    End Property

    Public ReadOnly Property CerStatus() As String
        Get
            Return _cerStatus
        End Get
    End Property

    Public ReadOnly Property EquCode() As String
        Get
            Return _equCode
        End Get
    End Property

    Public ReadOnly Property IssuedBy() As String
        Get
            Return _issuedBy
        End Get
    End Property

    Public ReadOnly Property IssuedDate() As String
        Get
            Return _issuedDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
    End Property

    Public ReadOnly Property ExtDesc0() As String
        Get
            Return _extDesc0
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

    Public ReadOnly Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
    End Property

    Public ReadOnly Property ExtDesc6() As String
        Get
            Return _extDesc6
        End Get
    End Property

    Public ReadOnly Property ExtDesc7() As String
        Get
            Return _extDesc7
        End Get
    End Property

    Public ReadOnly Property ExtDesc8() As String
        Get
            Return _extDesc8
        End Get
    End Property

    Public ReadOnly Property ExtDesc9() As String
        Get
            Return _extDesc9
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _cerNo
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _cerType
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CERInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _cerNo
    End Function

    Friend Shared Function GetCERInfo(ByVal dr As SafeDataReader) As CERInfo
        Return New CERInfo(dr)
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _cerNo = dr.GetString("CER_NO").Trim
        _cerType = dr.GetString("CER_TYPE").Trim
        _cerStatus = dr.GetString("CER_STATUS").Trim
        _equCode = dr.GetString("EQU_CODE").Trim
        _issuedBy = dr.GetString("ISSUED_BY").Trim
        _issuedDate.Text = dr.GetString("ISSUED_DATE")
        _expiryDate.Text = dr.GetString("EXPIRY_DATE")
        _extDate1.Text = dr.GetString("EXT_DATE1")
        _extDesc0 = dr.GetString("EXT_DESC0").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDesc5 = dr.GetString("EXT_DESC5").Trim
        _extDesc6 = dr.GetString("EXT_DESC6").Trim
        _extDesc7 = dr.GetString("EXT_DESC7").Trim
        _extDesc8 = dr.GetString("EXT_DESC8").Trim
        _extDesc9 = dr.GetString("EXT_DESC9").Trim
    End Sub
End Class
End Namespace
