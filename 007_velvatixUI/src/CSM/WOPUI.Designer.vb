Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOPUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WoIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ChargeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ItemCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QtyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PriceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WOPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WoIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ChargeKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.IRLink = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.QtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CostTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.LocationTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.LocationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.IssueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssueByTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IssueByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WOPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Label2)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.IssueByLabel)
        Me.WP.Controls.Add(Me.IssueByTextBox)
        Me.WP.Controls.Add(Me.IssueDateLabel)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.IssueDateTextBox)
        Me.WP.Controls.Add(Me.LocationLabel)
        Me.WP.Controls.Add(Me.Label1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.LocationTextBox)
        Me.WP.Controls.Add(Me.PriceLabel)
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Controls.Add(Me.CostTextBox)
        Me.WP.Controls.Add(Me.QtyKryptonTextBox)
        Me.WP.Controls.Add(Me.IRLink)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.ItemCodeLabel)
        Me.WP.Controls.Add(Me.ItemCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.QtyLabel)
        Me.WP.Controls.Add(Me.TransAmtLabel)
        Me.WP.Controls.Add(Me.TransAmtKryptonTextBox)
        Me.WP.Controls.Add(Me.ChargeLabel)
        Me.WP.Controls.Add(Me.ChargeKryptonCheckBox)
        Me.WP.Controls.Add(Me.WoIdLabel)
        Me.WP.Controls.Add(Me.Value5Label)
        Me.WP.Controls.Add(Me.Value5KryptonTextBox)
        Me.WP.Controls.Add(Me.Value4Label)
        Me.WP.Controls.Add(Me.Value4KryptonTextBox)
        Me.WP.Controls.Add(Me.Value3Label)
        Me.WP.Controls.Add(Me.Value3KryptonTextBox)
        Me.WP.Controls.Add(Me.Value2Label)
        Me.WP.Controls.Add(Me.Value2KryptonTextBox)
        Me.WP.Controls.Add(Me.Value1Label)
        Me.WP.Controls.Add(Me.Value1KryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(869, 417)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(871, 494)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = True
        Me.LineNoLabel.Location = New System.Drawing.Point(548, 21)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'WoIdLabel
        '
        Me.WoIdLabel.AutoSize = True
        Me.WoIdLabel.Location = New System.Drawing.Point(19, 21)
        Me.WoIdLabel.Name = "WoIdLabel"
        Me.WoIdLabel.Size = New System.Drawing.Size(43, 19)
        Me.WoIdLabel.TabIndex = 19
        Me.WoIdLabel.Text = "Wo Id:"
        '
        'ChargeLabel
        '
        Me.ChargeLabel.AutoSize = True
        Me.ChargeLabel.Location = New System.Drawing.Point(19, 273)
        Me.ChargeLabel.Name = "ChargeLabel"
        Me.ChargeLabel.Size = New System.Drawing.Size(48, 19)
        Me.ChargeLabel.TabIndex = 21
        Me.ChargeLabel.Text = "Charge:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(16, 3)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 23
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(313, 6)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConvRateLabel.TabIndex = 25
        Me.ConvRateLabel.Text = "Conv Rate:"
        '
        'TransAmtLabel
        '
        Me.TransAmtLabel.AutoSize = True
        Me.TransAmtLabel.Location = New System.Drawing.Point(19, 158)
        Me.TransAmtLabel.Name = "TransAmtLabel"
        Me.TransAmtLabel.Size = New System.Drawing.Size(63, 19)
        Me.TransAmtLabel.TabIndex = 27
        Me.TransAmtLabel.Text = "Trans Amt:"
        '
        'ItemCodeLabel
        '
        Me.ItemCodeLabel.AutoSize = True
        Me.ItemCodeLabel.Location = New System.Drawing.Point(19, 54)
        Me.ItemCodeLabel.Name = "ItemCodeLabel"
        Me.ItemCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.ItemCodeLabel.TabIndex = 30
        Me.ItemCodeLabel.Text = "Item Code:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(19, 327)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 32
        Me.NotesLabel.Text = "Notes:"
        '
        'QtyLabel
        '
        Me.QtyLabel.AutoSize = True
        Me.QtyLabel.Location = New System.Drawing.Point(19, 121)
        Me.QtyLabel.Name = "QtyLabel"
        Me.QtyLabel.Size = New System.Drawing.Size(30, 19)
        Me.QtyLabel.TabIndex = 27
        Me.QtyLabel.Text = "Qty:"
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Location = New System.Drawing.Point(316, 121)
        Me.PriceLabel.Name = "PriceLabel"
        Me.PriceLabel.Size = New System.Drawing.Size(37, 19)
        Me.PriceLabel.TabIndex = 90
        Me.PriceLabel.Text = "Price:"
        '
        'Value1Label
        '
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(548, 158)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 9
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(548, 186)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 11
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(548, 214)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 13
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(548, 242)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 15
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(548, 270)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 17
        Me.Value5Label.Text = "Value5:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(16, 32)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 29
        Me.AmountLabel.Text = "Amount:"
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(14, 10)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 1
        '
        'WOPBindingSource
        '
        Me.WOPBindingSource.DataSource = GetType(velvatix.BO.CSM.WOP)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WOPBindingSource, True)
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(683, 158)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Value1KryptonTextBox.TabIndex = 10
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(683, 186)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Value2KryptonTextBox.TabIndex = 11
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(683, 214)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Value3KryptonTextBox.TabIndex = 12
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(683, 242)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Value4KryptonTextBox.TabIndex = 13
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(683, 270)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(128, 22)
        Me.Value5KryptonTextBox.TabIndex = 14
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'WoIdKryptonTextBox
        '
        Me.WoIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "WoId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoIdKryptonTextBox.Location = New System.Drawing.Point(11, 8)
        Me.WoIdKryptonTextBox.Name = "WoIdKryptonTextBox"
        Me.WoIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoIdKryptonTextBox.TabIndex = 0
        '
        'ChargeKryptonCheckBox
        '
        Me.ChargeKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ChargeKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WOPBindingSource, "Charge", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ChargeKryptonCheckBox.Location = New System.Drawing.Point(158, 273)
        Me.ChargeKryptonCheckBox.Name = "ChargeKryptonCheckBox"
        Me.ChargeKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ChargeKryptonCheckBox.TabIndex = 9
        Me.ChargeKryptonCheckBox.Text = "_"
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(155, 3)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 0
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(407, 3)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 1
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TransAmtKryptonTextBox
        '
        Me.TransAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "TransAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransAmtKryptonTextBox.Location = New System.Drawing.Point(158, 158)
        Me.TransAmtKryptonTextBox.Name = "TransAmtKryptonTextBox"
        Me.TransAmtKryptonTextBox.Size = New System.Drawing.Size(150, 22)
        Me.TransAmtKryptonTextBox.TabIndex = 7
        Me.TransAmtKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(155, 32)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(150, 22)
        Me.AmountKryptonTextBox.TabIndex = 2
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ItemCodeKryptonTextBox
        '
        Me.ItemCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "ItemCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeKryptonTextBox.Location = New System.Drawing.Point(158, 54)
        Me.ItemCodeKryptonTextBox.Name = "ItemCodeKryptonTextBox"
        Me.ItemCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ItemCodeKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(300, 54)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(511, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 3
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(158, 327)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(653, 75)
        Me.NotesKryptonTextBox.TabIndex = 17
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(697, 11)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(128, 41)
        Me.key.TabIndex = 1
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.WoIdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(147, 13)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(116, 38)
        Me.readonly1.TabIndex = 0
        '
        'IRLink
        '
        Me.IRLink.AutoSize = True
        Me.IRLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.IRLink.BackColor = System.Drawing.Color.Transparent
        Me.IRLink.DescriptionLabel = Nothing
        Me.IRLink.DescriptionTextBox = Nothing
        Me.IRLink.LinkLabel = Nothing
        Me.IRLink.LinkSourceCode = "IR"
        Me.IRLink.LinkTextBox = Me.ItemCodeKryptonTextBox
        Me.IRLink.Location = New System.Drawing.Point(265, 54)
        Me.IRLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.IRLink.Name = "IRLink"
        Me.IRLink.Prompt = "Select Asset Code"
        Me.IRLink.Size = New System.Drawing.Size(22, 20)
        Me.IRLink.TabIndex = 88
        Me.IRLink.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(262, 5)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 88
        Me.QueryLink1.TabStop = False
        '
        'QtyKryptonTextBox
        '
        Me.QtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Qty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QtyKryptonTextBox.Location = New System.Drawing.Point(158, 118)
        Me.QtyKryptonTextBox.Name = "QtyKryptonTextBox"
        Me.QtyKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.QtyKryptonTextBox.TabIndex = 5
        Me.QtyKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'CostTextBox
        '
        Me.CostTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Cost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CostTextBox.Location = New System.Drawing.Point(410, 118)
        Me.CostTextBox.Name = "CostTextBox"
        Me.CostTextBox.Size = New System.Drawing.Size(146, 22)
        Me.CostTextBox.TabIndex = 6
        Me.CostTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.QueryLink1)
        Me.Panel1.Controls.Add(Me.AmountLabel)
        Me.Panel1.Controls.Add(Me.AmountKryptonTextBox)
        Me.Panel1.Controls.Add(Me.ConvRateLabel)
        Me.Panel1.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.Panel1.Controls.Add(Me.ConvCodeLabel)
        Me.Panel1.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.Panel1.Location = New System.Drawing.Point(3, 189)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(524, 64)
        Me.Panel1.TabIndex = 8
        '
        'LocationTextBox
        '
        Me.LocationTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOPBindingSource, "Location", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationTextBox.Location = New System.Drawing.Point(158, 82)
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LocationTextBox.TabIndex = 4
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.Label1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "LO"
        Me.QueryLink2.LinkTextBox = Me.LocationTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(265, 84)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select location Code"
        Me.QueryLink2.Size = New System.Drawing.Size(23, 20)
        Me.QueryLink2.TabIndex = 88
        Me.QueryLink2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(292, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 19)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "..."
        '
        'LocationLabel
        '
        Me.LocationLabel.AutoSize = True
        Me.LocationLabel.Location = New System.Drawing.Point(19, 85)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(34, 13)
        Me.LocationLabel.TabIndex = 90
        Me.LocationLabel.Text = "Location:"
        '
        'IssueDateTextBox
        '
        Me.IssueDateTextBox.Location = New System.Drawing.Point(158, 299)
        Me.IssueDateTextBox.Name = "IssueDateTextBox"
        Me.IssueDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssueDateTextBox.TabIndex = 15
        Me.IssueDateTextBox.Tag = ""
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.IssueDateTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(265, 299)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 86
        Me.CalendarLink1.TabStop = False
        '
        'IssueDateLabel
        '
        Me.IssueDateLabel.AutoSize = True
        Me.IssueDateLabel.Location = New System.Drawing.Point(19, 302)
        Me.IssueDateLabel.Name = "IssueDateLabel"
        Me.IssueDateLabel.Size = New System.Drawing.Size(48, 19)
        Me.IssueDateLabel.TabIndex = 21
        Me.IssueDateLabel.Text = "Issue Date:"
        '
        'IssueByTextBox
        '
        Me.IssueByTextBox.Location = New System.Drawing.Point(456, 299)
        Me.IssueByTextBox.Name = "IssueByTextBox"
        Me.IssueByTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IssueByTextBox.TabIndex = 16
        Me.IssueByTextBox.Tag = ""
        '
        'IssueByLabel
        '
        Me.IssueByLabel.AutoSize = True
        Me.IssueByLabel.Location = New System.Drawing.Point(316, 302)
        Me.IssueByLabel.Name = "IssueByLabel"
        Me.IssueByLabel.Size = New System.Drawing.Size(48, 19)
        Me.IssueByLabel.TabIndex = 21
        Me.IssueByLabel.Text = "Issue By:"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.Label2
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "EMP"
        Me.QueryLink3.LinkTextBox = Me.IssueByTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(563, 299)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Employee Code"
        Me.QueryLink3.Size = New System.Drawing.Size(23, 20)
        Me.QueryLink3.TabIndex = 88
        Me.QueryLink3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(590, 302)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 19)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "..."
        '
        'WOPUI
        '
        Me.Size = New System.Drawing.Size(871, 494)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WOPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ChargeKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents WoIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItemCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents IRLink As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents QtyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CostTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PriceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ItemCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QtyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ChargeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LocationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents LocationTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IssueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents IssueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssueByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IssueByTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink

End Class
End Namespace
