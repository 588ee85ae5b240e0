Imports velvatix.BO
Imports velvatix.BO.Mail
Imports velvatix.Helper
Imports velvatix.UI
Imports velvatix.UI.Mail
Imports velvatix.UI.TM
Imports MailServer = velvatix.Tests.Mail.MailServer

Namespace UI.TM
    ''' <summary>
    ''' The mail screens and the mail generation: a template and a mailing
    ''' definition kept (MCT, MCD), the mailing picked and run (MCS, MCR), its mails queued in the
    ''' outbox, approved and sent (OBX) to the tests' own SMTP server; one message sent from its own
    ''' screen (MSGO); the mail set-up amended and its servers tried (MS).
    ''' </summary>
    Public Class MailScreenTests
        Inherits TaskScreens

        Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath, "utm-mail")

        Public Sub New()
            Clear("velvatix_MSGO", "velvatix_MCD", "velvatix_MCT")
            MSGOInfoList.InvalidateCache()
            MCDInfoList.InvalidateCache()
            MCTInfoList.InvalidateCache()
            Call New RFMSCRepository("QD").SaveToRepository("UTMDUE",
                "SELECT 'c1@example.com' AS EMAIL, 'C1' AS CUSTOMER, 10 AS AMOUNT UNION ALL SELECT 'c2@example.com', 'C2', 5")
            SQLBuilder.QDInfoList.InvalidateCache()
        End Sub

        Private Shared Sub UseServer(server As MailServer)
            Dim setup = MailSetup.GetMailSetup()
            setup.SMTP.Host = "127.0.0.1"
            setup.SMTP.Port = server.Port
            setup.SenderEmail = "erp@example.com"
            setup.Save()
        End Sub

        Private Sub SaveDunning()
            Dim template = MCT.NewMCT("UNOTE")
            template.SetBody("<p>[CUSTOMER] owes [P1]</p>")
            template.Save()
            Dim definition = MCD.NewMCD("UDUN")
            definition.Descriptn = "Reminder for [CUSTOMER]"
            definition.QdId = "UTMDUE"
            definition.Email = "EMAIL"
            definition.KeyCols = "CUSTOMER"
            definition.P1 = "AMOUNT"
            definition.Template = "UNOTE"
            definition.OutputFolder = _folder
            definition.Save()
            MCDInfoList.InvalidateCache()
        End Sub

        <Fact>
        Public Sub A_template_and_a_mailing_are_kept_and_the_mailing_picked_to_run_over_its_recipients()
            Dim template = Open("MCT")
            Command(template, "Create")
            Type(template, "TemplateCodeKryptonTextBox", "UNOTE")
            Commit(template)
            DialogAnswer.Find(Of Gizmox.WebGUI.Forms.RichTextBox)(template, "HtmlEditor1").Html = "<p>[CUSTOMER] owes [P1]</p>"
            Commit(template)
            Assert.Equal("<p>[CUSTOMER] owes [P1]</p>", MCT.GetMCT("UNOTE").GetBody())

            Dim definition = Open("MCD")
            Command(definition, "Create")
            Type(definition, "CodeKryptonTextBox", "UDUN")
            Commit(definition)
            Type(definition, "DescriptnKryptonTextBox", "Reminder for [CUSTOMER]")
            Type(definition, "QdIdTextBox", "UTMDUE")
            Type(definition, "EmailKryptonTextBox", "EMAIL")
            Type(definition, "KeyColsKryptonTextBox", "CUSTOMER")
            Type(definition, "TemplateKryptonTextBox", "UNOTE")
            Commit(definition)
            Assert.Equal({"UTMDUE", "UNOTE"}, {MCD.GetMCD("UDUN").QdId, MCD.GetMCD("UDUN").Template})

            Dim generation = Open("MCS")
            DialogAnswer.Find(Of Gizmox.WebGUI.Forms.ListBox)(generation, "MCDListBox").SelectedIndex = 0
            Dim recipients As List(Of String) = Nothing
            Dim opened = InNext(Of UISheetDGV)(Sub(run) recipients = Rows(Of Receipient)(run).Select(Function(r) r.Key).ToList)
            Click(generation, "Run")
            Assert.True(opened())
            Assert.Equal({"C1", "C2"}, recipients)
        End Sub

        <Fact>
        Public Sub A_mailings_mails_are_queued_approved_in_the_outbox_and_sent()
            SaveDunning()
            Using server As New MailServer
                UseServer(server)
                Dim run = Open("MCR", New velvatixCmdArgs("MCR", MCDInfoList.GetMCDInfo("UDUN")))
                Assert.Equal(2, Rows(Of Receipient)(run).Count)
                Current(run, 0)
                ConfirmNext()
                Command(run, "Run")
                Assert.Equal({"c1@example.com"}, MSGOInfoList.GetMSGOInfoList().Select(Function(m) m.Receipient))

                Dim outbox = Open("OBX")
                Assert.Equal({MSGO.Pending}, Rows(Of MSGOInfo)(outbox).Select(Function(m) m.MsgStatus))
                Current(outbox, 0)
                Command(outbox, "Approve")
                AnswerShown(Of ApprovalDlg)(
                    Sub(d)
                        DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "ReasonKryptonTextBox").Text = "ok"
                        DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                    End Sub)
                Assert.Equal({MSGO.Approved}, Rows(Of MSGOInfo)(outbox).Select(Function(m) m.MsgStatus))

                Current(outbox, 0)
                ConfirmNext()
                Command(outbox, "Send")
                Assert.Empty(Rows(Of MSGOInfo)(outbox))
                Assert.Contains("Subject: Reminder for C1", server.Messages.Single())
                Assert.Contains("C1 owes 10", server.Messages.Single())
            End Using
        End Sub

        <Fact>
        Public Sub A_message_approved_from_its_own_screen_is_not_approved_again_in_the_outbox()
            Dim message = MSGO.NewMSGO(0)
            message.MsgType = "Manual"
            message.Receipient = "boss@example.com"
            message.Title = "Figures"
            message.Body = "<b>All good</b>"
            message = message.Save()

            Dim screen = Open("MSGO", New velvatixCmdArgs("MSGO", CStr(message.MsgId)))
            Assert.Equal("Figures", Shown(screen, "TitleKryptonTextBox"))
            Command(screen, "Send")
            Dim approved = MSGO.GetMSGO(message.MsgId)
            Assert.Equal(MSGO.Approved, approved.MsgStatus)

            Dim outbox = Open("OBX")
            Current(outbox, 0)
            Command(outbox, "Approve")
            AnswerShown(Of ApprovalDlg)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
            Assert.Equal(approved.Notes, MSGO.GetMSGO(message.MsgId).Notes)
        End Sub

        Private Shared Function Queued(receipient As String) As MSGO
            Dim message = MSGO.NewMSGO(0)
            message.MsgType = "Manual"
            message.Receipient = receipient
            message.Title = "Figures"
            message.Body = "<b>All good</b>"
            Return message.Save()
        End Function

        <Fact>
        Public Sub A_mail_that_can_not_be_sent_is_told_with_its_reason()
            Using server As New MailServer
                UseServer(server)
                Dim unsendable = Queued("buyer@example.com")
                unsendable.Attachment = IO.Path.Combine(_folder, "moved-away.xls")
                unsendable = unsendable.Save()

                Dim outbox = Open("OBX")
                Current(outbox, 0)
                ConfirmNext()
                Command(outbox, "Send")
                Assert.Empty(server.Messages)
                Assert.Equal(MSGO.Pending, MSGO.GetMSGO(unsendable.MsgId).MsgStatus)
                Assert.Contains(unsendable.MsgId & ": ", Told(outbox))
            End Using
        End Sub

        <Fact>
        Public Sub The_outbox_lists_the_sent_mails_on_the_All_and_Sent_commands()
            Dim sent = Queued("boss@example.com")
            sent.MsgStatus = MSGO.Sent
            sent = sent.Save()
            Dim pending = Queued("clerk@example.com")

            Dim outbox = Open("OBX")
            Assert.Equal({pending.MsgId}, Rows(Of MSGOInfo)(outbox).Select(Function(m) m.MsgId))
            Command(outbox, "All")
            Assert.Equal({pending.MsgId, sent.MsgId}, Rows(Of MSGOInfo)(outbox).Select(Function(m) m.MsgId))
            Command(outbox, "Sent")
            Assert.Equal({sent.MsgId}, Rows(Of MSGOInfo)(outbox).Select(Function(m) m.MsgId))
        End Sub

        <Fact>
        Public Sub The_mail_setup_is_amended_and_its_smtp_server_tried()
            Using server As New MailServer
                Dim setup = Open("MS")
                Click(setup, "Amend")
                Type(setup, "HostKryptonTextBox", "127.0.0.1")
                Type(setup, "PortKryptonTextBox", CStr(server.Port))
                Type(setup, "SenderEmailKryptonTextBox", "erp@example.com")
                Commit(setup)
                Assert.Equal(server.Port, MailSetup.GetMailSetup().SMTP.Port)

                ConfirmNext()
                Click(setup, "Test")
                Assert.Contains("Test SMTP connection", server.Messages.Single())
                Assert.Contains("POP", Told(setup))
            End Using
        End Sub
    End Class
End Namespace
