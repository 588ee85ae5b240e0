Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A transfer definition as a transfer runs it: the source rows it offers (those no marker covers)
''' and those it has interfaced.
''' </summary>
<Serializable()> _
Public Class TMDInfo
    Inherits ReadOnlyBase(Of TMDInfo)
    Implements IInfo

    Private _tmdCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookup As String = String.Empty
    Private _qdId As String = String.Empty
    Private _keyCols As String = String.Empty
    Private _exclusionRule As String = String.Empty
    Private _fromPeriod As String = String.Empty
    Private _toPeriod As String = String.Empty
    Private _postingLedger As String = String.Empty
    Private _sourceDTB As String = String.Empty
    Private _sourceLDG As String = String.Empty
    Private _shrink As Boolean

    Public ReadOnly Property TmdCode() As String
        Get
            Return _tmdCode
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

    Public ReadOnly Property KeyCols() As String
        Get
            Return _keyCols
        End Get
    End Property

    Public ReadOnly Property ExclusionRule() As String
        Get
            Return _exclusionRule
        End Get
    End Property

    Public ReadOnly Property FromPeriod() As String
        Get
            Return _fromPeriod
        End Get
    End Property

    Public ReadOnly Property ToPeriod() As String
        Get
            Return _toPeriod
        End Get
    End Property

    Public ReadOnly Property PostingLedger() As String
        Get
            Return _postingLedger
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

    Public ReadOnly Property Shrink() As Boolean
        Get
            Return _shrink
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _tmdCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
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
        TMDInfoList.InvalidateCache()
    End Sub

#End Region

    Public ReadOnly Property MyQD() As SQLBuilder.QD
        Get
            If _qdId.Length = 0 Then Return Nothing
            Return SQLBuilder.QD.GetQD(_qdId)
        End Get
    End Property

    <NonSerialized()> Private _linkedQD As SQLBuilder.QD

    ''' <summary>The query of the definition, kept with this entry so that its criteria can be set.</summary>
    Public ReadOnly Property LinkedQD() As SQLBuilder.QD
        Get
            If _linkedQD Is Nothing AndAlso _qdId.Length > 0 Then _linkedQD = SQLBuilder.QD.GetQD(_qdId)
            Return _linkedQD
        End Get
    End Property

    Private ReadOnly Property CriteriaKey() As String
        Get
            Return "TMD:" & _tmdCode
        End Get
    End Property

    ''' <summary>
    ''' Keeps the linked query as it stands (the filters the user set on it) for this session's runs
    ''' of the definition.
    ''' </summary>
    Public Sub SaveCriteria()
        If LinkedQD IsNot Nothing Then Csla.ApplicationContext.ClientContext(CriteriaKey) = LinkedQD.ToXElement()
    End Sub

    ''' <summary>
    ''' The rows of the query (as saved by SaveCriteria, else as stored; pParams, the periods,
    ''' entity and ledger as its parameters) less those the exclusion rule matches.
    ''' </summary>
    Private Function SourceRows(ByVal pParams As Dictionary(Of String, String)) As DataTable
        Dim saved As XElement = TryCast(Csla.ApplicationContext.ClientContext(CriteriaKey), XElement)
        Dim qd As SQLBuilder.QD = If(saved IsNot Nothing, SQLBuilder.QD.FromXElement(saved), MyQD)
        If qd Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Transfer definition {0} has no query"), _tmdCode)
        qd.Parameters("FROM_PERIOD") = _fromPeriod
        qd.Parameters("TO_PERIOD") = _toPeriod
        qd.Parameters("DTB") = If(_sourceDTB.Length > 0, _sourceDTB, Context.velvatixContext.CurrentBECode)
        qd.Parameters("LDG") = If(_sourceLDG.Length > 0, _sourceLDG, Context.velvatixContext.CurrentLDG)
        If pParams IsNot Nothing Then
            For Each p In pParams
                qd.Parameters(p.Key) = p.Value
            Next
        End If
        Dim table As DataTable = qd.Extract(String.Empty, _tmdCode)
        If _exclusionRule.Length > 0 Then
            For Each row As DataRow In table.Select(_exclusionRule)
                table.Rows.Remove(row)
            Next
        End If
        Return table
    End Function

    ''' <summary>The source rows no marker covers (neither interfaced nor being posted).</summary>
    Public Function GetMyInterfaceable(ByVal pParams As Dictionary(Of String, String)) As DataTable
        Return Marked(SourceRows(pParams), False)
    End Function

    ''' <summary>The source rows that are marked as interfaced.</summary>
    Public Function GetMyInterfaced() As DataTable
        Return Marked(SourceRows(Nothing), True)
    End Function

    ''' <summary>
    ''' The ledger journal of the source rows whose key is among pKeys: the lines every transfer line
    ''' of the definition makes from pSource (summed when Shrink), for the posting ledger when one is set.
    ''' </summary>
    Public Function CreateJI(ByVal pKeys As IEnumerable(Of String), ByVal pSource As DataTable) As LA.JI
        Dim lines As New SJI
        For Each line As TMLInfo In TMLInfoList.GetTMLInfoList()
            If String.Equals(line.TmdCode, _tmdCode, StringComparison.OrdinalIgnoreCase) Then line.FillSJIWithRatio(lines, pKeys, pSource)
        Next
        If _shrink Then TMLInfo.ShrinkLines(lines, 0)
        Dim journal As LA.JI = LA.JI.Import(lines)
        If _postingLedger.Length > 0 Then journal.LDG = _postingLedger
        Return journal
    End Function

    Private Function Marked(ByVal pTable As DataTable, ByVal pKeep As Boolean) As DataTable
        Dim keys As Dictionary(Of String, String) = TMK.MarkedKeys(_tmdCode)
        For Each row As DataRow In pTable.Rows.Cast(Of DataRow).ToList
            If keys.ContainsKey(Convert.ToString(row(_keyCols)).Trim) <> pKeep Then pTable.Rows.Remove(row)
        Next
        pTable.AcceptChanges()
        Return pTable
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _tmdCode
    End Function

    Friend Shared Function GetTMDInfo(ByVal dr As SafeDataReader) As TMDInfo
        Return New TMDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyTMDInfo(ByVal pTmdCode As String) As TMDInfo
        Dim item As New TMDInfo
        item._tmdCode = pTmdCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _tmdCode = dr.GetString("TMD_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _lookup = dr.GetString("LOOKUP").TrimEnd()
        _qdId = dr.GetString("QD_ID").TrimEnd()
        _keyCols = dr.GetString("KEY_COLS").TrimEnd()
        _exclusionRule = dr.GetString("EXCLUSION_RULE").TrimEnd()
        _fromPeriod = dr.GetString("FROM_PERIOD").TrimEnd()
        _toPeriod = dr.GetString("TO_PERIOD").TrimEnd()
        _postingLedger = dr.GetString("POSTING_LEDGER").TrimEnd()
        _sourceDTB = dr.GetString("SOURCE_DTB").TrimEnd()
        _sourceLDG = dr.GetString("SOURCE_LDG").TrimEnd()
        _shrink = dr.GetString("SHRINK").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
    End Sub

End Class

End Namespace
