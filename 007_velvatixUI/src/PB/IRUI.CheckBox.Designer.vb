Namespace PB
Partial Class IRUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents CheckBox1 As Gizmox.WebGUI.Forms.CheckBox

End Class
End Namespace
