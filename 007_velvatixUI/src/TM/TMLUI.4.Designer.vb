Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TMLUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
