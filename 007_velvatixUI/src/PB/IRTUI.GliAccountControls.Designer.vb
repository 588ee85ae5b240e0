Namespace PB
Partial Class IRTUI
    Inherits Global.velvatix.UI.UIGenPart
    
    Friend WithEvents QueryLinkAcc0 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SalesAccTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc5 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchAccTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc9 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GliAccount1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc4 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc8 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc3 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc7 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents GliAccount5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLinkAcc2 As Global.velvatix.UI.QueryLink
    Friend WithEvents PurchAcc As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLinkAcc6 As Global.velvatix.UI.QueryLink
    Friend WithEvents GliAccount4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLinkAcc1 As Global.velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel20 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel19 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel18 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemCodeFormatKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemCodeFormatLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemTemplateNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As Global.velvatix.UI.QueryLink
    Friend WithEvents StockUnitKryptonLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As Global.velvatix.UI.QueryLink
    Friend WithEvents SalesUnitKryptonLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
