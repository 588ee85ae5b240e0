' Groups web Panel controls into an indexed control array that the designer extends with an Index
' property, so several panels can share one set of event handlers and be reached by number. The
' class shadows the panel events with its own, and HookUpControlEvents copies whatever handlers
' those events hold onto each member panel it is given. GetIndex, SetIndex, ResetIndex and
' ShouldSerializeIndex form the extender-property accessors, each passing through to the matching
' Base method with the panel typed as Panel. The default Item property turns an integer index back
' into the member panel.
#Region " Imports "

Imports System
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

#End Region

''' <summary>
''' ProvideProperty makes the designer show an Index property on every Panel that CanExtend accepts,
''' and it reads and writes that property through GetIndex and SetIndex by name, so those methods
''' must keep their names and Panel parameter types.
''' </summary>
<ProvideProperty("Index", GetType(Panel))> _
Public Class PanelArray
    Inherits BaseControlArray
    Implements IExtenderProvider
#Region " Shadow Events "

    ''' <summary>
    ''' Each Shadows event hides any base member of the same name, so a handler attached to the
    ''' array lands in a field of this class that HookUpControlEvents can read and forward to the
    ''' member panels.
    ''' </summary>
    Public Shadows Event AutoSizeChanged As System.EventHandler

    Public Shadows Event BackColorChanged As System.EventHandler

    Public Shadows Event BackgroundImageChanged As System.EventHandler

    Public Shadows Event BackgroundImageLayoutChanged As System.EventHandler

    Public Shadows Event BindingContextChanged As System.EventHandler

    Public Shadows Event CausesValidationChanged As System.EventHandler

    Public Shadows Event Click As System.EventHandler

    Public Shadows Event ClientSizeChanged As System.EventHandler

    ''' <summary>
    ''' Browsable(False) keeps this event out of the designer's event list, but code can still
    ''' attach to it and the handler is forwarded like the others.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Event ContextMenuChanged As System.EventHandler

    Public Shadows Event ContextMenuStripChanged As System.EventHandler

    Public Shadows Event ControlAdded As ControlEventHandler

    Public Shadows Event ControlRemoved As ControlEventHandler

    Public Shadows Event CursorChanged As System.EventHandler

    Public Shadows Event DockChanged As System.EventHandler

    Public Shadows Event DoubleClick As System.EventHandler

    Public Shadows Event DragDrop As DragEventHandler

    Public Shadows Event DragEnter As DragEventHandler

    Public Shadows Event DragLeave As System.EventHandler

    Public Shadows Event DragOver As DragEventHandler

    Public Shadows Event EnabledChanged As System.EventHandler

    Public Shadows Event Enter As System.EventHandler

    Public Shadows Event FontChanged As System.EventHandler

    Public Shadows Event ForeColorChanged As System.EventHandler

    Public Shadows Event HelpRequested As HelpEventHandler

    Public Shadows Event ImeModeChanged As System.EventHandler

    Public Shadows Event Leave As System.EventHandler

    Public Shadows Event LocationChanged As System.EventHandler

    Public Shadows Event MarginChanged As System.EventHandler

    Public Shadows Event MouseCaptureChanged As System.EventHandler

    Public Shadows Event MouseClick As MouseEventHandler

    Public Shadows Event MouseDoubleClick As MouseEventHandler

    Public Shadows Event MouseDown As MouseEventHandler

    Public Shadows Event MouseEnter As System.EventHandler

    Public Shadows Event MouseHover As System.EventHandler

    Public Shadows Event MouseLeave As System.EventHandler

    Public Shadows Event MouseMove As MouseEventHandler

    Public Shadows Event MouseUp As MouseEventHandler

    Public Shadows Event Move As System.EventHandler

    Public Shadows Event PaddingChanged As System.EventHandler

    Public Shadows Event ParentChanged As System.EventHandler

    Public Shadows Event RegionChanged As System.EventHandler

    Public Shadows Event Resize As System.EventHandler

    Public Shadows Event RightToLeftChanged As System.EventHandler

    Public Shadows Event SizeChanged As System.EventHandler

    Public Shadows Event StyleChanged As System.EventHandler

    Public Shadows Event SystemColorsChanged As System.EventHandler

    Public Shadows Event TabIndexChanged As System.EventHandler

    Public Shadows Event TabStopChanged As System.EventHandler

    Public Shadows Event Validated As System.EventHandler

    Public Shadows Event Validating As System.ComponentModel.CancelEventHandler

    Public Shadows Event VisibleChanged As System.EventHandler

#End Region

#Region " Indexed Behavior "

#Region " Methods "

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' A parameterless construction leaves the array outside any designer container.
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="Container"></param>
    Public Sub New(ByVal Container As IContainer)
        ' Hands the designer's component container to the base constructor, which is how the array
        ' is created when it sits on a designed form.
        MyBase.new(Container)
    End Sub

    ''' <summary>
    ''' Determines if the specified object can be extended.
    ''' </summary>
    ''' <param name="Target"></param>
    ''' <returns></returns>
    <EditorBrowsable(EditorBrowsableState.Never)> _
            Public Function CanExtend(ByVal Target As Object) As Boolean Implements IExtenderProvider.CanExtend
        ' Both checks must pass: any non-Panel target, such as a button, is rejected before the
        ' base check runs, so the Index property only ever appears on panels.
        Return TypeOf Target Is Panel AndAlso MyBase.BaseCanExtend(Target)
    End Function

    ''' <summary>
    ''' Returns the type of controls contained by the array.
    ''' </summary>
    ''' <returns></returns>
    Protected Overrides Function GetControlInstanceType() As Type
        ' Tells the base class which control type the array holds, so its shared logic can work
        ' with panels without knowing this subclass.
        Return GetType(Panel)
    End Function

    ''' <summary>
    ''' Hooks up the array control events.
    ''' </summary>
    ''' <param name="o"></param>
    Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        ' DirectCast throws InvalidCastException when o is not a Panel, so the base must pass only
        ' member panels here.
        Dim ctl As Panel = DirectCast(o, Panel)
        ' Each hidden XxxEvent field is Nothing until a handler is attached to the array, so
        ' events with no subscribers are skipped. For example, if only Click has a handler, only
        ' ctl.Click is wired and every other check does nothing. The delegate is read at this
        ' moment, so a handler attached to the array afterwards is not added to this panel by this
        ' call.
        If Not (Me.AutoSizeChangedEvent Is Nothing) Then
            AddHandler ctl.AutoSizeChanged, Me.AutoSizeChangedEvent
        End If
        If Not (Me.BackColorChangedEvent Is Nothing) Then
            AddHandler ctl.BackColorChanged, Me.BackColorChangedEvent
        End If
        If Not (Me.BackgroundImageChangedEvent Is Nothing) Then
            AddHandler ctl.BackgroundImageChanged, Me.BackgroundImageChangedEvent
        End If
        If Not (Me.BackgroundImageLayoutChangedEvent Is Nothing) Then
            AddHandler ctl.BackgroundImageLayoutChanged, Me.BackgroundImageLayoutChangedEvent
        End If
        If Not (Me.BindingContextChangedEvent Is Nothing) Then
            AddHandler ctl.BindingContextChanged, Me.BindingContextChangedEvent
        End If
        If Not (Me.CausesValidationChangedEvent Is Nothing) Then
            AddHandler ctl.CausesValidationChanged, Me.CausesValidationChangedEvent
        End If
        ' AddHandler links the panel's own event to the array's handler, so the panel raises it
        ' with itself as sender and one handler can serve every member.
        If Not (Me.ClickEvent Is Nothing) Then
            AddHandler ctl.Click, Me.ClickEvent
        End If
        If Not (Me.ClientSizeChangedEvent Is Nothing) Then
            AddHandler ctl.ClientSizeChanged, Me.ClientSizeChangedEvent
        End If
        If Not (Me.ContextMenuChangedEvent Is Nothing) Then
            AddHandler ctl.ContextMenuChanged, Me.ContextMenuChangedEvent
        End If
        If Not (Me.ContextMenuStripChangedEvent Is Nothing) Then
            AddHandler ctl.ContextMenuStripChanged, Me.ContextMenuStripChangedEvent
        End If
        If Not (Me.ControlAddedEvent Is Nothing) Then
            AddHandler ctl.ControlAdded, Me.ControlAddedEvent
        End If
        If Not (Me.ControlRemovedEvent Is Nothing) Then
            AddHandler ctl.ControlRemoved, Me.ControlRemovedEvent
        End If
        If Not (Me.CursorChangedEvent Is Nothing) Then
            AddHandler ctl.CursorChanged, Me.CursorChangedEvent
        End If
        If Not (Me.DockChangedEvent Is Nothing) Then
            AddHandler ctl.DockChanged, Me.DockChangedEvent
        End If
        If Not (Me.DoubleClickEvent Is Nothing) Then
            AddHandler ctl.DoubleClick, Me.DoubleClickEvent
        End If
        If Not (Me.DragDropEvent Is Nothing) Then
            AddHandler ctl.DragDrop, Me.DragDropEvent
        End If
        If Not (Me.DragEnterEvent Is Nothing) Then
            AddHandler ctl.DragEnter, Me.DragEnterEvent
        End If
        If Not (Me.DragLeaveEvent Is Nothing) Then
            AddHandler ctl.DragLeave, Me.DragLeaveEvent
        End If
        If Not (Me.DragOverEvent Is Nothing) Then
            AddHandler ctl.DragOver, Me.DragOverEvent
        End If
        If Not (Me.EnabledChangedEvent Is Nothing) Then
            AddHandler ctl.EnabledChanged, Me.EnabledChangedEvent
        End If
        If Not (Me.EnterEvent Is Nothing) Then
            AddHandler ctl.Enter, Me.EnterEvent
        End If
        If Not (Me.FontChangedEvent Is Nothing) Then
            AddHandler ctl.FontChanged, Me.FontChangedEvent
        End If
        If Not (Me.ForeColorChangedEvent Is Nothing) Then
            AddHandler ctl.ForeColorChanged, Me.ForeColorChangedEvent
        End If
        ' HelpRequested uses HelpEventHandler rather than EventHandler, so the array's event must
        ' keep the same delegate type for AddHandler to compile.
        If Not (Me.HelpRequestedEvent Is Nothing) Then
            AddHandler ctl.HelpRequested, Me.HelpRequestedEvent
        End If
        If Not (Me.ImeModeChangedEvent Is Nothing) Then
            AddHandler ctl.ImeModeChanged, Me.ImeModeChangedEvent
        End If
        If Not (Me.LeaveEvent Is Nothing) Then
            AddHandler ctl.Leave, Me.LeaveEvent
        End If
        If Not (Me.LocationChangedEvent Is Nothing) Then
            AddHandler ctl.LocationChanged, Me.LocationChangedEvent
        End If
        If Not (Me.MarginChangedEvent Is Nothing) Then
            AddHandler ctl.MarginChanged, Me.MarginChangedEvent
        End If
        If Not (Me.MouseCaptureChangedEvent Is Nothing) Then
            AddHandler ctl.MouseCaptureChanged, Me.MouseCaptureChangedEvent
        End If
        If Not (Me.MouseClickEvent Is Nothing) Then
            AddHandler ctl.MouseClick, Me.MouseClickEvent
        End If
        If Not (Me.MouseDoubleClickEvent Is Nothing) Then
            AddHandler ctl.MouseDoubleClick, Me.MouseDoubleClickEvent
        End If
        If Not (Me.MouseDownEvent Is Nothing) Then
            AddHandler ctl.MouseDown, Me.MouseDownEvent
        End If
        If Not (Me.MouseEnterEvent Is Nothing) Then
            AddHandler ctl.MouseEnter, Me.MouseEnterEvent
        End If
        If Not (Me.MouseHoverEvent Is Nothing) Then
            AddHandler ctl.MouseHover, Me.MouseHoverEvent
        End If
        If Not (Me.MouseLeaveEvent Is Nothing) Then
            AddHandler ctl.MouseLeave, Me.MouseLeaveEvent
        End If
        If Not (Me.MouseMoveEvent Is Nothing) Then
            AddHandler ctl.MouseMove, Me.MouseMoveEvent
        End If
        If Not (Me.MouseUpEvent Is Nothing) Then
            AddHandler ctl.MouseUp, Me.MouseUpEvent
        End If
        If Not (Me.MoveEvent Is Nothing) Then
            AddHandler ctl.Move, Me.MoveEvent
        End If
        If Not (Me.PaddingChangedEvent Is Nothing) Then
            AddHandler ctl.PaddingChanged, Me.PaddingChangedEvent
        End If
        If Not (Me.ParentChangedEvent Is Nothing) Then
            AddHandler ctl.ParentChanged, Me.ParentChangedEvent
        End If
        If Not (Me.RegionChangedEvent Is Nothing) Then
            AddHandler ctl.RegionChanged, Me.RegionChangedEvent
        End If
        If Not (Me.ResizeEvent Is Nothing) Then
            AddHandler ctl.Resize, Me.ResizeEvent
        End If
        If Not (Me.RightToLeftChangedEvent Is Nothing) Then
            AddHandler ctl.RightToLeftChanged, Me.RightToLeftChangedEvent
        End If
        If Not (Me.SizeChangedEvent Is Nothing) Then
            AddHandler ctl.SizeChanged, Me.SizeChangedEvent
        End If
        If Not (Me.StyleChangedEvent Is Nothing) Then
            AddHandler ctl.StyleChanged, Me.StyleChangedEvent
        End If
        If Not (Me.SystemColorsChangedEvent Is Nothing) Then
            AddHandler ctl.SystemColorsChanged, Me.SystemColorsChangedEvent
        End If
        If Not (Me.TabIndexChangedEvent Is Nothing) Then
            AddHandler ctl.TabIndexChanged, Me.TabIndexChangedEvent
        End If
        If Not (Me.TabStopChangedEvent Is Nothing) Then
            AddHandler ctl.TabStopChanged, Me.TabStopChangedEvent
        End If
        If Not (Me.ValidatedEvent Is Nothing) Then
            AddHandler ctl.Validated, Me.ValidatedEvent
        End If
        ' Validating carries a CancelEventArgs, so a shared handler that sets Cancel affects only
        ' the panel whose validation raised it.
        If Not (Me.ValidatingEvent Is Nothing) Then
            AddHandler ctl.Validating, Me.ValidatingEvent
        End If
        If Not (Me.VisibleChangedEvent Is Nothing) Then
            ' No RemoveHandler counterpart appears in this class, so the handlers wired here
            ' remain on the panel for as long as it lives.
            AddHandler ctl.VisibleChanged, Me.VisibleChangedEvent
        End If
    End Sub

    ''' <summary>
    ''' Gets the index associated with the specified control.
    ''' </summary>
    ''' <param name="o"> the control to find the index for.</param>
    ''' <returns></returns>
    Public Function GetIndex(ByVal o As Panel) As Integer
        ' Pass the sender of a shared event handler here to learn which member panel raised the
        ' event.
        Return MyBase.BaseGetIndex(o)
    End Function

    ''' <summary>
    ''' Resets the object's Index property to its default value
    ''' </summary>
    ''' <param name="o"></param>
    <EditorBrowsable(EditorBrowsableState.Never)> _
            Public Sub ResetIndex(ByVal o As Panel)
        ' Hidden from IntelliSense by EditorBrowsable(Never) because the designer calls it by
        ' naming convention when the Index property is reset.
        MyBase.BaseResetIndex(o)
    End Sub

    ''' <summary>
    ''' Sets the object's Index property.
    ''' </summary>
    ''' <param name="o"></param>
    ''' <param name="Index"></param>
    <EditorBrowsable(EditorBrowsableState.Never)> _
            Public Sub SetIndex(ByVal o As Panel, ByVal Index As Integer)
        ' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
        MyBase.BaseSetIndex(o, Index, False)
    End Sub

    ''' <summary>
    ''' Determines if the Index property should be persisted.
    ''' </summary>
    ''' <param name="o"></param>
    ''' <returns></returns>
    <EditorBrowsable(EditorBrowsableState.Never)> _
            Public Function ShouldSerializeIndex(ByVal o As Panel) As Boolean
        ' The designer calls this by the ShouldSerialize naming convention to decide whether to
        ' write the Index into the form's generated code.
        Return MyBase.BaseShouldSerializeIndex(o)
    End Function

#End Region

#Region " Properties "

    ''' <summary>
    ''' Returns the instance of the control for which the member array is implemented
    ''' based on the specified Index value
    ''' </summary>
    ''' <param name="Index">When the array control is in design mode the string 
    ''' value which is used to retrieve the control is the control name.
    ''' When the array control is in runtime, the Index is an integer.
    ''' 
    ''' This is applicable only for the default indexed property
    ''' </param>
    ''' <value>The type of the control which is the member array</value>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Panel
        Get
            ' DirectCast throws if the stored item is not a Panel, and a Nothing from the base
            ' passes through as Nothing.
            Return DirectCast(MyBase.BaseGetItem(Index), Panel)
        End Get
    End Property

#End Region

#End Region

End Class
