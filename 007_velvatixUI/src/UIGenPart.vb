' Provides a generic record-editing screen that routes action-bar, short-command and key commands
' to create, amend, copy, delete, navigate, report, template and user-defined database commands
' for the business object held in _obj. Load builds the action bar's command list from the BO and
' its CMDInfo entries. RouteCommand dispatches each command, and the editing commands pass through
' Execute and then UIAmend. CommandCommit, reached from the OK buttons or the "v" key, runs the
' before-commit scripts, raises onCommandCommit and then runs the after-commit scripts. WP.Tag
' holds the action being edited from RouteCommand until UIReset clears it, _uiStage decides which
' scripts may run, and _CreateFromTemplate_Selected carries a template pick from DialogClosed into
' the matching "_Confirmed" command. The overridable BO methods (BOExists, GetBO, NewBO, DeleteBO,
' Copy, BindBO, CancelEdit, focus helpers) are the points where a derived part supplies real
' record handling.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports System.Text.RegularExpressions

Partial Public Class UIGenPart
#Region "Member/constant/Enum"
    ' Enables you to map the various actions of the D.A.B program to small word shortcuts. Typing the shortcut will indicate to
    ' the system that you want such and such action. This is more convinience than mapping the actions to a F key. For one you are limited
    ' short of functions, second a F key is senseless and hard to remember.
    'With the possibility of mapping an action to small words, you can create your own command given to the commands that you want.
    Private Shared DefaultShortCmdMap As XElement = _
             <maps partID="UIGenPart">
                 <map shortCmd="C" barCmd="Create"/>
                 <map shortCmd="A" barCmd="Amend"/>
                 <map shortCmd="D" barCmd="Delete"/>
                 <map shortCmd="O" barCmd="Copy"/>
                 <map shortCmd="V" barCmd="Query"/>
                 <map shortCmd="F" barCmd="First"/>
                 <map shortCmd="N" barCmd="Next"/>
                 <map shortCmd="B" barCmd="Previous"/>
                 <map shortCmd="L" barCmd="Last"/>
                 <map shortCmd="H" barCmd="Hold"/>
                 <map shortCmd="R" barCmd="Report"/>
                 <map shortCmd="I" barCmd="Print"/>
                 <map shortCmd="X" barCmd="Exit"/>
                 <map shortCmd="S" barCmd="Select"/>
                 <map shortCmd="XL" barCmd="Excel"/>
                 <map shortCmd="XLF" barCmd="ExcelF"/>
                 <map shortCmd="RAU" barCmd="ReportAudit"/>
                 <map shortCmd="TPL" barCmd="Template"/>
                 <map shortCmd="ZC" barCmd="ClearDown"/>
                 <map shortCmd="ZU" barCmd="UnLock"/>
             </maps>

    ' Indicates - its possible to add/reduce by rights (meaning there is no guarantee the user is permited
    ' To do all the command listed, even if the formcontext will list out all the commands.
    ' The actual permission are defined by the formrightgroup and formrightrule

    Friend WithEvents ActionBar1 As New ActionBar With {.Name = "ActionBar1"}
#End Region

#Region "Properties"

    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("Part Security Key"), System.ComponentModel.Description("If don set. get from the name of underlying class name"), System.ComponentModel.Bindable(False), System.ComponentModel.ReadOnly(False), System.ComponentModel.DesignOnly(False)> _
    Public Overrides Property SecurityKey() As String
        Get
            ' The key resolves in order: an explicitly set base key, then the BO's myFullName,
            ' then the literal class name when no BO is loaded yet. Permission checks and the
            ' action bar's BOFullName both use this value.
            If String.IsNullOrEmpty(MyBase.SecurityKey) Then
                If _obj Is Nothing Then
                    Return "UIGenPart"
                End If
                Return _obj.myFullName
            End If
            Return MyBase.SecurityKey
        End Get
        Set(value As String)
            ' A null or empty value is ignored, so assigning blank never clears a key that was set
            ' earlier; the getter then keeps falling back to the BO name.
            If Not String.IsNullOrEmpty(value) Then
                MyBase.SecurityKey = value
            End If
        End Set
    End Property

    Public Overrides Function isPermited() As Boolean
        ' Relies on the resolved SecurityKey, so the answer can change once _obj is assigned.
        Return UsrMan.Permission.isPermited(Me.SecurityKey)
    End Function

    Public Overrides Function GetIdValue() As Object
        ' OpenInfoList passes this value to the selector as its part name.
        If _obj Is Nothing Then
            Return "UIGenPart"
        End If
        Return _obj.myName
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If _obj Is Nothing Then
                Return "UIGenPart"
            End If
            ' The title is a resource lookup keyed by the last segment of the BO's type name, so a
            ' type Ns.Order looks up "Order".
            Return ResStr(_obj.GetType.ToString.Leaf)
        End Get
    End Property
#End Region

#Region "Init/Term"

    Private Sub UIGenPart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Designer hosting must not build runtime controls or query the database.
        If Me.DesignMode Then Return

        ActionBar1.Dock = DockStyle.Top
        ' The bar is added before any early return, so it is present even when no BO or command
        ' list exists.
        Me.Part.Controls.Add(ActionBar1)

        Cursor = Cursors.Arrow

        ' Cached once here and read by DisplayOtherInfo_Of_CurrentRecord on every record change.
        _EnableDocLinkTracker = velvatixContext.EnableDocLinkTracker

        ' Without a BO or a command list, the rest of the setup (navigation, template creation,
        ' error provider, first-load mode) does not happen.
        If _obj Is Nothing Then Return
        If _obj.myCommands Is Nothing Then Exit Sub

        ActionBar1.BOFullName = Me.SecurityKey

        ' The three special buttons are fixed for every generated part; the third is left blank.
        ActionBar1.SpecCmd1 = "Refresh"
        ActionBar1.SpecCmd2 = "Print"
        ActionBar1.SpecCmd3 = String.Empty

        '    get a new set of command list from CMDInfoList
        Dim _CMDInfoList As List(Of CMDInfo) = _
            (From c In CMDInfoList.GetCMDInfoListByObjType(_obj.GetType.ToString) _
             Where c.IsSuspended = False _
             Select c).ToList

        ' Each non-suspended CMDInfo that has a ButtonName becomes a "cmd_<ButtonName>" entry
        ' appended to the BO's own commands, skipping names already present. For example, entries
        ' Post, Void and one without a button name add cmd_Post and cmd_Void plus a single
        ' "Command" entry that opens a chooser.
        If _CMDInfoList.Count > 0 Then
            '  we need to add the new command to the databound commandlist
            Dim AllCMDList = (From c In _CMDInfoList Where (Not String.IsNullOrEmpty(c.ButtonName))).ToList
            ' ToList gives a new list, so appending here leaves _obj.myCommands as it was.
            Dim OContextCmdList = _obj.myCommands.ToList
            If AllCMDList.Count > 0 Then
                For Each _CMD In AllCMDList
                    Dim cmd = String.Format("cmd_{0}", _CMD.ButtonName)
                    If Not OContextCmdList.Contains(cmd) Then
                        OContextCmdList.Add(cmd)
                    End If
                Next
            End If
            ' Any entry lacking a button name cannot get its own button, so one generic "Command"
            ' button is added to reach them through the selector in RouteCommand.
            If AllCMDList.Count < _CMDInfoList.Count Then
                OContextCmdList.Add("Command") ' non hard-code command will be disable
            End If
            ActionBar1.Cmds = OContextCmdList.ToArray
        Else
            ' With no database commands, the bar shows exactly the BO's own command list.
            ActionBar1.Cmds = _obj.myCommands
        End If
        ' Buttons are built only after Cmds is final; changing Cmds later needs another
        ' MakeupMyButtons call.
        ActionBar1.MakeupMyButtons()

        ShowNavigation()
        DisplayOtherInfo_Of_CurrentRecord()
        lnkDocumentLink.Image = velvatixRes.ResImg("miniFile", False, Nothing)

        ' The setter converts the XML map into the dictionary used for typed short commands; a
        ' derived part can assign its own map after this.
        ShortCmdMap = DefaultShortCmdMap

        'set key to TAG
        Me.Part.SetCatMappingLink(Me)

        ' The error provider is wired after binding setup and before field authorization and
        ' template creation.
        SetupErrorProvider()
        ApplyFieldAuthorization()

        ' retrieve file content after apply PropertyfieldMap.XML
        CreateBOFromTemplate()

        ' A launch dictionary with mode "i" or "u" (any case) arms a one-time action that the next
        ' RefreshUIPart performs.
        If _dic IsNot Nothing AndAlso _dic.ContainsKey("mode") AndAlso _dic.Item("mode").MatchesRegExp("^i$|^u$", True) Then
            _isFirstLoad = True
        End If

        Dim frm As Form = ParentForm

        '
        ' OKANDCLOSE
        '   will be visibel only if in dialog mode
        If TypeOf frm Is PartHostingForm AndAlso CType(frm, PartHostingForm)._dialogMode Then
            ' The combined commit-and-close button only makes sense when the part is hosted as a
            ' modal dialog that returns a result.
            btnOKAndClose.Visible = True
        Else
            btnOKAndClose.Visible = False
        End If

    End Sub

    Public Overrides Sub RefreshUIPart()
        ' The flag is consumed on the first refresh after load, so the requested mode runs at most
        ' once; that call skips the base refresh.
        If _isFirstLoad Then
            _isFirstLoad = False
            If _dic IsNot Nothing AndAlso _dic.ContainsKey("mode") Then

                If _dic.Item("mode").ToLower = "i" Then
                    ' Permission is checked on "<SecurityKey>.Create"; with key "Ns.Order" the
                    ' right is "Ns.Order.Create". Without it the part stays in view mode.
                    If UsrMan.Permission.isPermited(String.Format("{0}.{1}", SecurityKey, "Create")) Then
                        RouteCommand("Create")
                    Else
                        UIReset()
                    End If
                ElseIf _dic.Item("mode").ToLower = "u" Then
                    ' Same check against the "<SecurityKey>.Amend" right before entering edit
                    ' mode.
                    If UsrMan.Permission.isPermited(String.Format("{0}.{1}", SecurityKey, "Amend")) Then
                        RouteCommand("Amend")
                    Else
                        UIReset()
                    End If
                End If
            End If
        Else
            ' Every later refresh, or a first one without a recognised mode, goes to the base
            ' behaviour.
            MyBase.RefreshUIPart()
        End If
    End Sub

    Protected Friend Overloads Sub ShowNavigation()

        Dim enable As Boolean

        ' Records loaded from a workflow hide navigation; IsWorkFlowData also posts its workflow
        ' message as a side effect.
        If IsWorkFlowData() Then
            enable = False
        Else : enable = myQueryList() IsNot Nothing
        End If

        ' All six navigation buttons share one visibility, which is on only when the BO supplies a
        ' query list.
        _specButtons.btnFirst.Visible = enable
        _specButtons.btnLast.Visible = enable
        _specButtons.btnNext.Visible = enable
        _specButtons.btnPrevious.Visible = enable
        _specButtons.btnQuery.Visible = enable
        _specButtons.btnNavPosition.Visible = enable

        ' Forces the button container to repaint with the new visibility.
        _specButtons.Update()
    End Sub

    ''' <summary>
    ''' Mirrors velvatixContext.EnableDocLinkTracker; set in Load.
    ''' </summary>
    Dim _EnableDocLinkTracker As Boolean
    Private Sub DisplayOtherInfo_Of_CurrentRecord()
        ' When tracking is off, the link stays hidden for every record.
        If _EnableDocLinkTracker = False Then Me.lnkDocumentLink.Visible = False : Exit Sub

        If _obj Is Nothing Then lnkDocumentLink.Visible = False : Exit Sub
        ' Replacing ":" does not change the length, so this only hides the link when the BO's text
        ' form is empty.
        If String.IsNullOrEmpty(_obj.ToString.Replace(":", "#")) Then lnkDocumentLink.Visible = False : Exit Sub

        Me.lnkDocumentLink.Visible = True

        ' The attachment count is looked up by the BO's plain text form and shown in one of two
        ' localized messages.
        Dim CountStr As Integer = BO.DM.DOLs.GetNumberOfDOLs_ByReference(_obj.ToString)

        If CountStr = 0 Then
            lnkDocumentLink.Text = String.Format(ResStr("{0} has no document attached yet"), _obj.ToString)
        Else : lnkDocumentLink.Text = String.Format(ResStr("There are {0} document(s) attached to {1}"), CountStr, _obj.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Loads the record with the given key, refreshes the bound screen, returns to view mode and
    ''' updates the "position/total" label, e.g. "3/10" for _currentPos 3 and _totalPos 10.
    ''' </summary>
    Protected Sub ShowBO(ByVal ID As String)
        ' This will replace the _ID also
        _obj = _obj.GetBO(ID)

        ' When the loaded BO's key differs from the requested one, the hook is told as if the
        ' record was deleted, so a derived part can drop the stale list entry.
        If _obj.ToString <> ID Then
            InvalidateInfoList("Delete")
        End If

        BindBO()

        ' UIReset also clears WP.Tag and any lock, so showing another record always ends an edit.
        UIReset()
        _specButtons.btnNavPosition.Text = String.Format("{0}/{1}", _currentPos, _totalPos)

        DisplayInfo(_obj)
        DisplayOtherInfo_Of_CurrentRecord()

        ' Returns focus to the bar without selecting the action box.
        ActionBar1.FocusActionBox(False)
    End Sub

    ''' <summary>
    ''' Raised from Complete with the finished command name.
    ''' </summary>
    Public Event onCommandComplete(ByVal cmd As String)
    ''' <summary>
    ''' Raised from CommandCommit between the before and after scripts; UIGenPart_onCommandCommit
    ''' handles it here.
    ''' </summary>
    Public Event onCommandCommit()


#End Region

#Region "MyBase Overrides"
    ''' <summary>
    ''' This function is meant for inception key or any key-pressed event.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As KeyPressEventArgs)
        ' Any exception from a handled key is shown as a message instead of escaping the key
        ' event.
        Try

            Select Case e.KeyChar
                ' "t" opens the record selector only while the action box has focus; otherwise the
                ' key is neither handled here nor passed to the base.
                Case "t"c
                    If ActionBar1.ActionBoxInFocus Then
                        OpenInfoList()
                        Return
                    End If
                Case "v"c
                    ' "v" commits the current edit, the same as the OK button.
                    CommandCommit()
                    Return
                    ' TO list next page of search result            
                Case Chr(34)
                    ' Character code 34 pages the search result down through RouteCommand, which
                    ' passes PageDown to the base.
                    RouteCommand("PageDown")
                    Return
                    'TO list previous  page of search result 
                Case Chr(33)
                    ' Character code 33 pages up the same way.
                    RouteCommand("PageUp")
                    Return
                Case Chr(13) ' key ENTER keyvalue (13) can be catched/handled only here !!
                    ' The Enter key goes to the base handler, like every other unhandled key.
                    MyBase.velvatixKeyDownHandler(sender, e) 'Chr(13) = Key ENTER
                    Return
                Case Else
                    MyBase.velvatixKeyDownHandler(sender, e)
                    Return
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub lnkDocumentLink_Click(sender As Object, e As EventArgs) Handles lnkDocumentLink.Click
        ' The link raises the "Document" command on the bar, which reaches RouteCommand through
        ' the bar's command event.
        ActionBar1.RunCommand("Document")
    End Sub
    Private Sub ActionBar1_ActionBoxCommand(Shortcommand As String) Handles ActionBar1.ActionBoxCommand
        ' Text typed in the action box is passed to SendCmd unchanged.
        SendCmd(Shortcommand)
    End Sub

    Private Sub ActionBar1_BarCommand(command As String) Handles ActionBar1.BarCommand
        ' Clicked bar buttons go straight to RouteCommand.
        RouteCommand(command)
    End Sub

    ''' <summary>
    ''' Finishes a command: returns to view mode, writes an audit entry when the BO type is audited,
    ''' shows a result message and raises onCommandComplete last.
    ''' </summary>
    Protected Sub Complete(ByVal cmd As String)
        ' Resetting first releases the lock and clears WP.Tag before the audit and the completion
        ' handlers run.
        UIReset()
        ' AuditTrail decides per BO whether any audit entry is written; Examine never logs.
        Dim _audit As Boolean = BO.AuditTrail.Audit(_obj)
        Select Case cmd
            Case "Create"
                If _audit Then
                    ALOG.Log(_obj, "Insert", "", Nothing)
                End If
                SendMsg(String.Format(ResStr("Result_Created"), (ResStr(_obj.myName) & " " & _obj.ToString)))
            Case "Amend"
                If _audit Then
                    ALOG.Log(_obj, "Update", "", Nothing)
                End If
                SendMsg(String.Format(ResStr("Result_Saved"), (ResStr(_obj.myName) & " " & _obj.ToString)))
            Case "Delete"
                If _audit Then
                    ALOG.Log(_obj, "Delete", "", Nothing)
                End If
                SendMsg(String.Format(ResStr("Result_Deleted"), (ResStr(_obj.myName) & " " & _obj.ToString)))
            Case "Examine"
                SendMsg(String.Format(ResStr("Result_Examine"), (ResStr(_obj.myName) & " " & _obj.ToString)))
            Case "Copy"
                If _audit Then
                    ALOG.Log(_obj, "Copy", "", Nothing)
                End If
                SendMsg(String.Format(ResStr("Result_Copy"), (ResStr(_obj.myName) & " " & _obj.ToString)))
            ' Other commands are logged under their own name when audited, but show no result
            ' message.
            Case Else
                If _audit Then
                    ALOG.Log(_obj, cmd, "", Nothing)
                End If
        End Select
        RaiseEvent onCommandComplete(cmd)
    End Sub

    ''' <summary>
    ''' process the command coming from the command-bar and also the update-commands 
    ''' through the script interpreter
    ''' </summary>
    ''' <param name="cmd"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try
            ' The command name becomes the pending action that CommandCommit later reads; UIReset
            ' clears it again.
            WP.Tag = cmd

            ' command with "cmd_" is a user defined command from the database

            If cmd.StartsWith("cmd_") Then

                ' Exit Try skips the rest of the routing but still restores the cursor below.
                If _obj Is Nothing Then Exit Try

                'TO check the verb is editable but disable on Screen display (Lanletec CMDInfo Table)
                Dim _CMDInfoList As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(_obj.GetType.ToClassSchemaName)

                ' Only the CMDInfo entries for this BO type are searched, looked up by the type's
                ' class schema name.
                If _CMDInfoList.Count > 0 Then

                    ' "cmd_Post" becomes "Post", which is matched against each entry's ButtonName.
                    Dim _cmdText = Regex.Replace(cmd, "^cmd_", String.Empty)

                    If Not String.IsNullOrEmpty(_cmdText) Then
                        For Each _cmd As CMDInfo In _CMDInfoList
                            If _cmd.ButtonName = _cmdText Then
                                ' Status 1 means closed and 2 suspended; any other status runs the
                                ' command against _obj.
                                If _cmd.Status = 1 Then
                                    SendMsg(ResStr("Selected Command is closed"))
                                ElseIf _cmd.Status = 2 Then
                                    SendMsg(ResStr("Selected command is suspended"))
                                Else
                                    RunUserDefinedCommand(_cmd, _obj)

                                    If _cmd.RefreshAfterRunning Then
                                        RefreshUIPart()
                                    End If
                                End If
                                ' Only the first entry with a matching button name is used.
                                Exit For
                            End If
                        Next
                    End If
                End If

            Else
                Select Case cmd
                    ' The generic "Command" button opens a selector of all this type's CMDInfo
                    ' entries; the pick returns through DialogClosed under the name "RunCmd".
                    Case "Command"
                        If _obj IsNot Nothing Then
                            'TO check the verb is editable but disable on Screen display (Lanletec CMDInfo Table)
                            Dim _CMDInfoList As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(_obj.GetType.ToClassSchemaName)
                            If _CMDInfoList.Count > 0 Then
                                ValueSelector.SelectValue(_CMDInfoList, Me, velvatix.Helper.SatResourceProxy.ResStr("Please select command"), "RunCmd", Nothing, Nothing, "")
                            Else
                                SendMsg("No command available")
                            End If
                        End If

                    ' Clears the record lock no matter who holds it; blocked for workflow records.
                    Case "ClearDown"
                        If IsWorkFlowData() Then Exit Select

                        LOCK.ForceUnLockObject(_obj)
                        SendMsg(ResStr("Record unlocked"))

                    Case "ReportAudit"
                        If _obj Is Nothing Then Exit Select

                        ' Types without auditing get a message and no report.
                        If AuditTrail.Audit(_obj) = False Then

                            SendMsg(ResStr("System doesn't provide auditing for this type of data"))

                        Else
                            '
                            ' BOs implementing IALOG or ICMD interfaces have their own audit route-table
                            ' otherwise they all end up in ALog-Table
                            '
                            If TypeOf (_obj) Is CMD Then
                                ' CMD records read their audit trail from their own CMDInfo row
                                ' looked up by the BO's key; the report name is "AuditReport_"
                                ' plus the full type name.
                                Dim _className = _obj.GetType.ToString
                                Dim _reportName As String = String.Format("AuditReport_{0}", _className)

                                Dim _xls As New List(Of DataTable)
                                _xls.Add(BO.CMDInfoList.GetCMDInfoByID(_obj.ToString).GetAuditTrail)
                                FlexcelOuput_WithData(_xls, "Excel", _reportName, Nothing)
                            Else
                                Dim _className = _obj.GetType.ToString
                                ' Other types read ALOG entries filed under the full type name.
                                Dim AuditList As ALOGInfoList = ALOGInfoList.GetLogForCategory(_className)
                                Dim _RDCode = String.Format("AuditReport_{0}", _className)
                                Dim ds As List(Of DataTable) = AuditList.GetMyReportDataset()
                                ' The export runs only when the dataset has more than one table;
                                ' otherwise the user is told no audit data exists.
                                If ds.Count > 1 Then
                                    FlexcelOuput_WithData(ds, "Excel", _RDCode, Nothing)
                                Else
                                    SendMsg(ResStr("No audit data found"))
                                End If
                            End If
                        End If


                    Case "Document"
                        If _obj IsNot Nothing Then
                            Dim _DQParam As New DM.DQ_ParamsBag

                            ' Linked BOs supply their own document reference and transaction type.
                            If TypeOf (_obj) Is IDocLink Then
                                _DQParam.Reference = CType(_obj, IDocLink).Get_DOL_Reference
                                _DQParam.TransType = CType(_obj, IDocLink).Get_TransType
                            Else
                                ' Otherwise the reference is the BO text with ":" replaced by "#"
                                ' (e.g. "INV:001" gives "INV#001") and the type is the short type
                                ' name; text made only of colons leaves the bag empty.
                                If Not String.IsNullOrEmpty(_obj.ToString.Replace(":", String.Empty)) Then
                                    _DQParam.TransType = _obj.GetType.ToString.Leaf
                                    _DQParam.Reference = _obj.ToString.Replace(":", "#")
                                End If
                            End If

                            ' The document query part opens with the filled bag.
                            SendCmd("DQUI", _DQParam)
                        Else
                            SendMsg(ResStr("Document Reference is empty"))
                        End If

                    Case "Create"
                        If IsWorkFlowData() Then Exit Select
                        ActionBar1.FocusActionBox(False)

                        ' With manually keyed records, a type with exactly one template creates
                        ' from it directly; otherwise the key fields are cleared for the user to
                        ' type a new key.
                        If Not _autoKey Then
                            ' Templates are grouped by the hash code of the full type name, turned
                            ' into text; every template branch and CreateBOFromTemplate use the
                            ' same key.
                            Dim AliasID As String = _obj.GetType.ToString.GetHashCode.ToString
                            Dim _list As TPLInfoList = TPLInfoList.GetTPLInfoListOf(AliasID)
                            If _list.Count = 1 Then
                                Try
                                    Dim aTpl As TPLInfo = _list(0)
                                    Dim _o = aTpl.CreateBO()
                                    If _o IsNot Nothing Then
                                        _obj = _o
                                        BindBO()
                                        ' Remembering the template lets onCommandCommit advance
                                        ' its numbering after a successful commit.
                                        _usedSample = aTpl
                                        UIAmend()
                                        ' Set again after UIAmend so the pending action stays the
                                        ' command that started the edit.
                                        WP.Tag = cmd
                                    End If
                                    ' Exit Select leaves the whole command once the
                                    ' single-template path has run, whether or not a BO came back.
                                    Exit Select
                                Catch ex As Exception
                                    ' A template that fails to build is logged and the user falls
                                    ' back to typing the key.
                                    TextLogger.Log(ex)
                                    EmptyCriteria(WP)
                                    UIDefineCriteria()
                                    Exit Select
                                End Try
                            End If
                            EmptyCriteria(WP)
                            UIDefineCriteria()
                        Else
                            ' Auto-keyed records are created directly, then put into edit mode
                            ' with launch presets applied.
                            If NewBO() Then
                                UIAmend()
                                ApplyPreset()
                                WP.Tag = cmd
                            End If
                        End If


                    Case "Create.FromTemplate" ' Simple TPLInfo
                        If IsWorkFlowData() Then Exit Select

                        ' Clears any earlier pick so a cancelled selector cannot reuse an old
                        ' template code.
                        _CreateFromTemplate_Selected = String.Empty
                        Dim AliasID As String = _obj.GetType.ToString.GetHashCode.ToString
                        Dim _list As TPLInfoList = TPLInfoList.GetTPLInfoListOf(AliasID)

                        ' One template is used at once; several open a selector named after this
                        ' command, whose pick comes back as "Create.FromTemplate_Confirmed".
                        If _list.Count = 1 Then
                            Try
                                Dim aTpl As TPLInfo = _list(0)

                                Dim _o = aTpl.CreateBO()
                                If _o IsNot Nothing Then
                                    _obj = _o
                                    BindBO()
                                    _usedSample = aTpl
                                    UIAmend()
                                    WP.Tag = cmd
                                End If
                                Exit Select
                            Catch ex As Exception
                                TextLogger.Log(ex)
                                EmptyCriteria(WP)
                                UIDefineCriteria()
                                Exit Select
                            End Try
                        End If

                        If _list.Count > 0 Then
                            ValueSelector.SelectValue(_list, Me, velvatix.Helper.SatResourceProxy.ResStr("Select template record"), cmd, Nothing, Nothing, "")
                        Else
                            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("No template available for this type of record. Create without template"))
                            ' With no templates, the plain Create path runs instead.
                            RouteCommand("Create")
                        End If

                    Case "Create.FromTemplate_Confirmed"
                        Dim AliasID As String = _obj.GetType.ToString.GetHashCode.ToString
                        Dim _list As TPLInfoList = TPLInfoList.GetTPLInfoListOf(AliasID)

                        ' The code stored by DialogClosed picks the template; an empty code or no
                        ' match leaves the screen unchanged.
                        If Not String.IsNullOrEmpty(_CreateFromTemplate_Selected) Then

                            Dim _SubList = (From itm As TPLInfo In _list Where itm.Code = _CreateFromTemplate_Selected)
                            If _SubList.Count > 0 Then
                                Dim _tpl = _SubList(0)

                                Dim _o = _tpl.CreateBO()
                                If _o IsNot Nothing Then
                                    _obj = _o
                                    BindBO()
                                    _usedSample = _tpl
                                    UIAmend()
                                    WP.Tag = cmd
                                End If
                            End If
                        End If

                    Case "Examine"
                        UIDefineCriteria()

                    Case "Copy"
                        ' Copy of manually keyed records first asks for the new key; auto-keyed
                        ' records copy immediately.
                        If IsWorkFlowData() Then Exit Select

                        If Not _autoKey Then
                            UIDefineCriteria()
                        Else
                            Copy()
                            DisplayOtherInfo_Of_CurrentRecord()
                        End If

                    Case "Copy.FromTemplate"
                        If IsWorkFlowData() Then Exit Select

                        _CreateFromTemplate_Selected = String.Empty

                        ' Template copies apply only to manually keyed records; auto-keyed ones
                        ' use the plain copy below.
                        If Not _autoKey Then
                            Dim templateCode As String

                            Dim AliasID As String = _obj.GetType.ToString.GetHashCode.ToString
                            Dim _list As TPLInfoList = TPLInfoList.GetTPLInfoListOf(AliasID)

                            templateCode = String.Empty
                            ' Several templates open a selector; exactly one is used at once; none
                            ' falls back to the plain Copy command.
                            If _list.Count > 1 Then
                                ValueSelector.SelectValue(_list, Me, velvatix.Helper.SatResourceProxy.ResStr("Select template record"), cmd, Nothing, Nothing, "")
                            Else
                                If _list.Count = 1 Then
                                    templateCode = _list(0).Code
                                Else
                                    SendMsg(velvatix.Helper.SatResourceProxy.ResStr("No template available for this type of record. Create without template"))
                                    RouteCommand("Copy")
                                    Exit Select
                                End If

                                If Not String.IsNullOrEmpty(templateCode) Then
                                    Dim _SubList = (From itm As TPLInfo In _list Where itm.Code = templateCode)

                                    If _SubList.Count > 0 Then
                                        Dim _tpl = _SubList(0)
                                        Dim _o = _tpl.CreateBO()
                                        If _o IsNot Nothing Then
                                            ' The current record's values are mapped onto the
                                            ' template-built object with mapping exceptions
                                            ' suppressed, so the copy starts from the template and
                                            ' is overlaid by the source fields.
                                            Csla.Data.DataMapper.Map(_obj, _o, True)
                                            _obj = _o
                                            BindBO()
                                            _usedSample = _tpl
                                            UIAmend()
                                            WP.Tag = cmd
                                        End If
                                    Else
                                        UIDefineCriteria()
                                    End If
                                Else
                                    UIDefineCriteria()
                                End If
                            End If
                        Else
                            Copy()
                            DisplayOtherInfo_Of_CurrentRecord()
                        End If
                    Case "Copy.FromTemplate_Confirmed"
                        ' The code picked in the selector, stored by DialogClosed.
                        Dim selectedCode As String = _CreateFromTemplate_Selected

                        If Not String.IsNullOrEmpty(selectedCode) Then
                            Dim AliasID As String = _obj.GetType.ToString.GetHashCode.ToString
                            Dim _list As TPLInfoList = TPLInfoList.GetTPLInfoListOf(AliasID)
                            Dim _SubList = (From itm As TPLInfo In _list Where itm.Code = selectedCode)

                            If _SubList.Count > 0 Then
                                Dim _tpl = _SubList(0)
                                Dim _o = _tpl.CreateBO()
                                If _o IsNot Nothing Then
                                    Csla.Data.DataMapper.Map(_obj, _o, True)
                                    _obj = _o
                                    BindBO()
                                    _usedSample = _tpl
                                    UIAmend()
                                    WP.Tag = cmd
                                End If
                            Else
                                ' A code that matches no template asks for a key instead.
                                UIDefineCriteria()
                            End If

                        End If
                    Case "Template"
                        If IsWorkFlowData() Then Exit Select

                        ' Exit Sub here also skips the cursor reset at the end of the method.
                        If _obj Is Nothing Then Exit Sub

                        Dim PartName As String = "TPLUI"
                        ' The template maintenance part receives the current BO as its argument
                        ' and opens in its own form.
                        Dim _args As New velvatix.Helper.velvatixCmdArgs

                        _args._bo = _obj
                        Dim aPart = UIPartFactory.GetPart(PartName, _args)
                        PartHostingForm.ShowPartForm(aPart, True, "", Nothing)


                    Case "Examine"
                        UIDefineCriteria()

                    Case "Delete"
                        If IsWorkFlowData() Then Exit Select

                        ' Manually keyed deletes first ask for the key; auto-keyed ones go to
                        ' Execute, which confirms.
                        If Not _autoKey Then
                            UIDefineCriteria()
                        Else
                            Execute(cmd)
                        End If

                    Case "Amend"

                        ' Workflow records with a loaded BO enter edit mode directly, skipping
                        ' Execute's existence and lock checks.
                        If IsWorkFlowData() AndAlso _obj IsNot Nothing Then
                            UIAmend()
                        Else
                            Execute(cmd)
                        End If

                    Case "Print"
                        ' Reports run in view mode, so any open edit is dropped first.
                        UIReset()

                        ReportBO_Form()

                    Case "Report"
                        UIReset()
                        ReportBO()

                    Case "ExcelF"
                        UIReset()
                        ToExcelF()

                        ' word reporting ( new style )
                    Case "Word"
                        UIReset()
                        ToMSWord()

                    Case "Excel"
                        If IsWorkFlowData() Then Exit Select
                        UIReset()
                        ToExcel()

                    Case "TransferIn"
                        ' The transfer runs first and the reset follows it.
                        TransferIn()
                        UIReset()
                    Case "TransferOut"
                        TransferOut()
                        UIReset()

                    Case "First"
                        If IsWorkFlowData() Then Exit Select

                        ' Moving to another record is refused while an edit is open, so unsaved
                        ' changes are not replaced.
                        If _uiStage = PartStages.PartView Then
                            GoFirst()
                        Else
                            SendMsg(ResStr("Please finished editing before navigate to other record"))
                        End If
                    Case "Next"
                        If IsWorkFlowData() Then Exit Select

                        If _uiStage = PartStages.PartView Then
                            GoNext()
                        Else
                            SendMsg(ResStr("Please finished editing before navigate to other record"))
                        End If
                    Case "Query", "NavPosition"
                        If IsWorkFlowData() Then Exit Select
                        ' Query and the position label both open the record selector.
                        OpenInfoList()
                    Case "Previous"
                        If IsWorkFlowData() Then Exit Select

                        If _uiStage = PartStages.PartView Then
                            GoPrevious()
                        Else
                            SendMsg(ResStr("Please finished editing before navigate to other record"))
                        End If
                    Case "Last"
                        If IsWorkFlowData() Then Exit Select

                        If _uiStage = PartStages.PartView Then
                            GoLast()
                        Else
                            SendMsg(ResStr("Please finished editing before navigate to other record"))
                        End If
                    Case "Refresh"
                        If IsWorkFlowData() Then Exit Select

                        ' better need to see if the BO exists. Some Imported may be changed to a none existing BO
                        If BOExists() Then
                            GetBO()
                            DisplayOtherInfo_Of_CurrentRecord()
                        Else
                            InvalidateInfoList("Delete")
                        End If

                    Case "Escape"
                        ' Escape drops the edit and returns to view mode.
                        UIReset()
                        SendMsg(ResStr("Result_ESC"))

                    Case Else
                        ' Unknown names, including the "_Confirmed" commands not handled here, go
                        ' to the base part.
                        MyBase.RouteCommand(cmd)
                End Select
            End If

        Catch ex As Exception
            ' Routing errors are shown as a message rather than thrown to the event source.
            SendMsg(ex)
        End Try

        ' Restores the cursor that report commands switch to a wait cursor.
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Applies a command to the record keyed in WP, with branches chosen by whether that record
    ''' already exists.
    ''' </summary>
    Protected Overridable Sub Execute(ByVal cmd As String)

        ' An empty command does nothing.
        If String.IsNullOrEmpty(cmd) Then Exit Sub

        If BOExists() Then
            Select Case cmd
                ' Creating or copying onto an existing key is refused and the user is sent back to
                ' key entry.
                Case "Create", "Copy"
                    SendMsg(String.Format(ResStr("CreateAlreadyExists"), (ResStr(_obj.myName))))
                    UIDefineCriteria()
                Case "Amend"
                    Dim LockedBy As String = String.Empty

                    ' A lockable BO that reports itself locked blocks the edit with its own
                    ' message.
                    If TypeOf (_obj) Is ILockable Then
                        With CType(_obj, ILockable)
                            If .isLocked Then
                                SendMsg(.LockingMessage)
                                Exit Sub
                            End If
                        End With
                    End If

                    ' With record locking off, LockObject is never called; otherwise the edit
                    ' starts only if the lock is obtained, and the message shows LockedBy.
                    If LockRefRec = False OrElse LOCK.LockObject(_obj, LockedBy) Then
                        UIAmend()
                    Else
                        SendMsg(ResStr("This record is being edited by {0}. Try again later."), LockedBy)
                    End If
                Case "Examine"
                    GetBO()
                    Complete(cmd)

                Case "Delete"
                    ' The record is loaded and deleted only after the user confirms; cancelling
                    ' returns to view mode.
                    If ConfirmDialog.Confirm(ResStr("CONFIRM_DELETE")) = DialogResult.OK Then
                        GetBO()

                        ' Complete runs only when DeleteBO reports success, so audit and
                        ' completion follow a real delete.
                        If DeleteBO() Then
                            Complete("Delete")
                        End If
                    Else
                        UIReset()
                    End If
            End Select
        Else
            Select Case cmd
                Case "Create"
                    ' A new key creates a new BO and enters edit mode with presets applied.
                    If NewBO() Then
                        UIAmend()
                        ApplyPreset()
                    End If
                Case "Copy"
                    Copy()
                    DisplayOtherInfo_Of_CurrentRecord()
                ' Amend, Examine and Delete on a missing key show "not exists" and return focus to
                ' the first key field.
                Case "Amend", "Examine", "Delete"
                    SendMsg(String.Format(ResStr("NotExists"), ResStr(_obj.myName), cmd))
                    FocusFirstKey()
            End Select
        End If
    End Sub

    Protected Overridable Sub InvalidateInfoList(ByVal cmd As String)
        ' Does nothing here; ShowBO and Refresh call it with "Delete" so a derived part can react
        ' to a vanished record.
        Exit Sub
    End Sub
#End Region

#Region "Command-Commit"
    Private Sub CommandCommit()
        ' Nothing is committed without a BO or a pending action; after UIReset WP.Tag is empty, so
        ' repeated commits do nothing.
        If _obj Is Nothing Then Return

        Dim _Action As String = StrUtilities.DNz(WP.Tag, String.Empty)
        If String.IsNullOrEmpty(_Action) Then Return

        ' Before scripts run while the stage still says editing; a script failure without command
        ' text is rethrown, stopping the commit here.
        Run_Script_Before_Commiting(_Action)

        ' The BO is treated as a CSLA business object; any other type makes this cast throw to the
        ' caller.
        Dim [mybase] = DirectCast(_obj, Csla.Core.BusinessBase)

        ' Broken rules are only logged; the commit event is raised whether or not the object is
        ' valid.
        If Not [mybase].IsValid Then
            TextLogger.Log("Action '{0}':{1}{2}", _Action, [mybase].GetType.ToString, Environment.NewLine)
            TextLogger.Log([mybase].BrokenRulesCollection.Dump())
        End If

        ' Handlers attached to onCommandCommit do the saving; the after scripts then see the stage
        ' those handlers leave.
        RaiseEvent onCommandCommit()
        ' if corret 
        '－－next --
        '１. clear up the old timers
        '２．set up the new timers
        '  get the script from LanletecCMDInfoList
        Run_Script_After_Commiting(_Action)
        '－－end  --
    End Sub


    ''' <summary>
    ''' Runs the active CMDInfo entries whose calling point matches the pending action before the
    ''' commit event.
    ''' </summary>
    Private Sub Run_Script_Before_Commiting(ByVal _Action As String)
        If String.IsNullOrEmpty(_Action) Then Exit Sub
        'GET command - miss is the command is disable == true 

        Dim _CMDInfoList As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(_obj.GetType.ToString)

        ' Only Delete, Amend, Create, CreateSuppress and Copy have scripts; actions such as
        ' "Create.FromTemplate" match no case and run none.
        Select Case _Action
            Case "Delete"
                ' Delete scripts run only from view mode, because deleting does not enter edit
                ' mode.
                If _uiStage <> PartStages.PartView Then Exit Select
                '--------------------------------------------------------------------------
                'Before Deleted ???  TO check the verb is editable but disable on Screen display (Lanletec CMDInfo Table)
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        ' Calling points are matched by substring, so one CallingPoint value can
                        ' name several points; only Status 0 entries run.
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Deleting") Then
                            Me.ProcessLanletecCommand(_cmd)
                        End If
                    Catch ex As Exception
                        Err_msg.Add(ex.Message)
                        TextLogger.Log(ex)
                        ' A failing entry with empty command text rethrows and ends the commit;
                        ' entries with text are collected and reported together.
                        If _cmd.CmdText = String.Empty Then
                            Throw
                        End If
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    ' Collected errors are shown as one message, one line per failing entry.
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If
            Case "Amend"
                ' Amend scripts run only while the edit has started.
                If _uiStage <> PartStages.StartEdit Then Exit Select
                '--------------------------------------------------------------------------
                'Before Amended ???  TO check the verb is editable but disable on Screen display (Lanletec CMDInfo Table)
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Edit") Then
                            Me.ProcessLanletecCommand(_cmd)
                        End If
                    Catch ex As Exception
                        Err_msg.Add(ex.Message)
                        TextLogger.Log(ex)
                        If _cmd.CmdText = String.Empty Then
                            Throw
                        End If
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If

            Case "Create", "CreateSuppress", "Copy"
                ' Create and Copy scripts also require the edit stage.
                If _uiStage <> PartStages.StartEdit Then Exit Select
                '--------------------------------------------------------------------------
                'Before Created ???  TO check the verb is editable but disable on Screen display (Lanletec CMDInfo Table)
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Creating") Then
                            Me.ProcessLanletecCommand(_cmd)
                        End If
                    Catch ex As Exception
                        Err_msg.Add(ex.Message)
                        TextLogger.Log(ex)
                        If _cmd.CmdText = String.Empty Then
                            Throw
                        End If
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the active CMDInfo entries for the pending action after the commit event; each entry's
    ''' failure is logged and the loop goes on.
    ''' </summary>
    Private Sub Run_Script_After_Commiting(ByVal _Action As String)
        If String.IsNullOrEmpty(_Action) Then Exit Sub
        'GET command - miss is the command is disable == true 

        Dim _CMDInfoList As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(_obj.GetType.ToString)
        Select Case _Action
            Case "Delete"
                ' After scripts require view mode, which the commit handlers reach once the change
                ' is complete.
                If _uiStage <> PartStages.PartView Then Exit Select
                'After Deleted
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Deleted") Then
                            ' Command text starting with "Mail" sends mail, text starting with
                            ' "run" or "execute" (any case) launches a program, and anything else
                            ' runs as a template command, preceded by mail when a mail profile is
                            ' set.
                            If _cmd.CmdText.StartsWith("Mail", StringComparison.InvariantCultureIgnoreCase) Then
                                GenerateMailForUIGenPart(_cmd, _obj)
                            ElseIf _cmd.CmdText.MatchesRegExp("^run|^execute", True) Then
                                RunExternalProgram(_cmd)
                            Else
                                If Not String.IsNullOrEmpty(_cmd.MailProfile) Then
                                    GenerateMailForUIGenPart_Asked(_cmd, _obj, Nothing)
                                End If
                                Dim listObject As New List(Of Object)
                                listObject.Add(_obj)
                                RunTemplateBaseCommand(_cmd, listObject, Nothing)
                            End If
                        End If
                    Catch ex As Exception
                        TextLogger.Log(ex)
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If
            Case "Amend"
                ' Amend after-scripts use the "Complete" calling point.
                If _uiStage <> PartStages.PartView Then Exit Select
                'After Amended
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Complete") Then
                            If _cmd.CmdText.StartsWith("Mail", StringComparison.InvariantCultureIgnoreCase) Then
                                GenerateMailForUIGenPart(_cmd, _obj)
                            ElseIf _cmd.CmdText.MatchesRegExp("^run|^execute", True) Then
                                RunExternalProgram(_cmd)
                            Else
                                If Not String.IsNullOrEmpty(_cmd.MailProfile) Then
                                    GenerateMailForUIGenPart_Asked(_cmd, _obj, Nothing)
                                End If
                                Dim listObject As New List(Of Object)
                                listObject.Add(_obj)
                                RunTemplateBaseCommand(_cmd, listObject, Nothing)
                            End If
                        End If

                    Catch ex As Exception
                        TextLogger.Log(ex)
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If
            Case "Create", "CreateSuppress", "Copy"
                ' Create and Copy after-scripts use the "Created" calling point.
                If _uiStage <> PartStages.PartView Then Exit Select
                'After Created
                Dim Err_msg As New List(Of String)
                For Each _cmd As CMDInfo In _CMDInfoList
                    Try
                        If _cmd.Status = 0 AndAlso _cmd.CallingPoint.Contains("Created") Then
                            If _cmd.CmdText.StartsWith("Mail", StringComparison.InvariantCultureIgnoreCase) Then
                                GenerateMailForUIGenPart(_cmd, _obj)
                            ElseIf _cmd.CmdText.MatchesRegExp("^run|^execute", True) Then
                                RunExternalProgram(_cmd)
                            Else
                                If Not String.IsNullOrEmpty(_cmd.MailProfile) Then
                                    GenerateMailForUIGenPart_Asked(_cmd, _obj, Nothing)
                                End If
                                Dim listObject As New List(Of Object)
                                listObject.Add(_obj)
                                RunTemplateBaseCommand(_cmd, listObject, Nothing)
                            End If
                        End If

                    Catch ex As Exception
                        TextLogger.Log(ex)
                    End Try
                Next
                If Err_msg.Count > 0 Then
                    SendMsg(String.Join(Environment.NewLine, Err_msg.ToArray))
                End If
        End Select
    End Sub

    Private Sub RunExternalProgram(ByVal _cmd As CMDInfo)

        If _cmd Is Nothing Then Return

        ' The BO's properties become a name/value dictionary that ParseParams uses to build the
        ' program's parameters.
        Dim dic As Dictionary(Of String, String) = BOFactory.Obj2Dictionary(_obj)
        Dim _Params = _cmd.ParseParams(dic)
        ' The second argument is False for every program launched from here.
        RunExternalApplication(_Params, False)
    End Sub

#End Region

#Region "Handling UICommmitted"
    ''' <summary>
    ''' This is attached to the button's Click event, as the Handles clause shows.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' Commit errors appear as a message instead of escaping the click handler.
            CommandCommit()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Escape first resets the part; in dialog mode the hosting form then closes as cancelled.
        RouteCommand("Escape")

        Dim frm As Form = ParentForm

        If TypeOf frm Is PartHostingForm AndAlso CType(frm, PartHostingForm)._dialogMode Then
            frm.DialogResult = DialogResult.Cancel
        End If

    End Sub

    Private Sub btnCloseFunction_Click(sender As Object, e As EventArgs) Handles btnOKAndClose.Click
        Try
            ' Commits first; the dialog closes only if no exception occurs.
            CommandCommit()

            Dim frm As Form = ParentForm

            If TypeOf frm Is PartHostingForm AndAlso CType(frm, PartHostingForm)._dialogMode Then
                Dim host As PartHostingForm = CType(frm, PartHostingForm)
                ' The hosting form hands _obj back to its caller, and the "Exit" command goes to
                ' the base routing.
                host._retObject = _obj
                frm.DialogResult = DialogResult.OK
                RouteCommand("Exit")
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region "Create-with-template if it happens"
    ''' <summary>
    ''' Copies launch-dictionary values into matching writable BO properties; dictionary keys are
    ''' lowercase property names, so key "custcode" with value "A1" sets CustCode to "A1".
    ''' </summary>
    Protected Overridable Sub ApplyPreset()
        ' Without launch values or a BO there is nothing to apply.
        If _dic Is Nothing Then Exit Sub

        If _obj Is Nothing Then Exit Sub

        ' One failing property ends the loop; properties after it keep their values and the
        ' failure is logged.
        Try
            Dim arr As List(Of String) = BOFactory.GetWritableProperties(_obj.GetType)

            For Each _prop In arr

                If _dic.ContainsKey(_prop.ToLower) Then
                    'Map(target, value)
                    Csla.Data.DataMapper.SetPropertyValue(_obj, _prop, _dic.Item(_prop.ToLower))
                End If

            Next
        Catch ex As Exception
            TextLogger.Log("Apply preset for object {0}-{1} failed.", _obj.GetType.ToString, _obj.ToString)
            TextLogger.Log(ex)
        End Try

    End Sub

#End Region

#Region "LoadFormat"

    Private Sub UIGenPart_onCommandCommit() Handles Me.onCommandCommit
        ' A template used for this record advances its numbering once and is then forgotten, so a
        ' later commit does not advance it again.
        If _usedSample IsNot Nothing Then
            _usedSample.UpdateCurrentNo()
            _usedSample = Nothing
        End If
    End Sub

    ''' <summary>
    ''' When the launch dictionary names a template, builds a BO from it, saves it when savable,
    ''' rebinds and then applies presets.
    ''' </summary>
    Private Sub CreateBOFromTemplate()
        Try
            If _dic Is Nothing Then Exit Sub
            ' Without a "template" key, neither template creation nor ApplyPreset runs here.
            If _dic.ContainsKey("template") = False Then Exit Sub

            Dim sampleID As String = _dic.Item("template")
            Dim sample As TPLInfo = Nothing

            ' sample receives the template whose code matches, using the same type-hash key as the
            ' template commands.
            If TPLInfoList.ContainsCode(_obj.GetType.ToString.GetHashCode.ToString, sampleID, sample) Then
                ' the code exists in the list
                Dim _o = sample.CreateBO

                If _o IsNot Nothing Then
                    _obj = _o

                    If TypeOf (_obj) Is Csla.Core.BusinessBase Then
                        ' ApplyEdit ends any open edit level so IsSavable reflects the template's
                        ' data.
                        DirectCast(_obj, Csla.Core.BusinessBase).ApplyEdit()

                        If DirectCast(_obj, Csla.Core.BusinessBase).IsSavable Then
                            If TypeOf (_obj) Is Csla.Core.ISavable Then
                                ' CSLA's Save returns the saved object, so _obj is replaced with
                                ' it; the template number advances only after a save.
                                _obj = DirectCast(_obj, Csla.Core.ISavable).Save()
                                sample.UpdateCurrentNo()
                            End If
                        End If
                    End If

                    BindBO()
                End If
            End If

            ' Presets run even when the template code is not found.
            ApplyPreset()
        Catch ex As Exception
            ' Any failure is logged and the part keeps whatever BO it had.
            TextLogger.Log(ex)
        End Try

    End Sub

#End Region

#Region "BO navigation"
    Protected Overridable Function myQueryList() As IList
        ' Without a BO there is no list, which hides navigation and disables list commands.
        If _obj Is Nothing Then Return Nothing
        Return _obj.myQueryList
    End Function

    Protected Sub OpenInfoList()
        Dim _result As IList = myQueryList()
        ' No list, no selector.
        If _result Is Nothing Then Exit Sub

        Try
            ' The modal selector lists the query result titled with the part title; Using disposes
            ' it after the choice.
            Using x As New ModalDialog.ValueSelector(_result, String.Format("{0} - {1}", PartTitle, ResStr("Selector")), String.Empty)
                x._noPartcommand = True
                x._partName = GetIdValue.ToString

                Dim _ret = x.ShowDialog
                If _ret = DialogResult.OK Then
                    ' The selector's index becomes the shown position and the list count the total
                    ' before ShowBO formats them.
                    _currentPos = x.RetIndex
                    _totalPos = myQueryList.Count
                    ShowBO(x.ReturnID)
                End If
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

#Region "UI-system"
    ''' <summary>
    ''' Ends any edit: releases the lock when locking is on, returns to view mode, cancels edits,
    ''' clears the pending action and makes the work panel read-only.
    ''' </summary>
    Protected Overrides Sub UIReset()
        ' unlock the records

        If LockRefRec Then
            LOCK.UnLock(_obj)
        End If

        _uiStage = PartStages.PartView
        CancelEdit()
        ' Clearing the tag makes a later commit do nothing until a new command sets it.
        WP.Tag = String.Empty

        ' Design mode skips all control changes.
        If Not Me.DesignMode Then
            WP.ReadOnlyMode()
            ActionBar1.Enabled = True
            ' The bar comes back enabled, since UIDefineCriteria and UIAmend disable it.
            ActionBar1.FocusActionBox(False)

            _state = State.Ready
            ActionBar1.Update()
            WP.Update()
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first: controls whose name contains "key" are disabled, and
    ''' children of such a control have their text cleared. A textbox "txtCode" inside panel
    ''' "pnlkey" is cleared, not disabled.
    ''' </summary>
    Friend Shared Sub EmptyCriteria(ByVal ctr As Control)
        If ctr Is Nothing Then Exit Sub

        ' The match is a case-sensitive substring, so "Key" in a name does not count.
        If ctr.Name.ToString.Contains("key") Then
            ctr.Enabled = False
        End If
        If ctr.Parent IsNot Nothing AndAlso ctr.Parent.Name.ToString.Contains("key") Then
            ctr.Text = String.Empty
        End If

        Dim cc As Control

        If ctr.Controls.Count > 0 Then
            For Each cc In ctr.Controls
                EmptyCriteria(cc)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Switches to key entry: key fields editable, first key focused and the bar disabled until
    ''' UIReset.
    ''' </summary>
    Protected Overridable Sub UIDefineCriteria()

        _state = State.KeysAccept

        WP.KeyEntryMode()
        FocusFirstKey()

        ActionBar1.Enabled = False

        Update()

    End Sub

    ''' <summary>
    ''' Enters data entry for the loaded BO; the bar stays disabled until commit or Escape ends the
    ''' edit.
    ''' </summary>
    Protected Overrides Sub UIAmend()

        ' An edit started without a command counts as "Amend", so CommandCommit always has an
        ' action to run.
        If StrUtilities.DNz(WP.Tag, "") = "" Then WP.Tag = "Amend"

        ' Before scripts for Amend, Create and Copy require this stage.
        _uiStage = PartStages.StartEdit

        _state = State.DataAccept
        WP.DataEntryMode()
        FocusDataFields()

        ActionBar1.Enabled = False
        Update()

        SendMsg(ResStr("Amending"), ResStr(_obj.myName))

    End Sub
    ''' <summary>
    ''' Shows an IInfo as "Code-Description.suffix" and anything else as "text.suffix"; code "A1",
    ''' description "Widget " and an empty suffix give "A1-Widget.".
    ''' </summary>
    Protected Overridable Sub DisplayInfo(ByVal info As Object, Optional ByVal suffix As String = "")

        If TypeOf (info) Is IInfo Then
            Dim a As IInfo = CType(info, IInfo)
            SendMsg("{0}-{1}.{2}", a.Code, a.Description.Trim, suffix)
            a = Nothing
        Else
            SendMsg("{0}.{1}", info.ToString, suffix)
        End If
    End Sub

#End Region

#Region "InfoList-Navigation"

    Protected Sub GoFirst()

        ' Every navigation step first needs a query list.
        If myQueryList() Is Nothing Then
            SendMsg(ResStr("No InfoList available"))
            Exit Sub
        End If

        Try
            If myQueryList.Count > 0 Then
                ' The local _obj here is the list item; the part's own _obj is replaced by ShowBO.
                Dim _obj = myQueryList(0)
                _currentPos = 1
                _totalPos = myQueryList.Count
                ' The record is reloaded by key, so the screen shows fresh data rather than the
                ' list item.
                ShowBO(_obj.ToString)
                DisplayInfo(_obj, ResStr("Begin of the list"))
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Sub GoNext()
        If myQueryList() Is Nothing Then
            SendMsg(ResStr("No InfoList available"))
            Exit Sub
        End If

        Try
            ' Picks the item whose comparison with the current key returns exactly 1, smallest by
            ' text first; with keys A, C, E and current C the result is E.
            Dim _ret = (From obj As IComparable In myQueryList() _
                       Where obj.CompareTo(_obj.ToString) = 1 Order By obj.ToString).Take(1)

            If _ret.Count > 0 Then
                Dim _obj As IComparable = _ret(0)
                ' The position follows the list's own order through IndexOf, which can differ from
                ' the sorted order used to choose the item.
                _currentPos = myQueryList.IndexOf(_obj) + 1
                _totalPos = myQueryList.Count

                ShowBO(_obj.ToString)

                DisplayInfo(_obj, "")

            Else
                SendMsg(ResStr("End of the list"))
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Sub GoPrevious()
        If myQueryList() Is Nothing Then
            SendMsg(ResStr("No InfoList available"))
            Exit Sub
        End If

        Try
            ' Mirror of GoNext: items comparing as exactly -1, largest first; with A, C, E and
            ' current C the result is A.
            Dim _ret = (From obj As IComparable In myQueryList() _
                       Where obj.CompareTo(_obj.ToString) = -1 _
                       Order By obj.ToString Descending).Take(1)

            If _ret.Count > 0 Then
                Dim _obj As IComparable = _ret(0)
                _currentPos = myQueryList.IndexOf(_obj) + 1
                _totalPos = myQueryList.Count

                ShowBO(_obj.ToString)

                DisplayInfo(_obj, "")

            Else
                ' No smaller key means the current record is first.
                SendMsg(ResStr("Begin of the list"))
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Sub GoLast()

        If myQueryList() Is Nothing Then
            SendMsg(ResStr("No InfoList available"))
            Exit Sub
        End If

        Try
            Dim _count As Integer = myQueryList.Count
            If _count > 0 Then
                ' The last list item by position, not by sort order.
                Dim _obj = myQueryList(_count - 1)

                _currentPos = _count
                _totalPos = myQueryList.Count
                ShowBO(_obj.ToString)
                DisplayInfo(_obj, ResStr("End of the list"))
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
#End Region

#Region "MsWord/Excel Reporting"
    ''' <summary>
    ''' Sends the whole query list as one table to the report part, with the report code taken from
    ''' the BO's class schema name.
    ''' </summary>
    Protected Overridable Sub ReportBO()
        Cursor = Cursors.WaitCursor

        Dim ds As List(Of DataTable) = GetMyReportDataset()
        ' Without a query list no report opens.
        If ds IsNot Nothing Then
            Dim _RDCode As String = _obj.GetType.ToClassSchemaName

            SendCmd("DGUI", New RD_ParamsBag With {.Data = ds, .RdCode = _RDCode})
        End If

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sends only the current record, shredded into one table, to the report part under "&lt;full
    ''' type name&gt;.Form", e.g. "Ns.Order.Form".
    ''' </summary>
    Protected Overridable Sub ReportBO_Form()
        If _obj Is Nothing Then Exit Sub

        Dim RepFormAlias As String = _obj.GetType.ToString & ".Form"
        Dim ds As DataTable

        Dim factory As New ObjectShredder(Of Object)

        ' OverwriteChanges makes the shredded values replace any existing row values.
        ds = factory.ShredSingle(_obj, Nothing, LoadOption.OverwriteChanges)

        If ds IsNot Nothing Then
            Dim _List As New List(Of DataTable)
            _List.Add(ds)
            SendCmd("DGUI", New RD_ParamsBag With {.Data = _List, .RdCode = RepFormAlias})

        End If

    End Sub

    ''' <summary>
    ''' Writes the query list to an Excel file named from the class schema name and then opens it.
    ''' </summary>
    Private Sub ToExcel()
        Cursor = Cursors.WaitCursor
        Dim ds As List(Of DataTable) = GetMyReportDataset()
        If ds IsNot Nothing Then
            Dim _RepName As String = _obj.GetType.ToClassSchemaName
            Dim filename As String = FlexelReporter.CreateReport(ds, _RepName, Nothing)

            SendMsg(ResStr("Your report has been written to the Excel file {0}.xls. Openning {0}.xls ..."), _RepName)
            Process_Start(filename)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ToExcelF()
        If _obj Is Nothing Then Exit Sub

        ' Same single-record table as the form report, written to Excel under "<full type
        ' name>.Form".
        Dim RepFormAlias As String = _obj.GetType.ToString & ".Form"
        Dim ds As DataTable

        Dim factory As New ObjectShredder(Of Object)

        ds = factory.ShredSingle(_obj, Nothing, LoadOption.OverwriteChanges)

        If ds IsNot Nothing Then
            Dim _List As New List(Of DataTable)
            _List.Add(ds)

            Dim filename As String = FlexelReporter.CreateReport(_List, RepFormAlias, Nothing)

            SendMsg(ResStr("Your report has been written to the Excel file {0}.xls. Openning {0}.xls ..."), RepFormAlias)
            Process_Start(filename)
        End If

    End Sub

    Private Sub ToMSWord()
        If _obj Is Nothing Then Exit Sub

        Dim RepFormAlias As String = _obj.GetType.ToString & ".Form"
        Dim ds As DataTable

        Dim factory As New ObjectShredder(Of Object)

        ds = factory.ShredSingle(_obj, Nothing, LoadOption.OverwriteChanges)

        If ds IsNot Nothing Then

            Dim _List As New List(Of DataTable)
            _List.Add(ds)

            ' The single-record table goes through the RTF reporter for Word output.
            Dim filename As String = BO.RtfReporter.CreateReport(_List, RepFormAlias, Nothing)

            SendMsg(ResStr("Your report has been written to the Word file {0}.doc. Openning {0}.doc ..."), RepFormAlias)
            Process_Start(filename)
        End If

    End Sub
    ''' <summary>
    ''' Copies the query list into a List(Of Object) for the shredder and returns it as a one-table
    ''' list, or Nothing when there is no list or no table.
    ''' </summary>
    Protected Overridable Function GetMyReportDataset() As List(Of DataTable)
        If myQueryList() IsNot Nothing Then
            Dim li As New List(Of Object)

            For Each obj In myQueryList()
                li.Add(obj)
            Next

            Dim factory As New ObjectShredder(Of Object)
            Dim ds As DataTable

            ds = factory.Shred(li, Nothing, LoadOption.OverwriteChanges)

            If ds IsNot Nothing Then
                Dim myDataList As New List(Of DataTable)
                myDataList.Add(ds)
                Return myDataList
            End If
        End If
        Return Nothing
    End Function
#End Region

#Region "create Transaction"
    Protected Overridable Sub TransferOut()
        If _obj Is Nothing Then Exit Sub

        ' The dialog collects the code range and file name for the export.
        Using x As New TODL(ResStr("TransferOutPrompt"))

            If x.ShowDialog = DialogResult.OK Then
                Dim fmt As String = velvatixContext.FormatStr_Date
                Try
                    ' SmartDate's default format is shared, so it is switched to "yyyy-MM-dd" for
                    ' the file and restored both after the call and in Finally.
                    SmartDate.SetDefaultFormatString("yyyy-MM-dd")
                    Dim _filename = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, x._filename & ".xml")
                    ' The query list's own TransferOut, when it has one, writes the codes from
                    ' _codeFrom to _codeTo to an XML file in the user folder; its result is shown
                    ' in the message.
                    Dim ret = CallMethodIfImplemented(myQueryList, "TransferOut", x._codeFrom, x._codeTo, _filename)
                    SmartDate.SetDefaultFormatString(fmt)
                    SendMsg(String.Format(ResStr("Result_Transfer_Out"), ret, x._filename))
                    ' The written file is then offered to the user for download.
                    DownloadGateway.Start(_filename, Me)
                Catch ex As Exception
                    SendMsg(ex)
                Finally
                    SmartDate.SetDefaultFormatString(fmt)
                End Try
            End If

        End Using
    End Sub
#End Region

#Region "BO command"
    ''' <summary>
    ''' The base versions only post a message and return False; derived parts override them to work
    ''' with real records.
    ''' </summary>
    Protected Overridable Function BOExists() As Boolean
        SendMsg("BO Exist Not implemented Yet")
    End Function
    Protected Overridable Function GetBO() As Boolean
        SendMsg("not implement Get BO yet")
    End Function
    Protected Overridable Function NewBO() As Boolean
        SendMsg("Get BO Not implemented Yet")
    End Function
    Protected Overridable Function DeleteBO() As Boolean
        SendMsg("Delete Not implemented Yet")
    End Function
    Protected Overridable Sub Copy()
        SendMsg("Copy Not implemented Yet")
    End Sub
#End Region

#Region "TransferIn"
    Public Sub Import(ByVal theFileName As String)
        ' A missing file does nothing.
        If My.Computer.FileSystem.FileExists(theFileName) Then
            ' simple read from Excel into the table.
            Dim reader As New ExcelReader(theFileName)
            ' Reads the workbook's mapped ranges into one table.
            Dim tbl As DataTable = reader.ReadMappingRanges("")

            If tbl IsNot Nothing Then
                ' The transfer-in part receives the full type name and the table read.
                SendCmd(New velvatix.Helper.velvatixCmdArgs("TIUI", _obj.GetType.ToString) With {._bo = tbl}, Nothing)
            End If

        End If
    End Sub

    Protected Overridable Sub TransferIn()
        If _obj Is Nothing Then Exit Sub

        Dim fpath As String = String.Empty
        ' The upload name is "<type name with dots as underscores>_ImportAt<timestamp>", e.g.
        ' "Ns_Order_ImportAt" followed by the time.
        If String.IsNullOrEmpty(fpath) Then
            fpath = String.Format("{0}_ImportAt{1}", _obj.GetType.ToString.Replace(".", "_"), Now.ToDateTimeString())

            Dim tp As New Uploader(Me)
            tp.UploadExcelDataFile(fpath)
            fpath = My.Computer.FileSystem.CombinePath(FileRepository.UserFolder, fpath)
        End If
    End Sub
#End Region

#Region " _common_Event_to_display_on_UI_when_GO_..."
    Protected Overridable Sub CancelEdit()
        ' Base stub; UIReset calls it on every reset, so derived parts override it to undo pending
        ' edits.
        SendMsg("not implement Cancel edit yet")
    End Sub
    ' is called at the same time of GETBO
    Protected Overridable Sub BindBO()
        ' Only sets the extended description when one exists; derived parts extend this to bind
        ' their fields.
        If Not String.IsNullOrEmpty(ExtendedDescriptn) Then
            _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        End If
    End Sub

    Protected Overridable Sub FocusFirstKey()
        ' Base stubs; key-entry and data-entry modes call these to place focus.
        SendMsg("Focus First Not implemented Yet")
    End Sub
    Protected Overridable Sub FocusDataFields()
        SendMsg("Focus Data Not implemented Yet")
    End Sub

#End Region
#Region "Short command - Map"

    ''' <summary>
    ''' Mapping the actions to small word shortcuts
    ''' <example>
    ''' <code>
    ''' <maps part="COPY">
    '''     <map shortCmd="TP" barCmd="TimePeriodSwitch"/>
    ''' </maps>
    ''' </code>
    ''' </example>
    ''' </summary>
    ''' <remarks></remarks>
    Public WriteOnly Property ShortCmdMap As XElement
        Set(ByVal value As XElement)
            ' Each assignment replaces the whole map rather than merging with the previous one.
            _shortCmdMap = New Dictionary(Of String, String)
            Try
                ' Every descendant element counts as a map entry; missing attributes become empty
                ' strings.
                If value IsNot Nothing AndAlso Not value.IsEmpty Then
                    Dim lls = From _map In value.Descendants _
                            Select ShortCmd = StrUtilities.Nz(_map.@shortCmd, String.Empty), BarCmd = StrUtilities.Nz(_map.@barCmd, String.Empty)
                    For Each _sitm In lls
                        ' Keys are trimmed and the first occurrence wins, so "C " and "C" in one
                        ' map keep only the first.
                        If Not _shortCmdMap.ContainsKey(_sitm.ShortCmd.Trim) Then
                            _shortCmdMap.Add(_sitm.ShortCmd.Trim, _sitm.BarCmd.Trim)
                        End If
                    Next
                End If
            Catch ex As Exception
                ' A parse error leaves the entries added so far in place.
                TextLogger.Log("Loading XML - part shortcut failed")
            End Try
        End Set
    End Property
#End Region
#Region "Work-Flow Info"

    Public Function IsWorkFlowData() As Boolean
        ' A workflow-loaded record blocks most commands; each call also shows which workflow it
        ' came from.
        If _wft IsNot Nothing Then
            SendMsg("This record is loaded from workflow {0}({1})", _wft.Descriptn, _wft.WfCode)
            Return True
        End If
        Return False
    End Function
#End Region
#Region "Error Provider"
    Private Sub SetupErrorProvider()
        ' Only a BindingSource data source supports the current-item tracking below.
        If ErrorProvider1.DataSource Is Nothing Then Return
        If TypeOf ErrorProvider1.DataSource IsNot BindingSource Then Return

        Dim oBinding As BindingSource
        oBinding = CType(ErrorProvider1.DataSource, BindingSource)
        ' FixErrorProvider runs whenever the bound current item changes.
        AddHandler oBinding.CurrentChanged, AddressOf FixErrorProvider

    End Sub


    Private Sub FixErrorProvider(sender As Object, e As EventArgs)
        Dim oBinding As BindingSource

        oBinding = CType(ErrorProvider1.DataSource, BindingSource)
        ' this needs to happen whenever the current item  
        ' or property on an item changes.  the CurrentChanged event  
        ' catches the first, and this subscription catches the second.  
        If oBinding.Current Is Nothing Then Return

        If TypeOf oBinding.Current Is System.ComponentModel.INotifyPropertyChanged Then
            Dim iNfy As System.ComponentModel.INotifyPropertyChanged
            iNfy = CType(oBinding.Current, System.ComponentModel.INotifyPropertyChanged)

            ' Removing before adding keeps one subscription when the same item becomes current
            ' again.
            RemoveHandler iNfy.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
            AddHandler iNfy.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
        End If
    End Sub

    Private Sub ErrorProviderHandlesNotifyPropertyChanged(myObject As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        ' The active control is captured before errors are set, so focus can be restored after.
        Dim cCtl As Control = Me.ActiveControl
        ' Only objects reporting their own errors can fill the provider.
        If TypeOf (myObject) IsNot System.ComponentModel.IDataErrorInfo Then Return

        ' we have friendly objects doing the work.  
        Dim iData As System.ComponentModel.IDataErrorInfo = CType(myObject, System.ComponentModel.IDataErrorInfo)

        If TypeOf ErrorProvider1.DataSource IsNot BindingSource Then Return

        Dim oBinding As BindingSource

        oBinding = DirectCast(ErrorProvider1.DataSource, BindingSource)

        Dim b As Binding
        Dim sProp As String

        ' Every binding's control gets the error text the object reports for its bound member; an
        ' empty text clears the icon.
        For Each b In oBinding.CurrencyManager.Bindings
            sProp = b.BindingMemberInfo.BindingMember

            ErrorProvider1.SetIconPadding(b.Control, 3)
            ErrorProvider1.SetIconAlignment(b.Control, ErrorIconAlignment.MiddleLeft)
            ' this call will take care of everything.   each datamember  
            ' in the bindings will query the implementing object as  
            ' to its error state.  if there is an error, an icon  
            ' will display with the appropriate message to the user.  
            ErrorProvider1.SetError(b.Control, iData.Item(sProp))
        Next
        ' Refocusing the original control makes the new icons show.
        If cCtl IsNot Nothing Then
            ' focus the currently active control to force the error icon  
            ' to appear in the ErrorProvider1.
            cCtl.Focus()
        End If
    End Sub

#End Region
    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
        Try
            ' Delete confirmations that return OK are routed as "Delete_Confirmed", which the base
            ' routing handles.
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                Dim o = DirectCast(Sender, ConfirmDialog)
                If o.Name = "Delete" AndAlso o.DialogResult = DialogResult.OK Then
                    RouteCommand("Delete_Confirmed")
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is CmdParameterDlg Then
                Dim o = DirectCast(Sender, CmdParameterDlg)
                If o.DialogResult = DialogResult.OK Then
                    Dim dic As Dictionary(Of String, String) = o.dic
                    Select Case o.Name
                        ' The dialog named in ProcessLanletecCommand resumes that command with the
                        ' user's entries.
                        Case "ProcessLanletecCommand"
                            ProcessLanletecCommand_Asked(o.Info, o.SourceData, dic)
                        Case Else
                            MyBase.DialogClosed(Sender, e)
                    End Select
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim o = DirectCast(Sender, ValueSelector)
                ' Selector results count only when OK was pressed and the selector was opened for
                ' a UIPart.
                If o.DialogResult = DialogResult.OK AndAlso TypeOf (o._targetControl) Is UIPart Then
                    If o.Name = "Create.FromTemplate" Then
                        ' Stores the chosen template code, then runs the matching "_Confirmed"
                        ' command, which reads it.
                        _CreateFromTemplate_Selected = o.Code
                        RouteCommand(o.Name & "_Confirmed")
                    ElseIf o.Name = "Copy.FromTemplate" Then
                        _CreateFromTemplate_Selected = o.Code
                        RouteCommand(o.Name & "_Confirmed")
                    ElseIf o.Name = "RunCmd" Then
                        Dim cmdId As String = o.ReturnID
                        If Not String.IsNullOrEmpty(cmdId) Then
                            Dim aCMDInfo As CMDInfo = CMDInfoList.GetCMDInfoByID(cmdId)
                            ' A command picked from the "Command" list goes through the same
                            ' status checks as a button command.
                            If aCMDInfo.Status = 1 Then
                                SendMsg(ResStr("Selected Command is closed"))
                            ElseIf aCMDInfo.Status = 2 Then
                                SendMsg(ResStr("Selected command is suspended"))
                            Else
                                RunUserDefinedCommand(aCMDInfo, _obj)

                                If aCMDInfo.RefreshAfterRunning Then
                                    RefreshUIPart()
                                End If
                            End If
                        End If
                    ElseIf o.Name = "Query" Then
                        ' A query pick sets the position and total before ShowBO formats them.
                        _currentPos = o.RetIndex
                        _totalPos = myQueryList.Count
                        ShowBO(o.ReturnID)
                    ElseIf Not o.Name = "NoName" Then
                        ' Any other named selector continues as "<name>_Confirmed"; "NoName" just
                        ' shows the chosen record.
                        RouteCommand(o.Name & "_Confirmed")
                    Else
                        Dim sRet As String = o.ReturnID
                        ShowBO(sRet)
                    End If
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors are both logged and shown.
            TextLogger.Log(ex)
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Here only the dialog result is set; the host's return object is not. The button's click is
    ''' handled by btnCloseFunction_Click alone, so the commit runs once.
    ''' </summary>
    Private Sub btnOKAndClose_Click(sender As Object, e As EventArgs)
        Try
            ' An exception from the commit skips setting the dialog result.
            CommandCommit()

            Dim frm As Form = ParentForm
            '   NOTE - 
            '       you probably cannot do a dialog, just status code check
            '
            If TypeOf frm Is PartHostingForm AndAlso CType(frm, PartHostingForm)._dialogMode Then
                frm.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#Region "run Lanletec script"
    ''' <summary>
    ''' Wraps the current BO in a one-row table named after the last segment of the command's
    ''' context, then runs the command as a saved report, a script or SQL, or a BO update.
    ''' </summary>
    Private Sub ProcessLanletecCommand(ByVal info As CMDInfo)
        If _obj Is Nothing Then Exit Sub
        Dim aList As New List(Of Object)
        aList.Add(_obj)
        Dim aTable As DataTable = List2Table.CreateTable(aList, "")
        aTable.TableName = info.CmdContext.Leaf
        Dim tList As New List(Of DataTable)
        tList.Add(aTable)
        If info.SaveReport Then
            ' Commands flagged SaveReport run as template commands on the table with the fourth
            ' argument False.
            RunTemplateBaseCommand(info, tList, Nothing, False)
        ElseIf info.CmdText.MatchesRegExp("^script$|^sql$", True) Then
            If info.NeedToAskUser Then
                ' The dialog's name matches the DialogClosed case that calls
                ' ProcessLanletecCommand_Asked with the user's entries.
                Dim aDlg As CmdParameterDlg = AskUserDialog("ProcessLanletecCommand", info, Nothing)
                aDlg.SourceData = tList
                aDlg.data = _obj
                aDlg.ShowDialog()
            Else
                ' Without questions, the script runs at once with no user entries.
                ProcessLanletecCommand_Asked(info, tList, Nothing)
            End If
        Else
            ' Other command texts validate and update the BO from the table.
            Validate_UpdateBO(info, tList, _obj)
        End If
    End Sub

    Private Sub ProcessLanletecCommand_Asked(ByVal info As CMDInfo, SourceData As List(Of DataTable), userEntries As Dictionary(Of String, String))
        ' The source tables go through the command's template and named range, with user entries
        ' filled in, and the resulting table feeds the SQL script.
        If info.CmdText.MatchesRegExp("^script$|^sql$", True) Then
            Dim tb2 As DataTable = FlexcelTransformer.Transform(SourceData, info.GetTemplateName, info.NameRange, userEntries)
            RunSqlScript(info, tb2)
        End If

        ' Mail is sent whenever a mail profile is set, even for command texts other than script or
        ' SQL.
        If Not String.IsNullOrEmpty(info.MailProfile) Then
            GenerateMailForUIGenPart_Asked(info, _obj, userEntries)
        End If

    End Sub

    Protected Overrides Function GetDataForBackingTemplate() As List(Of DataTable)
        Dim lstOfDs As New List(Of DataTable)

        ' Data is returned only during an edit; in view mode the list is empty.
        If _uiStage <> PartStages.PartView AndAlso _obj IsNot Nothing Then
            Dim aTable As DataTable = List2Table.CreateTable(_obj, _obj.GetType.ToClassSchemaName.Leaf)
            lstOfDs.Add(aTable)
        End If

        Return lstOfDs
    End Function

    Protected Overrides Sub PushVariablesBacktoTheForm(ByVal _variables As Dictionary(Of String, String))
        ' _variables, according to the name convention :"FormName" + "_" + Properties Name
        ' Such as Amt_aa , Price_bb.
        If _obj IsNot Nothing Then
            ' Keys that match no BO property are skipped because mapping exceptions are
            ' suppressed.
            Csla.Data.DataMapper.Map(_variables, _obj, True)
        End If

    End Sub

#End Region

End Class
