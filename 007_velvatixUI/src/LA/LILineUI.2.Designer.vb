Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LILineUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
