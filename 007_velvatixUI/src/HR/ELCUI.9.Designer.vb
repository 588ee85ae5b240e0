Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ELCUI
End Class
End Namespace
