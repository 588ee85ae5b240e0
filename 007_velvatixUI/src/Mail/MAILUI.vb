' Provides the mail set-up screen: it loads the single stored MailSetup, binds its sender, copy
' and domain fields and its SMTP and POP3 settings to the form, and saves them back. The base
' UIGenPart drives the flow through the overridden BOExists, NewBO, GetBO, BindBO and
' RouteCommand. Commit either saves or runs the command, depending on the screen state. The Test
' command sends an SMTP test mail and then opens and closes a POP3 connection.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.CSLA
Imports velvatix.BO.Mail
Imports velvatix.App
Imports velvatix.Data
Namespace Mail
Public Class MAILUI
    Inherits UIGenPart
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("MailSetup")
        End Get
    End Property

    ''' <summary>
    ''' Gives the inherited _obj a MailSetup type, so setting _mail also replaces the object the
    ''' base class works with.
    ''' </summary>
    Private Property _mail() As MailSetup
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.Mail.MailSetup)
            _obj = value
        End Set
    End Property

    ''' <summary>The entity's mail set-up is the screen's object before it loads, so the bar offers its commands.</summary>
    Public Sub New()
        InitializeComponent()
        _mail = velvatix.BO.Mail.MailSetup.GetMailSetup
    End Sub

    Private Sub REDUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Fetches the set-up again on load, so the form binds the stored copy rather than the one
        ' fetched in the constructor.
        _mail = velvatix.BO.Mail.MailSetup.GetMailSetup
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As String = WP.Tag
        ' In DataAccept state, Complete runs only after a save succeeds; otherwise the tagged
        ' command is executed.
        If _state = State.DataAccept Then
            If SaveMailSetup() Then Complete(cmd)
        Else
            Execute(cmd)
        End If
    End Sub

    Private Sub POP3Test()
        Try
            If String.IsNullOrEmpty(_mail.POP3.PopServer) Then
                SendMsg(velvatix.Helper.SatResourceProxy.ResStr("POP test does not running. Host address is empty"))
                Return
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim pop As velvatix.Helper.Mail.Pop3MailClient = _mail.POP3
            ' The logger is attached only around Connect and Disconnect. The Finally block
            ' detaches it even when Connect throws.
            AddHandler pop.Trace, AddressOf Helper.TextLogger.Log
            Try
                pop.Connect()
                pop.Disconnect()
            Finally
                RemoveHandler pop.Trace, AddressOf Helper.TextLogger.Log
            End Try
            Me.Cursor = Cursors.Arrow
            ConfirmDialog.Confirm(velvatix.Helper.SatResourceProxy.ResStr("Connection to POP3 server {0} is OK"), pop.PopServer)
        Catch ex As Exception
            Dim msg As String = "Connection problem with POP3 Server"
            ex.Dump(msg)
            ConfirmDialog.ShowError(msg)
        End Try
    End Sub

    Private Sub SMTPTest()
        If String.IsNullOrEmpty(_mail.SMTP.Host) Then
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("SMTP test does not running. Host address is empty"))
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Starts from the current user's e-mail, then passes it through Nz with the set-up's
        ' sender address and then the SMTP user name, in that order.
        Dim senderEmail As String = velvatix.UsrMan.ODInfoList.GetODInfo(Helper.Context.velvatixContext.CurrentUserCode).Email.Trim()
        senderEmail = senderEmail.Nz(_mail.SenderEmail)
        senderEmail = senderEmail.Nz(_mail.SMTP.UserName)
        Dim msg As String = "Test Email From Lanletec Management Suite from " + My.Computer.Name + " at " + Now.ToLongDateString + ":" + Now.ToLongTimeString
        Dim cc As String = _mail.CcEmail.Nz("support@vendor.example")
        ' A new GUID string is passed as the last argument, so each test call supplies a different
        ' value.
        If _mail.SMTP.SendASCII(senderEmail, cc, _mail.SMTP.UserName + " Test SMTP connection", msg, Guid.NewGuid().ToString) Then
            Me.Cursor = Cursors.Arrow
            ConfirmDialog.Confirm(velvatix.Helper.SatResourceProxy.ResStr("SMTP is OK, a test mail has been sent to: {0}"), _mail.SMTP.UserName)
        Else
            Me.Cursor = Cursors.Arrow
            ' Appends the logger's accumulated text to the error, so the dialog shows what was
            ' logged.
            ConfirmDialog.ShowError(velvatix.Helper.SatResourceProxy.ResStr("SMTP has connection problem") + Helper.TextLogger.Text)
        End If

    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Amend"
                    BindBO()
                    UIAmend()
                Case "Test"
                    ' SMTP is tested before POP3. An exception in SMTPTest skips POP3Test and is
                    ' reported through SendMsg.
                    SMTPTest()
                    POP3Test()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Resets the cursor after every command, including paths that leave it as the wait cursor.
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.Mail.MailSetup.Exists
    End Function

    ''' <summary>
    ''' A "new" object is the stored set-up fetched again, the same as GetBO.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim Ok As Boolean = False

        Try
            _mail = velvatix.BO.Mail.MailSetup.GetMailSetup
            ' Ok is set before BindBO, so an exception while binding is reported but the method
            ' still returns True.
            Ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim Ok As Boolean = False

        Try
            _mail = velvatix.BO.Mail.MailSetup.GetMailSetup()
            Ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Ok
    End Function

    Private Function SaveMailSetup() As Boolean
        Dim Ok As Boolean = False
        Try
            ' BindBO runs only after a successful save, so the form rebinds to _mail after saving.
            _mail.Save()
            Ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Ok
    End Function


    Protected Overrides Sub BindBO()
        ' Each field's bindings are cleared before adding. BindBO runs after every load, fetch,
        ' save and Amend, so without this the bindings would pile up.
        SenderEmailKryptonTextBox.DataBindings.Clear()
        SenderEmailKryptonTextBox.DataBindings.Add("Text", _mail, "SenderEmail", True)
        CcEmailKryptonTextBox.DataBindings.Clear()
        CcEmailKryptonTextBox.DataBindings.Add("Text", _mail, "CcEmail", True)
        DomainTextBox.DataBindings.Clear()
        DomainTextBox.DataBindings.Add("Text", _mail, "Domain", True)
        SMTPProxyBindingSource.DataSource = _mail.SMTP
        Pop3MailClientBindingSource.DataSource = _mail.POP3
    End Sub

    Protected Overrides Sub FocusFirstKey()
        HostKryptonTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Data-entry focus goes to the same host field as FocusFirstKey.
    ''' </summary>
    Protected Overrides Sub FocusDataFields()
        HostKryptonTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Has an empty body, so cancelling adds no step of its own on this screen.
    ''' </summary>
    Protected Overrides Sub CancelEdit()
    End Sub
End Class
End Namespace
