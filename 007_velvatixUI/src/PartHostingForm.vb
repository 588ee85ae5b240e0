' Hosts one UIPart in a form: ShowPartForm checks permission and logs the opening, then ShowPart
' builds a new hosting form and shows it modal or modeless. On Load the part is docked into WP and
' the form is sized from a saved layout file or from screen-based rules. The form implements
' IPartHost, so the part reports messages, sets results, launches further commands and asks to be
' closed through it. Further commands open as new modal hosting forms. Closing the part also
' closes and disposes this form.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.UI.Extensions

Public Class PartHostingForm
    Implements IPartHost

    Public _retObject As Object
    ''' <summary>
    ''' Set by ShowPart before the form loads; Load displays it, and PartClose and the help commands
    ''' read its id.
    ''' </summary>
    Private _part As UIPart
    ''' <summary>
    ''' Reported by GetModality and used by SizingTheForm to treat DDBUI parts differently in
    ''' dialogs.
    ''' </summary>
    Friend _dialogMode As Boolean

    Private _cmd As String = String.Empty
    ''' <summary>
    ''' Filled by SetResult so a FormClosing handler or the caller can read the part's result after
    ''' the dialog ends.
    ''' </summary>
    Public _data As Object

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' A Nothing part is ignored without a message. A part without permission gets a confirm dialog
    ''' naming its title and is neither logged nor shown.
    ''' </summary>
    Public Shared Sub ShowPartForm(ByVal part As UIPart, ByVal DialogMode As Boolean, Optional ByVal pCmd As String = "", Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)
        If part Is Nothing Then
            Exit Sub
        End If
        If Not part.isPermited Then
            ConfirmDialog.Confirm(SatResourceProxy.ResStr("Function : {0} is not accessible."), part.PartTitle)
            Exit Sub
        End If
        ALOG.Log("Web", part.GetIdValue, $"User opens function {part.PartTitle}", "Open")

        ShowPart(part, DialogMode, pCmd, FormClosingHandler)
    End Sub

    Private Shared Sub ShowPart(ByVal part As UIPart, ByVal DialogMode As Boolean, Optional ByVal pCmd As String = "", Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)
        Dim frm As New PartHostingForm()
        ' The handler is attached before the form is shown, so the caller hears about this form's
        ' closing, for example to read _data.
        If FormClosingHandler IsNot Nothing Then
            AddHandler frm.FormClosing, FormClosingHandler
        End If
        frm._part = part
        frm._dialogMode = DialogMode
        frm.Text = part.PartTitle

        ' Starting size is the part's size plus room for the frame, capped by the screen. A
        ' 800x500 part on a 1920x1080 working area gives 820 wide and min(750, 880) = 750 high.
        ' SizingTheForm may change it again on Load.
        frm.Width = Math.Min(part.Width + 20, Screen.PrimaryScreen.WorkingArea.Size.Width - 10)
        frm.Height = Math.Min(part.Height + 250, Screen.PrimaryScreen.WorkingArea.Size.Height - 200)
        frm._cmd = pCmd
        frm.BorderStyle = BorderStyle.Sizable

        If DialogMode Then
            frm.ShowDialog()
        Else
            frm.Show()
        End If
        frm.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Forwards key presses to the hosted part, if WP holds one.
    ''' </summary>
    Private Sub LanletecGround_KeyDown(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If GetCurrentPart() IsNot Nothing Then GetCurrentPart.velvatixKeyDownHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the first UIPart among WP's controls. It returns Nothing when WP is missing, empty
    ''' or holds no UIPart.
    ''' </summary>
    Friend Function GetCurrentPart() As UIPart
        If WP Is Nothing OrElse WP.Controls.Count = 0 Then Return Nothing
        For Each ctrl As Control In WP.Controls
            If TypeOf ctrl Is UIPart Then
                Return CType(ctrl, UIPart)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Order matters: the part is added and wired before the form is sized, and it is refreshed
    ''' last, once it has its final size.
    ''' </summary>
    Private Sub PartHostingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Localization.Localize(WP)
        Dim uc As UIPart = _part
        If uc IsNot Nothing Then
            DisplayUIPart(uc)
            uc.BorderStyle = BorderStyle.None
            uc.BorderWidth = 0

            Me.Icon = velvatixRes.ResIco("LanletecGreen.png", True)
            Me.Text = uc.PartTitle
            SizingTheForm(uc) '1.0.2i
            uc.RefreshUIPart()
        End If
        ' Building the status text may fail, for instance without an HTTP context; the panel is
        ' then left as it is.
        Try
            StatusBarPanel2.Text = String.Format("Server:{0}-{1}| Login:{2}@{3}", velvatixContext.ServerName, velvatixContext.SQLDatabase, velvatixContext.CurrentUserCode, VWGContext.Current.HttpContext.Request.UserHostAddress)
        Catch ex As Exception

        End Try
        ' Restores the window layout saved by SaveMyTerritory in PartClose, keyed by the part's
        ' id.
        Extensions.RestoreMyTerritory(Me, uc.GetIdValue)

        If velvatixContext.DebugMode Then uc.WireLabelLocalizator()
    End Sub

    ''' <summary>
    ''' Looks for "&lt;part&gt;.fpl" in the application folder. If it exists, Top, Left, Width and
    ''' Height come from its first matching elements, with the current value passed as the second
    ''' argument. Otherwise screen-based rules apply. Min/max clamps come last in both cases.
    ''' </summary>
    Private Sub SizingTheForm(ByVal cp As UIPart)
        ' Instantiate a new XNamespace.
        ' Assign it the "blank" namespace.
        Dim ns As XNamespace = XNamespace.Get("")

        ' Instantiate a new XName and
        ' assign it the value of the namespace, which is "" (blank).
        ' Only the name of the tag is added.
        Dim TopN As XName

        ' Names are in no namespace, so the layout file must use unqualified tags.
        TopN = ns.GetName("Top")
        Dim LeftN As XName = ns.GetName("Left")
        Dim WidthN As XName = ns.GetName("Width")
        Dim HeightN As XName = ns.GetName("Height")

        ' Any failure, such as a malformed layout file, is swallowed and leaves the size set so
        ' far.
        Try
            Dim FPLFile As String = My.Computer.FileSystem.CombinePath(FileRepository.GetAppFolder, $"{cp.ToString}.fpl")
            If My.Computer.FileSystem.FileExists(FPLFile) Then
                Dim fpText As String = My.Computer.FileSystem.ReadAllText(FPLFile)
                Dim myXDoc As XElement = XElement.Parse(fpText)
                Me.Top = DNz(myXDoc.Descendants(TopN).Value, Me.Top)
                Me.Left = DNz(myXDoc.Descendants(LeftN).Value, Me.Left)
                Me.Width = DNz(myXDoc.Descendants(WidthN).Value, Me.Width)
                Me.Height = DNz(myXDoc.Descendants(HeightN).Value, Me.Height)
                ' A DDBUI shown as a dialog is made resizable even when its size comes from the
                ' file.
                If _dialogMode AndAlso cp IsNot Nothing AndAlso TypeOf cp Is UI.Gadget.DDBUI Then
                    Me.FormBorderStyle = FormBorderStyle.Sizable
                End If
            Else
                ' Without a layout file, analyser and sheet parts take 90% of the width and the
                ' height less 200; on 1920x1080 that is 1728x880.
                If cp IsNot Nothing AndAlso (TypeOf cp Is AnalyserUI OrElse TypeOf cp Is UISheetDGV) Then
                    Me.Width = Screen.PrimaryScreen.WorkingArea.Size.Width * 90 / 100
                    Me.Height = Screen.PrimaryScreen.WorkingArea.Size.Height - 200
                ElseIf _dialogMode AndAlso cp IsNot Nothing AndAlso TypeOf cp Is UI.Gadget.DDBUI Then
                    Me.FormBorderStyle = FormBorderStyle.Sizable
                    Me.Text = cp.PartTitle
                    Me.Width = My.Computer.Screen.WorkingArea.Size.Width * 80 / 100
                    Me.Height = My.Computer.Screen.WorkingArea.Size.Height - 10
                Else '2019.01.28
                    ' Other parts keep their size but are capped at 90% of the width and the
                    ' height less 10.
                    Me.Width = Math.Min(My.Computer.Screen.WorkingArea.Size.Width * 90 / 100, Me.Width)

                    Me.Height = Math.Min(My.Computer.Screen.WorkingArea.Size.Height - 10, Me.Height)
                End If
            End If
            '2019.02.28
            Me.Width = Math.Max(Me.Width, 250)
            ' Maximum is applied after the minimum, so on a very short screen the cap wins. A
            ' height of 1070 on a 1080 working area ends at 900.
            Me.Height = Math.Max(Me.Height, 150)
            Me.Height = Math.Min(Me.Height, Screen.PrimaryScreen.WorkingArea.Size.Height - 180)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The status panel shows the message framed; the Tag keeps the bare text that a click on the
    ''' panel shows in full.
    ''' </summary>
    Sub DisplayException(ByVal ex As System.Exception) Implements IPartHost.DisplayException
        StatusBarPanel1.Text = $".:|{ex.Message}|:."
        StatusBarPanel1.Tag = ex.Message
    End Sub

    Sub DisplayMsg(ByVal msg As String) Implements IPartHost.DisplayMsg
        StatusBarPanel1.Text = $".:|{msg}|:."
        StatusBarPanel1.Tag = msg
    End Sub

    ''' <summary>
    ''' Dispatches a command typed in or sent by the part. "Cmd" opens a modal CommandBox, and its
    ''' closing goes to DialogClosed, which may call back here. Any other shortcut is resolved by
    ''' UIPartFactory and opened in a new modal hosting form.
    ''' </summary>
    Sub LaunchCmd(ByVal cmdShortCut As String, ByVal cmdArgs As velvatixCmdArgs, Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing) Implements IPartHost.LaunchCmd
        Try
            Select Case cmdShortCut
                Case "Cmd"
                    Using cmdbox As New CommandBox
                        AddHandler cmdbox.FormClosing, AddressOf Me.DialogClosed

                        cmdbox.ShowDialog()
                    End Using
                Case "Help"
                    Me.Cursor = Cursors.WaitCursor
                    ' Typed in the command box (no arguments), the help is the hosted part's.
                    HelpViewer.ShowTopic(If(cmdArgs Is Nothing, _part.GetIdValue.ToString, cmdArgs.ID))
                ' Shows the permission message and then opens the same topic as "Help".
                Case "HelpWriter"
                    Me.Cursor = Cursors.WaitCursor
                    DisplayMsg(SatResourceProxy.ResStr("You don't have permission to edit help"))
                    HelpViewer.ShowTopic(If(cmdArgs Is Nothing, _part.GetIdValue.ToString, cmdArgs.ID))
                Case "ReloadUDF"
                    ' The business forms' screen after a form is created, copied or deleted: the
                    ' cached lists are read again, as the main form's Refresh does.
                    CD.InvalidateCache()
                ' A missing or unpermitted part is reported in this form's status bar instead of a
                ' dialog. ShowPartForm checks permission again.
                Case Else
                    Me.Cursor = Cursors.WaitCursor
                    Dim part As UIPart = UIPartFactory.GetPart(cmdShortCut, cmdArgs)
                    If part Is Nothing Then
                        DisplayMsg(String.Format(SatResourceProxy.ResStr("Command {0} is not accessible"), cmdShortCut))
                    ElseIf Not part.isPermited Then
                        DisplayMsg(String.Format(SatResourceProxy.ResStr("Function : {0} is not accessible."), part.PartTitle))
                    Else
                        ALOG.Log("Web", part.GetIdValue, $"User opens function {part.PartTitle}.{part.ExtendedDescriptn}", "Open")

                        ' An "action" entry in the related data, trimmed, is passed as the new
                        ' form's command.
                        If cmdArgs IsNot Nothing AndAlso cmdArgs._RelatedData IsNot Nothing AndAlso TypeOf cmdArgs._RelatedData Is Dictionary(Of String, String) Then
                            Dim _par As Dictionary(Of String, String) = cmdArgs._RelatedData
                            Dim action As String = String.Empty
                            If _par.ContainsKey("action") Then action = _par.Item("action").Trim
                            ShowPartForm(part, True, action, FormClosingHandler)
                        Else
                            ShowPartForm(part, True, String.Empty, FormClosingHandler)
                        End If
                        Me.Cursor = Cursors.Arrow
                    End If
            End Select
        Catch ex As Exception
            DisplayException(ex)
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Saves the layout under the hosted part's id before anything is disposed, since the save
    ''' reads this form. Then it unwires, closes and disposes the part, and closes and disposes the
    ''' form itself.
    ''' </summary>
    Sub PartClose(ByVal part As UIPart) Implements IPartHost.PartClose
        If part Is Nothing Then Exit Sub
        SaveMyTerritory(Me, _part.GetIdValue)
        part.UnWire()
        part.Close()
        CType(part, ComponentBase).Dispose()
        part = Nothing
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Data is stored before DialogResult is set, so code reacting to the result already finds it.
    ''' </summary>
    Protected Sub SetResult(ByVal theResult As DialogResult, ByVal data As Object) Implements IPartHost.SetResult
        Me._data = data

        Me.DialogResult = theResult

    End Sub

    Public Sub Alert(ByVal Args As velvatixCmdArgs) Implements IPartHost.Alert
        DisplayMsg(Args._AlertText)
    End Sub

    Public Function GetModality() As ModalityMode Implements IPartHost.GetModality
        If Not Me._dialogMode Then
            Return ModalityMode.Modeless
        End If

        Return ModalityMode.Modal
    End Function

#Region "UI part mgt"

    ''' <summary>
    ''' Errors while adding the part go to the status bar instead of stopping the Load.
    ''' </summary>
    Private Sub DisplayUIPart(ByVal part As UIPart)
        Try
            AddUIPart(part)

            DisplayMsg(SatResourceProxy.ResStr("READY"))
        Catch ex As Exception
            DisplayException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The part is wired to this host before it joins WP, so it can report to the host as soon as
    ''' it is displayed.
    ''' </summary>
    Private Sub AddUIPart(ByVal part As UIPart)
        If part Is Nothing Then Exit Sub
        part.WireUpTo(Me)
        part.Dock = DockStyle.Fill
        part.BorderWidth = New BorderWidth(0)
        part.BorderStyle = BorderStyle.None
        WP.Controls.Add(part)
    End Sub

    ''' <summary>
    ''' Closes whatever part GetCurrentPart finds; the id argument is not consulted.
    ''' </summary>
    Private Sub CloseUIPart(ByVal UIPartID As String)
        Dim part As UIPart = GetCurrentPart()
        If part Is Nothing Then
            Exit Sub
        Else
            PartClose(part)
        End If
    End Sub

    ''' <summary>
    ''' CmdArgs must not be Nothing, since its related data is read directly. Unlike LaunchCmd, the
    ''' "action" value is passed untrimmed and there is no message for a missing part, which
    ''' ShowPartForm ignores silently.
    ''' </summary>
    Public Shared Sub LaunchDialog(ByVal cmd As String, ByRef CmdArgs As velvatixCmdArgs, Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)
        Dim part As UIPart = UIPartFactory.GetPart(cmd, CmdArgs)
        Dim action As String = String.Empty
        If CmdArgs._RelatedData IsNot Nothing AndAlso TypeOf CmdArgs._RelatedData Is Dictionary(Of String, String) Then
            Dim _par As Dictionary(Of String, String) = CmdArgs._RelatedData
            If _par.ContainsKey("action") Then action = _par.Item("action")
        End If
        ShowPartForm(part, True, action, FormClosingHandler)
    End Sub

    ''' <summary>
    ''' From a CommandBox, "Exit" closes the first hosted part, and with it this form. Any other
    ''' text is launched as a command without arguments, so "Help" shows this part's topic. From any
    ''' other sender the first hosted part is closed as well.
    ''' </summary>
    Public Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs) Implements IPartHost.DialogClosed
        If Sender Is Nothing Then Exit Sub

        If TypeOf (Sender) Is CommandBox Then
            Dim rtnCmd = CType(Sender, CommandBox)
            Select Case rtnCmd._cmd
                Case "Exit"

                    If WP.Controls.Count > 0 Then
                        For Each ctrl In WP.Controls
                            If TypeOf ctrl Is UIPart Then
                                PartClose(CType(ctrl, UIPart))
                                Exit For
                            End If
                        Next
                    End If
                Case Else
                    LaunchCmd(rtnCmd._cmd, Nothing)
            End Select
        Else
            If WP.Controls.Count > 0 Then
                For Each ctrl In WP.Controls
                    If TypeOf ctrl Is UIPart Then
                        PartClose(CType(ctrl, UIPart))
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub
#End Region

    Sub PartContextMenu() Implements IPartHost.PartContextMenu
        DisplayMsg("Not supported")
    End Sub

    ''' <summary>
    ''' Shows the full last message, which the panel may cut short, in a dialog.
    ''' </summary>
    Private Sub StatusStrip1_Click(sender As Object, e As MenuItemEventArgs) Handles StatusBarPanel1.MenuClick
        If StatusBarPanel1.Tag IsNot Nothing Then
            ConfirmDialog.Confirm(StatusBarPanel1.Tag.ToString)
        End If
    End Sub
End Class
