Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITSUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.Container
    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RankingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SupplierLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuppItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PurchCostLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LeadTimeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitPurchLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WholeUnitLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MinQtyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.ItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ITSBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.RankingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SupplierKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuppItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchCostKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LeadTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitPurchKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WholeUnitKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MinQtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.ExSuppCode1QueryLink = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ITSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.MinQtyLabel)
        Me.WP.Controls.Add(Me.MinQtyKryptonTextBox)
        Me.WP.Controls.Add(Me.WholeUnitLabel)
        Me.WP.Controls.Add(Me.WholeUnitKryptonTextBox)
        Me.WP.Controls.Add(Me.UnitPurchLabel)
        Me.WP.Controls.Add(Me.UnitPurchKryptonTextBox)
        Me.WP.Controls.Add(Me.LeadTimeLabel)
        Me.WP.Controls.Add(Me.LeadTimeKryptonTextBox)
        Me.WP.Controls.Add(Me.PurchCostLabel)
        Me.WP.Controls.Add(Me.PurchCostKryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn2KryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.SuppItemCodeLabel)
        Me.WP.Controls.Add(Me.SuppItemCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.SupplierLabel)
        Me.WP.Controls.Add(Me.SupplierKryptonTextBox)
        Me.WP.Controls.Add(Me.RankingLabel)
        Me.WP.Controls.Add(Me.ItemCodeLabel)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ItemCodeLabel
        '
        Me.ItemCodeLabel.AutoSize = True
        Me.ItemCodeLabel.Location = New System.Drawing.Point(52, 37)
        Me.ItemCodeLabel.Name = "ItemCodeLabel"
        Me.ItemCodeLabel.Size = New System.Drawing.Size(82, 20)
        Me.ItemCodeLabel.TabIndex = 0
        Me.ItemCodeLabel.Text = "Item Code:"
        '
        'RankingLabel
        '
        Me.RankingLabel.AutoSize = True
        Me.RankingLabel.Location = New System.Drawing.Point(52, 68)
        Me.RankingLabel.Name = "RankingLabel"
        Me.RankingLabel.Size = New System.Drawing.Size(68, 20)
        Me.RankingLabel.TabIndex = 2
        Me.RankingLabel.Text = "Ranking:"
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Location = New System.Drawing.Point(50, 123)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.Size = New System.Drawing.Size(68, 20)
        Me.SupplierLabel.TabIndex = 4
        Me.SupplierLabel.Text = "Supplier:"
        '
        'SuppItemCodeLabel
        '
        Me.SuppItemCodeLabel.AutoSize = True
        Me.SuppItemCodeLabel.Location = New System.Drawing.Point(52, 242)
        Me.SuppItemCodeLabel.Name = "SuppItemCodeLabel"
        Me.SuppItemCodeLabel.Size = New System.Drawing.Size(119, 20)
        Me.SuppItemCodeLabel.TabIndex = 6
        Me.SuppItemCodeLabel.Text = "Supp Item Code:"
        '
        'PurchCostLabel
        '
        Me.PurchCostLabel.AutoSize = True
        Me.PurchCostLabel.Location = New System.Drawing.Point(49, 345)
        Me.PurchCostLabel.Name = "PurchCostLabel"
        Me.PurchCostLabel.Size = New System.Drawing.Size(86, 20)
        Me.PurchCostLabel.TabIndex = 12
        Me.PurchCostLabel.Text = "Purch Cost:"
        '
        'LeadTimeLabel
        '
        Me.LeadTimeLabel.AutoSize = True
        Me.LeadTimeLabel.Location = New System.Drawing.Point(49, 314)
        Me.LeadTimeLabel.Name = "LeadTimeLabel"
        Me.LeadTimeLabel.Size = New System.Drawing.Size(83, 20)
        Me.LeadTimeLabel.TabIndex = 14
        Me.LeadTimeLabel.Text = "Lead Time:"
        '
        'UnitPurchLabel
        '
        Me.UnitPurchLabel.AutoSize = True
        Me.UnitPurchLabel.Location = New System.Drawing.Point(49, 376)
        Me.UnitPurchLabel.Name = "UnitPurchLabel"
        Me.UnitPurchLabel.Size = New System.Drawing.Size(82, 20)
        Me.UnitPurchLabel.TabIndex = 16
        Me.UnitPurchLabel.Text = "Unit Purch:"
        '
        'WholeUnitLabel
        '
        Me.WholeUnitLabel.AutoSize = True
        Me.WholeUnitLabel.Location = New System.Drawing.Point(49, 438)
        Me.WholeUnitLabel.Name = "WholeUnitLabel"
        Me.WholeUnitLabel.Size = New System.Drawing.Size(111, 20)
        Me.WholeUnitLabel.TabIndex = 18
        Me.WholeUnitLabel.Text = "Whole Unit:"
        '
        'MinQtyLabel
        '
        Me.MinQtyLabel.AutoSize = True
        Me.MinQtyLabel.Location = New System.Drawing.Point(49, 407)
        Me.MinQtyLabel.Name = "MinQtyLabel"
        Me.MinQtyLabel.Size = New System.Drawing.Size(65, 20)
        Me.MinQtyLabel.TabIndex = 20
        Me.MinQtyLabel.Text = "Min Qty:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(435, 123)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 4
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(181, 7)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 4
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(495, 371)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel3.TabIndex = 37
        Me.KryptonLabel3.Text = "..."
        '
        'ItemCodeKryptonTextBox
        '
        Me.ItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.ItemCodeKryptonTextBox.Location = New System.Drawing.Point(21, 7)
        Me.ItemCodeKryptonTextBox.MaxLength = 15
        Me.ItemCodeKryptonTextBox.Name = "ItemCodeKryptonTextBox"
        Me.ItemCodeKryptonTextBox.Size = New System.Drawing.Size(123, 23)
        Me.ItemCodeKryptonTextBox.TabIndex = 0
        '
        'ITSBindingSource
        '
        Me.ITSBindingSource.DataSource = GetType(velvatix.BO.PO.ITS)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ITSBindingSource, True)
        '
        'RankingKryptonTextBox
        '
        Me.RankingKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RankingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "Ranking", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.RankingKryptonTextBox.Location = New System.Drawing.Point(21, 38)
        Me.RankingKryptonTextBox.MaxLength = 1
        Me.RankingKryptonTextBox.Name = "RankingKryptonTextBox"
        Me.RankingKryptonTextBox.Size = New System.Drawing.Size(72, 23)
        Me.RankingKryptonTextBox.TabIndex = 1
        '
        'SupplierKryptonTextBox
        '
        Me.SupplierKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "Supplier", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SupplierKryptonTextBox.Location = New System.Drawing.Point(275, 123)
        Me.SupplierKryptonTextBox.MaxLength = 15
        Me.SupplierKryptonTextBox.Name = "SupplierKryptonTextBox"
        Me.SupplierKryptonTextBox.Size = New System.Drawing.Size(123, 23)
        Me.SupplierKryptonTextBox.TabIndex = 1
        '
        'SuppItemCodeKryptonTextBox
        '
        Me.SuppItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "SuppItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppItemCodeKryptonTextBox.Location = New System.Drawing.Point(275, 234)
        Me.SuppItemCodeKryptonTextBox.MaxLength = 15
        Me.SuppItemCodeKryptonTextBox.Name = "SuppItemCodeKryptonTextBox"
        Me.SuppItemCodeKryptonTextBox.Size = New System.Drawing.Size(183, 23)
        Me.SuppItemCodeKryptonTextBox.TabIndex = 4
        '
        'Descriptn1KryptonTextBox
        '
        Me.Descriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "Descriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn1KryptonTextBox.Location = New System.Drawing.Point(275, 154)
        Me.Descriptn1KryptonTextBox.Name = "Descriptn1KryptonTextBox"
        Me.Descriptn1KryptonTextBox.Size = New System.Drawing.Size(447, 23)
        Me.Descriptn1KryptonTextBox.TabIndex = 2
        '
        'Descriptn2KryptonTextBox
        '
        Me.Descriptn2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "Descriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn2KryptonTextBox.Location = New System.Drawing.Point(275, 185)
        Me.Descriptn2KryptonTextBox.Name = "Descriptn2KryptonTextBox"
        Me.Descriptn2KryptonTextBox.Size = New System.Drawing.Size(447, 23)
        Me.Descriptn2KryptonTextBox.TabIndex = 3
        '
        'PurchCostKryptonTextBox
        '
        Me.PurchCostKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "PurchCost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchCostKryptonTextBox.Location = New System.Drawing.Point(275, 337)
        Me.PurchCostKryptonTextBox.Name = "PurchCostKryptonTextBox"
        Me.PurchCostKryptonTextBox.Size = New System.Drawing.Size(183, 23)
        Me.PurchCostKryptonTextBox.TabIndex = 6
        '
        'LeadTimeKryptonTextBox
        '
        Me.LeadTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "LeadTime", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LeadTimeKryptonTextBox.Location = New System.Drawing.Point(275, 306)
        Me.LeadTimeKryptonTextBox.Name = "LeadTimeKryptonTextBox"
        Me.LeadTimeKryptonTextBox.Size = New System.Drawing.Size(183, 23)
        Me.LeadTimeKryptonTextBox.TabIndex = 5
        '
        'UnitPurchKryptonTextBox
        '
        Me.UnitPurchKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "UnitPurch", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitPurchKryptonTextBox.Location = New System.Drawing.Point(275, 368)
        Me.UnitPurchKryptonTextBox.Name = "UnitPurchKryptonTextBox"
        Me.UnitPurchKryptonTextBox.Size = New System.Drawing.Size(183, 23)
        Me.UnitPurchKryptonTextBox.TabIndex = 7
        '
        'WholeUnitKryptonTextBox
        '
        Me.WholeUnitKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "WholeUnit", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WholeUnitKryptonTextBox.Location = New System.Drawing.Point(275, 430)
        Me.WholeUnitKryptonTextBox.MaxLength = 1
        Me.WholeUnitKryptonTextBox.Name = "WholeUnitKryptonTextBox"
        Me.WholeUnitKryptonTextBox.Size = New System.Drawing.Size(46, 23)
        Me.WholeUnitKryptonTextBox.TabIndex = 9
        '
        'MinQtyKryptonTextBox
        '
        Me.MinQtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITSBindingSource, "MinQty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MinQtyKryptonTextBox.Location = New System.Drawing.Point(275, 399)
        Me.MinQtyKryptonTextBox.Name = "MinQtyKryptonTextBox"
        Me.MinQtyKryptonTextBox.Size = New System.Drawing.Size(183, 23)
        Me.MinQtyKryptonTextBox.TabIndex = 8
        '
        'key
        '
        Me.key.Controls.Add(Me.ExSuppCode1QueryLink)
        Me.key.Controls.Add(Me.RankingKryptonTextBox)
        Me.key.Controls.Add(Me.ItemCodeKryptonTextBox)
        Me.key.Controls.Add(Me.KryptonLabel2)
        Me.key.Location = New System.Drawing.Point(254, 30)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(502, 71)
        Me.key.TabIndex = 0
        '
        'ExSuppCode1QueryLink
        '
        Me.ExSuppCode1QueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ExSuppCode1QueryLink.BackColor = System.Drawing.Color.Transparent
        Me.ExSuppCode1QueryLink.DescriptionLabel = Me.KryptonLabel2
        Me.ExSuppCode1QueryLink.LinkLabel = Nothing
        Me.ExSuppCode1QueryLink.LinkSourceCode = "IR"
        Me.ExSuppCode1QueryLink.LinkTextBox = Me.ItemCodeKryptonTextBox
        Me.ExSuppCode1QueryLink.Location = New System.Drawing.Point(151, 7)
        Me.ExSuppCode1QueryLink.Name = "ExSuppCode1QueryLink"
        Me.ExSuppCode1QueryLink.Prompt = ""
        Me.ExSuppCode1QueryLink.Size = New System.Drawing.Size(23, 27)
        Me.ExSuppCode1QueryLink.TabIndex = 36
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CL"
        Me.QueryLink1.LinkTextBox = Me.SupplierKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(405, 120)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink1.TabIndex = 36
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "UC"
        Me.QueryLink2.LinkTextBox = Me.UnitPurchKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(465, 368)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(23, 27)
        Me.QueryLink2.TabIndex = 38
        '
        'ITSUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ITSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ITSBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents MinQtyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WholeUnitKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnitPurchKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LeadTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchCostKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuppItemCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SupplierKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RankingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ExSuppCode1QueryLink As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MinQtyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WholeUnitLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UnitPurchLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LeadTimeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PurchCostLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuppItemCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SupplierLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RankingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
