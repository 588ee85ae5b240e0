' Opens a new ledger period. On load it shows the current period and lists any pending hold
' journals as a warning. The button or the Enter key then attempts the change. On success it
' reports the new current period, sends Reset and closes; on any failure it shows the error
' message and stays open.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper
Imports velvatix.BO

Public Class NPUI

	Public Overrides ReadOnly Property PartTitle As String
		Get
			Return SatResourceProxy.ResStr("New Period")
		End Get
	End Property

	''' <summary>The ledger's current period, which the new one follows.</summary>
	Private ReadOnly _cp As SmartPeriod = BO.LA.LDInfo.CurrentPeriod

	Private Sub NPUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		TextCP.Text = _cp.Text
		TextNP.Focus()

		Dim infos As BO.LA.JInfoList = BO.LA.JInfoList.GetJInfoList
		' The hold-journal list only informs the user and does not stop the period change.
		If infos.Count > 0 Then
			Warning.Visible = True
			TextWarning.Visible = True
			TextWarning.Text = SatResourceProxy.ResStr("There are some Hold Journal pending in hold file")
			For Each info As BO.LA.JInfo In infos
				With TextWarning
					.Text = .Text & Environment.NewLine & info.JrnalNo.ToString() & " " & info.JrnalType
				End With
			Next
		End If
	End Sub

	Public Overrides Function GetIdValue() As Object
		Return "NP"
	End Function

	Private Sub btnNP_Click(sender As System.Object, e As System.EventArgs) Handles btnNP.Click
		Try
			' The LA ledger is advanced before PO. The inner Throw passes a PO failure to the
			' outer handler, so it is reported like any other error.
			BO.LA.LD.NewPeriod(TextNP.Text)
			Try
				BO.PO.POBD.NewPeriod(TextNP.Text)
			Catch Ex As Exception
				Throw
			End Try
			' `CurrentPeriod` is read again here, so the message shows the value after the change.
			SendMsg(String.Format(SatResourceProxy.ResStr("Current Period is {0} now"), BO.LA.LDInfo.CurrentPeriod.Text))
			SendCmd("Reset")
			Me.Close()
		Catch Ex As Exception
			SendMsg(Ex.Message & If(Ex.InnerException IsNot Nothing, Ex.InnerException.Message, String.Empty))
		End Try


	End Sub

	Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
		Select Case e.KeyChar
			' Enter (13) triggers the button and Escape (27) closes the form without changing
			' anything.
			Case Chr(13)
				btnNP.PerformClick()
			Case Chr(27)
				Me.Close()
		End Select
	End Sub

End Class
