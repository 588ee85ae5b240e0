Imports System.Drawing

Namespace Layout
''' <summary>
''' Shared helpers that combine two System.Drawing points component-wise, each returning a new Point
''' and leaving both arguments unchanged.
''' </summary>
Public Class PointOperations
    Public Shared Function Add(pt1 As Point, pt2 As Point) As Point
        ' Sums X and Y separately, e.g. (10,5) plus (3,2) gives (13,7).
        Return New Point(pt1.X + pt2.X, pt1.Y + pt2.Y)
    End Function

    ''' <summary>
    ''' Component-wise, e.g. (10,5) minus (3,2) gives (7,3).
    ''' </summary>
    Public Shared Function Substract(pt1 As Point, pt2 As Point) As Point
        Return New Point(pt1.X - pt2.X, pt1.Y - pt2.Y)
    End Function
End Class
End Namespace
