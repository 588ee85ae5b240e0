' Carries a text box edit mask and whether its placeholders show.
Option Infer Off
Option Explicit On
Option Strict On

Namespace Layout
Public Class MaskProperties
    Public Property EditMask() As String = String.Empty
    Public Property ShowPlaceHolders As Boolean = True

End Class
End Namespace
