Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A transfer ratio as the transfer lines share their amounts by it.
''' </summary>
<Serializable()> _
Public Class TMRInfo
    Inherits ReadOnlyBase(Of TMRInfo)
    Implements IInfo

    Private _tmrCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _qdId As String = String.Empty
    Private _factor As String = String.Empty
    Private _ratioFilter As String = String.Empty
    Private _sourceDTB As String = String.Empty
    Private _sourceLDG As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _accntCode As String = String.Empty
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
    Private _comments As String = String.Empty

    Public ReadOnly Property TmrCode() As String
        Get
            Return _tmrCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Public ReadOnly Property Factor() As String
        Get
            Return _factor
        End Get
    End Property

    Public ReadOnly Property RatioFilter() As String
        Get
            Return _ratioFilter
        End Get
    End Property

    Public ReadOnly Property SourceDTB() As String
        Get
            Return _sourceDTB
        End Get
    End Property

    Public ReadOnly Property SourceLDG() As String
        Get
            Return _sourceLDG
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period
        End Get
    End Property

    Public ReadOnly Property TransDate() As String
        Get
            Return _transDate
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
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

    Public ReadOnly Property Comments() As String
        Get
            Return _comments
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _tmrCode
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

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        TMRInfoList.InvalidateCache()
    End Sub

#End Region

    Public ReadOnly Property MyQD() As SQLBuilder.QD
        Get
            If _qdId.Length = 0 Then Return Nothing
            Return SQLBuilder.QD.GetQD(_qdId)
        End Get
    End Property

    ''' <summary>The rows of the ratio's query (its entity and ledger as @DTB and @LDG).</summary>
    Friend Function RatioRows() As DataTable
        Dim qd As SQLBuilder.QD = MyQD
        If qd Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Transfer ratio {0} has no query"), _tmrCode)
        qd.Parameters("DTB") = If(_sourceDTB.Length > 0, _sourceDTB, Context.velvatixContext.CurrentBECode)
        qd.Parameters("LDG") = If(_sourceLDG.Length > 0, _sourceLDG, Context.velvatixContext.CurrentLDG)
        Return qd.Extract(String.Empty, _tmrCode)
    End Function

    ''' <summary>
    ''' The ratio rows a source row is shared over, each with its share (Factor's value): those that
    ''' agree with it on pFilter when both have that column, else all.
    ''' </summary>
    Friend Function SharesFor(ByVal pRatioRows As DataTable, ByVal pSource As DataRow, ByVal pFilter As String) As List(Of KeyValuePair(Of DataRow, Decimal))
        Dim filtered As Boolean = pFilter.Length > 0 AndAlso pRatioRows.Columns.Contains(pFilter) AndAlso pSource.Table.Columns.Contains(pFilter)
        Return (From r As DataRow In pRatioRows.Rows
                Where Not filtered OrElse String.Equals(Convert.ToString(r(pFilter)).Trim, Convert.ToString(pSource(pFilter)).Trim, StringComparison.OrdinalIgnoreCase)
                Select New KeyValuePair(Of DataRow, Decimal)(r, TMLInfo.ToAmount(TMLInfo.Resolve(_factor, r)))).ToList
    End Function

    ''' <summary>The journal the ratio makes by itself: a debit line a ratio row, of its share, with the fields it takes from the row.</summary>
    Public Function GetRatio() As LA.JI
        Dim lines As New SJI
        Dim rows As DataTable = RatioRows()
        For Each share In SharesFor(rows, rows.NewRow(), String.Empty)
            Dim line As DataRow = lines.NewRow()
            line("TmdCode") = _tmrCode
            line("D_C") = "D"
            line("Descriptn") = _descriptn
            line("Amount") = share.Value
            line("RatioValue") = share.Value
            Apply(line, share.Key)
            lines.Rows.Add(line)
        Next
        Return LA.JI.Import(lines)
    End Function

    ''' <summary>Gives a share's line the journal fields the ratio takes from its row.</summary>
    Friend Sub Apply(ByVal pLine As DataRow, ByVal pRatioRow As DataRow)
        Dim fields As New Dictionary(Of String, String) From {
            {"Treference", _treference}, {"Period", _period}, {"TransDate", _transDate}, {"DueDate", _dueDate}, {"AccntCode", _accntCode},
            {"AnalT0", _analT0}, {"AnalT1", _analT1}, {"AnalT2", _analT2}, {"AnalT3", _analT3}, {"AnalT4", _analT4}, {"AnalT5", _analT5},
            {"AnalT6", _analT6}, {"AnalT7", _analT7}, {"AnalT8", _analT8}, {"AnalT9", _analT9}}
        For Each field In fields
            Dim value As String = TMLInfo.Resolve(field.Value, pRatioRow)
            If value.Length > 0 Then pLine(field.Key) = value
        Next
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _tmrCode
    End Function

    Friend Shared Function GetTMRInfo(ByVal dr As SafeDataReader) As TMRInfo
        Return New TMRInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyTMRInfo(ByVal pTmrCode As String) As TMRInfo
        Dim item As New TMRInfo
        item._tmrCode = pTmrCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _tmrCode = dr.GetString("TMR_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _qdId = dr.GetString("QD_ID").TrimEnd()
        _factor = dr.GetString("FACTOR").TrimEnd()
        _ratioFilter = dr.GetString("RATIO_FILTER").TrimEnd()
        _sourceDTB = dr.GetString("SOURCE_DTB").TrimEnd()
        _sourceLDG = dr.GetString("SOURCE_LDG").TrimEnd()
        _treference = dr.GetString("TREFERENCE").TrimEnd()
        _period = dr.GetString("PERIOD").TrimEnd()
        _transDate = dr.GetString("TRANS_DATE").TrimEnd()
        _dueDate = dr.GetString("DUE_DATE").TrimEnd()
        _accntCode = dr.GetString("ACCNT_CODE").TrimEnd()
        _analT0 = dr.GetString("ANAL_T0").TrimEnd()
        _analT1 = dr.GetString("ANAL_T1").TrimEnd()
        _analT2 = dr.GetString("ANAL_T2").TrimEnd()
        _analT3 = dr.GetString("ANAL_T3").TrimEnd()
        _analT4 = dr.GetString("ANAL_T4").TrimEnd()
        _analT5 = dr.GetString("ANAL_T5").TrimEnd()
        _analT6 = dr.GetString("ANAL_T6").TrimEnd()
        _analT7 = dr.GetString("ANAL_T7").TrimEnd()
        _analT8 = dr.GetString("ANAL_T8").TrimEnd()
        _analT9 = dr.GetString("ANAL_T9").TrimEnd()
        _comments = dr.GetString("COMMENTS").TrimEnd()
    End Sub

End Class

End Namespace
