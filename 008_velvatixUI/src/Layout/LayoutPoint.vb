' Wraps a Point with a LayoutType so that layout code can read and write along the layout's own
' axes. For Horizontal, X and Y are the point's X and Y; for any other type they are swapped.
Imports System.Drawing

Namespace Layout
Public Structure LayoutPoint
    ''' <summary>
    ''' As a structure field this is changed in place by the X and Y setters; a caller holding a
    ''' LayoutPoint copy must store it back to keep a change.
    ''' </summary>
    Private _point As Point
    Private _layoutType As LayoutType

    Public ReadOnly Property LayoutType As LayoutType
        Get
            Return _layoutType
        End Get
    End Property

    Public Sub New(point As Point, layoutType As LayoutType)
        _point = point
        _layoutType = layoutType
    End Sub

    Public ReadOnly Property Point As Point
        Get
            Return _point
        End Get
    End Property

    ''' <summary>
    ''' Wrapper for X coordinate in layout system
    ''' </summary>
    ''' <value>X-coordinate of a rectangle's upper-left corner.</value>
    Public Property X As Integer
        Get
            ' For example, Point (3,7) with a non-Horizontal type reads X = 7 and Y = 3, and
            ' setting X to 9 writes Point.Y, giving (3,9).
            If LayoutType <> LayoutType.Horizontal Then
                Return Point.Y
            Else
                Return Point.X
            End If
        End Get
        Set(value As Integer)
            If LayoutType = LayoutType.Horizontal Then
                _point.X = value
            Else
                _point.Y = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for Y coordinate in layout system
    ''' </summary>
    ''' <value>Y-coordinate of a rectangle's upper-left corner.</value>
    Public Property Y As Integer
        Get
            If LayoutType <> LayoutType.Horizontal Then
                Return Point.X
            Else
                Return Point.Y
            End If
        End Get
        Set(value As Integer)
            If LayoutType = LayoutType.Horizontal Then
                _point.Y = value
            Else
                _point.X = value
            End If
        End Set
    End Property

End Structure

End Namespace
