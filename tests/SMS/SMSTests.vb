Imports System.Net
Imports velvatix.BO
Imports velvatix.BO.SMS
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace SMS
    ''' <summary>
    ''' An SMS definition of entity USR sends one message a row to a gateway, here a listener on
    ''' this machine that answers as the gateway would.
    ''' </summary>
    Public Class SMSTests
        <Fact>
        Public Sub SMD_sends_a_filled_message_a_row_and_reports_the_ones_the_gateway_refuses()
            Dim port As Integer
            Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            port = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Dim received As New List(Of String)
            Using gateway As New HttpListener, scope As New ClientContextScope("DTB", "USR")
                gateway.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
                gateway.Start()
                Dim answering = Threading.Tasks.Task.Run(
                    Sub()
                        For i = 1 To 2
                            Dim call1 = gateway.GetContext()
                            received.Add(call1.Request.QueryString("to") & "|" & call1.Request.QueryString("text"))
                            call1.Response.StatusCode = If(received.Count = 1, 200, 500)
                            call1.Response.Close()
                        Next
                    End Sub)
                DBO.VerifyAndRepair_CurrentEntity()
                Dim smd = <smd url=<%= String.Format("http://127.0.0.1:{0}/send?to={{phone}}&text={{message}}", port) %> phone="PHONE" message="Dear {NAME}, {what} is due"/>
                Dim repository As New RFMSCRepository(RFMSC_TB.SMSDefinition)
                repository.SaveToRepositoryWithLookup("REMIND", smd.ToString, False, "Reminder")
                SMDInfoList.InvalidateCache()

                Dim rows As New DataTable
                rows.Columns.Add("NAME")
                rows.Columns.Add("PHONE")
                rows.Rows.Add("Ann", "+100")
                rows.Rows.Add("Bob", "+200")
                rows.Rows.Add("Cy", "")
                Dim ack = SMDInfoList.GetSMDInfo("remind").Run(New Dictionary(Of String, String) From {{"what", "rent"}}, rows)
                Assert.True(answering.Wait(10000))
                Assert.Equal({"+100|Dear Ann, rent is due", "+200|Dear Bob, rent is due"}, received)
                Assert.StartsWith("1 of 3 messages sent", ack)
                Assert.Contains("+200", ack)
                repository.DeleteItem("REMIND")
                SMDInfoList.InvalidateCache()
                Assert.Throws(Of LanletecException)(Function() SMDInfoList.GetSMDInfo("REMIND").Run(Nothing, rows))
            End Using
        End Sub
    End Class
End Namespace
