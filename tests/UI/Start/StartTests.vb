Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UI
Imports velvatix.UsrMan
Imports SWF = System.Windows.Forms

Namespace UI.Start
    ''' <summary>
    ''' The start (the launcher opening ZennoDor.Main for the address's query string, its user logged
    ''' on first) and the windows that host screens: a command typed in their command box, a
    ''' screen opened by its code and its result handed back (entity UST).
    ''' </summary>
    Public Class StartTests
        Inherits PartScreens

        Private ReadOnly _session As New ClientContextScope("_isWebClient_", False, "_Principal_", Nothing)

        Public Sub New()
            MyBase.New("UST")
        End Sub

        Public Overrides Sub Dispose()
            For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                window.Close()
            Next
            VWGContext.Current.Arguments.Clear()
            VWGContext.Current.IsLoggedOn = False
            _session.Dispose()
            MyBase.Dispose()
        End Sub

        <Fact>
        Public Sub The_start_logs_the_user_on_and_the_licence_check_refuses_the_main_form()
            If OD.KeyDuplicated("UST1") Then OD.DeleteOD("UST1")
            If Not OG.KeyDuplicated("USTG") Then OG.NewOG("USTG").Save()
            Dim user = OD.NewOD("UST1")
            user.RoleId = "USTG"
            user.Save()
            OD.GetOD("UST1").ResetPassword("Ust-start1A")
            Dim errors As New StringWriter()
            Dim oldIn = Console.In, oldError = Console.Error
            Console.SetIn(New StringReader("Ust-start1A" & vbLf))
            Console.SetError(errors)
            Dim result As Integer
            Try
                result = Gizmox.WebGUI.Hosting.Launcher.Main({"--user=UST1", "cmd=EMP&id=7"})
            Finally
                Console.SetIn(oldIn)
                Console.SetError(oldError)
            End Try

            Assert.Equal(1, result)
            Assert.Contains("System.Security.SecurityException", errors.ToString())
            Assert.Equal("UST1", Context.velvatixContext.CurrentUserCode)
            Assert.Equal("EMP", VWGContext.Current.Arguments("cmd"))
            Assert.Equal("7", VWGContext.Current.Arguments("id"))
            Assert.DoesNotContain(SWF.Application.OpenForms.Cast(Of SWF.Form)(), Function(w) w.Controls.OfType(Of Global.ZennoDor.Main)().Any())
        End Sub

        <Fact>
        Public Sub A_command_typed_in_a_windows_command_box_opens_its_screen_in_a_window_of_its_own()
            Dim opened As UIPart = Nothing
            DialogAnswer.Next(Of CommandBox)(
                Sub(box)
                    box._cmd = "LKU"
                    box.Close()
                End Sub)
            DialogAnswer.Next(Of PartHostingForm)(
                Sub(window)
                    opened = PartIn(Of UIPart)(window)
                    window.Close()
                End Sub)

            Using host As New PartHostingForm()
                host.LaunchCmd("Cmd", Nothing)
            End Using

            Assert.IsType(Of LOOKUPUI)(opened)
        End Sub

        <Fact>
        Public Sub Help_typed_in_a_screens_command_box_opens_the_help_on_that_screen()
            Dim part = Open("LKU")
            DialogAnswer.Next(Of CommandBox)(
                Sub(box)
                    box._cmd = "Help"
                    box.Close()
                End Sub)
            Click(part, "btnCmd")

            Dim help = SWF.Application.OpenForms.Cast(Of SWF.Form)().SelectMany(Function(w) w.Controls.OfType(Of HelpViewer)()).Single()
            Assert.Equal($"{Context.velvatixContext.HelpFileName}-{SatResourceProxy.ResStr("LOOKUPUI")}", help.Text)
        End Sub

        <Fact>
        Public Sub A_screen_opened_by_its_code_hands_its_result_back_when_its_window_closes()
            Dim result As DialogResult, data As Object = Nothing
            DialogAnswer.Next(Of PartHostingForm)(
                Sub(window)
                    ' As GenerateJrnalUI returns its line: the result, then the screen closes itself.
                    DirectCast(window, IPartHost).SetResult(DialogResult.OK, "LKU1")
                    PartIn(Of UIPart)(window).Close()
                End Sub, onlyNew:=True)

            ' The caller reads the result in its closing handler, as GDUI's DialogClosed does.
            Using host As New PartHostingForm()
                host.LaunchCmd("LKU", New velvatixCmdArgs("LKU"),
                               Sub(sender, e)
                                   result = DirectCast(sender, PartHostingForm).DialogResult
                                   data = DirectCast(sender, PartHostingForm)._data
                               End Sub)
            End Using

            Assert.Equal(DialogResult.OK, result)
            Assert.Equal("LKU1", data)
        End Sub
    End Class
End Namespace
