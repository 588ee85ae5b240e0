Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMPUI
    Inherits velvatix.UI.UIGenPart
End Class
End Namespace
