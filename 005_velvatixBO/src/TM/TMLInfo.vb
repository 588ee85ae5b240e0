Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A transfer line as a transfer fills its journal lines.
''' </summary>
<Serializable()> _
Public Class TMLInfo
    Inherits ReadOnlyBase(Of TMLInfo)
    Implements IInfo

    Private _tmdCode As String = String.Empty
    Private _tmlCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _sourceCondition As String = String.Empty
    Private _jrnalType As String = String.Empty
    Private _jrnalSrce As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _dc As String = String.Empty
    Private _amount As String = String.Empty
    Private _otherAmt As String = String.Empty
    Private _convCode As String = String.Empty
    Private _memoAmt As String = String.Empty
    Private _reportAmt As String = String.Empty
    Private _cv4Amt As String = String.Empty
    Private _cv5Amt As String = String.Empty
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
    Private _assetInd As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _extDate0 As String = String.Empty
    Private _extDate1 As String = String.Empty
    Private _extDate2 As String = String.Empty
    Private _extDate3 As String = String.Empty
    Private _extDate4 As String = String.Empty
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _ratio As String = String.Empty
    Private _ratioFilter As String = String.Empty
    Private _shrink As Boolean

    Public ReadOnly Property TmdCode() As String
        Get
            Return _tmdCode
        End Get
    End Property

    Public ReadOnly Property TmlCode() As String
        Get
            Return _tmlCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property SourceCondition() As String
        Get
            Return _sourceCondition
        End Get
    End Property

    Public ReadOnly Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
    End Property

    Public ReadOnly Property JrnalSrce() As String
        Get
            Return _jrnalSrce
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

    Public ReadOnly Property Dc() As String
        Get
            Return _dc
        End Get
    End Property

    Public ReadOnly Property Amount() As String
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property OtherAmt() As String
        Get
            Return _otherAmt
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property MemoAmt() As String
        Get
            Return _memoAmt
        End Get
    End Property

    Public ReadOnly Property ReportAmt() As String
        Get
            Return _reportAmt
        End Get
    End Property

    Public ReadOnly Property Cv4Amt() As String
        Get
            Return _cv4Amt
        End Get
    End Property

    Public ReadOnly Property Cv5Amt() As String
        Get
            Return _cv5Amt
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

    Public ReadOnly Property AssetInd() As String
        Get
            Return _assetInd
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetSub() As String
        Get
            Return _assetSub
        End Get
    End Property

    Public ReadOnly Property ExtDate0() As String
        Get
            Return _extDate0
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

    Public ReadOnly Property Ratio() As String
        Get
            Return _ratio
        End Get
    End Property

    Public ReadOnly Property RatioFilter() As String
        Get
            Return _ratioFilter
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
            Return _tmlCode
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
        TMLInfoList.InvalidateCache()
    End Sub

#End Region

    Public Function GetTMDInfo() As TMDInfo
        Return TMDInfoList.GetTMDInfo(_tmdCode)
    End Function

    ''' <summary>The source rows of the line's definition that are still to be transferred.</summary>
    Public Function GetMyInterfaceable() As DataTable
        Return GetTMDInfo.GetMyInterfaceable(Nothing)
    End Function

    ''' <summary>
    ''' Adds to pSJI the journal lines this line makes from the source rows whose key is among pKeys
    ''' and that meet SourceCondition: one a row, or, with a ratio, one a ratio row that agrees with
    ''' it on RatioFilter, the amounts shared out by the ratio's values.
    ''' </summary>
    Public Sub FillSJIWithRatio(ByVal pSJI As SJI, ByVal pKeys As IEnumerable(Of String), ByVal pSource As DataTable)
        Dim keyColumn As String = GetTMDInfo.KeyCols
        Dim wanted As New HashSet(Of String)(pKeys.Select(Function(k) k.Trim), StringComparer.OrdinalIgnoreCase)
        Dim meeting As New HashSet(Of DataRow)(If(_sourceCondition.Length > 0, pSource.Select(_sourceCondition), pSource.Select()))
        Dim rows As IEnumerable(Of DataRow) = pSource.Rows.Cast(Of DataRow).Where(Function(r) meeting.Contains(r))
        Dim ratio As TMRInfo = Nothing
        Dim ratioRows As DataTable = Nothing
        If _ratio.Length > 0 Then
            If Not TMRInfoList.ContainsCode(_ratio, ratio) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Transfer ratio {0} is not defined"), _ratio)
            ratioRows = ratio.RatioRows()
        End If
        Dim first As Integer = pSJI.Rows.Count
        For Each row As DataRow In rows.Where(Function(r) wanted.Contains(Convert.ToString(r(keyColumn)).Trim))
            Dim line As DataRow = NewLine(pSJI, row)
            If ratio Is Nothing Then
                pSJI.Rows.Add(line)
                Continue For
            End If
            Dim shares = ratio.SharesFor(ratioRows, row, _ratioFilter)
            Dim total As Decimal = shares.Sum(Function(s) s.Value)
            For Each share In shares
                Dim part As DataRow = pSJI.NewRow()
                part.ItemArray = line.ItemArray
                For Each column As String In SJI.AmountColumns.Take(6)
                    part(column) = If(total = 0, 0D, CDec(line(column)) * share.Value / total)
                Next
                part("RatioValue") = share.Value
                ratio.Apply(part, share.Key)
                pSJI.Rows.Add(part)
            Next
        Next
        If _shrink Then ShrinkLines(pSJI, first)
    End Sub

    ''' <summary>The journal line of a source row, before any ratio.</summary>
    Private Function NewLine(ByVal pSJI As SJI, ByVal pRow As DataRow) As DataRow
        Dim line As DataRow = pSJI.NewRow()
        Dim texts As String() = {_tmdCode, _tmlCode, Convert.ToString(pRow(GetTMDInfo.KeyCols)).Trim, _jrnalType, _jrnalSrce, _treference,
            _descriptn, _period, _transDate, _dueDate, _accntCode, _dc, _convCode, _analT0, _analT1, _analT2, _analT3, _analT4, _analT5,
            _analT6, _analT7, _analT8, _analT9, _assetInd, _assetCode, _assetSub, _extDate0, _extDate1, _extDate2, _extDate3, _extDate4,
            _extDesc0, _extDesc1, _extDesc2, _extDesc3, _extDesc4}
        For i As Integer = 0 To SJI.TextColumns.Length - 1
            Dim value As String = If(i < 3, texts(i), Resolve(texts(i), pRow))
            If value.Length > 0 Then line(SJI.TextColumns(i)) = value
        Next
        Dim amounts As String() = {_amount, _otherAmt, _memoAmt, _reportAmt, _cv4Amt, _cv5Amt}
        For i As Integer = 0 To amounts.Length - 1
            line(SJI.AmountColumns(i)) = ToAmount(Resolve(amounts(i), pRow))
        Next
        line("SourceAmount") = line("Amount")
        line("RatioValue") = 1D
        Return line
    End Function

    ''' <summary>
    ''' The value a field gives for a row: the row's value of the column it names, else the field with
    ''' its [column] marks filled from the row.
    ''' </summary>
    Friend Shared Function Resolve(ByVal pField As String, ByVal pRow As DataRow) As String
        If String.IsNullOrEmpty(pField) Then Return String.Empty
        If pRow.Table.Columns.Contains(pField) Then Return Convert.ToString(pRow(pField)).Trim
        If Not pField.Contains("[") Then Return pField
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each column As DataColumn In pRow.Table.Columns
            values(column.ColumnName) = Convert.ToString(pRow(column)).Trim
        Next
        Return pField.DecorateWithDictionary(values)
    End Function

    Friend Shared Function ToAmount(ByVal pText As String) As Decimal
        Dim value As Decimal
        Decimal.TryParse(pText, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, value)
        Return value
    End Function

    ''' <summary>Sums the lines from index pFirst on that differ only in their amounts and source keys.</summary>
    Friend Shared Sub ShrinkLines(ByVal pSJI As SJI, ByVal pFirst As Integer)
        Dim kept As New Dictionary(Of String, DataRow)
        For Each line As DataRow In pSJI.Rows.Cast(Of DataRow).Skip(pFirst).ToList
            Dim key As String = String.Join(ChrW(1), SJI.TextColumns.Where(Function(c) c <> "SourceKey").Select(Function(c) Convert.ToString(line(c))))
            If kept.ContainsKey(key) Then
                For Each column As String In SJI.AmountColumns
                    kept(key)(column) = CDec(kept(key)(column)) + CDec(line(column))
                Next
                pSJI.Rows.Remove(line)
            Else
                kept(key) = line
            End If
        Next
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _tmdCode, _tmlCode)
    End Function

    Friend Shared Function GetTMLInfo(ByVal dr As SafeDataReader) As TMLInfo
        Return New TMLInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyTMLInfo(ByVal pTmdCode As String, ByVal pTmlCode As String) As TMLInfo
        Dim item As New TMLInfo
        item._tmdCode = pTmdCode
        item._tmlCode = pTmlCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _tmdCode = dr.GetString("TMD_CODE").TrimEnd()
        _tmlCode = dr.GetString("TML_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _sourceCondition = dr.GetString("SOURCE_CONDITION").TrimEnd()
        _jrnalType = dr.GetString("JRNAL_TYPE").TrimEnd()
        _jrnalSrce = dr.GetString("JRNAL_SRCE").TrimEnd()
        _treference = dr.GetString("TREFERENCE").TrimEnd()
        _period = dr.GetString("PERIOD").TrimEnd()
        _transDate = dr.GetString("TRANS_DATE").TrimEnd()
        _dueDate = dr.GetString("DUE_DATE").TrimEnd()
        _accntCode = dr.GetString("ACCNT_CODE").TrimEnd()
        _dc = dr.GetString("DC").TrimEnd()
        _amount = dr.GetString("AMOUNT").TrimEnd()
        _otherAmt = dr.GetString("OTHER_AMT").TrimEnd()
        _convCode = dr.GetString("CONV_CODE").TrimEnd()
        _memoAmt = dr.GetString("MEMO_AMT").TrimEnd()
        _reportAmt = dr.GetString("REPORT_AMT").TrimEnd()
        _cv4Amt = dr.GetString("CV4_AMT").TrimEnd()
        _cv5Amt = dr.GetString("CV5_AMT").TrimEnd()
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
        _assetInd = dr.GetString("ASSET_IND").TrimEnd()
        _assetCode = dr.GetString("ASSET_CODE").TrimEnd()
        _assetSub = dr.GetString("ASSET_SUB").TrimEnd()
        _extDate0 = dr.GetString("EXT_DATE0").TrimEnd()
        _extDate1 = dr.GetString("EXT_DATE1").TrimEnd()
        _extDate2 = dr.GetString("EXT_DATE2").TrimEnd()
        _extDate3 = dr.GetString("EXT_DATE3").TrimEnd()
        _extDate4 = dr.GetString("EXT_DATE4").TrimEnd()
        _extDesc0 = dr.GetString("EXT_DESC0").TrimEnd()
        _extDesc1 = dr.GetString("EXT_DESC1").TrimEnd()
        _extDesc2 = dr.GetString("EXT_DESC2").TrimEnd()
        _extDesc3 = dr.GetString("EXT_DESC3").TrimEnd()
        _extDesc4 = dr.GetString("EXT_DESC4").TrimEnd()
        _ratio = dr.GetString("RATIO").TrimEnd()
        _ratioFilter = dr.GetString("RATIO_FILTER").TrimEnd()
        _shrink = dr.GetString("SHRINK").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
    End Sub

End Class

End Namespace
