Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of CERInfoList: one of the employee certificates.
''' </summary>
<Serializable()> _
Public Class CERInfo
    Inherits ReadOnlyBase(Of CERInfo)
    Implements IComparable

    Friend _cerNo As String = String.Empty
    Friend _emplCode As String = String.Empty
    Friend _cerType As String = String.Empty
    Friend _issuedBy As String = String.Empty
    Friend _issuedDate As SmartDate
    Friend _expiryDate As SmartDate
    Friend _extDesc0 As String = String.Empty
    Friend _extDesc1 As String = String.Empty
    Friend _extDesc2 As String = String.Empty
    Friend _extDesc3 As String = String.Empty
    Friend _extDesc4 As String = String.Empty
    Friend _extDesc5 As String = String.Empty
    Friend _extDesc6 As String = String.Empty
    Friend _extDesc7 As String = String.Empty
    Friend _extDesc8 As String = String.Empty
    Friend _extDesc9 As String = String.Empty

    Public ReadOnly Property CerNo() As String
        Get
            Return _cerNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property CerType() As String
        Get
            Return _cerType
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

    Protected Overrides Function GetIdValue() As Object
        Return _cerNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing CER: only its key is set.
    ''' </summary>
    Public Shared Function EmptyCERInfo(ByVal cerNo As String) As CERInfo
        Dim item As New CERInfo
        item._cerNo = If(cerNo, String.Empty)
        Return item
    End Function

    Friend Shared Function GetCERInfo(ByVal dr As Csla.Data.SafeDataReader) As CERInfo
        Dim item As New CERInfo
        With item
            ._cerNo = dr.GetString("CER_NO").Trim
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._cerType = dr.GetString("CER_TYPE").Trim
            ._issuedBy = dr.GetString("ISSUED_BY").Trim
            ._issuedDate = New SmartDate(dr.GetSmartDate("ISSUED_DATE"))
            ._expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
            ._extDesc0 = dr.GetString("EXT_DESC0").Trim
            ._extDesc1 = dr.GetString("EXT_DESC1").Trim
            ._extDesc2 = dr.GetString("EXT_DESC2").Trim
            ._extDesc3 = dr.GetString("EXT_DESC3").Trim
            ._extDesc4 = dr.GetString("EXT_DESC4").Trim
            ._extDesc5 = dr.GetString("EXT_DESC5").Trim
            ._extDesc6 = dr.GetString("EXT_DESC6").Trim
            ._extDesc7 = dr.GetString("EXT_DESC7").Trim
            ._extDesc8 = dr.GetString("EXT_DESC8").Trim
            ._extDesc9 = dr.GetString("EXT_DESC9").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
