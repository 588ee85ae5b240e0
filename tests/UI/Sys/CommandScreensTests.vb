Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.Sys
    ''' <summary>
    ''' Text-field formats (FTB), user commands (CMD) run from the bar of the screen they are
    ''' defined for, business forms (PBF) and their actions (PFA) on their screens.
    ''' </summary>
    Public Class CommandScreensTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New(SysScreens.Entity)
            For Each id In {"USY.Notes", "USY.Title"}
                If FTB.KeyDuplicated(id) Then FTB.DeleteFTB(id)
            Next
            If CMD.KeyDuplicated("USYC", "1") Then CMD.DeleteCMD("USYC", "1")
            If PFA.KeyDuplicated("USYF", "POST") Then PFA.DeletePFA("USYF", "POST")
            If PBF.KeyDuplicated("USYF") Then PBF.DeletePBF("USYF")
            FTBInfoList.InvalidateCache()
            CMDInfoList.InvalidateCache()
        End Sub

        Private Shared Sub Create(part As UIPart, keys As String(,), data As String(,))
            Command(part, "Create")
            For i = 0 To keys.GetLength(0) - 1
                Type(part, keys(i, 0), keys(i, 1))
            Next
            Commit(part)
            For i = 0 To data.GetLength(0) - 1
                Type(part, data(i, 0), data(i, 1))
            Next
            Commit(part)
        End Sub

        <Fact>
        Public Sub A_user_command_defined_for_a_screen_runs_from_its_bar()
            Create(Open("FTB"), {{"FtbIdKryptonTextBox", "USY.Notes"}}, {{"MaxLengthKryptonTextBox", "10"}})
            Assert.Equal(10, FTB.GetFTB("USY.Notes").MaxLength)

            Create(Open("CMD"), {{"CmdIdKryptonTextBox", "USYC"}, {"CmdSequenceKryptonTextBox", "1"}},
                   {{"DescriptnKryptonTextBox", "Widen the field"}, {"CmdContextKryptonTextBox", GetType(FTB).ToString},
                    {"ButtonNameTextBox", "Widen"}, {"CmdTextKryptonTextBox", "Amend?MaxLength=40"}})
            Assert.Equal("Widen", CMD.GetCMD("USYC", "1").ButtonName)

            Dim part = Open("FTB")
            PickNext(Of ModalDialog.ValueSelector)("USY.Notes")
            Command(part, "Query")
            Command(part, "cmd_Widen")
            Commit(part)
            Assert.Equal(40, FTB.GetFTB("USY.Notes").MaxLength)
        End Sub

        <Fact>
        Public Sub A_command_is_read_back_and_a_suspended_one_does_not_run()
            Create(Open("FTB"), {{"FtbIdKryptonTextBox", "USY.Title"}}, {{"MaxLengthKryptonTextBox", "10"}})
            Create(Open("CMD"), {{"CmdIdKryptonTextBox", "USYC"}, {"CmdSequenceKryptonTextBox", "1"}},
                   {{"CmdContextKryptonTextBox", GetType(FTB).ToString}, {"ButtonNameTextBox", "Widen"},
                    {"CmdTextKryptonTextBox", "Amend?MaxLength=40"}, {"SuspendKryptonTextBox", "S"}})
            Dim commands = Open("CMD")
            Command(commands, "Examine")
            Type(commands, "CmdIdKryptonTextBox", "USYC")
            Type(commands, "CmdSequenceKryptonTextBox", "1")
            Commit(commands)
            Assert.Equal("Amend?MaxLength=40", Shown(commands, "CmdTextKryptonTextBox"))

            Dim part = Open("FTB")
            PickNext(Of ModalDialog.ValueSelector)("USY.Title")
            Command(part, "Query")
            Command(part, "cmd_Widen")
            Assert.Equal(SatResourceProxy.ResStr("Selected command is suspended"), Told(part))
            Assert.Equal(10, FTB.GetFTB("USY.Title").MaxLength)
        End Sub

        <Fact>
        Public Sub A_business_form_and_its_action_are_defined()
            Create(Open("PBF"), {{"PbfCodeKryptonTextBox", "USYF"}}, {{"DescriptnKryptonTextBox", "Expense claim"}})
            Assert.True(PBFInfoList.ContainsCode("USYF"))
            Create(Open("PFA"), {{"PbfCodeKryptonTextBox", "USYF"}, {"ActionCodeKryptonTextBox", "POST"}},
                   {{"DescriptnKryptonTextBox", "Post the claim"}, {"ButtonCmdKryptonTextBox", "Post"},
                    {"ConfirmationTextBox1", "Post it?"}, {"VisibleInTextBox", "F"}})
            Dim action As PFAInfo = Nothing
            Assert.True(PFAInfoList.ContainsCode("USYF", "POST", action))
            Assert.Equal("Post it?", action.Confirmation)
            Assert.Single(PFAInfoList.GetPFAInfoListByFormId("USYF"))
        End Sub

        <Fact>
        Public Sub A_business_form_created_shows_its_result_and_its_actions_open_from_its_screen()
            Dim forms = Open("PBF")
            Create(forms, {{"PbfCodeKryptonTextBox", "USYF"}}, {{"DescriptnKryptonTextBox", "Expense claim"}})
            Assert.Equal(String.Format(SatResourceProxy.ResStr("Result_Created"), SatResourceProxy.ResStr("PBF") & " USYF"), Told(forms))
            Dim action = PFA.NewPFA("USYF", "POST")
            action.Descriptn = "Post the claim"
            action.Save()
            Dim opened As String = Nothing
            DialogAnswer.Next(Of PartHostingForm)(
                Sub(window)
                    opened = Shown(window, "ActionCodeKryptonTextBox")
                    window.Close()
                End Sub, onlyNew:=True)
            Command(forms, "FormActions")
            Assert.Equal("POST", opened)
        End Sub

        <Fact>
        Public Sub An_action_of_a_form_not_stored_is_refused()
            Dim part = Open("PFA")
            Create(part, {{"PbfCodeKryptonTextBox", "USYF"}, {"ActionCodeKryptonTextBox", "POST"}}, {{"DescriptnKryptonTextBox", "Post the claim"}})
            Assert.False(PFA.KeyDuplicated("USYF", "POST"))
            Assert.Equal(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("PFA")), Told(part))
        End Sub
    End Class
End Namespace
