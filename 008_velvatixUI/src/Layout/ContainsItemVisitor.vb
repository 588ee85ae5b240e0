' Visitor that records whether any visited layout item has the same Name as the item given at
' construction. Callers read Contains after the traversal.
Option Explicit On
Option Strict On
Imports velvatix.UI.Layout
Namespace Layout

    Public Class ContainsItemVisitor
    Inherits BaseVisitor
    Private _contains As Boolean
    Private item As BaseLayoutItem
    Public ReadOnly Property Contains() As Boolean
      Get
        Return _contains
      End Get
    End Property
    Public Sub New(item As BaseLayoutItem)
      Me.item = item
    End Sub
    Public Overrides Sub Visit(item As BaseLayoutItem)
      ' Matching is by Name only. Once the flag is set it stays True for all later visits.
      If Me.item.Name = item.Name Then _contains = True
    End Sub
    Public Overrides Sub EndVisit(item As BaseLayoutItem)
    End Sub
    Public Overrides Function StartVisit(item As BaseLayoutItem) As Boolean
      Return True
    End Function
  End Class
End Namespace
