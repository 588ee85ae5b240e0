Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A user command as the screens run it (see CMD): its status, its command word and arguments,
''' its report settings and its log. ToString is "CmdId:CmdSequence"; an entry with no CmdSequence
''' stands for the whole command, whose sub commands run in turn.
''' </summary>
<Serializable()> _
Public Class CMDInfo
    Inherits CommandParametersInfoBase(Of CMDInfo)
    Implements IInfo, IInfoStatus

    Private _cmdId As String = String.Empty
    Public ReadOnly Property CmdId() As String
        Get
            Return _cmdId
        End Get
    End Property

    Private _cmdSequence As String = String.Empty
    Public ReadOnly Property CmdSequence() As String
        Get
            Return _cmdSequence
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _cmdGroup As String = String.Empty
    Public ReadOnly Property CmdGroup() As String
        Get
            Return _cmdGroup
        End Get
    End Property

    Private _cmdContext As String = String.Empty
    Public ReadOnly Property CmdContext() As String
        Get
            Return _cmdContext
        End Get
    End Property

    Private _callingPoint As String = String.Empty
    Public ReadOnly Property CallingPoint() As String
        Get
            Return _callingPoint
        End Get
    End Property

    Private _buttonName As String = String.Empty
    Public ReadOnly Property ButtonName() As String
        Get
            Return _buttonName
        End Get
    End Property

    Private _cmdText As String = String.Empty
    Public ReadOnly Property CmdText() As String
        Get
            Return _cmdText
        End Get
    End Property

    Private _template As String = String.Empty
    Public ReadOnly Property Template() As String
        Get
            Return _template
        End Get
    End Property

    Private _nameRange As String = String.Empty
    Public ReadOnly Property NameRange() As String
        Get
            Return _nameRange
        End Get
    End Property

    Private _reportOutput As String = String.Empty
    Public ReadOnly Property ReportOutput() As String
        Get
            Return _reportOutput
        End Get
    End Property

    Private _refreshAfterRunning As String = String.Empty
    Public ReadOnly Property RefreshAfterRunning() As Boolean
        Get
            Return _refreshAfterRunning = "Y"
        End Get
    End Property

    Private _dbConnection As String = String.Empty
    Public ReadOnly Property DbConnection() As String
        Get
            Return _dbConnection
        End Get
    End Property

    Private _mailProfile As String = String.Empty
    Public ReadOnly Property MailProfile() As String
        Get
            Return _mailProfile
        End Get
    End Property

    Private _notes As String = String.Empty
    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Private _suspend As String = String.Empty
    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    ''' <summary>Whether the report is kept (SaveReport neither empty nor N); ReportOutput says how.</summary>
    Public ReadOnly Property SaveReport() As Boolean
        Get
            Return _reportOutput.Trim.Length > 0 AndAlso Not _reportOutput.Trim.Equals("N", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>C (closed) gives 1, S or Y (suspended) 2, anything else 0 (enabled), as CMDInfoStatus.</summary>
    Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
        Get
            Select Case _suspend.Trim.ToUpper
                Case "C" : Return CMDInfoStatus.Closed
                Case "S", "Y" : Return CMDInfoStatus.Suspended
                Case Else : Return CMDInfoStatus.Enable
            End Select
        End Get
    End Property

    Public ReadOnly Property IsSuspended() As Boolean
        Get
            Return Status <> CMDInfoStatus.Enable
        End Get
    End Property

    ''' <summary>Whether the command is live (neither closed nor suspended): the journal screen lists only these.</summary>
    Public ReadOnly Property CL() As Boolean
        Get
            Return Not IsSuspended
        End Get
    End Property

    ''' <summary>Whether the command has a button of its own (cmd_ButtonName) on the screen's toolbar: it names one.</summary>
    Public ReadOnly Property ShowInToolBarConditionObjAJM() As Boolean
        Get
            Return _buttonName.Trim.Length > 0
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _cmdId
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _cmdSequence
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
            Return _cmdGroup
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return _cmdGroup
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CMDInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _cmdId, _cmdSequence)
    End Function

    Friend Shared Function GetCMDInfo(ByVal dr As SafeDataReader) As CMDInfo
        Return New CMDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyCMDInfo(ByVal pCmdId As String, ByVal pCmdSequence As String) As CMDInfo
        Dim item As New CMDInfo
        item._cmdId = pCmdId
        item._cmdSequence = pCmdSequence
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _cmdId = dr.GetString("CMD_ID").TrimEnd()
        _cmdSequence = dr.GetString("CMD_SEQUENCE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _cmdGroup = dr.GetString("CMD_GROUP").TrimEnd()
        _cmdContext = dr.GetString("CMD_CONTEXT").TrimEnd()
        _callingPoint = dr.GetString("CALLING_POINT").TrimEnd()
        _buttonName = dr.GetString("BUTTON_NAME").TrimEnd()
        _cmdText = dr.GetString("CMD_TEXT").TrimEnd()
        _template = dr.GetString("TEMPLATE").TrimEnd()
        _nameRange = dr.GetString("NAME_RANGE").TrimEnd()
        _reportOutput = dr.GetString("SAVE_REPORT").TrimEnd()
        _refreshAfterRunning = dr.GetString("REFRESH_AFTER_RUNNING").TrimEnd()
        _dbConnection = dr.GetString("DB_CONNECTION").TrimEnd()
        _mailProfile = dr.GetString("MAIL_PROFILE").TrimEnd()
        _notes = dr.GetString("NOTES").TrimEnd()
        _suspend = dr.GetString("SUSPEND").TrimEnd()
        FetchParameters(dr)
    End Sub

    ''' <summary>
    ''' Whether the current user may run the scripts of commands: the permission
    ''' "velvatix.BO.CMD.RunScript" of the user's role.
    ''' </summary>
    Public Shared ReadOnly Property CanRunScript() As Boolean
        Get
            Return UsrMan.Permission.isPermited(GetType(CMD).ToString & ".RunScript")
        End Get
    End Property

    ''' <summary>A command that is not stored: the one a dashboard link or URL runs.</summary>
    Public Shared Function GetDashboardCMDInfo(ByVal pCmdId As String, ByVal pCmdText As String) As CMDInfo
        Dim item As New CMDInfo
        item._cmdId = If(pCmdId, String.Empty)
        item._cmdText = If(pCmdText, String.Empty)
        Return item
    End Function

    ''' <summary>A command that is not stored and runs a script on the application's database.</summary>
    Public Shared Function GetSQLCMDInfo(ByVal pCmd As String) As CMDInfo
        Return GetDashboardCMDInfo(pCmd, pCmd)
    End Function

    ''' <summary>This entry standing for its whole command: the same, with no CmdSequence.</summary>
    Friend Function WholeCommand() As CMDInfo
        Dim item As CMDInfo = DirectCast(MemberwiseClone(), CMDInfo)
        item._cmdSequence = String.Empty
        Return item
    End Function

    ''' <summary>The command word of CmdText, the part before "?": "Amend" of "Amend?Qty=[Qty]".</summary>
    Public Function MyCommand() As String
        Return Text.RegularExpressions.Regex.Match(_cmdText, "^[^?]*").Value.Trim
    End Function

    Public Function GetTemplateName() As String
        Return _template.Trim
    End Function

    ''' <summary>The arguments of CmdText, the part after "?", their keys as written.</summary>
    Private Function Arguments() As Dictionary(Of String, String)
        Return Text.RegularExpressions.Regex.Match(_cmdText, "(?<=\?).+").Value.SplitToParaDic(False)
    End Function

    ''' <summary>
    ''' The arguments of CmdText with each "[Field]" in their values replaced by that field's
    ''' value in pValues (names matched without regard to case); a field pValues lacks stays as
    ''' it is.
    ''' </summary>
    Public Function ParseParams(ByVal pValues As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim result As Dictionary(Of String, String) = Arguments()
        If pValues Is Nothing Then Return result
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each kvp In pValues
            values(kvp.Key) = kvp.Value
        Next
        For Each key As String In result.Keys.ToList
            result(key) = Text.RegularExpressions.Regex.Replace(result(key), "\[([^\[\]]+)\]",
                Function(m) If(values.ContainsKey(m.Groups(1).Value), values(m.Groups(1).Value), m.Value))
        Next
        Return result
    End Function

    ''' <summary>
    ''' The arguments of CmdText as written ("[Field]" kept), with pParams added over them.
    ''' </summary>
    Public Function ParseAndMergeParams(ByVal pParams As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim result As Dictionary(Of String, String) = Arguments()
        If pParams IsNot Nothing Then
            For Each kvp In pParams
                result(kvp.Key) = kvp.Value
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' Hands the command's parameters (its arguments with pParams over them) and its data (a table,
    ''' or a list of objects as rows) to its mail profile (an MCD) to run. Nothing is done when the
    ''' command names no profile; a profile that is not defined is refused.
    ''' </summary>
    Public Sub SendMail(ByVal pParams As Dictionary(Of String, String), Optional ByVal pData As Object = Nothing)
        If String.IsNullOrEmpty(_mailProfile) Then Return
        Dim profile As Mail.MCDInfo = Nothing
        If Not Mail.MCDInfoList.ContainsCode(_mailProfile, profile) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Mail profile {0} is not defined"), _mailProfile)
        End If
        Dim table As DataTable = TryCast(pData, DataTable)
        If table Is Nothing AndAlso TypeOf pData Is IEnumerable AndAlso Not TypeOf pData Is String Then
            table = New ObjectShredder(Of Object)().Shred(CType(pData, IEnumerable).Cast(Of Object), Nothing, Nothing)
        End If
        profile.Run(ParseAndMergeParams(pParams), table)
    End Sub

    Public Sub SendMail_DataTable(ByVal pParams As Dictionary(Of String, String), ByVal pData As DataTable)
        SendMail(pParams, pData)
    End Sub

    Public Sub SendMail_List(ByVal pParams As Dictionary(Of String, String), ByVal pSources As List(Of Object))
        SendMail(pParams, pSources)
    End Sub

    ''' <summary>Writes to the audit log that the command ran, with pMsg (its data or its error).</summary>
    Public Sub Log(ByVal pMsg As String)
        ALOG.Log(GetType(CMD).ToString, ToString, pMsg, MyCommand)
    End Sub

    ''' <summary>The command's log (see Log), newest first.</summary>
    Public Function GetAuditTrail() As DataTable
        Dim table As New DataTable("AuditTrail")
        table.Columns.Add("TimeStamp", GetType(DateTime))
        For Each column In {"Operator", "Workstation", "Activity", "Log"}
            table.Columns.Add(column)
        Next
        For Each entry As ALOGInfo In ALOGInfoList.GetLogForRecord(GetType(CMD).ToString, ToString)
            table.Rows.Add(entry.TimeStamp, entry.Operator, entry.Workstation, entry.Activity, Xml.Linq.XElement.Parse(entry.AuditData).@log)
        Next
        Return table
    End Function

End Class
