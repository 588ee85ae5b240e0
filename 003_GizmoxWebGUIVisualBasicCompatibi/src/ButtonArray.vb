' Groups Button controls into an indexed array that a designer can extend with an Index property,
' and re-declares a set of Button events once at array level. HookUpControlEvents copies the
' array's current subscribers onto a button, so one handler can serve every member and tell
' members apart by their index. The Index get, set, reset and serialize calls, the item lookup and
' the extend check all pass through to matching Base members inherited from BaseControlArray. This
' class adds only the Button type, the casts and the event wiring.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports Gizmox.WebGUI.Forms

''' <summary>
''' The designer treats this class as an extender, so each Button on the form appears to gain an
''' Index property. By the naming convention it reads that property through GetIndex and writes it
''' through SetIndex, and it finds ShouldSerializeIndex and ResetIndex the same way.
''' </summary>
<ProvideProperty("Index", GetType(Gizmox.WebGUI.Forms.Button))> _
Public Class ButtonArray
    Inherits BaseControlArray
    Implements IExtenderProvider

    ''' <summary>
    ''' Each Event declaration gets a hidden backing field whose name adds an Event suffix, such as
    ''' AutoSizeChangedEvent. That field holds the combined delegate of all subscribers, or Nothing
    ''' when there are none, and HookUpControlEvents reads those fields directly.
    ''' </summary>
    Public Event AutoSizeChanged As EventHandler
    Public Event BackColorChanged As EventHandler
    Public Event BackgroundImageChanged As EventHandler
    Public Event BackgroundImageLayoutChanged As EventHandler
    Public Event BindingContextChanged As EventHandler
    Public Event CausesValidationChanged As EventHandler
    Public Event Click As EventHandler
    Public Event GotFocus As EventHandler
    Public Event LostFocus As EventHandler
    Public Event ClientSizeChanged As EventHandler
    ''' <summary>
    ''' Browsable(False) keeps this event out of the designer's event list, but code can still
    ''' subscribe to it with AddHandler.
    ''' </summary>
    <Browsable(False)> _
    Public Event ContextMenuChanged As EventHandler
    Public Event ContextMenuStripChanged As EventHandler
    ''' <summary>
    ''' This and the other library-specific handler types match the button's own events exactly, so
    ''' the backing field can be attached as it is, with no conversion.
    ''' </summary>
    Public Event ControlAdded As Gizmox.WebGUI.Forms.ControlEventHandler
    Public Event ControlRemoved As Gizmox.WebGUI.Forms.ControlEventHandler
    Public Event CursorChanged As EventHandler
    Public Event DockChanged As EventHandler
    Public Event DragDrop As Gizmox.WebGUI.Forms.DragEventHandler
    Public Event DragEnter As Gizmox.WebGUI.Forms.DragEventHandler
    Public Event DragLeave As EventHandler
    Public Event DragOver As Gizmox.WebGUI.Forms.DragEventHandler
    Public Event EnabledChanged As EventHandler
    Public Event Enter As EventHandler
    Public Event FontChanged As EventHandler
    Public Event ForeColorChanged As EventHandler
    Public Event HelpRequested As Gizmox.WebGUI.Forms.HelpEventHandler
    Public Event KeyDown As Gizmox.WebGUI.Forms.KeyEventHandler
    Public Event KeyPress As Gizmox.WebGUI.Forms.KeyPressEventHandler
    Public Event KeyUp As Gizmox.WebGUI.Forms.KeyEventHandler
    Public Event Leave As EventHandler
    Public Event LocationChanged As EventHandler
    Public Event MarginChanged As EventHandler
    Public Event MouseCaptureChanged As EventHandler
    Public Event MouseClick As Gizmox.WebGUI.Forms.MouseEventHandler
    Public Event MouseDown As Gizmox.WebGUI.Forms.MouseEventHandler
    Public Event MouseEnter As EventHandler
    Public Event MouseHover As EventHandler
    Public Event MouseLeave As EventHandler
    Public Event MouseMove As Gizmox.WebGUI.Forms.MouseEventHandler
    Public Event MouseUp As Gizmox.WebGUI.Forms.MouseEventHandler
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
    ''' <summary>
    ''' Handlers receive a CancelEventArgs and may set Cancel. Because the delegate is attached
    ''' straight to each button, the flag is set on the button's own Validating arguments, just as a
    ''' directly attached handler would set it.
    ''' </summary>
    Public Event Validating As CancelEventHandler
    Public Event VisibleChanged As EventHandler

    ''' <summary>
    ''' Builds the array with no container; the base constructor runs without arguments.
    ''' </summary>
    Public Sub New()

        MyBase.New
    End Sub

    ''' <summary>
    ''' Passes the container to the base constructor. Designer-generated component code usually
    ''' calls this form with the form's components container.
    ''' </summary>
    Public Sub New(ByVal Container As IContainer)

        MyBase.New(Container)
    End Sub

    ''' <summary>
    ''' Reports Button as the element type to the base class. The casts in Item and
    ''' HookUpControlEvents assume elements of this type.
    ''' </summary>
    Protected Overrides Function GetControlInstanceType() As Type
        Return GetType(Gizmox.WebGUI.Forms.Button)
    End Function

    ''' <summary>
    ''' AndAlso short-circuits, so BaseCanExtend is asked only about Buttons. Any other object,
    ''' including Nothing, gets False, because TypeOf Nothing Is Button is False.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overloads Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return ((TypeOf (target) Is Gizmox.WebGUI.Forms.Button) _
                    AndAlso Me.BaseCanExtend(target))
    End Function

    ''' <summary>
    ''' Serves as the getter for the Index extender property. A shared event handler can also cast
    ''' its sender to Button and pass it here to learn which element raised the event.
    ''' </summary>
    Public Function GetIndex(ByVal o As Gizmox.WebGUI.Forms.Button) As Integer
        Return Me.BaseGetIndex(o)
    End Function

    ''' <summary>
    ''' Attaches the array's current subscribers to one button. CType throws InvalidCastException if
    ''' o is any other type. If o is Nothing, ctl is Nothing and the first AddHandler that runs
    ''' throws NullReferenceException, though nothing happens when no event has subscribers.
    ''' </summary>
    Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        Dim ctl As Gizmox.WebGUI.Forms.Button = CType(o, Gizmox.WebGUI.Forms.Button)
        ' Each check skips an event that nobody has subscribed to. The delegate is captured as it
        ' stands now, and delegates are immutable, so a handler added to the array later never
        ' reaches buttons that are already hooked. Calling this twice for the same button attaches
        ' every handler twice. Example: with two Click handlers on the array, hooking buttons 0
        ' and 1 means a click on either button runs both handlers once.
        If (Not (Me.AutoSizeChangedEvent) Is Nothing) Then
            AddHandler ctl.AutoSizeChanged, Me.AutoSizeChangedEvent
        End If
        If (Not (Me.BackColorChangedEvent) Is Nothing) Then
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
        If (Not (Me.CausesValidationChangedEvent) Is Nothing) Then
            AddHandler ctl.CausesValidationChanged, Me.CausesValidationChangedEvent
        End If
        ' The same subscribers go to every hooked button, so a Click handler cannot tell buttons
        ' apart without the sender and GetIndex.
        If (Not (Me.ClickEvent) Is Nothing) Then
            AddHandler ctl.Click, Me.ClickEvent
        End If
        If (Not (Me.GotFocusEvent) Is Nothing) Then
            AddHandler ctl.GotFocus, Me.GotFocusEvent
        End If
        If (Not (Me.LostFocusEvent) Is Nothing) Then
            AddHandler ctl.LostFocus, Me.LostFocusEvent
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
        If (Not (Me.EnterEvent) Is Nothing) Then
            AddHandler ctl.Enter, Me.EnterEvent
        End If
        If (Not (Me.FontChangedEvent) Is Nothing) Then
            AddHandler ctl.FontChanged, Me.FontChangedEvent
        End If
        If (Not (Me.ForeColorChangedEvent) Is Nothing) Then
            AddHandler ctl.ForeColorChanged, Me.ForeColorChangedEvent
        End If
        If (Not (Me.HelpRequestedEvent) Is Nothing) Then
            AddHandler ctl.HelpRequested, Me.HelpRequestedEvent
        End If
        If (Not (Me.KeyDownEvent) Is Nothing) Then
            AddHandler ctl.KeyDown, Me.KeyDownEvent
        End If
        If (Not (Me.KeyPressEvent) Is Nothing) Then
            AddHandler ctl.KeyPress, Me.KeyPressEvent
        End If
        If (Not (Me.KeyUpEvent) Is Nothing) Then
            AddHandler ctl.KeyUp, Me.KeyUpEvent
        End If
        If (Not (Me.LeaveEvent) Is Nothing) Then
            AddHandler ctl.Leave, Me.LeaveEvent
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
        If (Not (Me.RightToLeftChangedEvent) Is Nothing) Then
            AddHandler ctl.RightToLeftChanged, Me.RightToLeftChangedEvent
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
        If (Not (Me.TabIndexChangedEvent) Is Nothing) Then
            AddHandler ctl.TabIndexChanged, Me.TabIndexChangedEvent
        End If
        If (Not (Me.TabStopChangedEvent) Is Nothing) Then
            AddHandler ctl.TabStopChanged, Me.TabStopChangedEvent
        End If
        If (Not (Me.TextChangedEvent) Is Nothing) Then
            AddHandler ctl.TextChanged, Me.TextChangedEvent
        End If
        If (Not (Me.ValidatedEvent) Is Nothing) Then
            AddHandler ctl.Validated, Me.ValidatedEvent
        End If
        ' Validating is the only event here with CancelEventHandler, so the backing field carries
        ' that type.
        If (Not (Me.ValidatingEvent) Is Nothing) Then
            AddHandler ctl.Validating, Me.ValidatingEvent
        End If
        ' The order of these blocks does not matter, because each one wires a separate event on
        ' its own.
        If (Not (Me.VisibleChangedEvent) Is Nothing) Then
            AddHandler ctl.VisibleChanged, Me.VisibleChangedEvent
        End If
    End Sub

    ''' <summary>
    ''' EditorBrowsable(Never) hides this from IntelliSense. The designer finds it by the
    ''' Reset-plus-property naming rule when it clears a button's Index.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overloads Sub ResetIndex(ByVal o As Gizmox.WebGUI.Forms.Button)
        Me.BaseResetIndex(o)
    End Sub

    ''' <summary>
    ''' No range or duplicate check happens here; the value reaches BaseSetIndex exactly as given.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overloads Sub SetIndex(ByVal o As Gizmox.WebGUI.Forms.Button, ByVal Index As Integer)
        ' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
        Me.BaseSetIndex(o, Index, False)
    End Sub

    ''' <summary>
    ''' The designer calls this by the ShouldSerialize-plus-property naming rule to decide whether
    ''' to emit a SetIndex call for the button.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overloads Function ShouldSerializeIndex(ByVal o As Gizmox.WebGUI.Forms.Button) As Boolean
        Return Me.BaseShouldSerializeIndex(o)
    End Function

    ''' <summary>
    ''' As the default property, it lets code write arr(2) for the button stored at index 2. The
    ''' CType cast throws InvalidCastException if the base returns something other than a Button,
    ''' and it passes Nothing through unchanged.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Gizmox.WebGUI.Forms.Button
        Get
            Return CType(Me.BaseGetItem(Index), Gizmox.WebGUI.Forms.Button)
        End Get
    End Property

End Class
