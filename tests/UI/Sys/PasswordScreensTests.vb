Imports Gizmox.WebGUI.Forms
Imports velvatix.UI
Imports velvatix.UsrMan

Namespace UI.Sys
    ''' <summary>
    ''' The password settings (PASS) and a user's own password change (CP): the rules saved on
    ''' their screen are the ones the change is held to; a retyped password that differs and a
    ''' wrong old password are refused.
    ''' </summary>
    Public Class PasswordScreensTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New(SysScreens.Entity)
            ' Only the rules the screen saves hold (another test may have left others on).
            SysScreens.LooseRules()
        End Sub

        Private Sub SaveRules(minimumLength As String, mustHaveNumber As Boolean)
            Dim part = Open("PASS")
            Command(part, "Amend")
            Type(part, "MinimumPasswordLengthTextEdit", minimumLength)
            SysScreens.Tick(part, "MustHaveNumberCheckBox", mustHaveNumber)
            Commit(part)
        End Sub

        Private Function ChangePassword(oldPassword As String, newPassword As String, retyped As String) As UIPart
            Dim part = Open("CP")
            Type(part, "txtOldPass", oldPassword)
            Type(part, "txtNewPass", newPassword)
            Type(part, "txtNewPass2", retyped)
            Click(part, "btnChangePassword")
            Return part
        End Function

        <Fact>
        Public Sub The_password_rules_are_saved_through_their_screen()
            SaveRules("7", True)
            Dim rules = PasswordRules.GetPasswordRules
            Assert.Equal(7, rules.MinimumPasswordLength)
            Assert.True(rules.MustHaveNumber)
        End Sub

        <Fact>
        Public Sub The_user_changes_the_own_password_within_the_rules()
            SaveRules("6", True)
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            ChangePassword("start12", "second", "second")
            SysScreens.ConfirmOpen()
            Assert.False(velvatixPrincipal.Login("TESTER", "second"))
            ChangePassword("start12", "second2", "second2")
            Assert.True(velvatixPrincipal.Login("TESTER", "second2"))
        End Sub

        <Fact>
        Public Sub A_retyped_password_that_differs_or_a_wrong_old_one_changes_nothing()
            SaveRules("0", False)
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            ChangePassword("start12", "second2", "second3")
            Assert.True(velvatixPrincipal.Login("TESTER", "start12"))
            ChangePassword("wrong12", "second2", "second2")
            SysScreens.ConfirmOpen()
            Assert.False(velvatixPrincipal.Login("TESTER", "second2"))
        End Sub
    End Class
End Namespace
