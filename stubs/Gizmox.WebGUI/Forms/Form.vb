' Stand-in for Visual WebGUI (Gizmox.WebGUI): Form, Application and the session context
' (VWGContext). A Gizmox form is a Gizmox control; to be shown it lies in a native Windows Forms
' window (FormWindow), which gives it its title, size, icon, modal loop and closing.
' VWGContext is the one session of the desktop process: the start's arguments (the query string
' of Main.ashx), the main and active forms, the culture, cookies and the host context.
Imports SWF = System.Windows.Forms
Imports System.Collections.Specialized
Imports System.Globalization
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Hosting

Namespace Gizmox.WebGUI.Forms

    Public Class Form
        Inherits ContainerControl

        ''' <summary>The session this form lives in (Visual WebGUI). Forms only: in the parts (user
        ''' controls) the name Context is the project's own velvatix.Helper.Context.</summary>
        Public ReadOnly Property Context As IContext
            Get
                Return VWGContext.Current
            End Get
        End Property

        Private ReadOnly mobjWindow As FormWindow
        Private mobjIcon As ResourceHandle
        Private mobjAcceptButton As Button
        Private mobjCancelButton As Button
        Private menmKeyFilter As KeyFilter
        Private mblnDisposing As Boolean
        Private mblnInDialog As Boolean
        Private mblnDisposeAfterDialog As Boolean

        Public Delegate Sub FormClosingEventHandler(sender As Object, e As FormClosingEventArgs)
        Public Event FormClosing As FormClosingEventHandler
        Public Event Load As EventHandler
        Public Event Activated As EventHandler
        Public Event Closed As EventHandler

        Public Sub New()
            mobjWindow = New FormWindow(Me)
            MyBase.Dock = SWF.DockStyle.Fill
            mobjWindow.Controls.Add(Me)
        End Sub

        ''' <summary>The native window the form is shown in.</summary>
        Friend ReadOnly Property Window As SWF.Form
            Get
                Return mobjWindow
            End Get
        End Property

        Public Property TopLevel As Boolean
            Get
                Return DirectCast(Me, SWF.Control).Parent Is mobjWindow
            End Get
            Set(value As Boolean)
                If value = TopLevel Then Return
                If value Then
                    mobjWindow.Controls.Add(Me)
                    MyBase.Dock = SWF.DockStyle.Fill
                Else
                    mobjWindow.Controls.Remove(Me)
                    MyBase.Dock = SWF.DockStyle.None
                End If
            End Set
        End Property

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If mobjWindow IsNot Nothing AndAlso TopLevel AndAlso mobjWindow.ClientSize <> Size Then mobjWindow.ClientSize = Size
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                mobjWindow.Text = value
            End Set
        End Property

        Public Property Icon As ResourceHandle
            Get
                Return mobjIcon
            End Get
            Set(value As ResourceHandle)
                mobjIcon = value
                mobjWindow.Icon = If(value Is Nothing, Nothing, value.ToIcon())
            End Set
        End Property

        Public Property AcceptButton As Button
            Get
                Return mobjAcceptButton
            End Get
            Set(value As Button)
                mobjAcceptButton = value
                mobjWindow.AcceptButton = If(value Is Nothing, Nothing, value.NativeButton)
            End Set
        End Property

        Public Property CancelButton As Button
            Get
                Return mobjCancelButton
            End Get
            Set(value As Button)
                mobjCancelButton = value
                mobjWindow.CancelButton = If(value Is Nothing, Nothing, value.NativeButton)
            End Set
        End Property

        Public Property DialogResult As DialogResult
            Get
                Return CType(mobjWindow.DialogResult, DialogResult)
            End Get
            Set(value As DialogResult)
                mobjWindow.DialogResult = CType(value, SWF.DialogResult)
            End Set
        End Property

        Public Property FormBorderStyle As FormBorderStyle
            Get
                Return CType(mobjWindow.FormBorderStyle, FormBorderStyle)
            End Get
            Set(value As FormBorderStyle)
                mobjWindow.FormBorderStyle = CType(value, SWF.FormBorderStyle)
            End Set
        End Property

        Public Property StartPosition As FormStartPosition
            Get
                Return CType(mobjWindow.StartPosition, FormStartPosition)
            End Get
            Set(value As FormStartPosition)
                mobjWindow.StartPosition = CType(value, SWF.FormStartPosition)
            End Set
        End Property

        Public Property WindowState As FormWindowState
            Get
                Return CType(mobjWindow.WindowState, FormWindowState)
            End Get
            Set(value As FormWindowState)
                mobjWindow.WindowState = CType(value, SWF.FormWindowState)
            End Set
        End Property

        Public Property MinimizeBox As Boolean
            Get
                Return mobjWindow.MinimizeBox
            End Get
            Set(value As Boolean)
                mobjWindow.MinimizeBox = value
            End Set
        End Property

        Public Property MaximizeBox As Boolean
            Get
                Return mobjWindow.MaximizeBox
            End Get
            Set(value As Boolean)
                mobjWindow.MaximizeBox = value
            End Set
        End Property

        Public Property ControlBox As Boolean
            Get
                Return mobjWindow.ControlBox
            End Get
            Set(value As Boolean)
                mobjWindow.ControlBox = value
            End Set
        End Property

        ''' <summary>How the browser shows the form (Visual WebGUI); a desktop window either way.</summary>
        Public Property FormStyle As FormStyle

        ''' <summary>The keys that reach the form's KeyDown and KeyPress from any of its controls.</summary>
        Public Overrides Property KeyFilter As KeyFilter
            Get
                Return menmKeyFilter
            End Get
            Set(value As KeyFilter)
                menmKeyFilter = value
                mobjWindow.KeyPreview = value <> KeyFilter.None
            End Set
        End Property

        ''' <summary>Whether the form's key filter lets a key through.</summary>
        Friend Function KeyPasses(enmKeyData As Keys) As Boolean
            If menmKeyFilter = KeyFilter.All Then Return True
            Dim enmFilter As Integer = menmKeyFilter
            Select Case enmKeyData And Keys.KeyCode
                Case Keys.Enter : If (enmFilter And KeyFilter.Enter) <> 0 Then Return True
                Case Keys.Escape : If (enmFilter And KeyFilter.Escape) <> 0 Then Return True
                Case Keys.Up : If (enmFilter And KeyFilter.Up) <> 0 Then Return True
                Case Keys.Down : If (enmFilter And KeyFilter.Down) <> 0 Then Return True
                Case Keys.Left : If (enmFilter And KeyFilter.LeftArrow) <> 0 Then Return True
                Case Keys.Right : If (enmFilter And KeyFilter.RightArrow) <> 0 Then Return True
                Case Keys.Tab : If (enmFilter And KeyFilter.Tab) <> 0 Then Return True
                Case Keys.Delete : If (enmFilter And KeyFilter.Delete) <> 0 Then Return True
                Case Keys.F1 To Keys.F12
                    If (enmFilter And (FormKeys.F1 << (enmKeyData And Keys.KeyCode) - Keys.F1)) <> 0 Then Return True
            End Select
            If (enmKeyData And Keys.Control) = Keys.Control AndAlso (enmFilter And KeyFilter.Control) <> 0 Then Return True
            If (enmKeyData And Keys.Alt) = Keys.Alt AndAlso (enmFilter And KeyFilter.Alt) <> 0 Then Return True
            Return False
        End Function

        Public Shadows Property Visible As Boolean
            Get
                Return If(TopLevel, mobjWindow.Visible, MyBase.Visible)
            End Get
            Set(value As Boolean)
                If TopLevel Then mobjWindow.Visible = value Else MyBase.Visible = value
            End Set
        End Property

        Public Shadows Sub Show()
            If TopLevel Then mobjWindow.Show() Else MyBase.Show()
        End Sub

        Public Shadows Sub Hide()
            If TopLevel Then mobjWindow.Hide() Else MyBase.Hide()
        End Sub

        Public Sub Activate()
            mobjWindow.Activate()
        End Sub

        ''' <summary>Shows the form as a modal dialog and gives its result when it closes.</summary>
        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Nothing)
        End Function

        Public Function ShowDialog(owner As Form) As DialogResult
            mblnInDialog = True
            Try
                Return CType(If(owner Is Nothing, mobjWindow.ShowDialog(), mobjWindow.ShowDialog(owner.Window)), DialogResult)
            Finally
                mblnInDialog = False
                If mblnDisposeAfterDialog Then Dispose()
            End Try
        End Function

        Public Sub Close()
            mobjWindow.Close()
        End Sub

        Protected Overridable Sub OnLoad(e As EventArgs)
            RaiseEvent Load(Me, e)
        End Sub

        Protected Overridable Sub OnActivated(e As EventArgs)
            VWGContext.Current.ActiveForm = Me
            RaiseEvent Activated(Me, e)
        End Sub

        Protected Overridable Sub OnFormClosing(e As FormClosingEventArgs)
            RaiseEvent FormClosing(Me, e)
        End Sub

        Protected Overridable Sub OnClosed(e As EventArgs)
            If VWGContext.Current.ActiveForm Is Me Then VWGContext.Current.ActiveForm = Nothing
            RaiseEvent Closed(Me, e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' A form shown beside its caller (Show) stays open when the caller lets it go (the end of
            ' a Using block), as the browser's window does: it is disposed once it is closed.
            ' A dialog that lets itself go while it is shown (its part closes as it loads) is disposed
            ' once its dialog is over: Mono's modal loop can't go on with a disposed window.
            If disposing AndAlso Not mblnDisposing AndAlso mblnInDialog Then
                mblnDisposeAfterDialog = True
                Return
            End If
            If disposing AndAlso Not mblnDisposing AndAlso mobjWindow.Visible AndAlso Not mobjWindow.Modal Then
                AddHandler mobjWindow.FormClosed, Sub(s, e) Dispose()
                Return
            End If
            If disposing AndAlso Not mblnDisposing Then
                mblnDisposing = True
                If DirectCast(Me, SWF.Control).Parent Is mobjWindow Then mobjWindow.Controls.Remove(Me)
                mobjWindow.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The native window of a Gizmox form: it raises the form's window events.</summary>
        Private Class FormWindow
            Inherits SWF.Form
            Private ReadOnly mobjForm As Form

            Public Sub New(objForm As Form)
                mobjForm = objForm
                StartPosition = SWF.FormStartPosition.CenterScreen
            End Sub

            Protected Overrides Sub OnLoad(e As EventArgs)
                MyBase.OnLoad(e)
                mobjForm.OnLoad(e)
            End Sub

            Protected Overrides Sub OnActivated(e As EventArgs)
                MyBase.OnActivated(e)
                mobjForm.OnActivated(e)
            End Sub

            Protected Overrides Sub OnFormClosing(e As SWF.FormClosingEventArgs)
                MyBase.OnFormClosing(e)
                Dim objArgs As New FormClosingEventArgs(CType(e.CloseReason, CloseReason), e.Cancel)
                mobjForm.OnFormClosing(objArgs)
                e.Cancel = objArgs.Cancel
            End Sub

            Protected Overrides Sub OnFormClosed(e As SWF.FormClosedEventArgs)
                MyBase.OnFormClosed(e)
                mobjForm.OnClosed(e)
            End Sub

            Protected Overrides Sub OnClientSizeChanged(e As EventArgs)
                MyBase.OnClientSizeChanged(e)
                If mobjForm.TopLevel Then mobjForm.Size = ClientSize
            End Sub

            Protected Overrides Sub OnKeyDown(e As SWF.KeyEventArgs)
                MyBase.OnKeyDown(e)
                If Not e.Handled AndAlso mobjForm.KeyPasses(CType(e.KeyData, Keys)) Then mobjForm.OnKeyDown(e)
            End Sub
        End Class
    End Class

    Public NotInheritable Class Application
        Private Shared mobjThreadException As ThreadExceptionEventHandler

        Private Sub New()
        End Sub

        ''' <summary>Shows the main form of the session and runs its message loop until it closes.</summary>
        Public Shared Sub Run(mainForm As Form)
            VWGContext.Current.MainForm = mainForm
            VWGContext.Current.ActiveForm = mainForm
            SWF.Application.Run(mainForm.Window)
        End Sub

        ''' <summary>An exception that an event handler left uncaught.</summary>
        Public Shared Custom Event ThreadException As ThreadExceptionEventHandler
            AddHandler(value As ThreadExceptionEventHandler)
                If mobjThreadException Is Nothing Then AddHandler SWF.Application.ThreadException, AddressOf OnNativeThreadException
                mobjThreadException = DirectCast([Delegate].Combine(mobjThreadException, value), ThreadExceptionEventHandler)
            End AddHandler
            RemoveHandler(value As ThreadExceptionEventHandler)
                mobjThreadException = DirectCast([Delegate].Remove(mobjThreadException, value), ThreadExceptionEventHandler)
                If mobjThreadException Is Nothing Then RemoveHandler SWF.Application.ThreadException, AddressOf OnNativeThreadException
            End RemoveHandler
            RaiseEvent(sender As Object, e As ThreadExceptionEventArgs)
                If mobjThreadException IsNot Nothing Then mobjThreadException(sender, e)
            End RaiseEvent
        End Event

        Private Shared Sub OnNativeThreadException(sender As Object, e As System.Threading.ThreadExceptionEventArgs)
            RaiseEvent ThreadException(sender, New ThreadExceptionEventArgs(e.Exception))
        End Sub
    End Class

    ''' <summary>The session: one a desktop process.</summary>
    Public Class VWGContext
        Implements IContext
        Private Shared ReadOnly mobjCurrent As New VWGContext()
        Private ReadOnly mobjHttpContext As New HostContext()

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Current As VWGContext
            Get
                Return mobjCurrent
            End Get
        End Property

        ''' <summary>The start's arguments: the query string of the address the session began with.</summary>
        Public ReadOnly Property Arguments As New NameValueCollection()

        Public Property MainForm As Form
        Public Property ActiveForm As Form

        Public Property CurrentUICulture As CultureInfo
            Get
                Return Threading.Thread.CurrentThread.CurrentUICulture
            End Get
            Set(value As CultureInfo)
                Threading.Thread.CurrentThread.CurrentUICulture = value
            End Set
        End Property

        Public ReadOnly Property Cookies As New HostCookies()

        Public ReadOnly Property HttpContext As HostContext Implements IContext.HttpContext
            Get
                Return mobjHttpContext
            End Get
        End Property

        Public Property CurrentTheme As String = "Default" Implements IContext.CurrentTheme
        Public Property IsLoggedOn As Boolean Implements IContext.IsLoggedOn

        ''' <summary>Sends the browser to another address: the session's page is left, so the main form closes.</summary>
        Public Sub Redirect(url As String)
            Trace.WriteLine("Redirect: " & url)
            If MainForm IsNot Nothing Then MainForm.Close()
        End Sub
    End Class

    ''' <summary>The browser's side of the session: scripts run there; the desktop has none to run.</summary>
    Public Class VWGClientContext
        Private Shared ReadOnly mobjCurrent As New VWGClientContext()

        Public Shared ReadOnly Property Current As VWGClientContext
            Get
                Return mobjCurrent
            End Get
        End Property

        Public Sub Invoke(strFunction As String, ParamArray arrArguments As Object())
            Trace.WriteLine("Client script not run: " & strFunction)
        End Sub
    End Class

    ''' <summary>
    ''' Opens an address in a new browser window; the desktop has no browser, so it is logged. A
    ''' control's gateway that answers with an attachment is a download: the browser's part is
    ''' done here, and the file is kept in the user's Downloads folder (~/Downloads).
    ''' </summary>
    Public NotInheritable Class Link
        Private Sub New()
        End Sub

        Public Shared Sub Open(url As String)
            Trace.WriteLine("Link not opened: " & url)
        End Sub

        ''' <summary>The browser asks for the gateway once the event that opened it is handled (the message loop's next pass).</summary>
        Public Shared Sub Open(reference As Gizmox.WebGUI.Common.Gateways.GatewayReference)
            Dim objBrowser As New SWF.WindowsFormsSynchronizationContext()
            objBrowser.Post(Sub(state) Request(reference), Nothing)
        End Sub

        ''' <summary>The gateway's request: a control disposed by then answers nothing.</summary>
        Private Shared Sub Request(reference As Gizmox.WebGUI.Common.Gateways.GatewayReference)
            If reference.Component.IsDisposed Then
                Trace.WriteLine("Link not opened: " & reference.ToString())
                Return
            End If
            Dim objContext As New HostContext()
            reference.Component.RunGateway(objContext, reference.Action)
            Dim strDisposition = If(objContext.Response.Headers("Content-Disposition"), "")
            Dim objMatch = System.Text.RegularExpressions.Regex.Match(strDisposition, "filename=""?([^"";]+)")
            If Not objMatch.Success Then
                Trace.WriteLine("Link not opened: " & reference.ToString())
                Return
            End If
            Dim strFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
            IO.Directory.CreateDirectory(strFolder)
            Dim strFile = IO.Path.Combine(strFolder, IO.Path.GetFileName(objMatch.Groups(1).Value))
            IO.File.WriteAllBytes(strFile, objContext.Response.OutputStream.ToArray())
            Trace.WriteLine("Downloaded: " & strFile)
        End Sub
    End Class

End Namespace

Namespace Gizmox.WebGUI.Hosting

    ''' <summary>The cookies of the session, by name; a missing cookie reads as Nothing.</summary>
    Public Class HostCookies
        Private ReadOnly mobjValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(name As String) As String
            Get
                Dim strValue As String = Nothing
                mobjValues.TryGetValue(name, strValue)
                Return strValue
            End Get
            Set(value As String)
                mobjValues(name) = value
            End Set
        End Property
    End Class

End Namespace

Namespace Gizmox.WebGUI.Forms.Client

    ''' <summary>Storage in the browser for the application (Visual WebGUI); kept as its settings.</summary>
    Public Class ClientStorage
        Inherits Component

        Public Property Description As String
        Public Property MajorVersion As UShort
        Public Property MinorVersion As UShort
    End Class

End Namespace

Namespace Gizmox.WebGUI.Forms.Skins

    ''' <summary>The skin (browser theme) of a form; its type names the skin's resources.</summary>
    Public Class FormSkin
    End Class

    Public Class ComboBoxSkin
    End Class

    Public Class SearchTextBoxSkin
    End Class

End Namespace
