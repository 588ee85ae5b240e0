' Value types for layout geometry: a four-sided Padding with arithmetic and value equality,
' LayoutSize and LayoutPoint that read a Size or Point along a layout direction, and
' PointOperations for adding and subtracting points. LayoutSize and LayoutPoint store the real
' Size or Point unchanged. Their Width/Height and X/Y accessors swap axes whenever the layout type
' is not Horizontal, so layout code can treat the main axis as width and X in both orientations.
Imports System.Drawing

Namespace Layout

    ''' <summary>
    ''' Paddings class defines margins of different layout items.
    ''' </summary>
    Public Structure Padding
        ''' <summary>
        ''' Invalid reads this shared, writable field on every call, so any assignment to invalidP
        ''' changes what every later Invalid call returns. Until then, it holds the structure's
        ''' default value.
        ''' </summary>
        Public Shared invalidP As Padding

        Public Shared ReadOnly Property Empty() As Padding
            Get
                Return New Padding()
            End Get
        End Property

        Public Shared ReadOnly Property Invalid() As Padding
            Get
                Return Padding.invalidP
            End Get
        End Property

        ''' <summary>
        ''' Total horizontal margin. For example, Padding(3, 4, 1, 2) has Width 7 and Height 3.
        ''' </summary>
        Public ReadOnly Property Width() As Integer
            Get
                Return m_left + m_right
            End Get
        End Property

        Public ReadOnly Property Height() As Integer
            Get
                Return m_top + m_bottom
            End Get
        End Property

        ''' <summary>
        ''' Adds side by side. For example, Padding(1) + Padding(2, 0, 0, 0) gives left 3, right 1,
        ''' top 1 and bottom 1.
        ''' </summary>
        Public Shared Operator +(ByVal p1 As Padding, ByVal p2 As Padding) As Padding
            Return New Padding(p1.Left + p2.Left, p1.Right + p2.Right, p1.Top + p2.Top, p1.Bottom + p2.Bottom)
        End Operator

        Public Shared Operator =(ByVal p1 As Padding, ByVal p2 As Padding) As Boolean
            If p1.Left <> p2.Left OrElse p1.Right <> p2.Right OrElse p1.Top <> p2.Top OrElse p1.Bottom <> p2.Bottom Then
                Return False
            End If
            Return True
        End Operator

        ''' <summary>
        ''' Summing the sides gives equal paddings equal hashes, as the = operator requires.
        ''' Different paddings with the same total, such as (1,0,0,0) and (0,1,0,0), share a hash
        ''' but still compare unequal.
        ''' </summary>
        Public Overloads Overrides Function GetHashCode() As Integer
            Return m_left + m_right + m_top + m_bottom
        End Function

        Public Shared Operator <>(ByVal p1 As Padding, ByVal p2 As Padding) As Boolean
            Return Not p1 = p2
        End Operator

        ''' <summary>
        ''' Any other type, including Nothing, compares unequal. A Padding is compared side by side
        ''' through =.
        ''' </summary>
        Public Overloads Overrides Function Equals(ByVal o As Object) As Boolean
            If Not (TypeOf o Is Padding) Then
                Return False
            End If
            Return Me = CType(o, Padding)
        End Function

        'This is used instead of real padding object, because it has 4 padding values - one value for each side. But in LayoutControl, 
        'all sides have the same value. Because of that, struct, that keaps 4 values, but has one padding value, will be used.
        ''' <summary>
        ''' This constructor creates new Padding object using given parameters.
        ''' </summary>
        ''' <param name="left">Specifies left margin.</param>
        ''' <param name="right">Specifies right margin.</param>
        ''' <param name="top">Specifies top margin.</param>
        ''' <param name="bottom">Specifies bottom margin.</param>
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.m_left = left
            Me.m_right = right
            Me.m_top = top
            Me.m_bottom = bottom
        End Sub

        ''' <summary>
        ''' This constructor creates new Padding object whith all same margins.
        ''' </summary>
        ''' <param name="all">Specifies all margins.</param>
        Public Sub New(ByVal all As Integer)
            Me.New(all, all, all, all)
        End Sub

        ''' <summary>
        ''' Gets value, that represents same value on all margins or 0 if margins are different.
        ''' </summary>
        Public Property All() As Integer
            Get
                ' A result of 0 means either mixed sides or a uniform 0, so the two cases cannot
                ' be told apart. For example, (2,2,2,2) gives 2 and (2,3,2,2) gives 0.
                Return If((m_left = m_right AndAlso m_left = m_top AndAlso m_left = m_bottom), m_left, 0)
            End Get
            Set(ByVal value As Integer)
                ' The nested helper calls assign bottom, then top, then right, each returning the
                ' value, which finally lands in left. All four sides end up equal.
                m_left = InlineAssignHelper(m_right, InlineAssignHelper(m_top, InlineAssignHelper(m_bottom, value)))
            End Set
        End Property

        ''' <summary>
        ''' Gets or set the left margin. 
        ''' </summary>
        Public Property Left() As Integer
            Get
                Return m_left
            End Get
            Set(ByVal value As Integer)
                m_left = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the right margin.
        ''' </summary>
        Public Property Right() As Integer
            Get
                Return m_right
            End Get
            Set(ByVal value As Integer)
                m_right = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the bottom margin.
        ''' </summary>
        Public Property Bottom() As Integer
            Get
                Return m_bottom
            End Get
            Set(ByVal value As Integer)
                m_bottom = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the top margin.
        ''' </summary>
        Public Property Top() As Integer
            Get
                Return m_top
            End Get
            Set(ByVal value As Integer)
                m_top = value
            End Set
        End Property
        Private m_left As Integer
        Private m_right As Integer
        Private m_bottom As Integer
        Private m_top As Integer

        ''' <summary>
        ''' Assigns through ByRef and returns the same value, so several assignments can chain in
        ''' one expression.
        ''' </summary>
        Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
            target = value
            Return value
        End Function
    End Structure


    ''' <summary>
    ''' Pairs a Size with the orientation that decides which of its dimensions counts as width.
    ''' </summary>
    Public Structure LayoutSize

        Private _size As Size
        Private _layoutType As LayoutType

        Public ReadOnly Property LayoutType() As LayoutType
            Get
                Return _layoutType
            End Get
        End Property

        Public Sub New(ByVal size As Size, ByVal layoutType As LayoutType)
            _size = size
            _layoutType = layoutType
        End Sub

        Public ReadOnly Property Size() As Size
            Get
                Return Me._size
            End Get
        End Property

        Public Property Width() As Integer
            Get
                ' Horizontal reads the Size as it is; any other layout type swaps the axes. For
                ' example, Size(100, 30) with a non-horizontal type has Width 30 and Height 100,
                ' and setting Width writes Size.Height.
                Return If(Me.LayoutType = LayoutType.Horizontal, Size.Width, Size.Height)
            End Get
            Set(ByVal value As Integer)
                If Me.LayoutType = LayoutType.Horizontal Then
                    _size.Width = value
                Else
                    _size.Height = value
                End If
            End Set
        End Property

        Public Property Height() As Integer
            Get
                Return If(Me.LayoutType = LayoutType.Horizontal, Size.Height, Size.Width)
            End Get
            Set(ByVal value As Integer)
                If Me.LayoutType = LayoutType.Horizontal Then
                    _size.Height = value
                Else
                    _size.Width = value
                End If
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Counterpart of LayoutSize for points, with the same axis swap.
    ''' </summary>
    Public Structure LayoutPoint

        Private _point As Point
        Private _layoutType As LayoutType

        Public ReadOnly Property LayoutType() As LayoutType
            Get
                Return _layoutType
            End Get
        End Property

        Public Sub New(ByVal point As Point, ByVal layoutType As LayoutType)
            _point = point
            _layoutType = layoutType
        End Sub

        Public ReadOnly Property Point() As Point
            Get
                Return Me._point
            End Get
        End Property

        Public Property X() As Integer
            Get
                ' X is the coordinate along the layout direction. For example, Point(4, 9) with a
                ' non-horizontal type has X 9 and Y 4.
                Return If(Me.LayoutType = LayoutType.Horizontal, Point.X, Point.Y)
            End Get
            Set(ByVal value As Integer)
                If Me.LayoutType = LayoutType.Horizontal Then
                    _point.X = value
                Else
                    _point.Y = value
                End If
            End Set
        End Property

        Public Property Y() As Integer
            Get
                Return If(Me.LayoutType = LayoutType.Horizontal, Point.Y, Point.X)
            End Get
            Set(ByVal value As Integer)
                If Me.LayoutType = LayoutType.Horizontal Then
                    _point.Y = value
                Else
                    _point.X = value
                End If
            End Set
        End Property
    End Structure

    Public Class PointOperations
        Public Shared Function Add(ByVal pt1 As Point, ByVal pt2 As Point) As Point
            Return New Point(pt1.X + pt2.X, pt1.Y + pt2.Y)
        End Function

        ''' <summary>
        ''' Subtracts pt2 from pt1 on each axis. For example, (10, 5) minus (3, 8) gives (7, -3).
        ''' </summary>
        Public Shared Function Substract(ByVal pt1 As Point, ByVal pt2 As Point) As Point
            Return New Point(pt1.X - pt2.X, pt1.Y - pt2.Y)
        End Function
    End Class
End Namespace
