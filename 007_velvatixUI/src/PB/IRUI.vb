Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports velvatix.Helper
Imports velvatix.Parts
Imports velvatix.BO.PB
Imports velvatix.BO
Imports System.Data.SqlClient
Imports CSLA
Imports Csla.Validation

Imports velvatix
Imports velvatix.DAL.PB
Imports Gizmox.WebGUI.Forms
Imports System.Drawing.Drawing2D
Imports FlexCel.Core

Namespace PB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IRUI
    Inherits UIGenPart

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Me.WholeUnitLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WholeUnitSaleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PickByXDate = New Gizmox.WebGUI.Forms.Label()
        Me.AssemblyLevel = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessComp = New Gizmox.WebGUI.Forms.Label()
        Me.KPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CheckBox1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.LongDescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.AltItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.ItemCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkDescription = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.COMMENTS = New Gizmox.WebGUI.Forms.Label()
        Me.CommCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.COMMCODE = New Gizmox.WebGUI.Forms.Label()
        Me.CommentsTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ALTITEMCODE = New Gizmox.WebGUI.Forms.Label()
        Me.LOOKUP = New Gizmox.WebGUI.Forms.Label()
        Me.ItemCode = New Gizmox.WebGUI.Forms.Label()
        Me.IRNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGENERAL = New Gizmox.WebGUI.Forms.TabPage()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WholeUnitSaleKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WholeUnitKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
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
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StFreq = New Gizmox.WebGUI.Forms.Label()
        Me.UNITSTOCK = New Gizmox.WebGUI.Forms.Label()
        Me.AssemblyLevelTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuppCntrl = New Gizmox.WebGUI.Forms.Label()
        Me.PickByXDateCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.UNITWGHT = New Gizmox.WebGUI.Forms.Label()
        Me.AllocMethTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AllocMeth = New Gizmox.WebGUI.Forms.Label()
        Me.CustCntrl = New Gizmox.WebGUI.Forms.Label()
        Me.navVALUE = New Gizmox.WebGUI.Forms.TabPage()
        Me.COSTINGVALUE = New Gizmox.WebGUI.Forms.Label()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.NextDate4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTDATE4 = New Gizmox.WebGUI.Forms.Label()
        Me.LatCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.NextDate3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTDATE3 = New Gizmox.WebGUI.Forms.Label()
        Me.AveCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.NextDate2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTDATE2 = New Gizmox.WebGUI.Forms.Label()
        Me.StdCostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.NextDate1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTDATE1 = New Gizmox.WebGUI.Forms.Label()
        Me.DefPurchPriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTPRICE4 = New Gizmox.WebGUI.Forms.Label()
        Me.UpdPurchPriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE4 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTPRICE3 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE3 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTPRICE2 = New Gizmox.WebGUI.Forms.Label()
        Me.BasePrice4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BASEPRICE2 = New Gizmox.WebGUI.Forms.Label()
        Me.NextPrice1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NextPrice2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NextPrice3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NextPrice4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTPRICE1 = New Gizmox.WebGUI.Forms.Label()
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
        Me.SalesAcc = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLinkAcc0 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.GliAccount8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SalesAccTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkAcc5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.GliAccount3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.GliAccount3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchAccTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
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
        Me.navAST = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeView1 = New Gizmox.WebGUI.Forms.TreeView()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.KPanel1.SuspendLayout()
        CType(Me.IRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        CType(Me.IRNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.IRNavigator.SuspendLayout()
        Me.navGENERAL.SuspendLayout()
        Me.navVALUE.SuspendLayout()
        Me.navAnalysis.SuspendLayout()
        Me.navGLIACCOUNTS.SuspendLayout()
        Me.navAST.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.IRNavigator)
        Me.WP.Controls.Add(Me.KPanel1)
        Me.WP.Size = New System.Drawing.Size(930, 554)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(932, 648)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WholeUnitLabel
        '
        Me.WholeUnitLabel.AutoSize = True
        Me.WholeUnitLabel.Location = New System.Drawing.Point(22, 150)
        Me.WholeUnitLabel.Name = "WholeUnitLabel"
        Me.WholeUnitLabel.Size = New System.Drawing.Size(86, 23)
        Me.WholeUnitLabel.TabIndex = 32
        Me.WholeUnitLabel.Text = "Whole Unit:"
        '
        'WholeUnitSaleLabel
        '
        Me.WholeUnitSaleLabel.AutoSize = True
        Me.WholeUnitSaleLabel.Location = New System.Drawing.Point(22, 178)
        Me.WholeUnitSaleLabel.Name = "WholeUnitSaleLabel"
        Me.WholeUnitSaleLabel.Size = New System.Drawing.Size(116, 23)
        Me.WholeUnitSaleLabel.TabIndex = 34
        Me.WholeUnitSaleLabel.Text = "Whole Unit Sale:"
        '
        'PickByXDate
        '
        Me.PickByXDate.AutoSize = True
        Me.PickByXDate.Location = New System.Drawing.Point(16, 290)
        Me.PickByXDate.Name = "PickByXDate"
        Me.PickByXDate.Size = New System.Drawing.Size(157, 23)
        Me.PickByXDate.TabIndex = 12
        Me.PickByXDate.Text = "Pick by Expiration Date"
        '
        'AssemblyLevel
        '
        Me.AssemblyLevel.AutoSize = True
        Me.AssemblyLevel.Location = New System.Drawing.Point(544, 260)
        Me.AssemblyLevel.Name = "AssemblyLevel"
        Me.AssemblyLevel.Size = New System.Drawing.Size(135, 23)
        Me.AssemblyLevel.TabIndex = 12
        Me.AssemblyLevel.Text = "Assembly Level"
        '
        'ProcessComp
        '
        Me.ProcessComp.AutoSize = True
        Me.ProcessComp.Location = New System.Drawing.Point(544, 296)
        Me.ProcessComp.Name = "ProcessComp"
        Me.ProcessComp.Size = New System.Drawing.Size(236, 23)
        Me.ProcessComp.TabIndex = 12
        Me.ProcessComp.Text = "Process Comp"
        '
        'KPanel1
        '
        Me.KPanel1.Controls.Add(Me.LongDescriptnKryptonTextBox)
        Me.KPanel1.Controls.Add(Me.QueryLink1)
        Me.KPanel1.Controls.Add(Me.key)
        Me.KPanel1.Controls.Add(Me.lnkDescription)
        Me.KPanel1.Controls.Add(Me.DescriptnTextBox)
        Me.KPanel1.Controls.Add(Me.LookupTextBox)
        Me.KPanel1.Controls.Add(Me.COMMENTS)
        Me.KPanel1.Controls.Add(Me.CommCodeTextBox)
        Me.KPanel1.Controls.Add(Me.COMMCODE)
        Me.KPanel1.Controls.Add(Me.CommentsTextBox)
        Me.KPanel1.Controls.Add(Me.ALTITEMCODE)
        Me.KPanel1.Controls.Add(Me.AltItemCodeTextBox)
        Me.KPanel1.Controls.Add(Me.LOOKUP)
        Me.KPanel1.Controls.Add(Me.ItemCode)
        Me.KPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KPanel1.Name = "KPanel1"
        Me.KPanel1.Size = New System.Drawing.Size(930, 156)
        Me.KPanel1.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(604, 91)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox1.TabIndex = 17
        Me.CheckBox1.Text = "CheckBox1"
        '
        'LongDescriptnKryptonTextBox
        '
        Me.LongDescriptnKryptonTextBox.AllowDrag = False
        Me.LongDescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "LongDescriptn", True))
        Me.LongDescriptnKryptonTextBox.Location = New System.Drawing.Point(207, 58)
        Me.LongDescriptnKryptonTextBox.Name = "LongDescriptnKryptonTextBox"
        Me.LongDescriptnKryptonTextBox.Size = New System.Drawing.Size(676, 23)
        Me.LongDescriptnKryptonTextBox.TabIndex = 2
        '
        'IRBindingSource
        '
        Me.IRBindingSource.AllowNew = True
        Me.IRBindingSource.DataSource = GetType(velvatix.BO.PB.IR)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.IRBindingSource, True)
        '
        'QueryLink1 
        '
        Me.QueryLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.Filters = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "IR"
        Me.QueryLink1.LinkTextBox = Me.AltItemCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(350, 120)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 16
        Me.QueryLink1.TabStop = False
        '
        'AltItemCodeTextBox
        '
        Me.AltItemCodeTextBox.AllowDrag = False
        Me.AltItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AltItemCode", True))
        Me.AltItemCodeTextBox.Location = New System.Drawing.Point(207, 121)
        Me.AltItemCodeTextBox.MaxLength = 15
        Me.AltItemCodeTextBox.Name = "AltItemCodeTextBox"
        Me.AltItemCodeTextBox.Size = New System.Drawing.Size(142, 23)
        Me.AltItemCodeTextBox.TabIndex = 4
        '
        'key
        '
        Me.key.Controls.Add(Me.ItemCodeTextBox)
        Me.key.Location = New System.Drawing.Point(170, 11)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(193, 40)
        Me.key.TabIndex = 0
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.AllowDrag = False
        Me.ItemCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(37, 7)
        Me.ItemCodeTextBox.MaxLength = 20
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(142, 23)
        Me.ItemCodeTextBox.TabIndex = 0
        '
        'lnkDescription
        '
        Me.lnkDescription.AutoSize = True
        Me.lnkDescription.LinkColor = System.Drawing.Color.Blue
        Me.lnkDescription.Location = New System.Drawing.Point(21, 56)
        Me.lnkDescription.Name = "lnkDescription"
        Me.lnkDescription.Size = New System.Drawing.Size(100, 23)
        Me.lnkDescription.TabIndex = 15
        Me.lnkDescription.TabStop = True
        Me.lnkDescription.Text = "Description"
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.AllowDrag = False
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "Descriptn", True))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(369, 18)
        Me.DescriptnTextBox.MaxLength = 30
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(514, 23)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'LookupTextBox
        '
        Me.LookupTextBox.AllowDrag = False
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "Lookup", True))
        Me.LookupTextBox.Location = New System.Drawing.Point(207, 89)
        Me.LookupTextBox.MaxLength = 10
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.Yes
        Me.LookupTextBox.Size = New System.Drawing.Size(143, 23)
        Me.LookupTextBox.TabIndex = 3
        '
        'COMMENTS
        '
        Me.COMMENTS.AutoSize = True
        Me.COMMENTS.Location = New System.Drawing.Point(411, 124)
        Me.COMMENTS.Name = "COMMENTS"
        Me.COMMENTS.Size = New System.Drawing.Size(80, 23)
        Me.COMMENTS.TabIndex = 13
        Me.COMMENTS.Text = "Comments"
        '
        'CommCodeTextBox
        '
        Me.CommCodeTextBox.AllowDrag = False
        Me.CommCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "CommCode", True))
        Me.CommCodeTextBox.Location = New System.Drawing.Point(604, 90)
        Me.CommCodeTextBox.MaxLength = 15
        Me.CommCodeTextBox.Name = "CommCodeTextBox"
        Me.CommCodeTextBox.Size = New System.Drawing.Size(282, 23)
        Me.CommCodeTextBox.TabIndex = 5
        '
        'COMMCODE
        '
        Me.COMMCODE.AutoSize = True
        Me.COMMCODE.Location = New System.Drawing.Point(411, 93)
        Me.COMMCODE.Name = "COMMCODE"
        Me.COMMCODE.Size = New System.Drawing.Size(123, 23)
        Me.COMMCODE.TabIndex = 13
        Me.COMMCODE.Text = "Commodity Code"
        '
        'CommentsTextBox
        '
        Me.CommentsTextBox.AllowDrag = False
        Me.CommentsTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "Comments", True))
        Me.CommentsTextBox.Location = New System.Drawing.Point(604, 119)
        Me.CommentsTextBox.MaxLength = 20
        Me.CommentsTextBox.Name = "CommentsTextBox"
        Me.CommentsTextBox.Size = New System.Drawing.Size(279, 23)
        Me.CommentsTextBox.TabIndex = 6
        '
        'ALTITEMCODE
        '
        Me.ALTITEMCODE.AutoSize = True
        Me.ALTITEMCODE.Location = New System.Drawing.Point(21, 118)
        Me.ALTITEMCODE.Name = "ALTITEMCODE"
        Me.ALTITEMCODE.Size = New System.Drawing.Size(102, 23)
        Me.ALTITEMCODE.TabIndex = 13
        Me.ALTITEMCODE.Text = "Alternate Item"
        '
        'LOOKUP
        '
        Me.LOOKUP.AutoSize = True
        Me.LOOKUP.Location = New System.Drawing.Point(21, 89)
        Me.LOOKUP.Name = "LOOKUP"
        Me.LOOKUP.Size = New System.Drawing.Size(59, 23)
        Me.LOOKUP.TabIndex = 13
        Me.LOOKUP.Text = "Lookup"
        '
        'ItemCode
        '
        Me.ItemCode.AutoSize = True
        Me.ItemCode.Location = New System.Drawing.Point(21, 21)
        Me.ItemCode.Name = "ItemCode"
        Me.ItemCode.Size = New System.Drawing.Size(77, 23)
        Me.ItemCode.TabIndex = 13
        Me.ItemCode.Text = "Item Code"
        '
        'IRNavigator
        '
        Me.IRNavigator.Controls.Add(Me.navGENERAL)
        Me.IRNavigator.Controls.Add(Me.navVALUE)
        Me.IRNavigator.Controls.Add(Me.navAnalysis)
        Me.IRNavigator.Controls.Add(Me.navGLIACCOUNTS)
        Me.IRNavigator.Controls.Add(Me.navAST)
        Me.IRNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.IRNavigator.Location = New System.Drawing.Point(0, 156)
        Me.IRNavigator.Name = "IRNavigator"
        Me.IRNavigator.SelectedIndex = 0
        Me.IRNavigator.Size = New System.Drawing.Size(930, 398)
        Me.IRNavigator.TabIndex = 1
        Me.IRNavigator.Text = "KryptonNavigator1"
        '
        'navGENERAL
        '
        Me.navGENERAL.AutoScroll = True
        Me.navGENERAL.Controls.Add(Me.SuspendKryptonTextBox)
        Me.navGENERAL.Controls.Add(Me.WholeUnitSaleLabel)
        Me.navGENERAL.Controls.Add(Me.WholeUnitSaleKryptonCheckBox)
        Me.navGENERAL.Controls.Add(Me.WholeUnitLabel)
        Me.navGENERAL.Controls.Add(Me.WholeUnitKryptonCheckBox)
        Me.navGENERAL.Controls.Add(Me.QueryLink3)
        Me.navGENERAL.Controls.Add(Me.QueryLink2)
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
        Me.navGENERAL.Controls.Add(Me.StockUnitKryptonLabel)
        Me.navGENERAL.Controls.Add(Me.SalesUnitKryptonLabel)
        Me.navGENERAL.Controls.Add(Me.UNITSALE)
        Me.navGENERAL.Controls.Add(Me.SuspendLabel)
        Me.navGENERAL.Controls.Add(Me.StFreq)
        Me.navGENERAL.Controls.Add(Me.UNITSTOCK)
        Me.navGENERAL.Controls.Add(Me.AssemblyLevelTextBox)
        Me.navGENERAL.Controls.Add(Me.SuppCntrl)
        Me.navGENERAL.Controls.Add(Me.PickByXDateCheckBox)
        Me.navGENERAL.Controls.Add(Me.UNITWGHT)
        Me.navGENERAL.Controls.Add(Me.AllocMethTextBox)
        Me.navGENERAL.Controls.Add(Me.AllocMeth)
        Me.navGENERAL.Controls.Add(Me.CustCntrl)
        Me.navGENERAL.Controls.Add(Me.PickByXDate)
        Me.navGENERAL.Controls.Add(Me.ProcessComp)
        Me.navGENERAL.Controls.Add(Me.AssemblyLevel)
        Me.navGENERAL.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navGENERAL.Location = New System.Drawing.Point(0, 0)
        Me.navGENERAL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGENERAL.Name = "navGENERAL"
        Me.navGENERAL.Size = New System.Drawing.Size(924, 433)
        Me.navGENERAL.TabIndex = 0
        Me.navGENERAL.Text = "GENERAL"
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.AllowDrag = False
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "Suspend", True))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(835, 54)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(45, 23)
        Me.SuspendKryptonTextBox.TabIndex = 7
        '
        'WholeUnitSaleKryptonCheckBox
        '
        Me.WholeUnitSaleKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.IRBindingSource, "WholeUnitSale", True))
        Me.WholeUnitSaleKryptonCheckBox.Location = New System.Drawing.Point(202, 175)
        Me.WholeUnitSaleKryptonCheckBox.Name = "WholeUnitSaleKryptonCheckBox"
        Me.WholeUnitSaleKryptonCheckBox.Size = New System.Drawing.Size(30, 23)
        Me.WholeUnitSaleKryptonCheckBox.TabIndex = 4
        Me.WholeUnitSaleKryptonCheckBox.Text = "_"
        '
        'WholeUnitKryptonCheckBox
        '
        Me.WholeUnitKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.IRBindingSource, "WholeUnit", True))
        Me.WholeUnitKryptonCheckBox.Location = New System.Drawing.Point(203, 147)
        Me.WholeUnitKryptonCheckBox.Name = "WholeUnitKryptonCheckBox"
        Me.WholeUnitKryptonCheckBox.Size = New System.Drawing.Size(30, 23)
        Me.WholeUnitKryptonCheckBox.TabIndex = 3
        Me.WholeUnitKryptonCheckBox.Text = "_"
        '
        'QueryLink3 
        '
        Me.QueryLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.StockUnitKryptonLabel
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.Filters = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "UC"
        Me.QueryLink3.LinkTextBox = Me.UnitStockTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(310, 87)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink3.TabIndex = 16
        Me.QueryLink3.TabStop = False
        '
        'StockUnitKryptonLabel
        '
        Me.StockUnitKryptonLabel.Location = New System.Drawing.Point(338, 89)
        Me.StockUnitKryptonLabel.Name = "StockUnitKryptonLabel"
        Me.StockUnitKryptonLabel.Size = New System.Drawing.Size(176, 20)
        Me.StockUnitKryptonLabel.TabIndex = 12
        Me.StockUnitKryptonLabel.Text = "..."
        '
        'UnitStockTextBox
        '
        Me.UnitStockTextBox.AllowDrag = False
        Me.UnitStockTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "UnitStock", True))
        Me.UnitStockTextBox.Location = New System.Drawing.Point(203, 86)
        Me.UnitStockTextBox.Name = "UnitStockTextBox"
        Me.UnitStockTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UnitStockTextBox.TabIndex = 1
        '
        'QueryLink2 
        '
        Me.QueryLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.SalesUnitKryptonLabel
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.Filters = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "UC"
        Me.QueryLink2.LinkTextBox = Me.UnitSaleTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(310, 58)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink2.TabIndex = 16
        Me.QueryLink2.TabStop = False
        '
        'SalesUnitKryptonLabel
        '
        Me.SalesUnitKryptonLabel.Location = New System.Drawing.Point(338, 61)
        Me.SalesUnitKryptonLabel.Name = "SalesUnitKryptonLabel"
        Me.SalesUnitKryptonLabel.Size = New System.Drawing.Size(176, 20)
        Me.SalesUnitKryptonLabel.TabIndex = 12
        Me.SalesUnitKryptonLabel.Text = "..."
        '
        'UnitSaleTextBox
        '
        Me.UnitSaleTextBox.AllowDrag = False
        Me.UnitSaleTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "UnitSale", True))
        Me.UnitSaleTextBox.Location = New System.Drawing.Point(203, 54)
        Me.UnitSaleTextBox.Name = "UnitSaleTextBox"
        Me.UnitSaleTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UnitSaleTextBox.TabIndex = 0
        '
        'lbGeneral
        '
        Me.lbGeneral.AutoSize = True
        Me.lbGeneral.CustomStyle = "stTitle"
        Me.lbGeneral.Location = New System.Drawing.Point(18, 10)
        Me.lbGeneral.Name = "lbGeneral"
        Me.lbGeneral.Size = New System.Drawing.Size(94, 34)
        Me.lbGeneral.TabIndex = 24
        Me.lbGeneral.Text = "General"
        '
        'lbControl
        '
        Me.lbControl.AutoSize = True
        Me.lbControl.CustomStyle = "stTitle"
        Me.lbControl.Location = New System.Drawing.Point(544, 10)
        Me.lbControl.Name = "lbControl"
        Me.lbControl.Size = New System.Drawing.Size(92, 34)
        Me.lbControl.TabIndex = 24
        Me.lbControl.Text = "Control"
        '
        'lbAssemblyLevel
        '
        Me.lbAssemblyLevel.AutoSize = True
        Me.lbAssemblyLevel.CustomStyle = "stTitle"
        Me.lbAssemblyLevel.Location = New System.Drawing.Point(544, 216)
        Me.lbAssemblyLevel.Name = "lbAssemblyLevel"
        Me.lbAssemblyLevel.Size = New System.Drawing.Size(113, 34)
        Me.lbAssemblyLevel.TabIndex = 24
        Me.lbAssemblyLevel.Text = "Assembly"
        '
        'lbAllocation
        '
        Me.lbAllocation.AutoSize = True
        Me.lbAllocation.CustomStyle = "stTitle"
        Me.lbAllocation.Location = New System.Drawing.Point(16, 216)
        Me.lbAllocation.Name = "lbAllocation"
        Me.lbAllocation.Size = New System.Drawing.Size(120, 34)
        Me.lbAllocation.TabIndex = 24
        Me.lbAllocation.Text = "Allocation"
        '
        'UnitWghtTextBox
        '
        Me.UnitWghtTextBox.AllowDrag = False
        Me.UnitWghtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "UnitWght", True))
        Me.UnitWghtTextBox.Location = New System.Drawing.Point(203, 118)
        Me.UnitWghtTextBox.Name = "UnitWghtTextBox"
        Me.UnitWghtTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UnitWghtTextBox.TabIndex = 2
        '
        'StFreqTextBox
        '
        Me.StFreqTextBox.AllowDrag = False
        Me.StFreqTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.StFreqTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "StFreq", True))
        Me.StFreqTextBox.Location = New System.Drawing.Point(835, 86)
        Me.StFreqTextBox.MaxLength = 3
        Me.StFreqTextBox.Name = "StFreqTextBox"
        Me.StFreqTextBox.Size = New System.Drawing.Size(45, 23)
        Me.StFreqTextBox.TabIndex = 8
        '
        'ProcessCompTextBox
        '
        Me.ProcessCompTextBox.AllowDrag = False
        Me.ProcessCompTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ProcessCompTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "ProcessComp", True))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
End Namespace
