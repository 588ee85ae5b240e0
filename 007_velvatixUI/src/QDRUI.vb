' Lists the stored query definitions in ListView1 so the user can pick one to run. Loading sets up
' the action bar, restores the saved column layout from the file named by IsolatedFileName, and
' falls back to arranging columns from GridExCol_QDR if that fails. The Extract or Select command,
' the Enter key included, resolves the selected row to its QDinfo, loads the query by its code,
' clones it and sends the clone to the QDSUI part.
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.VELVATIXSys
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports velvatix.DAL
''' <summary>
''' Run Query Using Table-Based UI
''' </summary>
''' <remarks></remarks>
Public Class QDRUI

	''' <summary>
	''' This column set is used by both the normal and the fallback layout paths in the load
	''' handler; the last ten entries carry an extra label argument, Q0 to Q9.
	''' </summary>
	Private Shared GridExCol_QDR() As GridExCol =
		  {New GridExCol("QdId", False), _
		   New GridExCol("Description", False), _
		   New GridExCol("Owner", False), _
		   New GridExCol("Share", False), _
		   New GridExCol("QuerySource", "Q0", False), _
		   New GridExCol("AnalQ1", "Q1", False), _
		   New GridExCol("AnalQ2", "Q2", False), _
		   New GridExCol("AnalQ3", "Q3", False), _
		   New GridExCol("AnalQ4", "Q4", False), _
		   New GridExCol("AnalQ5", "Q5", False), _
		   New GridExCol("AnalQ6", "Q6", False), _
		   New GridExCol("AnalQ7", "Q7", False), _
		   New GridExCol("AnalQ8", "Q8", False), _
		   New GridExCol("AnalQ9", "Q9", False)}

	Public Overrides ReadOnly Property PartTitle() As String
		Get
			Return SatResourceProxy.ResStr("Run Query")
		End Get
	End Property

	Public Overloads Overrides Function GetIdValue() As Object
		Return "QDRUI"
	End Function

	Public Overrides ReadOnly Property IsolatedFileName() As String
		Get
			' The same constant serves as the part id and as the layout file name used by both
			' LoadLayout and SaveLayout.
			Return "QDRUI"
		End Get
	End Property

	Public Overrides Sub RefreshUIPart()
		ListView1.Update()
	End Sub

	Private Sub QDRUI_Load(sender As Object, e As EventArgs) Handles Me.Load
		If Me.DesignMode Then Exit Sub
		Try
			ActionBar1.Cmds = {"Extract"}
			ActionBar1.SpecCmd1 = "NoFilter"
			ActionBar1.SpecCmd2 = "Refresh"
			ActionBar1.MakeupMyButtons()
			ListViewExtension.LoadLayout(ListView1, IsolatedFileName)
			ListViewExtension.DecorateMeWithLayout(ListView1, GridExCol_QDR)
		Catch ex As Exception
			' If the saved layout cannot be loaded, the columns are arranged from GridExCol_QDR
			' before decoration, so the list still shows a usable layout.
			ListViewExtension.ArrangeMyColumnsWithLayout(ListView1, GridExCol_QDR)
			ListViewExtension.DecorateMeWithLayout(ListView1, GridExCol_QDR)
		End Try
		' These steps run whether or not the layout loaded.
		ListViewExtension.RemoveAllFilters(ListView1)
		ListViewExtension.SetFirstCurrentCell(ListView1)
		HideSelectColumn(ListView1)
		CmsListView1.TargetList = ListView1
	End Sub

	Protected Overrides Sub RouteCommand(cmd As String)
		Try
			Select Case cmd
				Case "Extract", "Select"
					' The layout is saved before leaving only when saving on close is enabled and
					' _List is set.
					If _SaveLayoutOnClose AndAlso Not IsNothing(_List) Then
						ListViewExtension.SaveLayout(ListView1, IsolatedFileName)
					End If
					' GetCurrentQDInfo raises a business-rule stop when nothing is selected, so no
					' query is loaded and the Catch below reports it.
					Dim QDCode = Me.GetCurrentQDInfo.Code
					Dim newQD = QD.GetQD(QDCode)
					' The query is fetched by code and then cloned, so QDSUI works on a copy
					' rather than on the loaded definition.
					SendCmd("QDSUI", newQD.CloneQD(QDCode))
				Case Else
					MyBase.RouteCommand(cmd)
			End Select
		Catch ex As Exception
			SendMsg(ex)
		End Try
	End Sub

	Private Function GetCurrentQDInfo() As QDinfo
		' get the selected QD
		If Not IsNothing(ListView1.SelectedItem) Then
			Dim index = ListView1.SelectedItem.DataItemIndex
			Dim r = TryCast(ListView1.DataSource, QDInfos)
			' DataItemIndex must be below the data source count; with three queries, index 2 is
			' accepted and index 3 is rejected.
			If Not IsNothing(r) AndAlso r.Count > index Then
				Return r(index)
			Else
				ExceptionThower.BusinessRuleStop("Please select a query to run")
				Return Nothing
			End If
		Else
			ExceptionThower.BusinessRuleStop("Please select a query to run")
			Return Nothing
		End If
	End Function

	Protected Overrides Sub ListView1_KeyDown(sender As Object, e As KeyPressEventArgs)
		If e.KeyChar = ChrW(Keys.Enter) Then
			' Enter takes the same path as pressing the Extract button.
			ActionBar1.RunCommand("Extract")
		End If
	End Sub

End Class
