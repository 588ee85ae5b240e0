' A dialog form that localizes its controls and sets its icon on load, and closes with an OK
' result when OK is clicked.
Namespace Gadget
Public Class CalendarGadgetSettings

	Private Sub CalendarSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Call Localization.Localize(Me)
		Me.Icon = velvatixRes.ResIco("Parameters", False)
	End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
		' Setting DialogResult before Close lets a caller using ShowDialog read OK as the outcome.
		DialogResult = DialogResult.OK
		Me.Close()
	End Sub

End Class
End Namespace
