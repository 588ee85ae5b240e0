Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports Csla
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context

''' <summary>
''' Runs configured commands, described by BO.CMDInfo records, against a single bound object, a list
''' of objects, a dashboard DataTable or a command string. Each entry point picks a handler from the
''' command word: Update, Amend, Mail, Params, a template-based command, or any other word. A
''' handler that needs user input first opens a CmdParameterDlg named after itself, and DialogClosed
''' later calls the matching _Asked method with the data stored on that dialog and the user's
''' entries. Template output goes through FlexCel to Excel, Word, PDF or a grid, or becomes a
''' DataTable that is passed on by command name to imports, deletes, SQL scripts or other parts
''' through SendCmd. Imports with show=N/0 post directly, and their confirmations go through
''' ConfirmDialog.Confirm1, whose dialog name is dispatched again in DialogClosed; _IFileName
''' carries the last uploaded file from the upload handlers to the after-save delete, rename and
''' attach helpers.
''' </summary>
Public Class cmdUIPart
    Inherits UIPart

    ''' <summary>The file the user uploaded last, kept on the server (import, document upload).</summary>
    Protected _IFileName As String = String.Empty
    ''' <summary>The part's own variables, given to the templates and commands it runs.</summary>
    Protected _partVariables As Dictionary(Of String, String)

    ''' <summary>
    ''' Hook called right after an Update or Amend command has changed the bound object and _uiStage
    ''' has been set to UIAmended. It is empty here so that derived parts can react to the amended
    ''' state.
    ''' </summary>
    Protected Overridable Sub UIAmend()
    End Sub

    ''' <summary>
    ''' create a dialog ask user the parameters for running the command
    ''' </summary>
    ''' <param name="CallFrom">Caller's name so that when user hit <button>OK</button> the dilog created here will let its caller knows which function need to run</param>
    ''' <param name="info">CMDInfo keep track of user's choices </param>
    ''' <param name="params">Static parameters will be diplay and use in running the command 
    ''' (params is a byref variable so that it gets updated by the user's input)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function AskUserDialog(ByVal CallFrom As String, ByVal info As BO.CMDInfo, ByRef params As Dictionary(Of String, String)) As UI.CmdParameterDlg
        ' The dialog is built from the command definition and the starting parameters. The caller
        ' sets data, sources, SourceData or TargetObject on it before Show, so that DialogClosed
        ' can hand that payload back to the matching _Asked method.
        Dim ret = New UI.CmdParameterDlg(info, params)
        ' The name is the routing key. DialogClosed matches it against its Select Case labels, so
        ' a CallFrom value that matches no label falls through to the base class and the command
        ' never runs.
        ret.Name = CallFrom
        ' The user's answer is processed in DialogClosed through this FormClosing handler, not by
        ' the caller, so callers must not rely on the user's entries after Show returns.
        AddHandler ret.FormClosing, AddressOf Me.DialogClosed
        Return ret
    End Function
    ''' <summary>
    ''' Single callback for the dialogs this part opens. Confirmation dialogs are routed by Name to
    ''' the import confirm handlers or the delete handler. Parameter dialogs are routed by Name to
    ''' the _Asked method that continues the command. A result other than OK does nothing, and an
    ''' exception thrown by a routed handler is shown with SendMsg instead of leaving the event.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim cdlg = CType(Sender, ConfirmDialog)
                If cdlg.DialogResult = DialogResult.OK Then
                    ' The "Run" confirmation keeps the parameter dictionary in Tag. Passing True
                    ' skips the confirm key, so the program starts without a second prompt.
                    If cdlg.Name = "Run" Then
                        RunExternalApplication(cdlg.Tag, True)
                    ElseIf cdlg.Name = "TransferIn Confirmation" Then
                        ' Import confirmations carry the anonymous object built by the matching
                        ' Launch method. The _Confirm methods read its fields late-bound, so the
                        ' field names used on both sides must stay the same.
                        TransferIn_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "Journal_Import_Confirmation" Then
                        LaunchJI_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "PO_Import_Confirmation" Then
                        LaunchPOImport_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "Movement_Import_Confirmation" Then
                        LaunchMImport_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "Purchase_Requisition_Import_Confirmation" Then
                        LaunchPRHImport_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "SO_Import_Confirmation" Then
                        LaunchSOImport_Confirm(cdlg.GetAttachedData)
                    ElseIf cdlg.Name = "deleteapi" Then
                        ' The payload is the command args object stored by the delete branch of
                        ' RunURLCommand. TryCast turns an unexpected payload into Nothing, and
                        ' then nothing is deleted.
                        Dim cmdArgs As velvatixCmdArgs = TryCast(cdlg.GetAttachedData, velvatixCmdArgs)
                        If cmdArgs IsNot Nothing Then
                            velvatix.BO.DeleteCmd.Delete(cmdArgs)
                            ' The refresh comes before the acknowledgement message, in the same
                            ' order as the delete path that runs without confirmation.
                            If cmdArgs.TriggerRefresh Then RefreshUIPart()
                            Dim ackMsg = cmdArgs.GetAcknowledmentMsg()
                            If Not String.IsNullOrEmpty(ackMsg) Then SendMsg(ackMsg)
                        End If
                    Else
                        'Runing the CMD after confirmation
                        RouteCommand(cdlg.Name & "_Confirmed")
                    End If
                Else
                    'Do nothing
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is CmdParameterDlg Then
                'With static parameters
                Dim cdlg = CType(Sender, CmdParameterDlg)
                ' Only OK continues. A cancelled parameter dialog drops the command without any
                ' message.
                If cdlg.DialogResult = DialogResult.OK Then
                    ' dic holds the values the user entered in the dialog. It becomes the
                    ' userEntries or UserInputs argument of the handler chosen below.
                    Dim _params = cdlg.dic
                    ' Each label below equals a CallFrom string passed to AskUserDialog somewhere
                    ' in this class, and each case forwards the payload that its caller stored on
                    ' the dialog.
                    Select Case cdlg.Name
                        Case "AskParameters"
                            AskParameters_Asked(cdlg.Info, _params)
                        Case "Validate_UpdateBO"
                            ' Validation needs both the rendered source tables and the object to
                            ' write back to, so both were kept on the dialog.
                            Validate_UpdateBO_Asked(cdlg.Info, cdlg.SourceData, cdlg.TargetObject, _params)
                        Case "RunSingleCommand"
                            'Running command for a single BO with the user input parameters
                            RunSingleCommand_Asked(cdlg.Info, cdlg.data, _params)
                        Case "AmendSingleObject"
                            'Running command for a single BO with the user input parameters
                            AmendSingleObject_Asked(cdlg.Info, cdlg.data, _params)
                        Case "UpdateObjectsWithoutTemplate"
                            UpdateObjectsWithoutTemplate_Asked(cdlg.Info, cdlg.sources, _params)
                        Case "UpdateObjectsWithoutTemplate_Dashboard"
                            ' The dashboard update works from parameters only, so no sources are
                            ' carried.
                            UpdateObjectsWithoutTemplate_Dashboard_Asked(cdlg.Info, _params)
                        Case "RunNonTemplateBasedCommand"
                            RunNonTemplateBasedCommand_Asked(cdlg.Info, cdlg.sources, _params)
                        Case "RunNonTemplateBasedCommand_Dashboard_1"
                            ' This name selects the two-argument overload, which fills bracket
                            ' fields from the user's entries instead of from an object's
                            ' properties.
                            RunNonTemplateBasedCommand_Asked(cdlg.Info, _params)
                        Case "RunTemplateBaseCommand"
                            'Running command for a single BO with the user input parameters
                            RunTemplateBaseCommand_Asked(cdlg.Info, cdlg.SourceData, _params)
                        Case "AmendObjects"
                            'Running command for a single BO with the user input parameters
                            AmendObjects_Asked(cdlg.Info, cdlg.sources, _params)
                        Case "GenerateMailForUIGenPart"
                            GenerateMailForUIGenPart_Asked(cdlg.Info, cdlg.data, _params)
                        Case "GenerateMailForUISheet"
                            GenerateMailForUISheet_Asked(cdlg.Info, cdlg.sources, _params)
                        Case "GenerateMailJournal"
                            ' GenerateMailJournal stored the BO.LA.J object in data, so the cast
                            ' holds on that path. Any failure is reported by the Catch below.
                            GenerateMailJournal_Asked(cdlg.Info, CType(cdlg.data, BO.LA.J), _params)
                        Case "GenerateMailDDB"
                            ' GenerateMailDDB stored the dashboard DataTable in data, so this cast
                            ' matches what was put there.
                            GenerateMailDDB_Asked(cdlg.Info, CType(cdlg.data, DataTable), _params)
                        Case Else
                            ' An unknown parameter-dialog name is left to the base class, which
                            ' may own dialogs of its own.
                            MyBase.DialogClosed(Sender, e)
                    End Select
                Else
                    'do Nothing
                End If
            Else
                ' Senders that are neither confirmation nor parameter dialogs belong to the base
                ' class.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors from any routed handler end up here as a user message, so a failed command
            ' never breaks the form-closing event.
            SendMsg(ex)
        End Try
    End Sub
    Public Sub Process_Start(ByVal pServerFileName As String)
        ' Generated report files are handed to DownloadGateway.Start together with this part. No
        ' local process is started, whatever the method name suggests.
        UI.DownloadGateway.Start(pServerFileName, Me)
    End Sub
    ''' <summary>
    ''' Dispatches a command for one MLine of an M. Update/Amend change the line and mark the part
    ''' amended, Mail goes to the movement mailer, and a templated command receives both the full
    ''' line set and the chosen line as tables. Any other command runs against the line alone.
    ''' </summary>
    Protected Sub RunUserDefinedCommandME(ByVal Info As BO.CMDInfo, ByVal _m As BO.PI.M, ByVal _mline As BO.PI.MLine)
        If (Info.MyCommand).MatchesRegExp("^Update$|^Amend$", True) Then
            AmendSingleObject(Info, _mline)
            ' The stage is set before UIAmend runs, so overrides and a later Validate_UpdateBO
            ' already see UIAmended.
            _uiStage = UI.PartStages.UIAmended
            UIAmend()
        ElseIf Info.MyCommand.MatchesRegExp("^Mail$", True) Then
            GenerateMailMovement(Info, _m, _mline)
        ElseIf Not String.IsNullOrEmpty(Info.Template) Then
            RunTemplateBaseCommandME(Info, _m, _mline)
        Else
            'run other command like, insert, delete, run, email...
            RunSingleCommand(Info, _mline)
        End If
    End Sub
    Private Sub RunTemplateBaseCommandME(Info As CMDInfo, ByVal _m As BO.PI.M, ByVal _mline As BO.PI.MLine)
        ' The first table holds every line of the M, so the template can work with the chosen
        ' line's siblings.
        Dim _dt1 = List2Table.CreateTable(_m.Mlines)
        ' The table is named from the runtime type name through Leaf. The template looks tables up
        ' by TableName, so renaming the class changes the name the template must use.
        _dt1.TableName = _m.GetType.ToString.Leaf
        Dim _ml As New List(Of BO.PI.MLine)
        _ml.Add(_mline)
        ' The second table holds only the chosen line, as a single row.
        Dim _dt2 = List2Table.CreateTable(_ml)
        _dt2.TableName = _mline.GetType.ToString.Leaf
        Dim SourceData As New List(Of DataTable)
        SourceData.Add(_dt1)
        SourceData.Add(_dt2)
        ' The order is fixed: the whole set first, then the chosen line. The template sees the two
        ' tables in that order.
        RunTemplateBaseCommand(Info, SourceData)
    End Sub
    ''' <summary>
    ''' Same dispatch as the M variant, with an extra Delete branch that removes the line from the J
    ''' object in memory. Nothing is saved here.
    ''' </summary>
    Protected Sub RunUserDefinedCommandJE(ByVal Info As BO.CMDInfo, ByVal _journal As BO.LA.J, ByVal _jline As BO.LA.JLine)
        If (Info.MyCommand).MatchesRegExp("^Update$|^Amend$", True) Then
            AmendSingleObject(Info, _jline)
            _uiStage = UI.PartStages.UIAmended
            UIAmend()
        ElseIf (Info.MyCommand).MatchesRegExp("^Delete$", True) Then
            ' The search runs backwards and compares references with Is, so only the very instance
            ' passed in is removed, not an equal copy. It stops after the first hit.
            For ix = _journal.Lines.Count - 1 To 0 Step -1
                If _journal.Lines(ix) Is _jline Then
                    _journal.Lines.RemoveAt(ix)
                    Exit For
                End If
            Next
        ElseIf Info.MyCommand.MatchesRegExp("^Mail$", True) Then
            ' Mail for a line uses the whole J object. GenerateMailJournal ignores the line
            ' itself.
            GenerateMailJournal(Info, _journal, _jline)
        ElseIf Not String.IsNullOrEmpty(Info.Template) Then
            RunTemplateBaseCommandJE(Info, _journal, _jline)
        Else
            'run other command like, insert, delete, run, email...
            RunSingleCommand(Info, _jline)
        End If
    End Sub
    Private Sub RunTemplateBaseCommandJE(Info As CMDInfo, ByVal _journal As BO.LA.J, ByVal _jline As BO.LA.JLine)
        ' The first table holds all lines of the J object; the second holds the chosen line alone.
        Dim _dt1 = List2Table.CreateTable(_journal.Lines)
        _dt1.TableName = _journal.GetType.ToString.Leaf
        Dim _jls As New List(Of BO.LA.JLine)
        _jls.Add(_jline)
        Dim _dt2 = List2Table.CreateTable(_jls)
        _dt2.TableName = _jline.GetType.ToString.Leaf
        Dim SourceData As New List(Of DataTable)
        SourceData.Add(_dt1)
        SourceData.Add(_dt2)
        ' Same two-table order as the M variant: the full set first, then the chosen line.
        RunTemplateBaseCommand(Info, SourceData)
    End Sub
    
    ''' <summary>
    ''' Entry point for a single object. Without a CmdId nothing runs. An empty CmdSequence marks
    ''' Info as a parent, so each sub command returned by CMDInfoList.GetSubCMDInfos runs in the
    ''' order returned. Otherwise Info itself runs.
    ''' </summary>
    Protected Sub RunUserDefinedCommand(ByVal Info As BO.CMDInfo, ByVal data As Object)
        If Info Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Info.CmdId) Then
            Exit Sub
        ElseIf String.IsNullOrEmpty(Info.CmdSequence) Then 'run all subcmd of this cmd
            ' The sub commands are not re-sorted here, unlike the DataTable overload, which orders
            ' them by CmdSequence.
            Dim infos As List(Of CMDInfo) = CMDInfoList.GetSubCMDInfos(Info.CmdId)
            For Each anInfo In infos
                LaunchOne(anInfo, data)
            Next
        Else
            LaunchOne(Info, data)
        End If
    End Sub
    ''' <summary>
    ''' Runs one command definition against one object.
    ''' </summary>
    Private Sub LaunchOne(info As BO.CMDInfo, data As Object)
        ' A Status other than 0 marks a disabled command, which is skipped without any message.
        If info.Status <> 0 Then Exit Sub 'Skip disable command
        ' Update and Amend both set properties on the same object, using the key=value pairs of
        ' CmdText.
        If (info.MyCommand).MatchesRegExp("^Update$|^Amend$", True) Then
            AmendSingleObject(info, data)

            ' An Amend that is flagged to refresh only produces a message, and the part is not
            ' marked amended. Per that message, changed data must be confirmed by the user before
            ' any refresh.
            If info.RefreshAfterRunning AndAlso (info.MyCommand).MatchesRegExp("^Amend$", True) Then
                SendMsg(SatResourceProxy.ResStr("Amend Command should not Refresh form. User must confirm the changing data first"))
            Else
                _uiStage = UI.PartStages.UIAmended
                UIAmend()
            End If
        ElseIf (info.MyCommand).MatchesRegExp("^Mail$", True) Then
            GenerateMailForUIGenPart(info, data)
        ElseIf Not String.IsNullOrEmpty(info.Template) Then
            ' The object is wrapped in a one-item list, so the list overload builds a one-row
            ' table named after CmdContext.
            Dim _data = New List(Of Object)
            _data.Add(data)
            RunTemplateBaseCommand(info, _data)
        Else
            'run other command like, insert, delete, run, email...
            RunSingleCommand(info, data)
        End If
    End Sub
    ''' <summary>
    ''' Ask-or-run pattern used throughout: with NeedToAskUser the dialog opens and DialogClosed
    ''' continues at RunSingleCommand_Asked; otherwise that method runs at once with no user
    ''' entries.
    ''' </summary>
    Private Sub RunSingleCommand(ByVal Info As BO.CMDInfo, ByVal data As Object)
        Dim cmd = Info.MyCommand
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("RunSingleCommand", Info, Nothing)
            ' The object is kept on the dialog so that DialogClosed can pass it back as data.
            cpdlg.data = data
            cpdlg.Show()
        Else
            RunSingleCommand_Asked(Info, data, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Builds the final command text in two passes, runs it, then mails. Example: with CmdText
    ''' "x?P1=[Code]&amp;P2=P2", data.Code = "A7" and userEntries {"P2":"5"}, the text becomes
    ''' "x?P1=A7&amp;P2=5", and "P1=A7&amp;P2=5" is split into the parameters.
    ''' </summary>
    Private Sub RunSingleCommand_Asked(ByVal Info As BO.CMDInfo, ByVal data As Object, ByVal userEntries As Dictionary(Of String, String))
        Dim cmd = Info.MyCommand
        ' Nothing becomes an empty dictionary, so the lookups below and the mail merge need no
        ' null checks.
        If userEntries Is Nothing Then userEntries = New Dictionary(Of String, String)
        Dim txt = Info.CmdText
        'replace bracket field with the value of this object property
        Dim dataProperties = BOFactory.GetPropertyList(data.GetType())
        ' Finds each [Name] placeholder that contains no nested brackets.
        Dim ms = Regex.Matches(txt, "\[[^\[\]]+\]") 'Check if this command has [] in its declaration
        For Each m As Match In ms
            Dim key = Regex.Replace(m.Value, "\[|\]", String.Empty)
            ' An object property wins over a user entry of the same name. A placeholder that
            ' matches neither is left in the text as it is.
            If dataProperties.Contains(key) Then
                txt = txt.Replace(m.Value, data.GetType.GetProperty(key).GetValue(data, Nothing))
            ElseIf userEntries.ContainsKey(key) Then
                txt = txt.Replace(m.Value, userEntries(key))
            End If
        Next m
        ' P10 is listed before P[0-9], so "=P10" is taken as a whole token and not as "=P1"
        ' followed by a stray 0. The lookbehind makes only tokens directly after '=' count.
        Dim ms1 = Regex.Matches(txt, "(?<=\=)[Pp]10|(?<=\=)[Pp][0-9]")
        For Each mm As Match In ms1
            Dim x As String = mm.Value
            If userEntries.ContainsKey(x) Then
                ' The exact-case key is tried first. Every "=token" occurrence in the text is
                ' replaced at once.
                txt = txt.Replace("=" & x, "=" & userEntries(x))
            ElseIf userEntries.ContainsKey(x.ToUpper) Then 'P1 => p1 => P1
                ' A lower-case p1 in the text falls back to the upper-case key P1.
                txt = txt.Replace("=" & x, "=" & userEntries(x.ToUpper))
            End If
        Next mm

        ' Everything after the first '?' is handed to SplitToParaDic. A text without '?' gives an
        ' empty match.
        Dim Params As Dictionary(Of String, String) = Regex.Match(txt, "(?<=\?).+").Value.SplitToParaDic
        ' MyCommand, not the text, decides whether this runs a report, an external program or a
        ' drill-down, or is sent to another part.
        RunCommand(cmd, Params)

        ' The mail step runs after the command and receives the same user entries.
        SendMail_SingleObject(Info, data, userEntries)
    End Sub
    ''' <summary>
    ''' Ask-or-run entry for setting properties on one object from CmdText.
    ''' </summary>
    Private Sub AmendSingleObject(ByVal Info As BO.CMDInfo, ByVal data As Object)
        Dim pFlds As Dictionary(Of String, String) = Regex.Match(Info.CmdText, "(?<=\?).+").Value.SplitToParaDic
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("AmendSingleObject", Info, Nothing)
            cpdlg.data = data
            cpdlg.Show()
        Else
            AmendSingleObject_Asked(Info, data, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Each key=value after '?' sets property Key on data. If the value names a user entry, that
    ''' entry's value is used; otherwise the literal value is used. Example:
    ''' "?Status=P1&amp;Note=done" with {"P1":"C"} sets Status to "C" and Note to "done".
    ''' </summary>
    Private Sub AmendSingleObject_Asked(ByVal Info As BO.CMDInfo, ByVal data As Object, ByVal UserInputs As Dictionary(Of String, String))
        Dim pFlds As Dictionary(Of String, String) = Regex.Match(Info.CmdText, "(?<=\?).+").Value.SplitToParaDic
        If UserInputs Is Nothing Then UserInputs = New Dictionary(Of String, String)
        For Each pfld As KeyValuePair(Of String, String) In pFlds
            If UserInputs IsNot Nothing AndAlso UserInputs.ContainsKey(pfld.Value) Then
                UpdateCmd.UpdateObj(data, pfld.Key, UserInputs(pfld.Value))
            Else
                UpdateCmd.UpdateObj(data, pfld.Key, pfld.Value)
            End If
        Next
        ' The amended object is mailed with the same inputs when the command has a mail profile.
        SendMail_SingleObject(Info, data, UserInputs)
    End Sub
    ''' <summary>
    ''' Sends mail only when the command's MailProfile code exists in MCDInfoList. Lists go with
    ''' their data; a single object is flattened into a dictionary. Errors are only logged, so a
    ''' failed mail does not undo or stop the command before it.
    ''' </summary>
    Private Sub SendMail_SingleObject(ByVal Info As BO.CMDInfo, ByVal data As Object, ByVal UserInputs As Dictionary(Of String, String))
        Try
            Dim mcd As BO.Mail.MCDInfo = Nothing
            If (BO.Mail.MCDInfoList.ContainsCode(Info.MailProfile, mcd)) Then
                ' An enumerable is handed over as it is, together with the user inputs.
                If TypeOf data Is IEnumerable Then 'send the list with the data
                    Info.SendMail(UserInputs, data)
                Else 'not a list, try convert to dictionary
                    Dim p = New Dictionary(Of String, String)
                    ' User inputs are copied first so that they take precedence over object
                    ' properties.
                    If UserInputs IsNot Nothing Then
                        For Each kvp In UserInputs
                            p.Add(kvp.Key, kvp.Value)
                        Next
                    End If
                    Dim _p = BO.BOFactory.Obj2Dictionary(data)
                    For Each kvp In _p
                        ' Object properties fill only the keys the user did not supply. Example:
                        ' input {"Code":"X"} and an object with Code="A7" and Qty=3 give
                        ' {"Code":"X","Qty":...}, with Qty converted by Obj2Dictionary.
                        If Not p.ContainsKey(kvp.Key) Then p.Add(kvp.Key, kvp.Value)
                    Next
                    Info.SendMail(p)

                End If
            End If
        Catch ex As Exception
            ' Only logged. The user sees no mail error.
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' List entry point, with the same parent/sub-command rules as the single-object overload.
    ''' </summary>
    Protected Sub RunUserDefinedCommand(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object))
        If Info Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Info.CmdId) Then
            Exit Sub
        ElseIf String.IsNullOrEmpty(Info.CmdSequence) Then 'run all subcmd of this cmd
            Dim infos As List(Of CMDInfo) = CMDInfoList.GetSubCMDInfos(Info.CmdId)
            For Each anInfo In infos
                LaunchOne(anInfo, sources)
            Next
        Else
            LaunchOne(Info, sources)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the single-object dispatch, Update and Amend differ here. Update builds a table that
    ''' is passed on as command input; Amend sets properties on every source in place.
    ''' </summary>
    Private Sub LaunchOne(info As BO.CMDInfo, sources As List(Of Object))
        ' A Status other than 0 skips a disabled command.
        If info.Status <> 0 Then Exit Sub 'Skip disable command
        If (info.MyCommand).MatchesRegExp("^Update$", True) Then
            UpdateObjectsWithoutTemplate(info, sources)
        ElseIf (info.MyCommand).MatchesRegExp("^Amend$", True) Then
            AmendObjects(info, sources)
        ElseIf (info.MyCommand).MatchesRegExp("^Mail$", True) Then
            GenerateMailForUISheet(info, sources)
        ElseIf Not String.IsNullOrEmpty(info.Template) Then 'call this command with running as is
            RunTemplateBaseCommand(info, sources)
        Else 'run other command like, insert, delete, run, email...
            RunNonTemplateBasedCommand(info, sources)
        End If
    End Sub
    ''' <summary>
    ''' Ask-or-run entry. The sources are kept on the dialog for DialogClosed.
    ''' </summary>
    Private Sub UpdateObjectsWithoutTemplate(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object))
        Dim cmd = Info.MyCommand
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("UpdateObjectsWithoutTemplate", Info, Nothing)
            cpdlg.sources = sources
            cpdlg.Show()
        Else
            UpdateObjectsWithoutTemplate_Asked(Info, sources, Nothing)
        End If
    End Sub
    'This Command require a datatable
    Private Sub UpdateObjectsWithoutTemplate_Asked(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object), ByVal userEntries As Dictionary(Of String, String))
        ' Builds one string-typed row per source from the command's parameters and passes the
        ' table on. A bracketed value becomes a column read from that property of each source; a
        ' value containing P0–P10 becomes a constant column with user entries substituted; any
        ' other value becomes a constant column. Example: {Code:[Code], Qty:P1, Type:X} with P1=5
        ' gives Code per source, Qty=5 and Type=X.
        If userEntries Is Nothing Then userEntries = New Dictionary(Of String, String)
        Dim cmd = Info.MyCommand
        Dim _tbl As New DataTable()
        ' The table is named after the last segment of CmdContext, which is the name the receiving
        ' import or screen sees.
        _tbl.TableName = Info.CmdContext.Leaf
        ' These are the command's own parameters; no outside dictionary is merged in.
        Dim ps = Info.ParseAndMergeParams(Nothing)
        'Save the field name
        Dim Columns As New Dictionary(Of String, String)()
        For Each p As KeyValuePair(Of String, String) In ps
            If p.Value.MatchesRegExp("\[[^\[\]]+\]", True) Then
                Dim key = Regex.Replace(p.Value, "\[|\]", String.Empty)
                Dim col = New DataColumn(p.Key, GetType(String))
                _tbl.Columns.Add(col)
                ' Maps the new column to the source property it reads, as in Code → Code for
                ' "[Code]".
                Columns.Add(col.ColumnName, key)
            ElseIf p.Value.MatchesRegExp("P10|P[0-9]", True) Then
                Dim ms1 = Regex.Matches(p.Value, "P10|P[0-9]")
                Dim col = New DataColumn(p.Key, GetType(String))
                Dim defaultValue = p.Value
                For Each m As Match In ms1
                    ' Tokens are looked up in upper case. A token with no entry stays in the
                    ' default as literal text.
                    If userEntries.ContainsKey(m.Value.ToUpper) Then defaultValue = defaultValue.Replace(m.Value.ToUpper, userEntries(m.Value.ToUpper)).Trim
                Next m
                col.DefaultValue = defaultValue
                _tbl.Columns.Add(col)
            Else
                Dim col = New DataColumn(p.Key, GetType(String))
                col.DefaultValue = p.Value
                _tbl.Columns.Add(col)
            End If
        Next p

        ' Pairs of column name and index; the index is used to set the row cell.
        Dim cm = _tbl.MyColumns
        For Each source In sources
            Try
                Dim myrow As DataRow
                myrow = _tbl.NewRow
                For Each kvp As KeyValuePair(Of String, Integer) In cm
                    If Columns.ContainsKey(kvp.Key) Then
                        Dim fromField = Columns(kvp.Key)
                        ' A late-bound property read on each source. A missing property throws,
                        ' and the row is dropped.
                        Dim fromValue As String = CStr(CallByName(source, fromField, CallType.Get))
                        myrow(kvp.Value) = fromValue
                    End If
                Next
                ' The row is added only after all mapped properties were read. A source that
                ' throws yields no row at all.
                _tbl.Rows.Add(myrow)
            Catch ex As Exception
                'Just loosely map the field without forcing error. 
            End Try
        Next
        'Running this datatable through Lanletec code
        LaunchLanletecCommand(Info, _tbl, userEntries)
    End Sub
    ''' <summary>
    ''' Ask-or-run entry for a non-template command over a list. The sources are kept on the dialog.
    ''' </summary>
    Private Sub RunNonTemplateBasedCommand(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object))
        Dim cmd = Info.MyCommand
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("RunNonTemplateBasedCommand", Info, Nothing)
            cpdlg.sources = sources
            cpdlg.Show()
        Else
            RunNonTemplateBasedCommand_Asked(Info, sources, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Like the single-object version, except that bracket fields come only from the first source
    ''' and fall back to nothing. P tokens come from user entries, and no mail is sent afterwards.
    ''' </summary>
    Private Sub RunNonTemplateBasedCommand_Asked(ByVal Info As BO.CMDInfo, ByVal data As List(Of Object), userEntries As Dictionary(Of String, String))
        Dim cmd = Info.MyCommand
        If userEntries Is Nothing Then userEntries = New Dictionary(Of String, String)
        Dim txt = Info.CmdText
        'replace bracket field with the value of this object property
        If data.Count > 0 Then
            ' The first source's type and values fill the brackets. An empty list leaves the
            ' brackets untouched.
            Dim dataProperties = BOFactory.GetPropertyList(data(0).GetType())
            Dim ms = Regex.Matches(txt, "\[[^\[\]]+\]") 'Check if this command has [] in its declaration
            For Each m As Match In ms
                Dim key = Regex.Replace(m.Value, "\[|\]", String.Empty)
                If dataProperties.Contains(key) Then
                    txt = txt.Replace(m.Value, data(0).GetType.GetProperty(key).GetValue(data(0), Nothing))
                End If
            Next m
        End If
        ' Same P0–P10 substitution as in the single-object path; P10 comes first so it is not read
        ' as P1.
        Dim ms1 = Regex.Matches(txt, "(?<=\=)[Pp]10|(?<=\=)[Pp][0-9]")
        For Each mm As Match In ms1
            Dim x As String = mm.Value
            If userEntries.ContainsKey(x) Then
                txt = txt.Replace("=" & x, "=" & userEntries(x))
            ElseIf userEntries.ContainsKey(x.ToUpper) Then 'P1 => p1 => P1
                txt = txt.Replace("=" & x, "=" & userEntries(x.ToUpper))
            End If
        Next mm

        ' Parameters are whatever follows the first '?' after substitution.
        Dim Params As Dictionary(Of String, String) = Regex.Match(txt, "(?<=\?).+").Value.SplitToParaDic
        RunCommand(cmd, Params)

    End Sub

    ''' <summary>
    ''' Ask-or-run entry for amending every source.
    ''' </summary>
    Private Sub AmendObjects(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object))
        Dim pFlds As Dictionary(Of String, String) = Regex.Match(Info.CmdText, "(?<=\?).+").Value.SplitToParaDic
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("AmendObjects", Info, Nothing)
            cpdlg.sources = sources
            cpdlg.Show()
        Else
            AmendObjects_Asked(Info, sources, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Each key=value pair is applied to the whole list through UpdateCmd.Update, one call per
    ''' field. A value naming a user entry is replaced by that entry.
    ''' </summary>
    Private Sub AmendObjects_Asked(ByVal Info As BO.CMDInfo, ByVal sources As List(Of Object), ByVal userEntries As Dictionary(Of String, String))
        Dim pFlds As Dictionary(Of String, String) = Regex.Match(Info.CmdText, "(?<=\?).+").Value.SplitToParaDic
        If userEntries Is Nothing Then userEntries = New Dictionary(Of String, String)
        For Each pfld As KeyValuePair(Of String, String) In pFlds
            If userEntries IsNot Nothing AndAlso userEntries.ContainsKey(pfld.Value) Then
                UpdateCmd.Update(sources, pfld.Key, userEntries(pfld.Value))
            Else
                UpdateCmd.Update(sources, pfld.Key, pfld.Value)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turns the objects into one table, named after the last segment of CmdContext, and continues
    ''' with the table overload.
    ''' </summary>
    Protected Sub RunTemplateBaseCommand(ByVal Info As BO.CMDInfo, ByVal data As List(Of Object), Optional ByVal params As Dictionary(Of String, String) = Nothing)
        'If have template,(It means Save in xls file, {Print in RO}, view in dataGrid...
        Dim dt1 = List2Table.CreateTable(data)
        dt1.TableName = Info.CmdContext.Leaf
        Dim SourceData As New List(Of DataTable)
        SourceData.Add(dt1)
        RunTemplateBaseCommand(Info, SourceData, params)
    End Sub
    Protected Sub RunTemplateBaseCommand(ByVal Info As BO.CMDInfo, ByVal SourceData As List(Of DataTable), _
                Optional ByVal params As Dictionary(Of String, String) = Nothing, Optional ByVal nonDialog As Boolean = False)
        ' When asking, SourceData is stored on the dialog and the params passed here seed the
        ' dialog; DialogClosed continues at RunTemplateBaseCommand_Asked.
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("RunTemplateBaseCommand", Info, params)
            cpdlg.SourceData = SourceData
            If nonDialog Then
                cpdlg.Show()
            Else
                cpdlg.Show()
            End If
        Else
            RunTemplateBaseCommand_Asked(Info, SourceData, params)
        End If
    End Sub
    ''' <summary>
    ''' With SaveReport, the template is rendered in memory and the workbook is routed by
    ''' ReportOutput. Otherwise FlexcelTransformer turns the data into one table, which is previewed
    ''' when CmdText is empty or else passed on as command input.
    ''' </summary>
    Protected Sub RunTemplateBaseCommand_Asked(ByVal Info As BO.CMDInfo, ByVal SourceData As List(Of DataTable), ByVal UserInputs As Dictionary(Of String, String))
        Dim _templateID = Info.GetTemplateName
        If UserInputs Is Nothing Then UserInputs = New Dictionary(Of String, String)
        If Info.SaveReport Then
            Dim _xls As XlsFile = Nothing
            ' _xls is filled by reference with the rendered workbook.
            FlexelReporter.CreateReportInMemory(_xls, SourceData, _templateID, UserInputs)

            ' The output code is lower-cased, so "Excel" and "excel" match alike. "x" and "y" also
            ' select Excel.
            Select Case Info.ReportOutput.ToLower
                Case "xl", "xls", "excel", "x", "y"
                    Dim FileName = FlexcelRepository.GetReportFileName(_templateID)
                    With _xls
                        .AllowOverwritingFiles = True
                        ' With overwriting allowed, a report with the same template name replaces
                        ' the previous file. FlexCel picks the format from the file name.
                        .Save(FileName, TFileFormats.Automatic)
                    End With
                    Process_Start(FileName)
                Case "doc", "word", "w"
                    ' The Word output is rendered again from SourceData by RtfReporter; the
                    ' in-memory workbook is not used.
                    Dim FileName = RtfReporter.CreateReport(SourceData, _templateID, UserInputs)
                    Process_Start(FileName)
                Case "pdf", "p"
                    ' The PDF name carries a timestamp. An existing file of that name is deleted
                    ' so the export writes a fresh one.
                    Dim FileName = FlexcelRepository.GetReportPdfFileNameWithTimeStamp(_templateID)
                    If My.Computer.FileSystem.FileExists(FileName) Then
                        My.Computer.FileSystem.DeleteFile(FileName)
                    End If
                    ' SaveAsPfd also starts the download.
                    SaveAsPfd(_xls, FileName)

                Case Else
                    'The default action after saving report in memory is creating datagrid view.
                    SendCmd("DGUI", _xls)
            End Select
        Else 'the dfault is creating report in memory and pass thois result to the next stage
            ' Transform receives the template, the command's NameRange and the user inputs, and
            ' returns the table that is previewed or passed on.
            Dim _translatedData = FlexcelTransformer.Transform(SourceData, _templateID, Info.NameRange, UserInputs)

            ' An empty CmdText means no command follows the template, so the table is only
            ' previewed.
            If String.IsNullOrEmpty(Info.CmdText) Then

                Dim dlg = New PreviewList(_translatedData)
                dlg.Show()
            Else
                'Running the pharse command which need to be launch after the template.
                'Running this datatable through Lanletec code
                LaunchLanletecCommand(Info, _translatedData, UserInputs)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes a DataTable produced by a command to the handler chosen by MyCommand. Most branches
    ''' log the table as XML through info.Log and open another part by shortcut with SendCmd, using
    ''' RefreshUICallBack when RefreshAfterRunning is set and the caller's ClosingHandler otherwise.
    ''' </summary>
    Private Sub LaunchLanletecCommand(ByVal info As CMDInfo, ByVal obj As DataTable, _
                        Optional ByVal params As Dictionary(Of String, String) = Nothing, Optional ClosingHandler As Form.FormClosingEventHandler = Nothing)
        Dim cmd As String = info.MyCommand
        Dim txt As String = info.CmdText
        ' The parameters from the command's own text, before they are mapped to caller values.
        Dim Params1 = Regex.Match(txt, "(?<=\?).+").Value.SplitToParaDic
        Dim cmdParams = New Dictionary(Of String, String)
        ' cmdParams stays empty when params is Nothing, so in that case none of the command-text
        ' parameters reach the branches below.
        If params IsNot Nothing Then
            For Each p In Params1
                ' Strips one leading '[' and one trailing ']', so "[Qty]" is looked up as "Qty"
                ' while "P1" is looked up as is. A value that matches no caller key is kept
                ' literally.
                Dim pname = Regex.Replace(p.Value, "^\[|\]$", String.Empty)
                If params.ContainsKey(pname) Then
                    cmdParams.Add(p.Key, params(pname))
                Else
                    cmdParams.Add(p.Key, p.Value)
                End If
            Next
        End If

        ' payroll and EPI both open the EPI part in a dialog with the table.
        If (cmd).MatchesRegExp("^payroll$|^EPI$", True) Then
            info.Log(OBJ2XML.DoConvert(obj).ToString)
            If info.RefreshAfterRunning Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "EPI", ._bo = obj, ._window = "Dialog"}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "EPI", ._bo = obj, ._window = "Dialog"}, ClosingHandler)
            End If
        ElseIf (cmd).MatchesRegExp("^ji$", True) Then
            info.Log(OBJ2XML.DoConvert(obj).ToString)
            If info.RefreshAfterRunning Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "JIUI", ._bo = obj, ._window = "Dialog"}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "JIUI", ._bo = obj, ._window = "Dialog"}, ClosingHandler)
            End If
        ElseIf (cmd).MatchesRegExp("^arji$", True) Then
            info.Log(OBJ2XML.DoConvert(obj).ToString)
            If info.RefreshAfterRunning Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "ARJIUI", ._bo = obj, ._window = "Dialog"}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "ARJIUI", ._bo = obj, ._window = "Dialog"}, ClosingHandler)
            End If
        ElseIf (cmd).MatchesRegExp("^mi$", True) Then
            Dim RefreshAfterRunning = info.RefreshAfterRunning
            info.Log(OBJ2XML.DoConvert(obj).ToString)
            ' mi goes straight to LaunchMImport with cmdParams, so show, hold and pfconfirmation
            ' come from the command text.
            LaunchMImport(obj, RefreshAfterRunning, cmdParams)
        ElseIf (cmd).MatchesRegExp("^import$|^transferin$|^update$", True) Then
            ' import, transferin and update all go through RunTransferIn, which chooses between
            ' UTE, a direct import and the TIUI screen.
            RunTransferIn(cmdParams, obj, info, ClosingHandler)
        ElseIf (cmd).MatchesRegExp("^delete$", True) Then
            ' Delete works from CmdContext and the mapped parameters; the table itself is not
            ' used.
            DeleteCmd.Delete(info.CmdContext, cmdParams)
            If info.RefreshAfterRunning Then RefreshUIPart()
        ElseIf (cmd).MatchesRegExp("^script$|^sql$", True) Then
            'Running SQL script
            RunSqlScript(info, obj)
            ' The script mail uses the original params, not the mapped cmdParams, together with
            ' the table.
            info.SendMail_DataTable(params, obj)
            If (info.RefreshAfterRunning) Then Me.RefreshUIPart()
        Else
            ' Any other command is sent on by name. An "id" parameter becomes the ID, and the
            ' table and parameters travel as data.
            Dim id As String = String.Empty
            If cmdParams.ContainsKey("id") Then id = cmdParams("id")
            info.Log(id.ToString)
            If (info.RefreshAfterRunning) Then
                SendCmd(New velvatixCmdArgs With {._shortCut = cmd, ._ID = id, ._bo = obj, ._RelatedData = cmdParams}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = cmd, ._ID = id, ._bo = obj, ._RelatedData = cmdParams}, ClosingHandler)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Dashboard entry point. The sub commands of a parent are sorted by CmdSequence, highest
    ''' first, before they run. An exception shows an error and logs it, which also stops the
    ''' remaining sub commands.
    ''' </summary>
    Protected Sub RunUserDefinedCommand(ByVal Info As BO.CMDInfo, ByVal params As Dictionary(Of String, String), ByVal data As DataTable, Optional nonDialog As Boolean = False)
        Try
            If Info Is Nothing OrElse String.IsNullOrEmpty(Info.CmdId) Then Exit Sub
            If String.IsNullOrEmpty(Info.CmdSequence) Then 'run all subcmd of this cmd
                'sort the sub commands by descending sequence
                Dim infos = CMDInfoList.GetSubCMDInfos(Info.CmdId)
                ' The descending order is the run order for dashboard sub commands.
                Dim lsInfos = (From c In infos Order By c.CmdSequence Descending).ToList

                For Each anInfo In lsInfos
                    LaunchOne(anInfo, params, data, nonDialog)
                Next
            Else
                LaunchOne(Info, params, data, nonDialog)
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Dispatch for dashboard commands. Params is handled only here: it sets dashboard variables
    ''' from the user's entries.
    ''' </summary>
    Private Sub LaunchOne(ByVal Info As BO.CMDInfo, ByVal params As Dictionary(Of String, String), ByVal data As DataTable, Optional nonDialog As Boolean = False)
        ' A Status other than 0 skips a disabled command.
        If Info.Status <> 0 Then Exit Sub 'Skip disable command
        Dim cmd As String = Info.MyCommand
        If cmd.MatchesRegExp("^Update$|^Amend$", True) Then
            UpdateObjectsWithoutTemplate_Dashboard(Info, params, nonDialog)
        ElseIf (cmd).MatchesRegExp("^Mail$", True) Then
            GenerateMailDDB(Info, data, params)
        ElseIf (cmd).MatchesRegExp("^Params$", True) Then
            AskParameters(Info, params)
        ElseIf Not String.IsNullOrEmpty(Info.Template) Then
            'If have template,(It means Save in xls file, {Print in RO}, view in dataGrid...
            If data Is Nothing Then data = New DataTable("dummy")
            ' A table with no name gets a placeholder so that it still has a TableName when it
            ' reaches the template.
            If String.IsNullOrEmpty(data.TableName) Then data.TableName = "TableNameNotDefined"
            Dim SourceData As New List(Of DataTable)
            SourceData.Add(data)
            RunTemplateBaseCommand(Info, SourceData, params, nonDialog)
        Else
            RunNonTemplateBasedCommand_Dashboard(Info, params, nonDialog)
        End If

    End Sub
    ''' <summary>
    ''' Ask-or-run entry for a dashboard update. There are no rows to carry, only params.
    ''' </summary>
    Private Sub UpdateObjectsWithoutTemplate_Dashboard(ByVal Info As BO.CMDInfo, params As Dictionary(Of String, String), Optional nonDialog As Boolean = False)
        Dim cmd As String = Info.MyCommand
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("UpdateObjectsWithoutTemplate_Dashboard", Info, params)
            If nonDialog Then
                cpdlg.Show()
            Else
                cpdlg.Show()
            End If
        Else
            UpdateObjectsWithoutTemplate_Dashboard_Asked(Info, params)
        End If
    End Sub
    ''' <summary>
    ''' Builds a single-row table whose column defaults are resolved from parameters. Bracketed
    ''' values are taken from user entries (exact key, then lower case) instead of object
    ''' properties. The table is then launched as command input and mailed.
    ''' </summary>
    Private Sub UpdateObjectsWithoutTemplate_Dashboard_Asked(ByVal Info As BO.CMDInfo, userEntries As Dictionary(Of String, String))
        Dim cmd As String = Info.MyCommand
        If userEntries Is Nothing Then userEntries = New Dictionary(Of String, String)
        Dim _tbl As New DataTable()
        _tbl.TableName = Info.CmdContext.Leaf
        Dim ps = Info.ParseAndMergeParams(Nothing)

        For Each p As KeyValuePair(Of String, String) In ps
            If p.Value.MatchesRegExp("\[[^\[\]]+\]", True) Then
                Dim key = Regex.Replace(p.Value, "\[|\]", String.Empty)
                Dim col = New DataColumn(p.Key, GetType(String))
                ' Exact key first, then the lower-case key, so "[Code]" can be filled by either
                ' "Code" or "code". With neither, the column has no default.
                If userEntries.ContainsKey(key) Then
                    col.DefaultValue = userEntries(key)
                ElseIf userEntries.ContainsKey(key.ToLower) Then
                    col.DefaultValue = userEntries(key.ToLower)
                End If
                _tbl.Columns.Add(col)
            ElseIf p.Value.MatchesRegExp("P10|P[0-9]", True) Then
                Dim ms1 = Regex.Matches(p.Value, "P10|P[0-9]")
                Dim col = New DataColumn(p.Key, GetType(String))
                Dim defaultValue = p.Value
                For Each m As Match In ms1
                    ' P tokens are looked up in upper case, as in the list version.
                    If userEntries.ContainsKey(m.Value.ToUpper) Then defaultValue = defaultValue.Replace(m.Value.ToUpper, userEntries(m.Value.ToUpper)).Trim
                Next m
                col.DefaultValue = defaultValue
                _tbl.Columns.Add(col)
            Else
                Dim col = New DataColumn(p.Key, GetType(String))
                col.DefaultValue = p.Value
                _tbl.Columns.Add(col)
            End If
        Next p
        Dim myrow As DataRow
        myrow = _tbl.NewRow
        ' NewRow applies each column's DefaultValue, so this single row carries every resolved
        ' value.
        _tbl.Rows.Add(myrow)
        'Running this datatable through Lanletec code
        LaunchLanletecCommand(Info, _tbl, userEntries)
        ' Mail goes out after the launch, with the same entries and the one-row table.
        Info.SendMail_DataTable(userEntries, _tbl)
    End Sub
    ''' <summary>
    ''' Ask-or-run entry for non-template dashboard commands. The dialog name selects the
    ''' two-argument _Asked overload.
    ''' </summary>
    Private Sub RunNonTemplateBasedCommand_Dashboard(ByVal Info As BO.CMDInfo, params As Dictionary(Of String, String), Optional nonDialog As Boolean = False)

        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("RunNonTemplateBasedCommand_Dashboard_1", Info, params)
            If nonDialog Then
                cpdlg.Show()
            Else
                cpdlg.Show()
            End If
        Else
            RunNonTemplateBasedCommand_Asked(Info, params)
        End If
    End Sub
    ''' <summary>
    ''' Dashboard variant: bracket fields and P tokens are both filled from userEntries (exact key,
    ''' then upper case), then the command runs and mail is sent. Example: "[t]" is filled from "t"
    ''' or else from "T".
    ''' </summary>
    Private Sub RunNonTemplateBasedCommand_Asked(ByVal Info As BO.CMDInfo, ByVal userEntries As Dictionary(Of String, String))
        Dim cmd = Info.MyCommand
        Dim txt = Info.CmdText
        'replace bracket field with the value of this object property
        Dim ms = Regex.Matches(txt, "\[[^\[\]]+\]") 'Check if this command has [] in its declaration
        For Each m As Match In ms
            Dim key = Regex.Replace(m.Value, "\[|\]", String.Empty)
            If userEntries.ContainsKey(key) Then
                txt = txt.Replace(m.Value, userEntries(key))
            ElseIf userEntries.ContainsKey(key.ToUpper) Then '[t] => [t] => [T]
                txt = txt.Replace(m.Value, userEntries(key.ToUpper))
            End If
        Next m
        Dim ms1 = Regex.Matches(txt, "(?<=\=)[Pp]10|(?<=\=)[Pp][0-9]")
        For Each mm As Match In ms1
            Dim x As String = mm.Value
            If userEntries.ContainsKey(x) Then
                txt = txt.Replace("=" & x, "=" & userEntries(x))
            ElseIf userEntries.ContainsKey(x.ToUpper) Then 'P1 => p1 => P1
                txt = txt.Replace("=" & x, "=" & userEntries(x.ToUpper))
            End If
        Next mm

        Dim Params As Dictionary(Of String, String) = Regex.Match(txt, "(?<=\?).+").Value.SplitToParaDic
        RunCommand(cmd, Params)
        Info.SendMail(userEntries)
    End Sub
    ''' <summary>
    ''' report, run and drill are handled locally. Any other non-empty command is forwarded to the
    ''' part of that shortcut, with "id" as its ID.
    ''' </summary>
    Private Sub RunCommand(ByVal pCmd As String, ByVal Params As Dictionary(Of String, String))
        If (pCmd).MatchesRegExp("^report$", True) Then
            RunReport(Params)
        ElseIf (pCmd).MatchesRegExp("^run$", True) Then
            RunExternalApplication(Params)
        ElseIf (pCmd).MatchesRegExp("^drill$", True) Then
            RunDrillDown(Params)
        Else
            Dim id As String = String.Empty
            ' Nothing-safe: without parameters, the ID stays empty.
            If Not Params Is Nothing AndAlso Params.ContainsKey("id") Then id = Params("id")
            If Not String.IsNullOrEmpty(pCmd) Then
                SendCmd(New velvatixCmdArgs With {._shortCut = pCmd, ._ID = id, ._RelatedData = Params}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts a program named by the default parameter, with the other values as arguments in
    ''' dictionary order. Values with spaces are quoted, and entries with an empty key or the key
    ''' "confirm" are skipped. Example: {"":"tool.exe","a":"x y","b":"z"} runs tool.exe with the
    ''' arguments ` "x y" z`.
    ''' </summary>
    Protected Friend Sub RunExternalApplication(ByVal dic As Dictionary(Of String, String), Optional ByVal NoConfirmation As Boolean = False)
        Try
            Dim exeFileName As String = DefaultValue(dic)
            If String.IsNullOrEmpty(exeFileName) Then
                SendMsg(SatResourceProxy.ResStr("Command 'Run' requires at least one parameter - program to run"))
                Exit Sub
            End If
            'Convert My Documents to app folder
            If exeFileName.MatchesRegExp("^My Documents\\", True) Then
                ' A leading "My Documents" is replaced by the application folder, so "My
                ' Documents\tools\a.exe" becomes "<app folder>\tools\a.exe".
                exeFileName = Regex.Replace(exeFileName, "^My Documents", FileRepository.GetAppFolder)
            End If

            Dim args As String = String.Empty
            For Each kvp In dic
                If Not String.IsNullOrEmpty(kvp.Key) AndAlso Not kvp.Key.MatchesRegExp("^confirm$", True) Then
                    If kvp.Value.Contains(" ") Then
                        args &= " " & """" & kvp.Value & """"
                    Else
                        args &= " " & kvp.Value
                    End If
                End If
            Next

            ' With a "confirm" key, the user is asked first, using that value as the prompt. On OK
            ' the method calls itself with NoConfirmation set, so it does not ask again.
            If NoConfirmation OrElse Not dic.ContainsKey("confirm") Then
                ' Process.Start runs the program on the machine that executes this code.
                System.Diagnostics.Process.Start(exeFileName, args)
                SendMsg(SatResourceProxy.ResStr("Launching {0}"), exeFileName)
            Else
                If ConfirmDialog.Confirm(dic("confirm")) = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    RunExternalApplication(dic, True)
                Else
                    'Do nothing
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a quick-drill query named by the default parameter. Only keys P0–P10, normalized to
    ''' upper case, become filters. An unknown query code does nothing and shows no message.
    ''' </summary>
    Protected Friend Sub RunDrillDown(ByVal dic As Dictionary(Of String, String))
        Try
            Dim qdCode As String = DefaultValue(dic)
            If String.IsNullOrEmpty(qdCode) Then
                SendMsg(SatResourceProxy.ResStr("Command 'Drill' requires at least one parameter - query to run"))
                Exit Sub
            End If
            Dim qdi As BO.SQLBuilder.QDinfo = Nothing
            If BO.SQLBuilder.QDInfoList.ContainsCode(qdCode, qdi) Then
                'Converting the parameter dictionary to match the quick drill - with P1, P2,... keys
                Dim Ds = New Dictionary(Of String, String)
                For Each kvp In dic
                    If kvp.Key.MatchesRegExp("^P10$|^P[0-9]$", True) Then Ds.Add(kvp.Key.ToUpper, kvp.Value)
                Next
                Dim QD = BO.SQLBuilder.QD.GetQD(qdCode)
                ' The filters are applied to the loaded query before it is sent to the analyser
                ' part.
                QD.DecorateFilters(Ds)
                SendCmd(New velvatixCmdArgs With {._shortCut = "AnalyserUI", ._bo = QD}, Nothing)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs either a known query (QD code) or a template report. For a query, "target"/"output"
    ''' picks Excel, PDF, Word or the DGUI grid; with neither key, the query opens in QDEX. For a
    ''' template, a target is required and the data comes from dataset.
    ''' </summary>
    Protected Friend Sub RunReport(ByVal dic As Dictionary(Of String, String), Optional ByVal dataset As Object = Nothing)
        Try
            Dim qdCode As String = DefaultValue(dic)
            If String.IsNullOrEmpty(qdCode) Then
                SendMsg("'Report' command required query id or template name. Ex lanletec://report?qdid=QDCode&Px=drillvalue&target=excel")
                Exit Sub
            End If

            ' Only P0–P10 parameters, upper-cased, are passed on as report or filter values.
            Dim Ds = New Dictionary(Of String, String)
            For Each kvp In dic
                If kvp.Key.MatchesRegExp("^P10$|^P[0-9]$", True) Then Ds.Add(kvp.Key.ToUpper, kvp.Value)
            Next

            Dim templateName As String = String.Empty
            If dic.ContainsKey("template") Then
                templateName = dic("template")
            End If
            ' Without a "template" parameter, the template name falls back to the query code.
            templateName = StrUtilities.Nz(templateName, qdCode)

            Dim target As String = String.Empty
            ' "target" wins over "output" when both are given.
            If dic.ContainsKey("target") Then
                target = dic("target")
            ElseIf dic.ContainsKey("output") Then
                target = dic("output")
            Else
                'send to datagrid
            End If

            Dim qdi As BO.SQLBuilder.QDinfo = Nothing
            If BO.SQLBuilder.QDInfoList.ContainsCode(qdCode, qdi) Then
                'Converting the parameter dictionary to match the quick drill - with P1, P2,... keys
                Dim QD = BO.SQLBuilder.QD.GetQD(qdCode)

                If Not String.IsNullOrEmpty(target) Then

                    Select Case target.ToLower
                        Case "excel", "xls", "xl"
                            FlexelReporter.CreateReport(QD.Clone, templateName, Ds)
                            ' The Excel report is saved under the name from GetReportFileName and
                            ' then downloaded.
                            DownloadGateway.Start(FlexcelRepository.GetReportFileName(templateName), Me)
                        Case "pdf"
                            Dim _x As XlsFile = Nothing
                            'Saving result in memory to create a collective report in the caller process.
                            FlexelReporter.CreateReportInMemory(_x, QD.Clone, templateName, Ds)

                            ' PDF output goes through the in-memory workbook, then a timestamped
                            ' file that replaces any earlier one of the same name.
                            Dim FileName = FlexcelRepository.GetReportPdfFileNameWithTimeStamp(templateName)
                            If My.Computer.FileSystem.FileExists(FileName) Then
                                My.Computer.FileSystem.DeleteFile(FileName)
                            End If
                            SaveAsPfd(_x, FileName)
                        Case "word", "w"
                            RtfReporter.CreateReport(QD.Clone, templateName, Ds)
                            DownloadGateway.Start(RtfRepository.GetReportFileName(templateName), Me)
                        Case Else
                            'Run the datatable through DGUI to create datagrid
                            QD.DecorateFilters(Ds)
                            SendCmd(New velvatixCmdArgs With {._shortCut = "DGUI", ._bo = QD, ._RelatedData = dic}, Nothing)
                    End Select
                Else 'View and manipulate data in datagrid
                    QD.DecorateFilters(Ds)
                    SendCmd(New velvatixCmdArgs With {._shortCut = "QDEX", ._bo = QD, ._RelatedData = dic}, Nothing)
                End If
            Else
                If Not String.IsNullOrEmpty(target) Then 'Try run other reports
                    ' A "dummy" table is appended last on every path, so the list is never empty.
                    ' A MasterDetailSet gives [master, detail, dummy], no dataset gives [dummy],
                    ' and another type gives [dummy, dummy].
                    Dim testds = New DataTable("dummy")
                    Dim dataList As New List(Of DataTable)
                    If dataset IsNot Nothing Then
                        If TypeOf dataset Is DataTable Then
                            dataList.Add(dataset)
                        ElseIf TypeOf dataset Is MasterDetailSet Then
                            dataList.Add(CType(dataset, MasterDetailSet)._master)
                            dataList.Add(CType(dataset, MasterDetailSet)._detail)
                        Else
                            dataList.Add(testds)
                        End If
                    End If
                    dataList.Add(testds)

                    Select Case target.ToLower
                        Case "excel", "xls", "xl"
                            Dim fName As String = FlexelReporter.CreateReport(dataList, templateName, Ds)
                            Process_Start(fName)

                        Case "pdf"
                            Dim _x As XlsFile = Nothing
                            'Saving result in memory to create a collective report in the caller process.
                            FlexelReporter.CreateReportInMemory(_x, dataList, templateName, Ds)

                            Dim FileName = FlexcelRepository.GetReportPdfFileNameWithTimeStamp(templateName)
                            If My.Computer.FileSystem.FileExists(FileName) Then
                                My.Computer.FileSystem.DeleteFile(FileName)
                            End If
                            SaveAsPfd(_x, FileName)

                        Case "word", "w"
                            Dim fName As String = RtfReporter.CreateReport(dataList, templateName, Ds)
                            Process_Start(fName)
                        Case Else
                            'Run the datatable through DGUI to create datagrid
                            Dim ReportDataBag As New RD_ParamsBag
                            ReportDataBag.RdCode = templateName
                            ReportDataBag.Data = dataList
                            Me.SendCmd(New velvatixCmdArgs With {._shortCut = "DGUI", ._bo = ReportDataBag, ._RelatedData = dic}, Nothing)
                    End Select
                Else
                    ' A non-query report without a target cannot choose an output, so the user is
                    ' asked to give one.
                    SendMsg(SatResourceProxy.ResStr("Where do you want to target the report? excel/pdf/viewer?"))
                End If
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' This runs after success and after a caught error alike, because the Catch does not
        ' rethrow.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Runs the SQL in the "Sql" column of each row, after a permission check, on the connection
    ''' named by info.DbConnection. A failing row is recorded and the loop continues. The results go
    ''' only to the log.
    ''' </summary>
    Protected Friend Sub RunSqlScript(ByVal info As BO.CMDInfo, ByVal ScriptData As DataTable)
        If Not BO.CMDInfo.CanRunScript Then
            ' Confirm is used here as a message box; the answer is not read.
            ConfirmDialog.Confirm(SatResourceProxy.ResStr("You have no permission to run script. Please contact System Administrator"))
            Exit Sub
        End If

        Dim msgs As New List(Of String)
        Dim description As String
        Dim ComInfo As String
        If ScriptData IsNot Nothing Then
            Dim cols = ScriptData.MyColumns
            If cols.ContainsKey("Sql") Then
                For Each dr As DataRow In ScriptData.Rows

                    description = String.Empty
                    ' An optional "Descriptn" column labels each row in the result messages.
                    If cols.ContainsKey("Descriptn") Then description = StrUtilities.DNz(dr.Item(cols("Descriptn")), String.Empty)

                    Try
                        Dim c0 = StrUtilities.DNz(dr.Item(cols("Sql")), String.Empty)
                        info.Log(c0)
                        ' The connection is looked up per row; every row uses the same command
                        ' connection.
                        ComInfo = CONInfo.Get_Connection(info.DbConnection)
                        Dim retVal As Integer = SQLCommander.RunInsertUpdate(c0, ComInfo)
                        ' Records the description and the affected-row count returned by
                        ' RunInsertUpdate.
                        msgs.Add(String.Format(SatResourceProxy.ResStr("{0}. Affected {1} records"), description, retVal))
                    Catch ex As Exception
                        msgs.Add(String.Format(SatResourceProxy.ResStr("Execute '{0}' failed: {1}"), description, ex.Message))
                        info.Log(ex.Message)
                        TextLogger.Log(ex)

                    End Try
                Next
            Else
                msgs.Add(SatResourceProxy.ResStr("SQL column is not defined yet. Check your transformation template"))
            End If

        End If
        ' The collected results are logged and flushed; they are not shown to the user.
        If msgs.Count > 0 Then
            Dim msg As String = String.Join(Environment.NewLine, msgs.ToArray)
            TextLogger.Log(msg)
            TextLogger.Flush()
        End If
    End Sub
    ''' <summary>
    ''' Exports the visible sheets of a rendered workbook to a PDF file, then starts the download.
    ''' </summary>
    Protected Sub SaveAsPfd(ByVal _xls As XlsFile, ByVal pdfFileName As String)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' A missing workbook or file name stops with a business-rule error before the export
        ' begins.
        If _xls Is Nothing Then ExceptionThower.BusinessRuleStop("Excel file is empty")
        If String.IsNullOrEmpty(pdfFileName) Then ExceptionThower.BusinessRuleStop("File name is empty")

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim pdfX As New FlexCel.Render.FlexCelPdfExport
        With pdfX
            .Workbook = _xls
            .AllowOverwritingFiles = True
            ' The PDF author is the current user's name, and the title is this part's extended
            ' description.
            .Properties.Author = UsrMan.ODInfoList.GetName(velvatixContext.CurrentUserCode)
            .Properties.Creator = "Lanletec Management Suite"
            .Properties.Title = Me.ExtendedDescriptn
            .Compress = True

            ' FileMode.Create replaces an existing file. The stream is closed when Using ends,
            ' before the download starts.
            Using fs As New FileStream(pdfFileName, FileMode.Create)
                .BeginExport(fs)
                .ExportAllVisibleSheets(True, pdfFileName)
                .EndExport()
            End Using
        End With
        SendMsg(SatResourceProxy.ResStr("File {0} has been created| Openning file ..."), pdfFileName)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        DownloadGateway.Start(pdfFileName, Me)
    End Sub
    ''' <summary>
    ''' Renders report data for a command word. Excel/ExcelF and Word go straight to a file.
    ''' Report/Print follow the RDInfo OutputFormat: P, X or W give a file, and anything else, or an
    ''' unknown report code, gives the DGUI grid. Any other command word produces nothing.
    ''' </summary>
    Protected Overridable Sub FlexcelOuput_WithData(ByVal DataSet As List(Of DataTable), ByVal cmd As String, _
            ByVal _templateID As String, Optional ByVal AdditionalVariables As Dictionary(Of String, String) = Nothing)
        ' An empty template ID means the preview was cancelled.
        If String.IsNullOrEmpty(_templateID) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
        Else
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            If cmd = "Excel" OrElse cmd = "ExcelF" Then
                Dim FileName = BO.FlexelReporter.CreateReport(DataSet, _templateID, AdditionalVariables)
                Process_Start(FileName)
                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Downloading {0}.xls ..."), _templateID)
            ElseIf cmd = "Word" Then
                Dim FileName = BO.RtfReporter.CreateReport(DataSet, _templateID, AdditionalVariables)
                Process_Start(FileName)
                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Downloading {0}.doc ..."), _templateID)
            ElseIf cmd = "Report" OrElse cmd = "Print" Then
                Dim R As BO.RDInfo = Nothing
                If BO.RDInfoList.ContainsCode(_templateID, R) Then
                    ' String.Equals is case-sensitive, so a lower-case "p" falls through to the
                    ' grid.
                    If R.OutputFormat.Equals("P") Then
                        Dim FileName = FlexelReporter.CreatePDFReport(DataSet, _templateID, AdditionalVariables)
                        Process_Start(FileName)
                        SendMsg(SatResourceProxy.ResStr("Data has been report to the Pdf file {0}.pdf. Openning {0}.pdf ..."), FileName)
                    ElseIf R.OutputFormat.Equals("X") Then
                        Dim FileName = FlexelReporter.CreateReport(DataSet, _templateID, AdditionalVariables)
                        Process_Start(FileName)
                        SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _templateID)
                    ElseIf R.OutputFormat.Equals("W") Then
                        Dim FileName = RtfReporter.CreateReport(DataSet, _templateID, AdditionalVariables)
                        Process_Start(FileName)
                        SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _templateID)

                    Else
                        SendCmd("DGUI", New RD_ParamsBag With {.Data = DataSet, .RdCode = _templateID, .Dic = AdditionalVariables})
                    End If
                Else
                    SendCmd("DGUI", New RD_ParamsBag With {.Data = DataSet, .RdCode = _templateID, .Dic = AdditionalVariables})
                End If
            End If
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        End If
    End Sub
    ''' <summary>
    ''' Checks preconditions for validating and writing back into TargetObject. J, JI, M and MI
    ''' targets are accepted in any stage; other targets only once the part is UIAmended. A template
    ''' is required because its rendered output carries the values read back.
    ''' </summary>
    Protected Sub Validate_UpdateBO(ByVal info As BO.CMDInfo, ByVal SourceData As List(Of DataTable), ByVal TargetObject As Object)
        If TargetObject Is Nothing Then Exit Sub
        ' These branches are left empty on purpose: they let those target types through without
        ' the stage check.
        If TypeOf TargetObject Is BO.LA.J OrElse TypeOf TargetObject Is BO.LA.JI Then
        ElseIf TypeOf TargetObject Is BO.PI.M OrElse TypeOf TargetObject Is BO.PI.MI Then
        ElseIf _uiStage <> PartStages.UIAmended Then 'consider validationable in UIAmend only.
            Exit Sub
        End If
        If String.IsNullOrEmpty(info.Template) Then
            SendMsg("Template is required for command {0} because it's used for validation", info.Descriptn)
            Exit Sub
        End If

        Dim _templateID = info.GetTemplateName

        If info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("Validate_UpdateBO", info, Nothing)
            cpdlg.SourceData = SourceData
            cpdlg.TargetObject = TargetObject
            cpdlg.Show()
        Else
            Validate_UpdateBO_Asked(info, SourceData, TargetObject, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Renders the template in memory over SourceData. With SaveReport it only saves the workbook.
    ''' Otherwise it reads a result table back: a non-empty Error column aborts, each other column
    ''' from the first row is written to TargetObject as a property, the result is shown or logged,
    ''' and then warnings are shown.
    ''' </summary>
    Protected Sub Validate_UpdateBO_Asked(ByVal info As BO.CMDInfo, ByVal SourceData As List(Of DataTable), ByVal TargetObject As Object, ByVal UserInputs As Dictionary(Of String, String))
        If TargetObject Is Nothing Then Exit Sub
        ' Same acceptance rule as Validate_UpdateBO, checked again because DialogClosed calls this
        ' method directly.
        If TypeOf TargetObject Is BO.LA.J OrElse TypeOf TargetObject Is BO.LA.JI OrElse TypeOf TargetObject Is BO.PI.M OrElse TypeOf TargetObject Is BO.PI.MI OrElse _uiStage = PartStages.UIAmended Then
            If UserInputs Is Nothing Then UserInputs = New Dictionary(Of String, String)
            If String.IsNullOrEmpty(info.Template) Then
                SendMsg("Template is required for command {0} because it's used for validation", info.Descriptn)
                Exit Sub
            End If

            Dim _templateID = info.GetTemplateName

            Dim _xls As XlsFile = Nothing
            FlexelReporter.CreateReportInMemory(_xls, SourceData, _templateID, UserInputs)
            If info.SaveReport Then
                With _xls
                    .AllowOverwritingFiles = True
                    .Save(FlexcelRepository.GetReportFileName(_templateID))
                End With
            Else
                Dim _tbl As DataTable = Nothing
                Dim _importer As New ExcelReader(_xls)
                ' Map ranges defined in the template take precedence over the command's NameRange.
                If _importer.GetMapFields.Count > 0 Then  'TR will define the Map Range Field
                    _tbl = _importer.ReadMappingRanges
                ElseIf Not String.IsNullOrEmpty(info.NameRange) Then 'Command may define its range
                    Try
                        ' A missing named range throws; this is reported to the user and
                        ' validation stops.
                        _tbl = _importer.ReadExcelRange(info.NameRange)
                    Catch ex As Exception
                        SendMsg(SatResourceProxy.ResStr("Name Range '{0}' does not exists in the report template {1}"), info.NameRange, _templateID)
                        TextLogger.Log(ex)
                        Exit Sub
                    End Try
                Else
                    SendMsg(SatResourceProxy.ResStr("Lanletec Command have no information how to get the data back after verification.{0}Set the name range or map ranges on the template file"), Environment.NewLine)
                    Exit Sub
                End If

                Dim cols = _tbl.MyColumns

                'Shows the Error and stop the process
                If cols.ContainsKey("Error") Then
                    ' Collects the non-empty Error cells from all rows.
                    Dim errList As New List(Of String)
                    For Each dr As DataRow In _tbl.Rows
                        Dim retVal = StrUtilities.DNz(dr.Item(cols("Error")), String.Empty)
                        If Not String.IsNullOrEmpty(retVal) Then errList.Add(retVal)
                    Next
                    If errList.Count > 0 Then
                        Dim errMsg = String.Join(Environment.NewLine, errList.ToArray)
                        ConfirmDialog.ShowError(errMsg)
                        TextLogger.Log("Command {1}({0}) triggered", info.CmdId, info.Descriptn)
                        ' The throw comes before any property is written, so a single error row
                        ' leaves TargetObject unchanged.
                        ExceptionThower.BusinessRuleStop(errMsg)
                    End If
                End If


                Dim Msgs As New List(Of String)
                ' Columns other than Error and Warning are treated as property names. Example: a
                ' Price column with rows 12 and 15 sets Price to "12".
                For Each pair In cols
                    If Not pair.Key.MatchesRegExp("^Error$|^Warning$", True) Then
                        For Each dr As DataRow In _tbl.Rows
                            Dim v As String = StrUtilities.DNz(dr.Item(pair.Value), String.Empty)
                            Try
                                UpdateCmd.UpdateObj(TargetObject, pair.Key, v)
                                Msgs.Add(String.Format(SatResourceProxy.ResStr("Property '{0}' has been set to '{1}' by command {2}"), pair.Key, v, info.Descriptn))
                            Catch ex As Exception
                                Msgs.Add(String.Format(SatResourceProxy.ResStr("Failed to set property '{0}' to '{1}'. {2}"), pair.Key, v, ex.Message))
                            End Try
                            ' Only the first row is used for each column.
                            Exit For
                        Next
                    End If
                Next
                If Msgs.Count > 0 Then
                    ' A "ShowStatus" column switches the outcome from the log to a dialog headed
                    ' by the command ID and description.
                    If cols.ContainsKey("ShowStatus") Then
                        Msgs.Insert(0, String.Format(SatResourceProxy.ResStr("Running Lanletec command: {0}-{1}"), info.CmdId, info.Descriptn))
                        ConfirmDialog.Confirm(String.Join(Environment.NewLine, Msgs.ToArray))
                    Else
                        TextLogger.Log(String.Join(Environment.NewLine, Msgs.ToArray))
                    End If
                End If

                ' Warnings are shown after the properties were written; unlike errors, they do not
                ' stop anything.
                If cols.ContainsKey("Warning") Then
                    Dim warnList As New List(Of String)
                    For Each dr As DataRow In _tbl.Rows
                        Dim retVal = StrUtilities.DNz(dr.Item(cols("Warning")), String.Empty)
                        If Not String.IsNullOrEmpty(retVal) Then warnList.Add(retVal)
                    Next
                    If warnList.Count > 0 Then
                        ConfirmDialog.Confirm(String.Join(Environment.NewLine, warnList.ToArray))
                    End If
                End If
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Ask-or-run entry for mailing a list. Nothing params becomes an empty dictionary before the
    ''' dialog is seeded.
    ''' </summary>
    Protected Sub GenerateMailForUISheet(ByVal info As BO.CMDInfo, ByVal sources As List(Of Object), Optional ByVal params As Dictionary(Of String, String) = Nothing)
        If (params Is Nothing) Then params = New Dictionary(Of String, String)
        If info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("GenerateMailForUISheet", info, params)
            cpdlg.sources = sources
            cpdlg.Show()
        Else
            GenerateMailForUISheet_Asked(info, sources, params)
        End If
    End Sub
    Protected Sub GenerateMailForUISheet_Asked(ByVal info As BO.CMDInfo, ByVal sources As List(Of Object), ByVal userEntries As Dictionary(Of String, String))
        Try
            ' The whole source list goes to the mail profile together with the user entries.
            info.SendMail_List(userEntries, sources)
            SendMsg(SatResourceProxy.ResStr("Complete running Mail profile"))
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Ask-or-run entry for mailing one object. It starts from an empty parameter set.
    ''' </summary>
    Protected Sub GenerateMailForUIGenPart(ByVal info As BO.CMDInfo, ByVal data As Object)
        Dim params As New Dictionary(Of String, String)
        If info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("GenerateMailForUIGenPart", info, params)
            cpdlg.data = data
            cpdlg.Show()
        Else
            GenerateMailForUIGenPart_Asked(info, data, params)
        End If
    End Sub
    Protected Sub GenerateMailForUIGenPart_Asked(ByVal info As BO.CMDInfo, ByVal data As Object, ByVal userEntries As Dictionary(Of String, String))
        Try
            ' Uses the single-object mail path: user entries first, then object properties.
            SendMail_SingleObject(info, data, userEntries)
            SendMsg(SatResourceProxy.ResStr("Complete running Mail profile"))
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The J object is stored as the dialog's data, so DialogClosed can cast it back to J.
    ''' </summary>
    Private Sub GenerateMailJournal(ByVal Info As BO.CMDInfo, ByVal _journal As BO.LA.J, ByVal _jline As BO.LA.JLine)
        Dim params As New Dictionary(Of String, String)
        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("GenerateMailJournal", Info, params)
            cpdlg.data = _journal
            cpdlg.Show()
        Else
            GenerateMailJournal_Asked(Info, _journal, params)
        End If
    End Sub
    Private Sub GenerateMailJournal_Asked(ByVal Info As BO.CMDInfo, ByVal _j As BO.LA.J, ByVal userEntries As Dictionary(Of String, String))
        Try
            ' The J object's Lines are turned into a table, which is what the mail profile
            ' receives.
            Dim data = List2Table.CreateTable(_j.Lines)
            Info.SendMail_DataTable(userEntries, data)
            SendMsg(SatResourceProxy.ResStr("Complete running Mail profile"))
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub

    Private Sub GenerateMailMovement(ByVal Info As BO.CMDInfo, ByVal _m As BO.PI.M, ByVal _mline As BO.PI.MLine)
    End Sub

    Private Sub GenerateMailDDB(ByVal Info As BO.CMDInfo, ByVal data As DataTable, ByVal params As Dictionary(Of String, String))
        Dim params1 = params

        If Info.NeedToAskUser Then
            Dim cpdlg = AskUserDialog("GenerateMailDDB", Info, params)
            cpdlg.data = data
            cpdlg.Show()
        Else
            GenerateMailDDB_Asked(Info, data, params)
        End If
    End Sub
    ''' <summary>
    ''' Sends the dashboard table with the given params through the command's mail profile, then
    ''' confirms to the user.
    ''' </summary>
    Private Sub GenerateMailDDB_Asked(ByVal Info As BO.CMDInfo, ByVal data As DataTable, ByVal params As Dictionary(Of String, String))
        Try
            Dim ps = Info.ParseAndMergeParams(params)
            Dim dt = data
            Info.SendMail_DataTable(params, data)
            SendMsg(SatResourceProxy.ResStr("Complete running Mail profile"))
        Catch ex As Exception
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the mail composer part (MSGO) with the parameters. The caller's dictionary gains
    ''' defaults: "type" taken from the default entry and "window" set to "1".
    ''' </summary>
    Protected Overridable Sub LaunchMailComposer(ByVal dic As Dictionary(Of String, String), ByVal triggerRefresh As Boolean)
        ' Example: {"":"INV"} gains "type":"INV" unless "type" is already present.
        If Not dic.ContainsKey("type") AndAlso dic.ContainsKey("") Then dic.Add("type", dic(""))
        If Not dic.ContainsKey("window") Then dic.Add("window", "1")
        ' The pattern is unanchored, so a refresh value that contains Y, 1 or True turns the
        ' refresh on.
        If dic.ContainsKey("refresh") AndAlso dic("refresh").MatchesRegExp("Y|1|True", True) Then triggerRefresh = True
        If triggerRefresh Then
            SendCmd(New velvatixCmdArgs With {._shortCut = "MSGO", ._RelatedData = dic}, AddressOf RefreshUICallBack)
        Else
            SendCmd(New velvatixCmdArgs With {._shortCut = "MSGO", ._RelatedData = dic}, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Params commands are valid only on a DDBUI dashboard; on any other part they stop with a
    ''' business-rule error.
    ''' </summary>
    Private Sub AskParameters(ByVal info As BO.CMDInfo, ByVal params As Dictionary(Of String, String))
        If Not TypeOf Me Is UI.Gadget.DDBUI Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Parameters command only used for dashboard"))
        Else

            Dim params1 = params
            If info.NeedToAskUser Then
                Dim cpdlg = AskUserDialog("AskParameters", info, params)
                cpdlg.Show()
            Else
                AskParameters_Asked(info, params)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies entries keyed P0–P10 into the dashboard's variables. A value containing ',' or '|'
    ''' gets a "&lt;&lt;" prefix unless it already starts with one. Example: P1="A,B" becomes
    ''' "&lt;&lt;A,B". The gadgets are updated once, and only if a variable was set.
    ''' </summary>
    Private Sub AskParameters_Asked(ByVal info As BO.CMDInfo, ByVal UserInputs As Dictionary(Of String, String))
        Dim ddbUI = CType(CObj(Me), UI.Gadget.DDBUI)
        Dim _refresh As Boolean = False
        For Each kvp2 As KeyValuePair(Of String, String) In UserInputs
            If kvp2.Key.MatchesRegExp("^P10$|^P[0-9]$", True) Then
                Dim _v = kvp2.Value
                If Not kvp2.Value.StartsWith("<<") Then
                    If kvp2.Value.Contains(",") OrElse kvp2.Value.Contains("|") Then _v = "<<" & kvp2.Value
                End If
                ddbUI.SetDDBVariables(kvp2.Key, _v, True)
                _refresh = True
            End If
        Next kvp2
        If _refresh Then ddbUI.UpdateGadgets()
    End Sub
    ''' <summary>
    ''' Builds this part's parameter set from the non-empty arguments, with the part variables
    ''' merged in. With neither, the result is an empty dictionary.
    ''' </summary>
    Public Overridable Function GetPartDictionary() As Dictionary(Of String, String)
        Dim dic As New Dictionary(Of String, String)
        If _args IsNot Nothing Then dic = _args.GetNonEmptyDictionary
        If _partVariables IsNot Nothing Then dic.Merge(_partVariables)
        Return dic
    End Function

    Private _backingTemplateDebug As Boolean
    ''' <summary>
    ''' "Debug" turns on backing-template debugging and downloads the template file. Every other
    ''' name, including the "X_Confirmed" names sent from DialogClosed, goes to the base class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd = "Debug" Then
            _backingTemplateDebug = True
            ' The backing template is named after this part's ID; an ID "ORD" gives "FRM_ORD".
            Dim backingTemplateName = String.Format("FRM_{0}", GetIdValue.ToString)
            Dim tplName = FlexcelRepository.GetTemplateName(backingTemplateName)
            Process_Start(tplName)
            SendMsg("Debug Mode is on")
        Else
            MyBase.RouteCommand(cmd)
        End If
    End Sub

    ''' <summary>
    ''' Hooks Validated on the text boxes configured to update the form. A box's name loses a
    ''' trailing TextBox/KryptonTextBox and digits, and is matched as "&lt;part
    ''' id&gt;.&lt;name&gt;". Example: "PriceTextBox2" on part ORD must appear as "ORD.Price" among
    ''' the FTB entries that have UpdateForm set.
    ''' </summary>
    Private Sub HookToBackingTemplate(ByVal _list As List(Of TextBox))
        Dim FTBNames = (From m In FTBInfoList.GetFTBInfoList Where m.UpdateForm Select m.FtbId).ToList
        Dim TextBoxNames = (From m As TextBox In _list Where FTBNames.Contains(String.Format("{0}.{1}", GetIdValue.ToString, Regex.Replace(m.Name, "KryptonTextBox[0-9]*$|TextBox[0-9]*$", String.Empty)))).ToList
        For Each t In TextBoxNames
            AddHandler t.Validated, AddressOf RunBackingTemplate
        Next
    End Sub
    ''' <summary>
    ''' A derived part that uses backing templates must override this; the base version stops with
    ''' an error.
    ''' </summary>
    Protected Overridable Function GetDataForBackingTemplate() As List(Of DataTable)
        ExceptionThower.BusinessRuleStop("Get Variables For Backing Template is not implemented for {0}", GetIdValue.ToString)
        Return New List(Of DataTable)
    End Function
    ''' <summary>
    ''' Receives the first row read back from the backing template. Derived parts must override it;
    ''' the base version stops with an error.
    ''' </summary>
    Protected Overridable Sub PushVariablesBacktoTheForm(ByVal _variables As Dictionary(Of String, String))
        ExceptionThower.BusinessRuleStop("Push Variables Back to The Form is not implemented for {0}", GetIdValue.ToString)
    End Sub
    ''' <summary>
    ''' After a hooked text box is validated, renders FRM_&lt;id&gt; with the changed name and
    ''' value, pushes the first result row back to the form, and updates query links from the
    ''' template's lku__ names. Errors are reported to the user and are not rethrown.
    ''' </summary>
    Private Sub RunBackingTemplate(ByVal Sender As Object, ByVal e As EventArgs)
        Try
            Dim backingTemplateName = String.Format("FRM_{0}", GetIdValue.ToString)
            Dim _xls As New XlsFile(True)
            Dim _vars = New Dictionary(Of String, String)
            If Sender IsNot Nothing AndAlso TypeOf Sender Is TextBox Then
                Dim varName = String.Empty
                Dim varValue = CType(Sender, TextBox).Text

                For Each bd As Binding In CType(Sender, TextBox).DataBindings
                    ' Writes the edited text into the bound object first, so the data read by
                    ' GetDataForBackingTemplate already holds the new value.
                    bd.WriteValue()
                Next

                varName = Regex.Replace(CType(Sender, TextBox).Name, "KryptonTextBox[0-9]*$|TextBox[0-9]*$", String.Empty)
                ' The template receives the changed field as UpdateName/UpdateValue, with the name
                ' trimmed as in HookToBackingTemplate.
                _vars.Add("UpdateName", varName)
                _vars.Add("UpdateValue", varValue)
            End If
            Dim _dts = GetDataForBackingTemplate()
            FlexelReporter.CreateReportInMemory(_xls, _dts, backingTemplateName, _vars)

            ' In debug mode the rendered workbook is saved and downloaded for inspection. A
            ' failure here is ignored so that it does not affect the form.
            If _backingTemplateDebug Then
                Try
                    Dim FileName = FlexcelRepository.GetReportFileName(backingTemplateName)
                    With _xls
                        .AllowOverwritingFiles = True
                        .Save(FileName)
                    End With
                    Process_Start(FileName)
                Catch ex As Exception
                End Try
            End If

            Dim pdr As New ExcelReader(_xls)
            Try
                Dim v As DataTable = Nothing
                ' A range named exactly like the template takes precedence over the template's map
                ' ranges.
                If _xls.GetNames.Contains(backingTemplateName) Then
                    v = pdr.ReadExcelRange(backingTemplateName)
                Else
                    v = pdr.ReadMappingRanges()
                End If

                If v IsNot Nothing AndAlso v.Rows.Count > 0 Then
                    ' Only the first row is pushed back, as a column-to-value dictionary.
                    Dim _returnVal = BO.DataTableExtensions.DataRow2Dic(v.Rows(0), v)
                    Me.PushVariablesBacktoTheForm(_returnVal)
                End If
            Catch ex As Exception
                ' A failed push is only logged, and processing goes on with the lookups.
                TextLogger.Log("Pushing data back to object failed")
            End Try
            Dim _links As Dictionary(Of String, QueryLink) = Part.MyQueryLinksDic
            Dim lookupNames = _xls.GetLookupNames
            For Each _name In lookupNames
                ' Lookup names are "lku__" plus a query-link name; "lku__Customer" updates the
                ' link "Customer".
                Dim ln As String = Regex.Replace(_name, "^lku__", String.Empty)
                If _links.ContainsKey(ln) Then
                    Try
                        Dim predefineRange As TXlsNamedRange = _xls.GetNamedRange(_name, 0)
                        ' A one-cell range sets the link's source code. A range with at least 3
                        ' columns replaces the link's source table. A narrower range clears the
                        ' source table when a code is set.
                        If predefineRange.IsOneCell Then
                            Dim lkVal = _xls.GetCellValue(predefineRange.SheetIndex, predefineRange.Top, predefineRange.Left, 0)
                            If lkVal IsNot Nothing Then _links(ln).LinkSourceCode = lkVal.ToString
                        Else
                            Dim _v = pdr.ReadExcelRange(_name)
                            If _v.Columns.Count >= 3 Then
                                _links(ln).LinkSource = _v
                            Else
                                If Not String.IsNullOrEmpty(_links(ln).LinkSourceCode) Then _links(ln).LinkSource = Nothing
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True and reports the translation on success. On an exception it reports and logs the
    ''' failure and returns False.
    ''' </summary>
    Protected Overrides Function TranslateText(ByVal original As String, ByRef translation As String) As Boolean
        Try
            BO.PS.VOCA.TranslateText(original, translation)
            SendMsg("'{0}' is translated as '{1}'", original, translation)
            Return True
        Catch ex As Exception
            SendMsg("translated '{0}' to '{1}' failed", original, translation)
            TextLogger.Log("translated '{0}' to '{1}' failed", original, translation)
            TextLogger.Log(ex)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Get the arguments then depend on command to run the correct method
    ''' </summary>
    ''' <param name="velvatixArgs"></param>
    ''' <param name="ClosingHandler"></param>
    ''' <remarks></remarks>
    Public Overridable Sub RunURLCommand(ByVal velvatixArgs As velvatixCmdArgs, Optional ClosingHandler As Form.FormClosingEventHandler = Nothing)
        ' Dispatches a parsed command by its shortcut: run, api*, setting*, document upload, mail,
        ' SMS, drill, report, several imports, held-journal posting, delete, insertupdate and SQL.
        ' Anything else is forwarded to the part of that shortcut.
        Dim Params As Dictionary(Of String, String) = velvatixArgs.GetNonEmptyDictionary
        Dim cmd = velvatixArgs.ShortCut
        Dim obj As Object = velvatixArgs.BO
        Dim urlArgs = velvatixArgs._urlArgs
        ' When no default key exists, the first value becomes the default, so handlers that use
        ' DefaultValue find one. "x=1&y=2" gives a default of "1".
        If Not Params.ContainsKey(String.Empty) AndAlso Params.Count > 0 Then
            Params.Add(String.Empty, Params.Values(0))
        End If

        Dim triggerRefresh = False
        ' The unanchored pattern treats a refresh value containing Y, 1 or True as on.
        If Params.ContainsKey("refresh") AndAlso Params("refresh").MatchesRegExp("Y|1|True", True) Then triggerRefresh = True
        If (cmd).MatchesRegExp("^run$", True) Then
            RunExternalApplication(Params)
        ElseIf cmd.MatchesRegExp("^api", True) Then
            If String.IsNullOrWhiteSpace(velvatixArgs.GetConfirmationText) = False Then
                If ConfirmDialog.Confirm(velvatixArgs.GetConfirmationText) = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    RunAPI(velvatixArgs)
                Else
                    'Do nothing
                End If
            Else
                RunAPI(velvatixArgs)
            End If
        ElseIf (cmd).MatchesRegExp("^setting", True) Then
            BO.Apps.Setting.SaveSetting(velvatixArgs)
        ElseIf (cmd).MatchesRegExp("^docupload$", True) Then
            DocUpload(Params, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^imgupload$", True) Then
            ConfirmDialog.Confirm("Image upload is used for designing in windows client apps only")
        ElseIf (cmd).MatchesRegExp("^mail$", True) Then
            ' With show=N or 0, mail is sent directly, using the profile named by the default
            ' parameter and obj as the table. Otherwise the composer opens.
            If Params.ContainsKey("show") AndAlso Params("show").MatchesRegExp("^N|^0", True) Then
                Dim mcd As BO.Mail.MCDInfo = BO.Mail.MCDInfoList.GetMCDInfo(Params.DefaultValue)
                Dim dt As DataTable = obj
                Dim ack = mcd.Run(Params, dt)
                SendMsg(SatResourceProxy.ResStr("SendMailResult: {0}"), ack)
            Else
                LaunchMailComposer(Params, triggerRefresh)
            End If
        ElseIf (cmd).MatchesRegExp("^sms$", True) Then
            Dim mcd As SMS.SMDInfo = SMS.SMDInfoList.GetSMDInfo(Params.DefaultValue)
            Dim dt As DataTable = obj
            Dim ack = mcd.Run(Params, dt)
            SendMsg(SatResourceProxy.ResStr("Send SMS Result: {0}"), ack)
        ElseIf (cmd).MatchesRegExp("^drill$", True) Then
            RunDrillDown(Params)
        ElseIf (cmd).MatchesRegExp("^report$", True) Then
            RunReport(Params, obj)
        ElseIf (cmd).MatchesRegExp("^payroll$|^EPI$", True) Then
            LaunchPayRollImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^arji$", True) Then
            LaunchARJImport(obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^ji$", True) Then
            LaunchJImport(obj, triggerRefresh, Params)
        ElseIf (cmd).MatchesRegExp("^prhj$", True) Then
            ' The held number is the default parameter converted to an integer.
            Dim j As Integer = DefaultValue(Params).ToInteger
            Launch_Post_Rough_A_Held_Journal(j, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^phj$", True) Then
            Dim j As Integer = DefaultValue(Params).ToInteger
            Launch_Post_A_Held_Journal(j, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^poi$", True) Then
            LaunchPOImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^soi$", True) Then
            LaunchSOImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^PRHI$", True) Then
            LaunchPRHImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^RQHI$", True) Then
            LaunchRQHImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^ADHI$", True) Then
            LaunchADHImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^EAHI$", True) Then
            LaunchEAHImport(Params, obj, triggerRefresh)
        ElseIf (cmd).MatchesRegExp("^mi$", True) Then
            LaunchMImport(obj, triggerRefresh, Params)

        ElseIf (cmd).MatchesRegExp("^import$|^transferin$", True) Then
            If TypeOf obj Is DataTable Then
                ' A DataTable is required. A dashboard CMDInfo is built from this part's ID and
                ' the "cmd?args" text, so its RefreshAfterRunning can apply.
                RunTransferIn(Params, obj, BO.CMDInfo.GetDashboardCMDInfo(GetIdValue.ToString, cmd & "?" & urlArgs), ClosingHandler)
            Else
                SendMsg(SatResourceProxy.ResStr("Datatable is empty"))
            End If
        ElseIf (cmd).MatchesRegExp("^delete$", True) Then
            Dim confirmText = velvatixArgs.GetConfirmationText
            If (Not String.IsNullOrEmpty(confirmText)) Then
                ' With a confirmation text, the delete waits for a "deleteapi" confirmation, which
                ' DialogClosed handles. Otherwise it deletes at once.
                ConfirmDialog.Confirm1("deleteapi", velvatixArgs, Me, confirmText)
            Else
                BO.DeleteCmd.Delete(velvatixArgs)
                If (velvatixArgs.TriggerRefresh) Then RefreshUIPart()
                Dim ackMsg = velvatixArgs.GetAcknowledmentMsg()
                If Not String.IsNullOrEmpty(ackMsg) Then SendMsg(ackMsg)
            End If
        ElseIf (cmd).MatchesRegExp("^insertupdate$", True) Then
            ' InsertUpdate returns False on failure, and the failure text is read from the args'
            ' output variable.
            If Not BO.UpdateCmd.InsertUpdate(velvatixArgs) Then SendMsg(velvatixArgs.GetOutputVariable(Of String))
        ElseIf (cmd).MatchesRegExp("^SQL$", True) Then
            ' A SQL command definition built from the shortcut itself provides the connection for
            ' the script.
            Dim info = BO.CMDInfo.GetSQLCMDInfo(cmd)
            RunSqlScript(info, obj)
            If triggerRefresh Then
                Me.RefreshUIPart()
            End If
        Else
            ' Other shortcuts are forwarded. A separate window keeps the requested window and the
            ' data object; the plain path sends only the ID and parameters.
            If (velvatixArgs.ShowInSeperateWindow) Then
                If triggerRefresh Then
                    SendCmd(New velvatixCmdArgs(cmd, DefaultValue(Params)) With {._window = velvatixArgs._window, ._bo = obj, ._RelatedData = Params}, AddressOf RefreshUICallBack)
                Else
                    SendCmd(New velvatixCmdArgs(cmd, DefaultValue(Params)) With {._window = velvatixArgs._window, ._bo = obj, ._RelatedData = Params}, Nothing)
                End If
            Else
                If triggerRefresh Then
                    SendCmd(New velvatixCmdArgs(cmd, DefaultValue(Params)) With {._RelatedData = Params}, AddressOf RefreshUICallBack)
                Else
                    SendCmd(New velvatixCmdArgs(cmd, DefaultValue(Params)) With {._RelatedData = Params}, Nothing)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Receiving the params in string
    ''' </summary>
    ''' <param name="cmd">Could be pf or other cmd. This is to trigger either print form or send data to new dialog</param>
    ''' <param name="arg">Lanletec URL params in string</param>
    ''' <param name="pWindow">Window name, new: new window, dialog: modal window, other: application window (pf)</param>
    ''' <param name="obj">Data will be pass to a new window</param>
    ''' <remarks></remarks>
    Public Overridable Sub RunURLCommand(ByVal cmd As String, ByVal arg As String, Optional pWindow As String = "", _
                Optional obj As Object = Nothing, Optional ClosingHandler As Form.FormClosingEventHandler = Nothing)
        ' Arguments that begin with this fixed marker are passed on as they are; all others are
        ' URL-decoded first, so "a%3D1" becomes "a=1".
        If Not arg.StartsWith("H4sIA") Then arg = HttpUtility.UrlDecode(arg)
        Dim velvatixArgs As New velvatixCmdArgs(cmd, arg, pWindow, obj)
        RunURLCommand(velvatixArgs, ClosingHandler)
    End Sub
    Protected Sub Launch_Post_Rough_A_Held_Journal(ByVal HoldNumber As Integer, ByVal triggerRefresh As Boolean)
        'PostRough hold, This is normal journal base, not BA
        Try
            ' Needs the PostRough permission. The held J object is rebalanced before rough
            ' posting, and the new posting number is reported.
            If UsrMan.Permission.isPermited("velvatix.BO.LA.J.PostRough") Then
                Dim hj = BO.LA.J.GetHoldJ(HoldNumber)
                hj.RecalculateBalance()
                Dim PostNumber = hj.PostRough(False)
                SendMsg("Held journal {0} has been posted", PostNumber)
            Else
                SendMsg("You can not post rough ledger journals")
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Sub Launch_Post_A_Held_Journal(ByVal HoldNumber As Integer, ByVal triggerRefresh As Boolean)
        'Post hold, This is normal journal base, not BA
        Try
            ' Same as the rough variant, but needs the Post permission and calls Post.
            If UsrMan.Permission.isPermited("velvatix.BO.LA.J.Post") Then
                Dim hj = BO.LA.J.GetHoldJ(HoldNumber)
                hj.RecalculateBalance()
                Dim PostNumber = hj.Post(False)
                SendMsg("Held journal {0} has been posted", PostNumber)
            Else
                SendMsg("You can not post ledger journals")
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Calls the API, then shows the acknowledgement message if there is one. Otherwise it shows a
    ''' string output, or else the message of an exception output.
    ''' </summary>
    Private Sub RunAPI(ByVal velvatixArgs As velvatixCmdArgs)
        BO.LanletecAPI.CallAPI(velvatixArgs)
        Dim ackMsg = velvatixArgs.GetAcknowledmentMsg()
        If Not String.IsNullOrWhiteSpace(ackMsg) Then
            ConfirmDialog.Confirm(ackMsg)
        ElseIf velvatixArgs.HavingOutput Then
            Dim sOutput As String = velvatixArgs.GetOutputVariable(Of String)()
            If Not String.IsNullOrWhiteSpace(sOutput) Then
                ConfirmDialog.Confirm(sOutput)
            Else
                Dim eOutput As Exception = velvatixArgs.GetOutputVariable(Of Exception)()
                If eOutput IsNot Nothing Then ConfirmDialog.Confirm(eOutput.Message)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Imports a DataTable into a reference type. A "ute" key sends the table to UTE. Otherwise,
    ''' show=N/0 imports directly (after a pfconfirmation prompt if one is given), and any other
    ''' show value opens the TIUI import screen.
    ''' </summary>
    Protected Friend Sub RunTransferIn(ByVal dic As Dictionary(Of String, String), ByVal importData As DataTable, _
            ByVal info As BO.CMDInfo, Optional ClosingHandler As Form.FormClosingEventHandler = Nothing)
        Try
            If importData IsNot Nothing Then
                Dim triggerRefresh As Boolean = False
                ' An explicit refresh parameter wins; otherwise the command's RefreshAfterRunning
                ' flag decides.
                If dic.ContainsKey("refresh") AndAlso dic("refresh").MatchesRegExp("Y|1|True", True) Then
                    triggerRefresh = True
                ElseIf info IsNot Nothing Then
                    triggerRefresh = info.RefreshAfterRunning
                End If
                If dic.ContainsKey("ute") Then
                    If triggerRefresh Then
                        SendCmd(New velvatixCmdArgs With {._shortCut = "UTE", ._ID = dic("ute"), ._bo = importData, ._window = "Dialog"}, AddressOf RefreshUICallBack)
                    Else
                        SendCmd(New velvatixCmdArgs With {._shortCut = "UTE", ._ID = dic("ute"), ._bo = importData, ._window = "Dialog"}, ClosingHandler)
                    End If
                Else
                    Dim targetId As String = String.Empty
                    ' The target type comes from the default key, or else from the first value.
                    If dic.ContainsKey("") Then
                        targetId = dic("")
                    ElseIf dic.Values.Count > 0 Then
                        targetId = dic.Values(0)
                    End If

                    If info IsNot Nothing Then
                        info.Log(OBJ2XML.DoConvert(importData).ToString)
                        triggerRefresh = triggerRefresh OrElse info.RefreshAfterRunning
                    End If
                    If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
                        Dim confirmText As String = String.Empty
                        If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                        If Not String.IsNullOrEmpty(confirmText) Then
                            ' The field names dic, targetId, importData and triggerRefresh are
                            ' read late-bound in TransferIn_Confirm.
                            Dim params = New With {dic, targetId, importData, triggerRefresh}
                            ConfirmDialog.Confirm1("TransferIn Confirmation", params, Me, confirmText)
                            'Wait for the confirmation dialog action
                        Else
                            ' Runs the import, flags the posted form, refreshes if asked, and
                            ' reports the record count for the target type.
                            Dim r = BO.RefDataImporter.Import(targetId, importData, dic)
                            RunFormFlaggingAfterPosting(dic)
                            Dim msg = String.Format("{0} records of type {1} has been imported", r, targetId)
                            If triggerRefresh Then
                                RefreshUIPart()
                            End If
                            DisplayImportResult(msg)
                        End If
                    Else
                        'open transferin command to run transferin with UI
                        If triggerRefresh Then
                            SendCmd(New velvatixCmdArgs With {._shortCut = "TIUI", ._ID = targetId, ._bo = importData, ._RelatedData = dic, ._window = "Dialog"}, AddressOf RefreshUICallBack)
                        Else
                            SendCmd(New velvatixCmdArgs With {._shortCut = "TIUI", ._ID = targetId, ._bo = importData, ._RelatedData = dic, ._window = "Dialog"}, ClosingHandler)
                        End If
                    End If

                End If
            Else
                SendMsg(SatResourceProxy.ResStr("Datatable is empty"))
            End If
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Continues a confirmed transfer-in with the values captured by RunTransferIn.
    ''' </summary>
    Private Sub TransferIn_Confirm(ByVal data As Object)
        Dim targetId As String = data.targetId
        Dim importData As DataTable = data.importData
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Dim r = BO.RefDataImporter.Import(targetId, importData, dic)
        Dim msg = String.Format("{0} records of type {1} has been imported", r, targetId)
        DisplayImportResult(msg)
        RunFormFlaggingAfterPosting(dic)
        If triggerRefresh Then
            RefreshUIPart()
        End If
    End Sub
    ''' <summary>
    ''' With show=N/0, imports the payroll table and posts it, reporting posted over total. Example:
    ''' 8 of 10 posted shows "8/10". Otherwise it opens the EPI screen.
    ''' </summary>
    Protected Sub LaunchPayRollImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Try
                Dim dt As DataTable = obj
                Dim list = BO.HR.EPRList.Import(dt)
                Dim totalNumberOfRecords = list.Count
                ' PostRevision returns the number posted, which may be less than the number
                ' imported.
                Dim importNumber = list.PostRevision()
                RunFormFlaggingAfterPosting(dic)
                Dim msg = String.Format("{0}/{1} records has been imported", importNumber, totalNumberOfRecords)
                If triggerRefresh Then
                    RefreshUIPart()
                End If
                DisplayImportResult(msg)
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
                TextLogger.Log(ex)
                TextLogger.Flush()
            End Try

        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "EPI", ._bo = obj}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "EPI", ._bo = obj}, Nothing)
            End If
        End If
    End Sub
    Protected Sub LaunchARJImport(ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If triggerRefresh Then
            SendCmd(New velvatixCmdArgs With {._shortCut = "ARJIUI", ._bo = obj}, AddressOf RefreshUICallBack)
        Else
            SendCmd(New velvatixCmdArgs With {._shortCut = "ARJIUI", ._bo = obj}, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' With show=N/0, imports a JI and posts, rough-posts or holds it without the screen. Otherwise
    ''' it opens JIUI. An invalid or empty import also falls back to JIUI, wrapped with INFILE as
    ''' its source.
    ''' </summary>
    Protected Sub LaunchJImport(ByVal obj As Object, ByVal triggerRefresh As Boolean, ByVal dic As Dictionary(Of String, String))
        If Not dic Is Nothing AndAlso dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim postMode = "PostRough"
            ' The mode defaults to PostRough, or Post when RoughMode is 0. Then post, hold and
            ' rough override in that order, so the last one set wins: post=1&hold=1 gives Hold.
            If BO.LA.LDInfo.GetLDInfo.RoughMode.ToInteger = 0 Then postMode = "Post"
            If dic.ContainsKey("post") AndAlso dic("post").MatchesRegExp("y|1", True) Then postMode = "Post"
            If dic.ContainsKey("hold") AndAlso dic("hold").MatchesRegExp("y|1", True) Then postMode = "Hold"
            If dic.ContainsKey("rough") AndAlso dic("rough").MatchesRegExp("y|1", True) Then postMode = "PostRough"
            Dim _j As BO.LA.JI = BO.LA.JI.Import(obj)
            ' Except for Hold, a non-empty ledger parameter must equal the import's LDG after
            ' trimming and upper-casing; otherwise processing stops.
            If Not (postMode = "Hold") AndAlso dic.ContainsKey("ledger") AndAlso dic("ledger").Trim.Length > 0 _
                AndAlso (dic("ledger").Trim.ToUpper <> _j.LDG) Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal is targeted for Ledger {0}. You can not post it to current ledger {1}"), _
                dic("ledger"), _j.LDG)
            End If
            If _j.IsValid AndAlso _j.Count > 0 Then
                Dim confirmText As String = String.Empty
                If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                If Not String.IsNullOrEmpty(confirmText) Then
                    ' .ret carries the JI under the name that LaunchJI_Confirm reads.
                    Dim params = New With {postMode, .ret = _j, dic, triggerRefresh}
                    ConfirmDialog.Confirm1("Journal_Import_Confirmation", params, Me, confirmText)
                    'Wait for the confirmation dialog action
                Else
                    Dim JN As Integer
                    Select Case postMode
                        Case "PostRough", "Post"
                            If postMode = "Post" Then
                                JN = _j.Post(False, False)
                            Else 'roughn
                                JN = _j.PostRough(False, False)
                            End If
                            RunFormFlaggingAfterPosting(dic)
                            If triggerRefresh Then
                                RefreshUIPart()
                            End If
                            Dim msg = String.Format(SatResourceProxy.ResStr("JPOSTED"), JN)
                            DisplayImportResult(msg)
                        Case "Hold"
                            Dim holdNumber = _j.Hold
                            RunFormFlaggingAfterPosting(dic)
                            If triggerRefresh Then
                                RefreshUIPart()
                            End If
                            Dim msg As String = String.Format(SatResourceProxy.ResStr("JHeld"), holdNumber)
                            DisplayImportResult(msg)
                        Case Else
                    End Select

                End If
            Else
                TextLogger.Log(SatResourceProxy.ResStr("Journal is not valid, run in visible mode"))
                Dim jiwrapper = New LA.JIWrapper
                jiwrapper._JI = _j
                jiwrapper._Source = BO.LA.JISource.INFILE
                SendCmd(New velvatixCmdArgs With {._shortCut = "JIUI", ._bo = jiwrapper, ._RelatedData = dic}, Nothing)
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "JIUI", ._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "JIUI", ._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Continues a confirmed journal import with the mode and JI captured earlier, then flags the
    ''' form and refreshes if asked.
    ''' </summary>
    Private Sub LaunchJI_Confirm(ByVal data As Object)
        Dim postMode As String = data.postMode
        Dim _j As BO.LA.JI = data.ret
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Select Case postMode
            Case "PostRough", "Post"
                Dim JN As Integer
                If postMode = "Post" Then
                    JN = _j.Post(False, False)
                Else 'roughn
                    JN = _j.PostRough(False, False)
                End If
                Dim msg = String.Format(SatResourceProxy.ResStr("JPOSTED"), JN)
                DisplayImportResult(msg)
                RunFormFlaggingAfterPosting(dic)
            Case "Hold"
                Dim holdNumber = _j.Hold
                Dim msg As String = String.Format(SatResourceProxy.ResStr("JHeld"), holdNumber)
                DisplayImportResult(msg)
                RunFormFlaggingAfterPosting(dic)
            Case Else
        End Select
        If triggerRefresh Then
            RefreshUIPart()
        End If
    End Sub
    ''' <summary>
    ''' With show=N/0, imports an MI and posts or holds it (hold=y/1). An invalid or empty import
    ''' opens MIUI with INFILE as its source, and any other show value opens MIUI directly.
    ''' </summary>
    Protected Sub LaunchMImport(ByVal obj As Object, ByVal triggerRefresh As Boolean, ByVal dic As Dictionary(Of String, String))
        If Not dic Is Nothing AndAlso dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim postMode = "Post"
            If dic.ContainsKey("hold") AndAlso dic("hold").MatchesRegExp("y|1", True) Then postMode = "Hold"
            Dim _m As BO.PI.MI = BO.PI.MI.Import(obj)
            If _m.IsValid AndAlso _m.Count > 0 Then
                Dim confirmText As String = String.Empty
                If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                If Not String.IsNullOrEmpty(confirmText) Then
                    Dim params = New With {postMode, .ret = _m, dic, triggerRefresh}
                    ConfirmDialog.Confirm1("Movement_Import_Confirmation", params, Me, confirmText)
                    'Wait for the confirmation dialog action
                Else
                    Dim msg As String = String.Empty
                    Select Case postMode
                        Case "Post"
                            ' The batch number of the posted movement goes into the message.
                            Dim N As Object = _m.Post(False).BatchNo
                            RunFormFlaggingAfterPosting(dic)
                            msg = String.Format(SatResourceProxy.ResStr("Movement posted with batch# {0}"), N)
                        Case "Hold"
                            Dim holdNumber = _m.Hold.BatchNo
                            RunFormFlaggingAfterPosting(dic)
                            msg = String.Format(SatResourceProxy.ResStr("Movement posted with batch# {0}"), holdNumber)
                    End Select
                    If triggerRefresh Then RefreshUIPart()
                    DisplayImportResult(msg)
                End If
            Else
                TextLogger.Log(SatResourceProxy.ResStr("Movement is not valid, run in visible mode"))
                Dim miwrapper = New BO.PI.MIWrapper
                miwrapper._MI = _m
                miwrapper._Source = BO.PI.MISource.INFILE
                SendCmd(New velvatixCmdArgs With {._shortCut = "MIUI", ._bo = miwrapper, ._RelatedData = dic}, Nothing)
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs With {._shortCut = "MIUI", ._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs With {._shortCut = "MIUI", ._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Continues a confirmed movement import with the captured mode and MI.
    ''' </summary>
    Private Sub LaunchMImport_Confirm(ByVal data As Object)
        Dim postMode As String = data.postMode
        Dim _m As BO.PI.MI = data.ret
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Dim msg As String = String.Empty
        Select Case postMode
            Case "Post"
                Dim N As Object = _m.Post(False).BatchNo
                msg = String.Format(SatResourceProxy.ResStr("Movement posted with batch# {0}"), N)
                DisplayImportResult(msg)
                RunFormFlaggingAfterPosting(dic)
            Case "Hold"
                Dim holdNumber = _m.Hold.BatchNo
                msg = String.Format(SatResourceProxy.ResStr("Movement posted with batch# {0}"), holdNumber)
                DisplayImportResult(msg)
                RunFormFlaggingAfterPosting(dic)
            Case Else
        End Select
        If triggerRefresh Then
            RefreshUIPart()
        End If
    End Sub
    ''' <summary>
    ''' With show=N/0, imports master/detail purchase orders; obj must be a MasterDetailSet. A
    ''' single invalid order sends the whole set to the POI screen. Otherwise the orders are posted,
    ''' after an optional Confirm1 prompt.
    ''' </summary>
    Protected Sub LaunchPOImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _pos = BO.PO.POH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _po In _pos
                If Not _po.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("PO is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("POI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                Dim confirmText As String = String.Empty
                If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                If Not String.IsNullOrEmpty(confirmText) Then
                    Dim params = New With {_pos, dic, triggerRefresh}
                    ConfirmDialog.Confirm1("PO_Import_Confirmation", params, Me, confirmText)
                    'Wait for the confirmation dialog action
                Else
                    ' PostRevision returns the posted order numbers, which are joined with commas
                    ' in the message.
                    Dim r As List(Of String) = _pos.PostRevision(False)
                    Dim msg = String.Format(SatResourceProxy.ResStr("PO {0} has been posted"), String.Join(",", r.ToArray))
                    DisplayImportResult(msg)
                    RunFormFlaggingAfterPosting(dic)
                    If triggerRefresh Then RefreshUIPart()
                End If
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("POI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("POI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Continues a confirmed purchase-order import with the captured list.
    ''' </summary>
    Private Sub LaunchPOImport_Confirm(ByVal data As Object)
        Dim _pos As BO.PO.POHList = data._pos
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Dim r As List(Of String) = _pos.PostRevision(False)
        Dim msg = String.Format(SatResourceProxy.ResStr("PO {0} has been posted"), String.Join(",", r.ToArray))
        DisplayImportResult(msg)
        RunFormFlaggingAfterPosting(dic)
        If triggerRefresh Then RefreshUIPart()
    End Sub
    ''' <summary>
    ''' Same flow as the purchase-order import, for SOH lists and the SOI screen.
    ''' </summary>
    Protected Sub LaunchSOImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _sos = BO.SO.SOH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _so In _sos
                If Not _so.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("SO is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("SOI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                Dim confirmText As String = String.Empty
                If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                If Not String.IsNullOrEmpty(confirmText) Then
                    Dim params = New With {_sos, dic, triggerRefresh}
                    ConfirmDialog.Confirm1("SO_Import_Confirmation", params, Me, confirmText)
                    'Wait for the confirmation dialog action
                Else
                    Dim r As List(Of String) = _sos.PostRevision(False)
                    RunFormFlaggingAfterPosting(dic)
                    If triggerRefresh Then RefreshUIPart()
                    Dim msg = String.Format(SatResourceProxy.ResStr("SO {0} has been posted"), String.Join(",", r.ToArray))
                    DisplayImportResult(msg)
                End If
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("SOI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("SOI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Continues a confirmed sales-order import with the captured list.
    ''' </summary>
    Private Sub LaunchSOImport_Confirm(ByVal data As Object)
        Dim _sos As BO.SO.SOHList = data._sos
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Dim r As List(Of String) = _sos.PostRevision(False)
        Dim msg As String = String.Format(SatResourceProxy.ResStr("SO {0} has been posted"), String.Join(",", r.ToArray))
        DisplayImportResult(msg)
        RunFormFlaggingAfterPosting(dic)
        If triggerRefresh Then RefreshUIPart()
    End Sub
    ''' <summary>
    ''' Same flow for requisitions and the PRHI screen.
    ''' </summary>
    Protected Sub LaunchPRHImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _pos = BO.PO.PRH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _po In _pos
                If Not _po.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("PR is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("PRHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                Dim confirmText As String = String.Empty
                If dic.ContainsKey("pfconfirmation") Then confirmText = dic("pfconfirmation")
                If Not String.IsNullOrEmpty(confirmText) Then
                    ' The list is stored under the field name _sos because LaunchPRHImport_Confirm
                    ' reads that name.
                    Dim params = New With {._sos = _pos, dic, triggerRefresh}
                    ConfirmDialog.Confirm1("Purchase_Requisition_Import_Confirmation", params, Me, confirmText)
                    'Wait for the confirmation dialog action
                Else
                    Dim r As List(Of String) = _pos.PostRevision(False)
                    RunFormFlaggingAfterPosting(dic)
                    If triggerRefresh Then RefreshUIPart()
                    Dim msg = String.Format(SatResourceProxy.ResStr("PR {0} has been posted"), String.Join(",", r.ToArray))
                    DisplayImportResult(msg)
                End If
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("PRHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("PRHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Continues a confirmed requisition import.
    ''' </summary>
    Private Sub LaunchPRHImport_Confirm(ByVal data As Object)
        Dim _sos As BO.PO.PRHList = data._sos
        Dim dic As Dictionary(Of String, String) = data.dic
        Dim triggerRefresh As Boolean = data.triggerRefresh
        Dim r As List(Of String) = _sos.PostRevision(False)
        Dim msg = String.Format(SatResourceProxy.ResStr("PR {0} has been posted"), String.Join(",", r.ToArray))
        DisplayImportResult(msg)
        RunFormFlaggingAfterPosting(dic)
        If triggerRefresh Then RefreshUIPart()
    End Sub
    ''' <summary>
    ''' Same import flow for RQH. Here the pfconfirmation prompt is answered inline, and a non-OK
    ''' answer is logged and stops the import.
    ''' </summary>
    Protected Sub LaunchRQHImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _rqs = BO.PO.RQH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _rh In _rqs
                If Not _rh.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("Quotation is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("RQHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                ' A missing key yields the empty default, so no prompt is shown.
                Dim confirmText As String = dic.GetValueByKey("pfconfirmation", String.Empty)
                If Not String.IsNullOrEmpty(confirmText) Then
                    If ConfirmDialog.Confirm(confirmText) <> Gizmox.WebGUI.Forms.DialogResult.OK Then
                        TextLogger.Log(SatResourceProxy.ResStr("Answer No to confirmation request"))
                        Exit Sub
                    End If
                End If
                Dim r As List(Of String) = _rqs.PostRevision(False)
                RunFormFlaggingAfterPosting(dic)
                If triggerRefresh Then RefreshUIPart()
                Dim msg = String.Format(SatResourceProxy.ResStr("Quotation {0} has been posted"), String.Join(",", r.ToArray))
                DisplayImportResult(msg)
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("RQHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("RQHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same inline-confirmation import flow for ADH and the ADHI screen.
    ''' </summary>
    Protected Sub LaunchADHImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _adhs = BO.HR.ADH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _ah In _adhs
                If Not _ah.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("Advance is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("ADHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                Dim confirmText As String = dic.GetValueByKey("pfconfirmation", String.Empty)
                If Not String.IsNullOrEmpty(confirmText) Then
                    If ConfirmDialog.Confirm(confirmText) <> Gizmox.WebGUI.Forms.DialogResult.OK Then
                        TextLogger.Log(SatResourceProxy.ResStr("Answer No to confirmation request"))
                        Exit Sub
                    End If
                End If
                Dim r As List(Of String) = _adhs.PostRevision(False)
                RunFormFlaggingAfterPosting(dic)
                If triggerRefresh Then RefreshUIPart()
                Dim msg = String.Format(SatResourceProxy.ResStr("Advance {0} has been posted"), String.Join(",", r.ToArray))
                DisplayImportResult(msg)
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("ADHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("ADHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same inline-confirmation import flow for EAH and the EAHI screen.
    ''' </summary>
    Protected Sub LaunchEAHImport(ByVal dic As Dictionary(Of String, String), ByVal obj As Object, ByVal triggerRefresh As Boolean)
        If dic.ContainsKey("show") AndAlso dic("show").MatchesRegExp("N|0", True) Then
            Dim dss = CType(obj, MasterDetailSet)
            Dim _eahs = BO.HR.EAH.ImportFromDataTable(dss._master, dss._detail)
            Dim isInvalid As Boolean = False
            For Each _ah In _eahs
                If Not _ah.IsValid Then
                    isInvalid = True
                    Exit For
                End If
            Next
            If isInvalid Then
                TextLogger.Log(SatResourceProxy.ResStr("Appraisal is not valid, run in visible mode"))
                SendCmd(New velvatixCmdArgs("EAHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            Else
                Dim confirmText As String = dic.GetValueByKey("pfconfirmation", String.Empty)
                If Not String.IsNullOrEmpty(confirmText) Then
                    If ConfirmDialog.Confirm(confirmText) <> Gizmox.WebGUI.Forms.DialogResult.OK Then
                        TextLogger.Log(SatResourceProxy.ResStr("Answer No to confirmation request"))
                        Exit Sub
                    End If
                End If
                Dim r As List(Of String) = _eahs.PostRevision(False)
                RunFormFlaggingAfterPosting(dic)
                If triggerRefresh Then RefreshUIPart()
                Dim msg = String.Format(SatResourceProxy.ResStr("Appraisal {0} has been posted"), String.Join(",", r.ToArray))
                DisplayImportResult(msg)
            End If
        Else
            If triggerRefresh Then
                SendCmd(New velvatixCmdArgs("EAHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, AddressOf RefreshUICallBack)
            Else
                SendCmd(New velvatixCmdArgs("EAHI", String.Empty) With {._bo = obj, ._RelatedData = dic}, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inside a PartHostingForm the result is shown in a dialog; otherwise it goes to the status
    ''' message.
    ''' </summary>
    Private Sub DisplayImportResult(ByVal msg As String)
        If TypeOf MyHost() Is PartHostingForm Then
            ConfirmDialog.Confirm(msg)
        Else
            SendMsg(msg)
        End If
    End Sub
    ''' <summary>
    ''' Opens a multi-file picker. The reference dictionary rides in Tag to
    ''' UploadDocumentFileConfirmed.
    ''' </summary>
    Protected Sub DocUpload(ByVal dic As Dictionary(Of String, String), ByVal triggerRefresh As Boolean)
        Using upload = New OpenFileDialog()
            upload.Multiselect = True
            upload.CheckFileExists = True
            upload.SupportMultiDottedExtensions = True
            upload.ValidateNames = True
            upload.Title = SatResourceProxy.ResStr("Select document file for uploading")
            AddHandler upload.FileOk, AddressOf UploadDocumentFileConfirmed
            upload.Tag = dic 'to store passing parameters
            upload.ShowDialog()
        End Using

    End Sub
    ''' <summary>
    ''' Saves each chosen file to the user folder under its original name, renaming an existing file
    ''' of that name with a timestamp and ".old" first. The saved paths are then linked to the
    ''' reference given in Tag, and the part refreshes if any file was saved.
    ''' </summary>
    Protected Sub UploadDocumentFileConfirmed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim upload As OpenFileDialog = CType(sender, OpenFileDialog)
        If sender Is Nothing OrElse upload.Files Is Nothing OrElse upload.Files.Count = 0 Then
            _IFileName = String.Empty
            SendMsg("Cancel Upload")
            Exit Sub
        End If
        Dim Counter As Integer = 0
        Dim refreshTriggered As Boolean
        Dim msg = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Dim _refCodes As New List(Of String)
        For Counter = 0 To upload.Files.Count - 1
            Try
                _IFileName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, upload.Files(Counter).OriginalFileName.FileName)
                If My.Computer.FileSystem.FileExists(_IFileName) Then
                    My.Computer.FileSystem.RenameFile(_IFileName, _IFileName.ShortFileName(True) & CStr(Now.ToDateTimeString) & ".old")
                End If
                upload.Files(Counter).SaveAs(_IFileName)
                _refCodes.Add(_IFileName)
                refreshTriggered = True
            Catch ex As Exception
                ' A failing file shows its error, and the remaining files are still processed.
                ConfirmDialog.ShowError(ex.Message)
            End Try
        Next Counter

        ' Files that failed to save are not in _refCodes, so only saved files are linked.
        LinkDocument(upload.Tag, _refCodes, msg)
        If refreshTriggered Then
            RefreshUIPart()
        End If
        TextLogger.Log(msg)
        SendMsg(msg)
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Submits the files and links them to the reference in dic. With no reference the user is
    ''' asked for one and nothing is submitted.
    ''' </summary>
    Private Sub LinkDocument(ByVal dic As Dictionary(Of String, String), ByVal filenames As List(Of String), ByVal msg As String)
        If dic Is Nothing OrElse dic.Count = 0 Then
            SendMsg(SatResourceProxy.ResStr("Please provide Document Reference for uploading documents"))
            Exit Sub
        End If
        Dim _links = BO.DM.DOC.SubmitFile(dic, filenames)
        If _links.Count > 0 Then
            ' The count is taken before the header line is inserted, so it equals the number of
            ' links returned.
            _links.Insert(0, String.Format(SatResourceProxy.ResStr("Uploaded {0} files:"), _links.Count))
            _links.Add(String.Format(SatResourceProxy.ResStr("Link uploaded documents to {0}"), dic.ToParametersString))
            ConfirmDialog.Confirm(String.Join(Environment.NewLine, _links.ToArray))
        Else
            ConfirmDialog.Confirm(SatResourceProxy.ResStr("No file uploaded"))
        End If
    End Sub
    ''' <summary>
    ''' Marks a form-action record after a posting. It needs pfaction, pbformcode and pfdataid in
    ''' the merged dictionary; with any of them missing, nothing happens.
    ''' </summary>
    Protected Sub RunFormFlaggingAfterPosting(Optional ByVal dic As Dictionary(Of String, String) = Nothing)
        Dim _info As BO.PFAInfo

        ' When the part has its own dictionary, the incoming one is merged into that same object,
        ' so the part keeps the added keys.
        Dim _dic = Me._dic
        If _dic Is Nothing Then
            _dic = dic
        Else
            _dic.Merge(dic)
        End If
        If _dic Is Nothing Then Exit Sub

        Dim _action As String = Nothing
        Dim _formId As String = Nothing
        Dim _dataId As String = Nothing
        If _dic.ContainsKey("pfaction") Then
            _action = _dic("pfaction")
            If _dic.ContainsKey("pbformcode") Then
                _formId = _dic("pbformcode")
                If _dic.ContainsKey("pfdataid") Then
                    _dataId = _dic("pfdataid")
                    _info = Nothing
                    If BO.PFAInfoList.ContainsCode(_formId, _action, _info) Then
                        ' The data ID is converted to an integer for the PFA record of this form
                        ' and action.
                        _info.MarkingPFD(_dataId.ToInteger)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the last uploaded file, if it still exists.
    ''' </summary>
    Protected Sub DeleteImportFileAfterSaving()
        If Not String.IsNullOrEmpty(_IFileName) Then
            With My.Computer.FileSystem
                If .FileExists(_IFileName) Then .DeleteFile(_IFileName)
            End With
        End If
    End Sub
    Protected Sub RenameImportFileAfterSaving()
        If Not String.IsNullOrEmpty(_IFileName) Then
            With My.Computer.FileSystem
                ' Keeps the file under a new name that marks it as imported, with the time of
                ' import.
                If .FileExists(_IFileName) Then .RenameFile(_IFileName, String.Format("{0}_Imported_at_{1}.{2}", _IFileName.ShortFileName(True), CStr(Now.ToDateTimeString), _IFileName.Leaf))
            End With
        End If
    End Sub
    ''' <summary>
    ''' Stores the last uploaded file using the DMD Overwrite and ClearSource settings, then links
    ''' it to each non-empty reference with the given transaction type. If linking fails, the file
    ''' is renamed instead.
    ''' </summary>
    Protected Sub AttacheImportFileAfterSaving(ByVal Refs As List(Of String), ByVal pTransType As String)
        If Not String.IsNullOrEmpty(_IFileName) Then
            Dim _dataId As Integer
            With My.Computer.FileSystem
                If .FileExists(_IFileName) Then
                    Dim ow = BO.DM.DMD.GetDMDInfo.Overwrite
                    Dim cs = BO.DM.DMD.GetDMDInfo.ClearSource
                    _dataId = BO.DM.DOC.SubmitFile(_IFileName, ow, cs)
                    Try
                        ' The submission is logged only for a positive document ID.
                        If _dataId > 0 Then
                            TextLogger.Log(SatResourceProxy.ResStr("File {0} has been submitted to storage location"), _IFileName)
                        End If
                        For Each Ref In Refs
                            If Not String.IsNullOrEmpty(Ref) Then
                                Dim c As BO.DM.DOL = BO.DM.DOL.NewDOL(True)
                                c.Reference = Ref
                                c.TransType = pTransType
                                c.DocId = _dataId
                                c.ApplyEdit()
                                c.Save()
                                TextLogger.Log(SatResourceProxy.ResStr("File {0} has been linked to {1}"), _IFileName, Ref)
                            End If
                        Next
                    Catch ex As Exception
                        TextLogger.Log(SatResourceProxy.ResStr("Submittion file {0} failed. Renaming file instead"), _IFileName)
                        TextLogger.Log(ex)
                        RenameImportFileAfterSaving()
                    End Try
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Saves each chosen data file to the user folder, as the document upload does, and calls
    ''' ReadFile after each save with a shared message string. _IFileName points to the last file at
    ''' the end.
    ''' </summary>
    Protected Sub UploadDataFileConfirmed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim upload As OpenFileDialog = CType(sender, OpenFileDialog)
        If sender Is Nothing OrElse upload.Files Is Nothing OrElse upload.Files.Count = 0 Then
            _IFileName = String.Empty
            SendMsg("Cancel Upload")
            Exit Sub
        End If
        Dim Counter As Integer = 0
        Dim refreshTriggered As Boolean
        Dim msg = String.Empty
        Me.Cursor = Cursors.WaitCursor
        For Counter = 0 To upload.Files.Count - 1
            Try
                _IFileName = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, upload.Files(Counter).OriginalFileName.FileName)
                If My.Computer.FileSystem.FileExists(_IFileName) Then
                    My.Computer.FileSystem.RenameFile(_IFileName, _IFileName.ShortFileName(True) & CStr(Now.ToDateTimeString) & ".old")
                End If
                upload.Files(Counter).SaveAs(_IFileName)
                ' ReadFile runs while _IFileName names the file just saved and can add to msg by
                ' reference.
                ReadFile(msg)

                refreshTriggered = True
            Catch ex As Exception
                ConfirmDialog.ShowError(ex.Message)
            End Try
        Next Counter
        If refreshTriggered Then
            RefreshUIPart()
        End If
        TextLogger.Log(msg)
        SendMsg(msg)
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reads the file at _IFileName for a derived part. The base version only reports that reading
    ''' is not implemented.
    ''' </summary>
    Protected Overridable Sub ReadFile(ByRef Msg As String)
        SendMsg("ReadFile is not implemented for reading {0}", _IFileName)
    End Sub


End Class
