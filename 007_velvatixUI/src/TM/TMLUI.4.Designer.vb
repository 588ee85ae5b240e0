Namespace TM
Partial Class TMLUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
