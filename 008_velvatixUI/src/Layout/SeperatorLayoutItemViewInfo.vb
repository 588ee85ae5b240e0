' Gives SeperatorLayoutItemViewInfo the base item view info unchanged, forwarding only the owner.
Namespace Layout
Public Class SeperatorLayoutItemViewInfo
    Inherits BaseLayoutItemViewInfo

    Public Sub New(owner As BaseLayoutItem)
        MyBase.New(owner)
    End Sub
End Class
End Namespace
