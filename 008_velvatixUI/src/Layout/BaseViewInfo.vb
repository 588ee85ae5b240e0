Imports System.Drawing
Imports DevExpress.Utils

Namespace Layout
''' <summary>
''' Geometry for one layout item. Offset moves item-local rectangles into the parent's coordinates.
''' </summary>
Public MustInherit Class BaseViewInfo
    ''' <summary>
    ''' The location of the control
    ''' </summary>
    Protected _innerOffset As Point

    Protected shouldUpdateBorderInfo As Boolean = True

    ''' <summary>
    ''' the BaseLayoutItem the ViewInfo ist for
    ''' </summary>
    Private _owner As BaseLayoutItem

    ''' <summary>
    ''' Gets or sets the Owner of the <see cref="BaseViewInfo"></see>
    ''' </summary>
    Public Overridable Property Owner As BaseLayoutItem
        Get
            Return _owner
        End Get
        Set(value As BaseLayoutItem)
            _owner = value
        End Set
    End Property

    ''' <summary>
    ''' standard constructor for the BaseviewInfo
    ''' </summary>
    ''' <param name="owner">the item the view info is for</param>
    Protected Sub New(owner As BaseLayoutItem)
        _owner = owner
        ' Offset starts at the owner's location, so owner must not be Nothing. A later move of the
        ' owner does not update the offset.
        _innerOffset = owner.Location
    End Sub

    ''' <summary>
    ''' translates the Coordinates
    ''' </summary>
    ''' <param name="rect">the rectangle to translate</param>
    ''' <returns>the rectangle moved by the Offset</returns>
    Protected Friend Function TranslateCoordinates([rect] As Rectangle) As Rectangle
        ' Rectangle is passed by value, so only the local copy moves, e.g. (0,0,50,20) with offset
        ' (10,5) gives (10,5,50,20).
        [rect].Offset(Offset)
        Return [rect]
    End Function

    ''' <summary>
    ''' Gets or sets Offset of an item
    ''' </summary>
    <CodeAnnotations.PublicAPI>
    Public Overridable Property Offset As Point
        Get
            Return _innerOffset
        End Get
        Set(value As Point)
            _innerOffset = value
        End Set
    End Property

    Protected Overridable ReadOnly Property ViewinfoOwerSize() As Size
        Get
            If Owner Is Nothing Then Return Size.Empty

            Dim cItem As LayoutItemContainer
            Dim LControlItem As LayoutControlItem
            Dim OWidth As Integer
            Dim OHeight As Integer
            LControlItem = TryCast(Owner, LayoutControlItem)
            cItem = TryCast(Owner, LayoutItemContainer)
            OWidth = Owner.Width
            OHeight = Owner.Height


            ' An item with a parent loses one pixel in each dimension. The pixel is given back on
            ' a side that lies flush with the parent's client area when the parent shows group
            ' borders. E.g. a 100x40 item flush only with the right edge of a bordered parent
            ' becomes 100x39.
            If LControlItem IsNot Nothing OrElse (cItem IsNot Nothing AndAlso Not TypeOf cItem Is TabPageLayoutItem) Then
                ' Only adjust in case of a Control or when itemcontainer is not a Tabpage
                If Owner.Parent IsNot Nothing Then
                    OWidth -= 1
                    OHeight -= 1
                    If Owner.Parent.ViewInfo.ClientArea.Right = Owner.Bounds.Right AndAlso Owner.Parent.GroupBordersVisible Then
                        OWidth += 1
                    End If
                    If Owner.Parent.ViewInfo.ClientArea.Bottom = Owner.Bounds.Bottom AndAlso Owner.Parent.GroupBordersVisible Then
                        OHeight += 1
                    End If
                End If
            End If

            Return New Size(OWidth, OHeight)
        End Get
    End Property

    ''' <summary>
    ''' the bounds of the owner translated by the Offset
    ''' </summary>
    Public Overridable ReadOnly Property BoundsRelativeToParent() As Rectangle
        Get
            ' The owner's size at the origin, moved by Offset.
            Return TranslateCoordinates(New Rectangle(Point.Empty, Owner.Size))
        End Get
    End Property

End Class
End Namespace
