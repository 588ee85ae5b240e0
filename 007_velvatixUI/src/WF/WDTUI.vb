Namespace WF
Partial Public Class WDTUI
    Inherits UIGenPart
End Class

End Namespace
