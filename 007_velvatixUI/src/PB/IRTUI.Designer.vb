Imports velvatix.Helper
Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IRTUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Gizmox WebGUI Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Designer
    'It can be modified using the Gizmox WebGUI Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.IRTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ItemTemplateNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeFormatKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.AltItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.ItemTemplateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.COMMENTS = New Gizmox.WebGUI.Forms.Label()
        Me.CommCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeFormatLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnKryptonLabel = New Gizmox.WebGUI.Forms.Label()
        Me.COMMCODE = New Gizmox.WebGUI.Forms.Label()
        Me.CommentsTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ALTITEMCODE = New Gizmox.WebGUI.Forms.Label()
        Me.LOOKUP = New Gizmox.WebGUI.Forms.Label()
        Me.ItemTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IRTNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGENERAL = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.StockUnitKryptonLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitStockTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.SalesUnitKryptonLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitSaleTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbGeneral = New Gizmox.WebGUI.Forms.Label()
        Me.lbControl = New Gizmox.WebGUI.Forms.Label()
        Me.lbAssemblyLevel = New Gizmox.WebGUI.Forms.Label()
        Me.lbAllocation = New Gizmox.WebGUI.Forms.Label()
        Me.UnitWghtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StFreqTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProcessCompTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuppCntrlTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CustCntrlTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UNITSALE = New Gizmox.WebGUI.Forms.Label()
        Me.StFreq = New Gizmox.WebGUI.Forms.Label()
        Me.UNITSTOCK = New Gizmox.WebGUI.Forms.Label()
        Me.AssemblyLevelTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuppCntrl = New Gizmox.WebGUI.Forms.Label()
        Me.UNITWGHT = New Gizmox.WebGUI.Forms.Label()
        Me.AllocMethTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AllocMeth = New Gizmox.WebGUI.Forms.Label()
        Me.CustCntrl = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessComp = New Gizmox.WebGUI.Forms.Label()
        Me.AssemblyLevel = New Gizmox.WebGUI.Forms.Label()
        Me.navVALUE = New Gizmox.WebGUI.Forms.TabPage()
        Me.COSTINGVALUE = New Gizmox.WebGUI.Forms.Label()
        Me.LatCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AveCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StdCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefPurchPriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdPurchPriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE4 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BasePrice2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE3 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BasePrice4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE2 = New Gizmox.WebGUI.Forms.Label()
        Me.BASEPRICE1 = New Gizmox.WebGUI.Forms.Label()
        Me.UPDPURCHPRICE = New Gizmox.WebGUI.Forms.Label()
        Me.AVECOST = New Gizmox.WebGUI.Forms.Label()
        Me.PRICEUPDATEPLANNING = New Gizmox.WebGUI.Forms.Label()
        Me.DEFPURCHPRICE = New Gizmox.WebGUI.Forms.Label()
        Me.PURCHASEPRICE = New Gizmox.WebGUI.Forms.Label()
        Me.LATCOST = New Gizmox.WebGUI.Forms.Label()
        Me.STDCOST = New Gizmox.WebGUI.Forms.Label()
        Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
        Me.KryptonLabel20 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel19 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel18 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.lbAnalI0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkI9 = New velvatix.UI.QueryLink()
        Me.lbAnalI9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalI0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI4 = New velvatix.UI.QueryLink()
        Me.lbAnalI4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalI1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI8 = New velvatix.UI.QueryLink()
        Me.lbAnalI8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalI2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI3 = New velvatix.UI.QueryLink()
        Me.lbAnalI3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI7 = New velvatix.UI.QueryLink()
        Me.lbAnalI7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI2 = New velvatix.UI.QueryLink()
        Me.lbAnalI2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI6 = New velvatix.UI.QueryLink()
        Me.lbAnalI6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalI6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkI1 = New velvatix.UI.QueryLink()
        Me.lbAnalI1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkI5 = New velvatix.UI.QueryLink()
        Me.lbAnalI5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkI0 = New velvatix.UI.QueryLink()
        Me.navGLIACCOUNTS = New Gizmox.WebGUI.Forms.TabPage()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.SalesAcc = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkAcc0 = New velvatix.UI.QueryLink()
        Me.GliAccount8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SalesAccTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc5 = New velvatix.UI.QueryLink()
        Me.GliAccount3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchAccTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc9 = New velvatix.UI.QueryLink()
        Me.GliAccount7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GliAccount1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc4 = New velvatix.UI.QueryLink()
        Me.GliAccount2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc8 = New velvatix.UI.QueryLink()
        Me.GliAccount6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc3 = New velvatix.UI.QueryLink()
        Me.GliAccount1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc7 = New velvatix.UI.QueryLink()
        Me.GliAccount5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc2 = New velvatix.UI.QueryLink()
        Me.PurchAcc = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkAcc6 = New velvatix.UI.QueryLink()
        Me.GliAccount4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkAcc1 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.IRTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KPanel1.SuspendLayout()
        Me.key.SuspendLayout()
        Me.IRTNavigator.SuspendLayout()
        Me.navGENERAL.SuspendLayout()
        Me.navVALUE.SuspendLayout()
        Me.navAnalysis.SuspendLayout()
        Me.navGLIACCOUNTS.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.IRTNavigator)
        Me.WP.Controls.Add(Me.KPanel1)
        Me.WP.Size = New System.Drawing.Size(955, 635)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(957, 719)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'IRTBindingSource
        '
        Me.IRTBindingSource.DataSource = GetType(velvatix.BO.PB.IRT)
        '
        'KPanel1
        '
        Me.KPanel1.AutoScroll = True
        Me.KPanel1.Controls.Add(Me.ItemTemplateNameKryptonTextBox)
        Me.KPanel1.Controls.Add(Me.ItemCodeFormatKryptonTextBox)
        Me.KPanel1.Controls.Add(Me.QueryLink1)
        Me.KPanel1.Controls.Add(Me.key)
        Me.KPanel1.Controls.Add(Me.DescriptnTextBox)
        Me.KPanel1.Controls.Add(Me.LookupTextBox)
        Me.KPanel1.Controls.Add(Me.COMMENTS)
        Me.KPanel1.Controls.Add(Me.CommCodeTextBox)
        Me.KPanel1.Controls.Add(Me.ItemCodeFormatLabel)
        Me.KPanel1.Controls.Add(Me.DescriptnKryptonLabel)
        Me.KPanel1.Controls.Add(Me.COMMCODE)
        Me.KPanel1.Controls.Add(Me.CommentsTextBox)
        Me.KPanel1.Controls.Add(Me.ALTITEMCODE)
        Me.KPanel1.Controls.Add(Me.AltItemCodeTextBox)
        Me.KPanel1.Controls.Add(Me.LOOKUP)
        Me.KPanel1.Controls.Add(Me.ItemTemplateLabel)
        Me.KPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KPanel1.Name = "KPanel1"
        Me.KPanel1.Size = New System.Drawing.Size(955, 217)
        Me.KPanel1.TabIndex = 0
        '
        'ItemTemplateNameKryptonTextBox
        '
        Me.ItemTemplateNameKryptonTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ItemTemplateNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "ItemTemplateName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemTemplateNameKryptonTextBox.Location = New System.Drawing.Point(363, 22)
        Me.ItemTemplateNameKryptonTextBox.Name = "ItemTemplateNameKryptonTextBox"
        Me.ItemTemplateNameKryptonTextBox.Size = New System.Drawing.Size(565, 23)
        Me.ItemTemplateNameKryptonTextBox.TabIndex = 1
        '
        'ItemCodeFormatKryptonTextBox
        '
        Me.ItemCodeFormatKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "ItemCodeFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeFormatKryptonTextBox.Location = New System.Drawing.Point(189, 83)
        Me.ItemCodeFormatKryptonTextBox.Name = "ItemCodeFormatKryptonTextBox"
        Me.ItemCodeFormatKryptonTextBox.Size = New System.Drawing.Size(330, 23)
        Me.ItemCodeFormatKryptonTextBox.TabIndex = 2
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "IR"
        Me.QueryLink1.LinkTextBox = Me.AltItemCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(333, 168)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 22)
        Me.QueryLink1.TabIndex = 16
        Me.QueryLink1.TabStop = False
        '
        'AltItemCodeTextBox
        '
        Me.AltItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AltItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AltItemCodeTextBox.Location = New System.Drawing.Point(190, 169)
        Me.AltItemCodeTextBox.MaxLength = 15
        Me.AltItemCodeTextBox.Name = "AltItemCodeTextBox"
        Me.AltItemCodeTextBox.Size = New System.Drawing.Size(142, 23)
        Me.AltItemCodeTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.ItemTemplateTextBox)
        Me.key.Location = New System.Drawing.Point(168, 19)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(179, 30)
        Me.key.TabIndex = 0
        '
        'ItemTemplateTextBox
        '
        Me.ItemTemplateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "ItemTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemTemplateTextBox.Location = New System.Drawing.Point(21, 3)
        Me.ItemTemplateTextBox.MaxLength = 20
        Me.ItemTemplateTextBox.Name = "ItemTemplateTextBox"
        Me.ItemTemplateTextBox.Size = New System.Drawing.Size(143, 23)
        Me.ItemTemplateTextBox.TabIndex = 0
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(190, 112)
        Me.DescriptnTextBox.MaxLength = 30
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(290, 23)
        Me.DescriptnTextBox.TabIndex = 3
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(638, 169)
        Me.LookupTextBox.MaxLength = 10
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupTextBox.TabIndex = 7
        '
        'COMMENTS
        '
        Me.COMMENTS.AutoSize = True
        Me.COMMENTS.Location = New System.Drawing.Point(451, 141)
        Me.COMMENTS.Name = "COMMENTS"
        Me.COMMENTS.Size = New System.Drawing.Size(81, 20)
        Me.COMMENTS.TabIndex = 13
        Me.COMMENTS.Text = "Comments"
        '
        'CommCodeTextBox
        '
        Me.CommCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "CommCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommCodeTextBox.Location = New System.Drawing.Point(190, 141)
        Me.CommCodeTextBox.MaxLength = 15
        Me.CommCodeTextBox.Name = "CommCodeTextBox"
        Me.CommCodeTextBox.Size = New System.Drawing.Size(143, 23)
        Me.CommCodeTextBox.TabIndex = 4
        '
        'ItemCodeFormatLabel
        '
        Me.ItemCodeFormatLabel.AutoSize = True
        Me.ItemCodeFormatLabel.Location = New System.Drawing.Point(20, 86)
        Me.ItemCodeFormatLabel.Name = "ItemCodeFormatLabel"
        Me.ItemCodeFormatLabel.Size = New System.Drawing.Size(127, 20)
        Me.ItemCodeFormatLabel.TabIndex = 13
        Me.ItemCodeFormatLabel.Text = "Item Code Format"
        '
        'DescriptnKryptonLabel
        '
        Me.DescriptnKryptonLabel.AutoSize = True
        Me.DescriptnKryptonLabel.Location = New System.Drawing.Point(20, 115)
        Me.DescriptnKryptonLabel.Name = "DescriptnKryptonLabel"
        Me.DescriptnKryptonLabel.Size = New System.Drawing.Size(122, 20)
        Me.DescriptnKryptonLabel.TabIndex = 13
        Me.DescriptnKryptonLabel.Text = "Description"
        '
        'COMMCODE
        '
        Me.COMMCODE.AutoSize = True
        Me.COMMCODE.Location = New System.Drawing.Point(20, 144)
        Me.COMMCODE.Name = "COMMCODE"
        Me.COMMCODE.Size = New System.Drawing.Size(122, 20)
        Me.COMMCODE.TabIndex = 13
        Me.COMMCODE.Text = "Commodity Code"
        '
        'CommentsTextBox
        '
        Me.CommentsTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "Comments", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommentsTextBox.Location = New System.Drawing.Point(638, 141)
        Me.CommentsTextBox.MaxLength = 20
        Me.CommentsTextBox.Name = "CommentsTextBox"
        Me.CommentsTextBox.Size = New System.Drawing.Size(290, 23)
        Me.CommentsTextBox.TabIndex = 6
        '
        'ALTITEMCODE
        '
        Me.ALTITEMCODE.AutoSize = True
        Me.ALTITEMCODE.Location = New System.Drawing.Point(20, 172)
        Me.ALTITEMCODE.Name = "ALTITEMCODE"
        Me.ALTITEMCODE.Size = New System.Drawing.Size(101, 20)
        Me.ALTITEMCODE.TabIndex = 13
        Me.ALTITEMCODE.Text = "Alternate Item"
        '
        'LOOKUP
        '
        Me.LOOKUP.AutoSize = True
        Me.LOOKUP.Location = New System.Drawing.Point(451, 172)
        Me.LOOKUP.Name = "LOOKUP"
        Me.LOOKUP.Size = New System.Drawing.Size(58, 20)
        Me.LOOKUP.TabIndex = 13
        Me.LOOKUP.Text = "Lookup"
        '
        'ItemTemplateLabel
        '
        Me.ItemTemplateLabel.AutoSize = True
        Me.ItemTemplateLabel.Location = New System.Drawing.Point(21, 26)
        Me.ItemTemplateLabel.Name = "ItemTemplateLabel"
        Me.ItemTemplateLabel.Size = New System.Drawing.Size(103, 20)
        Me.ItemTemplateLabel.TabIndex = 13
        Me.ItemTemplateLabel.Text = "Item Template"
        '
        'IRTNavigator
        '
        Me.IRTNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.IRTNavigator.Controls.Add(Me.navGENERAL)
        Me.IRTNavigator.Controls.Add(Me.navVALUE)
        Me.IRTNavigator.Controls.Add(Me.navAnalysis)
        Me.IRTNavigator.Controls.Add(Me.navGLIACCOUNTS)
        Me.IRTNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.IRTNavigator.Location = New System.Drawing.Point(0, 217)
        Me.IRTNavigator.Name = "IRTNavigator"
        Me.IRTNavigator.SelectedIndex = 0
        Me.IRTNavigator.Size = New System.Drawing.Size(955, 425)
        Me.IRTNavigator.TabIndex = 1
        Me.IRTNavigator.Text = "KryptonNavigator1"
        '
        'navGENERAL
        '
        Me.navGENERAL.AutoScroll = True
        Me.navGENERAL.Controls.Add(Me.QueryLink3)
        Me.navGENERAL.Controls.Add(Me.QueryLink2)
        Me.navGENERAL.Controls.Add(Me.StockUnitKryptonLabel)
        Me.navGENERAL.Controls.Add(Me.SalesUnitKryptonLabel)
        Me.navGENERAL.Controls.Add(Me.lbGeneral)
        Me.navGENERAL.Controls.Add(Me.lbControl)
        Me.navGENERAL.Controls.Add(Me.UnitSaleTextBox)
        Me.navGENERAL.Controls.Add(Me.lbAssemblyLevel)
        Me.navGENERAL.Controls.Add(Me.UnitStockTextBox)
        Me.navGENERAL.Controls.Add(Me.lbAllocation)
        Me.navGENERAL.Controls.Add(Me.UnitWghtTextBox)
        Me.navGENERAL.Controls.Add(Me.StFreqTextBox)
        Me.navGENERAL.Controls.Add(Me.ProcessCompTextBox)
        Me.navGENERAL.Controls.Add(Me.SuppCntrlTextBox)
        Me.navGENERAL.Controls.Add(Me.CustCntrlTextBox)
        Me.navGENERAL.Controls.Add(Me.UNITSALE)
        Me.navGENERAL.Controls.Add(Me.StFreq)
        Me.navGENERAL.Controls.Add(Me.UNITSTOCK)
        Me.navGENERAL.Controls.Add(Me.AssemblyLevelTextBox)
        Me.navGENERAL.Controls.Add(Me.SuppCntrl)
        Me.navGENERAL.Controls.Add(Me.UNITWGHT)
        Me.navGENERAL.Controls.Add(Me.AllocMethTextBox)
        Me.navGENERAL.Controls.Add(Me.AllocMeth)
        Me.navGENERAL.Controls.Add(Me.CustCntrl)
        Me.navGENERAL.Controls.Add(Me.ProcessComp)
        Me.navGENERAL.Controls.Add(Me.AssemblyLevel)
        Me.navGENERAL.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGENERAL.Location = New System.Drawing.Point(0, 0)
        Me.navGENERAL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGENERAL.Name = "navGENERAL"
        Me.navGENERAL.Size = New System.Drawing.Size(947, 399)
        Me.navGENERAL.TabIndex = 0
        Me.navGENERAL.Text = "navGENERAL"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.StockUnitKryptonLabel
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "UC"
        Me.QueryLink3.LinkTextBox = Me.UnitStockTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(338, 84)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 22)
        Me.QueryLink3.TabIndex = 27
        Me.QueryLink3.TabStop = False
        '
        'StockUnitKryptonLabel
        '
        Me.StockUnitKryptonLabel.Location = New System.Drawing.Point(372, 86)
        Me.StockUnitKryptonLabel.Name = "StockUnitKryptonLabel"
        Me.StockUnitKryptonLabel.Size = New System.Drawing.Size(176, 20)
        Me.StockUnitKryptonLabel.TabIndex = 25
        Me.StockUnitKryptonLabel.Text = "..."
        '
        'UnitStockTextBox
        '
        Me.UnitStockTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "UnitStock", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitStockTextBox.Location = New System.Drawing.Point(249, 83)
        Me.UnitStockTextBox.Name = "UnitStockTextBox"
        Me.UnitStockTextBox.Size = New System.Drawing.Size(82, 23)
        Me.UnitStockTextBox.TabIndex = 1
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.SalesUnitKryptonLabel
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "UC"
        Me.QueryLink2.LinkTextBox = Me.UnitSaleTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(338, 58)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 22)
        Me.QueryLink2.TabIndex = 28
        Me.QueryLink2.TabStop = False
        '
        'SalesUnitKryptonLabel
        '
        Me.SalesUnitKryptonLabel.Location = New System.Drawing.Point(372, 60)
        Me.SalesUnitKryptonLabel.Name = "SalesUnitKryptonLabel"
        Me.SalesUnitKryptonLabel.Size = New System.Drawing.Size(176, 20)
        Me.SalesUnitKryptonLabel.TabIndex = 26
        Me.SalesUnitKryptonLabel.Text = "..."
        '
        'UnitSaleTextBox
        '
        Me.UnitSaleTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "UnitSale", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitSaleTextBox.Location = New System.Drawing.Point(249, 57)
        Me.UnitSaleTextBox.Name = "UnitSaleTextBox"
        Me.UnitSaleTextBox.Size = New System.Drawing.Size(82, 23)
        Me.UnitSaleTextBox.TabIndex = 0
        '
        'lbGeneral
        '
        Me.lbGeneral.AutoSize = True
        Me.lbGeneral.CustomStyle = "stTitle"
        Me.lbGeneral.Location = New System.Drawing.Point(20, 20)
        Me.lbGeneral.Name = "lbGeneral"
        Me.lbGeneral.Size = New System.Drawing.Size(96, 30)
        Me.lbGeneral.TabIndex = 24
        Me.lbGeneral.Text = "General"
        '
        'lbControl
        '
        Me.lbControl.AutoSize = True
        Me.lbControl.CustomStyle = "stTitle"
        Me.lbControl.Location = New System.Drawing.Point(564, 21)
        Me.lbControl.Name = "lbControl"
        Me.lbControl.Size = New System.Drawing.Size(88, 30)
        Me.lbControl.TabIndex = 24
        Me.lbControl.Text = "Control"
        '
        'lbAssemblyLevel
        '
        Me.lbAssemblyLevel.AutoSize = True
        Me.lbAssemblyLevel.CustomStyle = "stTitle"
        Me.lbAssemblyLevel.Location = New System.Drawing.Point(564, 174)
        Me.lbAssemblyLevel.Name = "lbAssemblyLevel"
        Me.lbAssemblyLevel.Size = New System.Drawing.Size(113, 30)
        Me.lbAssemblyLevel.TabIndex = 24
        Me.lbAssemblyLevel.Text = "Assembly"
        '
        'lbAllocation
        '
        Me.lbAllocation.AutoSize = True
        Me.lbAllocation.CustomStyle = "stTitle"
        Me.lbAllocation.Location = New System.Drawing.Point(18, 173)
        Me.lbAllocation.Name = "lbAllocation"
        Me.lbAllocation.Size = New System.Drawing.Size(114, 30)
        Me.lbAllocation.TabIndex = 24
        Me.lbAllocation.Text = "Allocation"
        '
        'UnitWghtTextBox
        '
        Me.UnitWghtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "UnitWght", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitWghtTextBox.Location = New System.Drawing.Point(249, 109)
        Me.UnitWghtTextBox.Name = "UnitWghtTextBox"
        Me.UnitWghtTextBox.Size = New System.Drawing.Size(82, 23)
        Me.UnitWghtTextBox.TabIndex = 2
        '
        'StFreqTextBox
        '
        Me.StFreqTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.StFreqTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "StFreq", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StFreqTextBox.Location = New System.Drawing.Point(862, 58)
        Me.StFreqTextBox.MaxLength = 3
        Me.StFreqTextBox.Name = "StFreqTextBox"
        Me.StFreqTextBox.Size = New System.Drawing.Size(45, 23)
        Me.StFreqTextBox.TabIndex = 4
        '
        'ProcessCompTextBox
        '
        Me.ProcessCompTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ProcessCompTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "ProcessComp", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProcessCompTextBox.Location = New System.Drawing.Point(862, 241)
        Me.ProcessCompTextBox.MaxLength = 1
        Me.ProcessCompTextBox.Name = "ProcessCompTextBox"
        Me.ProcessCompTextBox.Size = New System.Drawing.Size(45, 23)
        Me.ProcessCompTextBox.TabIndex = 8
        '
        'SuppCntrlTextBox
        '
        Me.SuppCntrlTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuppCntrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "SuppCntrl", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppCntrlTextBox.Location = New System.Drawing.Point(862, 86)
        Me.SuppCntrlTextBox.MaxLength = 1
        Me.SuppCntrlTextBox.Name = "SuppCntrlTextBox"
        Me.SuppCntrlTextBox.Size = New System.Drawing.Size(45, 23)
        Me.SuppCntrlTextBox.TabIndex = 5
        '
        'CustCntrlTextBox
        '
        Me.CustCntrlTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CustCntrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "CustCntrl", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CustCntrlTextBox.Location = New System.Drawing.Point(862, 114)
        Me.CustCntrlTextBox.MaxLength = 1
        Me.CustCntrlTextBox.Name = "CustCntrlTextBox"
        Me.CustCntrlTextBox.Size = New System.Drawing.Size(45, 23)
        Me.CustCntrlTextBox.TabIndex = 6
        '
        'UNITSALE
        '
        Me.UNITSALE.AutoSize = True
        Me.UNITSALE.Location = New System.Drawing.Point(17, 57)
        Me.UNITSALE.Name = "UNITSALE"
        Me.UNITSALE.Size = New System.Drawing.Size(77, 20)
        Me.UNITSALE.TabIndex = 12
        Me.UNITSALE.Text = "Sales Unit"
        '
        'StFreq
        '
        Me.StFreq.AutoSize = True
        Me.StFreq.Location = New System.Drawing.Point(564, 58)
        Me.StFreq.Name = "StFreq"
        Me.StFreq.Size = New System.Drawing.Size(151, 20)
        Me.StFreq.TabIndex = 12
        Me.StFreq.Text = "StockTake Frequency"
        '
        'UNITSTOCK
        '
        Me.UNITSTOCK.AutoSize = True
        Me.UNITSTOCK.Location = New System.Drawing.Point(17, 84)
        Me.UNITSTOCK.Name = "UNITSTOCK"
        Me.UNITSTOCK.Size = New System.Drawing.Size(77, 20)
        Me.UNITSTOCK.TabIndex = 12
        Me.UNITSTOCK.Text = "Stock Unit"
        '
        'AssemblyLevelTextBox
        '
        Me.AssemblyLevelTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AssemblyLevelTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AssemblyLevel", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssemblyLevelTextBox.Location = New System.Drawing.Point(862, 215)
        Me.AssemblyLevelTextBox.MaxLength = 1
        Me.AssemblyLevelTextBox.Name = "AssemblyLevelTextBox"
        Me.AssemblyLevelTextBox.Size = New System.Drawing.Size(45, 23)
        Me.AssemblyLevelTextBox.TabIndex = 7
        '
        'SuppCntrl
        '
        Me.SuppCntrl.AutoSize = True
        Me.SuppCntrl.Location = New System.Drawing.Point(564, 89)
        Me.SuppCntrl.Name = "SuppCntrl"
        Me.SuppCntrl.Size = New System.Drawing.Size(185, 20)
        Me.SuppCntrl.TabIndex = 12
        Me.SuppCntrl.Text = "Supplier Control"
        '
        'UNITWGHT
        '
        Me.UNITWGHT.AutoSize = True
        Me.UNITWGHT.Location = New System.Drawing.Point(17, 109)
        Me.UNITWGHT.Name = "UNITWGHT"
        Me.UNITWGHT.Size = New System.Drawing.Size(86, 20)
        Me.UNITWGHT.TabIndex = 12
        Me.UNITWGHT.Text = "Unit Weight"
        '
        'AllocMethTextBox
        '
        Me.AllocMethTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AllocMethTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AllocMeth", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AllocMethTextBox.Location = New System.Drawing.Point(332, 211)
        Me.AllocMethTextBox.MaxLength = 1
        Me.AllocMethTextBox.Name = "AllocMethTextBox"
        Me.AllocMethTextBox.Size = New System.Drawing.Size(43, 23)
        Me.AllocMethTextBox.TabIndex = 3
        '
        'AllocMeth
        '
        Me.AllocMeth.AutoSize = True
        Me.AllocMeth.Location = New System.Drawing.Point(17, 215)
        Me.AllocMeth.Name = "AllocMeth"
        Me.AllocMeth.Size = New System.Drawing.Size(210, 20)
        Me.AllocMeth.TabIndex = 12
        Me.AllocMeth.Text = "Allocation Method"
        '
        'CustCntrl
        '
        Me.CustCntrl.AutoSize = True
        Me.CustCntrl.Location = New System.Drawing.Point(564, 117)
        Me.CustCntrl.Name = "CustCntrl"
        Me.CustCntrl.Size = New System.Drawing.Size(194, 20)
        Me.CustCntrl.TabIndex = 12
        Me.CustCntrl.Text = "Customer Control"
        '
        'ProcessComp
        '
        Me.ProcessComp.AutoSize = True
        Me.ProcessComp.Location = New System.Drawing.Point(564, 242)
        Me.ProcessComp.Name = "ProcessComp"
        Me.ProcessComp.Size = New System.Drawing.Size(245, 20)
        Me.ProcessComp.TabIndex = 12
        Me.ProcessComp.Text = "Process Comp"
        '
        'AssemblyLevel
        '
        Me.AssemblyLevel.AutoSize = True
        Me.AssemblyLevel.Location = New System.Drawing.Point(564, 215)
        Me.AssemblyLevel.Name = "AssemblyLevel"
        Me.AssemblyLevel.Size = New System.Drawing.Size(139, 20)
        Me.AssemblyLevel.TabIndex = 12
        Me.AssemblyLevel.Text = "Assembly Level"
        '
        'navVALUE
        '
        Me.navVALUE.Controls.Add(Me.COSTINGVALUE)
        Me.navVALUE.Controls.Add(Me.LatCostTextBox)
        Me.navVALUE.Controls.Add(Me.AveCostTextBox)
        Me.navVALUE.Controls.Add(Me.StdCostTextBox)
        Me.navVALUE.Controls.Add(Me.DefPurchPriceTextBox)
        Me.navVALUE.Controls.Add(Me.UpdPurchPriceTextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE4)
        Me.navVALUE.Controls.Add(Me.BasePrice1TextBox)
        Me.navVALUE.Controls.Add(Me.BasePrice2TextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE3)
        Me.navVALUE.Controls.Add(Me.BasePrice3TextBox)
        Me.navVALUE.Controls.Add(Me.BasePrice4TextBox)
        Me.navVALUE.Controls.Add(Me.BASEPRICE2)
        Me.navVALUE.Controls.Add(Me.BASEPRICE1)
        Me.navVALUE.Controls.Add(Me.UPDPURCHPRICE)
        Me.navVALUE.Controls.Add(Me.AVECOST)
        Me.navVALUE.Controls.Add(Me.PRICEUPDATEPLANNING)
        Me.navVALUE.Controls.Add(Me.DEFPURCHPRICE)
        Me.navVALUE.Controls.Add(Me.PURCHASEPRICE)
        Me.navVALUE.Controls.Add(Me.LATCOST)
        Me.navVALUE.Controls.Add(Me.STDCOST)
        Me.navVALUE.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navVALUE.Location = New System.Drawing.Point(0, 0)
        Me.navVALUE.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navVALUE.Name = "navVALUE"
        Me.navVALUE.Size = New System.Drawing.Size(953, 386)
        Me.navVALUE.TabIndex = 1
        Me.navVALUE.Text = "navVALUE"
        '
        'COSTINGVALUE
        '
        Me.COSTINGVALUE.AutoSize = True
        Me.COSTINGVALUE.CustomStyle = "stTitle"
        Me.COSTINGVALUE.Location = New System.Drawing.Point(20, 13)
        Me.COSTINGVALUE.Name = "COSTINGVALUE"
        Me.COSTINGVALUE.Size = New System.Drawing.Size(157, 30)
        Me.COSTINGVALUE.TabIndex = 34
        Me.COSTINGVALUE.Text = "Costing Value"
        '
        'LatCostTextBox
        '
        Me.LatCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "LatCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LatCostTextBox.Location = New System.Drawing.Point(199, 77)
        Me.LatCostTextBox.Name = "LatCostTextBox"
        Me.LatCostTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LatCostTextBox.TabIndex = 2
        '
        'AveCostTextBox
        '
        Me.AveCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AveCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AveCostTextBox.Location = New System.Drawing.Point(199, 105)
        Me.AveCostTextBox.Name = "AveCostTextBox"
        Me.AveCostTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AveCostTextBox.TabIndex = 3
        '
        'StdCostTextBox
        '
        Me.StdCostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "StdCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StdCostTextBox.Location = New System.Drawing.Point(199, 49)
        Me.StdCostTextBox.Name = "StdCostTextBox"
        Me.StdCostTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StdCostTextBox.TabIndex = 1
        '
        'DefPurchPriceTextBox
        '
        Me.DefPurchPriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "DefPurchPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefPurchPriceTextBox.Location = New System.Drawing.Point(646, 77)
        Me.DefPurchPriceTextBox.Name = "DefPurchPriceTextBox"
        Me.DefPurchPriceTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DefPurchPriceTextBox.TabIndex = 4
        '
        'UpdPurchPriceTextBox
        '
        Me.UpdPurchPriceTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.UpdPurchPriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "UpdPurchPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdPurchPriceTextBox.Location = New System.Drawing.Point(646, 105)
        Me.UpdPurchPriceTextBox.MaxLength = 1
        Me.UpdPurchPriceTextBox.Name = "UpdPurchPriceTextBox"
        Me.UpdPurchPriceTextBox.Size = New System.Drawing.Size(56, 23)
        Me.UpdPurchPriceTextBox.TabIndex = 5
        '
        'BASEPRICE4
        '
        Me.BASEPRICE4.AutoSize = True
        Me.BASEPRICE4.Location = New System.Drawing.Point(25, 290)
        Me.BASEPRICE4.Name = "BASEPRICE4"
        Me.BASEPRICE4.Size = New System.Drawing.Size(93, 20)
        Me.BASEPRICE4.TabIndex = 38
        Me.BASEPRICE4.Text = "Base Price 4"
        '
        'BasePrice1TextBox
        '
        Me.BasePrice1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "BasePrice1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice1TextBox.Location = New System.Drawing.Point(199, 199)
        Me.BasePrice1TextBox.Name = "BasePrice1TextBox"
        Me.BasePrice1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePrice1TextBox.TabIndex = 6
        '
        'BasePrice2TextBox
        '
        Me.BasePrice2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "BasePrice2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice2TextBox.Location = New System.Drawing.Point(199, 227)
        Me.BasePrice2TextBox.Name = "BasePrice2TextBox"
        Me.BasePrice2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePrice2TextBox.TabIndex = 7
        '
        'BASEPRICE3
        '
        Me.BASEPRICE3.AutoSize = True
        Me.BASEPRICE3.Location = New System.Drawing.Point(24, 262)
        Me.BASEPRICE3.Name = "BASEPRICE3"
        Me.BASEPRICE3.Size = New System.Drawing.Size(93, 20)
        Me.BASEPRICE3.TabIndex = 38
        Me.BASEPRICE3.Text = "Base Price 3"
        '
        'BasePrice3TextBox
        '
        Me.BasePrice3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "BasePrice3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice3TextBox.Location = New System.Drawing.Point(199, 255)
        Me.BasePrice3TextBox.Name = "BasePrice3TextBox"
        Me.BasePrice3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePrice3TextBox.TabIndex = 8
        '
        'BasePrice4TextBox
        '
        Me.BasePrice4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "BasePrice4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BasePrice4TextBox.Location = New System.Drawing.Point(199, 283)
        Me.BasePrice4TextBox.Name = "BasePrice4TextBox"
        Me.BasePrice4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.BasePrice4TextBox.TabIndex = 9
        '
        'BASEPRICE2
        '
        Me.BASEPRICE2.AutoSize = True
        Me.BASEPRICE2.Location = New System.Drawing.Point(25, 234)
        Me.BASEPRICE2.Name = "BASEPRICE2"
        Me.BASEPRICE2.Size = New System.Drawing.Size(93, 20)
        Me.BASEPRICE2.TabIndex = 38
        Me.BASEPRICE2.Text = "Base Price 2"
        '
        'BASEPRICE1
        '
        Me.BASEPRICE1.AutoSize = True
        Me.BASEPRICE1.Location = New System.Drawing.Point(24, 206)
        Me.BASEPRICE1.Name = "BASEPRICE1"
        Me.BASEPRICE1.Size = New System.Drawing.Size(93, 20)
        Me.BASEPRICE1.TabIndex = 38
        Me.BASEPRICE1.Text = "Base Price 1"
        '
        'UPDPURCHPRICE
        '
        Me.UPDPURCHPRICE.AutoSize = True
        Me.UPDPURCHPRICE.Location = New System.Drawing.Point(411, 108)
        Me.UPDPURCHPRICE.Name = "UPDPURCHPRICE"
        Me.UPDPURCHPRICE.Size = New System.Drawing.Size(202, 20)
        Me.UPDPURCHPRICE.TabIndex = 37
        Me.UPDPURCHPRICE.Text = "Update Purchase Price"
        '
        'AVECOST
        '
        Me.AVECOST.AutoSize = True
        Me.AVECOST.Location = New System.Drawing.Point(25, 111)
        Me.AVECOST.Name = "AVECOST"
        Me.AVECOST.Size = New System.Drawing.Size(65, 20)
        Me.AVECOST.TabIndex = 37
        Me.AVECOST.Text = "Average"
        '
        'PRICEUPDATEPLANNING
        '
        Me.PRICEUPDATEPLANNING.AutoSize = True
        Me.PRICEUPDATEPLANNING.CustomStyle = "stTitle"
        Me.PRICEUPDATEPLANNING.Location = New System.Drawing.Point(19, 152)
        Me.PRICEUPDATEPLANNING.Name = "PRICEUPDATEPLANNING"
        Me.PRICEUPDATEPLANNING.Size = New System.Drawing.Size(243, 30)
        Me.PRICEUPDATEPLANNING.TabIndex = 34
        Me.PRICEUPDATEPLANNING.Text = "Price Update Planning"
        '
        'DEFPURCHPRICE
        '
        Me.DEFPURCHPRICE.AutoSize = True
        Me.DEFPURCHPRICE.Location = New System.Drawing.Point(411, 80)
        Me.DEFPURCHPRICE.Name = "DEFPURCHPRICE"
        Me.DEFPURCHPRICE.Size = New System.Drawing.Size(158, 20)
        Me.DEFPURCHPRICE.TabIndex = 37
        Me.DEFPURCHPRICE.Text = "Default Purchase Price"
        '
        'PURCHASEPRICE
        '
        Me.PURCHASEPRICE.AutoSize = True
        Me.PURCHASEPRICE.CustomStyle = "stTitle"
        Me.PURCHASEPRICE.Location = New System.Drawing.Point(411, 13)
        Me.PURCHASEPRICE.Name = "PURCHASEPRICE"
        Me.PURCHASEPRICE.Size = New System.Drawing.Size(188, 30)
        Me.PURCHASEPRICE.TabIndex = 34
        Me.PURCHASEPRICE.Text = "Purchasing Price"
        '
        'LATCOST
        '
        Me.LATCOST.AutoSize = True
        Me.LATCOST.Location = New System.Drawing.Point(25, 83)
        Me.LATCOST.Name = "LATCOST"
        Me.LATCOST.Size = New System.Drawing.Size(50, 20)
        Me.LATCOST.TabIndex = 37
        Me.LATCOST.Text = "Latest"
        '
        'STDCOST
        '
        Me.STDCOST.AutoSize = True
        Me.STDCOST.Location = New System.Drawing.Point(25, 55)
        Me.STDCOST.Name = "STDCOST"
        Me.STDCOST.Size = New System.Drawing.Size(70, 20)
        Me.STDCOST.TabIndex = 37
        Me.STDCOST.Text = "Standard"
        '
        'navAnalysis
        '
        Me.navAnalysis.Controls.Add(Me.KryptonLabel20)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel19)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel18)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel17)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel16)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel15)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel14)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel13)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel12)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel11)
        Me.navAnalysis.Controls.Add(Me.lbAnalI0)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI9)
        Me.navAnalysis.Controls.Add(Me.AnalI0TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI4)
        Me.navAnalysis.Controls.Add(Me.AnalI1TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI8)
        Me.navAnalysis.Controls.Add(Me.AnalI2TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI3)
        Me.navAnalysis.Controls.Add(Me.AnalI3TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI7)
        Me.navAnalysis.Controls.Add(Me.AnalI4TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI2)
        Me.navAnalysis.Controls.Add(Me.AnalI5TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI6)
        Me.navAnalysis.Controls.Add(Me.AnalI6TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI1)
        Me.navAnalysis.Controls.Add(Me.AnalI7TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI5)
        Me.navAnalysis.Controls.Add(Me.AnalI8TextBox)
        Me.navAnalysis.Controls.Add(Me.QueryLinkI0)
        Me.navAnalysis.Controls.Add(Me.AnalI9TextBox)
        Me.navAnalysis.Controls.Add(Me.lbAnalI9)
        Me.navAnalysis.Controls.Add(Me.lbAnalI5)
        Me.navAnalysis.Controls.Add(Me.lbAnalI4)
        Me.navAnalysis.Controls.Add(Me.lbAnalI1)
        Me.navAnalysis.Controls.Add(Me.lbAnalI8)
        Me.navAnalysis.Controls.Add(Me.lbAnalI6)
        Me.navAnalysis.Controls.Add(Me.lbAnalI3)
        Me.navAnalysis.Controls.Add(Me.lbAnalI2)
        Me.navAnalysis.Controls.Add(Me.lbAnalI7)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(953, 386)
        Me.navAnalysis.TabIndex = 2
        Me.navAnalysis.Text = "navAnalysis"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(373, 280)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel20.TabIndex = 45
        Me.KryptonLabel20.Text = "..."
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(373, 252)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel19.TabIndex = 45
        Me.KryptonLabel19.Text = "..."
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(373, 224)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel18.TabIndex = 45
        Me.KryptonLabel18.Text = "..."
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(373, 196)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel17.TabIndex = 45
        Me.KryptonLabel17.Text = "..."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(373, 168)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel16.TabIndex = 45
        Me.KryptonLabel16.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(373, 139)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel15.TabIndex = 45
        Me.KryptonLabel15.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(373, 111)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel14.TabIndex = 45
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(373, 83)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel13.TabIndex = 45
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(373, 55)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 45
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(373, 27)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 45
        Me.KryptonLabel11.Text = "..."
        '
        'lbAnalI0
        '
        Me.lbAnalI0.AutoSize = True
        Me.lbAnalI0.ClientMode = False
        Me.lbAnalI0.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI0.Location = New System.Drawing.Point(23, 24)
        Me.lbAnalI0.Name = "lbAnalI0"
        Me.lbAnalI0.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI0.TabIndex = 22
        Me.lbAnalI0.TabStop = True
        Me.lbAnalI0.Text = "I0"
        '
        'QueryLinkI9
        '
        Me.QueryLinkI9.AutoSize = True
        Me.QueryLinkI9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI9.DescriptionLabel = Me.KryptonLabel20
        Me.QueryLinkI9.LinkLabel = Me.lbAnalI9
        Me.QueryLinkI9.LinkSourceCode = "I9"
        Me.QueryLinkI9.LinkTextBox = Me.AnalI9TextBox
        Me.QueryLinkI9.Location = New System.Drawing.Point(337, 277)
        Me.QueryLinkI9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI9.Name = "QueryLinkI9"
        Me.QueryLinkI9.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI9.TabIndex = 32
        Me.QueryLinkI9.TabStop = False
        '
        'lbAnalI9
        '
        Me.lbAnalI9.AutoSize = True
        Me.lbAnalI9.ClientMode = False
        Me.lbAnalI9.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI9.Location = New System.Drawing.Point(23, 287)
        Me.lbAnalI9.Name = "lbAnalI9"
        Me.lbAnalI9.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI9.TabIndex = 22
        Me.lbAnalI9.TabStop = True
        Me.lbAnalI9.Text = "I9"
        '
        'AnalI9TextBox
        '
        Me.AnalI9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI9TextBox.Location = New System.Drawing.Point(231, 277)
        Me.AnalI9TextBox.Name = "AnalI9TextBox"
        Me.AnalI9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI9TextBox.TabIndex = 9
        '
        'AnalI0TextBox
        '
        Me.AnalI0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI0TextBox.Location = New System.Drawing.Point(231, 24)
        Me.AnalI0TextBox.Name = "AnalI0TextBox"
        Me.AnalI0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI0TextBox.TabIndex = 0
        '
        'QueryLinkI4
        '
        Me.QueryLinkI4.AutoSize = True
        Me.QueryLinkI4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI4.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLinkI4.LinkLabel = Me.lbAnalI4
        Me.QueryLinkI4.LinkSourceCode = "I4"
        Me.QueryLinkI4.LinkTextBox = Me.AnalI4TextBox
        Me.QueryLinkI4.Location = New System.Drawing.Point(337, 136)
        Me.QueryLinkI4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI4.Name = "QueryLinkI4"
        Me.QueryLinkI4.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI4.TabIndex = 32
        Me.QueryLinkI4.TabStop = False
        '
        'lbAnalI4
        '
        Me.lbAnalI4.AutoSize = True
        Me.lbAnalI4.ClientMode = False
        Me.lbAnalI4.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI4.Location = New System.Drawing.Point(23, 139)
        Me.lbAnalI4.Name = "lbAnalI4"
        Me.lbAnalI4.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI4.TabIndex = 22
        Me.lbAnalI4.TabStop = True
        Me.lbAnalI4.Text = "I4"
        '
        'AnalI4TextBox
        '
        Me.AnalI4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI4TextBox.Location = New System.Drawing.Point(231, 136)
        Me.AnalI4TextBox.Name = "AnalI4TextBox"
        Me.AnalI4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI4TextBox.TabIndex = 4
        '
        'AnalI1TextBox
        '
        Me.AnalI1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI1TextBox.Location = New System.Drawing.Point(231, 52)
        Me.AnalI1TextBox.Name = "AnalI1TextBox"
        Me.AnalI1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI1TextBox.TabIndex = 1
        '
        'QueryLinkI8
        '
        Me.QueryLinkI8.AutoSize = True
        Me.QueryLinkI8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI8.DescriptionLabel = Me.KryptonLabel19
        Me.QueryLinkI8.LinkLabel = Me.lbAnalI8
        Me.QueryLinkI8.LinkSourceCode = "I8"
        Me.QueryLinkI8.LinkTextBox = Me.AnalI8TextBox
        Me.QueryLinkI8.Location = New System.Drawing.Point(337, 249)
        Me.QueryLinkI8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI8.Name = "QueryLinkI8"
        Me.QueryLinkI8.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI8.TabIndex = 33
        Me.QueryLinkI8.TabStop = False
        '
        'lbAnalI8
        '
        Me.lbAnalI8.AutoSize = True
        Me.lbAnalI8.ClientMode = False
        Me.lbAnalI8.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI8.Location = New System.Drawing.Point(23, 259)
        Me.lbAnalI8.Name = "lbAnalI8"
        Me.lbAnalI8.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI8.TabIndex = 22
        Me.lbAnalI8.TabStop = True
        Me.lbAnalI8.Text = "I8"
        '
        'AnalI8TextBox
        '
        Me.AnalI8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI8TextBox.Location = New System.Drawing.Point(231, 249)
        Me.AnalI8TextBox.Name = "AnalI8TextBox"
        Me.AnalI8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI8TextBox.TabIndex = 8
        '
        'AnalI2TextBox
        '
        Me.AnalI2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI2TextBox.Location = New System.Drawing.Point(231, 80)
        Me.AnalI2TextBox.Name = "AnalI2TextBox"
        Me.AnalI2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI2TextBox.TabIndex = 2
        '
        'QueryLinkI3
        '
        Me.QueryLinkI3.AutoSize = True
        Me.QueryLinkI3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI3.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLinkI3.LinkLabel = Me.lbAnalI3
        Me.QueryLinkI3.LinkSourceCode = "I3"
        Me.QueryLinkI3.LinkTextBox = Me.AnalI3TextBox
        Me.QueryLinkI3.Location = New System.Drawing.Point(337, 108)
        Me.QueryLinkI3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI3.Name = "QueryLinkI3"
        Me.QueryLinkI3.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI3.TabIndex = 33
        Me.QueryLinkI3.TabStop = False
        '
        'lbAnalI3
        '
        Me.lbAnalI3.AutoSize = True
        Me.lbAnalI3.ClientMode = False
        Me.lbAnalI3.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI3.Location = New System.Drawing.Point(23, 111)
        Me.lbAnalI3.Name = "lbAnalI3"
        Me.lbAnalI3.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI3.TabIndex = 22
        Me.lbAnalI3.TabStop = True
        Me.lbAnalI3.Text = "I3"
        '
        'AnalI3TextBox
        '
        Me.AnalI3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI3TextBox.Location = New System.Drawing.Point(231, 108)
        Me.AnalI3TextBox.Name = "AnalI3TextBox"
        Me.AnalI3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI3TextBox.TabIndex = 3
        '
        'QueryLinkI7
        '
        Me.QueryLinkI7.AutoSize = True
        Me.QueryLinkI7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI7.DescriptionLabel = Me.KryptonLabel18
        Me.QueryLinkI7.LinkLabel = Me.lbAnalI7
        Me.QueryLinkI7.LinkSourceCode = "I7"
        Me.QueryLinkI7.LinkTextBox = Me.AnalI7TextBox
        Me.QueryLinkI7.Location = New System.Drawing.Point(337, 221)
        Me.QueryLinkI7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI7.Name = "QueryLinkI7"
        Me.QueryLinkI7.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI7.TabIndex = 31
        Me.QueryLinkI7.TabStop = False
        '
        'lbAnalI7
        '
        Me.lbAnalI7.AutoSize = True
        Me.lbAnalI7.ClientMode = False
        Me.lbAnalI7.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI7.Location = New System.Drawing.Point(23, 231)
        Me.lbAnalI7.Name = "lbAnalI7"
        Me.lbAnalI7.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI7.TabIndex = 22
        Me.lbAnalI7.TabStop = True
        Me.lbAnalI7.Text = "I7"
        '
        'AnalI7TextBox
        '
        Me.AnalI7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI7TextBox.Location = New System.Drawing.Point(231, 221)
        Me.AnalI7TextBox.Name = "AnalI7TextBox"
        Me.AnalI7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI7TextBox.TabIndex = 7
        '
        'QueryLinkI2
        '
        Me.QueryLinkI2.AutoSize = True
        Me.QueryLinkI2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI2.DescriptionLabel = Me.KryptonLabel13
        Me.QueryLinkI2.LinkLabel = Me.lbAnalI2
        Me.QueryLinkI2.LinkSourceCode = "I2"
        Me.QueryLinkI2.LinkTextBox = Me.AnalI2TextBox
        Me.QueryLinkI2.Location = New System.Drawing.Point(337, 80)
        Me.QueryLinkI2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI2.Name = "QueryLinkI2"
        Me.QueryLinkI2.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI2.TabIndex = 31
        Me.QueryLinkI2.TabStop = False
        '
        'lbAnalI2
        '
        Me.lbAnalI2.AutoSize = True
        Me.lbAnalI2.ClientMode = False
        Me.lbAnalI2.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI2.Location = New System.Drawing.Point(23, 83)
        Me.lbAnalI2.Name = "lbAnalI2"
        Me.lbAnalI2.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI2.TabIndex = 22
        Me.lbAnalI2.TabStop = True
        Me.lbAnalI2.Text = "I2"
        '
        'AnalI5TextBox
        '
        Me.AnalI5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI5TextBox.Location = New System.Drawing.Point(231, 165)
        Me.AnalI5TextBox.Name = "AnalI5TextBox"
        Me.AnalI5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI5TextBox.TabIndex = 5
        '
        'QueryLinkI6
        '
        Me.QueryLinkI6.AutoSize = True
        Me.QueryLinkI6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI6.DescriptionLabel = Me.KryptonLabel17
        Me.QueryLinkI6.LinkLabel = Me.lbAnalI6
        Me.QueryLinkI6.LinkSourceCode = "I6"
        Me.QueryLinkI6.LinkTextBox = Me.AnalI6TextBox
        Me.QueryLinkI6.Location = New System.Drawing.Point(337, 192)
        Me.QueryLinkI6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI6.Name = "QueryLinkI6"
        Me.QueryLinkI6.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI6.TabIndex = 29
        Me.QueryLinkI6.TabStop = False
        '
        'lbAnalI6
        '
        Me.lbAnalI6.AutoSize = True
        Me.lbAnalI6.ClientMode = False
        Me.lbAnalI6.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI6.Location = New System.Drawing.Point(23, 203)
        Me.lbAnalI6.Name = "lbAnalI6"
        Me.lbAnalI6.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI6.TabIndex = 22
        Me.lbAnalI6.TabStop = True
        Me.lbAnalI6.Text = "I6"
        '
        'AnalI6TextBox
        '
        Me.AnalI6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "AnalI6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI6TextBox.Location = New System.Drawing.Point(231, 193)
        Me.AnalI6TextBox.Name = "AnalI6TextBox"
        Me.AnalI6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI6TextBox.TabIndex = 6
        '
        'QueryLinkI1
        '
        Me.QueryLinkI1.AutoSize = True
        Me.QueryLinkI1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI1.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLinkI1.LinkLabel = Me.lbAnalI1
        Me.QueryLinkI1.LinkSourceCode = "I1"
        Me.QueryLinkI1.LinkTextBox = Me.AnalI1TextBox
        Me.QueryLinkI1.Location = New System.Drawing.Point(337, 52)
        Me.QueryLinkI1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI1.Name = "QueryLinkI1"
        Me.QueryLinkI1.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI1.TabIndex = 29
        Me.QueryLinkI1.TabStop = False
        '
        'lbAnalI1
        '
        Me.lbAnalI1.AutoSize = True
        Me.lbAnalI1.ClientMode = False
        Me.lbAnalI1.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI1.Location = New System.Drawing.Point(23, 55)
        Me.lbAnalI1.Name = "lbAnalI1"
        Me.lbAnalI1.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI1.TabIndex = 22
        Me.lbAnalI1.TabStop = True
        Me.lbAnalI1.Text = "I1"
        '
        'QueryLinkI5
        '
        Me.QueryLinkI5.AutoSize = True
        Me.QueryLinkI5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI5.DescriptionLabel = Me.KryptonLabel16
        Me.QueryLinkI5.LinkLabel = Me.lbAnalI5
        Me.QueryLinkI5.LinkSourceCode = "I5"
        Me.QueryLinkI5.LinkTextBox = Me.AnalI5TextBox
        Me.QueryLinkI5.Location = New System.Drawing.Point(337, 165)
        Me.QueryLinkI5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI5.Name = "QueryLinkI5"
        Me.QueryLinkI5.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI5.TabIndex = 30
        Me.QueryLinkI5.TabStop = False
        '
        'lbAnalI5
        '
        Me.lbAnalI5.AutoSize = True
        Me.lbAnalI5.ClientMode = False
        Me.lbAnalI5.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI5.Location = New System.Drawing.Point(23, 172)
        Me.lbAnalI5.Name = "lbAnalI5"
        Me.lbAnalI5.Size = New System.Drawing.Size(23, 20)
        Me.lbAnalI5.TabIndex = 22
        Me.lbAnalI5.TabStop = True
        Me.lbAnalI5.Text = "I5"
        '
        'QueryLinkI0
        '
        Me.QueryLinkI0.AutoSize = True
        Me.QueryLinkI0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI0.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI0.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLinkI0.LinkLabel = Me.lbAnalI0
        Me.QueryLinkI0.LinkSourceCode = "I0"
        Me.QueryLinkI0.LinkTextBox = Me.AnalI0TextBox
        Me.QueryLinkI0.Location = New System.Drawing.Point(337, 24)
        Me.QueryLinkI0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI0.Name = "QueryLinkI0"
        Me.QueryLinkI0.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI0.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkI0.TabIndex = 30
        Me.QueryLinkI0.TabStop = False
        '
        'navGLIACCOUNTS
        '
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel10)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel6)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel9)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel8)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel3)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel5)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel7)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel2)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel4)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel1)
        Me.navGLIACCOUNTS.Controls.Add(Me.SalesAcc)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc0)
        Me.navGLIACCOUNTS.Controls.Add(Me.SalesAccTextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc5)
        Me.navGLIACCOUNTS.Controls.Add(Me.PurchAccTextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc9)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount1TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc4)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount2TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc8)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount3TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc3)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount4TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc7)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount5TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc2)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount6TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc6)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount7TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc1)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount8TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount8)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount4)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount3)
        Me.navGLIACCOUNTS.Controls.Add(Me.PurchAcc)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount7)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount5)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount2)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount1)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount6)
        Me.navGLIACCOUNTS.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGLIACCOUNTS.Location = New System.Drawing.Point(0, 0)
        Me.navGLIACCOUNTS.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGLIACCOUNTS.Name = "navGLIACCOUNTS"
        Me.navGLIACCOUNTS.Size = New System.Drawing.Size(947, 392)
        Me.navGLIACCOUNTS.TabIndex = 3
        Me.navGLIACCOUNTS.Text = "GLIACCOUNTS"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(400, 289)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 35
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(400, 176)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 34
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(400, 261)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 36
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(400, 233)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 38
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(400, 92)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel3.TabIndex = 37
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(400, 148)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel5.TabIndex = 30
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(400, 205)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 29
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(400, 64)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 31
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(400, 120)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel4.TabIndex = 33
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(400, 36)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 32
        Me.KryptonLabel1.Text = "..."
        '
        'SalesAcc
        '
        Me.SalesAcc.AutoSize = True
        Me.SalesAcc.ClientMode = False
        Me.SalesAcc.LinkColor = System.Drawing.Color.Blue
        Me.SalesAcc.Location = New System.Drawing.Point(26, 36)
        Me.SalesAcc.Name = "SalesAcc"
        Me.SalesAcc.Size = New System.Drawing.Size(121, 20)
        Me.SalesAcc.TabIndex = 24
        Me.SalesAcc.TabStop = True
        Me.SalesAcc.Text = "Sales Account"
        '
        'QueryLinkAcc0
        '
        Me.QueryLinkAcc0.AutoSize = True
        Me.QueryLinkAcc0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc0.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc0.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLinkAcc0.LinkLabel = Me.GliAccount8
        Me.QueryLinkAcc0.LinkSourceCode = "CA"
        Me.QueryLinkAcc0.LinkTextBox = Me.GliAccount8TextBox
        Me.QueryLinkAcc0.Location = New System.Drawing.Point(364, 282)
        Me.QueryLinkAcc0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc0.Name = "QueryLinkAcc0"
        Me.QueryLinkAcc0.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc0.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc0.TabIndex = 28
        Me.QueryLinkAcc0.TabStop = False
        '
        'GliAccount8
        '
        Me.GliAccount8.AutoSize = True
        Me.GliAccount8.ClientMode = False
        Me.GliAccount8.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount8.Location = New System.Drawing.Point(26, 292)
        Me.GliAccount8.Name = "GliAccount8"
        Me.GliAccount8.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount8.TabIndex = 26
        Me.GliAccount8.TabStop = True
        Me.GliAccount8.Text = "Account 8"
        '
        'GliAccount8TextBox
        '
        Me.GliAccount8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount8TextBox.Location = New System.Drawing.Point(262, 286)
        Me.GliAccount8TextBox.Name = "GliAccount8TextBox"
        Me.GliAccount8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount8TextBox.TabIndex = 9
        '
        'SalesAccTextBox
        '
        Me.SalesAccTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "SalesAcc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SalesAccTextBox.Location = New System.Drawing.Point(262, 33)
        Me.SalesAccTextBox.Name = "SalesAccTextBox"
        Me.SalesAccTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SalesAccTextBox.TabIndex = 0
        '
        'QueryLinkAcc5
        '
        Me.QueryLinkAcc5.AutoSize = True
        Me.QueryLinkAcc5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLinkAcc5.LinkLabel = Me.GliAccount3
        Me.QueryLinkAcc5.LinkSourceCode = "CA"
        Me.QueryLinkAcc5.LinkTextBox = Me.GliAccount3TextBox
        Me.QueryLinkAcc5.Location = New System.Drawing.Point(364, 143)
        Me.QueryLinkAcc5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc5.Name = "QueryLinkAcc5"
        Me.QueryLinkAcc5.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc5.TabIndex = 28
        Me.QueryLinkAcc5.TabStop = False
        '
        'GliAccount3
        '
        Me.GliAccount3.AutoSize = True
        Me.GliAccount3.ClientMode = False
        Me.GliAccount3.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount3.Location = New System.Drawing.Point(26, 151)
        Me.GliAccount3.Name = "GliAccount3"
        Me.GliAccount3.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount3.TabIndex = 26
        Me.GliAccount3.TabStop = True
        Me.GliAccount3.Text = "Account 3"
        '
        'GliAccount3TextBox
        '
        Me.GliAccount3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount3TextBox.Location = New System.Drawing.Point(262, 145)
        Me.GliAccount3TextBox.Name = "GliAccount3TextBox"
        Me.GliAccount3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount3TextBox.TabIndex = 4
        '
        'PurchAccTextBox
        '
        Me.PurchAccTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "PurchAcc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchAccTextBox.Location = New System.Drawing.Point(262, 61)
        Me.PurchAccTextBox.Name = "PurchAccTextBox"
        Me.PurchAccTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PurchAccTextBox.TabIndex = 1
        '
        'QueryLinkAcc9
        '
        Me.QueryLinkAcc9.AutoSize = True
        Me.QueryLinkAcc9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc9.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLinkAcc9.LinkLabel = Me.GliAccount7
        Me.QueryLinkAcc9.LinkSourceCode = "CA"
        Me.QueryLinkAcc9.LinkTextBox = Me.GliAccount7TextBox
        Me.QueryLinkAcc9.Location = New System.Drawing.Point(364, 254)
        Me.QueryLinkAcc9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc9.Name = "QueryLinkAcc9"
        Me.QueryLinkAcc9.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc9.TabIndex = 28
        Me.QueryLinkAcc9.TabStop = False
        '
        'GliAccount7
        '
        Me.GliAccount7.AutoSize = True
        Me.GliAccount7.ClientMode = False
        Me.GliAccount7.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount7.Location = New System.Drawing.Point(26, 264)
        Me.GliAccount7.Name = "GliAccount7"
        Me.GliAccount7.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount7.TabIndex = 27
        Me.GliAccount7.TabStop = True
        Me.GliAccount7.Text = "Account 7"
        '
        'GliAccount7TextBox
        '
        Me.GliAccount7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount7TextBox.Location = New System.Drawing.Point(262, 258)
        Me.GliAccount7TextBox.Name = "GliAccount7TextBox"
        Me.GliAccount7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount7TextBox.TabIndex = 8
        '
        'GliAccount1TextBox
        '
        Me.GliAccount1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount1TextBox.Location = New System.Drawing.Point(262, 89)
        Me.GliAccount1TextBox.Name = "GliAccount1TextBox"
        Me.GliAccount1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount1TextBox.TabIndex = 2
        '
        'QueryLinkAcc4
        '
        Me.QueryLinkAcc4.AutoSize = True
        Me.QueryLinkAcc4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLinkAcc4.LinkLabel = Me.GliAccount2
        Me.QueryLinkAcc4.LinkSourceCode = "CA"
        Me.QueryLinkAcc4.LinkTextBox = Me.GliAccount2TextBox
        Me.QueryLinkAcc4.Location = New System.Drawing.Point(364, 115)
        Me.QueryLinkAcc4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc4.Name = "QueryLinkAcc4"
        Me.QueryLinkAcc4.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc4.TabIndex = 28
        Me.QueryLinkAcc4.TabStop = False
        '
        'GliAccount2
        '
        Me.GliAccount2.AutoSize = True
        Me.GliAccount2.ClientMode = False
        Me.GliAccount2.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount2.Location = New System.Drawing.Point(26, 123)
        Me.GliAccount2.Name = "GliAccount2"
        Me.GliAccount2.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount2.TabIndex = 27
        Me.GliAccount2.TabStop = True
        Me.GliAccount2.Text = "Account 2"
        '
        'GliAccount2TextBox
        '
        Me.GliAccount2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount2TextBox.Location = New System.Drawing.Point(262, 117)
        Me.GliAccount2TextBox.Name = "GliAccount2TextBox"
        Me.GliAccount2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount2TextBox.TabIndex = 3
        '
        'QueryLinkAcc8
        '
        Me.QueryLinkAcc8.AutoSize = True
        Me.QueryLinkAcc8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc8.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLinkAcc8.LinkLabel = Me.GliAccount6
        Me.QueryLinkAcc8.LinkSourceCode = "CA"
        Me.QueryLinkAcc8.LinkTextBox = Me.GliAccount6TextBox
        Me.QueryLinkAcc8.Location = New System.Drawing.Point(364, 228)
        Me.QueryLinkAcc8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc8.Name = "QueryLinkAcc8"
        Me.QueryLinkAcc8.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc8.TabIndex = 28
        Me.QueryLinkAcc8.TabStop = False
        '
        'GliAccount6
        '
        Me.GliAccount6.AutoSize = True
        Me.GliAccount6.ClientMode = False
        Me.GliAccount6.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount6.Location = New System.Drawing.Point(26, 236)
        Me.GliAccount6.Name = "GliAccount6"
        Me.GliAccount6.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount6.TabIndex = 25
        Me.GliAccount6.TabStop = True
        Me.GliAccount6.Text = "Account 6"
        '
        'GliAccount6TextBox
        '
        Me.GliAccount6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount6TextBox.Location = New System.Drawing.Point(262, 230)
        Me.GliAccount6TextBox.Name = "GliAccount6TextBox"
        Me.GliAccount6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount6TextBox.TabIndex = 7
        '
        'QueryLinkAcc3
        '
        Me.QueryLinkAcc3.AutoSize = True
        Me.QueryLinkAcc3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLinkAcc3.LinkLabel = Me.GliAccount1
        Me.QueryLinkAcc3.LinkSourceCode = "CA"
        Me.QueryLinkAcc3.LinkTextBox = Me.GliAccount1TextBox
        Me.QueryLinkAcc3.Location = New System.Drawing.Point(364, 89)
        Me.QueryLinkAcc3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc3.Name = "QueryLinkAcc3"
        Me.QueryLinkAcc3.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc3.TabIndex = 28
        Me.QueryLinkAcc3.TabStop = False
        '
        'GliAccount1
        '
        Me.GliAccount1.AutoSize = True
        Me.GliAccount1.ClientMode = False
        Me.GliAccount1.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount1.Location = New System.Drawing.Point(26, 95)
        Me.GliAccount1.Name = "GliAccount1"
        Me.GliAccount1.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount1.TabIndex = 25
        Me.GliAccount1.TabStop = True
        Me.GliAccount1.Text = "Account 1"
        '
        'GliAccount4TextBox
        '
        Me.GliAccount4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount4TextBox.Location = New System.Drawing.Point(262, 174)
        Me.GliAccount4TextBox.Name = "GliAccount4TextBox"
        Me.GliAccount4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount4TextBox.TabIndex = 5
        '
        'QueryLinkAcc7
        '
        Me.QueryLinkAcc7.AutoSize = True
        Me.QueryLinkAcc7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc7.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLinkAcc7.LinkLabel = Me.GliAccount5
        Me.QueryLinkAcc7.LinkSourceCode = "CA"
        Me.QueryLinkAcc7.LinkTextBox = Me.GliAccount5TextBox
        Me.QueryLinkAcc7.Location = New System.Drawing.Point(364, 200)
        Me.QueryLinkAcc7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc7.Name = "QueryLinkAcc7"
        Me.QueryLinkAcc7.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc7.TabIndex = 28
        Me.QueryLinkAcc7.TabStop = False
        '
        'GliAccount5
        '
        Me.GliAccount5.AutoSize = True
        Me.GliAccount5.ClientMode = False
        Me.GliAccount5.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount5.Location = New System.Drawing.Point(26, 208)
        Me.GliAccount5.Name = "GliAccount5"
        Me.GliAccount5.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount5.TabIndex = 23
        Me.GliAccount5.TabStop = True
        Me.GliAccount5.Text = "Account 5"
        '
        'GliAccount5TextBox
        '
        Me.GliAccount5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRTBindingSource, "GliAccount5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount5TextBox.Location = New System.Drawing.Point(262, 202)
        Me.GliAccount5TextBox.Name = "GliAccount5TextBox"
        Me.GliAccount5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount5TextBox.TabIndex = 6
        '
        'QueryLinkAcc2
        '
        Me.QueryLinkAcc2.AutoSize = True
        Me.QueryLinkAcc2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLinkAcc2.LinkLabel = Me.PurchAcc
        Me.QueryLinkAcc2.LinkSourceCode = "CA"
        Me.QueryLinkAcc2.LinkTextBox = Me.PurchAccTextBox
        Me.QueryLinkAcc2.Location = New System.Drawing.Point(364, 61)
        Me.QueryLinkAcc2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc2.Name = "QueryLinkAcc2"
        Me.QueryLinkAcc2.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc2.TabIndex = 28
        Me.QueryLinkAcc2.TabStop = False
        '
        'PurchAcc
        '
        Me.PurchAcc.AutoSize = True
        Me.PurchAcc.ClientMode = False
        Me.PurchAcc.LinkColor = System.Drawing.Color.Blue
        Me.PurchAcc.Location = New System.Drawing.Point(26, 67)
        Me.PurchAcc.Name = "PurchAcc"
        Me.PurchAcc.Size = New System.Drawing.Size(146, 20)
        Me.PurchAcc.TabIndex = 23
        Me.PurchAcc.TabStop = True
        Me.PurchAcc.Text = "Purchase Account"
        '
        'QueryLinkAcc6
        '
        Me.QueryLinkAcc6.AutoSize = True
        Me.QueryLinkAcc6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLinkAcc6.LinkLabel = Me.GliAccount4
        Me.QueryLinkAcc6.LinkSourceCode = "CA"
        Me.QueryLinkAcc6.LinkTextBox = Me.GliAccount4TextBox
        Me.QueryLinkAcc6.Location = New System.Drawing.Point(364, 170)
        Me.QueryLinkAcc6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc6.Name = "QueryLinkAcc6"
        Me.QueryLinkAcc6.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc6.TabIndex = 28
        Me.QueryLinkAcc6.TabStop = False
        '
        'GliAccount4
        '
        Me.GliAccount4.AutoSize = True
        Me.GliAccount4.ClientMode = False
        Me.GliAccount4.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount4.Location = New System.Drawing.Point(26, 177)
        Me.GliAccount4.Name = "GliAccount4"
        Me.GliAccount4.Size = New System.Drawing.Size(93, 20)
        Me.GliAccount4.TabIndex = 24
        Me.GliAccount4.TabStop = True
        Me.GliAccount4.Text = "Account 4"
        '
        'QueryLinkAcc1
        '
        Me.QueryLinkAcc1.AutoSize = True
        Me.QueryLinkAcc1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLinkAcc1.LinkLabel = Me.SalesAcc
        Me.QueryLinkAcc1.LinkSourceCode = "CA"
        Me.QueryLinkAcc1.LinkTextBox = Me.SalesAccTextBox
        Me.QueryLinkAcc1.Location = New System.Drawing.Point(364, 30)
        Me.QueryLinkAcc1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc1.Name = "QueryLinkAcc1"
        Me.QueryLinkAcc1.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc1.TabIndex = 28
        Me.QueryLinkAcc1.TabStop = False
        '
        'IRTUI
        '
        Me.Size = New System.Drawing.Size(957, 719)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.IRTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KPanel1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.IRTNavigator.ResumeLayout(False)
        Me.navGENERAL.ResumeLayout(False)
        Me.navVALUE.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.navGLIACCOUNTS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
