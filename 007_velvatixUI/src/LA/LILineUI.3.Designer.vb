Imports Gizmox.WebGUI.Forms

Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LILineUI
    Inherits velvatix.UI.UIGenPart

#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace
