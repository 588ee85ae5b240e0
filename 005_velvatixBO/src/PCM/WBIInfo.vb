Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' An item of the work breakdown as the project-cost screens read it: its status, the caption of its
''' level, and its figures (SetValues) as the business definition's queries give them.
''' </summary>
<Serializable()> _
Public Class WBIInfo
    Inherits ReadOnlyBase(Of WBIInfo)
    Implements IInfo

    Private _wbsId As String = String.Empty
    Private _wbsCode As String = String.Empty
    Private _wbsName As String = String.Empty
    Private _wbsStatus As String = String.Empty
    Private _isBdgItem As Boolean
    Private _startDate As SmartDate
    Private _finishDate As SmartDate
    Private _respManager As String = String.Empty
    Private _analW0 As String = String.Empty
    Private _analW1 As String = String.Empty
    Private _analW2 As String = String.Empty
    Private _analW3 As String = String.Empty
    Private _analW4 As String = String.Empty
    Private _analW5 As String = String.Empty
    Private _analW6 As String = String.Empty
    Private _analW7 As String = String.Empty
    Private _analW8 As String = String.Empty
    Private _analW9 As String = String.Empty
    Private _suspend As String = String.Empty
    Private _dag As String = String.Empty
    Private _updated As SmartDate

    Public ReadOnly Property WbsId() As String
        Get
            Return _wbsId
        End Get
    End Property

    Public ReadOnly Property WbsCode() As String
        Get
            Return _wbsCode
        End Get
    End Property

    Public ReadOnly Property WbsName() As String
        Get
            Return _wbsName
        End Get
    End Property

    Public ReadOnly Property WbsStatus() As String
        Get
            Return _wbsStatus
        End Get
    End Property

    Public ReadOnly Property IsBdgItem() As Boolean
        Get
            Return _isBdgItem
        End Get
    End Property

    Public ReadOnly Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
    End Property

    Public ReadOnly Property FinishDate() As String
        Get
            Return _finishDate.Text
        End Get
    End Property

    Public ReadOnly Property RespManager() As String
        Get
            Return _respManager
        End Get
    End Property

    Public ReadOnly Property AnalW0() As String
        Get
            Return _analW0
        End Get
    End Property

    Public ReadOnly Property AnalW1() As String
        Get
            Return _analW1
        End Get
    End Property

    Public ReadOnly Property AnalW2() As String
        Get
            Return _analW2
        End Get
    End Property

    Public ReadOnly Property AnalW3() As String
        Get
            Return _analW3
        End Get
    End Property

    Public ReadOnly Property AnalW4() As String
        Get
            Return _analW4
        End Get
    End Property

    Public ReadOnly Property AnalW5() As String
        Get
            Return _analW5
        End Get
    End Property

    Public ReadOnly Property AnalW6() As String
        Get
            Return _analW6
        End Get
    End Property

    Public ReadOnly Property AnalW7() As String
        Get
            Return _analW7
        End Get
    End Property

    Public ReadOnly Property AnalW8() As String
        Get
            Return _analW8
        End Get
    End Property

    Public ReadOnly Property AnalW9() As String
        Get
            Return _analW9
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _wbsId
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _wbsCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _wbsName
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
        WBIInfoList.InvalidateCache()
    End Sub

#End Region

    Public Enum enuStatus As Byte
        Active = 0
        Locked = 1
        Suspended = 2
    End Enum

    ''' <summary>Suspended when Suspend is Y, else Locked when WbsStatus is Locked, else Active.</summary>
    Public ReadOnly Property Status() As Byte
        Get
            If _suspend = "Y" Then Return enuStatus.Suspended
            If _wbsStatus = WBI.Locked Then Return enuStatus.Locked
            Return enuStatus.Active
        End Get
    End Property

    ''' <summary>The depth of the item in the tree: 0 at the top.</summary>
    Public ReadOnly Property Level() As Integer
        Get
            Return _wbsId.Count(Function(c) c = "."c)
        End Get
    End Property

    ''' <summary>The caption of the item's level (Labels), else "Level" and its number.</summary>
    Public Function GetMyLabel() As String
        Dim key As String = "Level" & Level
        Return If(LabelInfo.HasLabel(key), LabelInfo.GetLabel(key), key)
    End Function

    Private _budget, _commitment, _efc, _vowd, _payment As Decimal

    Public ReadOnly Property Budget() As Decimal
        Get
            Return _budget
        End Get
    End Property

    Public ReadOnly Property Commitment() As Decimal
        Get
            Return _commitment
        End Get
    End Property

    Public ReadOnly Property EFC() As Decimal
        Get
            Return _efc
        End Get
    End Property

    Public ReadOnly Property VOWD() As Decimal
        Get
            Return _vowd
        End Get
    End Property

    Public ReadOnly Property Payment() As Decimal
        Get
            Return _payment
        End Get
    End Property

    ''' <summary>
    ''' Works out the item's figures: each the sum of its Sum By column over the rows of its query in
    ''' the business definition (CMBD), the item's code given to the query parameter the definition
    ''' names; a figure with no query is 0.
    ''' </summary>
    Public Sub SetValues()
        Dim definition As CMBD = CMBD.GetCMBD()
        _budget = Figure(definition.BudgetQD, definition.BudgetSum, definition.Parameter)
        _commitment = Figure(definition.CommitmentQD, definition.CommitmentSum, definition.Parameter)
        _efc = Figure(definition.EfcQD, definition.EfcSum, definition.Parameter)
        _vowd = Figure(definition.VowdQD, definition.VowdSum, definition.Parameter)
        _payment = Figure(definition.PaymentQD, definition.PaymentSum, definition.Parameter)
    End Sub

    Private Function Figure(ByVal pQdId As String, ByVal pSumBy As String, ByVal pParameter As String) As Decimal
        If String.IsNullOrEmpty(pQdId) Then Return 0D
        Dim qd As SQLBuilder.QD = SQLBuilder.QD.GetQD(pQdId)
        If Not String.IsNullOrEmpty(pParameter) Then qd.Parameters(pParameter.Trim("@"c, "["c, "]"c)) = _wbsCode
        Dim rows As DataTable = qd.Extract(String.Empty, pQdId)
        If Not rows.Columns.Contains(pSumBy) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Query {0} has no column {1}"), pQdId, pSumBy)
        Return rows.Rows.Cast(Of DataRow).Sum(Function(r) If(IsDBNull(r(pSumBy)), 0D, Convert.ToDecimal(r(pSumBy))))
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _wbsId
    End Function

    Friend Shared Function GetWBIInfo(ByVal dr As SafeDataReader) As WBIInfo
        Return New WBIInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyWBIInfo(ByVal pWbsId As String) As WBIInfo
        Dim item As New WBIInfo
        item._wbsId = pWbsId
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _wbsId = dr.GetString("WBS_ID").TrimEnd()
        _wbsCode = dr.GetString("WBS_CODE").TrimEnd()
        _wbsName = dr.GetString("WBS_NAME").TrimEnd()
        _wbsStatus = dr.GetString("WBS_STATUS").TrimEnd()
        _isBdgItem = dr.GetString("IS_BDG_ITEM").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        _startDate = New SmartDate(dr.GetDateTime("START_DATE"))
        _finishDate = New SmartDate(dr.GetDateTime("FINISH_DATE"))
        _respManager = dr.GetString("RESP_MANAGER").TrimEnd()
        _analW0 = dr.GetString("ANAL_W0").TrimEnd()
        _analW1 = dr.GetString("ANAL_W1").TrimEnd()
        _analW2 = dr.GetString("ANAL_W2").TrimEnd()
        _analW3 = dr.GetString("ANAL_W3").TrimEnd()
        _analW4 = dr.GetString("ANAL_W4").TrimEnd()
        _analW5 = dr.GetString("ANAL_W5").TrimEnd()
        _analW6 = dr.GetString("ANAL_W6").TrimEnd()
        _analW7 = dr.GetString("ANAL_W7").TrimEnd()
        _analW8 = dr.GetString("ANAL_W8").TrimEnd()
        _analW9 = dr.GetString("ANAL_W9").TrimEnd()
        _suspend = dr.GetString("SUSPEND").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
        _updated = New SmartDate(dr.GetDateTime("UPDATED"))
    End Sub

End Class

End Namespace
