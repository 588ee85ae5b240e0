' Stand-in for Visual WebGUI (Gizmox.WebGUI): menus, the status bar and the tool bar of
' Gizmox.WebGUI.Forms, over the Windows Forms ones. A click on an item of a control's context
' menu also raises the control's MenuClick, as Visual WebGUI does.
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Resources

Namespace Gizmox.WebGUI.Forms

    ''' <summary>A control or part that hears the clicks of its context menu's items (Visual WebGUI).</summary>
    Friend Interface IMenuClickTarget
        Sub OnMenuClick(e As MenuItemEventArgs)
    End Interface

    Public MustInherit Class Menu
        Inherits Component
        Private ReadOnly mobjNative As SWF.Menu
        Private ReadOnly mobjItems As MenuItemCollection

        Friend Sub New(objNative As SWF.Menu)
            mobjNative = objNative
            mobjItems = New MenuItemCollection(Me)
        End Sub

        Friend ReadOnly Property NativeMenu As SWF.Menu
            Get
                Return mobjNative
            End Get
        End Property

        Public ReadOnly Property MenuItems As MenuItemCollection
            Get
                Return mobjItems
            End Get
        End Property

        ''' <summary>The Gizmox item that stands for a native one.</summary>
        Friend Shared Function FromNative(objNative As SWF.MenuItem) As MenuItem
            Return TryCast(objNative.Tag, MenuItem)
        End Function

        Public Class MenuItemCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As Menu

            Friend Sub New(owner As Menu)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.NativeMenu.MenuItems.Cast(Of SWF.MenuItem)().Select(Function(m) FromNative(m)).ToList()
            End Function

            Public Function Add(caption As String) As MenuItem
                Dim objItem As New MenuItem(caption)
                Add(objItem)
                Return objItem
            End Function

            Public Function Add(item As MenuItem) As Integer
                Return mobjOwner.NativeMenu.MenuItems.Add(item.NativeItem)
            End Function

            Public Sub AddRange(items As MenuItem())
                For Each objItem In items
                    Add(objItem)
                Next
            End Sub

            Public Sub Remove(item As MenuItem)
                mobjOwner.NativeMenu.MenuItems.Remove(item.NativeItem)
            End Sub

            Public Sub Clear()
                mobjOwner.NativeMenu.MenuItems.Clear()
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As MenuItem
                Get
                    Return FromNative(mobjOwner.NativeMenu.MenuItems(index))
                End Get
            End Property
        End Class
    End Class

    Public Class MenuItem
        Inherits Menu
        Private mobjIcon As ResourceHandle

        Public Event Click As EventHandler
        Public Event Popup As EventHandler

        Public Sub New()
            MyBase.New(New SWF.MenuItem())
            NativeItem.Tag = Me
            AddHandler NativeItem.Click, Sub(s, e) OnClick(e)
            AddHandler NativeItem.Popup, Sub(s, e) RaiseEvent Popup(Me, e)
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Friend ReadOnly Property NativeItem As SWF.MenuItem
            Get
                Return DirectCast(NativeMenu, SWF.MenuItem)
            End Get
        End Property

        ''' <summary>Raises Click, then the MenuClick of the control the item's context menu belongs to.</summary>
        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
            Dim objMenu As SWF.Menu = NativeItem
            Do While TypeOf objMenu Is SWF.MenuItem AndAlso DirectCast(objMenu, SWF.MenuItem).Parent IsNot Nothing
                objMenu = DirectCast(objMenu, SWF.MenuItem).Parent
            Loop
            Dim objContext = TryCast(objMenu, NativeContextMenu)
            If objContext IsNot Nothing Then objContext.Owner.RaiseMenuClick(Me)
        End Sub

        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Public Property Text As String
            Get
                Return NativeItem.Text
            End Get
            Set(value As String)
                NativeItem.Text = value
            End Set
        End Property

        Public Property Index As Integer
            Get
                Return NativeItem.Index
            End Get
            Set(value As Integer)
                NativeItem.Index = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return NativeItem.Visible
            End Get
            Set(value As Boolean)
                NativeItem.Visible = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return NativeItem.Enabled
            End Get
            Set(value As Boolean)
                NativeItem.Enabled = value
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return NativeItem.Checked
            End Get
            Set(value As Boolean)
                NativeItem.Checked = value
            End Set
        End Property

        ''' <summary>The item's icon (Visual WebGUI); native menus show no images, so it is kept.</summary>
        Public Property Icon As ResourceHandle
            Get
                Return mobjIcon
            End Get
            Set(value As ResourceHandle)
                mobjIcon = value
            End Set
        End Property
    End Class

    Friend Class NativeContextMenu
        Inherits SWF.ContextMenu

        Public Property Owner As ContextMenu
    End Class

    Public Class ContextMenu
        Inherits Menu

        Public Event Popup As EventHandler

        Public Sub New()
            MyBase.New(New NativeContextMenu())
            DirectCast(NativeMenu, NativeContextMenu).Owner = Me
            AddHandler DirectCast(NativeMenu, SWF.ContextMenu).Popup, Sub(s, e) RaiseEvent Popup(Me, e)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>The part whose MenuClick hears this menu's clicks, where it is not a control.</summary>
        Friend Property ClickTarget As IMenuClickTarget

        Friend Sub RaiseMenuClick(objItem As MenuItem)
            Dim objTarget = If(ClickTarget, TryCast(Control.FromNative(DirectCast(NativeMenu, SWF.ContextMenu).SourceControl), IMenuClickTarget))
            If objTarget IsNot Nothing Then objTarget.OnMenuClick(New MenuItemEventArgs(objItem, objTarget))
        End Sub

        Public Sub Show(control As Control, pos As Point)
            DirectCast(NativeMenu, SWF.ContextMenu).Show(control, pos)
        End Sub
    End Class

    Public Class MainMenu
        Inherits Menu

        Public Sub New()
            MyBase.New(New SWF.MainMenu())
        End Sub
    End Class

    Public Class StatusBarPanel
        Inherits Component
        Implements ISupportInitialize, IMenuClickTarget
        Private ReadOnly mobjNative As New SWF.StatusBarPanel()
        Private mobjContextMenu As ContextMenu

        ''' <summary>A click on an item of the panel's context menu (Visual WebGUI).</summary>
        Public Event MenuClick As MenuEventHandler

        Public Sub New()
            mobjNative.Tag = Me
        End Sub

        Friend ReadOnly Property Native As SWF.StatusBarPanel
            Get
                Return mobjNative
            End Get
        End Property

        Public Property Text As String
            Get
                Return mobjNative.Text
            End Get
            Set(value As String)
                mobjNative.Text = value
            End Set
        End Property

        Public Property AutoSize As StatusBarPanelAutoSize
            Get
                Return CType(mobjNative.AutoSize, StatusBarPanelAutoSize)
            End Get
            Set(value As StatusBarPanelAutoSize)
                mobjNative.AutoSize = CType(value, SWF.StatusBarPanelAutoSize)
            End Set
        End Property

        Public Property Alignment As HorizontalAlignment
            Get
                Return CType(mobjNative.Alignment, HorizontalAlignment)
            End Get
            Set(value As HorizontalAlignment)
                mobjNative.Alignment = CType(value, SWF.HorizontalAlignment)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mobjNative.Width
            End Get
            Set(value As Integer)
                mobjNative.Width = value
            End Set
        End Property

        Public Property MinWidth As Integer
            Get
                Return mobjNative.MinWidth
            End Get
            Set(value As Integer)
                mobjNative.MinWidth = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mobjNative.ToolTipText
            End Get
            Set(value As String)
                mobjNative.ToolTipText = value
            End Set
        End Property

        Public Property ContextMenu As ContextMenu
            Get
                Return mobjContextMenu
            End Get
            Set(value As ContextMenu)
                mobjContextMenu = value
                If value IsNot Nothing Then value.ClickTarget = Me
            End Set
        End Property

        Private Sub OnMenuClick(e As MenuItemEventArgs) Implements IMenuClickTarget.OnMenuClick
            RaiseEvent MenuClick(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            DirectCast(mobjNative, ISupportInitialize).BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            DirectCast(mobjNative, ISupportInitialize).EndInit()
        End Sub
    End Class

    Public Class StatusBar
        Inherits LeafControl
        Private ReadOnly mobjPanels As StatusBarPanelCollection

        Public Sub New()
            MyBase.New(New SWF.StatusBar())
            mobjPanels = New StatusBarPanelCollection(Me)
            Dock = DockStyle.Bottom
            AddHandler NativeBar.PanelClick, AddressOf NativeBar_PanelClick
        End Sub

        Private ReadOnly Property NativeBar As SWF.StatusBar
            Get
                Return DirectCast(Native, SWF.StatusBar)
            End Get
        End Property

        Private Sub NativeBar_PanelClick(sender As Object, e As SWF.StatusBarPanelClickEventArgs)
            Dim objPanel = TryCast(e.StatusBarPanel.Tag, StatusBarPanel)
            If objPanel IsNot Nothing AndAlso objPanel.ContextMenu IsNot Nothing AndAlso e.Button = SWF.MouseButtons.Right Then
                objPanel.ContextMenu.Show(Me, New Point(e.X, e.Y))
            End If
        End Sub

        Public ReadOnly Property Panels As StatusBarPanelCollection
            Get
                Return mobjPanels
            End Get
        End Property

        Public Property ShowPanels As Boolean
            Get
                Return NativeBar.ShowPanels
            End Get
            Set(value As Boolean)
                NativeBar.ShowPanels = value
            End Set
        End Property

        Public Class StatusBarPanelCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As StatusBar

            Friend Sub New(owner As StatusBar)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.NativeBar.Panels.Cast(Of SWF.StatusBarPanel)().Select(Function(p) DirectCast(p.Tag, StatusBarPanel)).ToList()
            End Function

            Public Function Add(value As StatusBarPanel) As Integer
                Return mobjOwner.NativeBar.Panels.Add(value.Native)
            End Function

            Public Sub AddRange(panels As StatusBarPanel())
                For Each objPanel In panels
                    Add(objPanel)
                Next
            End Sub

            Public Sub Clear()
                mobjOwner.NativeBar.Panels.Clear()
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As StatusBarPanel
                Get
                    Return DirectCast(mobjOwner.NativeBar.Panels(index).Tag, StatusBarPanel)
                End Get
            End Property
        End Class
    End Class

    Public Class ToolBarButton
        Inherits Component
        Private ReadOnly mobjNative As New SWF.ToolBarButton()

        Public Sub New()
            mobjNative.Tag = Me
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Friend ReadOnly Property Native As SWF.ToolBarButton
            Get
                Return mobjNative
            End Get
        End Property

        Public Property Text As String
            Get
                Return mobjNative.Text
            End Get
            Set(value As String)
                mobjNative.Text = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mobjNative.ToolTipText
            End Get
            Set(value As String)
                mobjNative.ToolTipText = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mobjNative.Enabled
            End Get
            Set(value As Boolean)
                mobjNative.Enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mobjNative.Visible
            End Get
            Set(value As Boolean)
                mobjNative.Visible = value
            End Set
        End Property

        Public Property Pushed As Boolean
            Get
                Return mobjNative.Pushed
            End Get
            Set(value As Boolean)
                mobjNative.Pushed = value
            End Set
        End Property
    End Class

    Public Class ToolBar
        Inherits LeafControl
        Private ReadOnly mobjButtons As ToolBarButtonCollection

        Public Event ButtonClick As ToolBarButtonClickEventHandler

        Public Sub New()
            MyBase.New(New SWF.ToolBar())
            mobjButtons = New ToolBarButtonCollection(Me)
            Dock = DockStyle.Top
            AddHandler NativeBar.ButtonClick, Sub(s, e) RaiseEvent ButtonClick(Me, New ToolBarButtonClickEventArgs(DirectCast(e.Button.Tag, ToolBarButton)))
        End Sub

        Private ReadOnly Property NativeBar As SWF.ToolBar
            Get
                Return DirectCast(Native, SWF.ToolBar)
            End Get
        End Property

        Public ReadOnly Property Buttons As ToolBarButtonCollection
            Get
                Return mobjButtons
            End Get
        End Property

        Public Property Appearance As ToolBarAppearance
            Get
                Return CType(NativeBar.Appearance, ToolBarAppearance)
            End Get
            Set(value As ToolBarAppearance)
                NativeBar.Appearance = CType(value, SWF.ToolBarAppearance)
            End Set
        End Property

        Public Property DropDownArrows As Boolean
            Get
                Return NativeBar.DropDownArrows
            End Get
            Set(value As Boolean)
                NativeBar.DropDownArrows = value
            End Set
        End Property

        Public Property ShowToolTips As Boolean
            Get
                Return NativeBar.ShowToolTips
            End Get
            Set(value As Boolean)
                NativeBar.ShowToolTips = value
            End Set
        End Property

        Public Property ImageSize As Size

        ''' <summary>Whether the browser shows a handle to drag the bar by (Visual WebGUI).</summary>
        Public Property DragHandle As Boolean
        ''' <summary>Whether the browser shows a menu handle on the bar (Visual WebGUI).</summary>
        Public Property MenuHandle As Boolean

        Public Class ToolBarButtonCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As ToolBar

            Friend Sub New(owner As ToolBar)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.NativeBar.Buttons.Cast(Of SWF.ToolBarButton)().Select(Function(b) DirectCast(b.Tag, ToolBarButton)).ToList()
            End Function

            Public Function Add(button As ToolBarButton) As Integer
                Return mobjOwner.NativeBar.Buttons.Add(button.Native)
            End Function

            Public Sub AddRange(buttons As ToolBarButton())
                For Each objButton In buttons
                    Add(objButton)
                Next
            End Sub

            Public Sub Clear()
                mobjOwner.NativeBar.Buttons.Clear()
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As ToolBarButton
                Get
                    Return DirectCast(mobjOwner.NativeBar.Buttons(index).Tag, ToolBarButton)
                End Get
            End Property
        End Class
    End Class

End Namespace
