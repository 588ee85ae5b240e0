' Groups CheckBox controls into an indexed array, the way a control array works. It acts as a
' designer extender that gives each CheckBox an Index property, and it passes the checkboxes'
' events on through one set of events declared on the array. The Index members delegate to
' BaseControlArray's Base helpers, and the Item property reads elements back by index.
' HookUpControlEvents copies the handlers subscribed to this object's events onto a given
' CheckBox. The delegate attached is the one held at that moment, so a handler subscribed later
' reaches only controls hooked up after it.
#Region "Imports"

Imports System.ComponentModel

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

#End Region

''' <summary>
''' ProvideProperty makes design-time tools show an Index property on each CheckBox this component
''' extends. By the component-model naming convention, that value is read, written, persisted and
''' reset through GetIndex, SetIndex, ShouldSerializeIndex and ResetIndex below, each taking the
''' extended CheckBox as its first argument.
''' </summary>
<ProvideProperty("Index", GetType(CheckBox))> _
Public Class CheckBoxArray
	Inherits BaseControlArray
	Implements IExtenderProvider

       Public Sub New()
           MyBase.New()
       End Sub 'New

       ''' <summary>
       ''' This overload passes the IContainer on to the base class; designer-generated form code
       ''' creates components with their container this way.
       ''' </summary>
       Public Sub New(ByVal Container As IContainer)
           MyBase.New(Container)
       End Sub 'New

#Region "IExtenderProvider Implementation"

       ''' <summary>
       ''' EditorBrowsable Never keeps these designer members out of code completion, but they can
       ''' still be called from code.
       ''' </summary>
       <EditorBrowsable(EditorBrowsableState.Never)> _
       Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
           ' AndAlso short-circuits, so BaseCanExtend is consulted only for CheckBox targets. Any
           ' other control, or Nothing, yields False without reaching the base.
           Return TypeOf target Is CheckBox AndAlso BaseCanExtend(target)
       End Function 'CanExtend

       ''' <summary>
       ''' Unlike its siblings, this accessor stays visible in code completion, so code sharing one
       ''' handler across elements can pass a CheckBox here to learn its index.
       ''' </summary>
       Public Function GetIndex(ByVal o As CheckBox) As Integer
           Return BaseGetIndex(o)
       End Function 'GetIndex

       <EditorBrowsable(EditorBrowsableState.Never)> _
       Public Sub ResetIndex(ByVal o As CheckBox)
           BaseResetIndex(o)
       End Sub 'ResetIndex

       <EditorBrowsable(EditorBrowsableState.Never)> _
       Public Sub SetIndex(ByVal o As CheckBox, ByVal Index As Integer)
           ' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
           BaseSetIndex(o, Index, False)
       End Sub 'SetIndex

       ''' <summary>
       ''' By naming convention the designer calls this to decide whether Index is written out, and
       ''' calls ResetIndex when the user resets the property.
       ''' </summary>
       <EditorBrowsable(EditorBrowsableState.Never)> _
       Public Function ShouldSerializeIndex(ByVal o As CheckBox) As Boolean
           Return BaseShouldSerializeIndex(o)
       End Function 'ShouldSerializeIndex

#End Region

#Region "Frontend function - 1"

	''' <summary>
	''' Make this function self-documented with a friendly method name and the
	''' strong typeing.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As CheckBox
		Get
			' CType performs a checked cast: if the base returns an object that is not a CheckBox,
			' this throws InvalidCastException. If BaseGetItem returns Nothing, Nothing is passed
			' through.
			Return CType(Me.BaseGetItem(Index),CheckBox)
		End Get
	End Property 'Item

#End Region

#Region "Base Class Overridings"

	''' <summary>
	''' Names CheckBox as the element type for BaseControlArray. This agrees with the casts in Item
	''' and HookUpControlEvents, which both treat every element as a CheckBox.
	''' </summary>
	Protected Overrides Function GetControlInstanceType() As Type
		Return GetType(CheckBox)
	End Function 'GetControlInstanceType

	''' <summary>
	''' Each event declared below has a hidden backing field named with an Event suffix, and that
	''' field is Nothing until a handler subscribes. This method tests each field and attaches its
	''' current combined delegate to the same-named event of the CheckBox, so one subscription on
	''' the array serves every hooked element. Calling it twice for one control attaches the
	''' delegates twice, and each handler then runs twice per event.
	''' </summary>
	Protected Overloads Overrides Sub HookUpControlEvents(ByVal o As Object)
		' If o is not a CheckBox, this cast throws InvalidCastException before any handler is
		' attached.
		Dim ctl As CheckBox = CType(o,CheckBox)
		' Add event delegates with special code here as necessary:
		If Me.AppearanceChangedEvent IsNot Nothing Then
		End If
		If Me.AutoSizeChangedEvent IsNot Nothing Then
			' The casts to ButtonBase or Control only choose which declared event AddHandler binds
			' to; the object is the same CheckBox in every branch.
			AddHandler CType(ctl, ButtonBase).AutoSizeChanged, Me.AutoSizeChangedEvent
		End If
		If Me.BackColorChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).BackColorChanged, Me.BackColorChangedEvent
		End If
		If Me.BackgroundImageChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).BackgroundImageChanged, Me.BackgroundImageChangedEvent
		End If
		If Me.BackgroundImageLayoutChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).BackgroundImageLayoutChanged, Me.BackgroundImageLayoutChangedEvent
		End If
		If Me.BindingContextChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).BindingContextChanged, Me.BindingContextChangedEvent
		End If
		If Me.CausesValidationChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).CausesValidationChanged, Me.CausesValidationChangedEvent
		End If
		If Me.CheckedChangedEvent IsNot Nothing Then
			' CheckedChanged and CheckStateChanged are bound through the CheckBox reference
			' itself, so a subscriber to the array's CheckedChanged hears a check change from any
			' hooked element.
			AddHandler ctl.CheckedChanged, Me.CheckedChangedEvent
		End If
		If Me.CheckStateChangedEvent IsNot Nothing Then
			AddHandler ctl.CheckStateChanged, Me.CheckStateChangedEvent
		End If
		If Me.ClickEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Click, Me.ClickEvent
		End If
		If Me.ClientSizeChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ClientSizeChanged, Me.ClientSizeChangedEvent
		End If
		If Me.ContextMenuChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ContextMenuChanged, Me.ContextMenuChangedEvent
		End If
		If Me.ContextMenuStripChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ContextMenuStripChanged, Me.ContextMenuStripChangedEvent
		End If
		If Me.ControlAddedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ControlAdded, Me.ControlAddedEvent
		End If
		If Me.ControlRemovedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ControlRemoved, Me.ControlRemovedEvent
		End If
		If Me.CursorChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).CursorChanged, Me.CursorChangedEvent
		End If
		If Me.DockChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).DockChanged, Me.DockChangedEvent
		End If
		If Me.DragDropEvent IsNot Nothing Then
			AddHandler ctl.DragDrop, Me.DragDropEvent
		End If
		If Me.DragEnterEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).DragEnter, Me.DragEnterEvent
		End If
		If Me.DragLeaveEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).DragLeave, Me.DragLeaveEvent
		End If
		If Me.DragOverEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).DragOver, Me.DragOverEvent
		End If
		If Me.EnabledChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).EnabledChanged, Me.EnabledChangedEvent
		End If
		If Me.EnterEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Enter, Me.EnterEvent
		End If
		If Me.FontChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).FontChanged, Me.FontChangedEvent
		End If
		If Me.ForeColorChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ForeColorChanged, Me.ForeColorChangedEvent
		End If
		If Me.HelpRequestedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).HelpRequested, Me.HelpRequestedEvent
		End If
		If Me.KeyDownEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).KeyDown, Me.KeyDownEvent
		End If
		If Me.KeyPressEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).KeyPress, Me.KeyPressEvent
		End If
		If Me.KeyUpEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).KeyUp, Me.KeyUpEvent
		End If
		If Me.LeaveEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Leave, Me.LeaveEvent
		End If
		If Me.LocationChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).LocationChanged, Me.LocationChangedEvent
		End If
		If Me.MarginChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MarginChanged, Me.MarginChangedEvent
		End If
		If Me.MouseCaptureChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseCaptureChanged, Me.MouseCaptureChangedEvent
		End If
		If Me.MouseClickEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseClick, Me.MouseClickEvent
		End If
		If Me.MouseDownEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseDown, Me.MouseDownEvent
		End If
		If Me.MouseEnterEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseEnter, Me.MouseEnterEvent
		End If
		If Me.MouseHoverEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseHover, Me.MouseHoverEvent
		End If
		If Me.MouseLeaveEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseLeave, Me.MouseLeaveEvent
		End If
		If Me.MouseMoveEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseMove, Me.MouseMoveEvent
		End If
		If Me.MouseUpEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).MouseUp, Me.MouseUpEvent
		End If
		If Me.MoveEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Move, Me.MoveEvent
		End If
		If Me.PaddingChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).PaddingChanged, Me.PaddingChangedEvent
		End If
		If Me.ParentChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).ParentChanged, Me.ParentChangedEvent
		End If
		If Me.RegionChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).RegionChanged, Me.RegionChangedEvent
		End If
		If Me.ResizeEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Resize, Me.ResizeEvent
		End If
		If Me.RightToLeftChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).RightToLeftChanged, Me.RightToLeftChangedEvent
		End If
		If Me.SizeChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).SizeChanged, Me.SizeChangedEvent
		End If
		If Me.StyleChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).StyleChanged, Me.StyleChangedEvent
		End If
		If Me.SystemColorsChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).SystemColorsChanged, Me.SystemColorsChangedEvent
		End If
		If Me.TabIndexChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).TabIndexChanged, Me.TabIndexChangedEvent
		End If
		If Me.TabStopChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).TabStopChanged, Me.TabStopChangedEvent
		End If
		If Me.TextChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).TextChanged, Me.TextChangedEvent
		End If
		If Me.ValidatedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Validated, Me.ValidatedEvent
		End If
		If Me.ValidatingEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).Validating, Me.ValidatingEvent
		End If
		If Me.VisibleChangedEvent IsNot Nothing Then
			AddHandler CType(ctl, Control).VisibleChanged, Me.VisibleChangedEvent
		End If
	End Sub ' HookUpControlEvents

#End Region

#Region "Events"

	''' <summary>
	''' Shadows hides any member of the same name inherited from BaseControlArray. Subscriptions
	''' made on a CheckBoxArray therefore land in these declarations, whose backing fields
	''' HookUpControlEvents reads.
	''' </summary>
	Public Shadows Event AppearanceChanged As EventHandler
	Public Shadows Event AutoSizeChanged As EventHandler
	Public Shadows Event BackColorChanged As EventHandler
	Public Shadows Event BackgroundImageChanged As EventHandler
	Public Shadows Event BackgroundImageLayoutChanged As EventHandler
	Public Shadows Event BindingContextChanged As EventHandler

	Public Shadows Event CausesValidationChanged As EventHandler
	Public Shadows Event CheckedChanged As EventHandler
	Public Shadows Event CheckStateChanged As EventHandler
	Public Shadows Event Click As EventHandler
	Public Shadows Event ClientSizeChanged As EventHandler
	''' <summary>
	''' Browsable(False) keeps ContextMenuChanged out of the designer's event list. It is still
	''' passed on to each CheckBox like the other events.
	''' </summary>
	<Browsable(false)> _
	Public Shadows Event ContextMenuChanged As EventHandler
	Public Shadows Event ContextMenuStripChanged As EventHandler
	''' <summary>
	''' The backing delegate is given to AddHandler as is, so each declaration's handler type must
	''' stay the same as that of the control event it feeds. Examples are ControlEventHandler here,
	''' DragEventHandler for the drag events and KeyPressEventHandler for KeyPress.
	''' </summary>
	Public Shadows Event ControlAdded As ControlEventHandler
	Public Shadows Event ControlRemoved As ControlEventHandler
	Public Shadows Event CursorChanged As EventHandler

	Public Shadows Event DockChanged As EventHandler
	Public Shadows Event DragDrop As DragEventHandler
	Public Shadows Event DragEnter As DragEventHandler
	Public Shadows Event DragLeave As EventHandler
	Public Shadows Event DragOver As DragEventHandler

	Public Shadows Event EnabledChanged As EventHandler
	Public Shadows Event Enter As EventHandler

	Public Shadows Event FontChanged As EventHandler
	Public Shadows Event ForeColorChanged As EventHandler

	Public Shadows Event HelpRequested As HelpEventHandler

	Public Shadows Event KeyDown As KeyEventHandler
	Public Shadows Event KeyPress As KeyPressEventHandler
	Public Shadows Event KeyUp As KeyEventHandler

	Public Shadows Event Leave As EventHandler
	Public Shadows Event LocationChanged As EventHandler

	Public Shadows Event MarginChanged As EventHandler
	Public Shadows Event MouseCaptureChanged As EventHandler
	Public Shadows Event MouseClick As MouseEventHandler
	Public Shadows Event MouseDown As MouseEventHandler
	Public Shadows Event MouseEnter As EventHandler
	Public Shadows Event MouseHover As EventHandler
	Public Shadows Event MouseLeave As EventHandler
	Public Shadows Event MouseMove As MouseEventHandler
	Public Shadows Event MouseUp As MouseEventHandler
	Public Shadows Event Move As EventHandler

	Public Shadows Event PaddingChanged As EventHandler
	Public Shadows Event ParentChanged As EventHandler

	Public Shadows Event RegionChanged As EventHandler
	Public Shadows Event Resize As EventHandler
	Public Shadows Event RightToLeftChanged As EventHandler

	Public Shadows Event SizeChanged As EventHandler
	Public Shadows Event StyleChanged As EventHandler
	Public Shadows Event SystemColorsChanged As EventHandler

	Public Shadows Event TabIndexChanged As EventHandler
	Public Shadows Event TabStopChanged As EventHandler
	Public Shadows Event TextChanged As EventHandler

	Public Shadows Event Validated As EventHandler
	''' <summary>
	''' Validating uses CancelEventHandler, so a handler on the array receives CancelEventArgs from
	''' whichever hooked CheckBox is validating.
	''' </summary>
	Public Shadows Event Validating As CancelEventHandler
	Public Shadows Event VisibleChanged As EventHandler

#End Region

End Class
