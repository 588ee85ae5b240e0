' Stand-in for Visual WebGUI (Gizmox.WebGUI): the small value types and helpers of
' Gizmox.WebGUI.Forms (Padding, BorderWidth, BorderColor, Cursor, Screen, collection bases, MetadataTagAttribute).
' Padding converts to and from the Windows Forms Padding, which does the layout.
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Structure Padding
        Public Shared ReadOnly Empty As New Padding(0)
        Private mintLeft, mintTop, mintRight, mintBottom As Integer

        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            mintLeft = left
            mintTop = top
            mintRight = right
            mintBottom = bottom
        End Sub

        Public Property All As Integer
            Get
                Return If(mintLeft = mintTop AndAlso mintTop = mintRight AndAlso mintRight = mintBottom, mintLeft, -1)
            End Get
            Set(value As Integer)
                mintLeft = value : mintTop = value : mintRight = value : mintBottom = value
            End Set
        End Property

        Public Property Left As Integer
            Get
                Return mintLeft
            End Get
            Set(value As Integer)
                mintLeft = value
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return mintTop
            End Get
            Set(value As Integer)
                mintTop = value
            End Set
        End Property

        Public Property Right As Integer
            Get
                Return mintRight
            End Get
            Set(value As Integer)
                mintRight = value
            End Set
        End Property

        Public Property Bottom As Integer
            Get
                Return mintBottom
            End Get
            Set(value As Integer)
                mintBottom = value
            End Set
        End Property

        Public ReadOnly Property Horizontal As Integer
            Get
                Return mintLeft + mintRight
            End Get
        End Property

        Public ReadOnly Property Vertical As Integer
            Get
                Return mintTop + mintBottom
            End Get
        End Property

        Public Shared Widening Operator CType(value As Padding) As SWF.Padding
            Return New SWF.Padding(value.Left, value.Top, value.Right, value.Bottom)
        End Operator

        Public Shared Widening Operator CType(value As SWF.Padding) As Padding
            Return New Padding(value.Left, value.Top, value.Right, value.Bottom)
        End Operator

        Public Shared Operator =(a As Padding, b As Padding) As Boolean
            Return a.Left = b.Left AndAlso a.Top = b.Top AndAlso a.Right = b.Right AndAlso a.Bottom = b.Bottom
        End Operator

        Public Shared Operator <>(a As Padding, b As Padding) As Boolean
            Return Not a = b
        End Operator

        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is Padding AndAlso Me = DirectCast(obj, Padding)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return mintLeft Xor (mintTop << 8) Xor (mintRight << 16) Xor (mintBottom << 24)
        End Function

        Public Overrides Function ToString() As String
            Return String.Format("{{Left={0},Top={1},Right={2},Bottom={3}}}", mintLeft, mintTop, mintRight, mintBottom)
        End Function
    End Structure

    ''' <summary>The width of a control's border, side by side (Visual WebGUI).</summary>
    Public Structure BorderWidth
        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer

        Public Property All As Integer
            Get
                Return If(Left = Top AndAlso Top = Right AndAlso Right = Bottom, Left, -1)
            End Get
            Set(value As Integer)
                Left = value : Top = value : Right = value : Bottom = value
            End Set
        End Property

        ''' <summary>One width for every side.</summary>
        Public Shared Widening Operator CType(all As Integer) As BorderWidth
            Return New BorderWidth(all)
        End Operator
    End Structure

    ''' <summary>The colour of a control's border, side by side (Visual WebGUI).</summary>
    Public Structure BorderColor
        Public Sub New(all As Color)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Color, top As Color, right As Color, bottom As Color)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public Property Left As Color
        Public Property Top As Color
        Public Property Right As Color
        Public Property Bottom As Color

        Public ReadOnly Property All As Color
            Get
                Return If(Left = Top AndAlso Top = Right AndAlso Right = Bottom, Left, Color.Empty)
            End Get
        End Property

        ''' <summary>One colour for every side.</summary>
        Public Shared Widening Operator CType(all As Color) As BorderColor
            Return New BorderColor(all)
        End Operator
    End Structure

    Public NotInheritable Class Cursor
        Private ReadOnly mobjNative As SWF.Cursor

        Friend Sub New(objNative As SWF.Cursor)
            mobjNative = objNative
        End Sub

        Friend ReadOnly Property Native As SWF.Cursor
            Get
                Return mobjNative
            End Get
        End Property

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim objOther = TryCast(obj, Cursor)
            Return objOther IsNot Nothing AndAlso objOther.mobjNative.Equals(mobjNative)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return mobjNative.GetHashCode()
        End Function

        Public Shared Operator =(a As Cursor, b As Cursor) As Boolean
            Return If(a Is Nothing, b Is Nothing, a.Equals(b))
        End Operator

        Public Shared Operator <>(a As Cursor, b As Cursor) As Boolean
            Return Not a = b
        End Operator
    End Class

    Public NotInheritable Class Cursors
        Public Shared ReadOnly Property [Default] As New Cursor(SWF.Cursors.Default)
        Public Shared ReadOnly Property Arrow As New Cursor(SWF.Cursors.Arrow)
        Public Shared ReadOnly Property WaitCursor As New Cursor(SWF.Cursors.WaitCursor)
        Public Shared ReadOnly Property Hand As New Cursor(SWF.Cursors.Hand)
        Public Shared ReadOnly Property No As New Cursor(SWF.Cursors.No)
        Public Shared ReadOnly Property IBeam As New Cursor(SWF.Cursors.IBeam)

        Private Sub New()
        End Sub
    End Class

    Public Class Screen
        Private ReadOnly mobjNative As SWF.Screen

        Private Sub New(objNative As SWF.Screen)
            mobjNative = objNative
        End Sub

        Public Shared ReadOnly Property PrimaryScreen As Screen
            Get
                Return New Screen(SWF.Screen.PrimaryScreen)
            End Get
        End Property

        Public ReadOnly Property WorkingArea As Rectangle
            Get
                Return mobjNative.WorkingArea
            End Get
        End Property

        Public ReadOnly Property Bounds As Rectangle
            Get
                Return mobjNative.Bounds
            End Get
        End Property
    End Class

    ''' <summary>The base of the framework's read-only collections: a count and an enumeration.</summary>
    Public MustInherit Class BaseCollection
        Implements IEnumerable

        Protected MustOverride Function GetItems() As IList

        Public Overridable ReadOnly Property Count As Integer
            Get
                Return GetItems().Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New ArrayList(GetItems()).GetEnumerator()
        End Function
    End Class

    ''' <summary>Names a form or part for the framework's metadata (the designer writes it on the class).</summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public Class MetadataTagAttribute
        Inherits Attribute

        Public ReadOnly Property Tag As String

        Public Sub New(strTag As String)
            Tag = strTag
        End Sub
    End Class

    Namespace Layout
        ''' <summary>The base of a control's child collection: a count and an enumeration.</summary>
        Public MustInherit Class ArrangedElementCollection
            Inherits BaseCollection
        End Class
    End Namespace

End Namespace

Namespace Gizmox.WebGUI.Forms.Skins

    ''' <summary>The skin of the browser's binding navigator (Visual WebGUI): its pictures are named by it.</summary>
    Public Class BindingNavigatorSkin
    End Class

End Namespace
