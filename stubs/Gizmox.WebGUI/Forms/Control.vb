' Stand-in for Visual WebGUI (Gizmox.WebGUI): Gizmox.WebGUI.Forms.Control, the root of the
' stand-in's own control hierarchy. It is a Windows Forms control, so that Windows Forms does
' the layout, painting, focus, validation and data binding. A leaf control wraps one native
' Windows Forms control, docked to fill it; a container places its Gizmox children on a native
' host (a panel, a group box, ...). Members typed with Windows Forms types are shadowed by
' members typed with the Gizmox ones (Controls, Parent, Dock, the key and mouse events, ...).
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Hosting

Namespace Gizmox.WebGUI.Forms

    Partial Public Class Control
        Inherits SWF.Control
        Implements IMenuClickTarget, RegisteredComponent, ComponentBase

        Private mobjNative As SWF.Control
        Private mblnNativeIsLeaf As Boolean
        Private mobjControls As ControlCollection
        Private mobjDataBindings As ControlBindingsCollection
        Private mobjContextMenu As ContextMenu
        Private mobjCursor As Cursor
        Private mobjBackgroundImage As ResourceHandle
        Private menmBorderStyle As BorderStyle = BorderStyle.None

        Public Shadows Event KeyDown As KeyEventHandler
        Public Shadows Event KeyUp As KeyEventHandler
        Public Shadows Event KeyPress As KeyPressEventHandler
        Public Shadows Event MouseClick As MouseEventHandler
        Public Shadows Event MouseDoubleClick As MouseEventHandler
        Public Shadows Event MouseDown As MouseEventHandler
        Public Shadows Event MouseUp As MouseEventHandler
        Public Shadows Event MouseMove As MouseEventHandler
        Public Shadows Event DragDrop As DragEventHandler
        Public Shadows Event DragEnter As DragEventHandler
        Public Shadows Event DragOver As DragEventHandler
        Public Shadows Event HelpRequested As HelpEventHandler
        Public Shadows Event ControlAdded As ControlEventHandler
        Public Shadows Event ControlRemoved As ControlEventHandler
        ''' <summary>Visual WebGUI sends text changes in batches; here they come with TextChanged.</summary>
        Public Event TextChangedQueued As EventHandler
        ''' <summary>A click on an item of the control's context menu (Visual WebGUI).</summary>
        Public Event MenuClick As MenuEventHandler

        Private Shared mlngLastID As Long

        Public Sub New()
            ID = Threading.Interlocked.Increment(mlngLastID)
            SetStyle(SWF.ControlStyles.SupportsTransparentBackColor, True)
            ' A control never disposed (a screen whose constructor failed) is let go as it is: Windows
            ' Forms would run Dispose from the finalizer, where the designers' Dispose disposes the
            ' children and lays them out away from the window's thread.
            GC.SuppressFinalize(Me)
        End Sub

        ''' <summary>The number the browser knows the control by (Visual WebGUI).</summary>
        Public ReadOnly Property ID As Long

        ''' <summary>Switches for Windows Forms compatible behaviour (Visual WebGUI); the desktop behaves so anyway.</summary>
        Public ReadOnly Property WinFormsCompatibility As New WinFormsCompatibility()

#Region " The native control underneath "

        ''' <summary>The wrapped native control of a leaf, or the native host of a container's children.</summary>
        Friend ReadOnly Property Native As SWF.Control
            Get
                Return mobjNative
            End Get
        End Property

        ''' <summary>
        ''' Docks a native control into this one and routes its input events here. A leaf (isLeaf)
        ''' hands its text, colours, focus and border to it; a host only receives the children.
        ''' </summary>
        Friend Sub SetNative(objNative As SWF.Control, isLeaf As Boolean)
            mobjNative = objNative
            mblnNativeIsLeaf = isLeaf
            MyBase.Size = objNative.Size
            objNative.Dock = SWF.DockStyle.Fill
            MyBase.Controls.Add(objNative)
            SetStyle(SWF.ControlStyles.Selectable, False)
            AddHandler objNative.Click, Sub(s, e) OnClick(e)
            AddHandler objNative.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler objNative.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler objNative.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(e)
            AddHandler objNative.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler objNative.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler objNative.MouseMove, Sub(s, e) OnMouseMove(e)
            AddHandler objNative.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler objNative.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler objNative.DragOver, Sub(s, e) OnDragOver(e)
            If isLeaf Then
                AddHandler objNative.KeyDown, Sub(s, e) OnKeyDown(e)
                AddHandler objNative.KeyUp, Sub(s, e) OnKeyUp(e)
                AddHandler objNative.KeyPress, Sub(s, e) OnKeyPress(e)
                AddHandler objNative.TextChanged, Sub(s, e) OnTextChanged(e)
                AddHandler objNative.GotFocus, Sub(s, e) OnGotFocus(e)
                AddHandler objNative.LostFocus, Sub(s, e) OnLostFocus(e)
                AddHandler objNative.HelpRequested, Sub(s, e) OnHelpRequested(e)
            End If
        End Sub

        ''' <summary>Adds a native part docked at an edge beside the native host (a header strip).</summary>
        Friend Sub AddStrip(objStrip As SWF.Control)
            MyBase.Controls.Add(objStrip)
            MyBase.Controls.SetChildIndex(mobjNative, 0)
        End Sub

        ''' <summary>Where the Gizmox children are placed: the native host, or this control itself.</summary>
        Friend ReadOnly Property ChildHost As SWF.Control
            Get
                If mobjNative IsNot Nothing AndAlso Not mblnNativeIsLeaf Then Return mobjNative
                Return Me
            End Get
        End Property

        Private ReadOnly Property Leaf As SWF.Control
            Get
                Return If(mblnNativeIsLeaf, mobjNative, Nothing)
            End Get
        End Property

        ''' <summary>The Gizmox control that a native control belongs to (itself, or its nearest Gizmox ancestor).</summary>
        Friend Shared Function FromNative(objControl As SWF.Control) As Control
            Do While objControl IsNot Nothing AndAlso Not TypeOf objControl Is Control
                objControl = objControl.Parent
            Loop
            Return DirectCast(objControl, Control)
        End Function

        ''' <summary>Sets a property of the wrapped native control by name, where it has one.</summary>
        Friend Sub SetNativeProperty(strName As String, objValue As Object)
            If Leaf Is Nothing Then Return
            Dim objProperty = Leaf.GetType().GetProperty(strName)
            If objProperty IsNot Nothing AndAlso objProperty.CanWrite Then
                objProperty.SetValue(Leaf, If(objValue Is Nothing, Nothing, [Enum].ToObject(objProperty.PropertyType, objValue)))
            End If
        End Sub

#End Region

#Region " Children and parent "

        Public Shadows ReadOnly Property Controls As ControlCollection
            Get
                If mobjControls Is Nothing Then mobjControls = New ControlCollection(Me)
                Return mobjControls
            End Get
        End Property

        ''' <summary>The Gizmox children in their native order.</summary>
        Friend Overridable Function GetChildren() As List(Of Control)
            Dim colChildren As New List(Of Control)
            For Each objChild As SWF.Control In ChildHost.Controls
                Dim objGizmox = TryCast(objChild, Control)
                If objGizmox IsNot Nothing Then colChildren.Add(objGizmox)
            Next
            Return colChildren
        End Function

        Friend Overridable Sub AddChild(objChild As Control)
            ChildHost.Controls.Add(objChild)
        End Sub

        Friend Overridable Sub RemoveChild(objChild As Control)
            ChildHost.Controls.Remove(objChild)
        End Sub

        Friend Overridable Sub SetChildIndex(objChild As Control, intIndex As Integer)
            ChildHost.Controls.SetChildIndex(objChild, intIndex)
        End Sub

        Public Shadows Property Parent As Control
            Get
                Return FromNative(MyBase.Parent)
            End Get
            Set(value As Control)
                If value Is Nothing Then
                    Dim objParent = Parent
                    If objParent IsNot Nothing Then objParent.Controls.Remove(Me) Else MyBase.Parent = Nothing
                Else
                    value.Controls.Add(Me)
                End If
            End Set
        End Property

        ''' <summary>The form the control is on (Visual WebGUI); Nothing while it is on none.</summary>
        Public ReadOnly Property Form As Form
            Get
                Return FindForm()
            End Get
        End Property

        Public Shadows Function FindForm() As Form
            Dim objControl As Control = Me
            Do While objControl IsNot Nothing AndAlso Not TypeOf objControl Is Form
                objControl = objControl.Parent
            Loop
            Return DirectCast(objControl, Form)
        End Function

        Protected Friend Overridable Overloads Sub OnControlAdded(e As ControlEventArgs)
            RaiseEvent ControlAdded(Me, e)
        End Sub

        Protected Friend Overridable Overloads Sub OnControlRemoved(e As ControlEventArgs)
            RaiseEvent ControlRemoved(Me, e)
        End Sub

        Public Shadows Sub SuspendLayout()
            MyBase.SuspendLayout()
            If ChildHost IsNot Me Then ChildHost.SuspendLayout()
        End Sub

        Public Shadows Sub ResumeLayout()
            ResumeLayout(True)
        End Sub

        Public Shadows Sub ResumeLayout(performLayout As Boolean)
            If ChildHost IsNot Me Then ChildHost.ResumeLayout(performLayout)
            MyBase.ResumeLayout(performLayout)
        End Sub

#End Region

#Region " Layout and look, typed with the Gizmox types "

        Public Shadows Property Dock As DockStyle
            Get
                Return CType(MyBase.Dock, DockStyle)
            End Get
            Set(value As DockStyle)
                MyBase.Dock = CType(value, SWF.DockStyle)
            End Set
        End Property

        Public Shadows Property Anchor As AnchorStyles
            Get
                Return CType(MyBase.Anchor, AnchorStyles)
            End Get
            Set(value As AnchorStyles)
                MyBase.Anchor = CType(value, SWF.AnchorStyles)
            End Set
        End Property

        ''' <summary>The padding of the area where the children lie (the native host's, for a container).</summary>
        Public Shadows Property Padding As Padding
            Get
                Return ChildHost.Padding
            End Get
            Set(value As Padding)
                If ChildHost IsNot Me Then ChildHost.Padding = value
                MyBase.Padding = value
            End Set
        End Property

        Public Shadows Property Margin As Padding
            Get
                Return MyBase.Margin
            End Get
            Set(value As Padding)
                MyBase.Margin = value
            End Set
        End Property

        Public Shadows Property RightToLeft As RightToLeft
            Get
                Return CType(MyBase.RightToLeft, RightToLeft)
            End Get
            Set(value As RightToLeft)
                MyBase.RightToLeft = CType(value, SWF.RightToLeft)
            End Set
        End Property

        Public Shadows Property Cursor As Cursor
            Get
                Return If(mobjCursor, Cursors.Default)
            End Get
            Set(value As Cursor)
                mobjCursor = value
                MyBase.Cursor = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Shadows Property ContextMenu As ContextMenu
            Get
                Return mobjContextMenu
            End Get
            Set(value As ContextMenu)
                mobjContextMenu = value
                Dim objNativeMenu = If(value Is Nothing, Nothing, DirectCast(value.NativeMenu, SWF.ContextMenu))
                MyBase.ContextMenu = objNativeMenu
                If Leaf IsNot Nothing Then Leaf.ContextMenu = objNativeMenu
            End Set
        End Property

        Public Shadows Property BackgroundImage As ResourceHandle
            Get
                Return mobjBackgroundImage
            End Get
            Set(value As ResourceHandle)
                mobjBackgroundImage = value
                MyBase.BackgroundImage = If(value Is Nothing, Nothing, value.ToImage())
            End Set
        End Property

        Public Shadows Property BackgroundImageLayout As ImageLayout
            Get
                Return CType(MyBase.BackgroundImageLayout, ImageLayout)
            End Get
            Set(value As ImageLayout)
                MyBase.BackgroundImageLayout = CType(value, SWF.ImageLayout)
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                If Leaf Is Nothing Then Return
                Try
                    Leaf.BackColor = value
                Catch ex As ArgumentException
                    ' A see-through colour, which a browser shows and this native control cannot.
                End Try
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
                If Leaf IsNot Nothing Then Leaf.ForeColor = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(Leaf Is Nothing, MyBase.Text, Leaf.Text)
            End Get
            Set(value As String)
                If Leaf Is Nothing Then MyBase.Text = value Else Leaf.Text = value
            End Set
        End Property

        ''' <summary>The border (Visual WebGUI gives every control one); a leaf hands it to its native control.</summary>
        Public Overridable Property BorderStyle As BorderStyle
            Get
                Return menmBorderStyle
            End Get
            Set(value As BorderStyle)
                menmBorderStyle = value
                Dim objTarget = If(Leaf, If(ChildHost IsNot Me, ChildHost, Nothing))
                Dim objProperty = If(objTarget Is Nothing, Nothing, objTarget.GetType().GetProperty("BorderStyle", GetType(SWF.BorderStyle)))
                If objProperty IsNot Nothing Then
                    objProperty.SetValue(objTarget, ToNativeBorder(value))
                Else
                    Invalidate()
                End If
            End Set
        End Property

        Friend Shared Function ToNativeBorder(enmBorderStyle As BorderStyle) As SWF.BorderStyle
            Select Case enmBorderStyle
                Case BorderStyle.None
                    Return SWF.BorderStyle.None
                Case BorderStyle.Fixed3D, BorderStyle.Sizable, BorderStyle.Inset, BorderStyle.Outset, BorderStyle.Groove, BorderStyle.Ridge
                    Return SWF.BorderStyle.Fixed3D
                Case Else
                    Return SWF.BorderStyle.FixedSingle
            End Select
        End Function

        Protected Overrides Sub OnPaint(e As SWF.PaintEventArgs)
            MyBase.OnPaint(e)
            If menmBorderStyle <> BorderStyle.None AndAlso ChildHost Is Me AndAlso Leaf Is Nothing Then
                SWF.ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, SWF.ButtonBorderStyle.Solid)
            End If
        End Sub

        ''' <summary>The border width (Visual WebGUI); kept for the renderer.</summary>
        Public Overridable Property BorderWidth As BorderWidth
        ''' <summary>The border colour (Visual WebGUI); kept for the renderer.</summary>
        Public Overridable Property BorderColor As BorderColor
        ''' <summary>A CSS style for the browser (Visual WebGUI); kept, not rendered.</summary>
        Public Property CustomStyle As String
        ''' <summary>A slot the framework keeps for compatibility layers (Visual WebGUI).</summary>
        Public Property SystemTag As Object
        ''' <summary>Which keys raise key events here (Visual WebGUI); all keys do on the desktop.</summary>
        Public Overridable Property KeyFilter As KeyFilter
        Public Property AllowDrag As Boolean
        ''' <summary>Where the browser lets the control be dropped (Visual WebGUI); kept, as the desktop drags are the control's own.</summary>
        Public Property DragTargets As Control()

        ''' <summary>Visual WebGUI's Update(True) sends the control to the browser at once: here, repaint now.</summary>
        Public Overloads Sub Update(blnRedraw As Boolean)
            If blnRedraw Then Refresh() Else MyBase.Update()
        End Sub

        ''' <summary>Answers a request to the control's gateway (an image, a download); Nothing here.</summary>
        Protected Overridable Function ProcessGatewayRequest(objHostContext As HostContext, strAction As String) As IGatewayHandler
            Return Nothing
        End Function

        Friend Sub RunGateway(objHostContext As HostContext, strAction As String)
            ProcessGatewayRequest(objHostContext, strAction)
        End Sub

        ''' <summary>Handles an event the browser sends to the control; the desktop sends none of its own.</summary>
        Protected Overridable Sub FireEvent(objEvent As IEvent)
        End Sub

        Public Shadows ReadOnly Property DataBindings As ControlBindingsCollection
            Get
                If mobjDataBindings Is Nothing Then mobjDataBindings = New ControlBindingsCollection(Me, MyBase.DataBindings)
                Return mobjDataBindings
            End Get
        End Property

        ''' <summary>
        ''' Bindings made before the control had a parent (as designers write them) find their data
        ''' once it has one, its own and those of the controls within it (a panel placed after its
        ''' boxes): Mono tells them only when a context changes, not when a parent comes.
        ''' </summary>
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If MyBase.Parent IsNot Nothing Then OnBindingContextChanged(EventArgs.Empty)
        End Sub

#End Region

#Region " Focus "

        Public Shadows Function Focus() As Boolean
            Return If(Leaf Is Nothing, MyBase.Focus(), Leaf.Focus())
        End Function

        Public Shadows Sub [Select]()
            If Leaf Is Nothing Then MyBase.Select() Else Leaf.Select()
        End Sub

        Public Shadows ReadOnly Property Focused As Boolean
            Get
                Return If(Leaf Is Nothing, MyBase.Focused, Leaf.Focused)
            End Get
        End Property

        Public Shadows ReadOnly Property CanFocus As Boolean
            Get
                Return If(Leaf Is Nothing, MyBase.CanFocus, Leaf.CanFocus)
            End Get
        End Property

        Public Shadows Property TabStop As Boolean
            Get
                Return If(Leaf Is Nothing, MyBase.TabStop, Leaf.TabStop)
            End Get
            Set(value As Boolean)
                MyBase.TabStop = value
                If Leaf IsNot Nothing Then Leaf.TabStop = value
            End Set
        End Property

        ''' <summary>Hands focus on to the next control in tab order, as Windows Forms does.</summary>
        Public Shadows Function SelectNextControl(ctl As Control, forward As Boolean, tabStopOnly As Boolean, nested As Boolean, wrap As Boolean) As Boolean
            Dim objStart As SWF.Control = ctl
            If ctl IsNot Nothing AndAlso ctl.Leaf IsNot Nothing Then objStart = ctl.Leaf
            Return MyBase.SelectNextControl(objStart, forward, tabStopOnly, nested, wrap)
        End Function

#End Region

#Region " Events with the Gizmox arguments "

        Protected Overloads Overrides Sub OnKeyDown(e As SWF.KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim objArgs As New KeyEventArgs(CType(e.KeyData, Keys))
            OnKeyDown(objArgs)
            e.Handled = objArgs.Handled
            e.SuppressKeyPress = objArgs.SuppressKeyPress
        End Sub

        Protected Overridable Overloads Sub OnKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Protected Overloads Overrides Sub OnKeyUp(e As SWF.KeyEventArgs)
            MyBase.OnKeyUp(e)
            Dim objArgs As New KeyEventArgs(CType(e.KeyData, Keys))
            OnKeyUp(objArgs)
            e.Handled = objArgs.Handled
        End Sub

        Protected Overridable Overloads Sub OnKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Protected Overloads Overrides Sub OnKeyPress(e As SWF.KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim objArgs As New KeyPressEventArgs(e.KeyChar)
            OnKeyPress(objArgs)
            e.KeyChar = objArgs.KeyChar
            e.Handled = objArgs.Handled
        End Sub

        Protected Overridable Overloads Sub OnKeyPress(e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Protected Overrides Sub OnMouseClick(e As SWF.MouseEventArgs)
            MyBase.OnMouseClick(e)
            RaiseEvent MouseClick(Me, New MouseEventArgs(e))
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As SWF.MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            RaiseEvent MouseDoubleClick(Me, New MouseEventArgs(e))
        End Sub

        Protected Overrides Sub OnMouseDown(e As SWF.MouseEventArgs)
            MyBase.OnMouseDown(e)
            RaiseEvent MouseDown(Me, New MouseEventArgs(e))
        End Sub

        Protected Overrides Sub OnMouseUp(e As SWF.MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseEvent MouseUp(Me, New MouseEventArgs(e))
        End Sub

        Protected Overrides Sub OnMouseMove(e As SWF.MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMove(Me, New MouseEventArgs(e))
        End Sub

        Protected Overrides Sub OnDragDrop(e As SWF.DragEventArgs)
            MyBase.OnDragDrop(e)
            RaiseEvent DragDrop(Me, New DragEventArgs(e))
        End Sub

        Protected Overrides Sub OnDragEnter(e As SWF.DragEventArgs)
            MyBase.OnDragEnter(e)
            RaiseEvent DragEnter(Me, New DragEventArgs(e))
        End Sub

        Protected Overrides Sub OnDragOver(e As SWF.DragEventArgs)
            MyBase.OnDragOver(e)
            RaiseEvent DragOver(Me, New DragEventArgs(e))
        End Sub

        Protected Overrides Sub OnHelpRequested(hevent As SWF.HelpEventArgs)
            MyBase.OnHelpRequested(hevent)
            Dim objArgs As New HelpEventArgs(hevent.MousePos)
            RaiseEvent HelpRequested(Me, objArgs)
            hevent.Handled = objArgs.Handled
        End Sub

        Private Sub UpdateRegistered() Implements RegisteredComponent.Update
            MyBase.Update()
        End Sub

        Private Sub OnMenuClick(e As MenuItemEventArgs) Implements IMenuClickTarget.OnMenuClick
            RaiseEvent MenuClick(Me, e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent TextChangedQueued(Me, e)
        End Sub

#End Region

    End Class

    ''' <summary>The collection of a control's Gizmox children.</summary>
    Partial Public Class Control
        Public Shadows Class ControlCollection
            Inherits Layout.ArrangedElementCollection
            Private ReadOnly mobjOwner As Control

            Public Sub New(owner As Control)
                mobjOwner = owner
            End Sub

            Public ReadOnly Property Owner As Control
                Get
                    Return mobjOwner
                End Get
            End Property

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.GetChildren()
            End Function

            Public Overridable Sub Add(value As Control)
                If value Is Nothing Then Return
                Dim objOldParent = value.Parent
                If objOldParent IsNot Nothing AndAlso objOldParent IsNot mobjOwner Then objOldParent.Controls.Remove(value)
                mobjOwner.AddChild(value)
                mobjOwner.OnControlAdded(New ControlEventArgs(value))
            End Sub

            Public Overridable Sub AddRange(controls As Control())
                For Each objControl In controls
                    Add(objControl)
                Next
            End Sub

            ''' <summary>Puts a control at a place in the order (Visual WebGUI).</summary>
            Public Sub Insert(index As Integer, value As Control)
                Add(value)
                SetChildIndex(value, index)
            End Sub

            Public Overridable Sub Remove(value As Control)
                If value Is Nothing OrElse Not Contains(value) Then Return
                mobjOwner.RemoveChild(value)
                mobjOwner.OnControlRemoved(New ControlEventArgs(value))
            End Sub

            Public Sub RemoveAt(index As Integer)
                Remove(Me(index))
            End Sub

            Public Overridable Sub Clear()
                For Each objControl In mobjOwner.GetChildren()
                    Remove(objControl)
                Next
            End Sub

            Public Function Contains(control As Control) As Boolean
                Return mobjOwner.GetChildren().Contains(control)
            End Function

            Public Function ContainsKey(key As String) As Boolean
                Return IndexOfKey(key) >= 0
            End Function

            Public Function IndexOf(control As Control) As Integer
                Return mobjOwner.GetChildren().IndexOf(control)
            End Function

            Public Function IndexOfKey(key As String) As Integer
                Return mobjOwner.GetChildren().FindIndex(Function(c) String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase))
            End Function

            Public Function GetChildIndex(child As Control) As Integer
                Return IndexOf(child)
            End Function

            Public Sub SetChildIndex(child As Control, newIndex As Integer)
                mobjOwner.SetChildIndex(child, newIndex)
            End Sub

            Default Public Overridable Overloads ReadOnly Property Item(index As Integer) As Control
                Get
                    Return mobjOwner.GetChildren()(index)
                End Get
            End Property

            Default Public Overridable Overloads ReadOnly Property Item(key As String) As Control
                Get
                    Dim intIndex = IndexOfKey(key)
                    Return If(intIndex < 0, Nothing, Me(intIndex))
                End Get
            End Property

            Public Function Find(key As String, searchAllChildren As Boolean) As Control()
                Dim colFound As New List(Of Control)
                For Each objChild In mobjOwner.GetChildren()
                    If String.Equals(objChild.Name, key, StringComparison.OrdinalIgnoreCase) Then colFound.Add(objChild)
                    If searchAllChildren Then colFound.AddRange(objChild.Controls.Find(key, True))
                Next
                Return colFound.ToArray()
            End Function
        End Class
    End Class

End Namespace
