' Groups StatusBar controls into an indexed control array and shares one set of event handlers
' across them. As a designer extender it adds an Index property to each StatusBar, and all
' storage, lookup and serialization of that index goes through the BaseControlArray helpers. The
' Item property returns an element by that index. Handlers subscribed to the events declared here
' are attached to a control when HookUpControlEvents runs for it. Each handler therefore sees the
' individual StatusBar that raised the event.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.Resources

''' <summary>
''' ProvideProperty names the extended property Index, so designers look for the GetIndex and
''' SetIndex pair below, plus the optional ShouldSerializeIndex and ResetIndex, and show Index on
''' StatusBar targets only.
''' </summary>
<ProvideProperty("Index", GetType(StatusBar))>  _
Public Class StatusBarArray
	Inherits BaseControlArray
	Implements IExtenderProvider
	
#Region "EventHandlers"

	''' <summary>
	''' For each event declared here, Visual Basic creates a hidden delegate field named after the
	''' event plus "Event", such as BindingContextChangedEvent. HookUpControlEvents reads those
	''' fields to find the current subscribers.
	''' </summary>
	Public Event BindingContextChanged As EventHandler

	Public Event CausesValidationChanged As EventHandler

	Public Event Click As EventHandler

	Public Event ClientSizeChanged As EventHandler

	''' <summary>
	''' Hidden from the designer's event list, but HookUpControlEvents still forwards it like the
	''' others.
	''' </summary>
	<BrowsableAttribute(False)>  _
	Public Event ContextMenuChanged As EventHandler

	Public Event ContextMenuStripChanged As EventHandler

	Public Event ControlAdded As ControlEventHandler

	Public Event ControlRemoved As ControlEventHandler

	Public Event CursorChanged As EventHandler

	Public Event DockChanged As EventHandler

	Public Event DoubleClick As EventHandler

	Public Event DragDrop As DragEventHandler

	Public Event DragEnter As DragEventHandler

	Public Event DragLeave As EventHandler

	Public Event DragOver As DragEventHandler

	Public Event EnabledChanged As EventHandler

	Public Event Enter As EventHandler

	Public Event FontChanged As EventHandler

	Public Event HelpRequested As HelpEventHandler

	Public Event KeyDown As KeyEventHandler

	Public Event KeyPress As KeyPressEventHandler

	Public Event KeyUp As KeyEventHandler

	Public Event Leave As EventHandler

	Public Event LocationChanged As EventHandler

	Public Event MarginChanged As EventHandler

	Public Event MouseCaptureChanged As EventHandler

	Public Event MouseClick As MouseEventHandler

	Public Event MouseDoubleClick As MouseEventHandler

	Public Event MouseDown As MouseEventHandler

	Public Event MouseEnter As EventHandler

	Public Event MouseHover As EventHandler

	Public Event MouseLeave As EventHandler

	Public Event MouseMove As MouseEventHandler

	Public Event MouseUp As MouseEventHandler

	Public Event Move As EventHandler

	Public Event PaddingChanged As EventHandler

	Public Event ParentChanged As EventHandler

	Public Event RegionChanged As EventHandler

	Public Event Resize As EventHandler

	Public Event RightToLeftChanged As EventHandler

	Public Event SizeChanged As EventHandler

	Public Event StyleChanged As EventHandler

	Public Event SystemColorsChanged As EventHandler

	Public Event TabIndexChanged As EventHandler

	Public Event TabStopChanged As EventHandler

	Public Event TextChanged As EventHandler

	Public Event Validated As EventHandler

	Public Event Validating As CancelEventHandler

	Public Event VisibleChanged As EventHandler
#End Region
	
	Public Sub New()
		MyBase.New()
	End Sub

	''' <param name="Container"></param>
	Public Sub New(ByVal Container As IContainer)
		MyBase.New(Container)
	End Sub

	''' <summary>
	''' Names StatusBar as the element type this array manages, matching the type tested in
	''' CanExtend and cast in Item and HookUpControlEvents.
	''' </summary>
	Protected Overrides Function GetControlInstanceType() As Type
		Return GetType(StatusBar)
	End Function

	<EditorBrowsable(EditorBrowsableState.Never)>  _
	Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend

		' AndAlso short-circuits, so BaseCanExtend only ever sees StatusBar targets. Any other
		' control returns False and gets no Index property.
		Return TypeOf target Is StatusBar AndAlso BaseCanExtend(target)
	End Function

	''' <summary>
	''' The designer calls this to display a control's Index, and the result comes straight from the
	''' base class's stored value.
	''' </summary>
	Public Function GetIndex(ByVal o As StatusBar) As Integer

		Return BaseGetIndex(o)
	End Function

	''' <param name="o"></param>
	''' <param name="Index"></param>
	<EditorBrowsable(EditorBrowsableState.Never)>  _
	Public Sub SetIndex(ByVal o As StatusBar, ByVal Index As Integer)
		' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
		BaseSetIndex(o, Index, False)
	End Sub

	''' <summary>
	''' Returning False here keeps the designer from writing an Index assignment into the generated
	''' code for that control.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Never)>  _
	Public Function ShouldSerializeIndex(ByVal o As StatusBar) As Boolean

		Return BaseShouldSerializeIndex(o)
	End Function

	''' <param name="o"></param>
	<EditorBrowsable(EditorBrowsableState.Never)>  _
	Public Sub ResetIndex(ByVal o As StatusBar)
		' Invoked when the Index property is reset in the designer, so the base can clear the
		' stored value for that control.
		BaseResetIndex(o)
	End Sub

	''' <param name="Index"></param>
	Default Public Overloads ReadOnly Property Item(ByVal Index As Integer) As StatusBar
		Get
			' CType throws InvalidCastException if the base returns an object that is not a
			' StatusBar, but a Nothing result passes through as Nothing. Because Item is the
			' default property, arr(2) is shorthand for arr.Item(2).
			Return CType(BaseGetItem(Index), StatusBar)
		End Get
	End Property

	''' <summary>
	''' Attaches every currently subscribed handler of this array to one StatusBar, so a single
	''' handler written for the array serves each element.
	''' </summary>
	Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
		' The cast fails with InvalidCastException if o is not a StatusBar.
		Dim ctl As StatusBar = CType(o, StatusBar)
		
		' Each check skips events with no subscribers. The field is read once at this moment, so a
		' handler added to the array after this call is not attached to this control by it. For
		' example, if two handlers are subscribed to Click, ClickEvent is one multicast delegate.
		' A single AddHandler then wires both handlers to the control.
		If Not BindingContextChangedEvent Is Nothing Then
			AddHandler ctl.BindingContextChanged, BindingContextChangedEvent
		End If
		If Not CausesValidationChangedEvent Is Nothing Then
			AddHandler ctl.CausesValidationChanged, CausesValidationChangedEvent
		End If
		If Not ClickEvent Is Nothing Then
			AddHandler ctl.Click, ClickEvent
		End If
		If Not ClientSizeChangedEvent Is Nothing Then
			AddHandler ctl.ClientSizeChanged, ClientSizeChangedEvent
		End If
		If Not ContextMenuChangedEvent Is Nothing Then
			AddHandler ctl.ContextMenuChanged, ContextMenuChangedEvent
		End If
		If Not ContextMenuStripChangedEvent Is Nothing Then
			AddHandler ctl.ContextMenuStripChanged, ContextMenuStripChangedEvent
		End If
		If Not ControlAddedEvent Is Nothing Then
			AddHandler ctl.ControlAdded, ControlAddedEvent
		End If
		If Not ControlRemovedEvent Is Nothing Then
			AddHandler ctl.ControlRemoved, ControlRemovedEvent
		End If
		If Not CursorChangedEvent Is Nothing Then
			AddHandler ctl.CursorChanged, CursorChangedEvent
		End If
		If Not DockChangedEvent Is Nothing Then
			AddHandler ctl.DockChanged, DockChangedEvent
		End If
		If Not DoubleClickEvent Is Nothing Then
			AddHandler ctl.DoubleClick, DoubleClickEvent
		End If
		' DragDrop, DragEnter and DragOver carry DragEventHandler arguments, while DragLeave below
		' uses a plain EventHandler, matching the signatures of the StatusBar events they are
		' wired to.
		If Not DragDropEvent Is Nothing Then
			AddHandler ctl.DragDrop, DragDropEvent
		End If
		If Not DragEnterEvent Is Nothing Then
			AddHandler ctl.DragEnter, DragEnterEvent
		End If
		If Not DragLeaveEvent Is Nothing Then
			AddHandler ctl.DragLeave, DragLeaveEvent
		End If
		If Not DragOverEvent Is Nothing Then
			AddHandler ctl.DragOver, DragOverEvent
		End If
		If Not EnabledChangedEvent Is Nothing Then
			AddHandler ctl.EnabledChanged, EnabledChangedEvent
		End If
		If Not EnterEvent Is Nothing Then
			AddHandler ctl.Enter, EnterEvent
		End If
		If Not FontChangedEvent Is Nothing Then
			AddHandler ctl.FontChanged, FontChangedEvent
		End If
		If Not HelpRequestedEvent Is Nothing Then
			AddHandler ctl.HelpRequested, HelpRequestedEvent
		End If
		' KeyDown and KeyUp share KeyEventHandler, and KeyPress uses KeyPressEventHandler. Each
		' delegate type must match the control event's type for AddHandler to compile.
		If Not KeyDownEvent Is Nothing Then
			AddHandler ctl.KeyDown, KeyDownEvent
		End If
		If Not KeyPressEvent Is Nothing Then
			AddHandler ctl.KeyPress, KeyPressEvent
		End If
		If Not KeyUpEvent Is Nothing Then
			AddHandler ctl.KeyUp, KeyUpEvent
		End If
		If Not LeaveEvent Is Nothing Then
			AddHandler ctl.Leave, LeaveEvent
		End If
		If Not LocationChangedEvent Is Nothing Then
			AddHandler ctl.LocationChanged, LocationChangedEvent
		End If
		If Not MarginChangedEvent Is Nothing Then
			AddHandler ctl.MarginChanged, MarginChangedEvent
		End If
		If Not MouseCaptureChangedEvent Is Nothing Then
			AddHandler ctl.MouseCaptureChanged, MouseCaptureChangedEvent
		End If
		If Not MouseClickEvent Is Nothing Then
			AddHandler ctl.MouseClick, MouseClickEvent
		End If
		If Not MouseDoubleClickEvent Is Nothing Then
			AddHandler ctl.MouseDoubleClick, MouseDoubleClickEvent
		End If
		If Not MouseDownEvent Is Nothing Then
			AddHandler ctl.MouseDown, MouseDownEvent
		End If
		If Not MouseEnterEvent Is Nothing Then
			AddHandler ctl.MouseEnter, MouseEnterEvent
		End If
		If Not MouseHoverEvent Is Nothing Then
			AddHandler ctl.MouseHover, MouseHoverEvent
		End If
		If Not MouseLeaveEvent Is Nothing Then
			AddHandler ctl.MouseLeave, MouseLeaveEvent
		End If
		If Not MouseMoveEvent Is Nothing Then
			AddHandler ctl.MouseMove, MouseMoveEvent
		End If
		If Not MouseUpEvent Is Nothing Then
			AddHandler ctl.MouseUp, MouseUpEvent
		End If
		If Not MoveEvent Is Nothing Then
			AddHandler ctl.Move, MoveEvent
		End If
		If Not PaddingChangedEvent Is Nothing Then
			AddHandler ctl.PaddingChanged, PaddingChangedEvent
		End If
		If Not ParentChangedEvent Is Nothing Then
			AddHandler ctl.ParentChanged, ParentChangedEvent
		End If
		If Not RegionChangedEvent Is Nothing Then
			AddHandler ctl.RegionChanged, RegionChangedEvent
		End If
		If Not ResizeEvent Is Nothing Then
			AddHandler ctl.Resize, ResizeEvent
		End If
		If Not RightToLeftChangedEvent Is Nothing Then
			AddHandler ctl.RightToLeftChanged, RightToLeftChangedEvent
		End If
		If Not SizeChangedEvent Is Nothing Then
			AddHandler ctl.SizeChanged, SizeChangedEvent
		End If
		If Not StyleChangedEvent Is Nothing Then
			AddHandler ctl.StyleChanged, StyleChangedEvent
		End If
		If Not SystemColorsChangedEvent Is Nothing Then
			AddHandler ctl.SystemColorsChanged, SystemColorsChangedEvent
		End If
		If Not TabIndexChangedEvent Is Nothing Then
			AddHandler ctl.TabIndexChanged, TabIndexChangedEvent
		End If
		If Not TabStopChangedEvent Is Nothing Then
			AddHandler ctl.TabStopChanged, TabStopChangedEvent
		End If
		If Not TextChangedEvent Is Nothing Then
			AddHandler ctl.TextChanged, TextChangedEvent
		End If
		If Not ValidatedEvent Is Nothing Then
			AddHandler ctl.Validated, ValidatedEvent
		End If
		' Validating uses CancelEventHandler, so a shared handler can set e.Cancel for the element
		' that raised it without affecting the other elements.
		If Not ValidatingEvent Is Nothing Then
			AddHandler ctl.Validating, ValidatingEvent
		End If
		' VisibleChanged is the last event wired. Any new event declared on the array needs a
		' matching check here, or its handlers never reach the controls.
		If Not VisibleChangedEvent Is Nothing Then
			AddHandler ctl.VisibleChanged, VisibleChangedEvent
		End If
	End Sub
End Class
