Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of ADEInfoList: one of the advance expense lines.
''' </summary>
<Serializable()> _
Public Class ADEInfo
    Inherits ReadOnlyBase(Of ADEInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _advNo As String = String.Empty
    Friend _expDate As SmartDate
    Friend _expDoc As String = String.Empty
    Friend _purposeOfExp As String = String.Empty
    Friend _txnAmount As Decimal
    Friend _convCode As String = String.Empty
    Friend _convRate As Decimal
    Friend _amount As Decimal
    Friend _memoAmt As Decimal
    Friend _budgetCode As String = String.Empty
    Friend _drAccnt As String = String.Empty
    Friend _crAccnt As String = String.Empty
    Friend _ncAd0 As String = String.Empty
    Friend _ncAd1 As String = String.Empty
    Friend _ncAd2 As String = String.Empty
    Friend _ncAd3 As String = String.Empty
    Friend _ncAd4 As String = String.Empty
    Friend _ncAd5 As String = String.Empty
    Friend _ncAd6 As String = String.Empty
    Friend _ncAd7 As String = String.Empty
    Friend _ncAd8 As String = String.Empty
    Friend _ncAd9 As String = String.Empty
    Friend _notes As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property AdvNo() As String
        Get
            Return _advNo
        End Get
    End Property

    Public ReadOnly Property ExpDate() As String
        Get
            Return _expDate.Text
        End Get
    End Property

    Public ReadOnly Property ExpDoc() As String
        Get
            Return _expDoc
        End Get
    End Property

    Public ReadOnly Property PurposeOfExp() As String
        Get
            Return _purposeOfExp
        End Get
    End Property

    Public ReadOnly Property TxnAmount() As Decimal
        Get
            Return _txnAmount
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property MemoAmt() As Decimal
        Get
            Return _memoAmt
        End Get
    End Property

    Public ReadOnly Property BudgetCode() As String
        Get
            Return _budgetCode
        End Get
    End Property

    Public ReadOnly Property DrAccnt() As String
        Get
            Return _drAccnt
        End Get
    End Property

    Public ReadOnly Property CrAccnt() As String
        Get
            Return _crAccnt
        End Get
    End Property

    Public ReadOnly Property NcAd0() As String
        Get
            Return _ncAd0
        End Get
    End Property

    Public ReadOnly Property NcAd1() As String
        Get
            Return _ncAd1
        End Get
    End Property

    Public ReadOnly Property NcAd2() As String
        Get
            Return _ncAd2
        End Get
    End Property

    Public ReadOnly Property NcAd3() As String
        Get
            Return _ncAd3
        End Get
    End Property

    Public ReadOnly Property NcAd4() As String
        Get
            Return _ncAd4
        End Get
    End Property

    Public ReadOnly Property NcAd5() As String
        Get
            Return _ncAd5
        End Get
    End Property

    Public ReadOnly Property NcAd6() As String
        Get
            Return _ncAd6
        End Get
    End Property

    Public ReadOnly Property NcAd7() As String
        Get
            Return _ncAd7
        End Get
    End Property

    Public ReadOnly Property NcAd8() As String
        Get
            Return _ncAd8
        End Get
    End Property

    Public ReadOnly Property NcAd9() As String
        Get
            Return _ncAd9
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing ADE: only its key is set.
    ''' </summary>
    Public Shared Function EmptyADEInfo(ByVal lineNo As Integer) As ADEInfo
        Dim item As New ADEInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetADEInfo(ByVal dr As Csla.Data.SafeDataReader) As ADEInfo
        Dim item As New ADEInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._advNo = dr.GetString("ADV_NO").Trim
            ._expDate = New SmartDate(dr.GetSmartDate("EXP_DATE"))
            ._expDoc = dr.GetString("EXP_DOC").Trim
            ._purposeOfExp = dr.GetString("PURPOSE_OF_EXP").Trim
            ._txnAmount = CDec(If(IsDBNull(dr("TXN_AMOUNT")), 0D, dr("TXN_AMOUNT")))
            ._convCode = dr.GetString("CONV_CODE").Trim
            ._convRate = CDec(If(IsDBNull(dr("CONV_RATE")), 0D, dr("CONV_RATE")))
            ._amount = CDec(If(IsDBNull(dr("AMOUNT")), 0D, dr("AMOUNT")))
            ._memoAmt = CDec(If(IsDBNull(dr("MEMO_AMT")), 0D, dr("MEMO_AMT")))
            ._budgetCode = dr.GetString("BUDGET_CODE").Trim
            ._drAccnt = dr.GetString("DR_ACCNT").Trim
            ._crAccnt = dr.GetString("CR_ACCNT").Trim
            ._ncAd0 = dr.GetString("NC_AD0").Trim
            ._ncAd1 = dr.GetString("NC_AD1").Trim
            ._ncAd2 = dr.GetString("NC_AD2").Trim
            ._ncAd3 = dr.GetString("NC_AD3").Trim
            ._ncAd4 = dr.GetString("NC_AD4").Trim
            ._ncAd5 = dr.GetString("NC_AD5").Trim
            ._ncAd6 = dr.GetString("NC_AD6").Trim
            ._ncAd7 = dr.GetString("NC_AD7").Trim
            ._ncAd8 = dr.GetString("NC_AD8").Trim
            ._ncAd9 = dr.GetString("NC_AD9").Trim
            ._notes = dr.GetString("NOTES").Trim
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
