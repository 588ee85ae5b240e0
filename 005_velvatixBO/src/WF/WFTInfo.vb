Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports FlexCel.XlsAdapter

Namespace WF

''' <summary>
''' A workflow task as the task lists and the forms read it: its step and workflow, whether it is
''' done, and the moves that release or reject it. Important and Tags mark it for its users.
''' </summary>
<Serializable()> _
Public Class WFTInfo
    Inherits ReadOnlyBase(Of WFTInfo)
    Implements IInfo

    Private _taskId As Integer
    Private _wfCode As String = String.Empty
    Private _wfStep As String = String.Empty
    Private _workflowItem As Integer
    Private _descriptn As String = String.Empty
    Private _taskDate As SmartDate
    Private _dueDate As SmartDate
    Private _taskStatus As String = String.Empty
    Private _processedBy As String = String.Empty
    Private _processedDate As SmartDate
    Private _notes As String = String.Empty
    Private _extDate1 As SmartDate
    Private _extDate2 As SmartDate
    Private _extDate3 As SmartDate
    Private _extDate4 As SmartDate
    Private _assignedTo As String = String.Empty
    Private _wloId As String = String.Empty
    Private _requestedBy As String = String.Empty
    Private _important As String = String.Empty
    Private _tags As String = String.Empty

    Public ReadOnly Property TaskId() As Integer
        Get
            Return _taskId
        End Get
    End Property

    Public ReadOnly Property WfCode() As String
        Get
            Return _wfCode
        End Get
    End Property

    Public ReadOnly Property WfStep() As String
        Get
            Return _wfStep
        End Get
    End Property

    Public ReadOnly Property WorkflowItem() As Integer
        Get
            Return _workflowItem
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property TaskDate() As String
        Get
            Return _taskDate.Text
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
    End Property

    Public ReadOnly Property TaskStatus() As String
        Get
            Return _taskStatus
        End Get
    End Property

    Public ReadOnly Property ProcessedBy() As String
        Get
            Return _processedBy
        End Get
    End Property

    Public ReadOnly Property ProcessedDate() As String
        Get
            Return _processedDate.Text
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
    End Property

    Public ReadOnly Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
    End Property

    Public ReadOnly Property AssignedTo() As String
        Get
            Return _assignedTo
        End Get
    End Property

    Public ReadOnly Property WloId() As String
        Get
            Return _wloId
        End Get
    End Property

    Public ReadOnly Property RequestedBy() As String
        Get
            Return _requestedBy
        End Get
    End Property

    Public ReadOnly Property Important() As String
        Get
            Return _important
        End Get
    End Property

    Public ReadOnly Property Tags() As String
        Get
            Return _tags
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _taskId.ToString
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
        WFTInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>A task is done once it is released or rejected.</summary>
    Public ReadOnly Property IsDone() As Boolean
        Get
            Return _taskStatus.Length > 0 AndAlso _taskStatus <> WorkFlow.Pending
        End Get
    End Property

    Public ReadOnly Property WfInfo() As WHDInfo
        Get
            Return WHDInfoList.GetWHDInfo(_wfCode)
        End Get
    End Property

    Public ReadOnly Property WfStepInfo() As WDTInfo
        Get
            Return WDTInfoList.GetWDTInfo(_wfCode, _wfStep)
        End Get
    End Property

    ''' <summary>The business form of the task's document.</summary>
    Public ReadOnly Property PbfCode() As String
        Get
            Return WfInfo.PbfCode
        End Get
    End Property

    Public ReadOnly Property TagList() As List(Of String)
        Get
            Return WorkFlow.SplitCodes(_tags).ToList
        End Get
    End Property

    ''' <summary>
    ''' Whether every release condition of the step holds for the task's document; msg names the
    ''' first that does not.
    ''' </summary>
    Public Function IsReadyForApproval(Optional ByRef msg As String = "") As Boolean
        Dim variables As Dictionary(Of String, Object) = WorkFlow.Variables(PFDInfoList.GetPFDInfo(_workflowItem))
        For Each code As String In WfStepInfo.ReleaseConditions()
            Dim condition As WDEInfo = WDEInfoList.GetWDEInfo(code)
            If Not condition.IsTrue(variables) Then
                msg = String.Format(SatResourceProxy.ResStr("Condition {0} ({1}) does not hold for form {2}"), code, condition.Descriptn, _workflowItem)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>Releases the task: it is closed and its document moves on (see WorkFlow).</summary>
    Public Sub Approve(ByVal pNotes As String)
        WorkFlow.Release(Me, pNotes)
    End Sub

    Public Sub Reject(ByVal pNotes As String)
        WorkFlow.Reject(Me, pNotes)
    End Sub

    ''' <summary>The form actions the step runs when the task is released.</summary>
    Public Function ReleaseActions() As List(Of PFAInfo)
        Return WfInfo.FormActions(WfStepInfo.ReleaseActionCodes())
    End Function

    Public Function RejectActions() As List(Of PFAInfo)
        Return WfInfo.FormActions(WfStepInfo.RejectActionCodes())
    End Function

    ''' <summary>The workbook of the task's document.</summary>
    Public Function GetXlsFile() As XlsFile
        Return PFD.GetPFD(_workflowItem).GetXls()
    End Function

    Public Sub MarkAsImportant()
        _important = "Y"
        Mark("IMPORTANT", _important)
    End Sub

    Public Sub MarkAsUnImportant()
        _important = String.Empty
        Mark("IMPORTANT", _important)
    End Sub

    Public Sub UpdateTags(ByVal pTag As String)
        _tags = String.Join(",", TagList.Union({pTag}))
        Mark("TAGS", _tags)
    End Sub

    Public Sub UpdateUnTags(ByVal pTag As String)
        _tags = String.Join(",", TagList.Where(Function(t) t <> pTag))
        Mark("TAGS", _tags)
    End Sub

    ''' <summary>Stores a mark of the task (its column and value) and drops the cached list.</summary>
    Private Sub Mark(ByVal pColumn As String, ByVal pValue As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = String.Format("UPDATE velvatix_WFT SET {0} = @VALUE WHERE TASK_ID = @TASK_ID", pColumn)
                cm.Parameters.AddWithValue("@VALUE", pValue)
                cm.Parameters.AddWithValue("@TASK_ID", _taskId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WFTInfoList.InvalidateCache()
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _taskId
    End Function

    Friend Shared Function GetWFTInfo(ByVal dr As SafeDataReader) As WFTInfo
        Return New WFTInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Public Shared Function EmptyWFTInfo(ByVal pTaskId As Integer) As WFTInfo
        Dim item As New WFTInfo
        item._taskId = pTaskId
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _taskId = dr.GetInt32("TASK_ID")
        _wfCode = dr.GetString("WF_CODE").TrimEnd()
        _wfStep = dr.GetString("WF_STEP").TrimEnd()
        _workflowItem = dr.GetInt32("WORKFLOW_ITEM")
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _taskDate = New SmartDate(dr.GetDateTime("TASK_DATE"))
        _dueDate = New SmartDate(dr.GetDateTime("DUE_DATE"))
        _taskStatus = dr.GetString("TASK_STATUS").TrimEnd()
        _processedBy = dr.GetString("PROCESSED_BY").TrimEnd()
        _processedDate = New SmartDate(dr.GetDateTime("PROCESSED_DATE"))
        _notes = dr.GetString("NOTES").TrimEnd()
        _extDate1 = New SmartDate(dr.GetDateTime("EXT_DATE1"))
        _extDate2 = New SmartDate(dr.GetDateTime("EXT_DATE2"))
        _extDate3 = New SmartDate(dr.GetDateTime("EXT_DATE3"))
        _extDate4 = New SmartDate(dr.GetDateTime("EXT_DATE4"))
        _assignedTo = dr.GetString("ASSIGNED_TO").TrimEnd()
        _wloId = dr.GetString("WLO_ID").TrimEnd()
        _requestedBy = dr.GetString("REQUESTED_BY").TrimEnd()
        _important = dr.GetString("IMPORTANT").TrimEnd()
        _tags = dr.GetString("TAGS").TrimEnd()
    End Sub

End Class

End Namespace
