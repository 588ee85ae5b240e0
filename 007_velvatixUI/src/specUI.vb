' Two dialog parts: one switches the session's working database and can remember it as the user's
' default, the other changes the current user's password once the retyped value matches. Each
' closes itself on success or on Escape, and stays open on failure, reporting the exception
' through SendMsg. The database switch saves the RF settings, calls CD.ChangeDB, reloads the
' settings, then sends "ReloadNewEntity". Both parts put focus on their first input box when
' loaded or reset.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.UsrMan

Public Class CDUI

    Public Overrides Function GetIdValue() As Object
        Return "CDUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Change Database")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return CType(SatResourceProxy.ResImg("imgCD", Nothing), Gizmox.WebGUI.Common.Resources.ResourceHandle)
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Private Sub btnChangeDTB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Switches only when the entered code differs from the current one; the default can
            ' still be saved when the code is unchanged.
            If DbIdTextBox.Text <> velvatixContext.CurrentBECode Then
                ' Settings are saved before ChangeDB and loaded after it; the text ChangeDB
                ' returns is added to the confirmation message.
                SettingsProvider.Save_RF_Settings()
                Dim s As String
                s = CD.ChangeDB(DbIdTextBox.Text, False)
                SettingsProvider.Load_RF_Settings()
                SendMsg(String.Format(SatResourceProxy.ResStr("Current Database is {0} now {1}{2}"), DbIdTextBox.Text, Environment.NewLine, s))
                SendCmd("ReloadNewEntity")
            End If
            ' The key joins "DefaultDB:" with the user code, so each user keeps a separate
            ' default.
            If chkKeepAsDefault.Checked Then
                Dim inRep As New INSTALRepository
                inRep.SaveToRepository("DefaultDB:" & velvatixContext.CurrentUserCode, DbIdTextBox.Text, False)
            End If
            Me.Close()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' Escape goes through RouteCommand, so both paths close the part in one place.
        If AscW(e.KeyChar) = Gizmox.WebGUI.Forms.Keys.Escape Then
            RouteCommand("Escape")
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd = "Escape" Then
            Me.Close()
        Else
            MyBase.RouteCommand(cmd)
        End If
    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        Me.DbIdTextBox.Select()
    End Sub

    Private Sub CDUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DbIdTextBox.Text = velvatixContext.CurrentBECode
        _specButtons.btnQuery.Visible = False
        DbIdTextBox.Focus()
    End Sub
End Class

Public Class CPUI
    ''' <summary>What the part changes, as its messages name it.</summary>
    Private ReadOnly _boUIName As String = SatResourceProxy.ResStr("Password")

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Password", False, Nothing)
        End Get
    End Property

    Private Sub btnChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
        Try
            ' The comparison uses the untrimmed text, but the saved values are trimmed: "abc " and
            ' "abc" fail this check even though both would be stored as "abc".
            If txtNewPass.Text <> txtNewPass2.Text Then
                ErrorProvider1.SetError(txtNewPass2, SatResourceProxy.ResStr("CPUIRetypeNotMatch"))
                Return
            End If
            ' Clears a mismatch error left from an earlier attempt.
            ErrorProvider1.SetError(txtNewPass2, "")

            ' Either new-password box could be passed here, since both match at this point.
            OD.ApplyNewPassword(txtOldPass.Text.Trim, txtNewPass2.Text.Trim)
            SendMsg(String.Format(SatResourceProxy.ResStr("Result_Saved"), _boUIName))
            ALOG.Log("ChangePassword", "User password has been changed", "", Nothing)
            Me.Close()

        Catch ex As Exception
            ' The error is shown in a dialog and also sent as a message, and the part stays open
            ' for another try.
            ConfirmDialog.ShowError(ex.Message)
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' Unlike CDUI, Escape closes the part directly instead of going through RouteCommand.
        If AscW(e.KeyChar) = Gizmox.WebGUI.Forms.Keys.Escape Then
            Me.Close()
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    Protected Overrides Sub UIReset()
        MyBase.UIReset()
        Me.txtOldPass.Focus()
    End Sub

    Private Sub CPUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtOldPass.Focus()
    End Sub


    Public Overrides Function GetIdValue() As Object
        Return "CPUI"
    End Function
End Class
