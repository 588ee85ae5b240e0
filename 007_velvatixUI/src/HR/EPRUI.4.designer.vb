Namespace HR
Partial Class EPRUI
    Inherits velvatix.UI.UIGenPart
End Class
End Namespace
