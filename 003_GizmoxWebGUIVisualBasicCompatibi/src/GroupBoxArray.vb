' Groups GroupBox controls into an indexed control array and adds a designer-visible Index
' property to each GroupBox. The designer calls CanExtend, GetIndex, SetIndex, ResetIndex and
' ShouldSerializeIndex, which all hand the work to BaseControlArray, where the index state lives.
' Code can then reach members through the default Item property. Handlers subscribed to the
' array's events are not raised by this class. HookUpControlEvents attaches them to each GroupBox
' instead, so a handler runs when that control raises its own event.
#Region "Imports"

Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

#End Region

''' <summary>
''' Under the extender-provider convention, the designer finds the Index property through the
''' GetIndex and SetIndex method pair below, and through ResetIndex and ShouldSerializeIndex for its
''' reset and serialization behavior.
''' </summary>
<ProvideProperty("Index", GetType(GroupBox))>
Public Class GroupBoxArray : Inherits BaseControlArray
	Implements IExtenderProvider

	''' <summary>
	''' Each event matches a GroupBox event of the same name and delegate type. Visual Basic keeps
	''' its handlers in a hidden field named with an Event suffix (AutoSizeChangedEvent), and
	''' HookUpControlEvents reads those fields.
	''' </summary>
	Public Event AutoSizeChanged As EventHandler
	Public Event BackColorChanged As EventHandler
	Public Event BackgroundImageChanged As EventHandler
	Public Event BackgroundImageLayoutChanged As EventHandler
	Public Event BindingContextChanged As EventHandler
	Public Event CausesValidationChanged As EventHandler
	Public Event ClientSizeChanged As EventHandler
	''' <summary>
	''' Hidden from the designer's event list, but HookUpControlEvents still forwards it like the
	''' others.
	''' </summary>
	<Browsable(False)> _
	Public Event ContextMenuChanged As EventHandler
	Public Event ContextMenuStripChanged As EventHandler
	Public Event ControlAdded As ControlEventHandler
	Public Event ControlRemoved As ControlEventHandler
	Public Event CursorChanged As EventHandler
	Public Event DockChanged As EventHandler
	Public Event DragDrop As DragEventHandler
	Public Event DragEnter As DragEventHandler
	Public Event DragLeave As EventHandler
	Public Event DragOver As DragEventHandler
	Public Event EnabledChanged As EventHandler
	Public Event Enter As EventHandler
	Public Event FontChanged As EventHandler
	Public Event ForeColorChanged As EventHandler
	Public Event HelpRequested As HelpEventHandler
	Public Event ImeModeChanged As EventHandler
	Public Event Leave As EventHandler
	Public Event LocationChanged As EventHandler
	Public Event MarginChanged As EventHandler
	Public Event MouseCaptureChanged As EventHandler
	Public Event MouseHover As EventHandler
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
	Public Event TextChanged As EventHandler
	Public Event Validated As EventHandler
	Public Event Validating As CancelEventHandler
	Public Event VisibleChanged As EventHandler

	Public Sub New()
		MyBase.New
	End Sub

	''' <summary>
	''' The container overload lets the designer place the array in the form's components container,
	''' next to the controls it extends.
	''' </summary>
	Public Sub New(ByVal Container As IContainer)
		MyBase.New(Container)
	End Sub

	''' <summary>
	''' AndAlso stops early, so BaseCanExtend only ever receives GroupBox targets. Any other control
	''' gets no Index property.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
		Return TypeOf target Is GroupBox AndAlso BaseCanExtend(target)
	End Function

	''' <summary>
	''' Tells the base class which control type the array manages.
	''' </summary>
	Protected Overrides Function GetControlInstanceType() As Type
		Return GetType(GroupBox)
	End Function

	''' <summary>
	''' Because handlers are attached directly to each GroupBox, one shared handler can pass its
	''' sender here to learn which member raised the event.
	''' </summary>
	Public Function GetIndex(ByVal o As GroupBox) As Integer
		Return BaseGetIndex(o)
	End Function

	''' <summary>
	''' Backs the designer's Reset command for Index.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub ResetIndex(ByVal o As GroupBox)
		BaseResetIndex(o)
	End Sub

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub SetIndex(ByVal o As GroupBox, ByVal Index As Integer)
		' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
		BaseSetIndex(o, Index, False)
	End Sub

	''' <summary>
	''' When this returns False, the designer leaves the SetIndex call out of the generated form
	''' code.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function ShouldSerializeIndex(ByVal o As GroupBox) As Boolean
		Return BaseShouldSerializeIndex(o)
	End Function

	''' <summary>
	''' As the default property, it allows the array(2) syntax. CType throws InvalidCastException if
	''' the stored item is not a GroupBox.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As GroupBox
		Get
			Return CType(BaseGetItem(Index), GroupBox)
		End Get
	End Property

	''' <summary>
	''' Attaches the array's current handlers to one GroupBox. A delegate is immutable, so handlers
	''' added to the array after this call do not reach controls that were already hooked.
	''' </summary>
	Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
		' Throws InvalidCastException when o is not a GroupBox. GetControlInstanceType tells the
		' base class to hand over only GroupBoxes.
		Dim Ctl As GroupBox = CType(o, GroupBox)
		' Each backing field holds one multicast delegate. For example, two subscribed handlers
		' are attached together by a single AddHandler. Events with no subscribers are skipped.
		If Not AutoSizeChangedEvent Is Nothing Then AddHandler Ctl.AutoSizeChanged, AutoSizeChangedEvent
		If Not BackColorChangedEvent Is Nothing Then AddHandler Ctl.BackColorChanged, BackColorChangedEvent
		If Not BackgroundImageChangedEvent Is Nothing Then AddHandler Ctl.BackgroundImageChanged, BackgroundImageChangedEvent
		If Not BackgroundImageLayoutChangedEvent Is Nothing Then AddHandler Ctl.BackgroundImageLayoutChanged, BackgroundImageLayoutChangedEvent
		If Not BindingContextChangedEvent Is Nothing Then AddHandler Ctl.BindingContextChanged, BindingContextChangedEvent
		If Not CausesValidationChangedEvent Is Nothing Then AddHandler Ctl.CausesValidationChanged, CausesValidationChangedEvent
		If Not ClientSizeChangedEvent Is Nothing Then AddHandler Ctl.ClientSizeChanged, ClientSizeChangedEvent
		If Not ContextMenuChangedEvent Is Nothing Then AddHandler Ctl.ContextMenuChanged, ContextMenuChangedEvent
		If Not ContextMenuStripChangedEvent Is Nothing Then AddHandler Ctl.ContextMenuStripChanged, ContextMenuStripChangedEvent
		If Not ControlAddedEvent Is Nothing Then AddHandler Ctl.ControlAdded, ControlAddedEvent
		If Not ControlRemovedEvent Is Nothing Then AddHandler Ctl.ControlRemoved, ControlRemovedEvent
		If Not CursorChangedEvent Is Nothing Then AddHandler Ctl.CursorChanged, CursorChangedEvent
		If Not DockChangedEvent Is Nothing Then AddHandler Ctl.DockChanged, DockChangedEvent
		If Not DragDropEvent Is Nothing Then AddHandler Ctl.DragDrop, DragDropEvent
		If Not DragEnterEvent Is Nothing Then AddHandler Ctl.DragEnter, DragEnterEvent
		If Not DragLeaveEvent Is Nothing Then AddHandler Ctl.DragLeave, DragLeaveEvent
		If Not DragOverEvent Is Nothing Then AddHandler Ctl.DragOver, DragOverEvent
		If Not EnabledChangedEvent Is Nothing Then AddHandler Ctl.EnabledChanged, EnabledChangedEvent
		If Not EnterEvent Is Nothing Then AddHandler Ctl.Enter, EnterEvent
		If Not FontChangedEvent Is Nothing Then AddHandler Ctl.FontChanged, FontChangedEvent
		If Not ForeColorChangedEvent Is Nothing Then AddHandler Ctl.ForeColorChanged, ForeColorChangedEvent
		If Not HelpRequestedEvent Is Nothing Then AddHandler Ctl.HelpRequested, HelpRequestedEvent
		If Not ImeModeChangedEvent Is Nothing Then AddHandler Ctl.ImeModeChanged, ImeModeChangedEvent
		If Not LeaveEvent Is Nothing Then AddHandler Ctl.Leave, LeaveEvent
		If Not LocationChangedEvent Is Nothing Then AddHandler Ctl.LocationChanged, LocationChangedEvent
		If Not MarginChangedEvent Is Nothing Then AddHandler Ctl.MarginChanged, MarginChangedEvent
		If Not MouseCaptureChangedEvent Is Nothing Then AddHandler Ctl.MouseCaptureChanged, MouseCaptureChangedEvent
		If Not MouseHoverEvent Is Nothing Then AddHandler Ctl.MouseHover, MouseHoverEvent
		If Not MoveEvent Is Nothing Then AddHandler Ctl.Move, MoveEvent
		If Not PaddingChangedEvent Is Nothing Then AddHandler Ctl.PaddingChanged, PaddingChangedEvent
		If Not ParentChangedEvent Is Nothing Then AddHandler Ctl.ParentChanged, ParentChangedEvent
		If Not RegionChangedEvent Is Nothing Then AddHandler Ctl.RegionChanged, RegionChangedEvent
		If Not ResizeEvent Is Nothing Then AddHandler Ctl.Resize, ResizeEvent
		If Not RightToLeftChangedEvent Is Nothing Then AddHandler Ctl.RightToLeftChanged, RightToLeftChangedEvent
		If Not SizeChangedEvent Is Nothing Then AddHandler Ctl.SizeChanged, SizeChangedEvent
		If Not StyleChangedEvent Is Nothing Then AddHandler Ctl.StyleChanged, StyleChangedEvent
		If Not SystemColorsChangedEvent Is Nothing Then AddHandler Ctl.SystemColorsChanged, SystemColorsChangedEvent
		If Not TabIndexChangedEvent Is Nothing Then AddHandler Ctl.TabIndexChanged, TabIndexChangedEvent
		If Not TextChangedEvent Is Nothing Then AddHandler Ctl.TextChanged, TextChangedEvent
		If Not ValidatedEvent Is Nothing Then AddHandler Ctl.Validated, ValidatedEvent
		' CancelEventHandler lets a handler set e.Cancel, which cancels validation for the
		' particular GroupBox that raised the event.
		If Not ValidatingEvent Is Nothing Then AddHandler Ctl.Validating, ValidatingEvent
		' The final event is treated the same way as the rest. An event added to the declarations
		' above must also get a line in this method, or its handlers never reach the controls.
		If Not VisibleChangedEvent Is Nothing Then AddHandler Ctl.VisibleChanged, VisibleChangedEvent
	End Sub

End Class
