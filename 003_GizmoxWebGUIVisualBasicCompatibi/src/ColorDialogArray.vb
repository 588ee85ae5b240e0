' Groups ColorDialog components into an indexed array and, as an extender provider, adds an Index
' property to each dialog in the designer. Index access, item lookup and event wiring all pass
' ColorDialog-typed calls on to the BaseControlArray helpers.
#Region "Imports"

Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
#End Region

<ProvideProperty("Index", GetType(ColorDialog))> _
Public Class ColorDialogArray 
	Inherits BaseControlArray
	Implements IExtenderProvider

#Region "Events"

	Public Event HelpRequest As EventHandler

#End Region

#Region "Consructor"

	Public Sub New()
		MyBase.New()
	End Sub

	Public Sub New(ByVal Container As IContainer)
		MyBase.New(Container)
	End Sub

#End Region

#Region "IExtenderProvider"

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend

		' Only ColorDialog targets are offered the Index property, and the base class has the
		' final say on those.
		Return TypeOf target Is ColorDialog AndAlso BaseCanExtend(target)

	End Function

#End Region

#Region "Methods"

#Region " Shadowing "

	Protected Overloads Overrides Sub HookUpControlEvents(ByVal o As Object)
	
		Dim ctl As ColorDialog = CType(o, ColorDialog)
		' HelpRequestEvent is Nothing while no handler is attached to the array's HelpRequest, so
		' then nothing is wired to the dialog.
		If Not HelpRequestEvent Is Nothing Then
			AddHandler ctl.HelpRequest, HelpRequestEvent
		End If

	End Sub

	Protected Overrides Function GetControlInstanceType() As System.Type
		Return GetType(ColorDialog)
	End Function

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub ResetIndex(ByVal o As ColorDialog)
	
		BaseResetIndex(o)

	End Sub

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub SetIndex(ByVal o As ColorDialog, ByVal Index As Integer)

		' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
		BaseSetIndex(o, Index, False)

	End Sub

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function ShouldSerializeIndex(ByVal o As ColorDialog) As Boolean

		Return BaseShouldSerializeIndex(o)

	End Function

	Public Function GetIndex(ByVal o As ColorDialog) As Integer

		Return BaseGetIndex(o)

	End Function

#End Region

#End Region

#Region "Properties"

#Region " shadowing methods "

	Public Default ReadOnly Property Item(ByVal Index As Integer) As ColorDialog

		Get

			' The base lookup returns an Object, which is cast to ColorDialog here.
			Return CType(BaseGetItem(Index), ColorDialog)

		End Get

	End Property

#End Region

#End Region

End Class
