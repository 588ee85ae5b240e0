' Groups ListView controls into an indexed array and adds an "Index" property to each ListView
' through IExtenderProvider. The VB6.BaseControlArray base does the actual work of storing
' indexes, looking up items and deciding what gets serialized. Callers subscribe once to the
' array's shadowed events. HookUpControlEvents then casts an object to ListView and attaches
' whatever handlers are registered at that moment to that control's matching events. Handlers must
' therefore be added before a control is hooked, because later ones are not passed on by this
' method.
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports System


''' <summary>
''' The designer pairs this attribute with the Get/Set/ShouldSerialize/Reset methods named after
''' "Index" below, so every ListView on the form shows an Index entry supplied by this array.
''' </summary>
<ProvideProperty("Index", GetType(ListView))> _
Public Class ListViewArray

    Inherits VB6.BaseControlArray
    Implements IExtenderProvider

    ''' <summary>
    ''' Parameterless overload for code that creates the array without a component container; the
    ''' base constructor is called with no arguments.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Passes the container unchanged to the base constructor; the IContainer overload is the form
    ''' that designer-generated component code uses.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New(Container)
    End Sub

    ''' <summary>
    ''' Hidden from IntelliSense because the designer calls it, not user code.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
        ' AndAlso short-circuits, so BaseCanExtend is consulted only for ListView targets. For
        ' example, a TextBox returns False without reaching the base, so it never gets an Index
        ' property.
        Return (TypeOf target Is ListView) AndAlso MyBase.BaseCanExtend(target)
    End Function

    ''' <summary>
    ''' Names ListView as the element type, which ties the shared base logic to this one control
    ''' type.
    ''' </summary>
    Protected Overloads Overrides Function GetControlInstanceType() As System.Type
        Return GetType(ListView)
    End Function

    ''' <summary>
    ''' Getter half of the Index extender property; the value comes straight from the base's
    ''' bookkeeping for this control.
    ''' </summary>
    Public Function GetIndex(ByVal o As ListView) As Integer
        Return MyBase.BaseGetIndex(o)
    End Function

    ''' <summary>
    ''' Matches the Reset&lt;Name&gt; convention, so the designer's Reset command on Index is routed
    ''' to the base.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetIndex(ByVal o As ListView)
        MyBase.BaseResetIndex(o)
    End Sub

    '''<Summary>
    '''  Sets the Index
    '''</Summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub SetIndex(ByVal o As ListView, ByVal Index As Integer)

        ' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
        MyBase.BaseSetIndex(o, Index, False)

    End Sub

    ''' <summary>
    ''' The designer checks this before writing the Index assignment into generated code; a False
    ''' result leaves the index out of the form's code.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeIndex(ByVal o As ListView) As Boolean
        Return MyBase.BaseShouldSerializeIndex(o)
    End Function


    ''' <summary>
    ''' Default property, so callers can write arr(2) to reach the ListView stored under index 2.
    ''' The CType cast throws InvalidCastException if the base returns a non-ListView object, and
    ''' passes Nothing through as Nothing.
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal Index As Integer) As ListView
        Get
            Return CType(MyBase.BaseGetItem(Index), ListView)
        End Get
    End Property

#Region "Events"

    ''' <summary>
    ''' Each event shadows any base member of the same name and uses the ListView event's own
    ''' delegate type, so a handler can be attached to a control unchanged. VB keeps each delegate
    ''' in a hidden field named &lt;Event&gt;Event, which HookUpControlEvents reads.
    ''' </summary>
    Public Shadows Event BackColorChanged As System.EventHandler
    Public Shadows Event BackgroundImageChanged As System.EventHandler
    Public Shadows Event BindingContextChanged As System.EventHandler
    Public Shadows Event CausesValidationChanged As System.EventHandler
    Public Shadows Event Click As System.EventHandler
    Public Shadows Event ClientSizeChanged As System.EventHandler
    ''' <summary>
    ''' Uses the ListView-specific ColumnClickEventHandler, so subscribers receive the column
    ''' argument exactly as the control supplies it.
    ''' </summary>
    Public Shadows Event ColumnClick As ColumnClickEventHandler
    Public Shadows Event ColumnReordered As ColumnReorderedEventHandler
    Public Shadows Event ColumnWidthChanged As ColumnWidthChangedEventHandler
    ''' <summary>
    ''' Browsable(False) keeps this event out of the designer's event list while still letting code
    ''' subscribe to it.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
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
    Public Shadows Event ItemActivate As System.EventHandler
    Public Shadows Event KeyDown As KeyEventHandler
    Public Shadows Event KeyPress As KeyPressEventHandler
    Public Shadows Event KeyUp As KeyEventHandler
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
    Public Shadows Event RightToLeftLayoutChanged As System.EventHandler
    ''' <summary>
    ''' Raised per control, so a handler shared across the array must read the sender to know which
    ''' ListView's selection changed.
    ''' </summary>
    Public Shadows Event SelectedIndexChanged As System.EventHandler
    Public Shadows Event SizeChanged As System.EventHandler
    Public Shadows Event StyleChanged As System.EventHandler
    Public Shadows Event SystemColorsChanged As System.EventHandler
    Public Shadows Event TabIndexChanged As System.EventHandler
    Public Shadows Event TabStopChanged As System.EventHandler
    Public Shadows Event Validated As System.EventHandler
    ''' <summary>
    ''' Uses CancelEventHandler, so a handler that sets e.Cancel acts on the individual control's
    ''' validation.
    ''' </summary>
    Public Shadows Event Validating As System.ComponentModel.CancelEventHandler
    Public Shadows Event VisibleChanged As System.EventHandler

#End Region

    ''' <summary>
    ''' Receives the control as Object. A non-ListView argument makes the CType below throw before
    ''' any handler is attached.
    ''' </summary>
    Protected Overloads Overrides Sub HookUpControlEvents(ByVal o As Object)


        ' The cast gives typed access to the ListView events; all the AddHandler lines below reuse
        ' this one variable.
        Dim ctl As ListView = CType(o, ListView)
        ' The hidden backing field is Nothing until someone subscribes, so the check skips events
        ' with no handlers. When it is set, the whole combined delegate is attached at once, which
        ' passes on every handler registered on the array so far.
        If Not BackColorChangedEvent Is Nothing Then AddHandler ctl.BackColorChanged, BackColorChangedEvent
        If Not BackgroundImageChangedEvent Is Nothing Then AddHandler ctl.BackgroundImageChanged, BackgroundImageChangedEvent
        If Not BindingContextChangedEvent Is Nothing Then AddHandler ctl.BindingContextChanged, BindingContextChangedEvent
        If Not CausesValidationChangedEvent Is Nothing Then AddHandler ctl.CausesValidationChanged, CausesValidationChangedEvent
        If Not ClickEvent Is Nothing Then AddHandler ctl.Click, ClickEvent
        If Not ClientSizeChangedEvent Is Nothing Then AddHandler ctl.ClientSizeChanged, ClientSizeChangedEvent
        If Not ColumnClickEvent Is Nothing Then AddHandler ctl.ColumnClick, ColumnClickEvent
        ' IsNot is the same test as Not ... Is used on the other lines; the two spellings behave
        ' identically.
        If ColumnReorderedEvent IsNot Nothing Then AddHandler ctl.ColumnReordered, ColumnReorderedEvent
        If ColumnWidthChangedEvent IsNot Nothing Then AddHandler ctl.ColumnWidthChanged, ColumnWidthChangedEvent
        If Not ContextMenuChangedEvent Is Nothing Then AddHandler ctl.ContextMenuChanged, ContextMenuChangedEvent
        If Not ContextMenuStripChangedEvent Is Nothing Then AddHandler ctl.ContextMenuStripChanged, ContextMenuStripChangedEvent
        If Not ControlAddedEvent Is Nothing Then AddHandler ctl.ControlAdded, ControlAddedEvent
        If Not ControlRemovedEvent Is Nothing Then AddHandler ctl.ControlRemoved, ControlRemovedEvent
        If Not CursorChangedEvent Is Nothing Then AddHandler ctl.CursorChanged, CursorChangedEvent
        If Not DockChangedEvent Is Nothing Then AddHandler ctl.DockChanged, DockChangedEvent
        If Not DoubleClickEvent Is Nothing Then AddHandler ctl.DoubleClick, DoubleClickEvent
        If Not DragDropEvent Is Nothing Then AddHandler ctl.DragDrop, DragDropEvent
        If Not DragEnterEvent Is Nothing Then AddHandler ctl.DragEnter, DragEnterEvent
        If Not DragLeaveEvent Is Nothing Then AddHandler ctl.DragLeave, DragLeaveEvent
        If Not DragOverEvent Is Nothing Then AddHandler ctl.DragOver, DragOverEvent
        If Not EnabledChangedEvent Is Nothing Then AddHandler ctl.EnabledChanged, EnabledChangedEvent
        If Not EnterEvent Is Nothing Then AddHandler ctl.Enter, EnterEvent
        If Not FontChangedEvent Is Nothing Then AddHandler ctl.FontChanged, FontChangedEvent
        If Not ForeColorChangedEvent Is Nothing Then AddHandler ctl.ForeColorChanged, ForeColorChangedEvent
        If Not HelpRequestedEvent Is Nothing Then AddHandler ctl.HelpRequested, HelpRequestedEvent
        If Not ImeModeChangedEvent Is Nothing Then AddHandler ctl.ImeModeChanged, ImeModeChangedEvent
        ' ItemActivate is a ListView-specific event and is forwarded just like the general Control
        ' events.
        If Not ItemActivateEvent Is Nothing Then AddHandler ctl.ItemActivate, ItemActivateEvent
        If Not KeyDownEvent Is Nothing Then AddHandler ctl.KeyDown, KeyDownEvent
        If Not KeyPressEvent Is Nothing Then AddHandler ctl.KeyPress, KeyPressEvent
        If Not KeyUpEvent Is Nothing Then AddHandler ctl.KeyUp, KeyUpEvent
        If Not LeaveEvent Is Nothing Then AddHandler ctl.Leave, LeaveEvent
        If Not LocationChangedEvent Is Nothing Then AddHandler ctl.LocationChanged, LocationChangedEvent
        If Not MarginChangedEvent Is Nothing Then AddHandler ctl.MarginChanged, MarginChangedEvent
        If Not MouseCaptureChangedEvent Is Nothing Then AddHandler ctl.MouseCaptureChanged, MouseCaptureChangedEvent
        If Not MouseClickEvent Is Nothing Then AddHandler ctl.MouseClick, MouseClickEvent
        If Not MouseDoubleClickEvent Is Nothing Then AddHandler ctl.MouseDoubleClick, MouseDoubleClickEvent
        If Not MouseDownEvent Is Nothing Then AddHandler ctl.MouseDown, MouseDownEvent
        If Not MouseEnterEvent Is Nothing Then AddHandler ctl.MouseEnter, MouseEnterEvent
        If Not MouseHoverEvent Is Nothing Then AddHandler ctl.MouseHover, MouseHoverEvent
        If Not MouseLeaveEvent Is Nothing Then AddHandler ctl.MouseLeave, MouseLeaveEvent
        If Not MouseMoveEvent Is Nothing Then AddHandler ctl.MouseMove, MouseMoveEvent
        If Not MouseUpEvent Is Nothing Then AddHandler ctl.MouseUp, MouseUpEvent
        If Not MoveEvent Is Nothing Then AddHandler ctl.Move, MoveEvent
        If Not PaddingChangedEvent Is Nothing Then AddHandler ctl.PaddingChanged, PaddingChangedEvent
        If Not ParentChangedEvent Is Nothing Then AddHandler ctl.ParentChanged, ParentChangedEvent
        If Not RegionChangedEvent Is Nothing Then AddHandler ctl.RegionChanged, RegionChangedEvent
        If Not ResizeEvent Is Nothing Then AddHandler ctl.Resize, ResizeEvent
        If Not RightToLeftChangedEvent Is Nothing Then AddHandler ctl.RightToLeftChanged, RightToLeftChangedEvent
        ' The delegate is read at the moment this runs. A handler added to the array's
        ' SelectedIndexChanged after this control is hooked does not reach the control through
        ' this method.
        If Not SelectedIndexChangedEvent Is Nothing Then AddHandler ctl.SelectedIndexChanged, SelectedIndexChangedEvent
        If Not SizeChangedEvent Is Nothing Then AddHandler ctl.SizeChanged, SizeChangedEvent
        If Not StyleChangedEvent Is Nothing Then AddHandler ctl.StyleChanged, StyleChangedEvent
        If Not SystemColorsChangedEvent Is Nothing Then AddHandler ctl.SystemColorsChanged, SystemColorsChangedEvent
        If Not TabIndexChangedEvent Is Nothing Then AddHandler ctl.TabIndexChanged, TabIndexChangedEvent
        If Not TabStopChangedEvent Is Nothing Then AddHandler ctl.TabStopChanged, TabStopChangedEvent
        If Not ValidatedEvent Is Nothing Then AddHandler ctl.Validated, ValidatedEvent
        ' Validating handlers are attached as the same CancelEventHandler instance, so cancelling
        ' in one shared handler blocks focus leaving only the control that raised it.
        If Not ValidatingEvent Is Nothing Then AddHandler ctl.Validating, ValidatingEvent
        ' Last of the forwarded events. Any new event declared in the region above needs a
        ' matching line here, or its subscribers are never attached to the controls.
        If Not VisibleChangedEvent Is Nothing Then AddHandler ctl.VisibleChanged, VisibleChangedEvent

    End Sub

End Class
