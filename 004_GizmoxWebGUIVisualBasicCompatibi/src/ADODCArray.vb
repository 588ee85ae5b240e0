' Groups several ADODC data controls into one indexed collection, in the style of a VB6 control
' array, and lets them share one set of event handlers. As an extender provider it adds an Index
' property to each ADODC in the same container. The get, set, reset and serialization accessors
' for that property all forward to the base control array. The array declares its own copy of each
' ADODC event, and HookUpControlEvents copies whatever handlers are attached to those events onto
' a given control, so each control wired this way raises the array's handlers.
Imports System.ComponentModel
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6
Imports Gizmox.WebGUI.Forms


''' <summary>
''' ComVisible(False) keeps the class out of COM type libraries. ProvideProperty tells the designer
''' to show an Index property on ADODC components, served by the GetIndex and SetIndex accessors
''' below.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
<ProvideProperty("Index",GetType(ADODC))> _
Public Class ADODCArray
    Inherits BaseControlArray
    Implements IExtenderProvider


#Region "IExtenderProvider Interface"

    ''' <summary>
    ''' Hidden from IntelliSense because the designer is what calls it. It returns True only when
    ''' the target is an ADODC and the base class also accepts it, so other control types never get
    ''' an Index property from this array.
    ''' </summary>
    <EditorBrowsable (EditorBrowsableState.Never)> _
    Function CanExtend(target As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return ( TypeOf target is ADODC ) AndAlso BaseCanExtend(target)
    End Function

#End Region

#Region "Private Interface"

    ''' <summary>
    ''' Tells the base class the element type of this array; Item and HookUpControlEvents cast
    ''' elements to this same type with DirectCast.
    ''' </summary>
    Protected Overrides Function GetControlInstanceType() As System.Type
        Return GetType(ADODC)
    End Function

#End Region

#Region "Public Interface"

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Used when the array is created with a component container; the container is passed unchanged
    ''' to the base constructor.
    ''' </summary>
    Public Sub New(Container As IContainer)
        MyBase.New(Container)
    End Sub

    ''' <summary>
    ''' Getter of the extended Index property, found by the Get&lt;Property&gt; naming convention
    ''' that ProvideProperty relies on. The position is looked up by the base class, so what an
    ''' unregistered control returns depends on BaseGetIndex.
    ''' </summary>
    Public Function GetIndex(o As ADODC) As Int32
        Return BaseGetIndex(o)
    End Function

    ''' <summary>
    ''' Reset&lt;Property&gt; accessor used by the designer's Reset command; the base class decides
    ''' what the index goes back to.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ResetIndex(o As ADODC)
        BaseResetIndex(o)
    End Sub

    ''' <summary>
    ''' Set&lt;Property&gt; accessor; this path always passes False as the third argument to
    ''' BaseSetIndex.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub SetIndex(o As ADODC, Index As Int32)
        BaseSetIndex(o, Index, False)
    End Sub

    ''' <summary>
    ''' ShouldSerialize&lt;Property&gt; accessor; when it returns False, the designer leaves the
    ''' SetIndex call out of generated code.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Function ShouldSerializeIndex(o As ADODC) As Boolean
        Return BaseShouldSerializeIndex(o)
    End Function

    ''' <summary>
    ''' Shadows the base indexer so callers get an ADODC without casting. The Int16 parameter limits
    ''' indexes to -32768 through 32767.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(Index As Int16) As ADODC
        Get
            ' DirectCast throws InvalidCastException if the stored element is not an ADODC; a
            ' Nothing element comes back as Nothing.
            Return DirectCast(MyBase.BaseGetItem(Index),ADODC)
        End Get
    End Property

    ''' <summary>
    ''' Each array-level event is backed by a hidden field named after the event with an Event
    ''' suffix. That field holds the combined handlers, or Nothing when no one has subscribed.
    ''' Delegates are immutable, so the control gets only the handlers present at the time of the
    ''' call. Handlers added to the array later are not forwarded to controls already hooked, and
    ''' calling this twice for one control attaches the same handlers twice.
    ''' </summary>
    Protected Overrides Sub HookUpControlEvents(o As Object)
        ' Throws InvalidCastException for anything other than an ADODC, before any handler is
        ' attached.
        Dim ctl As ADODC = DirectCast(o, ADODC)
        ' Events with no subscribers are skipped, so a control only receives handlers for events
        ' that users of the array subscribed to.
        If (Not (BackColorChangedEvent) Is Nothing) Then
            AddHandler ctl.BackColorChanged, BackColorChangedEvent
        End If
        If (Not (BackgroundImageChangedEvent) Is Nothing) Then
            AddHandler ctl.BackgroundImageChanged, BackgroundImageChangedEvent
        End If
        If (Not (BindingContextChangedEvent) Is Nothing) Then
            AddHandler ctl.BindingContextChanged, BindingContextChangedEvent
        End If
        If (Not (CausesValidationChangedEvent) Is Nothing) Then
            AddHandler ctl.CausesValidationChanged, CausesValidationChangedEvent
        End If
        If (Not (ClickEvent) Is Nothing) Then
            AddHandler ctl.Click, ClickEvent
        End If
        If (Not (ContextMenuChangedEvent) Is Nothing) Then
            AddHandler ctl.ContextMenuChanged, ContextMenuChangedEvent
        End If
        ' The array event is named CtlLoad but is forwarded to the control's Load event, so Load
        ' handlers must be attached to CtlLoad on the array.
        If (Not (CtlLoadEvent) Is Nothing) Then
            AddHandler ctl.Load, CtlLoadEvent
        End If
        If (Not (CursorChangedEvent) Is Nothing) Then
            AddHandler ctl.CursorChanged, CursorChangedEvent
        End If
        If (Not (DockChangedEvent) Is Nothing) Then
            AddHandler ctl.DockChanged, DockChangedEvent
        End If
        If (Not (DoubleClickEvent) Is Nothing) Then
            AddHandler ctl.DoubleClick, DoubleClickEvent
        End If
        If (Not (DragDropEvent) Is Nothing) Then
            AddHandler ctl.DragDrop, DragDropEvent
        End If
        If (Not (DragEnterEvent) Is Nothing) Then
            AddHandler ctl.DragEnter, DragEnterEvent
        End If
        If (Not (DragLeaveEvent) Is Nothing) Then
            AddHandler ctl.DragLeave, DragLeaveEvent
        End If
        If (Not (DragOverEvent) Is Nothing) Then
            AddHandler ctl.DragOver, DragOverEvent
        End If
        If (Not (EnabledChangedEvent) Is Nothing) Then
            AddHandler ctl.EnabledChanged, EnabledChangedEvent
        End If
        ' The recordset events from here on use ADODC's own delegate types, so array handlers need
        ' the same signatures as handlers on a single ADODC.
        If (Not (EndOfRecordsetEvent) Is Nothing) Then
            AddHandler ctl.EndOfRecordset, EndOfRecordsetEvent
        End If
        If (Not (EnterEvent) Is Nothing) Then
            AddHandler ctl.Enter, EnterEvent
        End If
        ' Error is a Visual Basic keyword, so the array event is declared as [Error], yet its
        ' backing field is still named ErrorEvent.
        If (Not (ErrorEvent) Is Nothing) Then
            AddHandler ctl.Error, ErrorEvent
        End If
        If (Not (FetchCompleteEvent) Is Nothing) Then
            AddHandler ctl.FetchComplete, FetchCompleteEvent
        End If
        If (Not (FetchProgressEvent) Is Nothing) Then
            AddHandler ctl.FetchProgress, FetchProgressEvent
        End If
        If (Not (FieldChangeCompleteEvent) Is Nothing) Then
            AddHandler ctl.FieldChangeComplete, FieldChangeCompleteEvent
        End If
        If (Not (FontChangedEvent) Is Nothing) Then
            AddHandler ctl.FontChanged, FontChangedEvent
        End If
        If (Not (ForeColorChangedEvent) Is Nothing) Then
            AddHandler ctl.ForeColorChanged, ForeColorChangedEvent
        End If
        If (Not (HelpRequestedEvent) Is Nothing) Then
            AddHandler ctl.HelpRequested, HelpRequestedEvent
        End If
        If (Not (ImeModeChangedEvent) Is Nothing) Then
            AddHandler ctl.ImeModeChanged, ImeModeChangedEvent
        End If
        If (Not (KeyDownEvent) Is Nothing) Then
            AddHandler ctl.KeyDown, KeyDownEvent
        End If
        If (Not (KeyPressEvent) Is Nothing) Then
            AddHandler ctl.KeyPress, KeyPressEvent
        End If
        If (Not (KeyUpEvent) Is Nothing) Then
            AddHandler ctl.KeyUp, KeyUpEvent
        End If
        If (Not (LeaveEvent) Is Nothing) Then
            AddHandler ctl.Leave, LeaveEvent
        End If
        If (Not (LocationChangedEvent) Is Nothing) Then
            AddHandler ctl.LocationChanged, LocationChangedEvent
        End If
        If (Not (MouseDownEvent) Is Nothing) Then
            AddHandler ctl.MouseDown, MouseDownEvent
        End If
        If (Not (MouseEnterEvent) Is Nothing) Then
            AddHandler ctl.MouseEnter, MouseEnterEvent
        End If
        If (Not (MouseHoverEvent) Is Nothing) Then
            AddHandler ctl.MouseHover, MouseHoverEvent
        End If
        If (Not (MouseLeaveEvent) Is Nothing) Then
            AddHandler ctl.MouseLeave, MouseLeaveEvent
        End If
        If (Not (MouseMoveEvent) Is Nothing) Then
            AddHandler ctl.MouseMove, MouseMoveEvent
        End If
        If (Not (MouseUpEvent) Is Nothing) Then
            AddHandler ctl.MouseUp, MouseUpEvent
        End If
        If (Not (MoveEvent) Is Nothing) Then
            AddHandler ctl.Move, MoveEvent
        End If
        If (Not (MoveCompleteEvent) Is Nothing) Then
            AddHandler ctl.MoveComplete, MoveCompleteEvent
        End If
        If (Not (ParentChangedEvent) Is Nothing) Then
            AddHandler ctl.ParentChanged, ParentChangedEvent
        End If
        If (Not (RecordChangeCompleteEvent) Is Nothing) Then
            AddHandler ctl.RecordChangeComplete, RecordChangeCompleteEvent
        End If
        If (Not (RecordsetChangeCompleteEvent) Is Nothing) Then
            AddHandler ctl.RecordsetChangeComplete, RecordsetChangeCompleteEvent
        End If
        If (Not (ResizeEvent) Is Nothing) Then
            AddHandler ctl.Resize, ResizeEvent
        End If
        If (Not (RightToLeftChangedEvent) Is Nothing) Then
            AddHandler ctl.RightToLeftChanged, RightToLeftChangedEvent
        End If
        If (Not (SizeChangedEvent) Is Nothing) Then
            AddHandler ctl.SizeChanged, SizeChangedEvent
        End If
        If (Not (StyleChangedEvent) Is Nothing) Then
            AddHandler ctl.StyleChanged, StyleChangedEvent
        End If
        If (Not (SystemColorsChangedEvent) Is Nothing) Then
            AddHandler ctl.SystemColorsChanged, SystemColorsChangedEvent
        End If
        If (Not (TabIndexChangedEvent) Is Nothing) Then
            AddHandler ctl.TabIndexChanged, TabIndexChangedEvent
        End If
        If (Not (TabStopChangedEvent) Is Nothing) Then
            AddHandler ctl.TabStopChanged, TabStopChangedEvent
        End If
        If (Not (ValidatedEvent) Is Nothing) Then
            AddHandler ctl.Validated, ValidatedEvent
        End If
        If (Not (ValidatingEvent) Is Nothing) Then
            AddHandler ctl.Validating, ValidatingEvent
        End If
        If (Not (VisibleChangedEvent) Is Nothing) Then
            AddHandler ctl.VisibleChanged, VisibleChangedEvent
        End If
        If (Not (WillChangeFieldEvent) Is Nothing) Then
            AddHandler ctl.WillChangeField, WillChangeFieldEvent
        End If
        If (Not (WillChangeRecordEvent) Is Nothing) Then
            AddHandler ctl.WillChangeRecord, WillChangeRecordEvent
        End If
        If (Not (WillChangeRecordsetEvent) Is Nothing) Then
            AddHandler ctl.WillChangeRecordset, WillChangeRecordsetEvent
        End If
        If (Not (WillMoveEvent) Is Nothing) Then
            AddHandler ctl.WillMove, WillMoveEvent
        End If
    End Sub

#End Region

#Region "Events"


    ''' <summary>
    ''' Each event in this region mirrors one ADODC event with the same delegate type and acts as a
    ''' store of handlers. This class never raises these events with RaiseEvent; subscribers are
    ''' reached through the controls that HookUpControlEvents wires up.
    ''' </summary>
    Public Event BackColorChanged As EventHandler

    Public Event BackgroundImageChanged As EventHandler

    Public Event BindingContextChanged As EventHandler

    Public Event CausesValidationChanged As EventHandler

    Public Event Click As EventHandler

    Public Event ContextMenuChanged As EventHandler

    Public Event CtlLoad As EventHandler

    Public Event CursorChanged As EventHandler

    Public Event DockChanged As EventHandler

    Public Event DoubleClick As EventHandler

    ''' <summary>
    ''' DragDrop, DragEnter and DragOver take DragEventHandler while DragLeave uses a plain
    ''' EventHandler; each type must fit the control's matching event for AddHandler in
    ''' HookUpControlEvents to compile.
    ''' </summary>
    Public Event DragDrop As DragEventHandler

    Public Event DragEnter As DragEventHandler

    Public Event DragLeave As EventHandler

    Public Event DragOver As DragEventHandler

    Public Event EnabledChanged As EventHandler

    ''' <summary>
    '''  Occurs when the last record for the specified recordset object has been viewed.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event EndOfRecordset As ADODC.EndOfRecordsetDelegate

    Public Event Enter As EventHandler

    ''' <summary>
    ''' Uses ADODC's own ErrorDelegate, so a handler needs the same signature as an Error handler on
    ''' a single ADODC.
    ''' </summary>
    Public Event [Error] As ADODC.ErrorDelegate

    ''' <summary>
    ''' Occurs when the Recordset object, used to populate the control, has been fully populated.
    ''' </summary>
    <CLSCompliant(False)> _
    public Event FetchComplete As ADODC.FetchCompleteDelegate

    ''' <summary>
    ''' Occurs when the ADODC updates the shared data due to an Asynchronous Data fetching operation, 
    ''' and is a mechanism by which an application can show the progress.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event FetchProgress As ADODC.FetchProgressDelegate

    ''' <summary>
    ''' Occurs after one or more Fields objects have changed.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event FieldChangeComplete As ADODC.FieldChangeCompleteDelegate

    Public Event FontChanged As EventHandler

    Public Event ForeColorChanged As EventHandler

    ''' <summary>
    ''' HelpRequested, the key events and the mouse events use the handler types imported from
    ''' Gizmox.WebGUI.Forms, so handlers written for a single control fit here unchanged.
    ''' </summary>
    Public Event HelpRequested As HelpEventHandler

    Public Event ImeModeChanged As EventHandler

    Public Event KeyDown As KeyEventHandler

    Public Event KeyPress As KeyPressEventHandler

    Public Event KeyUp As KeyEventHandler

    Public Event Leave As EventHandler

    Public Event LocationChanged As EventHandler

    Public Event MouseDown As MouseEventHandler

    Public Event MouseEnter As EventHandler

    Public Event MouseHover As EventHandler

    Public Event MouseLeave As EventHandler

    Public Event MouseMove As MouseEventHandler

    Public Event MouseUp As MouseEventHandler

    Public Event Move As EventHandler

    ''' <summary>
    ''' Occurs after the current Recordset object position changes.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event MoveComplete As ADODC.MoveCompleteDelegate

    Public Event ParentChanged As EventHandler

    ''' <summary>
    ''' Occurs after one or more records are changed.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event RecordChangeComplete As ADODC.RecordChangeCompleteDelegate

    ''' <summary>
    ''' Occurs after the Recordset object has changed.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event RecordsetChangeComplete As ADODC.RecordsetChangeCompleteDelegate

    Public Event Resize As EventHandler

    Public Event RightToLeftChanged As EventHandler

    Public Event SizeChanged As EventHandler

    Public Event StyleChanged As EventHandler

    Public Event SystemColorsChanged As EventHandler

    Public Event TabIndexChanged As EventHandler

    Public Event TabStopChanged As EventHandler

    Public Event Validated As EventHandler

    ''' <summary>
    ''' Validating is the only event in this region declared with CancelEventHandler from
    ''' System.ComponentModel.
    ''' </summary>
    Public Event Validating As CancelEventHandler

    ''' <summary>
    ''' The four Will events below are wired at the end of HookUpControlEvents, in the same order as
    ''' they are declared here.
    ''' </summary>
    Public Event VisibleChanged As EventHandler

    ''' <summary>
    ''' Occurs before one or more Field objects change.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event WillChangeField As ADODC.WillChangeFieldDelegate

    ''' <summary>
    ''' Occurs before one or more records change.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event WillChangeRecord As ADODC.WillChangeRecordDelegate

    ''' <summary>
    ''' Occurs before a Recordset  operation that changes the Recordset object.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Event WillChangeRecordset As ADODC.WillChangeRecordsetDelegate

     ''' <summary>
     ''' Occurs before the current position in the Recordset object changes.
     ''' </summary>
    <CLSCompliant(False)> _
    Public Event WillMove As ADODC.WillMoveDelegate


#End Region

End Class
