' Abstract visitor over layout items: a per-item Visit, plus StartVisit and EndVisit hooks.
Option Explicit On
Option Strict On

Namespace Layout
  
  Public MustInherit Class BaseVisitor
    Public MustOverride Sub Visit(item As BaseLayoutItem)
    Public MustOverride Function StartVisit(item As BaseLayoutItem) As Boolean
    Public MustOverride Sub EndVisit(item As BaseLayoutItem)
  End Class
End Namespace
