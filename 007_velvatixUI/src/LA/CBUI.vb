' Dialog part for switching the current ledger: it opens showing the current ledger, applies the
' typed code through the change button or Enter, reloads, can save the code as the user's default,
' and then closes.
Imports velvatix
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms

Namespace LA
Public Class CBUI
    Inherits velvatix.UI.UIPart

    Public Overrides ReadOnly Property PartTitle() As String
      Get
        Return SatResourceProxy.ResStr("Change Budget")
      End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "CBUI"
    End Function

    Private Sub btnChangeLDG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHANGELEDGER.Click
        Try
            ' The text is trimmed before switching. An exception here or in any later step is
            ' shown beside the text box, and the dialog stays open.
            velvatix.BO.LA.BD.SwitchLedger(LDGTextBox.Text.Trim)
            If velvatixContext.CurrentBECode <> "***" Then
                DBO.Install_Entity_DBOs_If_Needed(velvatixContext.CurrentBECode)
            End If
            ' The message uses the ledger read back from the context after the switch, not the
            ' typed text.
            SendMsg(String.Format(SatResourceProxy.ResStr("CBUIChanged"), velvatixContext.CurrentLDG))
            SendCmd("RELOAD")
            If chkKeepAsDefault.Checked Then
                Dim repo As New INSTALRepository
                ' The key is per user, and the stored value is the untrimmed text.
                repo.SaveToRepository("DefaultLDG:" & velvatixContext.CurrentUserCode, LDGTextBox.Text, False)
            End If
            Me.Close()
        Catch ex As Exception
            ErrorProvider1.SetError(LDGTextBox, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter goes through the button's click handler, so it gets the same error handling.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
            Case Chr(Keys.Enter)
                Me.btnCHANGELEDGER.PerformClick()
        End Select
    End Sub

  Private Sub CBUI_Load(sender As Object, e As EventArgs) Handles Me.Load
    LDGTextBox.Text = velvatixContext.CurrentLDG
    LDGTextBox.Focus()
  End Sub
End Class
End Namespace
