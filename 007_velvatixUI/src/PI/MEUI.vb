Namespace PI
Partial Public Class MEUI
    Inherits velvatix.UI.cmdUIPart

End Class
End Namespace
