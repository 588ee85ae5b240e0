' A settings part for editing password rules that loads the rules object, binds it to a binding
' source, and saves it or cancels edits through the base part's command flow. Loading, amending,
' creating and fetching all reload the rules and rebind them. On commit, the part saves only in
' the data-accept state and otherwise runs the command stored in the tag.
Imports velvatix.Helper.SatResourceProxy

Public Class PasswordRulesUI

	Inherits UIGenPart

	Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
		InitializeComponent()
		_PasswordRules = UsrMan.PasswordRules.GetPasswordRules
	End Sub

	Public Overrides ReadOnly Property PartTitle() As String
		Get
			Return ResStr("Password Settings")
		End Get
	End Property
	''' <summary>
	''' The rules are kept in the base class's _obj field, so this cast reads back whatever was last
	''' stored there.
	''' </summary>
	Private Property _PasswordRules() As UsrMan.PasswordRules
		Get
			Return CType(_obj, UsrMan.PasswordRules)
		End Get
		Set(ByVal value As UsrMan.PasswordRules)
			_obj = value
		End Set
	End Property
	Private Sub LDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		_PasswordRules = UsrMan.PasswordRules.GetPasswordRules
		BindBO()
		UIReset()
	End Sub

	Private Sub CommitCommand() Handles MyBase.onCommandCommit
		' The tag holds the command that RouteCommand recorded, such as "Amend", and it is passed
		' on to Complete or Execute.
		Dim otg = WP.Tag
		If _state = State.DataAccept Then
			' Complete runs only when SaveLD returns True; a failed save has already been reported
			' through SendMsg.
			If SaveLD() Then
				Complete(CStr(otg))
			End If
		Else
			Execute(CStr(otg))
		End If
	End Sub
	Protected Overrides Sub RouteCommand(ByVal cmd As String)
		Try
			Select Case cmd
				Case "Amend"
					WP.Tag = cmd
					' Reloading here means amending starts from the stored rules rather than from
					' leftover edits.
					_PasswordRules = UsrMan.PasswordRules.GetPasswordRules
					BindBO()
					MyBase.UIAmend()
				Case Else
					MyBase.RouteCommand(cmd)
			End Select
		Catch ex As Exception
			SendMsg(ex)
		End Try
	End Sub

	'Boolean-R
	Protected Overrides Function BOExists() As Boolean
		Return UsrMan.PasswordRules.Exists
	End Function
	Protected Overrides Sub Copy()
	End Sub
	'Boolean-C
	Protected Overrides Function NewBO() As Boolean
		Dim ok As Boolean = False
		Try
			_PasswordRules = velvatix.UsrMan.PasswordRules.GetPasswordRules
			' ok is set before BindBO, so a binding error is still reported but the method returns
			' True.
			ok = True
			BindBO()
		Catch ex As Exception
			SendMsg(ex)
		End Try
		Return ok
	End Function
	'Boolean-R
	Protected Overrides Function GetBO() As Boolean
		Dim ok As Boolean = False
		Try
			_PasswordRules = velvatix.UsrMan.PasswordRules.GetPasswordRules
			ok = True
			BindBO()
		Catch ex As Exception
			SendMsg(ex)
		End Try
		Return ok
	End Function

	'Boolean-U
	Private Function SaveLD() As Boolean
		Dim ok As Boolean = False
		Try
			' On success the part rebinds and then sends "Reset"; any exception skips both of
			' those steps and returns False.
			_PasswordRules.Save()
			ok = True
			BindBO()
			SendCmd("Reset")
		Catch ex As Exception
			SendMsg(ex)
		End Try
		Return ok
	End Function
	Protected Overrides Sub BindBO()
		PasswordRulesBindingSource.DataSource = _PasswordRules
	End Sub
	Protected Overrides Sub FocusFirstKey()
		MaximumPasswordAgeTextEdit.Focus()
	End Sub
	Protected Overrides Sub FocusDataFields()
		MaximumPasswordAgeTextEdit.Focus()
	End Sub
	Protected Overrides Sub CancelEdit()
		_PasswordRules.CancelEdit()
	End Sub
	Protected Overrides Sub ReportBO()
	End Sub
	Protected Overrides Sub TransferIn()
	End Sub

End Class
