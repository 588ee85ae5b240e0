Namespace EAM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EQUUI
    Inherits UIGenPart
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.EquNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LocationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DeptIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CriticalityLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesToTechLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ModelNumberLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SerialNumberLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ManufacturerLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ContractorLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WarrantyContractLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WarrantyExpiryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WarrantyNotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CommentsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VendorLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DateDisposedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DateAcquiredLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PurchasePriceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SalvageValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Eq0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Eq9Label = New Gizmox.WebGUI.Forms.Label()
        Me.BomIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.lbBomID = New Gizmox.WebGUI.Forms.Label()
        Me.ContractorKryptonLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ParentEquLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.EQUBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.EquNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LocationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DeptIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CriticalityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesToTechKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ModelNumberKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SerialNumberKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ManufacturerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContractorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WarrantyContractKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WarrantyExpiryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WarrantyNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommentsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DateDisposedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DateAcquiredKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchasePriceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SalvageValueKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbGeneral = New Gizmox.WebGUI.Forms.Label()
        Me.lbWarranty = New Gizmox.WebGUI.Forms.Label()
        Me.lbTags = New Gizmox.WebGUI.Forms.Label()
        Me.lbAquisition = New Gizmox.WebGUI.Forms.Label()
        Me.EquNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.ParentEquKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.TdateLink = New velvatix.UI.CalendarLink()
        Me.EMPQueryLink = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.EquStatusQueryLink = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.ParentEquQueryLink = New velvatix.UI.QueryLink()
        Me.LOCQueryLink = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.Eq9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.Eq8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.Eq7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.Eq3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.Eq5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.Eq1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.Eq6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.Eq2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.Eq4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.Eq0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navBOM = New Gizmox.WebGUI.Forms.TabPage()
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.QueryLink18 = New velvatix.UI.QueryLink()
        Me.BomIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout
        Me.Part.SuspendLayout
        CType(Me.EQUBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.EquNavigator,System.ComponentModel.ISupportInitialize).BeginInit
        Me.EquNavigator.SuspendLayout
        Me.navGeneral.SuspendLayout
        Me.key.SuspendLayout
        Me.navAnalysis.SuspendLayout
        Me.navBOM.SuspendLayout
        CType(Me.GridEX1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.EquNavigator)
        Me.WP.Size = New System.Drawing.Size(813, 579)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(815, 656)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'EquNoLabel
        '
        Me.EquNoLabel.AutoSize = true
        Me.EquNoLabel.Location = New System.Drawing.Point(15, 62)
        Me.EquNoLabel.Name = "EquNoLabel"
        Me.EquNoLabel.Size = New System.Drawing.Size(50, 19)
        Me.EquNoLabel.TabIndex = 0
        Me.EquNoLabel.Text = "Equ No:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = true
        Me.DescriptnLabel.Location = New System.Drawing.Point(15, 94)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'LocationLabel
        '
        Me.LocationLabel.AutoSize = true
        Me.LocationLabel.Location = New System.Drawing.Point(15, 122)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(55, 19)
        Me.LocationLabel.TabIndex = 4
        Me.LocationLabel.Text = "Location:"
        '
        'DeptIdLabel
        '
        Me.DeptIdLabel.AutoSize = true
        Me.DeptIdLabel.Location = New System.Drawing.Point(15, 190)
        Me.DeptIdLabel.Name = "DeptIdLabel"
        Me.DeptIdLabel.Size = New System.Drawing.Size(50, 19)
        Me.DeptIdLabel.TabIndex = 6
        Me.DeptIdLabel.Text = "Dept Id:"
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.AutoSize = true
        Me.AssetCodeLabel.Location = New System.Drawing.Point(15, 218)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(69, 19)
        Me.AssetCodeLabel.TabIndex = 8
        Me.AssetCodeLabel.Text = "Asset Code:"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = true
        Me.StatusLabel.Location = New System.Drawing.Point(15, 246)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(43, 19)
        Me.StatusLabel.TabIndex = 10
        Me.StatusLabel.Text = "Status:"
        '
        'CriticalityLabel
        '
        Me.CriticalityLabel.AutoSize = true
        Me.CriticalityLabel.Location = New System.Drawing.Point(15, 272)
        Me.CriticalityLabel.Name = "CriticalityLabel"
        Me.CriticalityLabel.Size = New System.Drawing.Size(59, 19)
        Me.CriticalityLabel.TabIndex = 12
        Me.CriticalityLabel.Text = "Criticality:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.AutoSize = true
        Me.EmplCodeLabel.Location = New System.Drawing.Point(15, 302)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 14
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'NotesToTechLabel
        '
        Me.NotesToTechLabel.AutoSize = true
        Me.NotesToTechLabel.Location = New System.Drawing.Point(15, 330)
        Me.NotesToTechLabel.Name = "NotesToTechLabel"
        Me.NotesToTechLabel.Size = New System.Drawing.Size(85, 19)
        Me.NotesToTechLabel.TabIndex = 16
        Me.NotesToTechLabel.Text = "Notes To Tech:"
        '
        'ModelNumberLabel
        '
        Me.ModelNumberLabel.AutoSize = true
        Me.ModelNumberLabel.Location = New System.Drawing.Point(21, 446)
        Me.ModelNumberLabel.Name = "ModelNumberLabel"
        Me.ModelNumberLabel.Size = New System.Drawing.Size(89, 19)
        Me.ModelNumberLabel.TabIndex = 18
        Me.ModelNumberLabel.Text = "Model Number:"
        '
        'SerialNumberLabel
        '
        Me.SerialNumberLabel.AutoSize = true
        Me.SerialNumberLabel.Location = New System.Drawing.Point(21, 474)
        Me.SerialNumberLabel.Name = "SerialNumberLabel"
        Me.SerialNumberLabel.Size = New System.Drawing.Size(84, 19)
        Me.SerialNumberLabel.TabIndex = 20
        Me.SerialNumberLabel.Text = "Serial Number:"
        '
        'ManufacturerLabel
        '
        Me.ManufacturerLabel.AutoSize = true
        Me.ManufacturerLabel.Location = New System.Drawing.Point(21, 502)
        Me.ManufacturerLabel.Name = "ManufacturerLabel"
        Me.ManufacturerLabel.Size = New System.Drawing.Size(80, 19)
        Me.ManufacturerLabel.TabIndex = 22
        Me.ManufacturerLabel.Text = "Manufacturer:"
        '
        'ContractorLabel
        '
        Me.ContractorLabel.AutoSize = true
        Me.ContractorLabel.Location = New System.Drawing.Point(495, 64)
        Me.ContractorLabel.Name = "ContractorLabel"
        Me.ContractorLabel.Size = New System.Drawing.Size(66, 19)
        Me.ContractorLabel.TabIndex = 24
        Me.ContractorLabel.Text = "Contractor:"
        '
        'WarrantyContractLabel
        '
        Me.WarrantyContractLabel.AutoSize = true
        Me.WarrantyContractLabel.Location = New System.Drawing.Point(495, 92)
        Me.WarrantyContractLabel.Name = "WarrantyContractLabel"
        Me.WarrantyContractLabel.Size = New System.Drawing.Size(104, 19)
        Me.WarrantyContractLabel.TabIndex = 26
        Me.WarrantyContractLabel.Text = "Warranty Contract:"
        '
        'WarrantyExpiryLabel
        '
        Me.WarrantyExpiryLabel.AutoSize = true
        Me.WarrantyExpiryLabel.Location = New System.Drawing.Point(495, 120)
        Me.WarrantyExpiryLabel.Name = "WarrantyExpiryLabel"
        Me.WarrantyExpiryLabel.Size = New System.Drawing.Size(91, 19)
        Me.WarrantyExpiryLabel.TabIndex = 28
        Me.WarrantyExpiryLabel.Text = "Warranty Expiry:"
        '
        'WarrantyNotesLabel
        '
        Me.WarrantyNotesLabel.AutoSize = true
        Me.WarrantyNotesLabel.Location = New System.Drawing.Point(495, 145)
        Me.WarrantyNotesLabel.Name = "WarrantyNotesLabel"
        Me.WarrantyNotesLabel.Size = New System.Drawing.Size(91, 19)
        Me.WarrantyNotesLabel.TabIndex = 30
        Me.WarrantyNotesLabel.Text = "Warranty Notes:"
        '
        'CommentsLabel
        '
        Me.CommentsLabel.AutoSize = true
        Me.CommentsLabel.Location = New System.Drawing.Point(495, 229)
        Me.CommentsLabel.Name = "CommentsLabel"
        Me.CommentsLabel.Size = New System.Drawing.Size(67, 19)
        Me.CommentsLabel.TabIndex = 32
        Me.CommentsLabel.Text = "Comments:"
        '
        'VendorLabel
        '
        Me.VendorLabel.AutoSize = true
        Me.VendorLabel.Location = New System.Drawing.Point(494, 390)
        Me.VendorLabel.Name = "VendorLabel"
        Me.VendorLabel.Size = New System.Drawing.Size(49, 19)
        Me.VendorLabel.TabIndex = 34
        Me.VendorLabel.Text = "Vendor:"
        '
        'DateDisposedLabel
        '
        Me.DateDisposedLabel.AutoSize = true
        Me.DateDisposedLabel.Location = New System.Drawing.Point(495, 446)
        Me.DateDisposedLabel.Name = "DateDisposedLabel"
        Me.DateDisposedLabel.Size = New System.Drawing.Size(85, 19)
        Me.DateDisposedLabel.TabIndex = 36
        Me.DateDisposedLabel.Text = "Date Disposed:"
        '
        'DateAcquiredLabel
        '
        Me.DateAcquiredLabel.AutoSize = true
        Me.DateAcquiredLabel.Location = New System.Drawing.Point(495, 418)
        Me.DateAcquiredLabel.Name = "DateAcquiredLabel"
        Me.DateAcquiredLabel.Size = New System.Drawing.Size(84, 19)
        Me.DateAcquiredLabel.TabIndex = 38
        Me.DateAcquiredLabel.Text = "Date Acquired:"
        '
        'PurchasePriceLabel
        '
        Me.PurchasePriceLabel.AutoSize = true
        Me.PurchasePriceLabel.Location = New System.Drawing.Point(494, 474)
        Me.PurchasePriceLabel.Name = "PurchasePriceLabel"
        Me.PurchasePriceLabel.Size = New System.Drawing.Size(85, 19)
        Me.PurchasePriceLabel.TabIndex = 40
        Me.PurchasePriceLabel.Text = "Purchase Price:"
        '
        'SalvageValueLabel
        '
        Me.SalvageValueLabel.AutoSize = true
        Me.SalvageValueLabel.Location = New System.Drawing.Point(494, 502)
        Me.SalvageValueLabel.Name = "SalvageValueLabel"
        Me.SalvageValueLabel.Size = New System.Drawing.Size(82, 19)
        Me.SalvageValueLabel.TabIndex = 42
        Me.SalvageValueLabel.Text = "Salvage Value:"
        '
        'Eq0Label
        '
        Me.Eq0Label.Location = New System.Drawing.Point(63, 72)
        Me.Eq0Label.Name = "Eq0Label"
        Me.Eq0Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq0Label.TabIndex = 0
        Me.Eq0Label.Text = "Eq0:"
        '
        'Eq1Label
        '
        Me.Eq1Label.Location = New System.Drawing.Point(63, 100)
        Me.Eq1Label.Name = "Eq1Label"
        Me.Eq1Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq1Label.TabIndex = 2
        Me.Eq1Label.Text = "Eq1:"
        '
        'Eq2Label
        '
        Me.Eq2Label.Location = New System.Drawing.Point(63, 128)
        Me.Eq2Label.Name = "Eq2Label"
        Me.Eq2Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq2Label.TabIndex = 4
        Me.Eq2Label.Text = "Eq2:"
        '
        'Eq3Label
        '
        Me.Eq3Label.Location = New System.Drawing.Point(63, 156)
        Me.Eq3Label.Name = "Eq3Label"
        Me.Eq3Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq3Label.TabIndex = 6
        Me.Eq3Label.Text = "Eq3:"
        '
        'Eq4Label
        '
        Me.Eq4Label.Location = New System.Drawing.Point(63, 184)
        Me.Eq4Label.Name = "Eq4Label"
        Me.Eq4Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq4Label.TabIndex = 8
        Me.Eq4Label.Text = "Eq4:"
        '
        'Eq5Label
        '
        Me.Eq5Label.Location = New System.Drawing.Point(63, 212)
        Me.Eq5Label.Name = "Eq5Label"
        Me.Eq5Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq5Label.TabIndex = 10
        Me.Eq5Label.Text = "Eq5:"
        '
        'Eq6Label
        '
        Me.Eq6Label.Location = New System.Drawing.Point(63, 240)
        Me.Eq6Label.Name = "Eq6Label"
        Me.Eq6Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq6Label.TabIndex = 12
        Me.Eq6Label.Text = "Eq6:"
        '
        'Eq7Label
        '
        Me.Eq7Label.Location = New System.Drawing.Point(63, 268)
        Me.Eq7Label.Name = "Eq7Label"
        Me.Eq7Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq7Label.TabIndex = 14
        Me.Eq7Label.Text = "Eq7:"
        '
        'Eq8Label
        '
        Me.Eq8Label.Location = New System.Drawing.Point(63, 296)
        Me.Eq8Label.Name = "Eq8Label"
        Me.Eq8Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq8Label.TabIndex = 16
        Me.Eq8Label.Text = "Eq8:"
        '
        'Eq9Label
        '
        Me.Eq9Label.Location = New System.Drawing.Point(63, 324)
        Me.Eq9Label.Name = "Eq9Label"
        Me.Eq9Label.Size = New System.Drawing.Size(31, 19)
        Me.Eq9Label.TabIndex = 18
        Me.Eq9Label.Text = "Eq9:"
        '
        'BomIdLabel
        '
        Me.BomIdLabel.AutoSize = true
        Me.BomIdLabel.Location = New System.Drawing.Point(20, 38)
        Me.BomIdLabel.Name = "BomIdLabel"
        Me.BomIdLabel.Size = New System.Drawing.Size(48, 19)
        Me.BomIdLabel.TabIndex = 0
        Me.BomIdLabel.Text = "Bom Id:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(293, 120)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(183, 19)
        Me.KryptonLabel1.TabIndex = 32
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(293, 188)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(183, 19)
        Me.KryptonLabel2.TabIndex = 32
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(293, 216)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(183, 19)
        Me.KryptonLabel3.TabIndex = 32
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel5.Location = New System.Drawing.Point(782, 390)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel5.TabIndex = 32
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(293, 297)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(183, 19)
        Me.KryptonLabel4.TabIndex = 32
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(365, 72)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 77
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(365, 100)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 77
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(365, 128)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 77
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(365, 156)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 77
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(365, 184)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 77
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(365, 212)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 77
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(365, 240)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel12.TabIndex = 77
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(365, 268)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel13.TabIndex = 77
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(365, 296)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel14.TabIndex = 77
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(365, 324)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel15.TabIndex = 77
        Me.KryptonLabel15.Text = "..."
        '
        'lbBomID
        '
        Me.lbBomID.Location = New System.Drawing.Point(330, 38)
        Me.lbBomID.Name = "lbBomID"
        Me.lbBomID.Size = New System.Drawing.Size(18, 19)
        Me.lbBomID.TabIndex = 79
        Me.lbBomID.Text = "..."
        '
        'ContractorKryptonLabel
        '
        Me.ContractorKryptonLabel.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ContractorKryptonLabel.Location = New System.Drawing.Point(773, 64)
        Me.ContractorKryptonLabel.Name = "ContractorKryptonLabel"
        Me.ContractorKryptonLabel.Size = New System.Drawing.Size(4, 19)
        Me.ContractorKryptonLabel.TabIndex = 32
        Me.ContractorKryptonLabel.Text = "..."
        '
        'ParentEquLabel
        '
        Me.ParentEquLabel.AutoSize = true
        Me.ParentEquLabel.Location = New System.Drawing.Point(15, 148)
        Me.ParentEquLabel.Name = "ParentEquLabel"
        Me.ParentEquLabel.Size = New System.Drawing.Size(67, 19)
        Me.ParentEquLabel.TabIndex = 4
        Me.ParentEquLabel.Text = "Parent Equ:"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(293, 148)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(183, 19)
        Me.KryptonLabel16.TabIndex = 32
        Me.KryptonLabel16.Text = "..."
        '
        'EQUBindingSource
        '
        Me.EQUBindingSource.DataSource = GetType(velvatix.BO.EAM.EQU)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EQUBindingSource, true)
        '
        'EquNoKryptonTextBox
        '
        Me.EquNoKryptonTextBox.AllowDrag = false
        Me.EquNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "EquNo", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.EquNoKryptonTextBox.Location = New System.Drawing.Point(24, 8)
        Me.EquNoKryptonTextBox.MaxLength = 15
        Me.EquNoKryptonTextBox.Name = "EquNoKryptonTextBox"
        Me.EquNoKryptonTextBox.Size = New System.Drawing.Size(148, 22)
        Me.EquNoKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = false
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Descriptn", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(162, 89)
        Me.DescriptnKryptonTextBox.MaxLength = 100
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(314, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'LocationKryptonTextBox
        '
        Me.LocationKryptonTextBox.AllowDrag = false
        Me.LocationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Location", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationKryptonTextBox.Location = New System.Drawing.Point(162, 117)
        Me.LocationKryptonTextBox.Name = "LocationKryptonTextBox"
        Me.LocationKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LocationKryptonTextBox.TabIndex = 2
        '
        'DeptIdKryptonTextBox
        '
        Me.DeptIdKryptonTextBox.AllowDrag = false
        Me.DeptIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "DeptId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DeptIdKryptonTextBox.Location = New System.Drawing.Point(162, 185)
        Me.DeptIdKryptonTextBox.Name = "DeptIdKryptonTextBox"
        Me.DeptIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DeptIdKryptonTextBox.TabIndex = 4
        '
        'AssetCodeKryptonTextBox
        '
        Me.AssetCodeKryptonTextBox.AllowDrag = false
        Me.AssetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "AssetCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeKryptonTextBox.Location = New System.Drawing.Point(162, 213)
        Me.AssetCodeKryptonTextBox.Name = "AssetCodeKryptonTextBox"
        Me.AssetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AssetCodeKryptonTextBox.TabIndex = 5
        '
        'StatusKryptonTextBox
        '
        Me.StatusKryptonTextBox.AllowDrag = false
        Me.StatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Status", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StatusKryptonTextBox.Location = New System.Drawing.Point(162, 241)
        Me.StatusKryptonTextBox.Name = "StatusKryptonTextBox"
        Me.StatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.StatusKryptonTextBox.TabIndex = 6
        '
        'CriticalityKryptonTextBox
        '
        Me.CriticalityKryptonTextBox.AllowDrag = false
        Me.CriticalityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Criticality", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CriticalityKryptonTextBox.Location = New System.Drawing.Point(162, 269)
        Me.CriticalityKryptonTextBox.Name = "CriticalityKryptonTextBox"
        Me.CriticalityKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CriticalityKryptonTextBox.TabIndex = 7
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.AllowDrag = false
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "EmplCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(162, 297)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 8
        '
        'NotesToTechKryptonTextBox
        '
        Me.NotesToTechKryptonTextBox.AllowDrag = false
        Me.NotesToTechKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "NotesToTech", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesToTechKryptonTextBox.Location = New System.Drawing.Point(162, 325)
        Me.NotesToTechKryptonTextBox.Multiline = true
        Me.NotesToTechKryptonTextBox.Name = "NotesToTechKryptonTextBox"
        Me.NotesToTechKryptonTextBox.Size = New System.Drawing.Size(314, 56)
        Me.NotesToTechKryptonTextBox.TabIndex = 9
        '
        'ModelNumberKryptonTextBox
        '
        Me.ModelNumberKryptonTextBox.AllowDrag = false
        Me.ModelNumberKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "ModelNumber", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ModelNumberKryptonTextBox.Location = New System.Drawing.Point(162, 443)
        Me.ModelNumberKryptonTextBox.Name = "ModelNumberKryptonTextBox"
        Me.ModelNumberKryptonTextBox.Size = New System.Drawing.Size(314, 22)
        Me.ModelNumberKryptonTextBox.TabIndex = 10
        '
        'SerialNumberKryptonTextBox
        '
        Me.SerialNumberKryptonTextBox.AllowDrag = false
        Me.SerialNumberKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "SerialNumber", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SerialNumberKryptonTextBox.Location = New System.Drawing.Point(162, 471)
        Me.SerialNumberKryptonTextBox.Name = "SerialNumberKryptonTextBox"
        Me.SerialNumberKryptonTextBox.Size = New System.Drawing.Size(314, 22)
        Me.SerialNumberKryptonTextBox.TabIndex = 11
        '
        'ManufacturerKryptonTextBox
        '
        Me.ManufacturerKryptonTextBox.AllowDrag = false
        Me.ManufacturerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Manufacturer", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ManufacturerKryptonTextBox.Location = New System.Drawing.Point(162, 499)
        Me.ManufacturerKryptonTextBox.Name = "ManufacturerKryptonTextBox"
        Me.ManufacturerKryptonTextBox.Size = New System.Drawing.Size(314, 22)
        Me.ManufacturerKryptonTextBox.TabIndex = 12
        '
        'ContractorKryptonTextBox
        '
        Me.ContractorKryptonTextBox.AllowDrag = false
        Me.ContractorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Contractor", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContractorKryptonTextBox.Location = New System.Drawing.Point(648, 61)
        Me.ContractorKryptonTextBox.Name = "ContractorKryptonTextBox"
        Me.ContractorKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ContractorKryptonTextBox.TabIndex = 13
        '
        'WarrantyContractKryptonTextBox
        '
        Me.WarrantyContractKryptonTextBox.AllowDrag = false
        Me.WarrantyContractKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.WarrantyContractKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "WarrantyContract", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WarrantyContractKryptonTextBox.Location = New System.Drawing.Point(648, 89)
        Me.WarrantyContractKryptonTextBox.Name = "WarrantyContractKryptonTextBox"
        Me.WarrantyContractKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.WarrantyContractKryptonTextBox.TabIndex = 14
        '
        'WarrantyExpiryKryptonTextBox
        '
        Me.WarrantyExpiryKryptonTextBox.AllowDrag = false
        Me.WarrantyExpiryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "WarrantyExpiry", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WarrantyExpiryKryptonTextBox.Location = New System.Drawing.Point(648, 117)
        Me.WarrantyExpiryKryptonTextBox.Name = "WarrantyExpiryKryptonTextBox"
        Me.WarrantyExpiryKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WarrantyExpiryKryptonTextBox.TabIndex = 15
        Me.WarrantyExpiryKryptonTextBox.Tag = ""
        '
        'WarrantyNotesKryptonTextBox
        '
        Me.WarrantyNotesKryptonTextBox.AllowDrag = false
        Me.WarrantyNotesKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.WarrantyNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "WarrantyNotes", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WarrantyNotesKryptonTextBox.Location = New System.Drawing.Point(648, 145)
        Me.WarrantyNotesKryptonTextBox.Multiline = true
        Me.WarrantyNotesKryptonTextBox.Name = "WarrantyNotesKryptonTextBox"
        Me.WarrantyNotesKryptonTextBox.Size = New System.Drawing.Size(129, 74)
        Me.WarrantyNotesKryptonTextBox.TabIndex = 16
        '
        'CommentsKryptonTextBox
        '
        Me.CommentsKryptonTextBox.AllowDrag = false
        Me.CommentsKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CommentsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Comments", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommentsKryptonTextBox.Location = New System.Drawing.Point(648, 229)
        Me.CommentsKryptonTextBox.Multiline = true
        Me.CommentsKryptonTextBox.Name = "CommentsKryptonTextBox"
        Me.CommentsKryptonTextBox.Size = New System.Drawing.Size(129, 78)
        Me.CommentsKryptonTextBox.TabIndex = 17
        '
        'VendorKryptonTextBox
        '
        Me.VendorKryptonTextBox.AllowDrag = false
        Me.VendorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Vendor", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorKryptonTextBox.Location = New System.Drawing.Point(648, 387)
        Me.VendorKryptonTextBox.Name = "VendorKryptonTextBox"
        Me.VendorKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.VendorKryptonTextBox.TabIndex = 18
        '
        'DateDisposedKryptonTextBox
        '
        Me.DateDisposedKryptonTextBox.AllowDrag = false
        Me.DateDisposedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "DateDisposed", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DateDisposedKryptonTextBox.Location = New System.Drawing.Point(648, 443)
        Me.DateDisposedKryptonTextBox.Name = "DateDisposedKryptonTextBox"
        Me.DateDisposedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DateDisposedKryptonTextBox.TabIndex = 20
        Me.DateDisposedKryptonTextBox.Tag = ""
        '
        'DateAcquiredKryptonTextBox
        '
        Me.DateAcquiredKryptonTextBox.AllowDrag = false
        Me.DateAcquiredKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "DateAcquired", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DateAcquiredKryptonTextBox.Location = New System.Drawing.Point(648, 415)
        Me.DateAcquiredKryptonTextBox.Name = "DateAcquiredKryptonTextBox"
        Me.DateAcquiredKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DateAcquiredKryptonTextBox.TabIndex = 19
        Me.DateAcquiredKryptonTextBox.Tag = ""
        '
        'PurchasePriceKryptonTextBox
        '
        Me.PurchasePriceKryptonTextBox.AllowDrag = false
        Me.PurchasePriceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "PurchasePrice", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchasePriceKryptonTextBox.Location = New System.Drawing.Point(648, 471)
        Me.PurchasePriceKryptonTextBox.Name = "PurchasePriceKryptonTextBox"
        Me.PurchasePriceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PurchasePriceKryptonTextBox.TabIndex = 21
        '
        'SalvageValueKryptonTextBox
        '
        Me.SalvageValueKryptonTextBox.AllowDrag = false
        Me.SalvageValueKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "SalvageValue", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SalvageValueKryptonTextBox.Location = New System.Drawing.Point(648, 499)
        Me.SalvageValueKryptonTextBox.Name = "SalvageValueKryptonTextBox"
        Me.SalvageValueKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SalvageValueKryptonTextBox.TabIndex = 22
        '
        'lbGeneral
        '
        Me.lbGeneral.CustomStyle = "stTitle"
        Me.lbGeneral.Location = New System.Drawing.Point(18, 11)
        Me.lbGeneral.Name = "lbGeneral"
        Me.lbGeneral.Size = New System.Drawing.Size(76, 27)
        Me.lbGeneral.TabIndex = 73
        Me.lbGeneral.Text = "General"
        '
        'lbWarranty
        '
        Me.lbWarranty.AutoSize = true
        Me.lbWarranty.CustomStyle = "stTitle"
        Me.lbWarranty.Location = New System.Drawing.Point(494, 11)
        Me.lbWarranty.Name = "lbWarranty"
        Me.lbWarranty.Size = New System.Drawing.Size(89, 27)
        Me.lbWarranty.TabIndex = 73
        Me.lbWarranty.Text = "Warranty"
        '
        'lbTags
        '
        Me.lbTags.AutoSize = true
        Me.lbTags.CustomStyle = "stTitle"
        Me.lbTags.Location = New System.Drawing.Point(21, 387)
        Me.lbTags.Name = "lbTags"
        Me.lbTags.Size = New System.Drawing.Size(50, 27)
        Me.lbTags.TabIndex = 73
        Me.lbTags.Text = "Tags"
        '
        'lbAquisition
        '
        Me.lbAquisition.AutoSize = true
        Me.lbAquisition.CustomStyle = "stTitle"
        Me.lbAquisition.Location = New System.Drawing.Point(495, 337)
        Me.lbAquisition.Name = "lbAquisition"
        Me.lbAquisition.Size = New System.Drawing.Size(97, 27)
        Me.lbAquisition.TabIndex = 73
        Me.lbAquisition.Text = "Aquisition"
        '
        'EquNavigator
        '
        Me.EquNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
        Me.EquNavigator.Controls.Add(Me.navGeneral)
        Me.EquNavigator.Controls.Add(Me.navAnalysis)
        Me.EquNavigator.Controls.Add(Me.navBOM)
        Me.EquNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.EquNavigator.Location = New System.Drawing.Point(0, 0)
        Me.EquNavigator.Name = "EquNavigator"
        Me.EquNavigator.SelectedIndex = 0
        Me.EquNavigator.Size = New System.Drawing.Size(813, 579)
        Me.EquNavigator.TabIndex = 0
        Me.EquNavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = true
        Me.navGeneral.Controls.Add(Me.ParentEquKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.key)
        Me.navGeneral.Controls.Add(Me.CalendarLink2)
        Me.navGeneral.Controls.Add(Me.CalendarLink1)
        Me.navGeneral.Controls.Add(Me.TdateLink)
        Me.navGeneral.Controls.Add(Me.EMPQueryLink)
        Me.navGeneral.Controls.Add(Me.QueryLink5)
        Me.navGeneral.Controls.Add(Me.EquStatusQueryLink)
        Me.navGeneral.Controls.Add(Me.QueryLink3)
        Me.navGeneral.Controls.Add(Me.QueryLink2)
        Me.navGeneral.Controls.Add(Me.ParentEquQueryLink)
        Me.navGeneral.Controls.Add(Me.LOCQueryLink)
        Me.navGeneral.Controls.Add(Me.QueryLink1)
        Me.navGeneral.Controls.Add(Me.QueryLink7)
        Me.navGeneral.Controls.Add(Me.lbGeneral)
        Me.navGeneral.Controls.Add(Me.EquNoLabel)
        Me.navGeneral.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DescriptnLabel)
        Me.navGeneral.Controls.Add(Me.lbWarranty)
        Me.navGeneral.Controls.Add(Me.LocationKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.lbAquisition)
        Me.navGeneral.Controls.Add(Me.ParentEquLabel)
        Me.navGeneral.Controls.Add(Me.LocationLabel)
        Me.navGeneral.Controls.Add(Me.lbTags)
        Me.navGeneral.Controls.Add(Me.DeptIdKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DeptIdLabel)
        Me.navGeneral.Controls.Add(Me.SalvageValueLabel)
        Me.navGeneral.Controls.Add(Me.AssetCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.SalvageValueKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AssetCodeLabel)
        Me.navGeneral.Controls.Add(Me.PurchasePriceLabel)
        Me.navGeneral.Controls.Add(Me.StatusKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PurchasePriceKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.StatusLabel)
        Me.navGeneral.Controls.Add(Me.DateAcquiredLabel)
        Me.navGeneral.Controls.Add(Me.CriticalityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DateAcquiredKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CriticalityLabel)
        Me.navGeneral.Controls.Add(Me.DateDisposedLabel)
        Me.navGeneral.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DateDisposedKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.EmplCodeLabel)
        Me.navGeneral.Controls.Add(Me.VendorLabel)
        Me.navGeneral.Controls.Add(Me.NotesToTechKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.VendorKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.NotesToTechLabel)
        Me.navGeneral.Controls.Add(Me.ContractorKryptonLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel5)
        Me.navGeneral.Controls.Add(Me.KryptonLabel2)
        Me.navGeneral.Controls.Add(Me.KryptonLabel4)
        Me.navGeneral.Controls.Add(Me.KryptonLabel3)
        Me.navGeneral.Controls.Add(Me.KryptonLabel16)
        Me.navGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navGeneral.Controls.Add(Me.CommentsLabel)
        Me.navGeneral.Controls.Add(Me.ModelNumberKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CommentsKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ModelNumberLabel)
        Me.navGeneral.Controls.Add(Me.WarrantyNotesLabel)
        Me.navGeneral.Controls.Add(Me.SerialNumberKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.WarrantyNotesKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.SerialNumberLabel)
        Me.navGeneral.Controls.Add(Me.WarrantyExpiryLabel)
        Me.navGeneral.Controls.Add(Me.ManufacturerKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.WarrantyExpiryKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ManufacturerLabel)
        Me.navGeneral.Controls.Add(Me.WarrantyContractLabel)
        Me.navGeneral.Controls.Add(Me.ContractorKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.WarrantyContractKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ContractorLabel)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(805, 553)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'ParentEquKryptonTextBox
        '
        Me.ParentEquKryptonTextBox.AllowDrag = false
        Me.ParentEquKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "ParentEqu", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ParentEquKryptonTextBox.Location = New System.Drawing.Point(162, 145)
        Me.ParentEquKryptonTextBox.Name = "ParentEquKryptonTextBox"
        Me.ParentEquKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ParentEquKryptonTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.EquNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(138, 49)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(183, 36)
        Me.key.TabIndex = 0
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.WarrantyExpiryKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(748, 117)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 76
        Me.CalendarLink2.TabStop = false
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DateDisposedKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(748, 443)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 76
        Me.CalendarLink1.TabStop = false
        '
        'TdateLink
        '
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.DateAcquiredKryptonTextBox
        Me.TdateLink.LinkLabel = Nothing
        Me.TdateLink.Location = New System.Drawing.Point(748, 415)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(22, 22)
        Me.TdateLink.TabIndex = 76
        Me.TdateLink.TabStop = false
        '
        'EMPQueryLink
        '
        Me.EMPQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.EMPQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.EMPQueryLink.DescriptionLabel = Me.KryptonLabel4
        Me.EMPQueryLink.DescriptionTextBox = Nothing
        Me.EMPQueryLink.LinkLabel = Me.EmplCodeLabel
        Me.EMPQueryLink.LinkSourceCode = "EMP"
        Me.EMPQueryLink.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.EMPQueryLink.Location = New System.Drawing.Point(269, 297)
        Me.EMPQueryLink.Name = "EMPQueryLink"
        Me.EMPQueryLink.Prompt = ""
        Me.EMPQueryLink.Size = New System.Drawing.Size(25, 22)
        Me.EMPQueryLink.TabIndex = 75
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Me.CriticalityLabel
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.CriticalityKryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(268, 269)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink5.TabIndex = 75
        '
        'EquStatusQueryLink
        '
        Me.EquStatusQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.EquStatusQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.EquStatusQueryLink.DescriptionLabel = Nothing
        Me.EquStatusQueryLink.DescriptionTextBox = Nothing
        Me.EquStatusQueryLink.LinkLabel = Me.StatusLabel
        Me.EquStatusQueryLink.LinkSourceCode = "EquStatus"
        Me.EquStatusQueryLink.LinkTextBox = Me.StatusKryptonTextBox
        Me.EquStatusQueryLink.Location = New System.Drawing.Point(268, 241)
        Me.EquStatusQueryLink.Name = "EquStatusQueryLink"
        Me.EquStatusQueryLink.Prompt = ""
        Me.EquStatusQueryLink.Size = New System.Drawing.Size(25, 22)
        Me.EquStatusQueryLink.TabIndex = 75
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "AR"
        Me.QueryLink3.LinkTextBox = Me.AssetCodeKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(268, 213)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink3.TabIndex = 75
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Me.DeptIdLabel
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.DeptIdKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(268, 185)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 75
        '
        'ParentEquQueryLink
        '
        Me.ParentEquQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ParentEquQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.ParentEquQueryLink.DescriptionLabel = Me.KryptonLabel16
        Me.ParentEquQueryLink.DescriptionTextBox = Nothing
        Me.ParentEquQueryLink.LinkLabel = Me.ParentEquLabel
        Me.ParentEquQueryLink.LinkSourceCode = "EQU"
        Me.ParentEquQueryLink.LinkTextBox = Me.ParentEquKryptonTextBox
        Me.ParentEquQueryLink.Location = New System.Drawing.Point(268, 145)
        Me.ParentEquQueryLink.Name = "ParentEquQueryLink"
        Me.ParentEquQueryLink.Prompt = ""
        Me.ParentEquQueryLink.Size = New System.Drawing.Size(25, 22)
        Me.ParentEquQueryLink.TabIndex = 75
        '
        'LOCQueryLink
        '
        Me.LOCQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LOCQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.LOCQueryLink.DescriptionLabel = Me.KryptonLabel1
        Me.LOCQueryLink.DescriptionTextBox = Nothing
        Me.LOCQueryLink.LinkLabel = Me.LocationLabel
        Me.LOCQueryLink.LinkSourceCode = "LOC"
        Me.LOCQueryLink.LinkTextBox = Me.LocationKryptonTextBox
        Me.LOCQueryLink.Location = New System.Drawing.Point(268, 117)
        Me.LOCQueryLink.Name = "LOCQueryLink"
        Me.LOCQueryLink.Prompt = ""
        Me.LOCQueryLink.Size = New System.Drawing.Size(25, 22)
        Me.LOCQueryLink.TabIndex = 75
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.ContractorKryptonLabel
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Me.ContractorLabel
        Me.QueryLink1.LinkSourceCode = "CL"
        Me.QueryLink1.LinkTextBox = Me.ContractorKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(751, 61)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 75
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Me.VendorLabel
        Me.QueryLink7.LinkSourceCode = "CL"
        Me.QueryLink7.LinkTextBox = Me.VendorKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(751, 387)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink7.TabIndex = 75
        '
        'navAnalysis
        '
        Me.navAnalysis.AutoScroll = true
        Me.navAnalysis.Controls.Add(Me.KryptonLabel15)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel13)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel9)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel14)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel12)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel8)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel11)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel7)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel10)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel6)
        Me.navAnalysis.Controls.Add(Me.QueryLink17)
        Me.navAnalysis.Controls.Add(Me.QueryLink16)
        Me.navAnalysis.Controls.Add(Me.QueryLink15)
        Me.navAnalysis.Controls.Add(Me.QueryLink11)
        Me.navAnalysis.Controls.Add(Me.QueryLink14)
        Me.navAnalysis.Controls.Add(Me.QueryLink9)
        Me.navAnalysis.Controls.Add(Me.QueryLink13)
        Me.navAnalysis.Controls.Add(Me.QueryLink10)
        Me.navAnalysis.Controls.Add(Me.QueryLink12)
        Me.navAnalysis.Controls.Add(Me.QueryLink8)
        Me.navAnalysis.Controls.Add(Me.Eq9Label)
        Me.navAnalysis.Controls.Add(Me.Eq9KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq8Label)
        Me.navAnalysis.Controls.Add(Me.Eq8KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq7Label)
        Me.navAnalysis.Controls.Add(Me.Eq7KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq6Label)
        Me.navAnalysis.Controls.Add(Me.Eq6KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq5Label)
        Me.navAnalysis.Controls.Add(Me.Eq5KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq4Label)
        Me.navAnalysis.Controls.Add(Me.Eq4KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq3Label)
        Me.navAnalysis.Controls.Add(Me.Eq3KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq2Label)
        Me.navAnalysis.Controls.Add(Me.Eq2KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq1Label)
        Me.navAnalysis.Controls.Add(Me.Eq1KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.Eq0Label)
        Me.navAnalysis.Controls.Add(Me.Eq0KryptonTextBox)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(100, 100)
        Me.navAnalysis.TabIndex = 1
        Me.navAnalysis.Text = "Analysis"
        '
        'QueryLink17
        '
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLink17.DescriptionTextBox = Nothing
        Me.QueryLink17.LinkLabel = Me.Eq9Label
        Me.QueryLink17.LinkSourceCode = ""
        Me.QueryLink17.LinkTextBox = Me.Eq9KryptonTextBox
        Me.QueryLink17.Location = New System.Drawing.Point(334, 321)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink17.TabIndex = 76
        '
        'Eq9KryptonTextBox
        '
        Me.Eq9KryptonTextBox.AllowDrag = false
        Me.Eq9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq9", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq9KryptonTextBox.Location = New System.Drawing.Point(228, 321)
        Me.Eq9KryptonTextBox.Name = "Eq9KryptonTextBox"
        Me.Eq9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq9KryptonTextBox.TabIndex = 10
        '
        'QueryLink16
        '
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLink16.DescriptionTextBox = Nothing
        Me.QueryLink16.LinkLabel = Me.Eq8Label
        Me.QueryLink16.LinkSourceCode = ""
        Me.QueryLink16.LinkTextBox = Me.Eq8KryptonTextBox
        Me.QueryLink16.Location = New System.Drawing.Point(334, 293)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink16.TabIndex = 76
        '
        'Eq8KryptonTextBox
        '
        Me.Eq8KryptonTextBox.AllowDrag = false
        Me.Eq8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq8", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq8KryptonTextBox.Location = New System.Drawing.Point(228, 293)
        Me.Eq8KryptonTextBox.Name = "Eq8KryptonTextBox"
        Me.Eq8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq8KryptonTextBox.TabIndex = 9
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Me.KryptonLabel13
        Me.QueryLink15.DescriptionTextBox = Nothing
        Me.QueryLink15.LinkLabel = Me.Eq7Label
        Me.QueryLink15.LinkSourceCode = ""
        Me.QueryLink15.LinkTextBox = Me.Eq7KryptonTextBox
        Me.QueryLink15.Location = New System.Drawing.Point(334, 265)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink15.TabIndex = 76
        '
        'Eq7KryptonTextBox
        '
        Me.Eq7KryptonTextBox.AllowDrag = false
        Me.Eq7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq7", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq7KryptonTextBox.Location = New System.Drawing.Point(228, 265)
        Me.Eq7KryptonTextBox.Name = "Eq7KryptonTextBox"
        Me.Eq7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq7KryptonTextBox.TabIndex = 8
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Me.Eq3Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.Eq3KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(334, 153)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink11.TabIndex = 76
        '
        'Eq3KryptonTextBox
        '
        Me.Eq3KryptonTextBox.AllowDrag = false
        Me.Eq3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq3KryptonTextBox.Location = New System.Drawing.Point(228, 153)
        Me.Eq3KryptonTextBox.Name = "Eq3KryptonTextBox"
        Me.Eq3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq3KryptonTextBox.TabIndex = 4
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Me.Eq5Label
        Me.QueryLink14.LinkSourceCode = ""
        Me.QueryLink14.LinkTextBox = Me.Eq5KryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(334, 209)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink14.TabIndex = 76
        '
        'Eq5KryptonTextBox
        '
        Me.Eq5KryptonTextBox.AllowDrag = false
        Me.Eq5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq5KryptonTextBox.Location = New System.Drawing.Point(228, 209)
        Me.Eq5KryptonTextBox.Name = "Eq5KryptonTextBox"
        Me.Eq5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq5KryptonTextBox.TabIndex = 6
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Me.Eq1Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.Eq1KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(334, 97)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink9.TabIndex = 76
        '
        'Eq1KryptonTextBox
        '
        Me.Eq1KryptonTextBox.AllowDrag = false
        Me.Eq1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq1KryptonTextBox.Location = New System.Drawing.Point(228, 97)
        Me.Eq1KryptonTextBox.Name = "Eq1KryptonTextBox"
        Me.Eq1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq1KryptonTextBox.TabIndex = 2
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Me.Eq6Label
        Me.QueryLink13.LinkSourceCode = ""
        Me.QueryLink13.LinkTextBox = Me.Eq6KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(334, 237)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink13.TabIndex = 76
        '
        'Eq6KryptonTextBox
        '
        Me.Eq6KryptonTextBox.AllowDrag = false
        Me.Eq6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq6", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq6KryptonTextBox.Location = New System.Drawing.Point(228, 237)
        Me.Eq6KryptonTextBox.Name = "Eq6KryptonTextBox"
        Me.Eq6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq6KryptonTextBox.TabIndex = 7
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Me.Eq2Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.Eq2KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(334, 125)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink10.TabIndex = 76
        '
        'Eq2KryptonTextBox
        '
        Me.Eq2KryptonTextBox.AllowDrag = false
        Me.Eq2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq2KryptonTextBox.Location = New System.Drawing.Point(228, 125)
        Me.Eq2KryptonTextBox.Name = "Eq2KryptonTextBox"
        Me.Eq2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq2KryptonTextBox.TabIndex = 3
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Me.Eq4Label
        Me.QueryLink12.LinkSourceCode = ""
        Me.QueryLink12.LinkTextBox = Me.Eq4KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(334, 181)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink12.TabIndex = 76
        '
        'Eq4KryptonTextBox
        '
        Me.Eq4KryptonTextBox.AllowDrag = false
        Me.Eq4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq4KryptonTextBox.Location = New System.Drawing.Point(228, 181)
        Me.Eq4KryptonTextBox.Name = "Eq4KryptonTextBox"
        Me.Eq4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq4KryptonTextBox.TabIndex = 5
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Me.Eq0Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.Eq0KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(334, 69)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink8.TabIndex = 76
        '
        'Eq0KryptonTextBox
        '
        Me.Eq0KryptonTextBox.AllowDrag = false
        Me.Eq0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "Eq0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Eq0KryptonTextBox.Location = New System.Drawing.Point(228, 69)
        Me.Eq0KryptonTextBox.Name = "Eq0KryptonTextBox"
        Me.Eq0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Eq0KryptonTextBox.TabIndex = 1
        '
        'navBOM
        '
        Me.navBOM.AutoScroll = true
        Me.navBOM.Controls.Add(Me.GridEX1)
        Me.navBOM.Controls.Add(Me.lbBomID)
        Me.navBOM.Controls.Add(Me.QueryLink18)
        Me.navBOM.Controls.Add(Me.BomIdLabel)
        Me.navBOM.Controls.Add(Me.BomIdKryptonTextBox)
        Me.navBOM.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navBOM.Location = New System.Drawing.Point(0, 0)
        Me.navBOM.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navBOM.Name = "navBOM"
        Me.navBOM.Size = New System.Drawing.Size(805, 553)
        Me.navBOM.TabIndex = 2
        Me.navBOM.Text = "BOM"
        '
        'GridEX1
        '
        Me.GridEX1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.GridEX1.Location = New System.Drawing.Point(20, 83)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(773, 452)
        Me.GridEX1.TabIndex = 80
        '
        'QueryLink18
        '
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Me.lbBomID
        Me.QueryLink18.DescriptionTextBox = Nothing
        Me.QueryLink18.LinkLabel = Me.BomIdLabel
        Me.QueryLink18.LinkSourceCode = "BOM"
        Me.QueryLink18.LinkTextBox = Me.BomIdKryptonTextBox
        Me.QueryLink18.Location = New System.Drawing.Point(299, 35)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink18.TabIndex = 78
        '
        'BomIdKryptonTextBox
        '
        Me.BomIdKryptonTextBox.AllowDrag = false
        Me.BomIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EQUBindingSource, "BomId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BomIdKryptonTextBox.Location = New System.Drawing.Point(193, 35)
        Me.BomIdKryptonTextBox.Name = "BomIdKryptonTextBox"
        Me.BomIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BomIdKryptonTextBox.TabIndex = 0
        '
        'EQUUI
        '
        Me.Size = New System.Drawing.Size(815, 656)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.EQUBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.EquNavigator,System.ComponentModel.ISupportInitialize).EndInit
        Me.EquNavigator.ResumeLayout(false)
        Me.navGeneral.ResumeLayout(false)
        Me.key.ResumeLayout(false)
        Me.navAnalysis.ResumeLayout(false)
        Me.navBOM.ResumeLayout(false)
        CType(Me.GridEX1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

    End Sub
End Class
End Namespace
