' Stand-in for Visual WebGUI (Gizmox.WebGUI): the containers of Gizmox.WebGUI.Forms. Each puts
' its Gizmox children on a native Windows Forms host (a scrolling panel, a user control, a group
' box, the pages of a tab control, ...), which lays them out.
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Resources

Namespace Gizmox.WebGUI.Forms

    Public Class ScrollableControl
        Inherits Control
        Private mobjDockPadding As DockPaddingEdges

        Public Sub New()
            SetNative(CreateNativeHost(), False)
        End Sub

        ''' <summary>The native control the children are placed on.</summary>
        Friend Overridable Function CreateNativeHost() As SWF.Control
            Return New SWF.Panel()
        End Function

        Public Overridable Property AutoScroll As Boolean
            Get
                Dim objHost = TryCast(ChildHost, SWF.ScrollableControl)
                Return objHost IsNot Nothing AndAlso objHost.AutoScroll
            End Get
            Set(value As Boolean)
                Dim objHost = TryCast(ChildHost, SWF.ScrollableControl)
                If objHost IsNot Nothing Then objHost.AutoScroll = value
            End Set
        End Property

        Public ReadOnly Property DockPadding As DockPaddingEdges
            Get
                If mobjDockPadding Is Nothing Then mobjDockPadding = New DockPaddingEdges(Me)
                Return mobjDockPadding
            End Get
        End Property

        ''' <summary>The padding of a scrollable control, side by side, as its older members name it.</summary>
        Public Class DockPaddingEdges
            Private ReadOnly mobjOwner As Control

            Friend Sub New(owner As Control)
                mobjOwner = owner
            End Sub

            Public Property All As Integer
                Get
                    Return mobjOwner.Padding.All
                End Get
                Set(value As Integer)
                    mobjOwner.Padding = New Padding(value)
                End Set
            End Property

            Public Property Left As Integer
                Get
                    Return mobjOwner.Padding.Left
                End Get
                Set(value As Integer)
                    Dim objPadding = mobjOwner.Padding
                    objPadding.Left = value
                    mobjOwner.Padding = objPadding
                End Set
            End Property

            Public Property Top As Integer
                Get
                    Return mobjOwner.Padding.Top
                End Get
                Set(value As Integer)
                    Dim objPadding = mobjOwner.Padding
                    objPadding.Top = value
                    mobjOwner.Padding = objPadding
                End Set
            End Property

            Public Property Right As Integer
                Get
                    Return mobjOwner.Padding.Right
                End Get
                Set(value As Integer)
                    Dim objPadding = mobjOwner.Padding
                    objPadding.Right = value
                    mobjOwner.Padding = objPadding
                End Set
            End Property

            Public Property Bottom As Integer
                Get
                    Return mobjOwner.Padding.Bottom
                End Get
                Set(value As Integer)
                    Dim objPadding = mobjOwner.Padding
                    objPadding.Bottom = value
                    mobjOwner.Padding = objPadding
                End Set
            End Property
        End Class
    End Class

    ''' <summary>A control that holds focus for its children and validates them (on a native user control).</summary>
    Public Class ContainerControl
        Inherits ScrollableControl

        Friend Overrides Function CreateNativeHost() As SWF.Control
            Return New NativeContainerHost()
        End Function

        ''' <summary>The native container: the binding context and the focus of the children.</summary>
        Friend ReadOnly Property NativeContainer As SWF.ContainerControl
            Get
                Return DirectCast(ChildHost, SWF.ContainerControl)
            End Get
        End Property

        Public Property AutoValidate As AutoValidate
            Get
                Return CType(NativeContainer.AutoValidate, AutoValidate)
            End Get
            Set(value As AutoValidate)
                NativeContainer.AutoValidate = If(value = AutoValidate.EnablePreventFocusChangeDelay, SWF.AutoValidate.EnablePreventFocusChange, CType(value, SWF.AutoValidate))
            End Set
        End Property

        Public Property ActiveControl As Control
            Get
                Return FromNative(NativeContainer.ActiveControl)
            End Get
            Set(value As Control)
                If value IsNot Nothing Then value.Select()
            End Set
        End Property

        Public ReadOnly Property ParentForm As Form
            Get
                Return FindForm()
            End Get
        End Property

        Public Function ValidateChildren() As Boolean
            Return NativeContainer.ValidateChildren()
        End Function

        Public Function Validate() As Boolean
            Return NativeContainer.Validate()
        End Function

        Public Property AutoSizeMode As AutoSizeMode
            Get
                Return CType(DirectCast(NativeContainer, SWF.UserControl).AutoSizeMode, AutoSizeMode)
            End Get
            Set(value As AutoSizeMode)
                DirectCast(NativeContainer, SWF.UserControl).AutoSizeMode = CType(value, SWF.AutoSizeMode)
            End Set
        End Property
    End Class

    Friend Class NativeContainerHost
        Inherits SWF.UserControl
    End Class

    Public Class UserControl
        Inherits ContainerControl
        Private mblnLoaded As Boolean

        Public Event Load As EventHandler

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Not mblnLoaded Then
                mblnLoaded = True
                OnLoad(EventArgs.Empty)
            End If
        End Sub

        Protected Overridable Sub OnLoad(e As EventArgs)
            RaiseEvent Load(Me, e)
        End Sub
    End Class

    Public Class Panel
        Inherits ScrollableControl

        Public Property AutoSizeMode As AutoSizeMode
    End Class

    Public Class FlowLayoutPanel
        Inherits Panel

        Friend Overrides Function CreateNativeHost() As SWF.Control
            Return New SWF.FlowLayoutPanel()
        End Function

        Public Property FlowDirection As FlowDirection
            Get
                Return CType(DirectCast(ChildHost, SWF.FlowLayoutPanel).FlowDirection, FlowDirection)
            End Get
            Set(value As FlowDirection)
                DirectCast(ChildHost, SWF.FlowLayoutPanel).FlowDirection = CType(value, SWF.FlowDirection)
            End Set
        End Property

        Public Property WrapContents As Boolean
            Get
                Return DirectCast(ChildHost, SWF.FlowLayoutPanel).WrapContents
            End Get
            Set(value As Boolean)
                DirectCast(ChildHost, SWF.FlowLayoutPanel).WrapContents = value
            End Set
        End Property

        ''' <summary>The scroller shown (Visual WebGUI); the panel scrolls when AutoScroll is on.</summary>
        Public Property ScrollerType As ScrollerType
        Public Property SelectedIndicator As Boolean
    End Class

    Public Class TableLayoutPanel
        Inherits Panel

        Friend Overrides Function CreateNativeHost() As SWF.Control
            Return New SWF.TableLayoutPanel()
        End Function

        Private ReadOnly Property NativeTable As SWF.TableLayoutPanel
            Get
                Return DirectCast(ChildHost, SWF.TableLayoutPanel)
            End Get
        End Property

        Public Property ColumnCount As Integer
            Get
                Return NativeTable.ColumnCount
            End Get
            Set(value As Integer)
                NativeTable.ColumnCount = value
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return NativeTable.RowCount
            End Get
            Set(value As Integer)
                NativeTable.RowCount = value
            End Set
        End Property

        Public ReadOnly Property ColumnStyles As SWF.TableLayoutColumnStyleCollection
            Get
                Return NativeTable.ColumnStyles
            End Get
        End Property

        Public ReadOnly Property RowStyles As SWF.TableLayoutRowStyleCollection
            Get
                Return NativeTable.RowStyles
            End Get
        End Property

        Public Sub SetColumn(control As Control, column As Integer)
            NativeTable.SetColumn(control, column)
        End Sub

        Public Sub SetRow(control As Control, row As Integer)
            NativeTable.SetRow(control, row)
        End Sub
    End Class

    Public Class GroupBox
        Inherits Control

        Public Sub New()
            SetNative(New SWF.GroupBox(), False)
        End Sub

        Public Overrides Property Text As String
            Get
                Return ChildHost.Text
            End Get
            Set(value As String)
                ChildHost.Text = value
                MyBase.Text = value
            End Set
        End Property

        Public Property FlatStyle As FlatStyle
            Get
                Return CType(DirectCast(ChildHost, SWF.GroupBox).FlatStyle, FlatStyle)
            End Get
            Set(value As FlatStyle)
                DirectCast(ChildHost, SWF.GroupBox).FlatStyle = CType(value, SWF.FlatStyle)
            End Set
        End Property
    End Class

    ''' <summary>A panel with a header strip that shows its text, icon and a header control (Visual WebGUI).</summary>
    Public Class HeaderedPanel
        Inherits Panel
        Private ReadOnly mobjStrip As New SWF.Panel() With {.Dock = SWF.DockStyle.Top, .Height = 24}
        Private ReadOnly mobjCaption As New SWF.Label() With {.Dock = SWF.DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private mobjHeader As Control

        Public Sub New()
            mobjStrip.Controls.Add(mobjCaption)
            AddStrip(mobjStrip)
        End Sub

        Public Overrides Property Text As String
            Get
                Return mobjCaption.Text
            End Get
            Set(value As String)
                mobjCaption.Text = value
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>A control shown in the header strip.</summary>
        Public Property Header As Control
            Get
                Return mobjHeader
            End Get
            Set(value As Control)
                If mobjHeader IsNot Nothing Then mobjStrip.Controls.Remove(mobjHeader)
                mobjHeader = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Right
                    mobjStrip.Controls.Add(value)
                End If
            End Set
        End Property

        Public Property Icon As ResourceHandle
            Get
                Return mobjIcon
            End Get
            Set(value As ResourceHandle)
                mobjIcon = value
                mobjCaption.Image = If(value Is Nothing, Nothing, value.ToImage())
                mobjCaption.ImageAlign = ContentAlignment.MiddleLeft
            End Set
        End Property
        Private mobjIcon As ResourceHandle
    End Class

    Public Class SplitterPanel
        Inherits Panel
    End Class

    Public Class SplitContainer
        Inherits Control

        ''' <summary>When the panels' controls validate (Visual WebGUI); each panel validates as its form does.</summary>
        Public Property AutoValidate As AutoValidate
        Private mobjDockPadding As ScrollableControl.DockPaddingEdges
        Private ReadOnly mobjPanel1 As New SplitterPanel() With {.Dock = DockStyle.Fill}
        Private ReadOnly mobjPanel2 As New SplitterPanel() With {.Dock = DockStyle.Fill}

        Public Sub New()
            Dim objNative As New SWF.SplitContainer()
            SetNative(objNative, True)
            objNative.Panel1.Controls.Add(mobjPanel1)
            objNative.Panel2.Controls.Add(mobjPanel2)
        End Sub

        Public ReadOnly Property DockPadding As ScrollableControl.DockPaddingEdges
            Get
                If mobjDockPadding Is Nothing Then mobjDockPadding = New ScrollableControl.DockPaddingEdges(Me)
                Return mobjDockPadding
            End Get
        End Property

        Private ReadOnly Property NativeSplit As SWF.SplitContainer
            Get
                Return DirectCast(Native, SWF.SplitContainer)
            End Get
        End Property

        Public ReadOnly Property Panel1 As SplitterPanel
            Get
                Return mobjPanel1
            End Get
        End Property

        Public ReadOnly Property Panel2 As SplitterPanel
            Get
                Return mobjPanel2
            End Get
        End Property

        ''' <summary>Its controls are its two panels.</summary>
        Friend Overrides Function GetChildren() As List(Of Control)
            Return New List(Of Control) From {mobjPanel1, mobjPanel2}
        End Function

        Public Property Orientation As Orientation
            Get
                Return CType(NativeSplit.Orientation, Orientation)
            End Get
            Set(value As Orientation)
                NativeSplit.Orientation = CType(value, SWF.Orientation)
            End Set
        End Property

        Public Property SplitterDistance As Integer
            Get
                Return NativeSplit.SplitterDistance
            End Get
            Set(value As Integer)
                NativeSplit.SplitterDistance = value
            End Set
        End Property

        Public Property SplitterWidth As Integer
            Get
                Return NativeSplit.SplitterWidth
            End Get
            Set(value As Integer)
                NativeSplit.SplitterWidth = value
            End Set
        End Property

        Public Property FixedPanel As FixedPanel
            Get
                Return CType(NativeSplit.FixedPanel, FixedPanel)
            End Get
            Set(value As FixedPanel)
                NativeSplit.FixedPanel = CType(value, SWF.FixedPanel)
            End Set
        End Property

        Public Property Panel1Collapsed As Boolean
            Get
                Return NativeSplit.Panel1Collapsed
            End Get
            Set(value As Boolean)
                NativeSplit.Panel1Collapsed = value
            End Set
        End Property

        Public Property Panel2Collapsed As Boolean
            Get
                Return NativeSplit.Panel2Collapsed
            End Get
            Set(value As Boolean)
                NativeSplit.Panel2Collapsed = value
            End Set
        End Property
    End Class

    ''' <summary>A bar between docked controls (kept in the layout; dragging is left to the browser).</summary>
    Public Class Splitter
        Inherits Control
    End Class

End Namespace
