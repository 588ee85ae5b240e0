Namespace SO
Partial Class SOHUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labExtended As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labAnalysis As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CommentsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DelDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CustCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ref As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrderDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrderNoLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
