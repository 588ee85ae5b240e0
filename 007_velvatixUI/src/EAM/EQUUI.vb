Namespace EAM
Partial Public Class EQUUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
