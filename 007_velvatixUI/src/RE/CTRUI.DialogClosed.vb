' Reacts to dialogs that CTRUI opened, based on the dialog's type and Name. A ValueSelector named
' "Excel" or "Report" that closes with OK sends its ReturnID to FlexcelOutput. A ConfirmDialog
' named "Suspend" or "Recall" that closes with OK sets the contract status, saves it, reloads the
' contract and redraws the screen. Other dialogs go to the base handler.
Option Strict On
Option Explicit On
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO

Namespace RE
Partial Public Class CTRUI
    Inherits UIGenPart

    Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
            Dim t As ValueSelector = CType(Sender, ValueSelector)
            ' A ValueSelector closed with any result other than OK is dropped here and never
            ' reaches the base handler.
            If t.DialogResult = DialogResult.OK Then
                ' Return from SelectValue
                If t.Name = "Excel" OrElse t.Name = "Report" Then
                    Dim s As String = t.ReturnID
                    FlexcelOutput(t.Name, s)
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
            'Return From Confirmation
            Dim d As ConfirmDialog = CType(Sender, ConfirmDialog)
            ' The dialog's Name says which confirmation returned. Suspend and Recall do nothing
            ' when the result is not OK, while any other name is passed to the base handler
            ' whatever the result.
            Select Case d.Name
                Case "Suspend"
                    If d.DialogResult = DialogResult.OK Then
                        ' The status is saved (the binding's edit level applied first) before GetBO
                        ' and RefreshUIPart, so the screen is rebuilt only after the change is stored.
                        _CTR.ContrStatus = BO.RE.CTRStatus.Suspend
                        _CTR.ApplyEdit()
                        _CTR.Save()
                        GetBO()
                        RefreshUIPart()
                        SendMsg(Helper.SatResourceProxy.ResStr("Contract has been suspended"))
                    End If
                Case "Recall"
                    If d.DialogResult = DialogResult.OK Then
                        ' Recall sets the contract back to Draft and uses the same apply, save,
                        ' reload and refresh order as Suspend.
                        _CTR.ContrStatus = BO.RE.CTRStatus.Draft
                        _CTR.ApplyEdit()
                        _CTR.Save()
                        GetBO()
                        RefreshUIPart()
                        SendMsg(Helper.SatResourceProxy.ResStr("Contract has been recalled"))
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
