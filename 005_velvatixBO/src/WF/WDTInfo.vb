Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A workflow step as the tasks at it read it: who processes it, where a released or rejected
''' task goes next, what must hold before release, and what the form allows at this step.
''' </summary>
<Serializable()> _
Public Class WDTInfo
    Inherits ReadOnlyBase(Of WDTInfo)
    Implements IInfo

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

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property ProcessBy() As String
        Get
            Return _processBy
        End Get
    End Property

    Public ReadOnly Property AssignedTo() As String
        Get
            Return _assignedTo
        End Get
    End Property

    Public ReadOnly Property IsStarting() As Boolean
        Get
            Return _isStarting
        End Get
    End Property

    Public ReadOnly Property IsEnding() As Boolean
        Get
            Return _isEnding
        End Get
    End Property

    Public ReadOnly Property If1() As String
        Get
            Return _if1
        End Get
    End Property

    Public ReadOnly Property If2() As String
        Get
            Return _if2
        End Get
    End Property

    Public ReadOnly Property If3() As String
        Get
            Return _if3
        End Get
    End Property

    Public ReadOnly Property If4() As String
        Get
            Return _if4
        End Get
    End Property

    Public ReadOnly Property If5() As String
        Get
            Return _if5
        End Get
    End Property

    Public ReadOnly Property If6() As String
        Get
            Return _if6
        End Get
    End Property

    Public ReadOnly Property If7() As String
        Get
            Return _if7
        End Get
    End Property

    Public ReadOnly Property If8() As String
        Get
            Return _if8
        End Get
    End Property

    Public ReadOnly Property If9() As String
        Get
            Return _if9
        End Get
    End Property

    Public ReadOnly Property Goto1() As String
        Get
            Return _goto1
        End Get
    End Property

    Public ReadOnly Property Goto2() As String
        Get
            Return _goto2
        End Get
    End Property

    Public ReadOnly Property Goto3() As String
        Get
            Return _goto3
        End Get
    End Property

    Public ReadOnly Property Goto4() As String
        Get
            Return _goto4
        End Get
    End Property

    Public ReadOnly Property Goto5() As String
        Get
            Return _goto5
        End Get
    End Property

    Public ReadOnly Property Goto6() As String
        Get
            Return _goto6
        End Get
    End Property

    Public ReadOnly Property Goto7() As String
        Get
            Return _goto7
        End Get
    End Property

    Public ReadOnly Property Goto8() As String
        Get
            Return _goto8
        End Get
    End Property

    Public ReadOnly Property Goto9() As String
        Get
            Return _goto9
        End Get
    End Property

    Public ReadOnly Property ReleaseCondition1() As String
        Get
            Return _releaseCondition1
        End Get
    End Property

    Public ReadOnly Property ReleaseCondition2() As String
        Get
            Return _releaseCondition2
        End Get
    End Property

    Public ReadOnly Property ReleaseCondition3() As String
        Get
            Return _releaseCondition3
        End Get
    End Property

    Public ReadOnly Property ReleaseCondition4() As String
        Get
            Return _releaseCondition4
        End Get
    End Property

    Public ReadOnly Property ReleaseCondition5() As String
        Get
            Return _releaseCondition5
        End Get
    End Property

    Public ReadOnly Property ReleaseAction1() As String
        Get
            Return _releaseAction1
        End Get
    End Property

    Public ReadOnly Property ReleaseAction2() As String
        Get
            Return _releaseAction2
        End Get
    End Property

    Public ReadOnly Property ReleaseAction3() As String
        Get
            Return _releaseAction3
        End Get
    End Property

    Public ReadOnly Property ReleaseAction4() As String
        Get
            Return _releaseAction4
        End Get
    End Property

    Public ReadOnly Property ReleaseAction5() As String
        Get
            Return _releaseAction5
        End Get
    End Property

    Public ReadOnly Property RejectAction1() As String
        Get
            Return _rejectAction1
        End Get
    End Property

    Public ReadOnly Property RejectAction2() As String
        Get
            Return _rejectAction2
        End Get
    End Property

    Public ReadOnly Property RejectAction3() As String
        Get
            Return _rejectAction3
        End Get
    End Property

    Public ReadOnly Property RejectAction4() As String
        Get
            Return _rejectAction4
        End Get
    End Property

    Public ReadOnly Property RejectAction5() As String
        Get
            Return _rejectAction5
        End Get
    End Property

    Public ReadOnly Property Actions() As String
        Get
            Return _actions
        End Get
    End Property

    ''' <summary>The named ranges of the form that may be edited at this step ("&lt;ReadOnly&gt;" for none).</summary>
    Public ReadOnly Property EditableArea() As String()
        Get
            Return WorkFlow.SplitCodes(_editableArea)
        End Get
    End Property

    Public ReadOnly Property MailProfile() As String
        Get
            Return _mailProfile
        End Get
    End Property

    Public ReadOnly Property ApprovedMail() As String
        Get
            Return _approvedMail
        End Get
    End Property

    Public ReadOnly Property RejectedMail() As String
        Get
            Return _rejectedMail
        End Get
    End Property

    Public ReadOnly Property Message1() As String
        Get
            Return _message1
        End Get
    End Property

    Public ReadOnly Property Message2() As String
        Get
            Return _message2
        End Get
    End Property

    Public ReadOnly Property Message3() As String
        Get
            Return _message3
        End Get
    End Property

    Public ReadOnly Property Message4() As String
        Get
            Return _message4
        End Get
    End Property

    Public ReadOnly Property Message5() As String
        Get
            Return _message5
        End Get
    End Property

    Public ReadOnly Property TimeOut() As Integer
        Get
            Return _timeOut
        End Get
    End Property

    Public ReadOnly Property TimeOut1() As Integer
        Get
            Return _timeOut1
        End Get
    End Property

    Public ReadOnly Property TimeOut2() As Integer
        Get
            Return _timeOut2
        End Get
    End Property

    Public ReadOnly Property TimeOut3() As Integer
        Get
            Return _timeOut3
        End Get
    End Property

    Public ReadOnly Property TimeOut4() As Integer
        Get
            Return _timeOut4
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _wfStep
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
        WDTInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>The codes of the form actions a user may run at this step.</summary>
    Public Function GetMyActions() As List(Of String)
        Return WorkFlow.SplitCodes(_actions).ToList
    End Function

    ''' <summary>The branches in the order they are tried: each condition with the step it leads to.</summary>
    Friend Function Branches() As List(Of KeyValuePair(Of String, String))
        Dim conditions As String() = {_if1, _if2, _if3, _if4, _if5, _if6, _if7, _if8, _if9}
        Dim targets As String() = {_goto1, _goto2, _goto3, _goto4, _goto5, _goto6, _goto7, _goto8, _goto9}
        Return (From i In Enumerable.Range(0, 9) Where conditions(i).Length > 0
                Select New KeyValuePair(Of String, String)(conditions(i), targets(i))).ToList
    End Function

    ''' <summary>The conditions that must all hold before a task at this step is released.</summary>
    Friend Function ReleaseConditions() As String()
        Return (From c In {_releaseCondition1, _releaseCondition2, _releaseCondition3, _releaseCondition4, _releaseCondition5} Where c.Length > 0).ToArray
    End Function

    Friend Function ReleaseActionCodes() As String()
        Return {_releaseAction1, _releaseAction2, _releaseAction3, _releaseAction4, _releaseAction5}
    End Function

    Friend Function RejectActionCodes() As String()
        Return {_rejectAction1, _rejectAction2, _rejectAction3, _rejectAction4, _rejectAction5}
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _wfCode, _wfStep)
    End Function

    Friend Shared Function GetWDTInfo(ByVal dr As SafeDataReader) As WDTInfo
        Return New WDTInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Public Shared Function EmptyWDTInfo(ByVal pWfCode As String, ByVal pWfStep As String) As WDTInfo
        Dim item As New WDTInfo
        item._wfCode = pWfCode
        item._wfStep = pWfStep
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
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
    End Sub

End Class

End Namespace
