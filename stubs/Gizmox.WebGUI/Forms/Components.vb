' Stand-in for Visual WebGUI (Gizmox.WebGUI): the components of Gizmox.WebGUI.Forms.
' BindingSource, Binding, ErrorProvider, ToolTip and Timer are the Windows Forms ones, with the
' members typed with Gizmox types added; Component, ImageList and the dialogs are own classes
' over the Windows Forms ones.
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Resources

Namespace Gizmox.WebGUI.Forms

    ''' <summary>The base of Visual WebGUI's non-visual parts (menu items, panels of a status bar, ...).</summary>
    Public Class Component
        Inherits System.ComponentModel.Component

        Public Property Tag As Object
        ''' <summary>A slot the framework keeps for compatibility layers (Visual WebGUI).</summary>
        Public Property SystemTag As Object

        ''' <summary>
        ''' A control is one of the framework's components: here (the controls being Windows Forms
        ''' ones) it is handed on as a component standing for it, with its tags.
        ''' </summary>
        Public Shared Widening Operator CType(objControl As Control) As Component
            If objControl Is Nothing Then Return Nothing
            Return New ControlComponent(objControl) With {.Tag = objControl.Tag, .SystemTag = objControl.SystemTag}
        End Operator
    End Class

    ''' <summary>The component a control is taken as (Component's conversion).</summary>
    Public Class ControlComponent
        Inherits Component

        Friend Sub New(objControl As Control)
            Control = objControl
        End Sub

        Public ReadOnly Property Control As Control
    End Class

    ''' <summary>
    ''' What is sent to the browser on its own (Visual WebGUI's base of every control): Update
    ''' sends it again. Here the controls implement it, and Update repaints.
    ''' </summary>
    Public Interface RegisteredComponent
        Sub Update()
    End Interface

    ''' <summary>The base of Visual WebGUI's controls and components, as the callers dispose of them.</summary>
    Public Interface ComponentBase
        Inherits IDisposable
    End Interface

    Public Class BindingSource
        Inherits SWF.BindingSource

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Sub New(dataSource As Object, dataMember As String)
            MyBase.New(dataSource, dataMember)
        End Sub

        Private Shared ReadOnly mobjListPosition As Reflection.FieldInfo =
            GetType(SWF.CurrencyManager).GetField("listposition", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        ''' <summary>
        ''' A new list (or none) brings the position within it before the bound controls hear of it:
        ''' Mono's currency manager moves it only afterwards, and a grid showing the list meanwhile
        ''' makes current a row the list no longer has ("list position").
        ''' </summary>
        Protected Overrides Sub OnListChanged(e As System.ComponentModel.ListChangedEventArgs)
            If (e.ListChangedType = System.ComponentModel.ListChangedType.Reset OrElse e.ListChangedType = System.ComponentModel.ListChangedType.PropertyDescriptorChanged) AndAlso
                    CurrencyManager IsNot Nothing AndAlso CurrencyManager.Position >= Count Then
                mobjListPosition.SetValue(CurrencyManager, Count - 1)
            End If
            ' An empty list that gets its first items: Mono's currency manager makes the first row
            ' current while a grid still shows only its new-item row, which would add a blank item.
            mblnFirstItems = e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso
                CurrencyManager IsNot Nothing AndAlso CurrencyManager.Position < 0 AndAlso Count > 0
            Try
                MyBase.OnListChanged(e)
            Finally
                mblnFirstItems = False
            End Try
        End Sub
        Private mblnFirstItems As Boolean

        ''' <summary>
        ''' The new item becomes the current one (an entry adds a line and types its values into the
        ''' current line); none is added while an empty list gets its first items (OnListChanged).
        ''' </summary>
        Public Overrides Function AddNew() As Object
            If mblnFirstItems Then Return Nothing
            Dim objItem As Object = MyBase.AddNew()
            Dim intIndex As Integer = List.IndexOf(objItem)
            If intIndex >= 0 Then Position = intIndex
            Return objItem
        End Function
    End Class

    Public Class Binding
        Inherits SWF.Binding

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            MyBase.New(propertyName, dataSource, dataMember)
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean)
            MyBase.New(propertyName, dataSource, dataMember, formattingEnabled)
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, dataSourceUpdateMode As DataSourceUpdateMode)
            MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, CType(dataSourceUpdateMode, SWF.DataSourceUpdateMode))
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, dataSourceUpdateMode As DataSourceUpdateMode, nullValue As Object)
            MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, CType(dataSourceUpdateMode, SWF.DataSourceUpdateMode), nullValue)
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, dataSourceUpdateMode As DataSourceUpdateMode, nullValue As Object, formatString As String)
            MyBase.New(propertyName, dataSource, dataMember, formattingEnabled, CType(dataSourceUpdateMode, SWF.DataSourceUpdateMode), nullValue, formatString)
        End Sub

        Public Shadows Property DataSourceUpdateMode As DataSourceUpdateMode
            Get
                Return CType(MyBase.DataSourceUpdateMode, DataSourceUpdateMode)
            End Get
            Set(value As DataSourceUpdateMode)
                MyBase.DataSourceUpdateMode = CType(value, SWF.DataSourceUpdateMode)
            End Set
        End Property

        Public Shadows ReadOnly Property Control As Control
            Get
                Return TryCast(MyBase.Control, Control)
            End Get
        End Property

        ''' <summary>A check box's CheckState shows a Boolean field, checked for True, as the framework's binding does.</summary>
        Protected Overrides Sub OnFormat(cevent As SWF.ConvertEventArgs)
            If cevent.DesiredType Is GetType(CheckState) AndAlso TypeOf cevent.Value Is Boolean Then
                cevent.Value = If(CBool(cevent.Value), CheckState.Checked, CheckState.Unchecked)
            End If
            MyBase.OnFormat(cevent)
        End Sub

        ''' <summary>
        ''' A value about to be written to an editable object opens the object's edit first, as the
        ''' framework's binding does, so that the object can undo it (CancelEdit).
        ''' </summary>
        Protected Overrides Sub OnParse(cevent As SWF.ConvertEventArgs)
            If cevent.DesiredType Is GetType(Boolean) AndAlso TypeOf cevent.Value Is CheckState Then
                cevent.Value = (CType(cevent.Value, CheckState) <> CheckState.Unchecked)
            End If
            Dim objItem = TryCast(If(BindingManagerBase Is Nothing OrElse BindingManagerBase.Count = 0, Nothing, BindingManagerBase.Current), ComponentModel.IEditableObject)
            If objItem IsNot Nothing Then objItem.BeginEdit()
            MyBase.OnParse(cevent)
        End Sub
    End Class

    ''' <summary>A control's data bindings, kept in its Windows Forms binding collection.</summary>
    Public Class ControlBindingsCollection
        Inherits BaseCollection
        Private ReadOnly mobjOwner As Control
        Private ReadOnly mobjNative As SWF.ControlBindingsCollection

        Friend Sub New(owner As Control, objNative As SWF.ControlBindingsCollection)
            mobjOwner = owner
            mobjNative = objNative
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mobjNative.Cast(Of Binding)().ToList()
        End Function

        Public ReadOnly Property Control As Control
            Get
                Return mobjOwner
            End Get
        End Property

        Public Sub Add(binding As Binding)
            mobjNative.Add(binding)
        End Sub

        Public Function Add(propertyName As String, dataSource As Object, dataMember As String) As Binding
            Return AddBinding(New Binding(propertyName, dataSource, dataMember))
        End Function

        Public Function Add(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean) As Binding
            Return AddBinding(New Binding(propertyName, dataSource, dataMember, formattingEnabled))
        End Function

        Public Function Add(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, updateMode As DataSourceUpdateMode) As Binding
            Return AddBinding(New Binding(propertyName, dataSource, dataMember, formattingEnabled, updateMode))
        End Function

        Public Function Add(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, updateMode As DataSourceUpdateMode, nullValue As Object) As Binding
            Return AddBinding(New Binding(propertyName, dataSource, dataMember, formattingEnabled, updateMode, nullValue))
        End Function

        Public Function Add(propertyName As String, dataSource As Object, dataMember As String, formattingEnabled As Boolean, updateMode As DataSourceUpdateMode, nullValue As Object, formatString As String) As Binding
            Return AddBinding(New Binding(propertyName, dataSource, dataMember, formattingEnabled, updateMode, nullValue, formatString))
        End Function

        Private Function AddBinding(objBinding As Binding) As Binding
            mobjNative.Add(objBinding)
            Return objBinding
        End Function

        Public Sub Remove(binding As Binding)
            mobjNative.Remove(binding)
        End Sub

        Public Sub RemoveAt(index As Integer)
            mobjNative.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mobjNative.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Binding
            Get
                Return DirectCast(mobjNative(index), Binding)
            End Get
        End Property

        Default Public ReadOnly Property Item(propertyName As String) As Binding
            Get
                Return DirectCast(mobjNative(propertyName), Binding)
            End Get
        End Property
    End Class

    Public Class ErrorProvider
        Inherits SWF.ErrorProvider
        Private mobjContainerControl As ContainerControl

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Sub New(parentControl As ContainerControl)
            ContainerControl = parentControl
        End Sub

        ''' <summary>The container whose binding context gives the errors of a bound data source.</summary>
        Public Shadows Property ContainerControl As ContainerControl
            Get
                Return mobjContainerControl
            End Get
            Set(value As ContainerControl)
                mobjContainerControl = value
                MyBase.ContainerControl = If(value Is Nothing, Nothing, value.NativeContainer)
            End Set
        End Property

        Public Shadows Property BlinkStyle As ErrorBlinkStyle
            Get
                Return CType(MyBase.BlinkStyle, ErrorBlinkStyle)
            End Get
            Set(value As ErrorBlinkStyle)
                MyBase.BlinkStyle = CType(value, SWF.ErrorBlinkStyle)
            End Set
        End Property

        Public Overloads Sub SetIconAlignment(control As Control, value As ErrorIconAlignment)
            MyBase.SetIconAlignment(control, CType(value, SWF.ErrorIconAlignment))
        End Sub
    End Class

    Public Class ToolTip
        Inherits SWF.ToolTip

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>Gives a control its tip, and the native control it wraps too (which the mouse is over).</summary>
        Public Shadows Sub SetToolTip(control As SWF.Control, caption As String)
            MyBase.SetToolTip(control, caption)
            Dim objGizmox = TryCast(control, Control)
            If objGizmox IsNot Nothing AndAlso objGizmox.Native IsNot Nothing Then MyBase.SetToolTip(objGizmox.Native, caption)
        End Sub
    End Class

    Public Class Timer
        Inherits SWF.Timer

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    ''' <summary>A list of images, each given as a resource handle.</summary>
    Public Class ImageList
        Inherits Component
        Private ReadOnly mobjNative As New SWF.ImageList()
        Private ReadOnly mobjImages As ImageCollection

        Public Sub New()
            mobjImages = New ImageCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Friend ReadOnly Property Native As SWF.ImageList
            Get
                Return mobjNative
            End Get
        End Property

        Public ReadOnly Property Images As ImageCollection
            Get
                Return mobjImages
            End Get
        End Property

        Public Property ImageSize As Size
            Get
                Return mobjNative.ImageSize
            End Get
            Set(value As Size)
                mobjNative.ImageSize = value
            End Set
        End Property

        Public Class ImageCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As ImageList
            Private ReadOnly mobjHandles As New List(Of ResourceHandle)

            Friend Sub New(owner As ImageList)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjHandles
            End Function

            Public Sub Add(value As ResourceHandle)
                Add(value.ToString(), value)
            End Sub

            Public Sub Add(key As String, value As ResourceHandle)
                mobjHandles.Add(value)
                mobjOwner.Native.Images.Add(key, value.ToImage())
            End Sub

            Public Sub SetKeyName(index As Integer, name As String)
                mobjOwner.Native.Images.SetKeyName(index, name)
            End Sub

            Public Sub Clear()
                mobjHandles.Clear()
                mobjOwner.Native.Images.Clear()
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As ResourceHandle
                Get
                    Return mobjHandles(index)
                End Get
            End Property
        End Class
    End Class

End Namespace
