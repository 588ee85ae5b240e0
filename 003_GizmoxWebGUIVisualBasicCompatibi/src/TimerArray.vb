Imports System.ComponentModel


''' <summary>Represents an array of <see cref="Gizmox.WebGUI.Forms.Timer"/> controls.</summary>
<ProvideProperty("Index", GetType(Gizmox.WebGUI.Forms.Timer))> _
Public Class TimerArray
	Inherits BaseControlArray
	Implements IExtenderProvider

	''' <summary>Initializes a new instance of the <see cref="TimerArray"/> class with no container.</summary>
	Public Sub New()
		MyBase.New()
	End Sub
       ''' <summary>Initializes a new instance of the <see cref="TimerArray"/> class with a specific container.</summary>
       ''' <param name="Container">The <see cref="IContainer"/> that contains the <see cref="TimerArray"/>.</param>
       Public Sub New(ByVal Container As IContainer)
           MyBase.New(Container)
       End Sub

       ''' <summary>
       ''' Retrieves a value specifying whether the provider can extend the specified object. 
       ''' </summary>
       ''' <param name="target">The object to test for extendability.</param>
       ''' <returns>true if the object can be extended; otherwise, false.</returns>
       <EditorBrowsable(EditorBrowsableState.Never)> _
       Overloads Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
           ' The Index property is offered only to Timer objects that the base array also
           ' accepts.
           Return TypeOf target Is Gizmox.WebGUI.Forms.Timer AndAlso MyBase.BaseCanExtend(target)
       End Function

	''' <summary>Gets the type of the <see cref="Gizmox.WebGUI.Forms.Timer"/> class.</summary>
	Protected Overrides Function GetControlInstanceType() As Type
		Return GetType(Gizmox.WebGUI.Forms.Timer)
	End Function

	''' <summary>Gets the <see cref="Gizmox.WebGUI.VisualBasic.Compatibility.VB6.TimerArray"/> element with the specified value</summary>
	''' <param name="o">The <see cref="Gizmox.WebGUI.Forms.Timer"/> with the value of the required <see cref="Gizmox.WebGUI.VisualBasic.Compatibility.VB6.TimerArray"/> element.</param>
	Function GetIndex(ByVal o As Gizmox.WebGUI.Forms.Timer) As Integer
		Return MyBase.BaseGetIndex(o)
	End Function

	Public Event Tick As System.EventHandler
	''' <summary>Adds the event handlers for this control's events.</summary>
	''' <param name="o">The <see cref="Gizmox.WebGUI.Forms.Timer"/> to be hooked up.</param>
	Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
		' A non-Timer argument makes this cast throw.
		Dim ctl As Gizmox.WebGUI.Forms.Timer = CType(o, Gizmox.WebGUI.Forms.Timer)
		' TickEvent holds the handlers subscribed to Tick so far. A timer gets only those
		' present when it is hooked up, and it gets none if Tick has no subscribers yet.
		If Not TickEvent Is Nothing Then
			AddHandler ctl.Tick, TickEvent
		End If
	End Sub

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Sub ResetIndex(ByVal o As Gizmox.WebGUI.Forms.Timer)
		MyBase.BaseResetIndex(o)
	End Sub

	''' <summary>
	''' The designer finds GetIndex, SetIndex, ResetIndex and ShouldSerializeIndex by name for
	''' the provided Index property, so renaming any of them breaks that link.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Never)> _
	Shadows Sub SetIndex(ByVal o As Gizmox.WebGUI.Forms.Timer, ByVal Index As Integer)
	' The designer's index is stored too, so ShouldSerializeIndex writes it into the form.
	MyBase.BaseSetIndex(o, Index, False)
	End Sub

	<EditorBrowsable(EditorBrowsableState.Never)> _
	Function ShouldSerializeIndex(ByVal o As Gizmox.WebGUI.Forms.Timer) As Boolean
		Return MyBase.BaseShouldSerializeIndex(o)
	End Function

	''' <summary>Retrieves the <see cref="Gizmox.WebGUI.VisualBasic.Compatibility.VB6.TimerArray"/> element located at the specified index.</summary>
	''' <value>A <see cref="Gizmox.WebGUI.Forms.Timer"/>.</value>
	''' <param name="Index">The index of the <see cref="Gizmox.WebGUI.VisualBasic.Compatibility.VB6.TimerArray"/> element.</param>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As Gizmox.WebGUI.Forms.Timer
		Get
			' An element that is not a Timer makes this cast throw.
			Return CType(MyBase.BaseGetItem(Index), Gizmox.WebGUI.Forms.Timer)
		End Get	
	End Property
   End Class
