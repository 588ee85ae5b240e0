Namespace EAM
Partial Class EQUUI
    Inherits velvatix.UI.UIGenPart
    Friend WithEvents PurchasePriceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DateAcquiredLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DateDisposedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesToTechLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CommentsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ModelNumberLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WarrantyNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SerialNumberLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WarrantyExpiryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ManufacturerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WarrantyContractLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Eq0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBomID As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BomIdLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
