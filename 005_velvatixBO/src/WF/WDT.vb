Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A step of a workflow (WfCode): the working location that processes its tasks (ProcessBy) and the
''' employee they are assigned to (AssignedTo, "&lt;Requester&gt;" for the one who submitted); its branches
''' If1..If9 and Goto1..Goto9 (see WorkFlow); the conditions that must hold before release
''' (ReleaseCondition1..5, WDE codes); the form actions run on release and rejection (PFA codes);
''' the actions and named ranges the form allows at the step (Actions, EditableArea, several codes);
''' the mail profiles (MCD codes) run when a task opens (MailProfile), is released or rejected; the
''' days until a task is due (TimeOut) and further time-outs; IsStarting and IsEnding.
''' </summary>
<Serializable()> _
Public Class WDT
    Inherits BusinessBase(Of WDT)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _wfCode As String = String.Empty
    Private _wfStep As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _processBy As String = String.Empty
    Private _assignedTo As String = String.Empty
    Private _isStarting As Boolean
    Private _isEnding As Boolean
    Private _if1 As String = String.Empty
    Private _if2 As String = String.Empty
    Private _if3 As String = String.Empty
    Private _if4 As String = String.Empty
    Private _if5 As String = String.Empty
    Private _if6 As String = String.Empty
    Private _if7 As String = String.Empty
    Private _if8 As String = String.Empty
    Private _if9 As String = String.Empty
    Private _goto1 As String = String.Empty
    Private _goto2 As String = String.Empty
    Private _goto3 As String = String.Empty
    Private _goto4 As String = String.Empty
    Private _goto5 As String = String.Empty
    Private _goto6 As String = String.Empty
    Private _goto7 As String = String.Empty
    Private _goto8 As String = String.Empty
    Private _goto9 As String = String.Empty
    Private _releaseCondition1 As String = String.Empty
    Private _releaseCondition2 As String = String.Empty
    Private _releaseCondition3 As String = String.Empty
    Private _releaseCondition4 As String = String.Empty
    Private _releaseCondition5 As String = String.Empty
    Private _releaseAction1 As String = String.Empty
    Private _releaseAction2 As String = String.Empty
    Private _releaseAction3 As String = String.Empty
    Private _releaseAction4 As String = String.Empty
    Private _releaseAction5 As String = String.Empty
    Private _rejectAction1 As String = String.Empty
    Private _rejectAction2 As String = String.Empty
    Private _rejectAction3 As String = String.Empty
    Private _rejectAction4 As String = String.Empty
    Private _rejectAction5 As String = String.Empty
    Private _actions As String = String.Empty
    Private _editableArea As String = String.Empty
    Private _mailProfile As String = String.Empty
    Private _approvedMail As String = String.Empty
    Private _rejectedMail As String = String.Empty
    Private _message1 As String = String.Empty
    Private _message2 As String = String.Empty
    Private _message3 As String = String.Empty
    Private _message4 As String = String.Empty
    Private _message5 As String = String.Empty
    Private _timeOut As Integer
    Private _timeOut1 As Integer
    Private _timeOut2 As Integer
    Private _timeOut3 As Integer
    Private _timeOut4 As Integer
    Private _notes As String = String.Empty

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

    Public Property ProcessBy() As String
        Get
            Return _processBy
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ProcessBy", True)
            If value Is Nothing Then value = String.Empty
            If Not _processBy.Equals(value) Then
                _processBy = value
                PropertyHasChanged("ProcessBy")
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

    Public Property IsStarting() As Boolean
        Get
            Return _isStarting
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("IsStarting", True)
            If _isStarting <> value Then
                _isStarting = value
                PropertyHasChanged("IsStarting")
            End If
        End Set
    End Property

    Public Property IsEnding() As Boolean
        Get
            Return _isEnding
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("IsEnding", True)
            If _isEnding <> value Then
                _isEnding = value
                PropertyHasChanged("IsEnding")
            End If
        End Set
    End Property

    Public Property If1() As String
        Get
            Return _if1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If1", True)
            If value Is Nothing Then value = String.Empty
            If Not _if1.Equals(value) Then
                _if1 = value
                PropertyHasChanged("If1")
            End If
        End Set
    End Property

    Public Property If2() As String
        Get
            Return _if2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If2", True)
            If value Is Nothing Then value = String.Empty
            If Not _if2.Equals(value) Then
                _if2 = value
                PropertyHasChanged("If2")
            End If
        End Set
    End Property

    Public Property If3() As String
        Get
            Return _if3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If3", True)
            If value Is Nothing Then value = String.Empty
            If Not _if3.Equals(value) Then
                _if3 = value
                PropertyHasChanged("If3")
            End If
        End Set
    End Property

    Public Property If4() As String
        Get
            Return _if4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If4", True)
            If value Is Nothing Then value = String.Empty
            If Not _if4.Equals(value) Then
                _if4 = value
                PropertyHasChanged("If4")
            End If
        End Set
    End Property

    Public Property If5() As String
        Get
            Return _if5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If5", True)
            If value Is Nothing Then value = String.Empty
            If Not _if5.Equals(value) Then
                _if5 = value
                PropertyHasChanged("If5")
            End If
        End Set
    End Property

    Public Property If6() As String
        Get
            Return _if6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If6", True)
            If value Is Nothing Then value = String.Empty
            If Not _if6.Equals(value) Then
                _if6 = value
                PropertyHasChanged("If6")
            End If
        End Set
    End Property

    Public Property If7() As String
        Get
            Return _if7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If7", True)
            If value Is Nothing Then value = String.Empty
            If Not _if7.Equals(value) Then
                _if7 = value
                PropertyHasChanged("If7")
            End If
        End Set
    End Property

    Public Property If8() As String
        Get
            Return _if8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If8", True)
            If value Is Nothing Then value = String.Empty
            If Not _if8.Equals(value) Then
                _if8 = value
                PropertyHasChanged("If8")
            End If
        End Set
    End Property

    Public Property If9() As String
        Get
            Return _if9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("If9", True)
            If value Is Nothing Then value = String.Empty
            If Not _if9.Equals(value) Then
                _if9 = value
                PropertyHasChanged("If9")
            End If
        End Set
    End Property

    Public Property Goto1() As String
        Get
            Return _goto1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto1", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto1.Equals(value) Then
                _goto1 = value
                PropertyHasChanged("Goto1")
            End If
        End Set
    End Property

    Public Property Goto2() As String
        Get
            Return _goto2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto2", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto2.Equals(value) Then
                _goto2 = value
                PropertyHasChanged("Goto2")
            End If
        End Set
    End Property

    Public Property Goto3() As String
        Get
            Return _goto3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto3", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto3.Equals(value) Then
                _goto3 = value
                PropertyHasChanged("Goto3")
            End If
        End Set
    End Property

    Public Property Goto4() As String
        Get
            Return _goto4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto4", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto4.Equals(value) Then
                _goto4 = value
                PropertyHasChanged("Goto4")
            End If
        End Set
    End Property

    Public Property Goto5() As String
        Get
            Return _goto5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto5", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto5.Equals(value) Then
                _goto5 = value
                PropertyHasChanged("Goto5")
            End If
        End Set
    End Property

    Public Property Goto6() As String
        Get
            Return _goto6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto6", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto6.Equals(value) Then
                _goto6 = value
                PropertyHasChanged("Goto6")
            End If
        End Set
    End Property

    Public Property Goto7() As String
        Get
            Return _goto7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto7", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto7.Equals(value) Then
                _goto7 = value
                PropertyHasChanged("Goto7")
            End If
        End Set
    End Property

    Public Property Goto8() As String
        Get
            Return _goto8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto8", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto8.Equals(value) Then
                _goto8 = value
                PropertyHasChanged("Goto8")
            End If
        End Set
    End Property

    Public Property Goto9() As String
        Get
            Return _goto9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Goto9", True)
            If value Is Nothing Then value = String.Empty
            If Not _goto9.Equals(value) Then
                _goto9 = value
                PropertyHasChanged("Goto9")
            End If
        End Set
    End Property

    Public Property ReleaseCondition1() As String
        Get
            Return _releaseCondition1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseCondition1", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseCondition1.Equals(value) Then
                _releaseCondition1 = value
                PropertyHasChanged("ReleaseCondition1")
            End If
        End Set
    End Property

    Public Property ReleaseCondition2() As String
        Get
            Return _releaseCondition2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseCondition2", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseCondition2.Equals(value) Then
                _releaseCondition2 = value
                PropertyHasChanged("ReleaseCondition2")
            End If
        End Set
    End Property

    Public Property ReleaseCondition3() As String
        Get
            Return _releaseCondition3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseCondition3", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseCondition3.Equals(value) Then
                _releaseCondition3 = value
                PropertyHasChanged("ReleaseCondition3")
            End If
        End Set
    End Property

    Public Property ReleaseCondition4() As String
        Get
            Return _releaseCondition4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseCondition4", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseCondition4.Equals(value) Then
                _releaseCondition4 = value
                PropertyHasChanged("ReleaseCondition4")
            End If
        End Set
    End Property

    Public Property ReleaseCondition5() As String
        Get
            Return _releaseCondition5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseCondition5", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseCondition5.Equals(value) Then
                _releaseCondition5 = value
                PropertyHasChanged("ReleaseCondition5")
            End If
        End Set
    End Property

    Public Property ReleaseAction1() As String
        Get
            Return _releaseAction1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseAction1", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseAction1.Equals(value) Then
                _releaseAction1 = value
                PropertyHasChanged("ReleaseAction1")
            End If
        End Set
    End Property

    Public Property ReleaseAction2() As String
        Get
            Return _releaseAction2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseAction2", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseAction2.Equals(value) Then
                _releaseAction2 = value
                PropertyHasChanged("ReleaseAction2")
            End If
        End Set
    End Property

    Public Property ReleaseAction3() As String
        Get
            Return _releaseAction3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseAction3", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseAction3.Equals(value) Then
                _releaseAction3 = value
                PropertyHasChanged("ReleaseAction3")
            End If
        End Set
    End Property

    Public Property ReleaseAction4() As String
        Get
            Return _releaseAction4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseAction4", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseAction4.Equals(value) Then
                _releaseAction4 = value
                PropertyHasChanged("ReleaseAction4")
            End If
        End Set
    End Property

    Public Property ReleaseAction5() As String
        Get
            Return _releaseAction5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReleaseAction5", True)
            If value Is Nothing Then value = String.Empty
            If Not _releaseAction5.Equals(value) Then
                _releaseAction5 = value
                PropertyHasChanged("ReleaseAction5")
            End If
        End Set
    End Property

    Public Property RejectAction1() As String
        Get
            Return _rejectAction1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectAction1", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectAction1.Equals(value) Then
                _rejectAction1 = value
                PropertyHasChanged("RejectAction1")
            End If
        End Set
    End Property

    Public Property RejectAction2() As String
        Get
            Return _rejectAction2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectAction2", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectAction2.Equals(value) Then
                _rejectAction2 = value
                PropertyHasChanged("RejectAction2")
            End If
        End Set
    End Property

    Public Property RejectAction3() As String
        Get
            Return _rejectAction3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectAction3", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectAction3.Equals(value) Then
                _rejectAction3 = value
                PropertyHasChanged("RejectAction3")
            End If
        End Set
    End Property

    Public Property RejectAction4() As String
        Get
            Return _rejectAction4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectAction4", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectAction4.Equals(value) Then
                _rejectAction4 = value
                PropertyHasChanged("RejectAction4")
            End If
        End Set
    End Property

    Public Property RejectAction5() As String
        Get
            Return _rejectAction5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectAction5", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectAction5.Equals(value) Then
                _rejectAction5 = value
                PropertyHasChanged("RejectAction5")
            End If
        End Set
    End Property

    Public Property Actions() As String
        Get
            Return _actions
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Actions", True)
            If value Is Nothing Then value = String.Empty
            If Not _actions.Equals(value) Then
                _actions = value
                PropertyHasChanged("Actions")
            End If
        End Set
    End Property

    Public Property EditableArea() As String
        Get
            Return _editableArea
        End Get
        Set(ByVal value As String)
            CanWriteProperty("EditableArea", True)
            If value Is Nothing Then value = String.Empty
            If Not _editableArea.Equals(value) Then
                _editableArea = value
                PropertyHasChanged("EditableArea")
            End If
        End Set
    End Property

    Public Property MailProfile() As String
        Get
            Return _mailProfile
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MailProfile", True)
            If value Is Nothing Then value = String.Empty
            If Not _mailProfile.Equals(value) Then
                _mailProfile = value
                PropertyHasChanged("MailProfile")
            End If
        End Set
    End Property

    Public Property ApprovedMail() As String
        Get
            Return _approvedMail
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprovedMail", True)
            If value Is Nothing Then value = String.Empty
            If Not _approvedMail.Equals(value) Then
                _approvedMail = value
                PropertyHasChanged("ApprovedMail")
            End If
        End Set
    End Property

    Public Property RejectedMail() As String
        Get
            Return _rejectedMail
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RejectedMail", True)
            If value Is Nothing Then value = String.Empty
            If Not _rejectedMail.Equals(value) Then
                _rejectedMail = value
                PropertyHasChanged("RejectedMail")
            End If
        End Set
    End Property

    Public Property Message1() As String
        Get
            Return _message1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Message1", True)
            If value Is Nothing Then value = String.Empty
            If Not _message1.Equals(value) Then
                _message1 = value
                PropertyHasChanged("Message1")
            End If
        End Set
    End Property

    Public Property Message2() As String
        Get
            Return _message2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Message2", True)
            If value Is Nothing Then value = String.Empty
            If Not _message2.Equals(value) Then
                _message2 = value
                PropertyHasChanged("Message2")
            End If
        End Set
    End Property

    Public Property Message3() As String
        Get
            Return _message3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Message3", True)
            If value Is Nothing Then value = String.Empty
            If Not _message3.Equals(value) Then
                _message3 = value
                PropertyHasChanged("Message3")
            End If
        End Set
    End Property

    Public Property Message4() As String
        Get
            Return _message4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Message4", True)
            If value Is Nothing Then value = String.Empty
            If Not _message4.Equals(value) Then
                _message4 = value
                PropertyHasChanged("Message4")
            End If
        End Set
    End Property

    Public Property Message5() As String
        Get
            Return _message5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Message5", True)
            If value Is Nothing Then value = String.Empty
            If Not _message5.Equals(value) Then
                _message5 = value
                PropertyHasChanged("Message5")
            End If
        End Set
    End Property

    Public Property TimeOut() As Integer
        Get
            Return _timeOut
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("TimeOut", True)
            If _timeOut <> value Then
                _timeOut = value
                PropertyHasChanged("TimeOut")
            End If
        End Set
    End Property

    Public Property TimeOut1() As Integer
        Get
            Return _timeOut1
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("TimeOut1", True)
            If _timeOut1 <> value Then
                _timeOut1 = value
                PropertyHasChanged("TimeOut1")
            End If
        End Set
    End Property

    Public Property TimeOut2() As Integer
        Get
            Return _timeOut2
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("TimeOut2", True)
            If _timeOut2 <> value Then
                _timeOut2 = value
                PropertyHasChanged("TimeOut2")
            End If
        End Set
    End Property

    Public Property TimeOut3() As Integer
        Get
            Return _timeOut3
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("TimeOut3", True)
            If _timeOut3 <> value Then
                _timeOut3 = value
                PropertyHasChanged("TimeOut3")
            End If
        End Set
    End Property

    Public Property TimeOut4() As Integer
        Get
            Return _timeOut4
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("TimeOut4", True)
            If _timeOut4 <> value Then
                _timeOut4 = value
                PropertyHasChanged("TimeOut4")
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

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _wfCode, _wfStep)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WfCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WfCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WfStep")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WfStep", 20))
        ValidationRules.AddRule(AddressOf WorkflowIsStored, "WfCode")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>A step belongs to a stored workflow.</summary>
    Private Shared Function WorkflowIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If WHDInfoList.ContainsCode(CType(target, WDT)._wfCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Workflow {0} is not defined"), CType(target, WDT)._wfCode)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankWDT() As WDT
        Dim item As New WDT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewWDT(ByVal pWfCode As String, ByVal pWfStep As String) As WDT
        If KeyDuplicated(pWfCode, pWfStep) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WDT"))
        End If
        Return DataPortal.Create(Of WDT)(New Criteria(pWfCode, pWfStep))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetWDT(ByVal pWfCode As String, ByVal pWfStep As String) As WDT
        Return DataPortal.Fetch(Of WDT)(New Criteria(pWfCode, pWfStep))
    End Function

    Public Shared Sub DeleteWDT(ByVal pWfCode As String, ByVal pWfStep As String)
        DataPortal.Delete(New Criteria(pWfCode, pWfStep))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the keys joined by colons.</summary>
    Public Shared Function NewBO(ByVal ID As String) As WDT
        Dim keys As String() = (ID & ":").Split(":"c)
        Return NewWDT(keys(0), keys(1))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As WDT
        Dim keys As String() = (ID & ":").Split(":"c)
        Return GetWDT(keys(0), keys(1))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pWfCode As String, ByVal pWfStep As String) As Boolean
        Return WDTInfoList.ContainsCode(pWfCode, pWfStep)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pWfCode As String, ByVal pWfStep As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_WDT WHERE DTB = @DTB AND WF_CODE = @WF_CODE AND WF_STEP = @WF_STEP"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pWfCode, pWfStep)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As WDT
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WDT")))
        ApplyEdit()
        Save = MyBase.Save()
        WDTInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneWDT(ByVal pWfCode As String, ByVal pWfStep As String) As WDT
        If KeyDuplicated(pWfCode, pWfStep) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WDT"))
        End If
        Dim item As WDT = MyBase.Clone()
        item._wfCode = pWfCode
        item._wfStep = pWfStep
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
        Return "WDT"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WDTInfoList.GetWDTInfoListByWHD(_wfCode)
    End Function

    ''' <summary>The id is the key as ToString writes it (workflow:step); the list is of the steps of its workflow.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = (newId & ":").Split(":"c)
        Return CloneWDT(keys(0), keys(1))
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pWfCode As String, ByVal pWfStep As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@WF_CODE", If(pWfCode, String.Empty).Trim())
        cm.Parameters.AddWithValue("@WF_STEP", If(pWfStep, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _wfCode = criteria.WfCode
        _wfStep = criteria.WfStep
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_WDT WHERE DTB = @DTB AND WF_CODE = @WF_CODE AND WF_STEP = @WF_STEP"
                AddKeyParameters(cm, _DTB, criteria.WfCode, criteria.WfStep)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _wfCode = dr.GetString("WF_CODE").TrimEnd()
                        _wfStep = dr.GetString("WF_STEP").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _processBy = dr.GetString("PROCESS_BY").TrimEnd()
                        _assignedTo = dr.GetString("ASSIGNED_TO").TrimEnd()
                        _isStarting = dr.GetString("IS_STARTING").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _isEnding = dr.GetString("IS_ENDING").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _if1 = dr.GetString("IF1").TrimEnd()
                        _if2 = dr.GetString("IF2").TrimEnd()
                        _if3 = dr.GetString("IF3").TrimEnd()
                        _if4 = dr.GetString("IF4").TrimEnd()
                        _if5 = dr.GetString("IF5").TrimEnd()
                        _if6 = dr.GetString("IF6").TrimEnd()
                        _if7 = dr.GetString("IF7").TrimEnd()
                        _if8 = dr.GetString("IF8").TrimEnd()
                        _if9 = dr.GetString("IF9").TrimEnd()
                        _goto1 = dr.GetString("GOTO1").TrimEnd()
                        _goto2 = dr.GetString("GOTO2").TrimEnd()
                        _goto3 = dr.GetString("GOTO3").TrimEnd()
                        _goto4 = dr.GetString("GOTO4").TrimEnd()
                        _goto5 = dr.GetString("GOTO5").TrimEnd()
                        _goto6 = dr.GetString("GOTO6").TrimEnd()
                        _goto7 = dr.GetString("GOTO7").TrimEnd()
                        _goto8 = dr.GetString("GOTO8").TrimEnd()
                        _goto9 = dr.GetString("GOTO9").TrimEnd()
                        _releaseCondition1 = dr.GetString("RELEASE_CONDITION1").TrimEnd()
                        _releaseCondition2 = dr.GetString("RELEASE_CONDITION2").TrimEnd()
                        _releaseCondition3 = dr.GetString("RELEASE_CONDITION3").TrimEnd()
                        _releaseCondition4 = dr.GetString("RELEASE_CONDITION4").TrimEnd()
                        _releaseCondition5 = dr.GetString("RELEASE_CONDITION5").TrimEnd()
                        _releaseAction1 = dr.GetString("RELEASE_ACTION1").TrimEnd()
                        _releaseAction2 = dr.GetString("RELEASE_ACTION2").TrimEnd()
                        _releaseAction3 = dr.GetString("RELEASE_ACTION3").TrimEnd()
                        _releaseAction4 = dr.GetString("RELEASE_ACTION4").TrimEnd()
                        _releaseAction5 = dr.GetString("RELEASE_ACTION5").TrimEnd()
                        _rejectAction1 = dr.GetString("REJECT_ACTION1").TrimEnd()
                        _rejectAction2 = dr.GetString("REJECT_ACTION2").TrimEnd()
                        _rejectAction3 = dr.GetString("REJECT_ACTION3").TrimEnd()
                        _rejectAction4 = dr.GetString("REJECT_ACTION4").TrimEnd()
                        _rejectAction5 = dr.GetString("REJECT_ACTION5").TrimEnd()
                        _actions = dr.GetString("ACTIONS").TrimEnd()
                        _editableArea = dr.GetString("EDITABLE_AREA").TrimEnd()
                        _mailProfile = dr.GetString("MAIL_PROFILE").TrimEnd()
                        _approvedMail = dr.GetString("APPROVED_MAIL").TrimEnd()
                        _rejectedMail = dr.GetString("REJECTED_MAIL").TrimEnd()
                        _message1 = dr.GetString("MESSAGE1").TrimEnd()
                        _message2 = dr.GetString("MESSAGE2").TrimEnd()
                        _message3 = dr.GetString("MESSAGE3").TrimEnd()
                        _message4 = dr.GetString("MESSAGE4").TrimEnd()
                        _message5 = dr.GetString("MESSAGE5").TrimEnd()
                        _timeOut = dr.GetInt32("TIME_OUT")
                        _timeOut1 = dr.GetInt32("TIME_OUT1")
                        _timeOut2 = dr.GetInt32("TIME_OUT2")
                        _timeOut3 = dr.GetInt32("TIME_OUT3")
                        _timeOut4 = dr.GetInt32("TIME_OUT4")
                        _notes = dr.GetString("NOTES").TrimEnd()
                        MarkOld()
                    Else
                        _wfCode = criteria.WfCode
                        _wfStep = criteria.WfStep
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WDT_InsertUpdate"
                AddKeyParameters(cm, _DTB, _wfCode, _wfStep)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@PROCESS_BY", _processBy.Trim())
                cm.Parameters.AddWithValue("@ASSIGNED_TO", _assignedTo.Trim())
                cm.Parameters.AddWithValue("@IS_STARTING", If(_isStarting, "Y", String.Empty))
                cm.Parameters.AddWithValue("@IS_ENDING", If(_isEnding, "Y", String.Empty))
                cm.Parameters.AddWithValue("@IF1", _if1.Trim())
                cm.Parameters.AddWithValue("@IF2", _if2.Trim())
                cm.Parameters.AddWithValue("@IF3", _if3.Trim())
                cm.Parameters.AddWithValue("@IF4", _if4.Trim())
                cm.Parameters.AddWithValue("@IF5", _if5.Trim())
                cm.Parameters.AddWithValue("@IF6", _if6.Trim())
                cm.Parameters.AddWithValue("@IF7", _if7.Trim())
                cm.Parameters.AddWithValue("@IF8", _if8.Trim())
                cm.Parameters.AddWithValue("@IF9", _if9.Trim())
                cm.Parameters.AddWithValue("@GOTO1", _goto1.Trim())
                cm.Parameters.AddWithValue("@GOTO2", _goto2.Trim())
                cm.Parameters.AddWithValue("@GOTO3", _goto3.Trim())
                cm.Parameters.AddWithValue("@GOTO4", _goto4.Trim())
                cm.Parameters.AddWithValue("@GOTO5", _goto5.Trim())
                cm.Parameters.AddWithValue("@GOTO6", _goto6.Trim())
                cm.Parameters.AddWithValue("@GOTO7", _goto7.Trim())
                cm.Parameters.AddWithValue("@GOTO8", _goto8.Trim())
                cm.Parameters.AddWithValue("@GOTO9", _goto9.Trim())
                cm.Parameters.AddWithValue("@RELEASE_CONDITION1", _releaseCondition1.Trim())
                cm.Parameters.AddWithValue("@RELEASE_CONDITION2", _releaseCondition2.Trim())
                cm.Parameters.AddWithValue("@RELEASE_CONDITION3", _releaseCondition3.Trim())
                cm.Parameters.AddWithValue("@RELEASE_CONDITION4", _releaseCondition4.Trim())
                cm.Parameters.AddWithValue("@RELEASE_CONDITION5", _releaseCondition5.Trim())
                cm.Parameters.AddWithValue("@RELEASE_ACTION1", _releaseAction1.Trim())
                cm.Parameters.AddWithValue("@RELEASE_ACTION2", _releaseAction2.Trim())
                cm.Parameters.AddWithValue("@RELEASE_ACTION3", _releaseAction3.Trim())
                cm.Parameters.AddWithValue("@RELEASE_ACTION4", _releaseAction4.Trim())
                cm.Parameters.AddWithValue("@RELEASE_ACTION5", _releaseAction5.Trim())
                cm.Parameters.AddWithValue("@REJECT_ACTION1", _rejectAction1.Trim())
                cm.Parameters.AddWithValue("@REJECT_ACTION2", _rejectAction2.Trim())
                cm.Parameters.AddWithValue("@REJECT_ACTION3", _rejectAction3.Trim())
                cm.Parameters.AddWithValue("@REJECT_ACTION4", _rejectAction4.Trim())
                cm.Parameters.AddWithValue("@REJECT_ACTION5", _rejectAction5.Trim())
                cm.Parameters.AddWithValue("@ACTIONS", _actions.Trim())
                cm.Parameters.AddWithValue("@EDITABLE_AREA", _editableArea.Trim())
                cm.Parameters.AddWithValue("@MAIL_PROFILE", _mailProfile.Trim())
                cm.Parameters.AddWithValue("@APPROVED_MAIL", _approvedMail.Trim())
                cm.Parameters.AddWithValue("@REJECTED_MAIL", _rejectedMail.Trim())
                cm.Parameters.AddWithValue("@MESSAGE1", _message1.Trim())
                cm.Parameters.AddWithValue("@MESSAGE2", _message2.Trim())
                cm.Parameters.AddWithValue("@MESSAGE3", _message3.Trim())
                cm.Parameters.AddWithValue("@MESSAGE4", _message4.Trim())
                cm.Parameters.AddWithValue("@MESSAGE5", _message5.Trim())
                cm.Parameters.AddWithValue("@TIME_OUT", _timeOut)
                cm.Parameters.AddWithValue("@TIME_OUT1", _timeOut1)
                cm.Parameters.AddWithValue("@TIME_OUT2", _timeOut2)
                cm.Parameters.AddWithValue("@TIME_OUT3", _timeOut3)
                cm.Parameters.AddWithValue("@TIME_OUT4", _timeOut4)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_wfCode, _wfStep))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_WDT WHERE DTB = @DTB AND WF_CODE = @WF_CODE AND WF_STEP = @WF_STEP"
                AddKeyParameters(cm, _DTB, criteria.WfCode, criteria.WfStep)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WDTInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public WfCode As String
        Public WfStep As String
        Public Sub New(ByVal pWfCode As String, ByVal pWfStep As String)
            WfCode = pWfCode
            WfStep = pWfStep
        End Sub
    End Class

#End Region

End Class

End Namespace
