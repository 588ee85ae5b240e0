Namespace Layout
''' <summary>
''' Represents a padding for a dialog, command control, repositoryItem or reports band.
''' This structure cannot be inherited.
''' </summary>
Public Structure Padding
    ''' <summary>
    ''' Public and writable, so Invalid returns whatever value was last stored in this field.
    ''' </summary>
    Public Shared invalidP As Padding

    Private m_left As Integer
    Private m_right As Integer
    Private m_bottom As Integer
    Private m_top As Integer

    ''' <summary>
    ''' Gets an empty Padding structure with the Left, Right, Bottom and Top properties set to 0 (zero). 
    ''' Provides an efficient way to declare a Padding structure that has all of its properties set to 0 (zero).
    ''' </summary>
    ''' <value>A <see cref="Padding">Padding</see> object.</value>
    Public Shared ReadOnly Property Empty As Padding
        Get
            ' Every call returns a new structure with all four sides set to 0.
            Return New Padding()
        End Get
    End Property

    ''' <summary>
    ''' Gets the invalid Padding structure.
    ''' </summary>
    ''' <value>A <see cref="Padding">Padding</see> object.</value>
    Public Shared ReadOnly Property Invalid As Padding
        Get
            Return Padding.invalidP
        End Get
    End Property

    ''' <summary>
    ''' Adds two Padding objects.
    ''' </summary>
    ''' <param name="p1">The first Padding object to add.</param>
    ''' <param name="p2">The second Padding object to add.</param>
    ''' <returns>The returned Padding object.</returns>
    Public Shared Operator +(p1 As Padding, p2 As Padding) As Padding
        ' Each side is added separately, e.g. (1,2,3,4) + (10,10,10,10) gives (11,12,13,14) in the
        ' order left, right, top, bottom.
        Dim p3 As New Padding(p1.Left + p2.Left, p1.Right + p2.Right, p1.Top + p2.Top, p1.Bottom + p2.Bottom)
        Return p3
    End Operator

    ''' <summary>
    ''' Indicates whether two Padding objects are equal.
    ''' </summary>
    ''' <param name="p1">The Padding object on the left side of the equality operator.</param>
    ''' <param name="p2">The Padding object on the right side of the equality operator.</param>
    ''' <returns>True if the Left, Right, Bottom and Top properties of p1 are equal to the Left, Right, Bottom and Top properties of p2; otherwise, false.</returns>
    Public Shared Operator =(p1 As Padding, p2 As Padding) As Boolean
        ' Two paddings are equal only when all four sides match.
        If p1.Left <> p2.Left OrElse p1.Right <> p2.Right OrElse p1.Top <> p2.Top OrElse p1.Bottom <> p2.Bottom Then
            Return False
        End If

        Return True
    End Operator

    Public Overrides Function GetHashCode() As Integer
        ' The hash is the sum of the sides, so (1,2,3,4) and (4,3,2,1) share a hash code while
        ' still comparing unequal.
        Return m_left + m_right + m_top + m_bottom
    End Function

    ''' <summary>
    ''' Indicates whether two Padding objects are not equal.
    ''' </summary>
    ''' <param name="p1">The Padding object on the left side of the inequality operator.</param>
    ''' <param name="p2">The Padding object on the right side of the inequality operator.</param>
    ''' <returns>True if the Left, Right, Bottom or Top properties of p1 are not equal to the Left, Right, Bottom or Top properties of p2, respectively; otherwise, false.</returns>
    Public Shared Operator <>(p1 As Padding, p2 As Padding) As Boolean
        Return Not p1 = p2
    End Operator

    ''' <summary>
    ''' Indicates whether the current object is equal to another object.
    ''' </summary>
    ''' <param name="o">The object to compare with the current object.</param>
    ''' <returns>True, if the current object is equal to another object, otherwise false.</returns>
    <CodeAnnotations.PublicAPI>
    Public Overrides Function Equals(o As Object) As Boolean
        Dim p As Padding
        ' Any object that is not a Padding, including Nothing, is unequal.
        If Not (TypeOf o Is Padding) Then
            Return False
        Else
            p = CType(o, Padding)
        End If
        Return Me = p
    End Function

    ''' <summary>
    ''' Initializes a new instance of the Padding class.
    ''' </summary>
    ''' <param name="left">The left padding value.</param>
    ''' <param name="right">The right padding value.</param>
    ''' <param name="top">The top padding value.</param>
    ''' <param name="bottom">The bottom padding value.</param>
    <CodeAnnotations.PublicAPI>
    Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
        ' Arguments are ordered left, right, top, bottom. A caller passing left, top, right,
        ' bottom gets its sides swapped.
        m_left = left
        m_right = right
        m_top = top
        m_bottom = bottom
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the Padding class and sets all paddings to the same value.
    ''' </summary>
    ''' <param name="all">A value to initialize all four paddings in the current Padding object.</param>
    <CodeAnnotations.PublicAPI>
    Public Sub New(all As Integer)
        Me.New(all, all, all, all)
    End Sub

    ''' <summary>
    ''' Gets (sets) the left, right, bottom and top padding values for the Padding.
    ''' </summary>
    ''' <value>The integer that represents paddings from all sides (left, right, bottom and top).</value>
    <CodeAnnotations.PublicAPI>
    Public Property All() As Integer
        Get
            ' Returns 0 unless all four sides match, so a mixed padding such as (1,2,1,1) also
            ' reads as 0.
            If m_left <> m_right OrElse (m_left <> m_top) OrElse (m_left <> m_bottom) Then
                Return 0
            End If
            Return m_left
        End Get
        Set(value As Integer)
            ' The chained assignment sets bottom, top, right and then left to the same value.
            m_left = InlineAssignHelper(m_right, InlineAssignHelper(m_top, InlineAssignHelper(m_bottom, value)))
        End Set
    End Property

    ''' <summary>
    ''' Gets (sets) the left padding value for the Padding.
    ''' </summary>
    ''' <value>The left padding value.</value>
    <CodeAnnotations.PublicAPI>
    Public Property Left() As Integer
        Get
            Return m_left
        End Get
        Set(value As Integer)
            m_left = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the value of the left and right padding values for the Padding.
    ''' </summary>
    ''' <value>The sum of left and right padding values.</value>
    <CodeAnnotations.PublicAPI>
    Public ReadOnly Property Width() As Integer
        Get
            ' Horizontal total, e.g. left 5 and right 3 give 8.
            Return m_left + m_right
        End Get
    End Property

    ''' <summary>
    ''' Gets the sum of the top and bottom padding values for the Padding.
    ''' </summary>
    ''' <value>The sum of top and bottom padding values.</value>
    <CodeAnnotations.PublicAPI>
    Public ReadOnly Property Height() As Integer
        Get
            Return m_top + m_bottom
        End Get
    End Property

    ''' <summary>
    ''' Gets (sets) the right padding value for the Padding.
    ''' </summary>
    ''' <value>The right padding value.</value>
    <CodeAnnotations.PublicAPI>
    Public Property Right() As Integer
        Get
            Return m_right
        End Get
        Set(value As Integer)
            m_right = value
        End Set
    End Property

    ''' <summary>
    ''' Gets (sets) the bottom padding value for the Padding.
    ''' </summary>
    ''' <value>The bottom padding value.</value>
    <CodeAnnotations.PublicAPI>
    Public Property Bottom() As Integer
        Get
            Return m_bottom
        End Get
        Set(value As Integer)
            m_bottom = value
        End Set
    End Property

    ''' <summary>
    ''' Gets (sets) the top padding value for the Padding.
    ''' </summary>
    ''' <value>The top padding value.</value>
    <CodeAnnotations.PublicAPI>
    Public Property Top() As Integer
        Get
            Return m_top
        End Get
        Set(value As Integer)
            m_top = value
        End Set
    End Property

    ''' <summary>
    ''' Assigns the value to the target and returns it, which allows the chained assignment in All.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, value As T) As T
        target = value
        Return value
    End Function
End Structure
End Namespace
