Namespace SO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SODUI
    Inherits velvatix.UI.UIGenPart

End Class
End Namespace
