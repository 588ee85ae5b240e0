Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RQDUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RfqNoLabel As Gizmox.WebGUI.Forms.Label
        Dim LineNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim ItemNotesLabel As Gizmox.WebGUI.Forms.Label
        Dim PartNoLabel As Gizmox.WebGUI.Forms.Label
        Dim AmountLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvRateLabel As Gizmox.WebGUI.Forms.Label
        Dim ConvCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim TxnAmountLabel As Gizmox.WebGUI.Forms.Label
        Dim UnitPriceLabel As Gizmox.WebGUI.Forms.Label
        Dim PrUnitLabel As Gizmox.WebGUI.Forms.Label
        Dim QuantityLabel As Gizmox.WebGUI.Forms.Label
        Dim lbItemDesc As Gizmox.WebGUI.Forms.Label
        Me.Val0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Val9Label = New Gizmox.WebGUI.Forms.Label()
        Me.RQDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.RfqNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemDescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Val9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxnAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitPriceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrUnitKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QuantityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        RfqNoLabel = New Gizmox.WebGUI.Forms.Label()
        LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        ItemNoLabel = New Gizmox.WebGUI.Forms.Label()
        ItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        ItemNotesLabel = New Gizmox.WebGUI.Forms.Label()
        PartNoLabel = New Gizmox.WebGUI.Forms.Label()
        AmountLabel = New Gizmox.WebGUI.Forms.Label()
        ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        TxnAmountLabel = New Gizmox.WebGUI.Forms.Label()
        UnitPriceLabel = New Gizmox.WebGUI.Forms.Label()
        PrUnitLabel = New Gizmox.WebGUI.Forms.Label()
        QuantityLabel = New Gizmox.WebGUI.Forms.Label()
        lbItemDesc = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.RQDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(lbItemDesc)
        Me.WP.Controls.Add(Me.QueryLink12)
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
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.Val9Label)
        Me.WP.Controls.Add(Me.Val9KryptonTextBox)
        Me.WP.Controls.Add(Me.Val8Label)
        Me.WP.Controls.Add(Me.Val8KryptonTextBox)
        Me.WP.Controls.Add(Me.Val7Label)
        Me.WP.Controls.Add(Me.Val7KryptonTextBox)
        Me.WP.Controls.Add(Me.Val6Label)
        Me.WP.Controls.Add(Me.Val6KryptonTextBox)
        Me.WP.Controls.Add(Me.Val5Label)
        Me.WP.Controls.Add(Me.Val5KryptonTextBox)
        Me.WP.Controls.Add(Me.Val4Label)
        Me.WP.Controls.Add(Me.Val4KryptonTextBox)
        Me.WP.Controls.Add(Me.Val3Label)
        Me.WP.Controls.Add(Me.Val3KryptonTextBox)
        Me.WP.Controls.Add(Me.Val2Label)
        Me.WP.Controls.Add(Me.Val2KryptonTextBox)
        Me.WP.Controls.Add(Me.Val1Label)
        Me.WP.Controls.Add(Me.Val1KryptonTextBox)
        Me.WP.Controls.Add(Me.Val0Label)
        Me.WP.Controls.Add(Me.Val0KryptonTextBox)
        Me.WP.Controls.Add(AmountLabel)
        Me.WP.Controls.Add(Me.AmountKryptonTextBox)
        Me.WP.Controls.Add(PartNoLabel)
        Me.WP.Controls.Add(Me.PartNoKryptonTextBox)
        Me.WP.Controls.Add(ItemNotesLabel)
        Me.WP.Controls.Add(Me.ItemNotesKryptonTextBox)
        Me.WP.Controls.Add(Me.ItemDescKryptonTextBox)
        Me.WP.Controls.Add(ItemCodeLabel)
        Me.WP.Controls.Add(Me.ItemCodeKryptonTextBox)
        Me.WP.Controls.Add(ItemNoLabel)
        Me.WP.Controls.Add(Me.ItemNoKryptonTextBox)
        Me.WP.Controls.Add(LineNoLabel)
        Me.WP.Controls.Add(RfqNoLabel)
        Me.WP.Size = New System.Drawing.Size(806, 409)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(808, 491)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'RfqNoLabel
        '
        RfqNoLabel.AutoSize = True
        RfqNoLabel.Location = New System.Drawing.Point(522, 49)
        RfqNoLabel.Name = "RfqNoLabel"
        RfqNoLabel.Size = New System.Drawing.Size(48, 19)
        RfqNoLabel.TabIndex = 0
        RfqNoLabel.Text = "Rfq No:"
        '
        'LineNoLabel
        '
        LineNoLabel.AutoSize = True
        LineNoLabel.Location = New System.Drawing.Point(519, 12)
        LineNoLabel.Name = "LineNoLabel"
        LineNoLabel.Size = New System.Drawing.Size(51, 19)
        LineNoLabel.TabIndex = 2
        LineNoLabel.Text = "Line No:"
        '
        'ItemNoLabel
        '
        ItemNoLabel.AutoSize = True
        ItemNoLabel.Location = New System.Drawing.Point(25, 18)
        ItemNoLabel.Name = "ItemNoLabel"
        ItemNoLabel.Size = New System.Drawing.Size(53, 19)
        ItemNoLabel.TabIndex = 4
        ItemNoLabel.Text = "Item No:"
        '
        'ItemCodeLabel
        '
        ItemCodeLabel.AutoSize = True
        ItemCodeLabel.Location = New System.Drawing.Point(25, 52)
        ItemCodeLabel.Name = "ItemCodeLabel"
        ItemCodeLabel.Size = New System.Drawing.Size(65, 19)
        ItemCodeLabel.TabIndex = 6
        ItemCodeLabel.Text = "Item Code:"
        '
        'ItemNotesLabel
        '
        ItemNotesLabel.AutoSize = True
        ItemNotesLabel.Location = New System.Drawing.Point(25, 147)
        ItemNotesLabel.Name = "ItemNotesLabel"
        ItemNotesLabel.Size = New System.Drawing.Size(68, 19)
        ItemNotesLabel.TabIndex = 9
        ItemNotesLabel.Text = "Item Notes:"
        '
        'PartNoLabel
        '
        PartNoLabel.AutoSize = True
        PartNoLabel.Location = New System.Drawing.Point(25, 114)
        PartNoLabel.Name = "PartNoLabel"
        PartNoLabel.Size = New System.Drawing.Size(51, 19)
        PartNoLabel.TabIndex = 11
        PartNoLabel.Text = "Part No:"
        '
        'AmountLabel
        '
        AmountLabel.AutoSize = True
        AmountLabel.Location = New System.Drawing.Point(25, 234)
        AmountLabel.Name = "AmountLabel"
        AmountLabel.Size = New System.Drawing.Size(53, 19)
        AmountLabel.TabIndex = 25
        AmountLabel.Text = "Amount:"
        '
        'ConvRateLabel
        '
        ConvRateLabel.AutoSize = True
        ConvRateLabel.Location = New System.Drawing.Point(584, 178)
        ConvRateLabel.Name = "ConvRateLabel"
        ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        ConvRateLabel.TabIndex = 135
        ConvRateLabel.Text = "Conv Rate:"
        '
        'ConvCodeLabel
        '
        ConvCodeLabel.AutoSize = True
        ConvCodeLabel.Location = New System.Drawing.Point(478, 178)
        ConvCodeLabel.Name = "ConvCodeLabel"
        ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        ConvCodeLabel.TabIndex = 134
        ConvCodeLabel.Text = "Conv Code:"
        '
        'TxnAmountLabel
        '
        TxnAmountLabel.AutoSize = True
        TxnAmountLabel.Location = New System.Drawing.Point(690, 178)
        TxnAmountLabel.Name = "TxnAmountLabel"
        TxnAmountLabel.Size = New System.Drawing.Size(74, 19)
        TxnAmountLabel.TabIndex = 133
        TxnAmountLabel.Text = "Txn Amount:"
        '
        'UnitPriceLabel
        '
        UnitPriceLabel.AutoSize = True
        UnitPriceLabel.Location = New System.Drawing.Point(372, 178)
        UnitPriceLabel.Name = "UnitPriceLabel"
        UnitPriceLabel.Size = New System.Drawing.Size(61, 19)
        UnitPriceLabel.TabIndex = 132
        UnitPriceLabel.Text = "Unit Price:"
        '
        'PrUnitLabel
        '
        PrUnitLabel.AutoSize = True
        PrUnitLabel.Location = New System.Drawing.Point(296, 180)
        PrUnitLabel.Name = "PrUnitLabel"
        PrUnitLabel.Size = New System.Drawing.Size(47, 19)
        PrUnitLabel.TabIndex = 131
        PrUnitLabel.Text = "Pr Unit:"
        '
        'QuantityLabel
        '
        QuantityLabel.AutoSize = True
        QuantityLabel.Location = New System.Drawing.Point(190, 178)
        QuantityLabel.Name = "QuantityLabel"
        QuantityLabel.Size = New System.Drawing.Size(56, 19)
        QuantityLabel.TabIndex = 130
        QuantityLabel.Text = "Quantity:"
        '
        'lbItemDesc
        '
        lbItemDesc.AutoSize = True
        lbItemDesc.Location = New System.Drawing.Point(25, 89)
        lbItemDesc.Name = "lbItemDesc"
        lbItemDesc.Size = New System.Drawing.Size(66, 19)
        lbItemDesc.TabIndex = 137
        lbItemDesc.Text = "Item Name"
        '
        'Val0Label
        '
        Me.Val0Label.AutoSize = True
        Me.Val0Label.Location = New System.Drawing.Point(25, 268)
        Me.Val0Label.Name = "Val0Label"
        Me.Val0Label.Size = New System.Drawing.Size(34, 19)
        Me.Val0Label.TabIndex = 27
        Me.Val0Label.Text = "Val0:"
        '
        'Val1Label
        '
        Me.Val1Label.AutoSize = True
        Me.Val1Label.Location = New System.Drawing.Point(25, 296)
        Me.Val1Label.Name = "Val1Label"
        Me.Val1Label.Size = New System.Drawing.Size(34, 19)
        Me.Val1Label.TabIndex = 29
        Me.Val1Label.Text = "Val1:"
        '
        'Val2Label
        '
        Me.Val2Label.AutoSize = True
        Me.Val2Label.Location = New System.Drawing.Point(25, 324)
        Me.Val2Label.Name = "Val2Label"
        Me.Val2Label.Size = New System.Drawing.Size(34, 19)
        Me.Val2Label.TabIndex = 31
        Me.Val2Label.Text = "Val2:"
        '
        'Val3Label
        '
        Me.Val3Label.AutoSize = True
        Me.Val3Label.Location = New System.Drawing.Point(25, 352)
        Me.Val3Label.Name = "Val3Label"
        Me.Val3Label.Size = New System.Drawing.Size(34, 19)
        Me.Val3Label.TabIndex = 33
        Me.Val3Label.Text = "Val3:"
        '
        'Val4Label
        '
        Me.Val4Label.AutoSize = True
        Me.Val4Label.Location = New System.Drawing.Point(25, 380)
        Me.Val4Label.Name = "Val4Label"
        Me.Val4Label.Size = New System.Drawing.Size(34, 19)
        Me.Val4Label.TabIndex = 35
        Me.Val4Label.Text = "Val4:"
        '
        'Val5Label
        '
        Me.Val5Label.AutoSize = True
        Me.Val5Label.Location = New System.Drawing.Point(416, 268)
        Me.Val5Label.Name = "Val5Label"
        Me.Val5Label.Size = New System.Drawing.Size(34, 19)
        Me.Val5Label.TabIndex = 37
        Me.Val5Label.Text = "Val5:"
        '
        'Val6Label
        '
        Me.Val6Label.AutoSize = True
        Me.Val6Label.Location = New System.Drawing.Point(416, 296)
        Me.Val6Label.Name = "Val6Label"
        Me.Val6Label.Size = New System.Drawing.Size(34, 19)
        Me.Val6Label.TabIndex = 39
        Me.Val6Label.Text = "Val6:"
        '
        'Val7Label
        '
        Me.Val7Label.AutoSize = True
        Me.Val7Label.Location = New System.Drawing.Point(416, 324)
        Me.Val7Label.Name = "Val7Label"
        Me.Val7Label.Size = New System.Drawing.Size(34, 19)
        Me.Val7Label.TabIndex = 41
        Me.Val7Label.Text = "Val7:"
        '
        'Val8Label
        '
        Me.Val8Label.AutoSize = True
        Me.Val8Label.Location = New System.Drawing.Point(416, 352)
        Me.Val8Label.Name = "Val8Label"
        Me.Val8Label.Size = New System.Drawing.Size(34, 19)
        Me.Val8Label.TabIndex = 43
        Me.Val8Label.Text = "Val8:"
        '
        'Val9Label
        '
        Me.Val9Label.AutoSize = True
        Me.Val9Label.Location = New System.Drawing.Point(416, 380)
        Me.Val9Label.Name = "Val9Label"
        Me.Val9Label.Size = New System.Drawing.Size(34, 19)
        Me.Val9Label.TabIndex = 45
        Me.Val9Label.Text = "Val9:"
        '
        'RQDBindingSource
        '
        Me.RQDBindingSource.DataSource = GetType(velvatix.BO.PO.RQD)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.RQDBindingSource, True)
        '
        'RfqNoKryptonTextBox
        '
        Me.RfqNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "RfqNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RfqNoKryptonTextBox.Location = New System.Drawing.Point(22, 5)
        Me.RfqNoKryptonTextBox.Name = "RfqNoKryptonTextBox"
        Me.RfqNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RfqNoKryptonTextBox.TabIndex = 1
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(25, 7)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 3
        '
        'ItemNoKryptonTextBox
        '
        Me.ItemNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ItemNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemNoKryptonTextBox.Location = New System.Drawing.Point(190, 18)
        Me.ItemNoKryptonTextBox.Name = "ItemNoKryptonTextBox"
        Me.ItemNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItemNoKryptonTextBox.TabIndex = 0
        '
        'ItemCodeKryptonTextBox
        '
        Me.ItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeKryptonTextBox.Location = New System.Drawing.Point(190, 52)
        Me.ItemCodeKryptonTextBox.Name = "ItemCodeKryptonTextBox"
        Me.ItemCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItemCodeKryptonTextBox.TabIndex = 1
        '
        'ItemDescKryptonTextBox
        '
        Me.ItemDescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ItemDesc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemDescKryptonTextBox.Location = New System.Drawing.Point(190, 86)
        Me.ItemDescKryptonTextBox.Name = "ItemDescKryptonTextBox"
        Me.ItemDescKryptonTextBox.Size = New System.Drawing.Size(603, 22)
        Me.ItemDescKryptonTextBox.TabIndex = 2
        '
        'ItemNotesKryptonTextBox
        '
        Me.ItemNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ItemNotes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemNotesKryptonTextBox.Location = New System.Drawing.Point(190, 147)
        Me.ItemNotesKryptonTextBox.Name = "ItemNotesKryptonTextBox"
        Me.ItemNotesKryptonTextBox.Size = New System.Drawing.Size(603, 22)
        Me.ItemNotesKryptonTextBox.TabIndex = 4
        '
        'PartNoKryptonTextBox
        '
        Me.PartNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "PartNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartNoKryptonTextBox.Location = New System.Drawing.Point(190, 114)
        Me.PartNoKryptonTextBox.Name = "PartNoKryptonTextBox"
        Me.PartNoKryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.PartNoKryptonTextBox.TabIndex = 3
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(190, 231)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AmountKryptonTextBox.TabIndex = 11
        '
        'Val0KryptonTextBox
        '
        Me.Val0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val0KryptonTextBox.Location = New System.Drawing.Point(190, 268)
        Me.Val0KryptonTextBox.Name = "Val0KryptonTextBox"
        Me.Val0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val0KryptonTextBox.TabIndex = 12
        '
        'Val1KryptonTextBox
        '
        Me.Val1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val1KryptonTextBox.Location = New System.Drawing.Point(190, 296)
        Me.Val1KryptonTextBox.Name = "Val1KryptonTextBox"
        Me.Val1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val1KryptonTextBox.TabIndex = 13
        '
        'Val2KryptonTextBox
        '
        Me.Val2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val2KryptonTextBox.Location = New System.Drawing.Point(190, 324)
        Me.Val2KryptonTextBox.Name = "Val2KryptonTextBox"
        Me.Val2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val2KryptonTextBox.TabIndex = 14
        '
        'Val3KryptonTextBox
        '
        Me.Val3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val3KryptonTextBox.Location = New System.Drawing.Point(190, 352)
        Me.Val3KryptonTextBox.Name = "Val3KryptonTextBox"
        Me.Val3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val3KryptonTextBox.TabIndex = 15
        '
        'Val4KryptonTextBox
        '
        Me.Val4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val4KryptonTextBox.Location = New System.Drawing.Point(190, 380)
        Me.Val4KryptonTextBox.Name = "Val4KryptonTextBox"
        Me.Val4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val4KryptonTextBox.TabIndex = 16
        '
        'Val5KryptonTextBox
        '
        Me.Val5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val5KryptonTextBox.Location = New System.Drawing.Point(525, 268)
        Me.Val5KryptonTextBox.Name = "Val5KryptonTextBox"
        Me.Val5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val5KryptonTextBox.TabIndex = 17
        '
        'Val6KryptonTextBox
        '
        Me.Val6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val6KryptonTextBox.Location = New System.Drawing.Point(525, 296)
        Me.Val6KryptonTextBox.Name = "Val6KryptonTextBox"
        Me.Val6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val6KryptonTextBox.TabIndex = 18
        '
        'Val7KryptonTextBox
        '
        Me.Val7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val7KryptonTextBox.Location = New System.Drawing.Point(525, 324)
        Me.Val7KryptonTextBox.Name = "Val7KryptonTextBox"
        Me.Val7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val7KryptonTextBox.TabIndex = 19
        '
        'Val8KryptonTextBox
        '
        Me.Val8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val8KryptonTextBox.Location = New System.Drawing.Point(525, 352)
        Me.Val8KryptonTextBox.Name = "Val8KryptonTextBox"
        Me.Val8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val8KryptonTextBox.TabIndex = 20
        '
        'Val9KryptonTextBox
        '
        Me.Val9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Val9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val9KryptonTextBox.Location = New System.Drawing.Point(525, 380)
        Me.Val9KryptonTextBox.Name = "Val9KryptonTextBox"
        Me.Val9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Val9KryptonTextBox.TabIndex = 21
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(669, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(136, 34)
        Me.key.TabIndex = 47
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.RfqNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(672, 47)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(132, 36)
        Me.readonly1.TabIndex = 48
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
        Me.QueryLink12.Location = New System.Drawing.Point(561, 205)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = "Select Currency Code"
        Me.QueryLink12.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink12.TabIndex = 136
        Me.QueryLink12.TabStop = False
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(478, 203)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(81, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 8
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(584, 203)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 9
        '
        'TxnAmountKryptonTextBox
        '
        Me.TxnAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "TxnAmount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TxnAmountKryptonTextBox.Location = New System.Drawing.Point(690, 203)
        Me.TxnAmountKryptonTextBox.Name = "TxnAmountKryptonTextBox"
        Me.TxnAmountKryptonTextBox.Size = New System.Drawing.Size(103, 22)
        Me.TxnAmountKryptonTextBox.TabIndex = 10
        '
        'UnitPriceKryptonTextBox
        '
        Me.UnitPriceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "UnitPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitPriceKryptonTextBox.Location = New System.Drawing.Point(372, 203)
        Me.UnitPriceKryptonTextBox.Name = "UnitPriceKryptonTextBox"
        Me.UnitPriceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UnitPriceKryptonTextBox.TabIndex = 7
        '
        'PrUnitKryptonTextBox
        '
        Me.PrUnitKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "PrUnit", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrUnitKryptonTextBox.Location = New System.Drawing.Point(297, 203)
        Me.PrUnitKryptonTextBox.Name = "PrUnitKryptonTextBox"
        Me.PrUnitKryptonTextBox.Size = New System.Drawing.Size(69, 22)
        Me.PrUnitKryptonTextBox.TabIndex = 6
        '
        'QuantityKryptonTextBox
        '
        Me.QuantityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQDBindingSource, "Quantity", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QuantityKryptonTextBox.Location = New System.Drawing.Point(190, 203)
        Me.QuantityKryptonTextBox.Name = "QuantityKryptonTextBox"
        Me.QuantityKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.QuantityKryptonTextBox.TabIndex = 5
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.DescriptionTextBox = Me.ItemDescKryptonTextBox
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "IR"
        Me.QueryLink11.LinkTextBox = Me.ItemCodeKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(296, 52)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Analysis Code"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink11.TabIndex = 138
        Me.QueryLink11.TabStop = False
        '
        'RQDUI
        '
        Me.Size = New System.Drawing.Size(808, 491)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.RQDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RfqNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RQDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ItemCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Val0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemDescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxnAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnitPriceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrUnitKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QuantityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents Val9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Val0Label As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
