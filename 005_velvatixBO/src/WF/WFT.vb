Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A task of a workflow: the document (WorkflowItem, a PFD's FormDataId) at a step (WfCode, WfStep),
''' the working location that processes it (WloId), who it is assigned to and who submitted the
''' document (RequestedBy); TaskStatus is Pending until it is Released or Rejected by ProcessedBy.
''' TaskId is given by the database. Tasks are opened and closed by WorkFlow.
''' </summary>
<Serializable()> _
Public Class WFT
    Inherits BusinessBase(Of WFT)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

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

    Public Property WfCode() As String
        Get
            Return _wfCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WfCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _wfCode.Equals(value) Then
                _wfCode = value
                PropertyHasChanged("WfCode")
            End If
        End Set
    End Property

    Public Property WfStep() As String
        Get
            Return _wfStep
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WfStep", True)
            If value Is Nothing Then value = String.Empty
            If Not _wfStep.Equals(value) Then
                _wfStep = value
                PropertyHasChanged("WfStep")
            End If
        End Set
    End Property

    Public Property WorkflowItem() As Integer
        Get
            Return _workflowItem
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("WorkflowItem", True)
            If _workflowItem <> value Then
                _workflowItem = value
                PropertyHasChanged("WorkflowItem")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property TaskDate() As String
        Get
            Return _taskDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("TaskDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _taskDate.Text.Equals(value) Then
                _taskDate.Text = value
                PropertyHasChanged("TaskDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DueDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Text.Equals(value) Then
                _dueDate.Text = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property TaskStatus() As String
        Get
            Return _taskStatus
        End Get
        Set(ByVal value As String)
            CanWriteProperty("TaskStatus", True)
            If value Is Nothing Then value = String.Empty
            If Not _taskStatus.Equals(value) Then
                _taskStatus = value
                PropertyHasChanged("TaskStatus")
            End If
        End Set
    End Property

    Public Property ProcessedBy() As String
        Get
            Return _processedBy
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ProcessedBy", True)
            If value Is Nothing Then value = String.Empty
            If Not _processedBy.Equals(value) Then
                _processedBy = value
                PropertyHasChanged("ProcessedBy")
            End If
        End Set
    End Property

    Public Property ProcessedDate() As String
        Get
            Return _processedDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ProcessedDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _processedDate.Text.Equals(value) Then
                _processedDate.Text = value
                PropertyHasChanged("ProcessedDate")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Notes", True)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate1", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate2", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate3", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Text.Equals(value) Then
                _extDate3.Text = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate4", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Text.Equals(value) Then
                _extDate4.Text = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property AssignedTo() As String
        Get
            Return _assignedTo
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AssignedTo", True)
            If value Is Nothing Then value = String.Empty
            If Not _assignedTo.Equals(value) Then
                _assignedTo = value
                PropertyHasChanged("AssignedTo")
            End If
        End Set
    End Property

    Public Property WloId() As String
        Get
            Return _wloId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WloId", True)
            If value Is Nothing Then value = String.Empty
            If Not _wloId.Equals(value) Then
                _wloId = value
                PropertyHasChanged("WloId")
            End If
        End Set
    End Property

    Public Property RequestedBy() As String
        Get
            Return _requestedBy
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RequestedBy", True)
            If value Is Nothing Then value = String.Empty
            If Not _requestedBy.Equals(value) Then
                _requestedBy = value
                PropertyHasChanged("RequestedBy")
            End If
        End Set
    End Property

    Public Property Important() As String
        Get
            Return _important
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Important", True)
            If value Is Nothing Then value = String.Empty
            If Not _important.Equals(value) Then
                _important = value
                PropertyHasChanged("Important")
            End If
        End Set
    End Property

    Public Property Tags() As String
        Get
            Return _tags
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Tags", True)
            If value Is Nothing Then value = String.Empty
            If Not _tags.Equals(value) Then
                _tags = value
                PropertyHasChanged("Tags")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _taskId
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankWFT() As WFT
        Dim item As New WFT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new object; its TaskId is given by the database when it is first saved.</summary>
    Public Shared Function NewWFT(ByVal pTaskId As Integer) As WFT
        Return DataPortal.Create(Of WFT)(New Criteria(pTaskId))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetWFT(ByVal pTaskId As Integer) As WFT
        Return DataPortal.Fetch(Of WFT)(New Criteria(pTaskId))
    End Function

    Public Shared Sub DeleteWFT(ByVal pTaskId As Integer)
        DataPortal.Delete(New Criteria(pTaskId))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As WFT
        Return NewWFT(CInt(Val(ID)))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As WFT
        Return GetWFT(CInt(Val(ID)))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pTaskId As Integer) As Boolean
        Return WFTInfoList.ContainsCode(pTaskId)
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As WFT
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WFT")))
        ApplyEdit()
        Save = MyBase.Save()
        WFTInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy of this object to be inserted when saved: under pTaskId when it is given and not stored,
    ''' else under the number the database gives it.
    ''' </summary>
    Public Function CloneWFT(Optional ByVal pTaskId As Integer = 0) As WFT
        If pTaskId <> 0 AndAlso Exists(pTaskId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WFT"))
        End If
        Dim item As WFT = MyBase.Clone()
        item._taskId = pTaskId
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WFT"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WFTInfoList.GetWFTInfoList()
    End Function

    ''' <summary>The id is the task number.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWFT(CInt(id))
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWFT(CInt(newId))
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pTaskId As Integer)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@TASK_ID", pTaskId)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _taskId = criteria.TaskId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_WFT WHERE DTB = @DTB AND TASK_ID = @TASK_ID"
                AddKeyParameters(cm, _DTB, criteria.TaskId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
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
                        MarkOld()
                    Else
                        _taskId = criteria.TaskId
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WFT_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@TASK_ID", _taskId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@WF_CODE", _wfCode.Trim())
                cm.Parameters.AddWithValue("@WF_STEP", _wfStep.Trim())
                cm.Parameters.AddWithValue("@WORKFLOW_ITEM", _workflowItem)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@TASK_DATE", If(_taskDate.IsEmpty, CObj(DBNull.Value), _taskDate.Date))
                cm.Parameters.AddWithValue("@DUE_DATE", If(_dueDate.IsEmpty, CObj(DBNull.Value), _dueDate.Date))
                cm.Parameters.AddWithValue("@TASK_STATUS", _taskStatus.Trim())
                cm.Parameters.AddWithValue("@PROCESSED_BY", _processedBy.Trim())
                cm.Parameters.AddWithValue("@PROCESSED_DATE", If(_processedDate.IsEmpty, CObj(DBNull.Value), _processedDate.Date))
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE1", If(_extDate1.IsEmpty, CObj(DBNull.Value), _extDate1.Date))
                cm.Parameters.AddWithValue("@EXT_DATE2", If(_extDate2.IsEmpty, CObj(DBNull.Value), _extDate2.Date))
                cm.Parameters.AddWithValue("@EXT_DATE3", If(_extDate3.IsEmpty, CObj(DBNull.Value), _extDate3.Date))
                cm.Parameters.AddWithValue("@EXT_DATE4", If(_extDate4.IsEmpty, CObj(DBNull.Value), _extDate4.Date))
                cm.Parameters.AddWithValue("@ASSIGNED_TO", _assignedTo.Trim())
                cm.Parameters.AddWithValue("@WLO_ID", _wloId.Trim())
                cm.Parameters.AddWithValue("@REQUESTED_BY", _requestedBy.Trim())
                cm.Parameters.AddWithValue("@IMPORTANT", _important.Trim())
                cm.Parameters.AddWithValue("@TAGS", _tags.Trim())
                cm.ExecuteNonQuery()
                _taskId = CInt(cm.Parameters("@TASK_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_taskId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_WFT WHERE DTB = @DTB AND TASK_ID = @TASK_ID"
                AddKeyParameters(cm, _DTB, criteria.TaskId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WFTInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public TaskId As Integer
        Public Sub New(ByVal pTaskId As Integer)
            TaskId = pTaskId
        End Sub
    End Class

#End Region

End Class

End Namespace
