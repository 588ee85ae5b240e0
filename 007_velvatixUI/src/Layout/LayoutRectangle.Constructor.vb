Namespace Layout
    Partial Public Structure LayoutRectangle
        ''' <summary>
        ''' A rectangle seen along the given axis: its corner and size read through LayoutPoint and
        ''' LayoutSize of the same type.
        ''' </summary>
        Public Sub New(rectangle As Rectangle, layoutType As LayoutType)
            _point = New LayoutPoint(rectangle.Location, layoutType)
            _size = New LayoutSize(rectangle.Size, layoutType)
            m_layoutType = layoutType
        End Sub
    End Structure
End Namespace
