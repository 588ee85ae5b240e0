' Pairs a Size with a LayoutType so that Width and Height follow the layout direction. Horizontal
' reads and writes the size unchanged, while any other type swaps the two dimensions, matching
' LayoutPoint.
Imports System.Drawing

Namespace Layout
Public Structure LayoutSize

    ''' <summary>
    ''' The setters change this field in place; they work because they act on the field itself and
    ''' not on a Size returned by the property.
    ''' </summary>
    Private _size As Size
    Private _layoutType As LayoutType

    Public ReadOnly Property LayoutType As LayoutType
        Get
            Return _layoutType
        End Get
    End Property

    Public Sub New(size As Size, layoutType As LayoutType)
        _size = size
        _layoutType = layoutType
    End Sub

    Public ReadOnly Property Size As Size
        Get
            Return _size
        End Get
    End Property

    ''' <summary>
    ''' Wrapper for width in layout system
    ''' </summary>
    ''' <value>The width of the rectangle.</value>
    Public Property Width As Integer
        Get
            ' For example, Size (120,30) with a non-Horizontal type reads Width 30 and Height 120,
            ' and setting Width to 50 changes the stored Size to (120,50).
            If LayoutType <> LayoutType.Horizontal Then
                Return Size.Height
            Else
                Return Size.Width
            End If
        End Get
        Set(value As Integer)
            If LayoutType = LayoutType.Horizontal Then
                _size.Width = value
            Else
                _size.Height = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Wrapper for height in layout system
    ''' </summary>
    ''' <value>The height of the rectangle.</value>
    Public Property Height As Integer
        Get
            If LayoutType <> LayoutType.Horizontal Then
                Return Size.Width
            Else
                Return Size.Height
            End If
        End Get
        Set(value As Integer)
            If LayoutType = LayoutType.Horizontal Then
                _size.Height = value
            Else
                _size.Width = value
            End If
        End Set
    End Property
End Structure
End Namespace
