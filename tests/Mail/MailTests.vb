Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.Mail
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace Mail
    ''' <summary>
    ''' velvatix.BO.Mail on the SQL Server stand-in (entity TM1): templates, mailing definitions and
    ''' the outbox saved and read back; mailings run over a query's rows; mail sent to the test's
    ''' own SMTP server on 127.0.0.1; the mail set-up; commands handing their data to a profile.
    ''' </summary>
    Public Class MailTests
        Implements IDisposable

        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", WF.WorkflowTests.Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath, "tm1-mail")

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            WF.WorkflowTests.Execute("DELETE FROM velvatix_MSGO WHERE DTB = 'TM1'; DELETE FROM velvatix_MCD WHERE DTB = 'TM1'; " &
                                     "DELETE FROM velvatix_MCT WHERE DTB = 'TM1'")
            MSGOInfoList.InvalidateCache()
            MCDInfoList.InvalidateCache()
            MCTInfoList.InvalidateCache()
            If IO.Directory.Exists(_folder) Then IO.Directory.Delete(_folder, True)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Sub UseServer(ByVal server As MailServer)
            Dim setup = MailSetup.GetMailSetup()
            setup.SMTP.Host = "127.0.0.1"
            setup.SMTP.Port = server.Port
            setup.SenderEmail = "erp@example.com"
            setup.Save()
        End Sub

        Private Shared Sub SaveTemplate(ByVal code As String, ByVal html As String)
            Dim template = MCT.NewMCT(code)
            template.SetBody(html)
            template.Save()
        End Sub

        ''' <summary>A reminder per customer of query TMDUE (two rows of C1, one of C2).</summary>
        Private Function SaveDunning(ByVal noApproval As Boolean) As MCDInfo
            Call New RFMSCRepository("QD").SaveToRepository("TMDUE",
                "SELECT 'c1@example.com' AS EMAIL, 'C1' AS CUSTOMER, 10 AS AMOUNT UNION ALL " &
                "SELECT 'c1@example.com', 'C1', 20 UNION ALL SELECT 'c2@example.com', 'C2', 5")
            SQLBuilder.QDInfoList.InvalidateCache()
            SaveTemplate("TMNOTE", "<p>[CUSTOMER] owes [P1]</p>")
            Dim definition = MCD.NewMCD("TMDUNNING")
            definition.Descriptn = "Reminder for [CUSTOMER]"
            definition.QdId = "TMDUE"
            definition.Email = "EMAIL"
            definition.KeyCols = "CUSTOMER"
            definition.P1 = "AMOUNT"
            definition.Template = "TMNOTE"
            definition.OutputFolder = _folder
            definition.NoApproval = noApproval
            definition.Save()
            Return MCDInfoList.GetMCDInfo("TMDUNNING")
        End Function

        <Fact>
        Public Sub MCT_saved_fetched_changed_deleted_and_read_back()
            SaveTemplate("TMNOTE", "<p>Dear [Name]</p>")
            Dim fetched = MCT.GetMCT("TMNOTE")
            Assert.Equal("<p>Dear [Name]</p>", fetched.GetBody)
            Assert.Equal(Today, SmartDate.StringToDate(fetched.Updated))
            fetched.Dag = "ALL"
            fetched.Save()
            Assert.Equal("ALL", MCTInfoList.GetMCTInfo("TMNOTE").Dag)
            Dim copy = fetched.CloneMCT("TMNOTE2")
            copy.Save()
            Assert.Equal("<p>Dear [Name]</p>", MCT.GetMCT("TMNOTE2").GetBody)
            MCT.DeleteMCT("TMNOTE2")
            Assert.False(MCT.Exists("TMNOTE2"))
            Assert.True(MCTInfoList.ContainsCode("tmnote"))
        End Sub

        <Fact>
        Public Sub MCD_saved_fetched_changed_deleted_and_its_query_checked()
            SaveDunning(False)
            Dim fetched = MCD.GetMCD("TMDUNNING")
            Assert.Equal("AMOUNT", fetched.P1)
            fetched.P20 = "CUSTOMER"
            fetched.Save()
            Assert.Equal("CUSTOMER", MCDInfoList.GetMCDInfo("TMDUNNING").P20)
            fetched.QdId = "NOSUCHQUERY"
            Assert.Equal({"QdId"}, fetched.BrokenRulesCollection.Select(Function(r) r.Property))
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() fetched.Save())
            Assert.ThrowsAny(Of Exception)(Function() MCD.NewMCD("TMDUNNING"))
            MCD.DeleteMCD("TMDUNNING")
            Assert.False(MCD.Exists("TMDUNNING"))
            Assert.Empty(MCDInfoList.GetMCDInfoList())
        End Sub

        <Fact>
        Public Sub MSGO_saved_listed_by_status_approved_and_sent_through_the_SMTP_server()
            Using server As New MailServer
                UseServer(server)
                Dim message = MSGO.NewMSGO(0)
                Assert.Equal({"Receipient"}, message.BrokenRulesCollection.Select(Function(r) r.Property))
                message.MsgType = "Manual"
                message.Receipient = "boss@example.com"
                message.Title = "Monthly figures"
                message.Body = "<b>All good</b>"
                message = message.Save()
                Dim fetched = MSGO.GetMSGO(message.MsgId)
                Assert.Equal("<b>All good</b>", fetched.Body)
                Dim pending = MSGOInfoList.GetMSGOInfoList().Single()
                Assert.Equal(MSGO.Pending, pending.MsgStatus)
                Assert.ThrowsAny(Of Exception)(Sub() pending.Send(True))
                pending.Approve("fine")
                Dim approved = MSGOInfoList.GetMSGOInfoList().Single()
                Assert.Equal({MSGO.Approved, "fine"}, {approved.MsgStatus, approved.Notes})
                approved.Send(True)
                Assert.Empty(MSGOInfoList.GetMSGOInfoList())
                Assert.Equal(message.MsgId, MSGOInfoList.GetMSGOInfoList_Sent().Single().MsgId)
                Dim text As String = server.Messages.Single()
                Assert.Contains("Subject: Monthly figures", text)
                Assert.Contains("To: boss@example.com", text)
                Assert.Contains("From: erp@example.com", text)
                Assert.ThrowsAny(Of Exception)(Sub() MSGO.GetMSGO(message.MsgId).Approve("again"))
                MSGO.DeleteMSGO(message.MsgId)
                Assert.Empty(MSGOInfoList.GetMSGOInfoList_All())
            End Using
        End Sub

        <Fact>
        Public Sub A_mailing_groups_its_rows_by_recipient_fills_the_template_and_queues_one_mail_each()
            Dim definition = SaveDunning(False)
            Dim recipients = definition.GetAllReceipients()
            Assert.Equal({"C1", "C2"}, recipients.Select(Function(r) r.Key))
            Assert.Equal({2, 1}, recipients.Select(Function(r) r.Rows.Rows.Count))
            Assert.Equal("<p>C1 owes 10</p>", definition.RunPreview(recipients(0)))
            Dim previews = definition.Run(recipients, True)
            Assert.Equal({"TMDUNNING_C1.html", "TMDUNNING_C2.html"}, previews.Select(Function(f) IO.Path.GetFileName(f)))
            Assert.Equal("<p>C2 owes 5</p>", IO.File.ReadAllText(previews(1)))
            Assert.Empty(MSGOInfoList.GetMSGOInfoList_All())
            definition.Run(recipients, False)
            Dim queued = MSGOInfoList.GetMSGOInfoList().OrderBy(Function(m) m.Receipient).ToList
            Assert.Equal({"c1@example.com", "c2@example.com"}, queued.Select(Function(m) m.Receipient))
            Assert.Equal({"Reminder for C1", "Reminder for C2"}, queued.Select(Function(m) m.Title))
            Assert.True(queued.All(Function(m) m.MsgStatus = MSGO.Pending AndAlso m.MsgType = "TMDUNNING"))
            Dim suspended = MCD.GetMCD("TMDUNNING")
            suspended.Suspend = "Y"
            suspended.Save()
            Assert.ThrowsAny(Of Exception)(Function() MCDInfoList.GetMCDInfo("TMDUNNING").Run(recipients, False))
        End Sub

        <Fact>
        Public Sub A_mailing_without_approval_sends_at_once_and_one_without_a_query_mails_the_address_it_is_given()
            Using server As New MailServer
                UseServer(server)
                Dim definition = SaveDunning(True)
                Dim ack As String = definition.Run(New Dictionary(Of String, String), Nothing)
                Assert.StartsWith("2 of 2", ack)
                Assert.Equal(2, server.Messages.Count)
                Assert.Equal(2, MSGOInfoList.GetMSGOInfoList_Sent().Count)
                Dim fixedAddress = MCD.NewMCD("TMFIXED")
                fixedAddress.Descriptn = "Note for [Who]"
                fixedAddress.Email = "[Who]@example.com"
                fixedAddress.Save()
                Dim info = MCDInfoList.GetMCDInfo("TMFIXED")
                Dim values = info.GetDictionary(New Dictionary(Of String, String) From {{"Who", "ann"}})
                Assert.Equal("ann@example.com", values("receipient"))
                Dim one = Receipient.NewReceipient(values)
                Assert.Equal("Note for ann", info.RunPreview(one))
                Assert.StartsWith("Error", info.Run(New List(Of Receipient) From {Receipient.NewReceipient(New Dictionary(Of String, String))}, False).Single)
            End Using
        End Sub

        <Fact>
        Public Sub A_command_hands_its_parameters_and_data_to_its_mail_profile_and_without_one_does_nothing()
            SaveTemplate("TMCMD", "<p>[Ref] posted by [P1]</p>")
            Dim profile = MCD.NewMCD("TMCMDMAIL")
            profile.Descriptn = "Posted [Ref]"
            profile.Email = "[Receiver]"
            profile.Template = "TMCMD"
            profile.Save()
            Dim silent = CMDInfo.GetDashboardCMDInfo("TMPOST", "Post?Receiver=ops@example.com")
            silent.SendMail(New Dictionary(Of String, String) From {{"Ref", "J1"}})
            Assert.Empty(MSGOInfoList.GetMSGOInfoList_All())
            If CMD.KeyDuplicated("TMPOST", "1") Then CMD.DeleteCMD("TMPOST", "1")
            Dim command = CMD.NewCMD("TMPOST", "1")
            command.CmdText = "Post?Receiver=ops@example.com"
            command.MailProfile = "TMCMDMAIL"
            command.Save()
            Dim info = CMDInfoList.GetCMDInfoByID("TMPOST:1")
            info.SendMail(New Dictionary(Of String, String) From {{"Ref", "J1"}, {"P1", "ann"}})
            Dim message = MSGOInfoList.GetMSGOInfoList().Single()
            Assert.Equal({"ops@example.com", "Posted J1"}, {message.Receipient, message.Title})
            Assert.Equal("<p>J1 posted by ann</p>", MSGO.GetMSGO(message.MsgId).Body)
            Dim rows As New DataTable
            rows.Columns.Add("Ref")
            rows.Rows.Add("J2")
            info.SendMail_DataTable(Nothing, rows)
            info.SendMail_List(New Dictionary(Of String, String) From {{"Ref", "J3"}}, New List(Of Object) From {New With {.Amount = 1}})
            Assert.Equal(3, MSGOInfoList.GetMSGOInfoList().Count)
            command.MailProfile = "NOSUCH"
            command.Save()
            Assert.ThrowsAny(Of Exception)(Sub() CMDInfoList.GetCMDInfoByID("TMPOST:1").SendMail(Nothing))
            CMD.DeleteCMD("TMPOST", "1")
        End Sub

        <Fact>
        Public Sub The_mail_setup_is_kept_and_its_servers_are_tried()
            Using pop As New MailServer("secret")
                Dim setup = MailSetup.GetMailSetup()
                setup.SMTP.Host = "127.0.0.1"
                setup.SMTP.Port = 1
                setup.SMTP.Password = "smtp-pass"
                setup.POP3.PopServer = "127.0.0.1"
                setup.POP3.Port = pop.Port
                setup.POP3.Username = "ann"
                setup.POP3.Password = "secret"
                setup.CcEmail = "cc@example.com"
                setup.Save()
                Assert.True(MailSetup.Exists())
                Dim read = MailSetup.GetMailSetup()
                Assert.Equal({"smtp-pass", "secret", "cc@example.com"}, {read.SMTP.Password, read.POP3.Password, read.CcEmail})
                Dim trace As New List(Of String)
                AddHandler read.POP3.Trace, Sub(line) trace.Add(line)
                read.POP3.Connect()
                read.POP3.Disconnect()
                Assert.Contains("PASS ****", trace)
                Assert.Equal("+OK bye", trace.Last)
                read.POP3.Password = "wrong"
                Assert.ThrowsAny(Of Exception)(Sub() read.POP3.Connect())
                Assert.False(read.SMTP.SendASCII("erp@example.com", "ann@example.com", "Test", "Hello", Guid.NewGuid.ToString))
            End Using
        End Sub

    End Class
End Namespace
