' Stand-in for Visual WebGUI (Gizmox.WebGUI): the event arguments and delegates of
' Gizmox.WebGUI.Forms. Own classes, built from the Windows Forms arguments that the native
' controls underneath raise, so that handlers typed with the Gizmox arguments bind.
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Delegate Sub KeyEventHandler(sender As Object, e As KeyEventArgs)
    Public Delegate Sub KeyPressEventHandler(sender As Object, e As KeyPressEventArgs)
    Public Delegate Sub MouseEventHandler(sender As Object, e As MouseEventArgs)
    Public Delegate Sub DragEventHandler(sender As Object, e As DragEventArgs)
    Public Delegate Sub HelpEventHandler(sender As Object, hlpevent As HelpEventArgs)
    Public Delegate Sub ControlEventHandler(sender As Object, e As ControlEventArgs)
    Public Delegate Sub ThreadExceptionEventHandler(sender As Object, e As ThreadExceptionEventArgs)
    Public Delegate Sub ColumnClickEventHandler(sender As Object, e As ColumnClickEventArgs)
    Public Delegate Sub ColumnReorderedEventHandler(sender As Object, e As ColumnReorderedEventArgs)
    Public Delegate Sub ColumnWidthChangedEventHandler(sender As Object, e As ColumnWidthChangedEventArgs)
    Public Delegate Sub ItemCheckEventHandler(sender As Object, e As ItemCheckEventArgs)
    Public Delegate Sub LinkLabelLinkClickedEventHandler(sender As Object, e As LinkLabelLinkClickedEventArgs)
    Public Delegate Sub TreeViewEventHandler(sender As Object, e As TreeViewEventArgs)
    Public Delegate Sub TreeNodeMouseClickEventHandler(sender As Object, e As TreeNodeMouseClickEventArgs)
    Public Delegate Sub ListViewItemFormattingEventHandler(sender As Object, e As ListViewItemFormattingEventArgs)
    Public Delegate Sub MenuEventHandler(sender As Object, e As MenuItemEventArgs)
    Public Delegate Sub DragDropEventHandler(sender As Object, e As DragDropEventArgs)
    Public Delegate Sub ToolBarButtonClickEventHandler(sender As Object, e As ToolBarButtonClickEventArgs)
    Public Delegate Sub DateRangeEventHandler(sender As Object, e As DateRangeEventArgs)

    Public Class KeyEventArgs
        Inherits EventArgs
        Private ReadOnly menmKeyData As Keys

        Public Sub New(keyData As Keys)
            menmKeyData = keyData
        End Sub

        Public ReadOnly Property KeyData As Keys
            Get
                Return menmKeyData
            End Get
        End Property

        Public ReadOnly Property KeyCode As Keys
            Get
                Return menmKeyData And Keys.KeyCode
            End Get
        End Property

        Public ReadOnly Property Modifiers As Keys
            Get
                Return menmKeyData And Keys.Modifiers
            End Get
        End Property

        Public ReadOnly Property KeyValue As Integer
            Get
                Return CInt(KeyCode)
            End Get
        End Property

        Public ReadOnly Property Control As Boolean
            Get
                Return (menmKeyData And Keys.Control) = Keys.Control
            End Get
        End Property

        Public ReadOnly Property Alt As Boolean
            Get
                Return (menmKeyData And Keys.Alt) = Keys.Alt
            End Get
        End Property

        Public ReadOnly Property Shift As Boolean
            Get
                Return (menmKeyData And Keys.Shift) = Keys.Shift
            End Get
        End Property

        Public Property Handled As Boolean
        Public Property SuppressKeyPress As Boolean
    End Class

    Public Class KeyPressEventArgs
        Inherits EventArgs

        Public Sub New(keyChar As Char)
            Me.KeyChar = keyChar
        End Sub

        Public Property KeyChar As Char
        Public Property Handled As Boolean
    End Class

    Public Class MouseEventArgs
        Inherits EventArgs

        Public Sub New(button As MouseButtons, clicks As Integer, x As Integer, y As Integer, delta As Integer)
            Me.Button = button
            Me.Clicks = clicks
            Me.X = x
            Me.Y = y
            Me.Delta = delta
        End Sub

        Friend Sub New(e As SWF.MouseEventArgs)
            Me.New(CType(e.Button, MouseButtons), e.Clicks, e.X, e.Y, e.Delta)
        End Sub

        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property Clicks As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Delta As Integer

        Public ReadOnly Property Location As Point
            Get
                Return New Point(X, Y)
            End Get
        End Property
    End Class

    ''' <summary>The data of a drag and drop, over the Windows Forms data object.</summary>
    Public Interface IDataObject
        Function GetData(format As String) As Object
        ''' <summary>Dragged data read by the type of the object dragged.</summary>
        Function GetData(format As Type) As Object
        Function GetDataPresent(format As String) As Boolean
    End Interface

    Public NotInheritable Class DataFormats
        Public Shared ReadOnly FileDrop As String = SWF.DataFormats.FileDrop
        Public Shared ReadOnly Text As String = SWF.DataFormats.Text

        Private Sub New()
        End Sub
    End Class

    Friend Class DataObjectAdapter
        Implements IDataObject
        Private ReadOnly mobjData As SWF.IDataObject

        Public Sub New(data As SWF.IDataObject)
            mobjData = data
        End Sub

        Public Function GetData(format As String) As Object Implements IDataObject.GetData
            Return mobjData.GetData(format)
        End Function

        Public Function GetData(format As Type) As Object Implements IDataObject.GetData
            Return mobjData.GetData(format)
        End Function

        Public Function GetDataPresent(format As String) As Boolean Implements IDataObject.GetDataPresent
            Return mobjData.GetDataPresent(format)
        End Function
    End Class

    Public Class DragEventArgs
        Inherits EventArgs
        Private ReadOnly mobjNative As SWF.DragEventArgs

        Friend Sub New(e As SWF.DragEventArgs)
            mobjNative = e
            Data = If(e.Data Is Nothing, Nothing, New DataObjectAdapter(e.Data))
        End Sub

        ''' <summary>A drag the framework itself reports (a control dropped on another): no desktop drag behind it.</summary>
        Protected Sub New()
            mobjNative = New SWF.DragEventArgs(Nothing, 0, 0, 0, SWF.DragDropEffects.None, SWF.DragDropEffects.None)
        End Sub

        Public ReadOnly Property Data As IDataObject
        Public ReadOnly Property X As Integer
            Get
                Return mobjNative.X
            End Get
        End Property
        Public ReadOnly Property Y As Integer
            Get
                Return mobjNative.Y
            End Get
        End Property
        Public ReadOnly Property AllowedEffect As DragDropEffects
            Get
                Return CType(mobjNative.AllowedEffect, DragDropEffects)
            End Get
        End Property
        Public Property Effect As DragDropEffects
            Get
                Return CType(mobjNative.Effect, DragDropEffects)
            End Get
            Set(value As DragDropEffects)
                mobjNative.Effect = CType(value, SWF.DragDropEffects)
            End Set
        End Property
    End Class

    ''' <summary>A drag of one control onto another (Visual WebGUI).</summary>
    Public Class DragDropEventArgs
        Inherits DragEventArgs

        Public Sub New(source As Object, target As Object)
            Me.Source = source
            Me.Target = target
        End Sub

        Public ReadOnly Property Source As Object
        Public ReadOnly Property Target As Object
    End Class

    Public Class HelpEventArgs
        Inherits EventArgs

        Public Sub New(mousePos As Point)
            Me.MousePos = mousePos
        End Sub

        Public ReadOnly Property MousePos As Point
        Public Property Handled As Boolean
    End Class

    Public Class ControlEventArgs
        Inherits EventArgs

        Public Sub New(control As Control)
            Me.Control = control
        End Sub

        Public ReadOnly Property Control As Control
    End Class

    Public Class FormClosingEventArgs
        Inherits CancelEventArgs

        Public Sub New(closeReason As CloseReason, cancel As Boolean)
            MyBase.New(cancel)
            Me.CloseReason = closeReason
        End Sub

        Public ReadOnly Property CloseReason As CloseReason
    End Class

    Public Class ThreadExceptionEventArgs
        Inherits EventArgs

        Public Sub New(t As Exception)
            Exception = t
        End Sub

        Public ReadOnly Property Exception As Exception
    End Class

    Public Class ColumnClickEventArgs
        Inherits EventArgs

        Public Sub New(column As Integer)
            Me.Column = column
        End Sub

        Public ReadOnly Property Column As Integer
    End Class

    Public Class ColumnReorderedEventArgs
        Inherits CancelEventArgs

        Public Sub New(oldDisplayIndex As Integer, newDisplayIndex As Integer, header As ColumnHeader)
            Me.OldDisplayIndex = oldDisplayIndex
            Me.NewDisplayIndex = newDisplayIndex
            Me.Header = header
        End Sub

        Public ReadOnly Property OldDisplayIndex As Integer
        Public ReadOnly Property NewDisplayIndex As Integer
        Public ReadOnly Property Header As ColumnHeader
    End Class

    Public Class ColumnWidthChangedEventArgs
        Inherits EventArgs

        Public Sub New(columnIndex As Integer)
            Me.ColumnIndex = columnIndex
        End Sub

        Public ReadOnly Property ColumnIndex As Integer
    End Class

    Public Class ItemCheckEventArgs
        Inherits EventArgs

        Public Sub New(index As Integer, newCheckValue As CheckState, currentValue As CheckState)
            Me.Index = index
            Me.NewValue = newCheckValue
            Me.CurrentValue = currentValue
        End Sub

        Public ReadOnly Property Index As Integer
        Public Property NewValue As CheckState
        Public ReadOnly Property CurrentValue As CheckState
    End Class

    Public Class LinkLabelLinkClickedEventArgs
        Inherits EventArgs

        Public Sub New(button As MouseButtons)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As MouseButtons
    End Class

    Public Class TreeViewEventArgs
        Inherits EventArgs

        Public Sub New(node As TreeNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeNode
    End Class

    Public Class TreeNodeMouseClickEventArgs
        Inherits MouseEventArgs

        Public Sub New(node As TreeNode, button As MouseButtons, clicks As Integer, x As Integer, y As Integer)
            MyBase.New(button, clicks, x, y, 0)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeNode
    End Class

    ''' <summary>Lets a handler style one list view item or cell before it is shown (Visual WebGUI).</summary>
    Public Class ListViewItemFormattingEventArgs
        Inherits EventArgs

        Public Sub New(item As ListViewItem, index As Integer, subItemIndex As Integer)
            Me.Item = item
            Me.Index = index
            Me.SubItemIndex = subItemIndex
        End Sub

        Public ReadOnly Property Item As ListViewItem
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property SubItemIndex As Integer
        ''' <summary>The value the cell shows; a handler may replace it with the text to show.</summary>
        Public Property Value As Object
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property Font As Font
    End Class

    ''' <summary>A click on a menu item of a control's menu (Visual WebGUI).</summary>
    Public Class MenuItemEventArgs
        Inherits EventArgs

        Public Sub New(menuItem As MenuItem, source As Object)
            Me.MenuItem = menuItem
            Me.Source = source
        End Sub

        Public ReadOnly Property MenuItem As MenuItem
        Public ReadOnly Property Source As Object
    End Class

    Public Class ToolBarButtonClickEventArgs
        Inherits EventArgs

        Public Sub New(button As ToolBarButton)
            Me.Button = button
        End Sub

        Public Property Button As ToolBarButton
    End Class

    Public Class DateRangeEventArgs
        Inherits EventArgs

        Public Sub New(start As Date, [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date
    End Class

End Namespace
