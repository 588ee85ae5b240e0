' Drives the contract screen: the constructor picks the contract and its employee, and the Load
' handler binds and opens it, then adapts the free-field controls. Load first puts the extra
' button in front of the special buttons and selects the general tab. It then binds the record and
' opens new records for editing and existing ones read-only. Commits either save and complete or
' run the pending command directly. Amending checks the record's status first, and data-changing
' commands clear the cached contract list.
Imports velvatix.Helper

Namespace HR

	Partial Public Class ELCUI
		Inherits UIGenPart


		Public Overrides ReadOnly Property PartTitle() As String
			Get
				Return SatResourceProxy.ResStr("ELC")
			End Get
		End Property


		''' <summary>
		''' Reads and writes the shared _obj field, so this class and its base work on the same
		''' contract object.
		''' </summary>
		Private Property _ELC() As BO.HR.ELC
			Get
				Return _obj
			End Get
			Set(ByVal value As BO.HR.ELC)
				_obj = value
			End Set
		End Property

		Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button

		''' <summary>The employee whose contracts the screen lists and new ones belong to.</summary>
		Private _emp As BO.HR.EMPInfo

		''' <summary>
		''' Opens on the contract the arguments name, else on a blank one, for the employee the
		''' arguments hand over (the employee screen's button), else for the contract's own employee.
		''' </summary>
		Public Sub New(args As velvatixCmdArgs)
			InitializeComponent()
			miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
			' The contract is chosen before the employee because the fallback at the employee step
			' reads _ELC.EmplCode.
			If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
				_ELC = BO.HR.ELC.GetELC(args.ID)
			Else
				_ELC = BO.HR.ELC.BlankELC
			End If
			If args IsNot Nothing AndAlso TypeOf args.BO Is BO.HR.EMPInfo Then
				_emp = args.BO
			Else
				_emp = BO.HR.EMPInfoList.GetEMPInfo(_ELC.EmplCode)
			End If
		End Sub

		Private Sub ELCUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
			' Inserting at index 0 puts this button ahead of any special buttons already in the
			' list.
			_specButtons.insert(0, miniEmployee)
			miniEmployee.Width = 200

			TabControlExtension.SetNavBehaviours(ELCNavigator)
			ELCNavigator.SelectedItem = navGeneral

			' Binding runs before the mode switch so UIAmend or UIReset act on controls that
			' already show the record. A new record goes straight into edit mode.
			BindBO()
			If _ELC.IsNew Then
				UIAmend()
			Else
				UIReset()
			End If

			' This runs last, after binding and the mode switch have set up the controls.
			DecorateLabels()

		End Sub

		''' <summary>
		''' Covers ten ExtDesc/Value pairs, 0 to 9, from one label record. A null or empty caption
		''' hides both that field's text box and its label, so for example an empty CtrValue3
		''' removes Value3 from the form. Any other caption becomes the label's text. Controls are
		''' only hidden, never shown again here, so a second call cannot restore them.
		''' </summary>
		Private Sub DecorateLabels()
			'obtenir les variables libres
			Dim lbl = BO.HR.HRLAB.GetLBL
			If String.IsNullOrEmpty(lbl.CtrExtDesc0) Then
				ExtDesc0KryptonTextBox.Visible = False
				ExtDesc0Label.Visible = False
			Else
				ExtDesc0Label.Text = lbl.CtrExtDesc0
			End If
			If String.IsNullOrEmpty(lbl.CtrValue0) Then
				Value0KryptonTextBox.Visible = False
				Value0Label.Visible = False
			Else
				Value0Label.Text = lbl.CtrValue0
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc1) Then
				ExtDesc1KryptonTextBox.Visible = False
				ExtDesc1Label.Visible = False
			Else
				ExtDesc1Label.Text = lbl.CtrExtDesc1
			End If
			If String.IsNullOrEmpty(lbl.CtrValue1) Then
				Value1KryptonTextBox.Visible = False
				Value1Label.Visible = False
			Else
				Value1Label.Text = lbl.CtrValue1
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc2) Then
				ExtDesc2KryptonTextBox.Visible = False
				ExtDesc2Label.Visible = False
			Else
				ExtDesc2Label.Text = lbl.CtrExtDesc2
			End If
			If String.IsNullOrEmpty(lbl.CtrValue2) Then
				Value2KryptonTextBox.Visible = False
				Value2Label.Visible = False
			Else
				Value2Label.Text = lbl.CtrValue2
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc3) Then
				ExtDesc3KryptonTextBox.Visible = False
				ExtDesc3Label.Visible = False
			Else
				ExtDesc3Label.Text = lbl.CtrExtDesc3
			End If
			If String.IsNullOrEmpty(lbl.CtrValue3) Then
				Value3KryptonTextBox.Visible = False
				Value3Label.Visible = False
			Else
				Value3Label.Text = lbl.CtrValue3
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc4) Then
				ExtDesc4KryptonTextBox.Visible = False
				ExtDesc4Label.Visible = False
			Else
				ExtDesc4Label.Text = lbl.CtrExtDesc4
			End If
			If String.IsNullOrEmpty(lbl.CtrValue4) Then
				Value4KryptonTextBox.Visible = False
				Value4Label.Visible = False
			Else
				Value4Label.Text = lbl.CtrValue4
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc5) Then
				ExtDesc5KryptonTextBox.Visible = False
				ExtDesc5Label.Visible = False
			Else
				ExtDesc5Label.Text = lbl.CtrExtDesc5
			End If
			If String.IsNullOrEmpty(lbl.CtrValue5) Then
				Value5KryptonTextBox.Visible = False
				Value5Label.Visible = False
			Else
				Value5Label.Text = lbl.CtrValue5
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc6) Then
				ExtDesc6KryptonTextBox.Visible = False
				ExtDesc6Label.Visible = False
			Else
				ExtDesc6Label.Text = lbl.CtrExtDesc6
			End If
			If String.IsNullOrEmpty(lbl.CtrValue6) Then
				Value6KryptonTextBox.Visible = False
				Value6Label.Visible = False
			Else
				Value6Label.Text = lbl.CtrValue6
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc7) Then
				ExtDesc7KryptonTextBox.Visible = False
				ExtDesc7Label.Visible = False
			Else
				ExtDesc7Label.Text = lbl.CtrExtDesc7
			End If
			If String.IsNullOrEmpty(lbl.CtrValue7) Then
				Value7KryptonTextBox.Visible = False
				Value7Label.Visible = False
			Else
				Value7Label.Text = lbl.CtrValue7
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc8) Then
				ExtDesc8KryptonTextBox.Visible = False
				ExtDesc8Label.Visible = False
			Else
				ExtDesc8Label.Text = lbl.CtrExtDesc8
			End If
			If String.IsNullOrEmpty(lbl.CtrValue8) Then
				Value8KryptonTextBox.Visible = False
				Value8Label.Visible = False
			Else
				Value8Label.Text = lbl.CtrValue8
			End If
			If String.IsNullOrEmpty(lbl.CtrExtDesc9) Then
				ExtDesc9KryptonTextBox.Visible = False
				ExtDesc9Label.Visible = False
			Else
				ExtDesc9Label.Text = lbl.CtrExtDesc9
			End If
			If String.IsNullOrEmpty(lbl.CtrValue9) Then
				Value9KryptonTextBox.Visible = False
				Value9Label.Visible = False
			Else
				Value9Label.Text = lbl.CtrValue9
			End If

		End Sub

		Private Sub CommitCommand() Handles MyBase.onCommandCommit
			' The pending command travels in WP.Tag.
			Dim cmd = WP.Tag
			' In the DataAccept state the command completes only if SaveELC returns True, so a
			' failed save leaves the screen where it was. In any other state the command runs
			' without saving.
			If _state = State.DataAccept Then
				If SaveELC() Then
					Complete(cmd)
				End If
			Else
				Execute(cmd)
			End If
		End Sub


		Protected Overrides Sub InvalidateInfoList(cmd As String)
			Select Case cmd
				' Only these four commands clear the cached contract list. Any other command
				' leaves it as it is.
				Case "Create", "Delete", "Copy", "Amend"
					BO.HR.ELCInfoList.InvalidateCache()
			End Select
		End Sub

		Protected Overrides Sub UIAmend()
			' The status check runs only for a record that already exists, so new contracts skip
			' it. It runs before the base class enters edit mode.
			If BOExists() Then
				_ELC.CheckStatusBeforeEditing()
			End If
			MyBase.UIAmend()
		End Sub

	End Class

End Namespace
