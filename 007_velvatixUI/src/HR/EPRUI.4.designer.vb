Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EPRUI
    Inherits velvatix.UI.UIGenPart
End Class
End Namespace
