Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PrNoLabel As Gizmox.WebGUI.Forms.Label
        Dim LineNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemNotesLabel As Gizmox.WebGUI.Forms.Label
        Dim PartNoLabel As Gizmox.WebGUI.Forms.Label
        Dim QuantityLabel As Gizmox.WebGUI.Forms.Label
        Dim PrUnitLabel As Gizmox.WebGUI.Forms.Label
        Dim UnitPriceLabel As Gizmox.WebGUI.Forms.Label
        Dim TxnAmountLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvRateLabel As Gizmox.WebGUI.Forms.Label
        Dim AmountLabel As Gizmox.WebGUI.Forms.Label
        Dim NcPr0Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr1Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr2Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr3Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr4Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr5Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr6Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr7Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr8Label As Gizmox.WebGUI.Forms.Label
        Dim NcPr9Label As Gizmox.WebGUI.Forms.Label
        Dim lbItemDesc As Gizmox.WebGUI.Forms.Label
        Me.Val0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val3Label = New Gizmox.WebGUI.Forms.Label()
        Me.PRDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemDescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QuantityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrUnitKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitPriceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxnAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NcPr9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        PrNoLabel = New Gizmox.WebGUI.Forms.Label()
        LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        ItemNoLabel = New Gizmox.WebGUI.Forms.Label()
        ItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        ItemNotesLabel = New Gizmox.WebGUI.Forms.Label()
        PartNoLabel = New Gizmox.WebGUI.Forms.Label()
        QuantityLabel = New Gizmox.WebGUI.Forms.Label()
        PrUnitLabel = New Gizmox.WebGUI.Forms.Label()
        UnitPriceLabel = New Gizmox.WebGUI.Forms.Label()
        TxnAmountLabel = New Gizmox.WebGUI.Forms.Label()
        ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        AmountLabel = New Gizmox.WebGUI.Forms.Label()
        NcPr0Label = New Gizmox.WebGUI.Forms.Label()
        NcPr1Label = New Gizmox.WebGUI.Forms.Label()
        NcPr2Label = New Gizmox.WebGUI.Forms.Label()
        NcPr3Label = New Gizmox.WebGUI.Forms.Label()
        NcPr4Label = New Gizmox.WebGUI.Forms.Label()
        NcPr5Label = New Gizmox.WebGUI.Forms.Label()
        NcPr6Label = New Gizmox.WebGUI.Forms.Label()
        NcPr7Label = New Gizmox.WebGUI.Forms.Label()
        NcPr8Label = New Gizmox.WebGUI.Forms.Label()
        NcPr9Label = New Gizmox.WebGUI.Forms.Label()
        lbItemDesc = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PRDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.Val3Label)
        Me.WP.Controls.Add(Me.Val3KryptonTextBox)
        Me.WP.Controls.Add(Me.Val2Label)
        Me.WP.Controls.Add(Me.Val2KryptonTextBox)
        Me.WP.Controls.Add(Me.Val1Label)
        Me.WP.Controls.Add(Me.Val1KryptonTextBox)
        Me.WP.Controls.Add(Me.Val0Label)
        Me.WP.Controls.Add(Me.Val0KryptonTextBox)
        Me.WP.Controls.Add(NcPr9Label)
        Me.WP.Controls.Add(Me.NcPr9KryptonTextBox)
        Me.WP.Controls.Add(NcPr8Label)
        Me.WP.Controls.Add(Me.NcPr8KryptonTextBox)
        Me.WP.Controls.Add(NcPr7Label)
        Me.WP.Controls.Add(Me.NcPr7KryptonTextBox)
        Me.WP.Controls.Add(NcPr6Label)
        Me.WP.Controls.Add(Me.NcPr6KryptonTextBox)
        Me.WP.Controls.Add(NcPr5Label)
        Me.WP.Controls.Add(Me.NcPr5KryptonTextBox)
        Me.WP.Controls.Add(NcPr4Label)
        Me.WP.Controls.Add(Me.NcPr4KryptonTextBox)
        Me.WP.Controls.Add(NcPr3Label)
        Me.WP.Controls.Add(Me.NcPr3KryptonTextBox)
        Me.WP.Controls.Add(NcPr2Label)
        Me.WP.Controls.Add(Me.NcPr2KryptonTextBox)
        Me.WP.Controls.Add(NcPr1Label)
        Me.WP.Controls.Add(Me.NcPr1KryptonTextBox)
        Me.WP.Controls.Add(NcPr0Label)
        Me.WP.Controls.Add(Me.NcPr0KryptonTextBox)
        Me.WP.Controls.Add(AmountLabel)
        Me.WP.Controls.Add(Me.AmountKryptonTextBox)
        Me.WP.Controls.Add(ConvRateLabel)
        Me.WP.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.WP.Controls.Add(ConvCodeLabel)
        Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.WP.Controls.Add(TxnAmountLabel)
        Me.WP.Controls.Add(Me.TxnAmountKryptonTextBox)
        Me.WP.Controls.Add(UnitPriceLabel)
        Me.WP.Controls.Add(Me.UnitPriceKryptonTextBox)
        Me.WP.Controls.Add(PrUnitLabel)
        Me.WP.Controls.Add(Me.PrUnitKryptonTextBox)
        Me.WP.Controls.Add(QuantityLabel)
        Me.WP.Controls.Add(Me.QuantityKryptonTextBox)
        Me.WP.Controls.Add(PartNoLabel)
        Me.WP.Controls.Add(Me.PartNoKryptonTextBox)
        Me.WP.Controls.Add(ItemNotesLabel)
        Me.WP.Controls.Add(Me.ItemNotesKryptonTextBox)
        Me.WP.Controls.Add(lbItemDesc)
        Me.WP.Controls.Add(ItemCodeLabel)
        Me.WP.Controls.Add(Me.ItemCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.ItemDescKryptonTextBox)
        Me.WP.Controls.Add(ItemNoLabel)
        Me.WP.Controls.Add(Me.ItemNoKryptonTextBox)
        Me.WP.Controls.Add(LineNoLabel)
        Me.WP.Controls.Add(PrNoLabel)
        Me.WP.Size = New System.Drawing.Size(877, 434)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(879, 516)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PrNoLabel
        '
        PrNoLabel.AutoSize = True
        PrNoLabel.Location = New System.Drawing.Point(604, 51)
        PrNoLabel.Name = "PrNoLabel"
        PrNoLabel.Size = New System.Drawing.Size(41, 19)
        PrNoLabel.TabIndex = 0
        PrNoLabel.Text = "Pr No:"
        '
        'LineNoLabel
        '
        LineNoLabel.AutoSize = True
        LineNoLabel.Location = New System.Drawing.Point(604, 14)
        LineNoLabel.Name = "LineNoLabel"
        LineNoLabel.Size = New System.Drawing.Size(51, 19)
        LineNoLabel.TabIndex = 2
        LineNoLabel.Text = "Line No:"
        '
        'ItemNoLabel
        '
        ItemNoLabel.AutoSize = True
        ItemNoLabel.Location = New System.Drawing.Point(19, 20)
        ItemNoLabel.Name = "ItemNoLabel"
        ItemNoLabel.Size = New System.Drawing.Size(53, 19)
        ItemNoLabel.TabIndex = 4
        ItemNoLabel.Text = "Item No:"
        '
        'ItemCodeLabel
        '
        ItemCodeLabel.AutoSize = True
        ItemCodeLabel.Location = New System.Drawing.Point(19, 51)
        ItemCodeLabel.Name = "ItemCodeLabel"
        ItemCodeLabel.Size = New System.Drawing.Size(65, 19)
        ItemCodeLabel.TabIndex = 7
        ItemCodeLabel.Text = "Item Code:"
        '
        'ItemNotesLabel
        '
        ItemNotesLabel.AutoSize = True
        ItemNotesLabel.Location = New System.Drawing.Point(19, 137)
        ItemNotesLabel.Name = "ItemNotesLabel"
        ItemNotesLabel.Size = New System.Drawing.Size(68, 19)
        ItemNotesLabel.TabIndex = 9
        ItemNotesLabel.Text = "Item Notes:"
        '
        'PartNoLabel
        '
        PartNoLabel.AutoSize = True
        PartNoLabel.Location = New System.Drawing.Point(19, 109)
        PartNoLabel.Name = "PartNoLabel"
        PartNoLabel.Size = New System.Drawing.Size(51, 19)
        PartNoLabel.TabIndex = 11
        PartNoLabel.Text = "Part No:"
        '
        'QuantityLabel
        '
        QuantityLabel.AutoSize = True
        QuantityLabel.Location = New System.Drawing.Point(180, 167)
        QuantityLabel.Name = "QuantityLabel"
        QuantityLabel.Size = New System.Drawing.Size(56, 19)
        QuantityLabel.TabIndex = 13
        QuantityLabel.Text = "Quantity:"
        '
        'PrUnitLabel
        '
        PrUnitLabel.AutoSize = True
        PrUnitLabel.Location = New System.Drawing.Point(286, 167)
        PrUnitLabel.Name = "PrUnitLabel"
        PrUnitLabel.Size = New System.Drawing.Size(47, 19)
        PrUnitLabel.TabIndex = 15
        PrUnitLabel.Text = "Pr Unit:"
        '
        'UnitPriceLabel
        '
        UnitPriceLabel.AutoSize = True
        UnitPriceLabel.Location = New System.Drawing.Point(372, 167)
        UnitPriceLabel.Name = "UnitPriceLabel"
        UnitPriceLabel.Size = New System.Drawing.Size(61, 19)
        UnitPriceLabel.TabIndex = 17
        UnitPriceLabel.Text = "Unit Price:"
        '
        'TxnAmountLabel
        '
        TxnAmountLabel.AutoSize = True
        TxnAmountLabel.Location = New System.Drawing.Point(690, 167)
        TxnAmountLabel.Name = "TxnAmountLabel"
        TxnAmountLabel.Size = New System.Drawing.Size(74, 19)
        TxnAmountLabel.TabIndex = 19
        TxnAmountLabel.Text = "Txn Amount:"
        '
        'ConvCodeLabel
        '
        ConvCodeLabel.AutoSize = True
        ConvCodeLabel.Location = New System.Drawing.Point(478, 167)
        ConvCodeLabel.Name = "ConvCodeLabel"
        ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        ConvCodeLabel.TabIndex = 21
        ConvCodeLabel.Text = "Conv Code:"
        '
        'ConvRateLabel
        '
        ConvRateLabel.AutoSize = True
        ConvRateLabel.Location = New System.Drawing.Point(584, 167)
        ConvRateLabel.Name = "ConvRateLabel"
        ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        ConvRateLabel.TabIndex = 23
        ConvRateLabel.Text = "Conv Rate:"
        '
        'AmountLabel
        '
        AmountLabel.AutoSize = True
        AmountLabel.Location = New System.Drawing.Point(19, 223)
        AmountLabel.Name = "AmountLabel"
        AmountLabel.Size = New System.Drawing.Size(53, 19)
        AmountLabel.TabIndex = 25
        AmountLabel.Text = "Amount:"
        '
        'NcPr0Label
        '
        NcPr0Label.AutoSize = True
        NcPr0Label.Location = New System.Drawing.Point(19, 290)
        NcPr0Label.Name = "NcPr0Label"
        NcPr0Label.Size = New System.Drawing.Size(46, 19)
        NcPr0Label.TabIndex = 27
        NcPr0Label.Text = "Nc Pr0:"
        '
        'NcPr1Label
        '
        NcPr1Label.AutoSize = True
        NcPr1Label.Location = New System.Drawing.Point(19, 318)
        NcPr1Label.Name = "NcPr1Label"
        NcPr1Label.Size = New System.Drawing.Size(46, 19)
        NcPr1Label.TabIndex = 29
        NcPr1Label.Text = "Nc Pr1:"
        '
        'NcPr2Label
        '
        NcPr2Label.AutoSize = True
        NcPr2Label.Location = New System.Drawing.Point(19, 346)
        NcPr2Label.Name = "NcPr2Label"
        NcPr2Label.Size = New System.Drawing.Size(46, 19)
        NcPr2Label.TabIndex = 31
        NcPr2Label.Text = "Nc Pr2:"
        '
        'NcPr3Label
        '
        NcPr3Label.AutoSize = True
        NcPr3Label.Location = New System.Drawing.Point(19, 374)
        NcPr3Label.Name = "NcPr3Label"
        NcPr3Label.Size = New System.Drawing.Size(46, 19)
        NcPr3Label.TabIndex = 33
        NcPr3Label.Text = "Nc Pr3:"
        '
        'NcPr4Label
        '
        NcPr4Label.AutoSize = True
        NcPr4Label.Location = New System.Drawing.Point(19, 402)
        NcPr4Label.Name = "NcPr4Label"
        NcPr4Label.Size = New System.Drawing.Size(46, 19)
        NcPr4Label.TabIndex = 35
        NcPr4Label.Text = "Nc Pr4:"
        '
        'NcPr5Label
        '
        NcPr5Label.AutoSize = True
        NcPr5Label.Location = New System.Drawing.Point(494, 292)
        NcPr5Label.Name = "NcPr5Label"
        NcPr5Label.Size = New System.Drawing.Size(46, 19)
        NcPr5Label.TabIndex = 37
        NcPr5Label.Text = "Nc Pr5:"
        '
        'NcPr6Label
        '
        NcPr6Label.AutoSize = True
        NcPr6Label.Location = New System.Drawing.Point(494, 320)
        NcPr6Label.Name = "NcPr6Label"
        NcPr6Label.Size = New System.Drawing.Size(46, 19)
        NcPr6Label.TabIndex = 39
        NcPr6Label.Text = "Nc Pr6:"
        '
        'NcPr7Label
        '
        NcPr7Label.AutoSize = True
        NcPr7Label.Location = New System.Drawing.Point(494, 348)
        NcPr7Label.Name = "NcPr7Label"
        NcPr7Label.Size = New System.Drawing.Size(46, 19)
        NcPr7Label.TabIndex = 41
        NcPr7Label.Text = "Nc Pr7:"
        '
        'NcPr8Label
        '
        NcPr8Label.AutoSize = True
        NcPr8Label.Location = New System.Drawing.Point(494, 376)
        NcPr8Label.Name = "NcPr8Label"
        NcPr8Label.Size = New System.Drawing.Size(46, 19)
        NcPr8Label.TabIndex = 43
        NcPr8Label.Text = "Nc Pr8:"
        '
        'NcPr9Label
        '
        NcPr9Label.AutoSize = True
        NcPr9Label.Location = New System.Drawing.Point(494, 404)
        NcPr9Label.Name = "NcPr9Label"
        NcPr9Label.Size = New System.Drawing.Size(46, 19)
        NcPr9Label.TabIndex = 45
        NcPr9Label.Text = "Nc Pr9:"
        '
        'lbItemDesc
        '
        lbItemDesc.AutoSize = True
        lbItemDesc.Location = New System.Drawing.Point(19, 84)
        lbItemDesc.Name = "lbItemDesc"
        lbItemDesc.Size = New System.Drawing.Size(66, 19)
        lbItemDesc.TabIndex = 7
        lbItemDesc.Text = "Item Name"
        '
        'Val0Label
        '
        Me.Val0Label.AutoSize = True
        Me.Val0Label.Location = New System.Drawing.Point(19, 248)
        Me.Val0Label.Name = "Val0Label"
        Me.Val0Label.Size = New System.Drawing.Size(34, 19)
        Me.Val0Label.TabIndex = 47
        Me.Val0Label.Text = "Val0:"
        '
        'Val1Label
        '
        Me.Val1Label.AutoSize = True
        Me.Val1Label.Location = New System.Drawing.Point(296, 248)
        Me.Val1Label.Name = "Val1Label"
        Me.Val1Label.Size = New System.Drawing.Size(34, 19)
        Me.Val1Label.TabIndex = 49
        Me.Val1Label.Text = "Val1:"
        '
        'Val2Label
        '
        Me.Val2Label.AutoSize = True
        Me.Val2Label.Location = New System.Drawing.Point(494, 248)
        Me.Val2Label.Name = "Val2Label"
        Me.Val2Label.Size = New System.Drawing.Size(34, 19)
        Me.Val2Label.TabIndex = 51
        Me.Val2Label.Text = "Val2:"
        '
        'Val3Label
        '
        Me.Val3Label.AutoSize = True
        Me.Val3Label.Location = New System.Drawing.Point(690, 248)
        Me.Val3Label.Name = "Val3Label"
        Me.Val3Label.Size = New System.Drawing.Size(34, 19)
        Me.Val3Label.TabIndex = 53
        Me.Val3Label.Text = "Val3:"
        '
        'PRDBindingSource
        '
        Me.PRDBindingSource.DataSource = GetType(velvatix.BO.PO.PRD)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.PRDBindingSource, True)
        '
        'PrNoKryptonTextBox
        '
        Me.PrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "PrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrNoKryptonTextBox.Location = New System.Drawing.Point(12, 2)
        Me.PrNoKryptonTextBox.Name = "PrNoKryptonTextBox"
        Me.PrNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PrNoKryptonTextBox.TabIndex = 1
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(12, 7)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 3
        '
        'ItemNoKryptonTextBox
        '
        Me.ItemNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ItemNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemNoKryptonTextBox.Location = New System.Drawing.Point(180, 20)
        Me.ItemNoKryptonTextBox.Name = "ItemNoKryptonTextBox"
        Me.ItemNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItemNoKryptonTextBox.TabIndex = 0
        '
        'ItemDescKryptonTextBox
        '
        Me.ItemDescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ItemDesc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemDescKryptonTextBox.Location = New System.Drawing.Point(180, 81)
        Me.ItemDescKryptonTextBox.Name = "ItemDescKryptonTextBox"
        Me.ItemDescKryptonTextBox.Size = New System.Drawing.Size(675, 22)
        Me.ItemDescKryptonTextBox.TabIndex = 2
        '
        'ItemCodeKryptonTextBox
        '
        Me.ItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeKryptonTextBox.Location = New System.Drawing.Point(180, 48)
        Me.ItemCodeKryptonTextBox.Name = "ItemCodeKryptonTextBox"
        Me.ItemCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItemCodeKryptonTextBox.TabIndex = 1
        '
        'ItemNotesKryptonTextBox
        '
        Me.ItemNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ItemNotes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemNotesKryptonTextBox.Location = New System.Drawing.Point(180, 137)
        Me.ItemNotesKryptonTextBox.Name = "ItemNotesKryptonTextBox"
        Me.ItemNotesKryptonTextBox.Size = New System.Drawing.Size(675, 22)
        Me.ItemNotesKryptonTextBox.TabIndex = 4
        '
        'PartNoKryptonTextBox
        '
        Me.PartNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "PartNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartNoKryptonTextBox.Location = New System.Drawing.Point(180, 109)
        Me.PartNoKryptonTextBox.Name = "PartNoKryptonTextBox"
        Me.PartNoKryptonTextBox.Size = New System.Drawing.Size(312, 22)
        Me.PartNoKryptonTextBox.TabIndex = 3
        '
        'QuantityKryptonTextBox
        '
        Me.QuantityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Quantity", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QuantityKryptonTextBox.Location = New System.Drawing.Point(180, 192)
        Me.QuantityKryptonTextBox.Name = "QuantityKryptonTextBox"
        Me.QuantityKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.QuantityKryptonTextBox.TabIndex = 5
        '
        'PrUnitKryptonTextBox
        '
        Me.PrUnitKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "PrUnit", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrUnitKryptonTextBox.Location = New System.Drawing.Point(286, 192)
        Me.PrUnitKryptonTextBox.Name = "PrUnitKryptonTextBox"
        Me.PrUnitKryptonTextBox.Size = New System.Drawing.Size(80, 22)
        Me.PrUnitKryptonTextBox.TabIndex = 6
        '
        'UnitPriceKryptonTextBox
        '
        Me.UnitPriceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "UnitPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitPriceKryptonTextBox.Location = New System.Drawing.Point(372, 192)
        Me.UnitPriceKryptonTextBox.Name = "UnitPriceKryptonTextBox"
        Me.UnitPriceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UnitPriceKryptonTextBox.TabIndex = 7
        '
        'TxnAmountKryptonTextBox
        '
        Me.TxnAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "TxnAmount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TxnAmountKryptonTextBox.Location = New System.Drawing.Point(690, 192)
        Me.TxnAmountKryptonTextBox.Name = "TxnAmountKryptonTextBox"
        Me.TxnAmountKryptonTextBox.Size = New System.Drawing.Size(165, 22)
        Me.TxnAmountKryptonTextBox.TabIndex = 10
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(478, 192)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(81, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 8
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(584, 192)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 9
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(180, 220)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AmountKryptonTextBox.TabIndex = 11
        '
        'NcPr0KryptonTextBox
        '
        Me.NcPr0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr0KryptonTextBox.Location = New System.Drawing.Point(180, 290)
        Me.NcPr0KryptonTextBox.Name = "NcPr0KryptonTextBox"
        Me.NcPr0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr0KryptonTextBox.TabIndex = 16
        '
        'NcPr1KryptonTextBox
        '
        Me.NcPr1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr1KryptonTextBox.Location = New System.Drawing.Point(180, 318)
        Me.NcPr1KryptonTextBox.Name = "NcPr1KryptonTextBox"
        Me.NcPr1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr1KryptonTextBox.TabIndex = 17
        '
        'NcPr2KryptonTextBox
        '
        Me.NcPr2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr2KryptonTextBox.Location = New System.Drawing.Point(180, 346)
        Me.NcPr2KryptonTextBox.Name = "NcPr2KryptonTextBox"
        Me.NcPr2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr2KryptonTextBox.TabIndex = 18
        '
        'NcPr3KryptonTextBox
        '
        Me.NcPr3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr3KryptonTextBox.Location = New System.Drawing.Point(180, 374)
        Me.NcPr3KryptonTextBox.Name = "NcPr3KryptonTextBox"
        Me.NcPr3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr3KryptonTextBox.TabIndex = 19
        '
        'NcPr4KryptonTextBox
        '
        Me.NcPr4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr4KryptonTextBox.Location = New System.Drawing.Point(180, 402)
        Me.NcPr4KryptonTextBox.Name = "NcPr4KryptonTextBox"
        Me.NcPr4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr4KryptonTextBox.TabIndex = 20
        '
        'NcPr5KryptonTextBox
        '
        Me.NcPr5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr5KryptonTextBox.Location = New System.Drawing.Point(584, 292)
        Me.NcPr5KryptonTextBox.Name = "NcPr5KryptonTextBox"
        Me.NcPr5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr5KryptonTextBox.TabIndex = 21
        '
        'NcPr6KryptonTextBox
        '
        Me.NcPr6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr6KryptonTextBox.Location = New System.Drawing.Point(584, 320)
        Me.NcPr6KryptonTextBox.Name = "NcPr6KryptonTextBox"
        Me.NcPr6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr6KryptonTextBox.TabIndex = 22
        '
        'NcPr7KryptonTextBox
        '
        Me.NcPr7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr7KryptonTextBox.Location = New System.Drawing.Point(584, 348)
        Me.NcPr7KryptonTextBox.Name = "NcPr7KryptonTextBox"
        Me.NcPr7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr7KryptonTextBox.TabIndex = 23
        '
        'NcPr8KryptonTextBox
        '
        Me.NcPr8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr8KryptonTextBox.Location = New System.Drawing.Point(584, 376)
        Me.NcPr8KryptonTextBox.Name = "NcPr8KryptonTextBox"
        Me.NcPr8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr8KryptonTextBox.TabIndex = 24
        '
        'NcPr9KryptonTextBox
        '
        Me.NcPr9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "NcPr9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NcPr9KryptonTextBox.Location = New System.Drawing.Point(584, 404)
        Me.NcPr9KryptonTextBox.Name = "NcPr9KryptonTextBox"
        Me.NcPr9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NcPr9KryptonTextBox.TabIndex = 25
        '
        'Val0KryptonTextBox
        '
        Me.Val0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Val0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val0KryptonTextBox.Location = New System.Drawing.Point(180, 248)
        Me.Val0KryptonTextBox.Name = "Val0KryptonTextBox"
        Me.Val0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val0KryptonTextBox.TabIndex = 12
        '
        'Val1KryptonTextBox
        '
        Me.Val1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Val1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val1KryptonTextBox.Location = New System.Drawing.Point(374, 248)
        Me.Val1KryptonTextBox.Name = "Val1KryptonTextBox"
        Me.Val1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val1KryptonTextBox.TabIndex = 13
        '
        'Val2KryptonTextBox
        '
        Me.Val2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Val2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val2KryptonTextBox.Location = New System.Drawing.Point(584, 248)
        Me.Val2KryptonTextBox.Name = "Val2KryptonTextBox"
        Me.Val2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val2KryptonTextBox.TabIndex = 14
        '
        'Val3KryptonTextBox
        '
        Me.Val3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PRDBindingSource, "Val3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val3KryptonTextBox.Location = New System.Drawing.Point(755, 248)
        Me.Val3KryptonTextBox.Name = "Val3KryptonTextBox"
        Me.Val3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val3KryptonTextBox.TabIndex = 15
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(743, 4)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(131, 38)
        Me.key.TabIndex = 55
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.PrNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(743, 46)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(130, 28)
        Me.readonly1.TabIndex = 56
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = NcPr4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcPr4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(286, 404)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Analysis Code"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink5.TabIndex = 109
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel6.Location = New System.Drawing.Point(323, 402)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel6.TabIndex = 110
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = NcPr3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcPr3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(286, 376)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 107
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel5.Location = New System.Drawing.Point(323, 374)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel5.TabIndex = 108
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = NcPr2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.NcPr2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(286, 346)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 105
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel4.Location = New System.Drawing.Point(323, 344)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel4.TabIndex = 106
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = NcPr1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.NcPr1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(286, 321)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Analysis Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 103
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel3.Location = New System.Drawing.Point(323, 319)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel3.TabIndex = 104
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = NcPr0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.NcPr0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(286, 292)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 101
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel2.Location = New System.Drawing.Point(323, 290)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel2.TabIndex = 102
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = NcPr9Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcPr9KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(690, 402)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select Analysis Code"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink10.TabIndex = 119
        Me.QueryLink10.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel11.Location = New System.Drawing.Point(714, 402)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel11.TabIndex = 120
        Me.KryptonLabel11.Text = "..."
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = NcPr8Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcPr8KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(690, 376)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select Analysis Code"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink9.TabIndex = 117
        Me.QueryLink9.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel10.Location = New System.Drawing.Point(714, 376)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel10.TabIndex = 118
        Me.KryptonLabel10.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = NcPr7Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcPr7KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(690, 346)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Analysis Code"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink8.TabIndex = 115
        Me.QueryLink8.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel9.Location = New System.Drawing.Point(714, 346)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel9.TabIndex = 116
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = NcPr6Label
        Me.QueryLink7.LinkSourceCode = ""
        Me.QueryLink7.LinkTextBox = Me.NcPr6KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(690, 321)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Analysis Code"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink7.TabIndex = 113
        Me.QueryLink7.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel8.Location = New System.Drawing.Point(714, 321)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel8.TabIndex = 114
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = NcPr5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcPr5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(690, 292)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Analysis Code"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink6.TabIndex = 111
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel7.Location = New System.Drawing.Point(714, 292)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel7.TabIndex = 112
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink11.DescriptionTextBox = Me.ItemDescKryptonTextBox
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "IR"
        Me.QueryLink11.LinkTextBox = Me.ItemCodeKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(286, 48)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Analysis Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink11.TabIndex = 121
        Me.QueryLink11.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(310, 48)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(0, 19)
        Me.KryptonLabel1.TabIndex = 122
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoSize = True
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "CN"
        Me.QueryLink12.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(561, 194)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = "Select Currency Code"
        Me.QueryLink12.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink12.TabIndex = 123
        Me.QueryLink12.TabStop = False
        '
        'PRDUI
        '
        Me.Size = New System.Drawing.Size(879, 516)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PRDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PRDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NcPr9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcPr0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxnAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnitPriceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrUnitKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QuantityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemDescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Val3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
End Class
End Namespace
