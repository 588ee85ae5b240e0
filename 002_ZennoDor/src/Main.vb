' Hosts a single workspace that shows one UI part at a time, and routes text command shortcuts to
' built-in actions, dialogs or parts. On load it fills the client context, connects the user's
' default database and ledger, warns about serial expiry and password age, then launches the
' command carried in the URL arguments or the home page. LaunchCmd is the central dispatcher:
' shortcuts it does not handle itself go to UIPartFactory, and the part that comes back is either
' docked into WorkSpace through DisplayUIPart and AddUIPart or shown in a separate form. Parts
' pushed out of the workspace are kept in _parts under their ToString text, and PartClose brings
' the last kept one back. DialogClosed handles the results of confirmation dialogs and the command
' box (exit, API calls, typed commands) and then passes the event on to the docked part.
' MakeUpLanletecHeader rebuilds the title and indicator text after most context changes.
Imports ZennoDor.ArgsConverter
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI
Imports velvatix.UsrMan
Imports velvatix.UI.Gadget
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Acts as the IPartHost for parts docked in WorkSpace and as the IDialogClosing target that
''' receives confirmation results through DialogClosed.
''' </summary>
Public Class Main : Implements velvatix.UI.IPartHost, velvatix.UI.IDialogClosing

#Region "Init code"
    ''' <summary>
    ''' Sets the "_isWebClient_" client-context flag and runs CheckSecurityPermission right after
    ''' designer initialization, so both happen before Main_Load runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Csla.ApplicationContext.ClientContext("_isWebClient_") = True
        velvatix.Helper.LanletecSerialInfo.CheckSecurityPermission()
    End Sub

    ''' <summary>
    ''' Lower-bounded by NavigatorDefaultWith, so a value below 220 never reaches its callers;
    ''' nothing in this class changes it.
    ''' </summary>
    Private _width As Integer = 220
    ''' <summary>
    ''' Parts displaced from the workspace, keyed by part.ToString(). AddUIPart fills it, and
    ''' CloseUIPart, PartClose and the "ReloadNewEntity" command remove entries. PartClose treats
    ''' the last entry in enumeration order as the part to bring back.
    ''' </summary>
    Private _parts As Dictionary(Of String, velvatix.UI.UIPart) = New Dictionary(Of String, velvatix.UI.UIPart)

    ''' <summary>
    ''' Rebuilding the header on each activation picks up entity, ledger or period changes made
    ''' elsewhere. It also replaces any expiry notice appended to Text.
    ''' </summary>
    Private Sub Main_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        MakeUpLanletecHeader()
    End Sub

    ''' <summary>
    ''' Only keys allowed by the KeyFilter set in Main_Load arrive here. They go to whichever part
    ''' is docked, and are dropped when the workspace holds none.
    ''' </summary>
    Private Sub Main_KeyPress(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim _Part As velvatix.UI.UIPart = GetCurrentPart()
        If _Part IsNot Nothing Then
            _Part.velvatixKeyDownHandler(_Part, e)
        End If
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order because later ones read context set by earlier ones. For
    ''' example, the header built after ConnectToDefaultLedger shows the business entity and ledger
    ''' that were just chosen.
    ''' </summary>
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Distinct FormKeys flag values added with + give the same mask as Or: Escape, Control and
        ' F8.
        Me.KeyFilter = FormKeys.Escape + FormKeys.ControlKey + FormKeys.F8

        ' Exceptions raised on the UI thread without a handler end up in the log and on the status
        ' bar through ShowException.
        AddHandler Application.ThreadException, AddressOf ShowException
        Csla.ApplicationContext.GlobalContext("_LanletecMainForm_") = VWGContext.Current.MainForm
        Me.Width = Screen.PrimaryScreen.WorkingArea.Size.Width
        Me.Height = Screen.PrimaryScreen.WorkingArea.Size.Height

        Dim args As System.Collections.Specialized.NameValueCollection = VWGContext.Current.Arguments

        LoadDefaultSkin()
        SetLocalContext()
        ConnectToDefaultDatabase()
        Csla.ApplicationContext.ClientContext("_Vocabulary_") = velvatix.BO.PS.VOCAs.GetVocabulary()
        ConnectToDefaultLedger()
        MakeUpLanletecHeader()
        BuildUp_Menu_And_NavigatorPage_For_Accessible_Module()
        LoadLang()
        LoadMySettings()
        Localization.Localize(Me.Panel1)
        ' The first-login rule wins over the age rule. The age check runs only when
        ' MaximumPasswordAge converts to a positive integer. With a maximum of 90, a password aged
        ' 90 or 95 days triggers the reminder showing 90, and one aged 89 days does not. Both
        ' branches only show a message; nothing here forces the change.
        If velvatix.Helper.Context.velvatixContext.IsNeverLogin() AndAlso velvatix.UsrMan.PasswordRules.GetPasswordRules.ChangePasswordInTheFirstLogin Then
            velvatix.UI.ConfirmDialog.Confirm(velvatix.Helper.SatResourceProxy.ResStr("Please change your password"))
        ElseIf velvatix.Helper.jalratoExtensions.ToInteger(velvatix.UsrMan.PasswordRules.GetPasswordRules.MaximumPasswordAge) > 0 Then
            If velvatix.BO.PS.UTR.GetPasswordAge >= velvatix.Helper.jalratoExtensions.ToInteger(velvatix.UsrMan.PasswordRules.GetPasswordRules.MaximumPasswordAge) Then
                velvatix.UI.ConfirmDialog.Confirm(velvatix.Helper.SatResourceProxy.ResStr("You need to change your password after each {0} days."), velvatix.Helper.jalratoExtensions.ToInteger(velvatix.UsrMan.PasswordRules.GetPasswordRules.MaximumPasswordAge))
            End If
        End If

        ' URL arguments are converted into velvatixCmdArgs and their ShortCut is launched; without
        ' arguments the home page opens. If there was no default database,
        ' ConnectToDefaultDatabase has already launched "CD" by this point.
        If args.Count > 0 Then
            Dim ParsedArgs As velvatixCmdArgs = ArgsConverter.Args2pbsCmdArgs(args)
            LaunchCmd(ParsedArgs.ShortCut, ParsedArgs)
        Else
            LaunchCmd("Home", Nothing)
        End If

        ' Writes out the log entries that were buffered during startup.
        TextLogger.Flush()

    End Sub

    ''' <summary>
    ''' An empty default database code opens the "CD" part so the user can pick one. Any failure is
    ''' only logged, and Main_Load carries on with the remaining steps.
    ''' </summary>
    Private Sub ConnectToDefaultDatabase()
        Try
            Dim DbKey As String = velvatix.BO.CD.GetMyDefaultDatabaseCode()
            If Not String.IsNullOrEmpty(DbKey) Then
                Dim msg As String = CD.ChangeDB(DbKey, False)
                ' The switched-to entity is verified and repaired before anything reports or
                ' displays it.
                velvatix.BO.DBO.VerifyAndRepair_CurrentEntity()
                ' ChangeDB's returned text goes on a second line. DisplayMsg shows only the first
                ' line on the status bar and keeps the full text for ShowFullMessage_Click.
                Me.DisplayMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Current Database is {0} now {1}{2}"), DbKey, System.Environment.NewLine, msg))
                velvatix.Helper.TextLogger.Log(msg)
                velvatix.Helper.TextLogger.Flush()
                MakeUpLanletecHeader()
            Else
                LaunchCmd("CD", Nothing)
            End If
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub ConnectToDefaultLedger()
        Try
            Dim installRep As New velvatix.BO.INSTALRepository()
            ' The ledger is stored per user: user code "U1" gives the key "DefaultLDG:U1". When no
            ' such key exists, nothing is switched and the header is left as it was.
            Dim storingKey As String = "DefaultLDG:" & velvatix.Helper.Context.velvatixContext.CurrentUserCode()
            If installRep.DataExists(storingKey) Then
                Dim _DF_CMNDB As String = installRep.LoadFromRepository(storingKey, False)
                velvatix.BO.LA.BD.SwitchLedger(_DF_CMNDB)
                Me.DisplayMsg(String.Format("Current Business Unit - Ledger is : {0}-{1}", velvatix.Helper.Context.velvatixContext.CurrentBECode(), velvatix.Helper.Context.velvatixContext.CurrentLDG))
                MakeUpLanletecHeader()
            End If

        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the saved help size to both HelpViewer and ValueSelector unless the user has resized
    ''' that window (mySizeChanged). Because the mySizeChanged check runs on every call, calling
    ''' this both from SetLocalContext and later in Main_Load never overrides a size the user chose.
    ''' </summary>
    Friend Sub LoadMySettings()
        If Not velvatix.UI.HelpViewer.mySizeChanged Then
            velvatix.UI.HelpViewer.MyWidth = velvatix.Helper.jalratoExtensions.ToInteger(velvatix.BO.SettingsProvider._Help_Size_Width)
            velvatix.UI.HelpViewer.MyHeight = velvatix.Helper.jalratoExtensions.ToInteger(velvatix.BO.SettingsProvider._Help_Size_Height)
        End If
        If Not velvatix.UI.ValueSelector.mySizeChanged Then
            velvatix.UI.ValueSelector.MyWidth = velvatix.Helper.jalratoExtensions.ToInteger(velvatix.BO.SettingsProvider._Help_Size_Width)
            velvatix.UI.ValueSelector.MyHeight = velvatix.Helper.jalratoExtensions.ToInteger(velvatix.BO.SettingsProvider._Help_Size_Height)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Stores the current user's employee code, email and serial info in the client context. On any
    ''' failure the error is shown and "SerialInfo" is set to Nothing, while keys written before the
    ''' failure keep their values.
    ''' </summary>
    Private Sub SetLocalContext()
        LoadMySettings()
        Try
            Dim User As String = velvatix.Helper.Context.velvatixContext.CurrentUserCode()
            Dim Info As ODInfo = velvatix.UsrMan.ODInfoList.GetODInfo(User)
            Csla.ApplicationContext.ClientContext("EmplCode") = Info.EmplCode
            Csla.ApplicationContext.ClientContext("Email") = Info.Email
            Csla.ApplicationContext.ClientContext("SerialInfo") = velvatix.Helper.LanletecSerialInfo.FetchSerialInfo

        Catch ex As Exception
            velvatix.UI.ConfirmDialog.ShowError(ex)
            Csla.ApplicationContext.ClientContext("SerialInfo") = Nothing
        End Try
       
    End Sub

    ''' <summary>
    ''' Handles the names of buttons and menu items. An unknown name changes nothing except the
    ''' header rebuild that follows the Select. Any exception is only logged.
    ''' </summary>
    Private Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Home", "home"
                    LaunchCmd("home", Nothing)
                Case "Exit" 'Exit lanletec
                    ' Only opens a confirmation named "Exit". The actual logout happens in
                    ' DialogClosed when that dialog closes with OK.
                    velvatix.UI.ConfirmDialog.Confirm1("Exit", Nothing, Nothing, "Do you want to Exit Lanletec?")

                Case "CD" 'change database
                    LaunchCmd("CD", Nothing)

                Case "Gmail" 'change background
                    ' The theme is kept in the settings store and in a "theme" cookie, so it is
                    ' remembered in both places.
                    Context.CurrentTheme = "Gmail"
                    velvatix.BO.SettingsProvider._Current_Skin_Mode = Context.CurrentTheme
                    velvatix.BO.SettingsProvider.StoreSettings()
                    Dim _rep As New velvatix.UI.CookieRepository()
                    _rep.SaveToRepository("theme", "Gmail", False)

                Case "DDB"
                    LaunchCmd("DDB", Nothing)
            End Select
            ' Runs after every routed command, including names that matched no Case.
            Me.MakeUpLanletecHeader()
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try
       
    End Sub

    Private Sub LoadDefaultSkin()
    End Sub

    Private Sub LoadLang()
    End Sub

    ''' <summary>
    ''' In the title, {2} is the version, {0}-{1} are the business entity and ledger, and {3} is a
    ''' notice that is filled only when there is no serial info. With entity "B01" and ledger "L1",
    ''' the title contains "working@B01-L1.". Any failure goes to the status bar instead of
    ''' propagating.
    ''' </summary>
    Private Sub MakeUpLanletecHeader()
        Try
            Dim ver As String = My.Application.Info.Version.ToString()
            Dim ser As String = String.Empty
            If velvatix.Helper.Context.velvatixContext.MySerialInfo Is Nothing Then
                ser = "Serialization Expired!Please contact : support@vendor.example for information"
            End If

            Me.Icon = velvatix.UI.velvatixRes.ResIco("Lanletec.png", True)
            Me.Text = String.Format("Lanletec v.{2}: working@{0}-{1}.{3}",
                velvatix.Helper.Context.velvatixContext.CurrentBECode(),
                velvatix.Helper.Context.velvatixContext.CurrentLDG(),
                ver, ser)

            ' Indicator layout is user@server-database, then the client's host address, then the
            ' current period text, separated by "|".
            Me.IndicatorPanel.Text = String.Format("{0}@{1}-{2}|IP:{3}| Current Period: {4}",
                                                   velvatix.Helper.Context.velvatixContext.CurrentUserCode,
                                                    velvatix.Helper.Context.velvatixContext.ServerName(),
                                                    velvatix.Helper.Context.velvatixContext.SQLDatabase(),
                                                    Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.UserHostAddress,
                                                    velvatix.BO.LA.LDInfo.CurrentPeriod.Text)
        Catch ex As Exception
            Me.DisplayException(ex)
        End Try
       
    End Sub


    ''' <summary>
    ''' With the default _width of 220 this returns 220, and any smaller width is raised to 220.
    ''' </summary>
    Public Function NavigatorDefaultWith() As Integer
        Return Math.Max(220, _width)
    End Function

    ''' <summary>
    ''' Only checks the serial's expiry here. Missing serial info produces a status message, and an
    ''' expired serial produces a confirmation dialog. A serial that expires within 30 days gets a
    ''' notice appended to the title: expiry 20 days ahead puts ExpiryDate minus 30 ten days in the
    ''' past, so the notice shows, while expiry 40 days ahead shows nothing.
    ''' </summary>
    Private Sub BuildUp_Menu_And_NavigatorPage_For_Accessible_Module()
        Dim sInfo As LanletecSerialInfo = velvatix.Helper.Context.velvatixContext.MySerialInfo
        If sInfo Is Nothing Then
            DisplayMsg(SatResourceProxy.ResStr("Serialization Info is empty"))
            Return
        End If

        ' The expired branch only informs the user; its Return skips the near-expiry notice and
        ' nothing else is blocked.
        If sInfo.ExpiryDate < Today Then 'Let user work 
            velvatix.UI.ConfirmDialog.Confirm(SatResourceProxy.ResStr("You Serial Number has been expired on {0:dd-MMM-yyyy}. Please contact Your software provider for a new one."), sInfo.ExpiryDate)
            Return
        ElseIf DateAdd(DateInterval.Day, -30, sInfo.ExpiryDate) < Today Then
            'alert user in 30 days before expired
            Dim strMsg As String = String.Format(SatResourceProxy.ResStr("Serial Number will be expired on {0:dd-MMM-yyyy}"), sInfo.ExpiryDate)
            ' The notice lasts until MakeUpLanletecHeader rewrites Text, e.g. on the next
            ' activation.
            Me.Text += " " & strMsg
        End If
    End Sub

    ''' <summary>
    ''' Routes by the sender's Name, so the button must be named like a RouteCommand case such as
    ''' "Exit" or "CD". A sender that is not a Button fails the cast.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RouteCommand(CType(sender, Button).Name)
    End Sub

    Private Sub WorkSpace_CloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.RouteCommand(CType(sender, Button).Name)
    End Sub


    Private Sub ShowException(sender As Object, e As Gizmox.WebGUI.Forms.ThreadExceptionEventArgs)
        DisplayException(e.Exception)
    End Sub

    ''' <summary>
    ''' Dispatches on the dialog that closed, then forwards the event to the docked part. Only some
    ''' paths reach the forwarding step: Exit cancelled, a completed or failed API call, and senders
    ''' that are neither ConfirmDialog nor CommandBox. Exit confirmed, an API dialog not closed with
    ''' OK, other confirmations and every CommandBox return early.
    ''' </summary>
    Public Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements velvatix.UI.IPartHost.DialogClosed, velvatix.UI.IDialogClosing.DialogClosed
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim dia As ConfirmDialog = CType(Sender, ConfirmDialog)
                If dia.Name = "Exit" AndAlso dia.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then

                    ' The report server is taken from the current business entity before logout
                    ' and session abandonment, which come next. After logout the browser is
                    ' redirected there only when a server is set.
                    Dim reportServer As String = String.Empty
                    Dim DBI As velvatix.BO.PS.DBInfo = TryCast(velvatix.Helper.Context.velvatixContext.CurrentBusinessEntity, velvatix.BO.PS.DBInfo)
                    If DBI IsNot Nothing Then
                        reportServer = DBI.ReportServer
                    End If

                    velvatix.UsrMan.velvatixPrincipal.Logout()
                    velvatix.BO.PS.UTR.WriteLogOutEvent()
                    Context.IsLoggedOn = False
                    VWGContext.Current.HttpContext.Session.Abandon()

                    Dim _rep As New velvatix.UI.CookieRepository()
                    ' Blanks the "lanletec" cookie as part of logging out.
                    _rep.SaveToRepository("lanletec", String.Empty, False)

                    If Not String.IsNullOrWhiteSpace(reportServer) Then
                        VWGContext.Current.Redirect(reportServer)
                    End If
                    ' Returning here keeps the post-processing below from touching parts after the
                    ' session has been abandoned.
                    Return
                ElseIf dia.Name = "Exit" Then
                    RouteCommand("Home")
                ElseIf dia.Name.StartsWith("API") Then
                    Dim CmdArgs As velvatixCmdArgs = CType(dia.GetAttachedData(), velvatixCmdArgs)
                    If dia.DialogResult <> Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Return
                    End If
                    velvatix.BO.LanletecAPI.CallAPI(CmdArgs)
                    ' Output is shown in this order of preference: the acknowledgment text, then a
                    ' string output, then an exception output, which is shown as an error. If none
                    ' of these is set, nothing is shown.
                    Dim Ack As String = CmdArgs.GetAcknowledmentMsg
                    If Not String.IsNullOrWhiteSpace(Ack) Then
                        DisplayMsg(Ack)
                    ElseIf CmdArgs.HavingOutput Then
                        Dim result As String = CmdArgs.GetOutputVariable(Of System.String)
                        If Not String.IsNullOrWhiteSpace(result) Then
                            DisplayMsg(result)
                        Else
                            Dim OutEx As Exception = CmdArgs.GetOutputVariable(Of System.Exception)
                            If OutEx IsNot Nothing Then
                                velvatix.UI.ConfirmDialog.ShowError(OutEx)
                            End If
                        End If
                    End If
                Else
                    Return
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is CommandBox Then
                Dim dia As CommandBox = CType(Sender, CommandBox)
                ' "Exit" goes to the exit confirmation. Any other typed text is parsed as a
                ' URL-style link, and its ShortCut is launched with the parsed arguments.
                Select Case dia._cmd
                    Case "Exit"
                        RouteCommand(dia._cmd)
                    Case Else
                        Dim Args As velvatixCmdArgs = velvatixCmdArgs.NewArgsFromURLLink(dia._cmd)
                        LaunchCmd(Args.ShortCut, Args)
                End Select
                Return
            End If
        Catch ex As Exception
            DisplayException(ex)
        End Try

        'Post Processing
        If Me.WorkSpace.Controls.Count > 0 AndAlso Me.WorkSpace.Controls.Item(Me.WorkSpace.Controls.Count - 1) IsNot Nothing Then
            Dim Part As Control = Me.WorkSpace.Controls.Item(Me.WorkSpace.Controls.Count - 1)
            If TypeOf Part Is UIPart Then
                CType(Part, UIPart).DialogClosed(Sender, e)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same CultureInfo for the thread and the web UI, then forces "." as decimal
    ''' separator and "," as group separator whatever the culture. Under "vi-VN", which normally
    ''' writes 1.234,5, the value then formats as 1,234.5.
    ''' </summary>
    Friend Shared Sub ChangeCulture(ByVal cultureName As String, ByVal cultureUIName As String)
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(cultureName, True)
        Gizmox.WebGUI.Forms.VWGContext.Current.CurrentUICulture = System.Threading.Thread.CurrentThread.CurrentCulture
        Gizmox.WebGUI.Forms.VWGContext.Current.CurrentUICulture.NumberFormat.NumberDecimalSeparator = "."
        Gizmox.WebGUI.Forms.VWGContext.Current.CurrentUICulture.NumberFormat.NumberGroupSeparator = ","

        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = ","

    End Sub

    Friend Shared Sub DetectCulture()
        ' Upper-casing lets "vn", "Vi" and similar spellings match. Any value not listed falls
        ' back to en-US.
        Dim langue As String = SettingsProvider._DefaultLanguage.ToString.ToUpper
        Select Case langue
            Case "VN", "VI"
                ChangeCulture("vi-VN", "vi")
            Case "RU", "ru"
                ChangeCulture("ru-RU", "ru")
            Case Else
                ChangeCulture("en-US", "en")

        End Select
    End Sub

    Private Sub ShowLogFile_Click(sender As System.Object, e As System.EventArgs) Handles mnuDownloadLogFile.Click
        ' Offers today's log file for download only when it exists; otherwise the click does
        ' nothing.
        Dim FileName As String = velvatix.Helper.TextLogger.GetToDayLogFileName()
        If My.Computer.FileSystem.FileExists(FileName) Then
            velvatix.UI.DownloadGateway.Start(FileName, Me)
        End If

    End Sub


    Private Sub ShowFullMessage_Click(sender As System.Object, e As System.EventArgs) Handles ShowFullMessage.Click
        ' The Tag holds the full text last passed to DisplayMsg, including lines the status bar
        ' left out.
        If StatusBarPanel1.Tag IsNot Nothing Then
            velvatix.UI.ConfirmDialog.ShowError(StatusBarPanel1.Tag.ToString())
        End If
    End Sub
    Private Sub btnAbout_Click(sender As System.Object, e As System.EventArgs) Handles btnAbout.Click
        Try
            About.Popup()
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub MenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles btnExitLanletec.Click
        RouteCommand("Exit")
    End Sub

    Private Sub MenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles btnChangePassword.Click
        ' "CP", "CB", "CD" and "Reset" are plain shortcuts. "Reset" is handled inside LaunchCmd,
        ' while the others reach its Case Else and are built by UIPartFactory.
        LaunchCmd("CP", Nothing)
    End Sub

    'Change Budget
    Private Sub MenuItem7_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeBudget.Click
        LaunchCmd("CB", Nothing)
    End Sub

    'LaunchCmd Command "CD" to change db
    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeDB.Click
        LaunchCmd("CD", Nothing)
    End Sub

    Private Sub MenuItem8_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshRefData.Click
        LaunchCmd("Reset", Nothing)
    End Sub

    ''' <summary>
    ''' The command box's closing is handled by DialogClosed, which reads its _cmd field to decide
    ''' what to launch.
    ''' </summary>
    Private Sub btnCommand_Click(sender As System.Object, e As System.EventArgs) Handles btnCommand.Click
        Using dia As New CommandBox()
            AddHandler dia.FormClosing, AddressOf DialogClosed
            dia.ShowDialog()
        End Using

    End Sub

    Private Sub commandLabel_LinkClicked(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.LinkLabelLinkClickedEventArgs) Handles commandLabel.LinkClicked
        Using dia As New CommandBox()
            AddHandler dia.FormClosing, AddressOf DialogClosed
            dia.ShowDialog()
        End Using
    End Sub

#Region "Implement IPartHost"

    Protected Sub SetResult(theResult As Gizmox.WebGUI.Forms.DialogResult, data As Object) Implements velvatix.UI.IPartHost.SetResult

    End Sub

    ''' <summary>
    ''' The main form always reports itself as a modeless host.
    ''' </summary>
    Public Function GetModality() As velvatix.UI.ModalityMode Implements velvatix.UI.IPartHost.GetModality
        Return velvatix.UI.ModalityMode.Modeless
    End Function

    ''' <summary>
    ''' The exception is logged and flushed before the status bar shows its message.
    ''' </summary>
    Public Sub DisplayException(ByVal ex As System.Exception) Implements velvatix.UI.IPartHost.DisplayException
        velvatix.Helper.TextLogger.Log(ex)
        velvatix.Helper.TextLogger.Flush()
        DisplayMsg(ex.Message)
    End Sub

    ''' <summary>
    ''' Shows only the text before the first line break, framed as ".::| text |::.", and keeps the
    ''' whole text in the Tag. For "Current Database is DB1 now" followed by a break and "ok", the
    ''' status bar shows ".::| Current Database is DB1 now |::.", and the tooltip points to the full
    ''' text.
    ''' </summary>
    Public Sub DisplayMsg(ByVal msg As String) Implements velvatix.UI.IPartHost.DisplayMsg
        Dim ary As String() = msg.Split(System.Environment.NewLine)
        For Each line In ary
            Me.StatusBarPanel1.Text = String.Format(".::| {0} |::.", line)
            Exit For
        Next
        Me.StatusBarPanel1.Tag = msg
        If ary.Length > 1 Then
            ToolTip1.SetToolTip(txtStatus, velvatix.Helper.SatResourceProxy.ResStr("Click here for more details"))
        End If
    End Sub

    Public Sub PartContextMenu() Implements velvatix.UI.IPartHost.PartContextMenu
        Try

        Catch ex As Exception
            DisplayException(ex)
        End Try

    End Sub

    Public Sub Alert(ByVal Args As velvatixCmdArgs) Implements velvatix.UI.IPartHost.Alert
        DisplayMsg(Args._AlertText)
    End Sub

    ''' <summary>
    ''' Built-in shortcuts are handled inline. Any other shortcut builds a part through
    ''' UIPartFactory, checks permission, writes an audit entry and then chooses where the part
    ''' appears. The cursor is reset to Arrow at the end whether or not an exception occurred.
    ''' </summary>
    Public Sub LaunchCmd(ByVal cmdShortCut As String,
                         cmdArgs As velvatixCmdArgs,
                         Optional ByVal FormClosingHandler As Gizmox.WebGUI.Forms.Form.FormClosingEventHandler = Nothing) Implements velvatix.UI.IPartHost.LaunchCmd
        Try
            Select Case cmdShortCut
                ' This is a string range: any shortcut that sorts from "API/" up to "API/z"
                ' matches, for example "API/Post". The call itself runs only after the user
                ' confirms it in DialogClosed, so an API command whose confirmation text is blank
                ' does nothing here.
                Case "API/" To "API/z"
                    If Not String.IsNullOrWhiteSpace(cmdArgs.GetConfirmationText) Then
                        velvatix.UI.ConfirmDialog.Confirm1("API", CType(cmdArgs, Object), CType(Me, IDialogClosing), cmdArgs.GetConfirmationText)
                    End If
                Case "repairdb", "REPAIRDB", "RepairDb"
                    Dim msg As String = velvatix.BO.DBO.VerifyingAndRepair_All_DBOs()
                    DisplayMsg(msg)

                Case "debugmode", "DEBUGMODE", "DebugMode"

                    ' Toggles debug mode and wires or unwires the label localizer on the docked
                    ' part only. AddUIPart wires parts docked later while the mode is on.
                    velvatix.Helper.Context.velvatixContext.DebugMode = Not velvatix.Helper.Context.velvatixContext.DebugMode
                    Dim _part As velvatix.UI.UIPart = GetCurrentPart()
                    If velvatix.Helper.Context.velvatixContext.DebugMode Then
                        Me.DisplayMsg(velvatix.Helper.SatResourceProxy.ResStr("Debug Mode is on"))
                        If _part IsNot Nothing Then
                            _part.WireLabelLocalizator()
                        End If

                    Else
                        Me.DisplayMsg(velvatix.Helper.SatResourceProxy.ResStr("Debug Mode is off"))
                        If _part IsNot Nothing Then
                            _part.UnWireLabelLocalizator()
                        End If

                    End If

                Case "Layout", "LAY", "lay"
                    ' Toggles whether layout settings are saved on the server or on the
                    ' workstation, and reports the new mode.
                    velvatix.Helper.Context.velvatixContext.IsServerLayoutMode = Not velvatix.Helper.Context.velvatixContext.IsServerLayoutMode
                    If velvatix.Helper.Context.velvatixContext.IsServerLayoutMode Then
                        Me.DisplayMsg(velvatix.Helper.SatResourceProxy.ResStr("All layout setting will be save to the server"))
                    Else
                        Me.DisplayMsg(velvatix.Helper.SatResourceProxy.ResStr("All layout setting will be save to the workstation"))
                    End If

                Case "Cmd"
                    Using dia As New CommandBox()
                        AddHandler dia.FormClosing, AddressOf DialogClosed
                        dia.ShowDialog()
                    End Using
                Case "Help"
                    Me.Cursor = Cursors.WaitCursor
                    ' The wait cursor set here is reset at the end of LaunchCmd.
                    velvatix.UI.HelpViewer.ShowTopic(cmdArgs.ID)

                Case "ReloadNewEntity"
                    Me.MakeUpLanletecHeader()
                    Dim ActiveEntity As String = velvatix.Helper.Context.velvatixContext.CurrentBECode()
                    ' The entity code "***" means no business entity is selected, and in that case
                    ' nothing is reloaded.
                    If ActiveEntity = "***" Then
                        'we need to change database
                    Else
                        Dim shownPart As velvatix.UI.UIPart = GetCurrentPart()
                        ' The workspace is cleared and every cached part is unwired before the
                        ' cache is emptied. The docked part is disposed only when it is not also
                        ' in _parts, and cached parts are not disposed here. The home page is then
                        ' rebuilt for the new entity.
                        Me.WorkSpace.Controls.Clear()
                        If shownPart IsNot Nothing AndAlso Not Me._parts.ContainsValue(shownPart) Then
                            shownPart.UnWire()
                            shownPart.Dispose()
                        End If
                        For Each item As KeyValuePair(Of String, UIPart) In Me._parts
                            item.Value.UnWire()
                        Next
                        Me._parts.Clear()

                        'Update home page
                        Me.LaunchCmd("DDB", New velvatixCmdArgs() With {._ID = velvatix.UI.Home.GetHomePage})
                    End If
                Case "Reload", "RELOAD"
                    Me.MakeUpLanletecHeader()
                Case "CloseUIPart", "CLOSEUI", "CLOSEPART"
                    ' The ID is compared with each part's ToString text, the same key that _parts
                    ' uses.
                    CloseUIPart(cmdArgs.ID)

                ' "Reset" comes from the "Refresh Reference Data" menu item, "ReloadUDF" from the
                ' business forms' screen once a form is created, copied or deleted. It clears the
                ' database and report template caches and reloads settings.
                Case "REFRESH", "Refresh", "Refresh", "Reset", "ReloadUDF"
                    Me.Cursor = Cursors.WaitCursor
                    CD.InvalidateCache()
                    FlexelReporter.InvalidateTemplateCached()
                    velvatix.BO.SettingsProvider.Load_RF_Settings()
                    Me.MakeUpLanletecHeader()
                Case "home", "Home", "HOME"
                    Dim ActiveEntity As String = velvatix.Helper.Context.velvatixContext.CurrentBECode()
                    If ActiveEntity = "***" Then
                        'we need to change database
                        LaunchCmd("CD", Nothing)
                    Else
                        Dim part As velvatix.UI.UIPart = GetCurrentPart()
                        ' When the home page part is already docked it navigates itself home
                        ' instead of being built again.
                        If part IsNot Nothing AndAlso TypeOf part Is velvatix.UI.Gadget.DDBUI Then
                            CType(part, velvatix.UI.Gadget.DDBUI).GoHome()
                        Else
                            Me.LaunchCmd("DDB", New velvatixCmdArgs() With {._ID = velvatix.UI.Home.GetHomePage})
                        End If

                    End If

                Case Else
                    Me.Cursor = Cursors.WaitCursor

                    Dim UIPart As UIPart = UIPartFactory.GetPart(cmdShortCut, cmdArgs)
                    ' A Nothing result from the factory is reported as an inaccessible command.
                    ' Exit Select skips the display logic, and the cursor is still reset after the
                    ' Select.
                    If UIPart Is Nothing Then
                        DisplayMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Command {0} is not accessible"), cmdShortCut))
                        Exit Select
                    End If
                    If Not UIPart.isPermited Then
                        DisplayMsg(String.Format(velvatix.Helper.SatResourceProxy.ResStr("Function : {0} is not accessible."), UIPart.PartTitle))
                        Exit Select
                    Else
                        ' Every permitted open is written to the audit log with the part's ID and
                        ' title.
                        ALOG.Log("Web", CType(UIPart.GetIdValue(), String), String.Format("User opens function {0}{1}", UIPart.PartTitle, UIPart.ExtendedDescriptn), "Open")
                    End If

                    If TypeOf UIPart Is velvatix.UI.AnalyserUI Then
                        PartHostingForm.ShowPartForm(UIPart, False, "", FormClosingHandler)
                    ElseIf cmdArgs IsNot Nothing AndAlso cmdArgs._RelatedData IsNot Nothing AndAlso TypeOf cmdArgs._RelatedData Is Dictionary(Of String, String) Then
                        Dim dic As Dictionary(Of String, String) = CType(cmdArgs._RelatedData, Dictionary(Of String, String))
                        Dim Action As String = String.Empty
                        If dic.ContainsKey("action") Then
                            Action = dic("action").Trim
                        End If
                        If dic.ContainsKey("window") Then
                            If dic("window").MatchesRegExp("^dialog$|^2$", True) Then
                                PartHostingForm.ShowPartForm(UIPart, True, Action, FormClosingHandler)
                            Else
                                PartHostingForm.ShowPartForm(UIPart, False, Action, FormClosingHandler)
                            End If
                        Else
                            DisplayUIPart(UIPart)
                            If Not String.IsNullOrEmpty(Action) Then
                                UIPart.LaunchPartCommand(Action)
                            End If

                        End If
                    ElseIf cmdArgs IsNot Nothing AndAlso cmdArgs._window.MatchesRegExp("dialog|2", True) Then
                        PartHostingForm.ShowPartForm(UIPart, True, "", FormClosingHandler)
                    ElseIf cmdArgs IsNot Nothing AndAlso cmdArgs._window.MatchesRegExp("popup|1", True) Then
                        PartHostingForm.ShowPartForm(UIPart, False, "", FormClosingHandler)
                    Else
                        DisplayUIPart(UIPart)
                    End If

                    Me.Cursor = Cursors.Arrow
            End Select
        Catch ex As Exception
            DisplayException(ex)
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closes a part. If no cached parts remain afterwards, closing the home page opens the exit
    ''' confirmation and closing anything else returns home. Otherwise the last cached part is
    ''' docked again and refreshed.
    ''' </summary>
    Public Sub PartClose(ByVal part As velvatix.UI.UIPart) Implements velvatix.UI.IPartHost.PartClose
        If part Is Nothing Then
            Return
        End If
        Dim isDB As Boolean = False

        ' Whether the part is the home page is decided before it is unwired and disposed.
        If TypeOf part Is velvatix.UI.Gadget.DDBUI AndAlso CType(part, velvatix.UI.Gadget.DDBUI).MyDDB.DdbPage = velvatix.UI.Home.GetHomePage() Then isDB = True

        part.UnWire()
        Dim ChildToBeClose As velvatix.UI.UIPart = Nothing
        ' Expects every workspace control to be a UIPart and matches them by ToString text, the
        ' same key that _parts uses.
        For Each child As velvatix.UI.UIPart In Me.WorkSpace.Controls
            If child.ToString().Equals(part.ToString()) Then
                ChildToBeClose = child
                Exit For
            End If
        Next

        If ChildToBeClose IsNot Nothing Then
            WorkSpace.Controls.Remove(ChildToBeClose)
            If _parts.ContainsKey(ChildToBeClose.ToString()) Then
                _parts.Remove(ChildToBeClose.ToString())
            End If
            ChildToBeClose.Dispose()
        End If

        If _parts.Count = 0 Then
            If isDB Then RouteCommand("Exit") Else RouteCommand("Home")
        ElseIf _parts.Count > 0 Then
            ' The restored part stays in _parts while it is docked, so AddUIPart will not add it
            ' again under the same key.
            Dim LastItem As UIPart = _parts.Values.ElementAtOrDefault(_parts.Count - 1)
            Me.WorkSpace.Controls.Clear()
            Me.WorkSpace.Controls.Add(LastItem)
            LastItem.RefreshUIPart()
            LastItem.Update(True)
        Else
            Me.Update(True)
        End If

    End Sub

    ''' <summary>
    ''' Returns the first UIPart in the workspace, or Nothing when the workspace is empty.
    ''' </summary>
    Private Function GetCurrentPart() As velvatix.UI.UIPart
        For Each ctrl As Control In Me.WorkSpace.Controls
            If TypeOf ctrl Is velvatix.UI.UIPart Then
                Return CType(ctrl, velvatix.UI.UIPart)
            End If
        Next
        Return Nothing
    End Function

    Private Sub DisplayUIPart(ByVal part As velvatix.UI.UIPart)
        Try
            Dim PreviousPart As velvatix.UI.UIPart = GetCurrentPart()
            If part Is Nothing Then
                Return
            End If

            ' A part with the same ToString text as the docked one counts as already shown. The
            ' newly built instance is then not shown, and the status text is left unchanged.
            If PreviousPart IsNot Nothing AndAlso PreviousPart.ToString() = part.ToString() Then
                Return
            Else
                AddUIPart(part)
                Me.DisplayMsg(velvatix.Helper.SatResourceProxy.ResStr("READY"))
                part.RefreshUIPart()
            End If
        Catch ex As Exception
            DisplayException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Wires the part to this host, stores the part it replaces in _parts and then swaps the
    ''' workspace contents. The first instance stored under a key stays there. Showing A, then B,
    ''' then C leaves {A, B} in _parts with C docked.
    ''' </summary>
    Private Sub AddUIPart(ByVal part As velvatix.UI.UIPart)
        If part Is Nothing Then
            Return
        End If

        part.WireUpTo(Me)
        part.Dock = DockStyle.Fill

        Dim PreviousPart As velvatix.UI.UIPart = GetCurrentPart()
        If PreviousPart IsNot Nothing AndAlso Not _parts.ContainsKey(PreviousPart.ToString()) Then
            _parts.Add(PreviousPart.ToString(), PreviousPart)
        End If
        Me.WorkSpace.Controls.Clear()
        Me.WorkSpace.Controls.Add(part)

        If velvatix.Helper.Context.velvatixContext.DebugMode Then
            part.WireLabelLocalizator()
        End If
        ' Forces a redraw so the newly docked part appears.
        part.Update(True)
    End Sub

    Private Sub CloseUIPart(ByVal UIPartID As String)
        Dim ChildToBeClose As velvatix.UI.UIPart = Nothing
        For Each child As Control In Me.WorkSpace.Controls
            If child.ToString().Equals(UIPartID) Then
                ChildToBeClose = CType(child, velvatix.UI.UIPart)
                Exit For
            End If
        Next

        ' The cache entry is removed even when the part is not docked. PartClose runs only for a
        ' part found in the workspace.
        If _parts.ContainsKey(UIPartID) Then
            _parts.Remove(UIPartID)
        End If

        If ChildToBeClose IsNot Nothing Then
            PartClose(ChildToBeClose)
        End If
    End Sub

#End Region

End Class
