Imports DevExpress.Utils.Serializing.Helpers

Namespace Layout
    ''' <summary>
    ''' The direction a layout measures along: Horizontal keeps X and width as they are, Vertical
    ''' swaps them with Y and height.
    ''' </summary>
    Public Enum LayoutType
        Horizontal
        Vertical
    End Enum

    ''' <summary>
    ''' A layout item that holds other items (a group, a tabbed group, a tab page): its children
    ''' in the order of the saved layout, and the appearance of its caption.
    ''' </summary>
    Public MustInherit Class LayoutItemContainer
        Inherits BaseLayoutItem

        Private ReadOnly _children As New List(Of BaseLayoutItem)
        Private _appearanceGroup As AppearanceObject

        Protected Sub New(pParent As LayoutItemContainer)
            MyBase.New(pParent)
        End Sub

        Public ReadOnly Property Children As List(Of BaseLayoutItem)
            Get
                Return _children
            End Get
        End Property

        Public ReadOnly Property HasChildren As Boolean
            Get
                Return _children.Count > 0
            End Get
        End Property

        ''' <summary>
        ''' The caption's font and colours as the layout saved them; an empty appearance where it
        ''' saved none.
        ''' </summary>
        Public ReadOnly Property AppearanceGroup As AppearanceObject
            Get
                Return If(_appearanceGroup, AppearanceObject.EmptyAppearance)
            End Get
        End Property

        Public Overrides Sub ApplyXtraPropertyInfo(Info As XtraPropertyInfo)
            MyBase.ApplyXtraPropertyInfo(Info)
            _appearanceGroup = Info.GetValueByKey(Of AppearanceObject)("AppearanceGroup")
        End Sub

        ''' <summary>
        ''' Builds, from all the items of a saved layout, the items whose parent is this container,
        ''' and in turn the children of each container among them.
        ''' </summary>
        Public Sub AddChildrenItems(items As IXtraPropertyCollection)
            For Each info As XtraPropertyInfo In items
                Dim parentName As String = If(info.GetValueByKey("TabbedGroupParentName"), String.Empty)
                If String.IsNullOrEmpty(parentName) Then parentName = If(info.GetValueByKey("ParentName"), String.Empty)
                If Not parentName.Equals(Name) Then Continue For
                Dim child = LayoutParser.BuildLayoutItem(info, Me)
                _children.Add(child)
                Dim container = TryCast(child, LayoutItemContainer)
                If container IsNot Nothing Then container.AddChildrenItems(items)
            Next
        End Sub

        Public Overrides Sub DisposeItem()
            For Each child As BaseLayoutItem In _children
                child.DisposeItem()
            Next
            _children.Clear()
            MyBase.DisposeItem()
        End Sub
    End Class
End Namespace
