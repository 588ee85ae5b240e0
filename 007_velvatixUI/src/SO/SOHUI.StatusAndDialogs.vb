' Binds the sales-order form's shared _SOH order to focus handling, edit cancel, report data, a
' transfer-in dialog and the status badge. UpdateOrder and GetImage_ByStatus together turn the
' order's Status string into the navigation button's colour image and resource-text label.
' DialogClosed routes closing dialogs, handling the template selector here and passing everything
' else to the base form.
Namespace SO
Partial Public Class SOHUI
    Inherits velvatix.UI.UIGenPart

    Protected Overrides Sub FocusFirstKey()
        Me.TransCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.TransCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._SOH.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' With no order bound, this yields Nothing instead of failing.
        Return If(Me._SOH Is Nothing, Nothing, Me._SOH.GetMyReportDataset)
    End Function

    Protected Overrides Sub TransferIn()
        Try
            Dim aAction = New TIDL(Of velvatix.BO.SO.SOH)("TransRef", BO.SO.SOH.BlankSOH, Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            aAction._autoIndexColumn = "TransRef"
            aAction._start = -1
            aAction._seed = -1
            aAction.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Private Sub TransCodeKryptonTextBox_Validated(sender As Object, e As EventArgs) Handles TransCodeKryptonTextBox.Validated
        DecorateForm()
    End Sub
    Private Sub UpdateOrder()
        If Me._SOH Is Nothing Then Exit Sub

        With MyBase._specButtons
            ' Image and text both come from the same Status string, e.g. "Approved" gives the
            ' green image and the resource text for "Approved".
            .btnNavPosition.Image = GetImage_ByStatus(Me._SOH.Status)
            .btnNavPosition.Text = Helper.SatResourceProxy.ResStr(Me._SOH.Status)
        End With
    End Sub
    Private Sub CheckLock()
        If Me._SOH Is Nothing Then Exit Sub
        ' Stops processing with the order's lock message; an unbound or unlocked order passes
        ' silently.
        If Me._SOH.isLocked Then Helper.ExceptionThower.BusinessRuleStop(Me._SOH.LockingMessage)
    End Sub
    Protected Overrides Function GetImage_ByStatus(pStatus As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
        ' Known statuses map to colour names; any other value goes to the base lookup unchanged.
        Select Case pStatus
            Case String.Empty
                Return MyBase.GetImage_ByStatus("White")
            Case "Approved", "Released"
                Return MyBase.GetImage_ByStatus("Green")
            Case "Verified"
                Return MyBase.GetImage_ByStatus("Yellow")
            Case "Reject"
                Return MyBase.GetImage_ByStatus("Red")
            Case Else
                Return MyBase.GetImage_ByStatus(pStatus)
        End Select
    End Function
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub

        Try
            If TypeOf Sender Is ValueSelector Then
                With DirectCast(Sender, ValueSelector)
                    If .DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' ReturnID becomes the next action and the attached data becomes the
                        ' template file.
                        If .Name = "FlexcelSelectTemplate" Then
                            Dim aFN = DirectCast(Sender, ValueSelector)
                            Dim nextAction As String = aFN.ReturnID
                            Dim templateFile As String = aFN.GetAttachedDataAsString
                            FlexcelOuput_Asked(templateFile, nextAction)
                        Else
                            MyBase.DialogClosed(Sender, e)
                        End If

                        ' A ValueSelector closed with any result other than OK reaches neither
                        ' branch, so the base handler is not called for it.
                        Exit Sub
                    End If
                End With
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class

End Namespace
