Namespace HR
Partial Class EEVUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents EvDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EvValue0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WrkLocationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NcEv0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LockedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EventDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
