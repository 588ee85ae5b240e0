Namespace HR
Partial Class EMPUI
    Inherits velvatix.UI.UIGenPart
End Class
End Namespace
