Imports System.Text.RegularExpressions
Imports velvatix.Helper

Namespace Gadget
Public Class HtmlGadget
    Inherits UIGadget
    ''' <summary>
    ''' Auto-update interval in minutes, read from the AutoUpdate setting by LoadUIGadget and
    ''' RefreshUI. A value of zero or less makes SetupTimer stop the timer instead of starting it.
    ''' </summary>
    Private _autoUpdate As Integer
    ''' <summary>
    ''' Declared WithEvents so that AutoUpdate can handle its Tick. It stays Nothing until
    ''' SetupTimer first sees a positive interval, so every use checks it for Nothing.
    ''' </summary>
    Private WithEvents _timer As Gizmox.WebGUI.Forms.Timer = Nothing
    ''' <summary>
    ''' Filled by RefreshUI from the Command element of the settings, and set to an empty string
    ''' when that element is absent.
    ''' </summary>
    Private _command As String = String.Empty
    Private _argument As String = String.Empty

    Public Sub New()

        InitializeComponent()

        ' Takes the hash of a fresh GUID as text, which may be a negative number. LoadUIGadget
        ' later replaces it with the repository id.
        _gadgetID = CStr(Guid.NewGuid.GetHashCode)

        ' The close button drops down the gadget menu, which is localized before its items get
        ' their icons.
        btnClose.DropDownMenu = mnuHTML

        Localization.LocalizeMenuStrip(mnuHTML)

        cmnOpen.Icon = velvatixRes.ResImg("miniFolder.gif", True, Nothing)
        cmnRefresh.Icon = velvatixRes.ResImg("miniRefresh.png", True, Nothing)
        cmnSettings.Icon = velvatixRes.ResImg("miniSettings.png", True, Nothing)
        cmnDelete.Icon = velvatixRes.ResImg("miniDelete.gif", True, Nothing)
        cmnClose.Icon = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.SearchTextBoxSkin), "Clear.gif")
    End Sub

    ''' <summary>
    ''' Stops the timer so that no refresh runs while the user edits. It then fills the dialog's
    ''' check boxes from _settings, and its HTML text and URL from a fresh layout snapshot. Every
    ''' flag defaults to False except ShowBorder, which defaults to True as it does in RefreshUI.
    ''' </summary>
    Public Overrides Sub OpenSettingsDialog()
        Dim dlg As HtmlGadgetSettings

        Const P1 As String = "P1"
        Const P2 As String = "P2"
        Const P3 As String = "P3"
        Const P4 As String = "P4"
        Const P5 As String = "P5"
        Const P6 As String = "P6"
        Const P7 As String = "P7"
        Const P8 As String = "P8"
        Const P9 As String = "P9"
        Const P10 As String = "P10"


        Const L1 As String = "L1"
        Const ShowBorder = "ShowBorder"
        Const HtmlText As String = "HtmlText"
        Const URL As String = "URL"



        ' The timer stays stopped until DialogClosed calls SetupTimer, which it does whether the
        ' dialog ends with OK or not.
        If _timer IsNot Nothing Then _timer.Stop()

        dlg = New HtmlGadgetSettings

        Try

            Dim oSettings As XElement = Me.LayoutToXML()

            dlg.DescriptionTextBox.Text = _title
            dlg.txtAutoUpdate.Value = _autoUpdate

            ' For a missing element, VB's Value extension on Descendants gives Nothing, so the
            ' default passed to Nz decides the box. CBool then reads the stored "true" or "false"
            ' text.
            dlg.chkP1.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P1).Value, False))
            dlg.chkP2.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P2).Value, False))
            dlg.chkP3.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P3).Value, False))
            dlg.chkP4.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P4).Value, False))
            dlg.chkP5.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P5).Value, False))
            dlg.chkP6.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P6).Value, False))
            dlg.chkP7.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P7).Value, False))
            dlg.chkP8.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P8).Value, False))
            dlg.chkP9.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P9).Value, False))
            dlg.chkP10.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(P10).Value, False))

            dlg.chkL1.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(L1).Value, False))
            dlg.chkBorder.Checked = CBool(velvatix.Helper.StrUtilities.Nz(Me._settings.Descendants(ShowBorder).Value, True))

            ' HTML text and URL are stored compressed. They are decompressed here for editing, and
            ' DialogClosed compresses them again on save.
            dlg.txtHtmlText.Text = Compressor.Decompress(velvatix.Helper.StrUtilities.Nz(oSettings.Descendants(HtmlText).Value, String.Empty))
            dlg.txtURL.Text = Compressor.Decompress(velvatix.Helper.StrUtilities.Nz(oSettings.Descendants(URL).Value, String.Empty))

            ' The handler is attached before the dialog is shown, so DialogClosed can read the
            ' controls before the Finally block disposes the dialog.
            AddHandler dlg.FormClosing, AddressOf Me.DialogClosed

            dlg.ShowDialog()

        Finally
            If dlg IsNot Nothing Then dlg.Dispose()
        End Try
    End Sub

    Protected Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Dim dlg As HtmlGadgetSettings
        Const HtmlText As String = "HtmlText"
        Const URL As String = "URL"

        Const AutoUpdate As String = "AutoUpdate"
        Const P1 As String = "P1"
        Const P2 As String = "P2"
        Const P3 As String = "P3"
        Const P4 As String = "P4"
        Const P5 As String = "P5"
        Const P6 As String = "P6"
        Const P7 As String = "P7"
        Const P8 As String = "P8"
        Const P9 As String = "P9"
        Const P10 As String = "P10"


        Const L1 As String = "L1"
        Const ShowBorder = "ShowBorder"

        Try

            ' Compares the type names as strings, so only an exact HtmlGadgetSettings is handled
            ' here. Any other sender, including a subclass, goes to the base handler.
            Select Case Sender.GetType.ToString
                Case GetType(HtmlGadgetSettings).ToString
                    dlg = DirectCast(Sender, HtmlGadgetSettings)
                    If dlg Is Nothing Then Exit Sub

                    If dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        _title = dlg.DescriptionTextBox.Text
                        ' Rebuilds _settings from the base layout. Each dialog value is then
                        ' written under its element name, which is the same name
                        ' OpenSettingsDialog and RefreshUI read it back by.
                        _settings = MyBase.LayoutToXML()

                        _settings.InsertUpdate(New XElement(HtmlText, Compressor.Compress(dlg.txtHtmlText.Text)))
                        _settings.InsertUpdate(New XElement(URL, Compressor.Compress(dlg.txtURL.Text)))
                        ' Stored in minutes. RefreshUI below reads it back into _autoUpdate, so
                        ' the new value is in place before SetupTimer runs.
                        _settings.InsertUpdate(New XElement(AutoUpdate, dlg.txtAutoUpdate.Value))
                        _settings.InsertUpdate(New XElement(P1, dlg.chkP1.Checked))
                        _settings.InsertUpdate(New XElement(P2, dlg.chkP2.Checked))
                        _settings.InsertUpdate(New XElement(P3, dlg.chkP3.Checked))
                        _settings.InsertUpdate(New XElement(P4, dlg.chkP4.Checked))
                        _settings.InsertUpdate(New XElement(P5, dlg.chkP5.Checked))
                        _settings.InsertUpdate(New XElement(P6, dlg.chkP6.Checked))
                        _settings.InsertUpdate(New XElement(P7, dlg.chkP7.Checked))
                        _settings.InsertUpdate(New XElement(P8, dlg.chkP8.Checked))
                        _settings.InsertUpdate(New XElement(P9, dlg.chkP9.Checked))
                        _settings.InsertUpdate(New XElement(P10, dlg.chkP10.Checked))

                        _settings.InsertUpdate(New XElement(L1, dlg.chkL1.Checked))
                        _settings.InsertUpdate(New XElement(ShowBorder, dlg.chkBorder.Checked))

                        SaveGadgetSettings()

                        ' Must run before SetupTimer, because this is where _autoUpdate picks up
                        ' the saved interval.
                        RefreshUI(Nothing, True)

                    End If
                    ' Runs after OK or cancel alike, restarting the timer that OpenSettingsDialog
                    ' stopped. For example, a saved AutoUpdate of 5 starts a 300000 ms timer.
                    SetupTimer()
                Case Else
                    MyBase.DialogClosed(Sender, e)
            End Select
        Catch ex As Exception
            ' Errors while saving are only logged, and the user sees no message.
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved XML from the "GAD" repository by id, then sets up the timer from its
    ''' AutoUpdate value. Malformed XML makes XElement.Parse throw, and nothing here catches it.
    ''' </summary>
    Public Overrides Sub LoadUIGadget(ByVal GadgetId As String)
        Dim strXML As String = (New velvatix.BO.RFMSCRepository("GAD")).LoadFromRepository(GadgetId, False)

        _settings = XElement.Parse(strXML)
        _gadgetID = GadgetId
        _autoUpdate = CInt(velvatix.Helper.StrUtilities.Nz(_settings.Descendants("AutoUpdate").Value, 0))

        SetupTimer()
    End Sub

    ''' <summary>
    ''' Runs the base refresh first, then shows menu items by permission. It then loads either the
    ''' URL or the stored HTML into the browser, and reads back the border, Command, Argument and
    ''' AutoUpdate settings.
    ''' </summary>
    Public Overrides Sub RefreshUI(Optional ByVal NewSettings As XElement = Nothing, Optional ByVal GetLatestParameters As Boolean = True)

        Dim blnShowBorder As Boolean
        Const URL As String = "URL"
        Const HtmlText As String = "HtmlText"
        Const ShowBorder As String = "ShowBorder"

        Const Command As String = "Command"
        Const Argument As String = "Argument"
        Const AutoUpdate As String = "AutoUpdate"

        Try
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            Me.SetLoadingMessage(velvatix.Helper.SatResourceProxy.ResStr("Loading gadget, please wait..."))
            MyBase.RefreshUI(NewSettings, True)

            cmnSettings.Visible = IsEditable
            cmnDelete.Visible = IsEditable
            cmnOpen.Visible = IsLayoutable
            cmnClose.Visible = IsLayoutable

            ' Without settings, skips all content loading but still resets the cursor at L0.
            If _settings Is Nothing Then GoTo L0

            Dim strUrl As String = Compressor.Decompress(velvatix.Helper.StrUtilities.Nz(_settings.Descendants(URL).Value, String.Empty))

            If strUrl.MatchesRegExp("^link\:\/\/|^file\:\/\/", True) Then
                Dim strAppPath As String = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.ApplicationPath
                If strAppPath.EndsWith("/") Then
                    strUrl = Regex.Replace(strUrl, "^link\:\/\/|^file\:\/\/", String.Concat(strAppPath, "Resources/UserData/"))
                Else
                    strUrl = Regex.Replace(strUrl, "^link\:\/\/|^file\:\/\/", String.Concat(strAppPath, "/Resources/UserData/"))
                End If
            End If

            ' A non-empty URL takes precedence, so the stored HTML text is used only when no URL
            ' is set.
            If String.IsNullOrEmpty(strUrl) Then

                Dim strHtml As String = Compressor.Decompress(velvatix.Helper.StrUtilities.Nz(_settings.Descendants(HtmlText).Value, String.Empty))
                ' The script is inserted after </title> before the links are rewritten. The
                ' rewritten onclick handlers call the Lanletec_Link function it defines.
                Inject_Lanletec_Link_Script(strHtml)

                DecorateLinks(strHtml)
                DecorateImagesFolder(strHtml)
                WebBrowser1.Html = strHtml
            Else

                WebBrowser1.Url = strUrl
            End If


            ' Border defaults to shown. Only the hidden case clears the border of _cell, and the
            ' shown case leaves _cell as it is.
            blnShowBorder = CBool(velvatix.Helper.StrUtilities.Nz(_settings.Descendants(ShowBorder).Value, True))
            If blnShowBorder Then
                WebBrowser1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
                Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(1)
            Else
                _cell.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
                WebBrowser1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
                Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
            End If

            Me.Head.Visible = False

            _command = velvatix.Helper.StrUtilities.Nz(_settings.Descendants(Command).Value, String.Empty)
            _argument = velvatix.Helper.StrUtilities.Nz(_settings.Descendants(Argument).Value, String.Empty)
            ' Read here so that DialogClosed's later call to SetupTimer sees the interval just
            ' saved.
            _autoUpdate = CInt(velvatix.Helper.StrUtilities.Nz(_settings.Descendants(AutoUpdate).Value, 0))

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
' Reached by normal completion, by the jump when settings are missing, and after a logged
' exception, so the cursor is reset in each case.
L0:
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Converts minutes to milliseconds and reuses an existing timer. For example, 3 gives 180000.
    ''' Integer multiplication overflows above 35791 minutes, which throws inside this method.
    ''' </summary>
    Private Sub SetupTimer()
        If _autoUpdate > 0 Then
            If _timer Is Nothing Then
                _timer = New Gizmox.WebGUI.Forms.Timer
            End If
            _timer.Interval = _autoUpdate * 60000
            _timer.Start()
        Else
            If _timer IsNot Nothing Then
                _timer.Stop()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Ticks are ignored while the interval is zero.
    ''' </summary>
    Private Sub AutoUpdate(sender As Object, e As EventArgs) Handles _timer.Tick
        If _autoUpdate = 0 Then Return

    End Sub


    ''' <summary>
    ''' Decorate link with placeholder
    ''' </summary>
    Private Sub DecorateLinks(ByRef htmlDoc As String)
        Dim strAppPath As String

        Const scr As String = "scr"

        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        Dim oMS As MatchCollection = Regex.Matches(htmlDoc, "href=\""lanletec\:\/\/[^""]+""", RegexOptions.IgnoreCase)

        For Each oM As Match In oMS

            Dim strAction = Regex.Match(oM.Value, "(?<=href\=\"")[^\""]+").Value
            htmlDoc = htmlDoc.Replace(oM.Value, New XElement(scr, "href=""#"" onclick=""Lanletec_Link('LinkInfo','", strAction, "');""").Value.Trim)


        Next

        strAppPath = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.ApplicationPath
        If strAppPath.EndsWith("/") Then
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", String.Concat(strAppPath, "Resources/UserData/"))
        Else
            htmlDoc = Regex.Replace(htmlDoc, "link\:\/\/|file\:\/\/", String.Concat(strAppPath, "/Resources/UserData/"))
        End If
    End Sub

    Private Sub DecorateImagesFolder(ByRef htmlDoc As String)
        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub
        Dim strPath As String = Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.Path
        Dim strLocalPath As String = Regex.Replace(Gizmox.WebGUI.Forms.VWGContext.Current.HttpContext.Request.Path, "/Route.*", String.Empty)

        htmlDoc = Regex.Replace(htmlDoc, "\<img src\=\'[^\s]+\/Images\/", String.Format("<img src='{0}/Lanletec/{1}/Lanletec/Reports/Images/", strLocalPath, velvatix.Helper.Context.velvatixContext.CurrentUserCode()))

    End Sub


    ''' <summary>
    ''' Acts on a link URL according to its scheme. If pUrl is not an absolute URI, the Uri
    ''' constructor throws, and nothing here catches it.
    ''' </summary>
    Private Sub WebBrowser1_Navigated(pUrl As String)
        Dim oUri = New Uri(pUrl)

        If oUri.Scheme = "lanletec" Then
            ' Strips the leading "?name=" from the query. "?q=range%3D1" becomes "range%3D1",
            ' which the UrlDecode below turns into "range=1". Queries starting with the given
            ' prefix skip decoding.
            Dim strQuery As String = Regex.Replace(oUri.Query, "^\?[^\=]*\=", String.Empty)

            If Not strQuery.StartsWith("H4sIA") Then strQuery = System.Web.HttpUtility.UrlDecode(strQuery)

            Dim rp As Dictionary(Of String, String) = strQuery.SplitToParaDic(True)

            Dim oDataSource As DataTable = Nothing

            Try

                ' Exit Try leaves only the Try block. So action hosts run RouteCommand and then
                ' still reach RunURLCommand, and every listed host leaves oDataSource as Nothing.
                If oUri.Host.MatchesRegExp("^action\.[A-z]+$", True) Then
                    RouteCommand(Regex.Replace(oUri.Host, "^action\.", String.Empty, RegexOptions.IgnoreCase))
                    Exit Try
                ElseIf oUri.Host = "ji" Then
                    oDataSource = Nothing
                    Exit Try
                ElseIf oUri.Host = "mi" Then
                    oDataSource = Nothing
                    Exit Try
                ElseIf oUri.Host = "epi" Then
                    oDataSource = Nothing
                    Exit Try
                ElseIf oUri.Host.MatchesRegExp("^import$|^transferin$", True) Then
                    If rp.ContainsKey("range") Then
                        oDataSource = Nothing
                    Else
                        oDataSource = Nothing
                    End If

                End If
            Catch ex As Exception
                ' An error shows a dialog and returns before RunURLCommand is called.
                ConfirmDialog.ShowError(ex)
                Exit Sub
            End Try

            MyDashboard().RunURLCommand(oUri.Host, strQuery, String.Empty, oDataSource, Nothing)

        ElseIf oUri.Scheme = "me" Then
            RouteCommand(oUri.Host)
        ElseIf oUri.Scheme = "about" Then

        ElseIf oUri.AbsoluteUri.MatchesRegExp("vendor\-site\.example|product\-home\.example", True) Then
            ' URLs on the two listed hosts open as links. File URIs and the about scheme are
            ' ignored, and any other URL goes to DownloadGateway.
            Gizmox.WebGUI.Forms.Link.Open(oUri.AbsoluteUri)
        ElseIf oUri.IsFile Then


        Else
            DownloadGateway.Start(oUri.AbsoluteUri, Me)
        End If


    End Sub

    ''' <summary>
    ''' The injected script raises LANLETEC_LINK with a LinkInfo attribute holding the link URL
    ''' written by DecorateLinks. Every other event goes to the base class.
    ''' </summary>
    Protected Overrides Sub FireEvent(objEvent As Gizmox.WebGUI.Common.Interfaces.IEvent)
        Dim strLinkInfo As String

        Select Case objEvent.Type
            Case "LANLETEC_LINK"
                strLinkInfo = objEvent.Item("LinkInfo")
                WebBrowser1_Navigated(strLinkInfo)
            Case Else
                MyBase.FireEvent(objEvent)
        End Select
    End Sub

    ''' <summary>
    ''' Builds script that focuses and prints the frame whose id is "TRG_" followed by the browser's
    ''' id.
    ''' </summary>
    Private Function GetJavaScript() As String
        Return "document.getElementById(""TRG_" & WebBrowser1.ID.ToString & """).contentWindow.focus();" & _
        "document.getElementById(""TRG_" & WebBrowser1.ID.ToString & """).contentWindow.print();"
    End Function

    ''' <summary>
    ''' Builds the nodes inside one XElement so that they serialize as markup. _pageId is embedded
    ''' so the raised event reaches this gadget. The nodes are placed after each "&lt;/title&gt;",
    ''' matched case-sensitively, so HTML without that tag gets no script.
    ''' </summary>
    Private Sub Inject_Lanletec_Link_Script(ByRef htmlDoc As String)

        Const JScript As String = "JScript"
        Const script As String = "script"
        Const src As String = "src"
        Const type As String = "type"
        Const language As String = "language"


        If String.IsNullOrEmpty(htmlDoc) Then Exit Sub

        Dim OSource As New XElement(JScript,
                    New XComment(" This line is vital!  Without it your code will not work in obfuscated mode!!! "),
                    New XElement(script, New XAttribute(src, "Resources.Gizmox.WebGUI.Forms.Skins.CommonSkin.Interfaces.js.ashx"), New XAttribute(type, "text/javascript"), ""),
                    New XElement(script, New XAttribute(language, "javascript"), New XAttribute(type, "text/javascript"),
                     "

           function Lanletec_Link(cmd,args) {

            var objEvent = VWG.Events.CreateEvent('", _pageId, "', 'LANLETEC_LINK');

            VWG.Events.SetEventAttribute(objEvent, cmd, args);

            VWG.Events.RaiseEvents(); }

                        ")
                    )


        ' The three nodes are taken by position from DescendantNodes and joined with newlines.
        htmlDoc = Regex.Replace(htmlDoc, "</title>", String.Format("</title> {0} {1} {0} {2} {0} {3}", System.Environment.NewLine, OSource.DescendantNodes(0).ToString(), OSource.DescendantNodes(1).ToString(), OSource.DescendantNodes(2).ToString()))
    End Sub

    Private Sub ContextMenu_Click(sender As Object, e As EventArgs) Handles cmnRefresh.Click, cmnSettings.Click, cmnOpen.Click, cmnClose.Click, cmnDelete.Click
        ' The menu item's Tag, lowercased, is the command name, and a missing Tag gives an empty
        ' string. All five menu items route through the same RouteCommand as link URLs.
        Dim strCommand As String = velvatix.Helper.StrUtilities.DNz(DirectCast(sender, Gizmox.WebGUI.Forms.MenuItem).Tag, String.Empty).ToLower
        RouteCommand(strCommand)
    End Sub
End Class
End Namespace
