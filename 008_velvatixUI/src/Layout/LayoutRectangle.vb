Imports System.Drawing
Imports System.Web

Namespace Layout
Partial Public Structure LayoutRectangle
    Private _point As LayoutPoint
    Private _size As LayoutSize
    Private m_layoutType As LayoutType

    ''' <summary>
    ''' Wrapper for Layout System
    ''' </summary>
    ''' <value>The layout type.</value>
    Public ReadOnly Property LayoutType As LayoutType
        Get
            Return m_layoutType
        End Get
    End Property

    Public ReadOnly Property LayoutLocation As LayoutPoint
        Get
            Return _point
        End Get
    End Property

    Public ReadOnly Property LayoutSize As LayoutSize
        Get
            Return _size
        End Get
    End Property

    Public Function Clone() As LayoutRectangle
        ' Built from the raw rectangle, so the copy keeps the same LayoutType.
        Dim result = New LayoutRectangle(Rectangle, LayoutType)
        Return result
    End Function

    Public ReadOnly Property Location As Point
        Get
            Return _point.Point
        End Get
    End Property

    ''' <summary>
    ''' The raw rectangle, not swapped. X, Y, Width and Height below are axis-mapped.
    ''' </summary>
    Public ReadOnly Property Rectangle As Rectangle
        Get
            Return New Rectangle(_point.Point, _size.Size)
        End Get
    End Property

    Public ReadOnly Property Size As Size
        Get
            Return _size.Size
        End Get
    End Property

    ''' <summary>
    ''' Wrapper for X coordinate in layout system
    ''' </summary>
    ''' <value>X-coordinate of a rectangle's upper-left corner.</value>
    Public Property X As Integer
        Get
            Return _point.X
        End Get
        Set(value As Integer)
            _point.X = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Y coordinate in layout system
    ''' </summary>
    ''' <value>Y-coordinate of a rectangle's upper-left corner.</value>
    Public Property Y As Integer
        Get
            Return _point.Y
        End Get
        Set(value As Integer)
            _point.Y = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for width in layout system
    ''' </summary>
    ''' <value>The width of the rectangle.</value>
    Public Property Width As Integer
        Get
            Return _size.Width
        End Get
        Set(value As Integer)
            _size.Width = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for height in layout system
    ''' </summary>
    ''' <value>The height of the rectangle.</value>
    Public Property Height As Integer
        Get
            Return _size.Height
        End Get
        Set(value As Integer)
            _size.Height = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Layout System
    ''' </summary>
    ''' <value>The left side coordinate of the rectangle.</value>
    Public Property Left As Integer
        Get
            Return X
        End Get
        Set(value As Integer)
            ' Moves the left edge and keeps Right fixed, e.g. X 10 and Width 50 set to Left 20
            ' give X 20 and Width 40. Width must change before X because it reads the old Left.
            Width = (Width + Left) - value
            X = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Layout System
    ''' </summary>
    ''' <value>The top side coordinate of the rectangle.</value>
    Public Property Top As Integer
        Get
            Return Y
        End Get
        Set(value As Integer)
            ' Same order as Left: Height is recomputed from the old Top before Y moves.
            Height = (Height + Top) - value
            Y = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Layout System
    ''' </summary>
    ''' <value>The right side coordinate of the rectangle.</value>
    Public Property Right As Integer
        Get
            Return X + Width
        End Get
        Set(value As Integer)
            ' A right edge before X is ignored, so this setter never makes Width negative; value
            ' equal to X gives width 0.
            If value < X Then
                Return
            End If
            Width = value - X
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Layout System
    ''' </summary>
    ''' <value>The bottom side coordinate of the rectangle.</value>
    Public Property Bottom As Integer
        Get
            Return Y + Height
        End Get
        Set(value As Integer)
            ' A bottom edge above Y is ignored, so this setter never makes Height negative.
            If value < Y Then
                Return
            End If
            Height = value - Y
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for IntersectsWith(Rectangle) method 
    ''' </summary>
    ''' <param name="lRect">The rectangle to test.</param>
    ''' <returns>true if there is any intersection, otherwise false.</returns>
    Public Function IntersectsWith(lRect As LayoutRectangle) As Boolean
        ' Compares the raw rectangles, so LayoutType does not affect the result.
        Return Rectangle.IntersectsWith(lRect.Rectangle)
    End Function
End Structure
End Namespace
