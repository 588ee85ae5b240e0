Imports Gizmox.WebGUI.Forms

Namespace LA
Partial Class LILineUI
    Inherits velvatix.UI.UIGenPart

#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace
