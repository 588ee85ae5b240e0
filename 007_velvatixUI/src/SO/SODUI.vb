Namespace SO
Partial Public Class SODUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
