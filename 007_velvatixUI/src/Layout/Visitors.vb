' Visitor contract for walking a layout item tree, with one Visit overload for each item class so
' that each class's Accept call binds to its own overload. ContainsItemVisitor uses this to search
' a tree for an item with a given name.
Imports Gizmox.WebGUI.Forms.Layout
Imports Gizmox.WebGUI.Forms

Namespace Layout

Public MustInherit Class BaseVisitor

    ''' <summary>
    ''' Set by container items to the control their children should be placed in, just before each
    ''' child's Accept call.
    ''' </summary>
    Public _container As Control

    ''' <summary>
    ''' Returning False skips Visit for this item only. EndVisit still runs, and containers still
    ''' walk their children.
    ''' </summary>
    Public MustOverride Function StartVisit(item As BaseLayoutItem) As Boolean
    Public MustOverride Sub EndVisit(item As BaseLayoutItem)

    Public MustOverride Sub Visit(item As BaseLayoutItem)
    Public MustOverride Sub Visit(item As EmptySpaceLayoutItem)
    Public MustOverride Sub Visit(item As SeperatorLayoutItem)
    Public MustOverride Sub Visit(item As SplitterLayoutItem)

    Public MustOverride Sub Visit(item As SimpleLabelLayoutItem)
    Public MustOverride Sub Visit(item As SLookupLayoutItem)

    Public MustOverride Sub Visit(item As LayoutControlItem)
    Public MustOverride Sub Visit(item As GroupLayoutItem)
    Public MustOverride Sub Visit(item As TabbedGroupLayoutItem)
    Public MustOverride Sub Visit(item As TabPageLayoutItem)

End Class

''' <summary>
''' Answers whether a tree contains an item with the same Name as the given one. Build it with the
''' target item, pass it to the root's Accept, then read Contains.
''' </summary>
Public Class ContainsItemVisitor
    Inherits BaseVisitor

    Private _contains As Boolean
    Private item As BaseLayoutItem

    Public ReadOnly Property Contains As Boolean
        Get
            Return _contains
        End Get
    End Property

    Sub New(item As BaseLayoutItem)
        Me.item = item
    End Sub

    Private Sub VisitItem(item As BaseLayoutItem)
        ' Items are matched by Name alone, so a different item with the same name also counts as a
        ' match.
        If Me.item.Name = item.Name Then
            _contains = True
        End If
    End Sub


    Public Overrides Sub EndVisit(item As BaseLayoutItem)

    End Sub

    ''' <summary>
    ''' Once a match is found, later items are no longer visited, but the traversal itself still
    ''' runs to the end.
    ''' </summary>
    Public Overrides Function StartVisit(item As BaseLayoutItem) As Boolean
        Return Not _contains
    End Function

    Public Overrides Sub Visit(item As BaseLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As EmptySpaceLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As GroupLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As LayoutControlItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As SeperatorLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As SimpleLabelLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As SplitterLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As TabbedGroupLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As TabPageLayoutItem)
        VisitItem(item)
    End Sub

    Public Overrides Sub Visit(item As SLookupLayoutItem)
        VisitItem(item)

    End Sub
End Class

End Namespace
