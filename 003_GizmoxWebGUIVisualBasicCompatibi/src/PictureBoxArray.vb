#Region "Imports"
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports System.ComponentModel

#End Region 'Imports

''' -----------------------------------------------------------------------------
''' <summary>
''' This class allows you to create managed arrays of PictureBox controls.
''' </summary>
''' -----------------------------------------------------------------------------
<ProvideProperty("Index", GetType(PictureBox))> _
Public Class PictureBoxArray
	Inherits BaseControlArray
	Implements IExtenderProvider

	''' <summary>
	''' These events are shared by every control in the array. HookUpControlEvents copies their
	''' current handlers onto each PictureBox, so one handler serves all the controls. The
	''' PictureBox has no LoadCompleted, LoadProgressChanged or SizeModeChanged to attach to.
	''' </summary>
	Public Event BackColorChanged As System.EventHandler

	Public Event BackgroundImageChanged As System.EventHandler

	Public Event BackgroundImageLayoutChanged As System.EventHandler

	Public Event BindingContextChanged As System.EventHandler

	Public Event Click As System.EventHandler

	Public Event ClientSizeChanged As System.EventHandler

	''' <summary>
	''' Browsable(False) hides this event from the designer's event list. It can still be
	''' handled in code.
	''' </summary>
	<Browsable(False)> _
	Public Event ContextMenuChanged As System.EventHandler

	Public Event ContextMenuStripChanged As System.EventHandler

	Public Event ControlAdded As ControlEventHandler

	Public Event ControlRemoved As ControlEventHandler

	Public Event CursorChanged As System.EventHandler

	Public Event DockChanged As System.EventHandler

	Public Event DoubleClick As System.EventHandler

	Public Event DragDrop As DragEventHandler

	Public Event DragEnter As DragEventHandler

	Public Event DragLeave As System.EventHandler

	Public Event DragOver As DragEventHandler

	Public Event EnabledChanged As System.EventHandler

	Public Event HelpRequested As HelpEventHandler

	Public Event LoadCompleted As System.ComponentModel.AsyncCompletedEventHandler

	Public Event LoadProgressChanged As System.ComponentModel.ProgressChangedEventHandler

	Public Event LocationChanged As System.EventHandler

	Public Event MarginChanged As System.EventHandler

	Public Event MouseCaptureChanged As System.EventHandler

	Public Event MouseClick As MouseEventHandler

	Public Event MouseDoubleClick As MouseEventHandler

	Public Event MouseDown As MouseEventHandler

	Public Event MouseEnter As System.EventHandler

	Public Event MouseHover As System.EventHandler

	Public Event MouseLeave As System.EventHandler

	Public Event MouseMove As MouseEventHandler

	Public Event MouseUp As MouseEventHandler

	Public Event Move As System.EventHandler

	Public Event PaddingChanged As System.EventHandler

	Public Event ParentChanged As System.EventHandler

	Public Event RegionChanged As System.EventHandler

	Public Event Resize As System.EventHandler

	Public Event SizeChanged As System.EventHandler

	Public Event SizeModeChanged As System.EventHandler

	Public Event StyleChanged As System.EventHandler

	Public Event SystemColorsChanged As System.EventHandler

	Public Event Validated As System.EventHandler

	Public Event Validating As System.ComponentModel.CancelEventHandler

	Public Event VisibleChanged As System.EventHandler

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Creates new instance of the PictureBoxArray.
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Sub New()
		MyBase.New()
	End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Creates new instance of the PictureBoxArray.
	''' </summary>
	''' <param name="Container">Container that should be used by this instance of the PictureBoxArray.</param>
	''' -----------------------------------------------------------------------------
	Public Sub New(ByVal Container As IContainer)
		MyBase.New(Container)
	End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Determines if the ambient property should extend its value to the specified receiver.
	''' </summary>
	''' <param name="target">The object to receive the property value.</param>
	''' <returns>True if the property should extend its value. Otherwise, false.</returns>
	''' -----------------------------------------------------------------------------
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
		' Both checks must pass. The type test keeps Index off every control that is not a
		' PictureBox, and the base check applies the array's own rules on top of it.
		Return ((TypeOf (target) Is PictureBox) AndAlso Me.BaseCanExtend(target))
	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Returns the type of controls that can be managed by this array type.
	''' </summary>
	''' <returns>The type of the controls that can be held inside of this array.</returns>
	''' -----------------------------------------------------------------------------
	Protected Overrides Function GetControlInstanceType() As System.Type
		' The base class asks for this type when it manages controls, so it must agree with
		' the PictureBox type used in CanExtend and ProvideProperty.
		Return GetType(PictureBox)
	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Gets the index of a specific control.
	''' </summary>
	''' <param name="o">The control.</param>
	''' <returns>The control's index.</returns>
	''' -----------------------------------------------------------------------------
	Public Function GetIndex(ByVal o As PictureBox) As Integer
		' ProvideProperty("Index") finds its accessors by name: GetIndex, SetIndex,
		' ShouldSerializeIndex and ResetIndex. Renaming any of them, or changing its parameter
		' type away from PictureBox, hides or breaks the Index property in the designer.
		Return Me.BaseGetIndex(o)
	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Connects the shared event handlers to the control.
	''' </summary>
	''' <param name="o">The object to connect the event handlers to.</param>
	''' -----------------------------------------------------------------------------
	Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
		' CType throws an InvalidCastException when o is not a PictureBox. CanExtend and
		' GetControlInstanceType both limit the array to that one type.
		Dim ctl As PictureBox = CType(o, PictureBox)
		' Each XxxEvent field is the hidden delegate that Visual Basic creates for the
		' matching Public Event. It stays Nothing until a handler is added to the array, so an
		' event with no handlers attaches nothing to the control.
		If (Not (Me.BackColorChangedEvent) Is Nothing) Then
			' The delegate is attached as it stands at this moment. A handler added to the
			' array afterwards does not reach this control unless the control is hooked again.
			' Hooking the same control twice attaches every handler twice, so each one runs
			' twice per event.
			AddHandler ctl.BackColorChanged, Me.BackColorChangedEvent
		End If

		If (Not (Me.BackgroundImageChangedEvent) Is Nothing) Then
			AddHandler ctl.BackgroundImageChanged, Me.BackgroundImageChangedEvent
		End If

		If (Not (Me.BackgroundImageLayoutChangedEvent) Is Nothing) Then
			AddHandler ctl.BackgroundImageLayoutChanged, Me.BackgroundImageLayoutChangedEvent
		End If

		If (Not (Me.BindingContextChangedEvent) Is Nothing) Then
			AddHandler ctl.BindingContextChanged, Me.BindingContextChangedEvent
		End If

		If (Not (Me.ClickEvent) Is Nothing) Then
			AddHandler ctl.Click, Me.ClickEvent
		End If

		If (Not (Me.ClientSizeChangedEvent) Is Nothing) Then
			AddHandler ctl.ClientSizeChanged, Me.ClientSizeChangedEvent
		End If

		If (Not (Me.ContextMenuChangedEvent) Is Nothing) Then
			AddHandler ctl.ContextMenuChanged, Me.ContextMenuChangedEvent
		End If

		If (Not (Me.ContextMenuStripChangedEvent) Is Nothing) Then
			AddHandler ctl.ContextMenuStripChanged, Me.ContextMenuStripChangedEvent
		End If

		If (Not (Me.ControlAddedEvent) Is Nothing) Then
			AddHandler ctl.ControlAdded, Me.ControlAddedEvent
		End If

		If (Not (Me.ControlRemovedEvent) Is Nothing) Then
			AddHandler ctl.ControlRemoved, Me.ControlRemovedEvent
		End If

		If (Not (Me.CursorChangedEvent) Is Nothing) Then
			AddHandler ctl.CursorChanged, Me.CursorChangedEvent
		End If

		If (Not (Me.DockChangedEvent) Is Nothing) Then
			AddHandler ctl.DockChanged, Me.DockChangedEvent
		End If

		If (Not (Me.DoubleClickEvent) Is Nothing) Then
			AddHandler ctl.DoubleClick, Me.DoubleClickEvent
		End If

		If (Not (Me.DragDropEvent) Is Nothing) Then
			AddHandler ctl.DragDrop, Me.DragDropEvent
		End If

		If (Not (Me.DragEnterEvent) Is Nothing) Then
			AddHandler ctl.DragEnter, Me.DragEnterEvent
		End If

		If (Not (Me.DragLeaveEvent) Is Nothing) Then
			AddHandler ctl.DragLeave, Me.DragLeaveEvent
		End If

		If (Not (Me.DragOverEvent) Is Nothing) Then
			AddHandler ctl.DragOver, Me.DragOverEvent
		End If

		If (Not (Me.EnabledChangedEvent) Is Nothing) Then
			AddHandler ctl.EnabledChanged, Me.EnabledChangedEvent
		End If

		If (Not (Me.HelpRequestedEvent) Is Nothing) Then
			AddHandler ctl.HelpRequested, Me.HelpRequestedEvent
		End If

		If (Not (Me.LocationChangedEvent) Is Nothing) Then
			AddHandler ctl.LocationChanged, Me.LocationChangedEvent
		End If

		If (Not (Me.MarginChangedEvent) Is Nothing) Then
			AddHandler ctl.MarginChanged, Me.MarginChangedEvent
		End If

		If (Not (Me.MouseCaptureChangedEvent) Is Nothing) Then
			AddHandler ctl.MouseCaptureChanged, Me.MouseCaptureChangedEvent
		End If

		If (Not (Me.MouseClickEvent) Is Nothing) Then
			AddHandler ctl.MouseClick, Me.MouseClickEvent
		End If

		If (Not (Me.MouseDoubleClickEvent) Is Nothing) Then
			AddHandler ctl.MouseDoubleClick, Me.MouseDoubleClickEvent
		End If

		If (Not (Me.MouseDownEvent) Is Nothing) Then
			AddHandler ctl.MouseDown, Me.MouseDownEvent
		End If

		If (Not (Me.MouseEnterEvent) Is Nothing) Then
			AddHandler ctl.MouseEnter, Me.MouseEnterEvent
		End If

		If (Not (Me.MouseHoverEvent) Is Nothing) Then
			AddHandler ctl.MouseHover, Me.MouseHoverEvent
		End If

		If (Not (Me.MouseLeaveEvent) Is Nothing) Then
			AddHandler ctl.MouseLeave, Me.MouseLeaveEvent
		End If

		If (Not (Me.MouseMoveEvent) Is Nothing) Then
			AddHandler ctl.MouseMove, Me.MouseMoveEvent
		End If

		If (Not (Me.MouseUpEvent) Is Nothing) Then
			AddHandler ctl.MouseUp, Me.MouseUpEvent
		End If

		If (Not (Me.MoveEvent) Is Nothing) Then
			AddHandler ctl.Move, Me.MoveEvent
		End If

		If (Not (Me.PaddingChangedEvent) Is Nothing) Then
			AddHandler ctl.PaddingChanged, Me.PaddingChangedEvent
		End If

		If (Not (Me.ParentChangedEvent) Is Nothing) Then
			AddHandler ctl.ParentChanged, Me.ParentChangedEvent
		End If

		If (Not (Me.RegionChangedEvent) Is Nothing) Then
			AddHandler ctl.RegionChanged, Me.RegionChangedEvent
		End If

		If (Not (Me.ResizeEvent) Is Nothing) Then
			AddHandler ctl.Resize, Me.ResizeEvent
		End If

		If (Not (Me.SizeChangedEvent) Is Nothing) Then
			AddHandler ctl.SizeChanged, Me.SizeChangedEvent
		End If

		If (Not (Me.StyleChangedEvent) Is Nothing) Then
			AddHandler ctl.StyleChanged, Me.StyleChangedEvent
		End If

		If (Not (Me.SystemColorsChangedEvent) Is Nothing) Then
			AddHandler ctl.SystemColorsChanged, Me.SystemColorsChangedEvent
		End If

		If (Not (Me.ValidatedEvent) Is Nothing) Then
			AddHandler ctl.Validated, Me.ValidatedEvent
		End If

		If (Not (Me.ValidatingEvent) Is Nothing) Then
			AddHandler ctl.Validating, Me.ValidatingEvent
		End If

		If (Not (Me.VisibleChangedEvent) Is Nothing) Then
			AddHandler ctl.VisibleChanged, Me.VisibleChangedEvent
		End If

	End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Reset the index of the control.
	''' </summary>
	''' <param name="o">The control.</param>
	''' -----------------------------------------------------------------------------
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub ResetIndex(ByVal o As PictureBox)
		Me.BaseResetIndex(o)
	End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Sets the index of the specific control.
	''' </summary>
	''' <param name="o">The control.</param>
	''' <param name="Index">The index.</param>
	''' -----------------------------------------------------------------------------
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub SetIndex(ByVal o As PictureBox, ByVal Index As Integer)
		' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
		Me.BaseSetIndex(o, Index, False)

	End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Return whether we should serialize the index value of a control.
	''' </summary>
	''' <param name="o">The control.</param>
	''' <returns>True - the index property needs to be serialized, otherwise false.</returns>
	''' -----------------------------------------------------------------------------
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function ShouldSerializeIndex(ByVal o As PictureBox) As Boolean
		Return Me.BaseShouldSerializeIndex(o)
	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Provides default indexing to the array's controls.
	''' </summary>
	''' <param name="Index">The index to the component.</param>
	''' -----------------------------------------------------------------------------
	Public Default ReadOnly Property Item(ByVal Index As Integer) As PictureBox
		Get
			' CType turns Nothing into Nothing, but any item that is not a PictureBox throws
			' an InvalidCastException. This default property is what lets callers write arr(2)
			' instead of arr.Item(2).
			Return CType(Me.BaseGetItem(Index), PictureBox)

		End Get

	End Property
End Class
