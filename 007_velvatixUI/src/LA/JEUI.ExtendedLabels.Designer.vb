Imports Gizmox.WebGUI.Forms

Namespace LA
Partial Class JEUI
    Inherits velvatix.UI.cmdUIPart

    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNumber1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetNameKLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider

End Class
End Namespace
