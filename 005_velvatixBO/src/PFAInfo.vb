Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A business form's action as the form screens run it (see PFA): its command and arguments, its
''' follow-up and the marks it leaves on a document.
''' </summary>
<Serializable()> _
Public Class PFAInfo
    Inherits ReadOnlyBase(Of PFAInfo)
    Implements IInfo, IInfoStatus

    Private _pbfCode As String = String.Empty
    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Private _actionCode As String = String.Empty
    Public ReadOnly Property ActionCode() As String
        Get
            Return _actionCode
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _buttonCmd As String = String.Empty
    Public ReadOnly Property ButtonCmd() As String
        Get
            Return _buttonCmd
        End Get
    End Property

    Private _confirmation As String = String.Empty
    Public ReadOnly Property Confirmation() As String
        Get
            Return _confirmation
        End Get
    End Property

    Private _followUpAction As String = String.Empty
    Public ReadOnly Property FollowUpAction() As String
        Get
            Return _followUpAction
        End Get
    End Property

    Private _permissionId As String = String.Empty
    Public ReadOnly Property PermissionId() As String
        Get
            Return _permissionId
        End Get
    End Property

    Private _visibleIn As String = String.Empty
    Public ReadOnly Property VisibleIn() As String
        Get
            Return _visibleIn
        End Get
    End Property

    Private _suspend As String = String.Empty
    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Private _dag As String = String.Empty
    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Private _flag1 As String = String.Empty
    Public ReadOnly Property Flag1() As String
        Get
            Return _flag1
        End Get
    End Property

    Private _flag2 As String = String.Empty
    Public ReadOnly Property Flag2() As String
        Get
            Return _flag2
        End Get
    End Property

    Private _flag3 As String = String.Empty
    Public ReadOnly Property Flag3() As String
        Get
            Return _flag3
        End Get
    End Property

    Private _flag4 As String = String.Empty
    Public ReadOnly Property Flag4() As String
        Get
            Return _flag4
        End Get
    End Property

    Private _flag5 As String = String.Empty
    Public ReadOnly Property Flag5() As String
        Get
            Return _flag5
        End Get
    End Property

    ''' <summary>C (closed) gives 1, S or Y (suspended) 2, anything else 0 (active).</summary>
    Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
        Get
            Select Case _suspend.Trim.ToUpper
                Case "C" : Return BOStatus.Preparing
                Case "S", "Y" : Return BOStatus.Suspended
                Case Else : Return BOStatus.Active
            End Select
        End Get
    End Property

    Public ReadOnly Property IsSuspended() As Boolean
        Get
            Return Status <> BOStatus.Active
        End Get
    End Property

    Public ReadOnly Property NeedConfirmation() As Boolean
        Get
            Return _confirmation.Trim.Length > 0
        End Get
    End Property

    ''' <summary>Whether the form closes once the action has run: its argument closeafterprocessing=Y.</summary>
    Public ReadOnly Property CloseAfterProcessing() As Boolean
        Get
            Dim params As Dictionary(Of String, String) = MyParams()
            Return params.ContainsKey("closeafterprocessing") AndAlso params("closeafterprocessing").Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _actionCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _pbfCode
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
        PFAInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _pbfCode, _actionCode)
    End Function

    Friend Shared Function GetPFAInfo(ByVal dr As SafeDataReader) As PFAInfo
        Return New PFAInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyPFAInfo(ByVal pPbfCode As String, ByVal pActionCode As String) As PFAInfo
        Dim item As New PFAInfo
        item._pbfCode = pPbfCode
        item._actionCode = pActionCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
        _actionCode = dr.GetString("ACTION_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _buttonCmd = dr.GetString("BUTTON_CMD").TrimEnd()
        _confirmation = dr.GetString("CONFIRMATION").TrimEnd()
        _followUpAction = dr.GetString("FOLLOW_UP_ACTION").TrimEnd()
        _permissionId = dr.GetString("PERMISSION_ID").TrimEnd()
        _visibleIn = dr.GetString("VISIBLE_IN").TrimEnd()
        _suspend = dr.GetString("SUSPEND").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
        _flag1 = dr.GetString("FLAG1").TrimEnd()
        _flag2 = dr.GetString("FLAG2").TrimEnd()
        _flag3 = dr.GetString("FLAG3").TrimEnd()
        _flag4 = dr.GetString("FLAG4").TrimEnd()
        _flag5 = dr.GetString("FLAG5").TrimEnd()
    End Sub

    ''' <summary>The command word of ButtonCmd, the part before "?".</summary>
    Public Function MyCommand() As String
        Return Text.RegularExpressions.Regex.Match(_buttonCmd, "^[^?]*").Value.Trim
    End Function

    ''' <summary>The arguments of ButtonCmd as written, the part after "?".</summary>
    Public Function MyArgs() As String
        Return Text.RegularExpressions.Regex.Match(_buttonCmd, "(?<=\?).+").Value.Trim
    End Function

    ''' <summary>The arguments of ButtonCmd by their keys (lower case).</summary>
    Public Function MyParams() As Dictionary(Of String, String)
        Return MyArgs().SplitToParaDic()
    End Function

    ''' <summary>The follow-up action of the same form; Nothing when there is none.</summary>
    Public Function GetFollowUpAction() As PFAInfo
        Dim followUp As PFAInfo = Nothing
        If _followUpAction.Trim.Length > 0 AndAlso PFAInfoList.ContainsCode(_pbfCode, _followUpAction.Trim, followUp) Then Return followUp
        Return Nothing
    End Function

    ''' <summary>The flags this action writes (flag number and value), the empty ones left out.</summary>
    Private Function Marks() As Dictionary(Of Integer, String)
        Dim flags As String() = {_flag1, _flag2, _flag3, _flag4, _flag5}
        Return Enumerable.Range(1, 5).Where(Function(i) flags(i - 1).Trim.Length > 0).ToDictionary(Function(i) i, Function(i) flags(i - 1).Trim)
    End Function

    ''' <summary>
    ''' Marks the document as processed by this action: each of its flags is written to the
    ''' document's flag of that number, and the action goes to the audit log of the document.
    ''' </summary>
    Public Sub MarkingPFD(ByVal pFormDataId As Integer)
        Dim flags As Dictionary(Of Integer, String) = Marks()
        If flags.Count > 0 Then
            Dim document As PFD = PFD.GetPFD(pFormDataId)
            For Each mark In flags
                CallByName(document, "Flag" & mark.Key, CallType.Let, mark.Value)
            Next
            If document.IsDirty Then document.Save()
        End If
        Dim posting As PostingFormInfo = PostingFormInfo.GetPostingFormInfo(New Dictionary(Of String, String) From {
            {"pbformcode", _pbfCode}, {"pfdataid", pFormDataId.ToString}, {"pfaction", _actionCode}})
        ALOG.Log(GetType(PFD).ToString, pFormDataId.ToString, _descriptn, _actionCode, posting)
    End Sub

    ''' <summary>
    ''' Refuses to run the action again on a document that already bears all of its flags.
    ''' </summary>
    Public Sub CheckIfAlreadyProcessed(ByVal pFormDataId As Integer)
        Dim flags As Dictionary(Of Integer, String) = Marks()
        If flags.Count = 0 Then Return
        Dim document As PFD = PFD.GetPFD(pFormDataId)
        If flags.All(Function(mark) CStr(CallByName(document, "Flag" & mark.Key, CallType.Get)).Equals(mark.Value, StringComparison.OrdinalIgnoreCase)) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} has already been processed by {1}"), pFormDataId, _descriptn)
        End If
    End Sub

    ''' <summary>Locks the document: it is shown read-only and actions no longer change it.</summary>
    Public Shared Sub LockPFD(ByVal pFormDataId As Integer)
        PFD.SetLocked(pFormDataId, True)
    End Sub

    Public Shared Sub UnLockPFD(ByVal pFormDataId As Integer)
        PFD.SetLocked(pFormDataId, False)
    End Sub

End Class
