' Declares an abstract control type with no members of its own.
Namespace Extensions
Public MustInherit Class AxHost
    Inherits Gizmox.WebGUI.Forms.Control

End Class
End Namespace
