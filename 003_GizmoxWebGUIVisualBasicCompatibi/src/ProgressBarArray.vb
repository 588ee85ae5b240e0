' Groups ProgressBar controls into one indexed array and acts as a designer extender that gives
' each ProgressBar an "Index" property, whose Get, Set, Reset and ShouldSerialize calls are all
' passed on to the BaseControlArray bookkeeping. Subscribers to the array's events are stored in
' the array. When the base class calls HookUpControlEvents for a control, those handlers are
' attached straight to that control's matching events. The indexer casts whatever the base stores
' back to ProgressBar, so the array-level API works only with that control type.
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel

''' <summary>
''' Represents a collection of <see cref="System.Windows.Forms.Control"></see> objects.
''' </summary>
<ProvideProperty("Index", GetType(ProgressBar))> _
Public Class ProgressBarArray
	Inherits BaseControlArray
	Implements IExtenderProvider

#Region "Ctor"
	'''***************************************************************************
	''' <summary>
	''' Creates an Empty <see cref="ProgressBarArray"/> instance
	''' </summary>
	'''***************************************************************************
	Public Sub New()
		MyBase.New()
	End Sub

	'''***************************************************************************
	''' <summary>
	''' Creates an Empty <see cref="ProgressBarArray"/> instance with the containing
	''' container reference for controlling the life time of this instance
	''' </summary>
	'''***************************************************************************
	Public Sub New(ByVal Container As IContainer)
		MyBase.new(Container)
	End Sub
#End Region

#Region "Methods"
	'''***************************************************************************
	' <inheritdoc/>
	'''***************************************************************************
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
		' AndAlso short-circuits, so BaseCanExtend only ever receives ProgressBar targets. Any
		' other control, such as a TextBox, gets False without the base being asked, so the
		' designer shows no Index property on it.
		Return TypeOf target Is ProgressBar AndAlso MyBase.BaseCanExtend(target)
	End Function

	'''***************************************************************************
	' <inheritdoc/>
	'''***************************************************************************
	Protected Overrides Function GetControlInstanceType() As Type
		' This override of the base hook reports ProgressBar as the type the array manages. It
		' matches the type test in CanExtend and the casts in HookUpControlEvents and Item.
		Return GetType(ProgressBar)
	End Function

	'''***************************************************************************
	''' <summary>
	''' Gets the index the instance.
	''' </summary>
	''' <returns>The index of the values
	''' in the collection.</returns>
	''' <remarks>The index is the order in which the controls were added to the array. 
	''' This is useful when traversing the array.</remarks>
	'''***************************************************************************
	Public Function GetIndex(ByVal o As ProgressBar) As Integer
		' This is the getter half of the Index extender property declared by ProvideProperty, and
		' the designer finds it by its Get prefix. The number itself comes entirely from the base
		' class bookkeeping.
		Return MyBase.BaseGetIndex(o)
	End Function

	'''***************************************************************************
	''' <summary>
	''' Hooks the designated instance events
	''' </summary>
	''' <param name="o">The object.</param>
	'''***************************************************************************
	Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
		' CType raises InvalidCastException if the base passes anything other than a ProgressBar,
		' because nothing here checks the type first.
		Dim ctl As ProgressBar = CType(o, ProgressBar)
		' VB creates a hidden delegate field such as BackColorChangedEvent for each Public Event
		' in the Events region. The field stays Nothing until someone subscribes to the array's
		' event, and this check skips those events. For example, if only Click has a subscriber, a
		' newly hooked ProgressBar gets just that one handler and every other block falls through.
		If Not (BackColorChangedEvent Is Nothing) Then
			' The delegate attached is the one held at the time of this call, because delegates
			' are immutable. A handler added to the array later reaches this control only if this
			' method runs again for it. The handler is attached to the control's own event, so the
			' control's event arguments reach it unchanged.
			AddHandler ctl.BackColorChanged, BackColorChangedEvent
		End If
		If Not (BindingContextChangedEvent Is Nothing) Then
			AddHandler ctl.BindingContextChanged, BindingContextChangedEvent
		End If
		If Not (ClickEvent Is Nothing) Then
			AddHandler ctl.Click, ClickEvent
		End If
		If Not (ClientSizeChangedEvent Is Nothing) Then
			AddHandler ctl.ClientSizeChanged, ClientSizeChangedEvent
		End If
		If Not (ContextMenuChangedEvent Is Nothing) Then
			AddHandler ctl.ContextMenuChanged, ContextMenuChangedEvent
		End If
		If Not (ContextMenuStripChangedEvent Is Nothing) Then
			AddHandler ctl.ContextMenuStripChanged, ContextMenuStripChangedEvent
		End If
		If Not (ControlAddedEvent Is Nothing) Then
			AddHandler ctl.ControlAdded, ControlAddedEvent
		End If
		If Not (ControlRemovedEvent Is Nothing) Then
			AddHandler ctl.ControlRemoved, ControlRemovedEvent
		End If
		If Not (CursorChangedEvent Is Nothing) Then
			AddHandler ctl.CursorChanged, CursorChangedEvent
		End If
		If Not (DockChangedEvent Is Nothing) Then
			AddHandler ctl.DockChanged, DockChangedEvent
		End If
		If Not (DragDropEvent Is Nothing) Then
			AddHandler ctl.DragDrop, DragDropEvent
		End If
		If Not (DragEnterEvent Is Nothing) Then
			AddHandler ctl.DragEnter, DragEnterEvent
		End If
		If Not (DragLeaveEvent Is Nothing) Then
			AddHandler ctl.DragLeave, DragLeaveEvent
		End If
		If Not (DragOverEvent Is Nothing) Then
			AddHandler ctl.DragOver, DragOverEvent
		End If
		If Not (EnabledChangedEvent Is Nothing) Then
			AddHandler ctl.EnabledChanged, EnabledChangedEvent
		End If
		If Not (ForeColorChangedEvent Is Nothing) Then
			AddHandler ctl.ForeColorChanged, ForeColorChangedEvent
		End If
		If Not (HelpRequestedEvent Is Nothing) Then
			AddHandler ctl.HelpRequested, HelpRequestedEvent
		End If
		If Not (LocationChangedEvent Is Nothing) Then
			AddHandler ctl.LocationChanged, LocationChangedEvent
		End If
		If Not (MarginChangedEvent Is Nothing) Then
			AddHandler ctl.MarginChanged, MarginChangedEvent
		End If
		If Not (MouseCaptureChangedEvent Is Nothing) Then
			AddHandler ctl.MouseCaptureChanged, MouseCaptureChangedEvent
		End If
		If Not (MouseClickEvent Is Nothing) Then
			AddHandler ctl.MouseClick, MouseClickEvent
		End If
		If Not (MouseDownEvent Is Nothing) Then
			AddHandler ctl.MouseDown, MouseDownEvent
		End If
		If Not (MouseEnterEvent Is Nothing) Then
			AddHandler ctl.MouseEnter, MouseEnterEvent
		End If
		If Not (MouseHoverEvent Is Nothing) Then
			AddHandler ctl.MouseHover, MouseHoverEvent
		End If
		If Not (MouseLeaveEvent Is Nothing) Then
			AddHandler ctl.MouseLeave, MouseLeaveEvent
		End If
		If Not (MouseMoveEvent Is Nothing) Then
			AddHandler ctl.MouseMove, MouseMoveEvent
		End If
		If Not (MouseUpEvent Is Nothing) Then
			AddHandler ctl.MouseUp, MouseUpEvent
		End If
		If Not (MoveEvent Is Nothing) Then
			AddHandler ctl.Move, MoveEvent
		End If
		If Not (PaddingChangedEvent Is Nothing) Then
			AddHandler ctl.PaddingChanged, PaddingChangedEvent
		End If
		If Not (ParentChangedEvent Is Nothing) Then
			AddHandler ctl.ParentChanged, ParentChangedEvent
		End If
		If Not (RegionChangedEvent Is Nothing) Then
			AddHandler ctl.RegionChanged, RegionChangedEvent
		End If
		If Not (ResizeEvent Is Nothing) Then
			AddHandler ctl.Resize, ResizeEvent
		End If
		If Not (RightToLeftChangedEvent Is Nothing) Then
			AddHandler ctl.RightToLeftChanged, RightToLeftChangedEvent
		End If
		If Not (SizeChangedEvent Is Nothing) Then
			AddHandler ctl.SizeChanged, SizeChangedEvent
		End If
		If Not (StyleChangedEvent Is Nothing) Then
			AddHandler ctl.StyleChanged, StyleChangedEvent
		End If
		If Not (SystemColorsChangedEvent Is Nothing) Then
			AddHandler ctl.SystemColorsChanged, SystemColorsChangedEvent
		End If
		If Not (TabIndexChangedEvent Is Nothing) Then
			AddHandler ctl.TabIndexChanged, TabIndexChangedEvent
		End If
		If Not (ValidatedEvent Is Nothing) Then
			AddHandler ctl.Validated, ValidatedEvent
		End If
		' Validating is wired with a CancelEventHandler, so an array-level handler can set Cancel
		' and stop validation on the individual control.
		If Not (ValidatingEvent Is Nothing) Then
			AddHandler ctl.Validating, ValidatingEvent
		End If
		If Not (VisibleChangedEvent Is Nothing) Then
			AddHandler ctl.VisibleChanged, VisibleChangedEvent
		End If
	End Sub

	'''***************************************************************************
	'<inheritdoc/>
	'''***************************************************************************
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub ResetIndex(ByVal o As ProgressBar)
		' The designer finds this method by its Reset prefix for the Index extender property, and
		' all the clearing work is left to BaseResetIndex.
		MyBase.BaseResetIndex(o)
	End Sub

	'''***************************************************************************
	'<inheritdoc/>
	'''***************************************************************************
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Sub SetIndex(ByVal o As ProgressBar, ByVal Index As Integer)
		' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
		MyBase.BaseSetIndex(o, Index, False)
	End Sub

	'''***************************************************************************
	'<inheritdoc/>
	'''***************************************************************************
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Public Function ShouldSerializeIndex(ByVal o As ProgressBar) As Boolean
		' The designer checks this method, found by the ShouldSerialize prefix, before writing a
		' control's Index into generated code. The decision comes wholly from
		' BaseShouldSerializeIndex.
		Return MyBase.BaseShouldSerializeIndex(o)
	End Function
#End Region

#Region "Properties"
	'''***************************************************************************
	''' <summary>
	''' Gets the ProgressBar at the specific index.
	''' </summary>
	''' <param name="Index">The index to get.</param>
	'''***************************************************************************
	Default Public ReadOnly Property Item(ByVal Index As Integer) As ProgressBar
		Get
			' CType returns Nothing when BaseGetItem returns Nothing, and it throws if the stored
			' item is not a ProgressBar. Any behaviour for an index with no control comes from
			' BaseGetItem.
			Return CType(BaseGetItem(Index), ProgressBar)
		End Get
	End Property
#End Region

#Region "Events"
	''' <summary>
	''' These events serve as stores of subscribers for all members of the array.
	''' HookUpControlEvents reads each one's hidden delegate field and copies it onto the same-named
	''' event of each control it hooks. A handler can tell which ProgressBar fired from the sender
	''' the control passes, combined with GetIndex.
	''' </summary>
	Public Event BackColorChanged As EventHandler
	Public Event BindingContextChanged As EventHandler
	Public Event Click As EventHandler
	Public Event ClientSizeChanged As EventHandler
	''' <summary>
	''' Browsable(False) keeps ContextMenuChanged out of the designer's event list. Shadows hides a
	''' member of the same name inherited through BaseControlArray.
	''' </summary>
	<Browsable(False)> _
	Public Shadows Event ContextMenuChanged As EventHandler
	''' <summary>
	''' Raised when the <see cref="P:System.Windows.Forms.Control.ContextMenuStrip"></see> for the control changes. 
	''' </summary>
	Public Event ContextMenuStripChanged As EventHandler
	''' <summary>
	''' ControlAdded and ControlRemoved use ControlEventHandler, so handlers receive the child
	''' control that was added to or removed from the ProgressBar.
	''' </summary>
	Public Event ControlAdded As ControlEventHandler
	Public Event ControlRemoved As ControlEventHandler
	Public Event CursorChanged As EventHandler
	''' <summary>
	''' Shadows hides an inherited DockChanged from BaseControlArray's hierarchy. Code that holds
	''' the array as a base-type reference therefore reaches the base member, not this event.
	''' </summary>
	Public Shadows Event DockChanged As EventHandler
	''' <summary>
	''' DragDrop, DragEnter and DragOver carry DragEventArgs, while DragLeave on the next lines
	''' after them uses a plain EventHandler. Those signatures must match the control's events
	''' exactly for AddHandler in HookUpControlEvents to compile.
	''' </summary>
	Public Event DragDrop As DragEventHandler
	Public Event DragEnter As DragEventHandler
	Public Event DragLeave As EventHandler
	Public Event DragOver As DragEventHandler
	Public Event EnabledChanged As EventHandler
	Public Event ForeColorChanged As EventHandler
	''' <summary>
	''' HelpRequested uses HelpEventHandler, matching the control event it is attached to in
	''' HookUpControlEvents.
	''' </summary>
	Public Event HelpRequested As HelpEventHandler
	Public Event LocationChanged As EventHandler
	Public Event MarginChanged As EventHandler
	Public Event MouseCaptureChanged As EventHandler
	''' <summary>
	''' The mouse button and position events use MouseEventHandler, while MouseEnter, MouseHover and
	''' MouseLeave use a plain EventHandler. The same signatures as the control's events are needed
	''' for direct attachment.
	''' </summary>
	Public Event MouseClick As MouseEventHandler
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
	Public Event RightToLeftLayoutChanged As EventHandler
	Public Event SizeChanged As EventHandler
	Public Event StyleChanged As EventHandler
	Public Event SystemColorsChanged As EventHandler
	Public Event TabIndexChanged As EventHandler
	Public Event Validated As EventHandler
	Public Event Validating As CancelEventHandler
	Public Event VisibleChanged As EventHandler
#End Region

End Class
