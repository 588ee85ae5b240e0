Imports Gizmox.WebGUI.Forms

Namespace EAM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EQUUI
    Inherits velvatix.UI.UIGenPart

    Friend WithEvents EquNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EQUBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents WarrantyNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WarrantyExpiryKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WarrantyContractKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContractorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ManufacturerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SerialNumberKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ModelNumberKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesToTechKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CriticalityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DeptIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LocationKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SalvageValueKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchasePriceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DateAcquiredKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DateDisposedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommentsKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbGeneral As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbWarranty As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbAquisition As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbTags As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EquNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navAnalysis As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navBOM As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Eq9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Eq0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BomIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EMPQueryLink As UI.QueryLink
    Friend WithEvents QueryLink5 As UI.QueryLink
    Friend WithEvents EquStatusQueryLink As UI.QueryLink
    Friend WithEvents QueryLink3 As UI.QueryLink
    Friend WithEvents QueryLink2 As UI.QueryLink
    Friend WithEvents LOCQueryLink As UI.QueryLink
    Friend WithEvents QueryLink7 As UI.QueryLink
    Friend WithEvents CalendarLink2 As UI.CalendarLink
    Friend WithEvents CalendarLink1 As UI.CalendarLink
    Friend WithEvents TdateLink As UI.CalendarLink
    Friend WithEvents QueryLink17 As UI.QueryLink
    Friend WithEvents QueryLink16 As UI.QueryLink
    Friend WithEvents QueryLink15 As UI.QueryLink
    Friend WithEvents QueryLink11 As UI.QueryLink
    Friend WithEvents QueryLink14 As UI.QueryLink
    Friend WithEvents QueryLink9 As UI.QueryLink
    Friend WithEvents QueryLink13 As UI.QueryLink
    Friend WithEvents QueryLink10 As UI.QueryLink
    Friend WithEvents QueryLink12 As UI.QueryLink
    Friend WithEvents QueryLink8 As UI.QueryLink
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink18 As UI.QueryLink
    Friend WithEvents QueryLink1 As UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As UI.BindingSourceRefresh
    Friend WithEvents ParentEquKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ParentEquQueryLink As UI.QueryLink
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CriticalityLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DeptIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ParentEquLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LocationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContractorKryptonLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContractorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VendorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EquNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SalvageValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
