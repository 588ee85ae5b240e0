Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEUI
    Inherits velvatix.UI.cmdUIPart

    Friend WithEvents ExtDate4Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber4Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber3Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber2Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber1Label As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetNameKLabel As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Global.Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
