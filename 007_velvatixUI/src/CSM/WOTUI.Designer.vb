Imports Gizmox
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports QDBO
Imports velvatix.BO.CSM

Namespace CSM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOTUI
    Inherits UIGenPart

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.WoTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me._LaborMultiCurrencyLabel = New Gizmox.WebGUI.Forms.Label()
        Me._LaborValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me._LaborValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me._LaborValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me._LaborValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me._LaborValue5Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsMultiCurrencyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PartsValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsValue5Label = New Gizmox.WebGUI.Forms.Label()
        Me.PartsPriceMappingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PartsAmtDescLabel = New Gizmox.WebGUI.Forms.Label()
        Me._LaborLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PartsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SeqNumberingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WOTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WoTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LaborMultiCurrencyKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.LaborValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LaborValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LaborValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LaborValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LaborValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsMultiCurrencyKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PartsValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsPriceMappingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PartsAmtDescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.SeqNumberingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TmplLink = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.DagTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.labDAG = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WOTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.AutoSize = True
        Me.WP.Controls.Add(Me.labDAG)
        Me.WP.Controls.Add(Me.DagTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.TmplLink)
        Me.WP.Controls.Add(Me.SeqNumberingKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.PartsLabel)
        Me.WP.Controls.Add(Me._LaborLabel)
        Me.WP.Controls.Add(Me.PartsAmtDescLabel)
        Me.WP.Controls.Add(Me.PartsAmtDescKryptonTextBox)
        Me.WP.Controls.Add(Me.PartsPriceMappingLabel)
        Me.WP.Controls.Add(Me.PartsPriceMappingKryptonTextBox)
        Me.WP.Controls.Add(Me.PartsValue5Label)
        Me.WP.Controls.Add(Me.PartsValue5KryptonTextBox)
        Me.WP.Controls.Add(Me.PartsValue4Label)
        Me.WP.Controls.Add(Me.PartsValue4KryptonTextBox)
        Me.WP.Controls.Add(Me.PartsValue3Label)
        Me.WP.Controls.Add(Me.PartsValue3KryptonTextBox)
        Me.WP.Controls.Add(Me.PartsValue2Label)
        Me.WP.Controls.Add(Me.PartsValue2KryptonTextBox)
        Me.WP.Controls.Add(Me.PartsValue1Label)
        Me.WP.Controls.Add(Me.PartsValue1KryptonTextBox)
        Me.WP.Controls.Add(Me.PartsMultiCurrencyLabel)
        Me.WP.Controls.Add(Me.PartsMultiCurrencyKryptonCheckBox)
        Me.WP.Controls.Add(Me._LaborValue5Label)
        Me.WP.Controls.Add(Me.LaborValue5KryptonTextBox)
        Me.WP.Controls.Add(Me._LaborValue4Label)
        Me.WP.Controls.Add(Me.LaborValue4KryptonTextBox)
        Me.WP.Controls.Add(Me._LaborValue3Label)
        Me.WP.Controls.Add(Me.LaborValue3KryptonTextBox)
        Me.WP.Controls.Add(Me._LaborValue2Label)
        Me.WP.Controls.Add(Me.LaborValue2KryptonTextBox)
        Me.WP.Controls.Add(Me._LaborValue1Label)
        Me.WP.Controls.Add(Me.LaborValue1KryptonTextBox)
        Me.WP.Controls.Add(Me._LaborMultiCurrencyLabel)
        Me.WP.Controls.Add(Me.LaborMultiCurrencyKryptonCheckBox)
        Me.WP.Controls.Add(Me.SeqNumberingLabel)
        Me.WP.Controls.Add(Me.DocTemplateLabel)
        Me.WP.Controls.Add(Me.DocTemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.WoTypeLabel)
        Me.WP.Size = New System.Drawing.Size(944, 386)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(946, 468)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WoTypeLabel
        '
        Me.WoTypeLabel.AutoSize = True
        Me.WoTypeLabel.Location = New System.Drawing.Point(21, 24)
        Me.WoTypeLabel.Name = "WoTypeLabel"
        Me.WoTypeLabel.Size = New System.Drawing.Size(57, 19)
        Me.WoTypeLabel.TabIndex = 0
        Me.WoTypeLabel.Text = "Wo Type:"
        '
        'DocTemplateLabel
        '
        Me.DocTemplateLabel.AutoSize = True
        Me.DocTemplateLabel.Location = New System.Drawing.Point(21, 63)
        Me.DocTemplateLabel.Name = "DocTemplateLabel"
        Me.DocTemplateLabel.Size = New System.Drawing.Size(82, 19)
        Me.DocTemplateLabel.TabIndex = 3
        Me.DocTemplateLabel.Text = "Doc Template:"
        '
        '_LaborMultiCurrencyLabel
        '
        Me._LaborMultiCurrencyLabel.AutoSize = True
        Me._LaborMultiCurrencyLabel.Location = New System.Drawing.Point(17, 212)
        Me._LaborMultiCurrencyLabel.Name = "_LaborMultiCurrencyLabel"
        Me._LaborMultiCurrencyLabel.Size = New System.Drawing.Size(117, 19)
        Me._LaborMultiCurrencyLabel.TabIndex = 5
        Me._LaborMultiCurrencyLabel.Text = "Labor Multi Currency:"
        '
        '_LaborValue1Label
        '
        Me._LaborValue1Label.AutoSize = True
        Me._LaborValue1Label.Location = New System.Drawing.Point(17, 237)
        Me._LaborValue1Label.Name = "_LaborValue1Label"
        Me._LaborValue1Label.Size = New System.Drawing.Size(78, 19)
        Me._LaborValue1Label.TabIndex = 7
        Me._LaborValue1Label.Text = "Labor Value1:"
        '
        '_LaborValue2Label
        '
        Me._LaborValue2Label.AutoSize = True
        Me._LaborValue2Label.Location = New System.Drawing.Point(17, 265)
        Me._LaborValue2Label.Name = "_LaborValue2Label"
        Me._LaborValue2Label.Size = New System.Drawing.Size(78, 19)
        Me._LaborValue2Label.TabIndex = 9
        Me._LaborValue2Label.Text = "Labor Value2:"
        '
        '_LaborValue3Label
        '
        Me._LaborValue3Label.AutoSize = True
        Me._LaborValue3Label.Location = New System.Drawing.Point(17, 293)
        Me._LaborValue3Label.Name = "_LaborValue3Label"
        Me._LaborValue3Label.Size = New System.Drawing.Size(78, 19)
        Me._LaborValue3Label.TabIndex = 11
        Me._LaborValue3Label.Text = "Labor Value3:"
        '
        '_LaborValue4Label
        '
        Me._LaborValue4Label.AutoSize = True
        Me._LaborValue4Label.Location = New System.Drawing.Point(17, 321)
        Me._LaborValue4Label.Name = "_LaborValue4Label"
        Me._LaborValue4Label.Size = New System.Drawing.Size(78, 19)
        Me._LaborValue4Label.TabIndex = 13
        Me._LaborValue4Label.Text = "Labor Value4:"
        '
        '_LaborValue5Label
        '
        Me._LaborValue5Label.AutoSize = True
        Me._LaborValue5Label.Location = New System.Drawing.Point(17, 349)
        Me._LaborValue5Label.Name = "_LaborValue5Label"
        Me._LaborValue5Label.Size = New System.Drawing.Size(78, 19)
        Me._LaborValue5Label.TabIndex = 15
        Me._LaborValue5Label.Text = "Labor Value5:"
        '
        'PartsMultiCurrencyLabel
        '
        Me.PartsMultiCurrencyLabel.AutoSize = True
        Me.PartsMultiCurrencyLabel.Location = New System.Drawing.Point(488, 209)
        Me.PartsMultiCurrencyLabel.Name = "PartsMultiCurrencyLabel"
        Me.PartsMultiCurrencyLabel.Size = New System.Drawing.Size(114, 19)
        Me.PartsMultiCurrencyLabel.TabIndex = 17
        Me.PartsMultiCurrencyLabel.Text = "Parts Multi Currency:"
        '
        'PartsValue1Label
        '
        Me.PartsValue1Label.AutoSize = True
        Me.PartsValue1Label.Location = New System.Drawing.Point(488, 237)
        Me.PartsValue1Label.Name = "PartsValue1Label"
        Me.PartsValue1Label.Size = New System.Drawing.Size(74, 19)
        Me.PartsValue1Label.TabIndex = 19
        Me.PartsValue1Label.Text = "Parts Value1:"
        '
        'PartsValue2Label
        '
        Me.PartsValue2Label.AutoSize = True
        Me.PartsValue2Label.Location = New System.Drawing.Point(488, 265)
        Me.PartsValue2Label.Name = "PartsValue2Label"
        Me.PartsValue2Label.Size = New System.Drawing.Size(74, 19)
        Me.PartsValue2Label.TabIndex = 21
        Me.PartsValue2Label.Text = "Parts Value2:"
        '
        'PartsValue3Label
        '
        Me.PartsValue3Label.AutoSize = True
        Me.PartsValue3Label.Location = New System.Drawing.Point(488, 293)
        Me.PartsValue3Label.Name = "PartsValue3Label"
        Me.PartsValue3Label.Size = New System.Drawing.Size(74, 19)
        Me.PartsValue3Label.TabIndex = 23
        Me.PartsValue3Label.Text = "Parts Value3:"
        '
        'PartsValue4Label
        '
        Me.PartsValue4Label.AutoSize = True
        Me.PartsValue4Label.Location = New System.Drawing.Point(488, 321)
        Me.PartsValue4Label.Name = "PartsValue4Label"
        Me.PartsValue4Label.Size = New System.Drawing.Size(74, 19)
        Me.PartsValue4Label.TabIndex = 25
        Me.PartsValue4Label.Text = "Parts Value4:"
        '
        'PartsValue5Label
        '
        Me.PartsValue5Label.AutoSize = True
        Me.PartsValue5Label.Location = New System.Drawing.Point(488, 349)
        Me.PartsValue5Label.Name = "PartsValue5Label"
        Me.PartsValue5Label.Size = New System.Drawing.Size(74, 19)
        Me.PartsValue5Label.TabIndex = 27
        Me.PartsValue5Label.Text = "Parts Value5:"
        '
        'PartsPriceMappingLabel
        '
        Me.PartsPriceMappingLabel.AutoSize = True
        Me.PartsPriceMappingLabel.Location = New System.Drawing.Point(488, 161)
        Me.PartsPriceMappingLabel.Name = "PartsPriceMappingLabel"
        Me.PartsPriceMappingLabel.Size = New System.Drawing.Size(249, 19)
        Me.PartsPriceMappingLabel.TabIndex = 29
        Me.PartsPriceMappingLabel.Text = "Parts Price Mapping:"
        '
        'PartsAmtDescLabel
        '
        Me.PartsAmtDescLabel.AutoSize = True
        Me.PartsAmtDescLabel.Location = New System.Drawing.Point(17, 161)
        Me.PartsAmtDescLabel.Name = "PartsAmtDescLabel"
        Me.PartsAmtDescLabel.Size = New System.Drawing.Size(88, 19)
        Me.PartsAmtDescLabel.TabIndex = 33
        Me.PartsAmtDescLabel.Text = "Parts Amt Desc:"
        '
        '_LaborLabel
        '
        Me._LaborLabel.AutoSize = True
        Me._LaborLabel.CustomStyle = "stTitle"
        Me._LaborLabel.Location = New System.Drawing.Point(15, 120)
        Me._LaborLabel.Name = "_LaborLabel"
        Me._LaborLabel.Size = New System.Drawing.Size(59, 27)
        Me._LaborLabel.TabIndex = 33
        Me._LaborLabel.Text = "Labor"
        '
        'PartsLabel
        '
        Me.PartsLabel.AutoSize = True
        Me.PartsLabel.CustomStyle = "stTitle"
        Me.PartsLabel.Location = New System.Drawing.Point(488, 120)
        Me.PartsLabel.Name = "PartsLabel"
        Me.PartsLabel.Size = New System.Drawing.Size(54, 27)
        Me.PartsLabel.TabIndex = 33
        Me.PartsLabel.Text = "Parts"
        '
        'SeqNumberingLabel
        '
        Me.SeqNumberingLabel.AutoSize = True
        Me.SeqNumberingLabel.Location = New System.Drawing.Point(21, 94)
        Me.SeqNumberingLabel.Name = "SeqNumberingLabel"
        Me.SeqNumberingLabel.Size = New System.Drawing.Size(89, 19)
        Me.SeqNumberingLabel.TabIndex = 3
        Me.SeqNumberingLabel.Text = "Seq Numbering"
        '
        'WOTBindingSource
        '
        Me.WOTBindingSource.DataSource = GetType(velvatix.BO.CSM.WOT)
        '
        'WoTypeKryptonTextBox
        '
        Me.WoTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "WoType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WoTypeKryptonTextBox.Location = New System.Drawing.Point(19, 7)
        Me.WoTypeKryptonTextBox.Name = "WoTypeKryptonTextBox"
        Me.WoTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WoTypeKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(369, 24)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(544, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'DocTemplateKryptonTextBox
        '
        Me.DocTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "DocTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocTemplateKryptonTextBox.Location = New System.Drawing.Point(252, 63)
        Me.DocTemplateKryptonTextBox.Name = "DocTemplateKryptonTextBox"
        Me.DocTemplateKryptonTextBox.Size = New System.Drawing.Size(181, 22)
        Me.DocTemplateKryptonTextBox.TabIndex = 2
        '
        'LaborMultiCurrencyKryptonCheckBox
        '
        Me.LaborMultiCurrencyKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.LaborMultiCurrencyKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WOTBindingSource, "LaborMultiCurrency", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborMultiCurrencyKryptonCheckBox.Location = New System.Drawing.Point(191, 212)
        Me.LaborMultiCurrencyKryptonCheckBox.Name = "LaborMultiCurrencyKryptonCheckBox"
        Me.LaborMultiCurrencyKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.LaborMultiCurrencyKryptonCheckBox.TabIndex = 6
        Me.LaborMultiCurrencyKryptonCheckBox.Text = "_"
        '
        'LaborValue1KryptonTextBox
        '
        Me.LaborValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "LaborValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborValue1KryptonTextBox.Location = New System.Drawing.Point(191, 237)
        Me.LaborValue1KryptonTextBox.Name = "LaborValue1KryptonTextBox"
        Me.LaborValue1KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.LaborValue1KryptonTextBox.TabIndex = 7
        '
        'LaborValue2KryptonTextBox
        '
        Me.LaborValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "LaborValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborValue2KryptonTextBox.Location = New System.Drawing.Point(191, 265)
        Me.LaborValue2KryptonTextBox.Name = "LaborValue2KryptonTextBox"
        Me.LaborValue2KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.LaborValue2KryptonTextBox.TabIndex = 8
        '
        'LaborValue3KryptonTextBox
        '
        Me.LaborValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "LaborValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborValue3KryptonTextBox.Location = New System.Drawing.Point(191, 293)
        Me.LaborValue3KryptonTextBox.Name = "LaborValue3KryptonTextBox"
        Me.LaborValue3KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.LaborValue3KryptonTextBox.TabIndex = 9
        '
        'LaborValue4KryptonTextBox
        '
        Me.LaborValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "LaborValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborValue4KryptonTextBox.Location = New System.Drawing.Point(191, 321)
        Me.LaborValue4KryptonTextBox.Name = "LaborValue4KryptonTextBox"
        Me.LaborValue4KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.LaborValue4KryptonTextBox.TabIndex = 10
        '
        'LaborValue5KryptonTextBox
        '
        Me.LaborValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "LaborValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LaborValue5KryptonTextBox.Location = New System.Drawing.Point(191, 349)
        Me.LaborValue5KryptonTextBox.Name = "LaborValue5KryptonTextBox"
        Me.LaborValue5KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.LaborValue5KryptonTextBox.TabIndex = 11
        '
        'PartsMultiCurrencyKryptonCheckBox
        '
        Me.PartsMultiCurrencyKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.PartsMultiCurrencyKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.WOTBindingSource, "PartsMultiCurrency", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsMultiCurrencyKryptonCheckBox.Location = New System.Drawing.Point(671, 209)
        Me.PartsMultiCurrencyKryptonCheckBox.Name = "PartsMultiCurrencyKryptonCheckBox"
        Me.PartsMultiCurrencyKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.PartsMultiCurrencyKryptonCheckBox.TabIndex = 13
        Me.PartsMultiCurrencyKryptonCheckBox.Text = "_"
        '
        'PartsValue1KryptonTextBox
        '
        Me.PartsValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsValue1KryptonTextBox.Location = New System.Drawing.Point(671, 237)
        Me.PartsValue1KryptonTextBox.Name = "PartsValue1KryptonTextBox"
        Me.PartsValue1KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsValue1KryptonTextBox.TabIndex = 14
        '
        'PartsValue2KryptonTextBox
        '
        Me.PartsValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsValue2KryptonTextBox.Location = New System.Drawing.Point(671, 265)
        Me.PartsValue2KryptonTextBox.Name = "PartsValue2KryptonTextBox"
        Me.PartsValue2KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsValue2KryptonTextBox.TabIndex = 15
        '
        'PartsValue3KryptonTextBox
        '
        Me.PartsValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsValue3KryptonTextBox.Location = New System.Drawing.Point(671, 293)
        Me.PartsValue3KryptonTextBox.Name = "PartsValue3KryptonTextBox"
        Me.PartsValue3KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsValue3KryptonTextBox.TabIndex = 16
        '
        'PartsValue4KryptonTextBox
        '
        Me.PartsValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsValue4KryptonTextBox.Location = New System.Drawing.Point(671, 321)
        Me.PartsValue4KryptonTextBox.Name = "PartsValue4KryptonTextBox"
        Me.PartsValue4KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsValue4KryptonTextBox.TabIndex = 17
        '
        'PartsValue5KryptonTextBox
        '
        Me.PartsValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsValue5KryptonTextBox.Location = New System.Drawing.Point(671, 349)
        Me.PartsValue5KryptonTextBox.Name = "PartsValue5KryptonTextBox"
        Me.PartsValue5KryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsValue5KryptonTextBox.TabIndex = 18
        '
        'PartsPriceMappingKryptonTextBox
        '
        Me.PartsPriceMappingKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.PartsPriceMappingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsPriceMapping", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsPriceMappingKryptonTextBox.Location = New System.Drawing.Point(812, 158)
        Me.PartsPriceMappingKryptonTextBox.MaxLength = 3
        Me.PartsPriceMappingKryptonTextBox.Name = "PartsPriceMappingKryptonTextBox"
        Me.PartsPriceMappingKryptonTextBox.Size = New System.Drawing.Size(101, 22)
        Me.PartsPriceMappingKryptonTextBox.TabIndex = 12
        '
        'PartsAmtDescKryptonTextBox
        '
        Me.PartsAmtDescKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "PartsAmtDesc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PartsAmtDescKryptonTextBox.Location = New System.Drawing.Point(191, 161)
        Me.PartsAmtDescKryptonTextBox.Name = "PartsAmtDescKryptonTextBox"
        Me.PartsAmtDescKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PartsAmtDescKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.WoTypeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(233, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(124, 37)
        Me.key.TabIndex = 0
        '
        'SeqNumberingKryptonTextBox
        '
        Me.SeqNumberingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "SeqNumbering", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SeqNumberingKryptonTextBox.Location = New System.Drawing.Point(252, 94)
        Me.SeqNumberingKryptonTextBox.MaxLength = 15
        Me.SeqNumberingKryptonTextBox.Name = "SeqNumberingKryptonTextBox"
        Me.SeqNumberingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SeqNumberingKryptonTextBox.TabIndex = 4
        '
        'TmplLink
        '
        Me.TmplLink.AutoSize = True
        Me.TmplLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TmplLink.BackColor = System.Drawing.Color.Transparent
        Me.TmplLink.DescriptionLabel = Nothing
        Me.TmplLink.LinkLabel = Nothing
        Me.TmplLink.LinkSourceCode = "SN"
        Me.TmplLink.LinkTextBox = Me.SeqNumberingKryptonTextBox
        Me.TmplLink.Location = New System.Drawing.Point(359, 91)
        Me.TmplLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TmplLink.Name = "TmplLink"
        Me.TmplLink.Prompt = "Select Asset Code"
        Me.TmplLink.Size = New System.Drawing.Size(22, 20)
        Me.TmplLink.TabIndex = 89
        Me.TmplLink.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(778, 58)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Asset Code"
        Me.QueryLink1.Size = New System.Drawing.Size(23, 20)
        Me.QueryLink1.TabIndex = 89
        Me.QueryLink1.TabStop = False
        '
        'DagTextBox
        '
        Me.DagTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WOTBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagTextBox.Location = New System.Drawing.Point(671, 60)
        Me.DagTextBox.MaxLength = 15
        Me.DagTextBox.Name = "DagTextBox"
        Me.DagTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagTextBox.TabIndex = 3
        '
        'labDAG
        '
        Me.labDAG.AutoSize = True
        Me.labDAG.Location = New System.Drawing.Point(488, 63)
        Me.labDAG.Name = "lbDAG"
        Me.labDAG.Size = New System.Drawing.Size(89, 19)
        Me.labDAG.TabIndex = 3
        Me.labDAG.Text = "Data Access Group"
        '
        'WOTUI
        '
        Me.Size = New System.Drawing.Size(946, 468)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WOTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WoTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WOTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PartsAmtDescKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsPriceMappingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PartsMultiCurrencyKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents LaborValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LaborValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LaborValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LaborValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LaborValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LaborMultiCurrencyKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DocTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents SeqNumberingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TmplLink As QueryLink
    Friend WithEvents PartsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsAmtDescLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsPriceMappingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PartsMultiCurrencyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborValue5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborValue4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborValue3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborValue2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborValue1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents _LaborMultiCurrencyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SeqNumberingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DocTemplateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WoTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents labDAG As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
