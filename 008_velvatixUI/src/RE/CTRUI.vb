' Handles dialogs that close over the contract part. An accepted ValueSelector named Excel or
' Report passes its ReturnID to FlexcelOutput. Accepted Suspend or Recall confirmations change the
' contract status, save it, and reload and refresh the part. All other dialogs go to the base
' handler.
Namespace RE

    Partial Public Class CTRUI
        Inherits velvatix.UI.UIGenPart

        Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
            If Sender IsNot Nothing AndAlso TypeOf Sender Is UI.ValueSelector Then
                Dim selector As velvatix.UI.ValueSelector = Sender
                If selector.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Only accepted selectors reach this point, so FlexcelOutput runs just on OK,
                    ' with the selector name choosing the output kind.
                    If selector.Name = "Excel" OrElse selector.Name = "Report" Then
                        Dim cmd As String = selector.ReturnID
                        Me.FlexcelOutput(selector.Name, cmd)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                ElseIf selector.Name <> "Excel" AndAlso selector.Name <> "Report" Then
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is velvatix.UI.ConfirmDialog Then
                Dim dialog As UI.ConfirmDialog = Sender
                Select Case dialog.Name
                    Case "Suspend"
                        If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The status is saved before GetBO and RefreshUIPart run, and a
                            ' localized message confirms it. Recall below repeats this sequence
                            ' with NotStarted.
                            Me._CTR.ContrStatus = BO.RE.CTRStatus.Suspended
                            Me._CTR.Save()
                            Me.GetBO()
                            Me.RefreshUIPart()
                            Me.SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Contract has been suspended"))
                        End If
                    Case "Recall"
                        If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Me._CTR.ContrStatus = BO.RE.CTRStatus.NotStarted
                            Me._CTR.Save()
                            Me.GetBO()
                            Me.RefreshUIPart()
                            Me.SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Contract has been recalled"))
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        End Sub

    End Class

End Namespace
