Namespace PO
Partial Class PDUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents QueryLink33 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink32 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink31 As velvatix.UI.QueryLink
    Friend WithEvents labBasePurchCost As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OverrideBpcKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LiApprInvLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LiInventoryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LiCommitmentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AveValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LatValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StdValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BudgetValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MatchValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MatchValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MatchValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MatchValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SplitValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No03 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No04 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No06 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No07 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No08 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No09 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents No13 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
