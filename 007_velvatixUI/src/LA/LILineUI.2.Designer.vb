Namespace LA
Partial Class LILineUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
