Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ALWInfoList: one of the contract allowances.
''' </summary>
<Serializable()> _
Public Class ALWInfo
    Inherits ReadOnlyBase(Of ALWInfo)
    Implements IComparable

    Friend _ctrNo As String = String.Empty
    Friend _allowanceCode As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _lookup As String = String.Empty
    Friend _applyDate As SmartDate
    Friend _submitDate As SmartDate
    Friend _expiryDate As SmartDate
    Friend _alwValue1 As Decimal
    Friend _alwValue2 As Decimal
    Friend _alwValue3 As Decimal
    Friend _alwValue4 As Decimal
    Friend _alwValue5 As Decimal
    Friend _suspend As String = String.Empty

    Public ReadOnly Property CtrNo() As String
        Get
            Return _ctrNo
        End Get
    End Property

    Public ReadOnly Property AllowanceCode() As String
        Get
            Return _allowanceCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Lookup() As String
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property ApplyDate() As String
        Get
            Return _applyDate.Text
        End Get
    End Property

    Public ReadOnly Property SubmitDate() As String
        Get
            Return _submitDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpiryDate() As String
        Get
            Return _expiryDate.Text
        End Get
    End Property

    Public ReadOnly Property AlwValue1() As Decimal
        Get
            Return _alwValue1
        End Get
    End Property

    Public ReadOnly Property AlwValue2() As Decimal
        Get
            Return _alwValue2
        End Get
    End Property

    Public ReadOnly Property AlwValue3() As Decimal
        Get
            Return _alwValue3
        End Get
    End Property

    Public ReadOnly Property AlwValue4() As Decimal
        Get
            Return _alwValue4
        End Get
    End Property

    Public ReadOnly Property AlwValue5() As Decimal
        Get
            Return _alwValue5
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _ctrNo, _allowanceCode)
    End Function

    Private Sub New()
    End Sub

    Friend Shared Function EmptyALWInfo() As ALWInfo
        Return New ALWInfo
    End Function

    Friend Shared Function GetALWInfo(ByVal dr As Csla.Data.SafeDataReader) As ALWInfo
        Dim item As New ALWInfo
        With item
            ._ctrNo = dr.GetString("CTR_NO").Trim
            ._allowanceCode = dr.GetString("ALLOWANCE_CODE").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._lookup = dr.GetString("LOOKUP").Trim
            ._applyDate = New SmartDate(dr.GetSmartDate("APPLY_DATE"))
            ._submitDate = New SmartDate(dr.GetSmartDate("SUBMIT_DATE"))
            ._expiryDate = New SmartDate(dr.GetSmartDate("EXPIRY_DATE"))
            ._alwValue1 = CDec(If(IsDBNull(dr("ALW_VALUE1")), 0D, dr("ALW_VALUE1")))
            ._alwValue2 = CDec(If(IsDBNull(dr("ALW_VALUE2")), 0D, dr("ALW_VALUE2")))
            ._alwValue3 = CDec(If(IsDBNull(dr("ALW_VALUE3")), 0D, dr("ALW_VALUE3")))
            ._alwValue4 = CDec(If(IsDBNull(dr("ALW_VALUE4")), 0D, dr("ALW_VALUE4")))
            ._alwValue5 = CDec(If(IsDBNull(dr("ALW_VALUE5")), 0D, dr("ALW_VALUE5")))
            ._suspend = dr.GetString("SUSPEND").Trim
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
