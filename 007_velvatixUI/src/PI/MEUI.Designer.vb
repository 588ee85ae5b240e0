Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MEUI
    Inherits velvatix.UI.cmdUIPart

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New Global.System.ComponentModel.Container()
        Dim resources As Global.System.ComponentModel.ComponentResourceManager = New Global.System.ComponentModel.ComponentResourceManager(GetType(MEUI))
        Me.MovDesc1Label = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Global.Gizmox.WebGUI.Forms.Label()
        Me.MvmntTypeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.MlinesBindingSource = New Global.Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PeriodTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.MvmntDateTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ItemCodeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.LocationTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QuantityTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.RecptRefTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AuditDateTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.CostTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM0TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM1TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM2TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM3TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM4TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM5TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM6TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM7TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM8TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AnalM9TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.btnCancel = New Global.Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Global.Gizmox.WebGUI.Forms.Button()
        Me.WP = New Global.Gizmox.WebGUI.Forms.Panel()
        Me.MovDesc1KryptonTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New Global.velvatix.UI.QueryLink()
        Me.ConvCodeKryptonTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.readonly3 = New Global.Gizmox.WebGUI.Forms.Panel()
        Me.ItemBalanceTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkToM9 = New Global.velvatix.UI.QueryLink()
        Me.lbT9T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM9TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM9 = New Global.velvatix.UI.QueryLink()
        Me.lbT9 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM9 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM8 = New Global.velvatix.UI.QueryLink()
        Me.lbT8T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM8TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM8 = New Global.velvatix.UI.QueryLink()
        Me.lbT8 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM8 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM5 = New Global.velvatix.UI.QueryLink()
        Me.lbT5T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM5TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM5 = New Global.velvatix.UI.QueryLink()
        Me.lbT5 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM5 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM2 = New Global.velvatix.UI.QueryLink()
        Me.lbT2T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM2TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM2 = New Global.velvatix.UI.QueryLink()
        Me.lbT2 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM2 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM7 = New Global.velvatix.UI.QueryLink()
        Me.lbT7T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM7TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM7 = New Global.velvatix.UI.QueryLink()
        Me.lbT7 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM7 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM6 = New Global.velvatix.UI.QueryLink()
        Me.lbT6T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM6TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM6 = New Global.velvatix.UI.QueryLink()
        Me.lbT6 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM6 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM4 = New Global.velvatix.UI.QueryLink()
        Me.lbT4T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM4TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM4 = New Global.velvatix.UI.QueryLink()
        Me.lbT4 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM4 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM3 = New Global.velvatix.UI.QueryLink()
        Me.lbT3T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM3TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM3 = New Global.velvatix.UI.QueryLink()
        Me.lbT3 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM3 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM1 = New Global.velvatix.UI.QueryLink()
        Me.lbT1T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM1TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM1 = New Global.velvatix.UI.QueryLink()
        Me.lbT1 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM1 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkCA = New Global.velvatix.UI.QueryLink()
        Me.AccntCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkAR = New Global.velvatix.UI.QueryLink()
        Me.AssetCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToM0 = New Global.velvatix.UI.QueryLink()
        Me.lbT0T = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnalM0TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLinkM0 = New Global.velvatix.UI.QueryLink()
        Me.lbT0 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AnalM0 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkIR = New Global.velvatix.UI.QueryLink()
        Me.lbItemCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkToLO = New Global.velvatix.UI.QueryLink()
        Me.ToLocationTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.LOLink = New Global.velvatix.UI.QueryLink()
        Me.TxnAmountTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.Cost3 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.Cost2 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.Cost1 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToAnal1 = New Global.Gizmox.WebGUI.Forms.Label()
        Me.labTransAmt = New Global.Gizmox.WebGUI.Forms.Label()
        Me.Quantity = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ItemCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ToLocation = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ItemBalanceLabel = New Global.Gizmox.WebGUI.Forms.Label()
        Me.LocationCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.AuditDate = New Global.Gizmox.WebGUI.Forms.Label()
        Me.RecptRef = New Global.Gizmox.WebGUI.Forms.Label()
        Me.CalendarLink2 = New Global.velvatix.UI.CalendarLink()
        Me.Val05TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.Val04TextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Global.Gizmox.WebGUI.Forms.Panel()
        Me.MDLink = New Global.Gizmox.WebGUI.Forms.Label()
        Me.Period = New Global.Gizmox.WebGUI.Forms.Label()
        Me.MvmntType = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ActionBar1 = New Global.velvatix.UI.ActionBar()
        Me.ConfirmPanel = New Global.Gizmox.WebGUI.Forms.Panel()
        Me.lnkDocumentLink = New Global.Gizmox.WebGUI.Forms.Label()
        Me.BindingSourceRefresh1 = New Global.velvatix.UI.BindingSourceRefresh(Me.components)
        Me.ErrorProvider1 = New Global.Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.MlinesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WP.SuspendLayout()
        Me.readonly3.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.WP)
        Me.Part.Controls.Add(Me.readonly1)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Controls.Add(Me.ConfirmPanel)
        Me.Part.Size = New System.Drawing.Size(930, 730)
        '
        'MovDesc1Label
        '
        Me.MovDesc1Label.AutoSize = True
        Me.MovDesc1Label.Location = New System.Drawing.Point(23, 144)
        Me.MovDesc1Label.Name = "MovDesc1Label"
        Me.MovDesc1Label.Size = New System.Drawing.Size(68, 19)
        Me.MovDesc1Label.TabIndex = 114
        Me.MovDesc1Label.Text = "Mov Desc1:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(468, 187)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 111
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(604, 187)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        Me.ConvRateLabel.TabIndex = 109
        Me.ConvRateLabel.Text = "Conv Rate:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(711, 187)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 111
        Me.AmountLabel.Text = "Amount:"
        '
        'MvmntTypeTextBox
        '
        Me.MvmntTypeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "MvmntType", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntTypeTextBox.Location = New System.Drawing.Point(173, 9)
        Me.MvmntTypeTextBox.MaxLength = 5
        Me.MvmntTypeTextBox.Name = "MvmntTypeTextBox"
        Me.MvmntTypeTextBox.Size = New System.Drawing.Size(116, 22)
        Me.MvmntTypeTextBox.TabIndex = 0
        '
        'MlinesBindingSource
        '
        Me.MlinesBindingSource.AllowNew = True
        Me.MlinesBindingSource.DataSource = GetType(Global.velvatix.BO.PI.MLines)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.MlinesBindingSource, True)
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Period", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(585, 9)
        Me.PeriodTextBox.MaxLength = 10
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(83, 22)
        Me.PeriodTextBox.TabIndex = 1
        '
        'MvmntDateTextBox
        '
        Me.MvmntDateTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "MvmntDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MvmntDateTextBox.Location = New System.Drawing.Point(679, 9)
        Me.MvmntDateTextBox.MaxLength = 20
        Me.MvmntDateTextBox.Name = "MvmntDateTextBox"
        Me.MvmntDateTextBox.Size = New System.Drawing.Size(97, 22)
        Me.MvmntDateTextBox.TabIndex = 2
        Me.MvmntDateTextBox.Tag = ""
        '
        'ItemCodeTextBox
        '
        Me.ItemCodeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ItemCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemCodeTextBox.Location = New System.Drawing.Point(208, 45)
        Me.ItemCodeTextBox.MaxLength = 20
        Me.ItemCodeTextBox.Name = "ItemCodeTextBox"
        Me.ItemCodeTextBox.Size = New System.Drawing.Size(128, 22)
        Me.ItemCodeTextBox.TabIndex = 2
        '
        'LocationTextBox
        '
        Me.LocationTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Location", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LocationTextBox.Location = New System.Drawing.Point(208, 74)
        Me.LocationTextBox.MaxLength = 5
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(97, 22)
        Me.LocationTextBox.TabIndex = 3
        Me.LocationTextBox.Tag = """"""
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Quantity", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QuantityTextBox.Location = New System.Drawing.Point(208, 172)
        Me.QuantityTextBox.MaxLength = 18
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.Size = New System.Drawing.Size(116, 22)
        Me.QuantityTextBox.TabIndex = 9
        '
        'RecptRefTextBox
        '
        Me.RecptRefTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "RecptRef", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RecptRefTextBox.Location = New System.Drawing.Point(206, 6)
        Me.RecptRefTextBox.MaxLength = 15
        Me.RecptRefTextBox.Name = "RecptRefTextBox"
        Me.RecptRefTextBox.Size = New System.Drawing.Size(164, 26)
        Me.RecptRefTextBox.TabIndex = 0
        '
        'AuditDateTextBox
        '
        Me.AuditDateTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AuditDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AuditDateTextBox.Location = New System.Drawing.Point(585, 6)
        Me.AuditDateTextBox.MaxLength = 10
        Me.AuditDateTextBox.Name = "AuditDateTextBox"
        Me.AuditDateTextBox.Size = New System.Drawing.Size(94, 26)
        Me.AuditDateTextBox.TabIndex = 1
        Me.AuditDateTextBox.Tag = ""
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AssetCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(709, 102)
        Me.AssetCodeTextBox.MaxLength = 15
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(97, 22)
        Me.AssetCodeTextBox.TabIndex = 6
        Me.AssetCodeTextBox.Tag = """"""
        '
        'CostTextBox
        '
        Me.CostTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "CostStr", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CostTextBox.Location = New System.Drawing.Point(208, 211)
        Me.CostTextBox.Name = "CostTextBox"
        Me.CostTextBox.Size = New System.Drawing.Size(116, 22)
        Me.CostTextBox.TabIndex = 10
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AccntCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(709, 130)
        Me.AccntCodeTextBox.MaxLength = 10
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(97, 22)
        Me.AccntCodeTextBox.TabIndex = 7
        Me.AccntCodeTextBox.Tag = """"""
        '
        'AnalM0TextBox
        '
        Me.AnalM0TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM0", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM0TextBox.Location = New System.Drawing.Point(207, 311)
        Me.AnalM0TextBox.MaxLength = 15
        Me.AnalM0TextBox.Name = "AnalM0TextBox"
        Me.AnalM0TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM0TextBox.TabIndex = 18
        Me.AnalM0TextBox.Tag = """"""
        '
        'AnalM1TextBox
        '
        Me.AnalM1TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM1TextBox.Location = New System.Drawing.Point(207, 337)
        Me.AnalM1TextBox.MaxLength = 15
        Me.AnalM1TextBox.Name = "AnalM1TextBox"
        Me.AnalM1TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM1TextBox.TabIndex = 21
        Me.AnalM1TextBox.Tag = """"""
        '
        'AnalM2TextBox
        '
        Me.AnalM2TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM2TextBox.Location = New System.Drawing.Point(207, 363)
        Me.AnalM2TextBox.MaxLength = 15
        Me.AnalM2TextBox.Name = "AnalM2TextBox"
        Me.AnalM2TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM2TextBox.TabIndex = 23
        Me.AnalM2TextBox.Tag = """"""
        '
        'AnalM3TextBox
        '
        Me.AnalM3TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM3TextBox.Location = New System.Drawing.Point(207, 389)
        Me.AnalM3TextBox.MaxLength = 15
        Me.AnalM3TextBox.Name = "AnalM3TextBox"
        Me.AnalM3TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM3TextBox.TabIndex = 25
        Me.AnalM3TextBox.Tag = """"""
        '
        'AnalM4TextBox
        '
        Me.AnalM4TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM4TextBox.Location = New System.Drawing.Point(207, 415)
        Me.AnalM4TextBox.MaxLength = 15
        Me.AnalM4TextBox.Name = "AnalM4TextBox"
        Me.AnalM4TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM4TextBox.TabIndex = 27
        Me.AnalM4TextBox.Tag = """"""
        '
        'AnalM5TextBox
        '
        Me.AnalM5TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM5TextBox.Location = New System.Drawing.Point(207, 441)
        Me.AnalM5TextBox.MaxLength = 15
        Me.AnalM5TextBox.Name = "AnalM5TextBox"
        Me.AnalM5TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM5TextBox.TabIndex = 29
        Me.AnalM5TextBox.Tag = """"""
        '
        'AnalM6TextBox
        '
        Me.AnalM6TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM6", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM6TextBox.Location = New System.Drawing.Point(207, 467)
        Me.AnalM6TextBox.MaxLength = 15
        Me.AnalM6TextBox.Name = "AnalM6TextBox"
        Me.AnalM6TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM6TextBox.TabIndex = 31
        Me.AnalM6TextBox.Tag = """"""
        '
        'AnalM7TextBox
        '
        Me.AnalM7TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM7", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM7TextBox.Location = New System.Drawing.Point(207, 493)
        Me.AnalM7TextBox.MaxLength = 15
        Me.AnalM7TextBox.Name = "AnalM7TextBox"
        Me.AnalM7TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM7TextBox.TabIndex = 33
        Me.AnalM7TextBox.Tag = """"""
        '
        'AnalM8TextBox
        '
        Me.AnalM8TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM8", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM8TextBox.Location = New System.Drawing.Point(207, 521)
        Me.AnalM8TextBox.MaxLength = 15
        Me.AnalM8TextBox.Name = "AnalM8TextBox"
        Me.AnalM8TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM8TextBox.TabIndex = 35
        Me.AnalM8TextBox.Tag = """"""
        '
        'AnalM9TextBox
        '
        Me.AnalM9TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "AnalM9", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalM9TextBox.Location = New System.Drawing.Point(207, 547)
        Me.AnalM9TextBox.MaxLength = 15
        Me.AnalM9TextBox.Name = "AnalM9TextBox"
        Me.AnalM9TextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalM9TextBox.TabIndex = 37
        Me.AnalM9TextBox.Tag = """"""
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(838, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 35)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(748, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 35)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'WP
        '
        Me.WP.AutoScroll = True
        Me.WP.Controls.Add(Me.MovDesc1Label)
        Me.WP.Controls.Add(Me.MovDesc1KryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.ConvCodeLabel)
        Me.WP.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.AmountLabel)
        Me.WP.Controls.Add(Me.AmountKryptonTextBox)
        Me.WP.Controls.Add(Me.ConvRateLabel)
        Me.WP.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.WP.Controls.Add(Me.readonly3)
        Me.WP.Controls.Add(Me.QueryLinkToM9)
        Me.WP.Controls.Add(Me.QueryLinkM9)
        Me.WP.Controls.Add(Me.QueryLinkToM8)
        Me.WP.Controls.Add(Me.QueryLinkM8)
        Me.WP.Controls.Add(Me.QueryLinkToM5)
        Me.WP.Controls.Add(Me.QueryLinkM5)
        Me.WP.Controls.Add(Me.QueryLinkToM2)
        Me.WP.Controls.Add(Me.QueryLinkM2)
        Me.WP.Controls.Add(Me.QueryLinkToM7)
        Me.WP.Controls.Add(Me.QueryLinkM7)
        Me.WP.Controls.Add(Me.QueryLinkToM6)
        Me.WP.Controls.Add(Me.QueryLinkM6)
        Me.WP.Controls.Add(Me.QueryLinkToM4)
        Me.WP.Controls.Add(Me.QueryLinkM4)
        Me.WP.Controls.Add(Me.QueryLinkToM3)
        Me.WP.Controls.Add(Me.QueryLinkM3)
        Me.WP.Controls.Add(Me.QueryLinkToM1)
        Me.WP.Controls.Add(Me.QueryLinkM1)
        Me.WP.Controls.Add(Me.QueryLinkCA)
        Me.WP.Controls.Add(Me.QueryLinkAR)
        Me.WP.Controls.Add(Me.QueryLinkToM0)
        Me.WP.Controls.Add(Me.QueryLinkM0)
        Me.WP.Controls.Add(Me.QueryLinkIR)
        Me.WP.Controls.Add(Me.QueryLinkToLO)
        Me.WP.Controls.Add(Me.LOLink)
        Me.WP.Controls.Add(Me.lbT9T)
        Me.WP.Controls.Add(Me.lbT8T)
        Me.WP.Controls.Add(Me.lbT7T)
        Me.WP.Controls.Add(Me.lbT6T)
        Me.WP.Controls.Add(Me.lbT5T)
        Me.WP.Controls.Add(Me.lbT4T)
        Me.WP.Controls.Add(Me.lbT3T)
        Me.WP.Controls.Add(Me.lbT2T)
        Me.WP.Controls.Add(Me.lbT1T)
        Me.WP.Controls.Add(Me.lbT0T)
        Me.WP.Controls.Add(Me.lbT9)
        Me.WP.Controls.Add(Me.lbT8)
        Me.WP.Controls.Add(Me.lbT7)
        Me.WP.Controls.Add(Me.lbT6)
        Me.WP.Controls.Add(Me.lbT5)
        Me.WP.Controls.Add(Me.lbT4)
        Me.WP.Controls.Add(Me.lbT3)
        Me.WP.Controls.Add(Me.lbT2)
        Me.WP.Controls.Add(Me.lbT1)
        Me.WP.Controls.Add(Me.lbT0)
        Me.WP.Controls.Add(Me.lbItemCode)
        Me.WP.Controls.Add(Me.TxnAmountTextBox)
        Me.WP.Controls.Add(Me.AccntCode)
        Me.WP.Controls.Add(Me.AssetCode)
        Me.WP.Controls.Add(Me.AnalM9)
        Me.WP.Controls.Add(Me.AnalM4)
        Me.WP.Controls.Add(Me.AnalM8)
        Me.WP.Controls.Add(Me.AnalM3)
        Me.WP.Controls.Add(Me.AnalM7)
        Me.WP.Controls.Add(Me.AnalM2)
        Me.WP.Controls.Add(Me.AnalM6)
        Me.WP.Controls.Add(Me.AnalM1)
        Me.WP.Controls.Add(Me.AnalM5)
        Me.WP.Controls.Add(Me.AnalM0)
        Me.WP.Controls.Add(Me.Cost3)
        Me.WP.Controls.Add(Me.Cost2)
        Me.WP.Controls.Add(Me.Cost1)
        Me.WP.Controls.Add(Me.ToAnal1)
        Me.WP.Controls.Add(Me.labTransAmt)
        Me.WP.Controls.Add(Me.Quantity)
        Me.WP.Controls.Add(Me.ItemCode)
        Me.WP.Controls.Add(Me.ToLocation)
        Me.WP.Controls.Add(Me.ItemBalanceLabel)
        Me.WP.Controls.Add(Me.LocationCode)
        Me.WP.Controls.Add(Me.AuditDate)
        Me.WP.Controls.Add(Me.RecptRef)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.ToAnalM1TextBox)
        Me.WP.Controls.Add(Me.AnalM1TextBox)
        Me.WP.Controls.Add(Me.ToAnalM9TextBox)
        Me.WP.Controls.Add(Me.AnalM9TextBox)
        Me.WP.Controls.Add(Me.ToAnalM8TextBox)
        Me.WP.Controls.Add(Me.AnalM8TextBox)
        Me.WP.Controls.Add(Me.ToAnalM7TextBox)
        Me.WP.Controls.Add(Me.AnalM7TextBox)
        Me.WP.Controls.Add(Me.ToAnalM6TextBox)
        Me.WP.Controls.Add(Me.AnalM6TextBox)
        Me.WP.Controls.Add(Me.ToAnalM5TextBox)
        Me.WP.Controls.Add(Me.AnalM5TextBox)
        Me.WP.Controls.Add(Me.ToAnalM4TextBox)
        Me.WP.Controls.Add(Me.AnalM4TextBox)
        Me.WP.Controls.Add(Me.ToAnalM3TextBox)
        Me.WP.Controls.Add(Me.AnalM3TextBox)
        Me.WP.Controls.Add(Me.ToAnalM2TextBox)
        Me.WP.Controls.Add(Me.AnalM2TextBox)
        Me.WP.Controls.Add(Me.ToAnalM0TextBox)
        Me.WP.Controls.Add(Me.AnalM0TextBox)
        Me.WP.Controls.Add(Me.AccntCodeTextBox)
        Me.WP.Controls.Add(Me.Val05TextBox)
        Me.WP.Controls.Add(Me.Val04TextBox)
        Me.WP.Controls.Add(Me.CostTextBox)
        Me.WP.Controls.Add(Me.AssetCodeTextBox)
        Me.WP.Controls.Add(Me.AuditDateTextBox)
        Me.WP.Controls.Add(Me.RecptRefTextBox)
        Me.WP.Controls.Add(Me.QuantityTextBox)
        Me.WP.Controls.Add(Me.ToLocationTextBox)
        Me.WP.Controls.Add(Me.LocationTextBox)
        Me.WP.Controls.Add(Me.ItemCodeTextBox)
        Me.WP.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WP.Location = New System.Drawing.Point(0, 66)
        Me.WP.Name = "WP"
        Me.WP.Size = New System.Drawing.Size(928, 599)
        Me.WP.TabIndex = 1
        Me.WP.Tag = """"""
        '
        'MovDesc1KryptonTextBox
        '
        Me.MovDesc1KryptonTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "MovDesc1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MovDesc1KryptonTextBox.Location = New System.Drawing.Point(208, 144)
        Me.MovDesc1KryptonTextBox.Name = "MovDesc1KryptonTextBox"
        Me.MovDesc1KryptonTextBox.Size = New System.Drawing.Size(334, 22)
        Me.MovDesc1KryptonTextBox.TabIndex = 8
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLink1.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(551, 211)
        Me.QueryLink1.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink1.TabIndex = 113
        Me.QueryLink1.TabStop = False
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ConvCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(467, 211)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(77, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 12
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Amount", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(709, 211)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.AmountKryptonTextBox.TabIndex = 14
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ConvRate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(585, 211)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(112, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 13
        '
        'readonly3
        '
        Me.readonly3.Controls.Add(Me.ItemBalanceTextBox)
        Me.readonly3.Location = New System.Drawing.Point(195, 101)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(131, 28)
        Me.readonly3.TabIndex = 4
        '
        'ItemBalanceTextBox
        '
        Me.ItemBalanceTextBox.BackColor = Global.System.Drawing.Color.WhiteSmoke
        Me.ItemBalanceTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ItemBalance", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItemBalanceTextBox.Location = New System.Drawing.Point(13, 2)
        Me.ItemBalanceTextBox.Name = "ItemBalanceTextBox"
        Me.ItemBalanceTextBox.Size = New System.Drawing.Size(114, 22)
        Me.ItemBalanceTextBox.TabIndex = 0
        Me.ItemBalanceTextBox.WordWrap = False
        '
        'QueryLinkToM9
        '
        Me.QueryLinkToM9.AutoSize = True
        Me.QueryLinkToM9.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM9.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM9.DescriptionLabel = Me.lbT9T
        Me.QueryLinkToM9.DescriptionTextBox = Nothing
        Me.QueryLinkToM9.LinkLabel = Nothing
        Me.QueryLinkToM9.LinkSourceCode = "M9"
        Me.QueryLinkToM9.LinkTextBox = Me.ToAnalM9TextBox
        Me.QueryLinkToM9.Location = New System.Drawing.Point(711, 550)
        Me.QueryLinkToM9.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM9.Name = "QueryLinkToM9"
        Me.QueryLinkToM9.Prompt = "Select Account Code"
        Me.QueryLinkToM9.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM9.TabIndex = 61
        Me.QueryLinkToM9.TabStop = False
        '
        'lbT9T
        '
        Me.lbT9T.Location = New System.Drawing.Point(737, 547)
        Me.lbT9T.Name = "lbT9T"
        Me.lbT9T.Size = New System.Drawing.Size(18, 19)
        Me.lbT9T.TabIndex = 60
        Me.lbT9T.Text = "..."
        '
        'ToAnalM9TextBox
        '
        Me.ToAnalM9TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM9", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM9TextBox.Location = New System.Drawing.Point(585, 547)
        Me.ToAnalM9TextBox.MaxLength = 15
        Me.ToAnalM9TextBox.Name = "ToAnalM9TextBox"
        Me.ToAnalM9TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM9TextBox.TabIndex = 38
        Me.ToAnalM9TextBox.Tag = """"""
        '
        'QueryLinkM9
        '
        Me.QueryLinkM9.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM9.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM9.DescriptionLabel = Me.lbT9
        Me.QueryLinkM9.DescriptionTextBox = Nothing
        Me.QueryLinkM9.LinkLabel = Me.AnalM9
        Me.QueryLinkM9.LinkSourceCode = "M9"
        Me.QueryLinkM9.LinkTextBox = Me.AnalM9TextBox
        Me.QueryLinkM9.Location = New System.Drawing.Point(340, 550)
        Me.QueryLinkM9.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM9.Name = "QueryLinkM9"
        Me.QueryLinkM9.Prompt = "Select Code"
        Me.QueryLinkM9.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM9.TabIndex = 61
        Me.QueryLinkM9.TabStop = False
        '
        'lbT9
        '
        Me.lbT9.Location = New System.Drawing.Point(368, 547)
        Me.lbT9.Name = "lbT9"
        Me.lbT9.Size = New System.Drawing.Size(208, 21)
        Me.lbT9.TabIndex = 60
        Me.lbT9.Text = "..."
        '
        'AnalM9
        '
        Me.AnalM9.AutoSize = True
        Me.AnalM9.Location = New System.Drawing.Point(16, 547)
        Me.AnalM9.Name = "AnalM9"
        Me.AnalM9.Size = New System.Drawing.Size(127, 19)
        Me.AnalM9.TabIndex = 58
        Me.AnalM9.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM8
        '
        Me.QueryLinkToM8.AutoSize = True
        Me.QueryLinkToM8.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM8.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM8.DescriptionLabel = Me.lbT8T
        Me.QueryLinkToM8.DescriptionTextBox = Nothing
        Me.QueryLinkToM8.LinkLabel = Nothing
        Me.QueryLinkToM8.LinkSourceCode = "M8"
        Me.QueryLinkToM8.LinkTextBox = Me.ToAnalM8TextBox
        Me.QueryLinkToM8.Location = New System.Drawing.Point(711, 524)
        Me.QueryLinkToM8.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM8.Name = "QueryLinkToM8"
        Me.QueryLinkToM8.Prompt = "Select Code"
        Me.QueryLinkToM8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM8.TabIndex = 61
        Me.QueryLinkToM8.TabStop = False
        '
        'lbT8T
        '
        Me.lbT8T.Location = New System.Drawing.Point(737, 520)
        Me.lbT8T.Name = "lbT8T"
        Me.lbT8T.Size = New System.Drawing.Size(18, 19)
        Me.lbT8T.TabIndex = 60
        Me.lbT8T.Text = "..."
        '
        'ToAnalM8TextBox
        '
        Me.ToAnalM8TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM8", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM8TextBox.Location = New System.Drawing.Point(585, 521)
        Me.ToAnalM8TextBox.MaxLength = 15
        Me.ToAnalM8TextBox.Name = "ToAnalM8TextBox"
        Me.ToAnalM8TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM8TextBox.TabIndex = 36
        Me.ToAnalM8TextBox.Tag = """"""
        '
        'QueryLinkM8
        '
        Me.QueryLinkM8.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM8.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM8.DescriptionLabel = Me.lbT8
        Me.QueryLinkM8.DescriptionTextBox = Nothing
        Me.QueryLinkM8.LinkLabel = Me.AnalM8
        Me.QueryLinkM8.LinkSourceCode = "M8"
        Me.QueryLinkM8.LinkTextBox = Me.AnalM8TextBox
        Me.QueryLinkM8.Location = New System.Drawing.Point(340, 524)
        Me.QueryLinkM8.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM8.Name = "QueryLinkM8"
        Me.QueryLinkM8.Prompt = "Select Account Code"
        Me.QueryLinkM8.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM8.TabIndex = 61
        Me.QueryLinkM8.TabStop = False
        '
        'lbT8
        '
        Me.lbT8.Location = New System.Drawing.Point(368, 520)
        Me.lbT8.Name = "lbT8"
        Me.lbT8.Size = New System.Drawing.Size(208, 21)
        Me.lbT8.TabIndex = 60
        Me.lbT8.Text = "..."
        '
        'AnalM8
        '
        Me.AnalM8.AutoSize = True
        Me.AnalM8.Location = New System.Drawing.Point(16, 521)
        Me.AnalM8.Name = "AnalM8"
        Me.AnalM8.Size = New System.Drawing.Size(127, 19)
        Me.AnalM8.TabIndex = 58
        Me.AnalM8.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM5
        '
        Me.QueryLinkToM5.AutoSize = True
        Me.QueryLinkToM5.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM5.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM5.DescriptionLabel = Me.lbT5T
        Me.QueryLinkToM5.DescriptionTextBox = Nothing
        Me.QueryLinkToM5.LinkLabel = Nothing
        Me.QueryLinkToM5.LinkSourceCode = "M5"
        Me.QueryLinkToM5.LinkTextBox = Me.ToAnalM5TextBox
        Me.QueryLinkToM5.Location = New System.Drawing.Point(709, 444)
        Me.QueryLinkToM5.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM5.Name = "QueryLinkToM5"
        Me.QueryLinkToM5.Prompt = "Select Code"
        Me.QueryLinkToM5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM5.TabIndex = 61
        Me.QueryLinkToM5.TabStop = False
        '
        'lbT5T
        '
        Me.lbT5T.Location = New System.Drawing.Point(735, 441)
        Me.lbT5T.Name = "lbT5T"
        Me.lbT5T.Size = New System.Drawing.Size(18, 19)
        Me.lbT5T.TabIndex = 60
        Me.lbT5T.Text = "..."
        '
        'ToAnalM5TextBox
        '
        Me.ToAnalM5TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM5", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM5TextBox.Location = New System.Drawing.Point(585, 441)
        Me.ToAnalM5TextBox.MaxLength = 15
        Me.ToAnalM5TextBox.Name = "ToAnalM5TextBox"
        Me.ToAnalM5TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM5TextBox.TabIndex = 30
        Me.ToAnalM5TextBox.Tag = """"""
        '
        'QueryLinkM5
        '
        Me.QueryLinkM5.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM5.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM5.DescriptionLabel = Me.lbT5
        Me.QueryLinkM5.DescriptionTextBox = Nothing
        Me.QueryLinkM5.LinkLabel = Me.AnalM5
        Me.QueryLinkM5.LinkSourceCode = "M5"
        Me.QueryLinkM5.LinkTextBox = Me.AnalM5TextBox
        Me.QueryLinkM5.Location = New System.Drawing.Point(340, 444)
        Me.QueryLinkM5.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM5.Name = "QueryLinkM5"
        Me.QueryLinkM5.Prompt = "Select Code"
        Me.QueryLinkM5.Size = New System.Drawing.Size(21, 20)
        Me.QueryLinkM5.TabIndex = 61
        Me.QueryLinkM5.TabStop = False
        '
        'lbT5
        '
        Me.lbT5.Location = New System.Drawing.Point(368, 441)
        Me.lbT5.Name = "lbT5"
        Me.lbT5.Size = New System.Drawing.Size(208, 21)
        Me.lbT5.TabIndex = 60
        Me.lbT5.Text = "..."
        '
        'AnalM5
        '
        Me.AnalM5.AutoSize = True
        Me.AnalM5.Location = New System.Drawing.Point(16, 440)
        Me.AnalM5.Name = "AnalM5"
        Me.AnalM5.Size = New System.Drawing.Size(127, 19)
        Me.AnalM5.TabIndex = 58
        Me.AnalM5.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM2
        '
        Me.QueryLinkToM2.AutoSize = True
        Me.QueryLinkToM2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM2.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM2.DescriptionLabel = Me.lbT2T
        Me.QueryLinkToM2.DescriptionTextBox = Nothing
        Me.QueryLinkToM2.LinkLabel = Nothing
        Me.QueryLinkToM2.LinkSourceCode = "M2"
        Me.QueryLinkToM2.LinkTextBox = Me.ToAnalM2TextBox
        Me.QueryLinkToM2.Location = New System.Drawing.Point(709, 366)
        Me.QueryLinkToM2.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM2.Name = "QueryLinkToM2"
        Me.QueryLinkToM2.Prompt = "Select Code"
        Me.QueryLinkToM2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM2.TabIndex = 61
        Me.QueryLinkToM2.TabStop = False
        '
        'lbT2T
        '
        Me.lbT2T.Location = New System.Drawing.Point(735, 363)
        Me.lbT2T.Name = "lbT2T"
        Me.lbT2T.Size = New System.Drawing.Size(18, 19)
        Me.lbT2T.TabIndex = 60
        Me.lbT2T.Text = "..."
        '
        'ToAnalM2TextBox
        '
        Me.ToAnalM2TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM2", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM2TextBox.Location = New System.Drawing.Point(585, 363)
        Me.ToAnalM2TextBox.MaxLength = 15
        Me.ToAnalM2TextBox.Name = "ToAnalM2TextBox"
        Me.ToAnalM2TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM2TextBox.TabIndex = 24
        Me.ToAnalM2TextBox.Tag = """"""
        '
        'QueryLinkM2
        '
        Me.QueryLinkM2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM2.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM2.DescriptionLabel = Me.lbT2
        Me.QueryLinkM2.DescriptionTextBox = Nothing
        Me.QueryLinkM2.LinkLabel = Me.AnalM2
        Me.QueryLinkM2.LinkSourceCode = "M2"
        Me.QueryLinkM2.LinkTextBox = Me.AnalM2TextBox
        Me.QueryLinkM2.Location = New System.Drawing.Point(340, 366)
        Me.QueryLinkM2.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM2.Name = "QueryLinkM2"
        Me.QueryLinkM2.Prompt = "Select Account Code"
        Me.QueryLinkM2.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM2.TabIndex = 61
        Me.QueryLinkM2.TabStop = False
        '
        'lbT2
        '
        Me.lbT2.Location = New System.Drawing.Point(368, 360)
        Me.lbT2.Name = "lbT2"
        Me.lbT2.Size = New System.Drawing.Size(208, 21)
        Me.lbT2.TabIndex = 60
        Me.lbT2.Text = "..."
        '
        'AnalM2
        '
        Me.AnalM2.AutoSize = True
        Me.AnalM2.Location = New System.Drawing.Point(16, 363)
        Me.AnalM2.Name = "AnalM2"
        Me.AnalM2.Size = New System.Drawing.Size(127, 19)
        Me.AnalM2.TabIndex = 58
        Me.AnalM2.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM7
        '
        Me.QueryLinkToM7.AutoSize = True
        Me.QueryLinkToM7.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM7.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM7.DescriptionLabel = Me.lbT7T
        Me.QueryLinkToM7.DescriptionTextBox = Nothing
        Me.QueryLinkToM7.LinkLabel = Nothing
        Me.QueryLinkToM7.LinkSourceCode = "M7"
        Me.QueryLinkToM7.LinkTextBox = Me.ToAnalM7TextBox
        Me.QueryLinkToM7.Location = New System.Drawing.Point(709, 496)
        Me.QueryLinkToM7.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM7.Name = "QueryLinkToM7"
        Me.QueryLinkToM7.Prompt = "Select Account Code"
        Me.QueryLinkToM7.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM7.TabIndex = 61
        Me.QueryLinkToM7.TabStop = False
        '
        'lbT7T
        '
        Me.lbT7T.Location = New System.Drawing.Point(735, 493)
        Me.lbT7T.Name = "lbT7T"
        Me.lbT7T.Size = New System.Drawing.Size(18, 19)
        Me.lbT7T.TabIndex = 60
        Me.lbT7T.Text = "..."
        '
        'ToAnalM7TextBox
        '
        Me.ToAnalM7TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM7", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM7TextBox.Location = New System.Drawing.Point(585, 493)
        Me.ToAnalM7TextBox.MaxLength = 15
        Me.ToAnalM7TextBox.Name = "ToAnalM7TextBox"
        Me.ToAnalM7TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM7TextBox.TabIndex = 34
        Me.ToAnalM7TextBox.Tag = """"""
        '
        'QueryLinkM7
        '
        Me.QueryLinkM7.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM7.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM7.DescriptionLabel = Me.lbT7
        Me.QueryLinkM7.DescriptionTextBox = Nothing
        Me.QueryLinkM7.LinkLabel = Me.AnalM7
        Me.QueryLinkM7.LinkSourceCode = "M7"
        Me.QueryLinkM7.LinkTextBox = Me.AnalM7TextBox
        Me.QueryLinkM7.Location = New System.Drawing.Point(340, 496)
        Me.QueryLinkM7.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM7.Name = "QueryLinkM7"
        Me.QueryLinkM7.Prompt = "Select Account Code"
        Me.QueryLinkM7.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM7.TabIndex = 61
        Me.QueryLinkM7.TabStop = False
        '
        'lbT7
        '
        Me.lbT7.Location = New System.Drawing.Point(368, 493)
        Me.lbT7.Name = "lbT7"
        Me.lbT7.Size = New System.Drawing.Size(208, 21)
        Me.lbT7.TabIndex = 60
        Me.lbT7.Text = "..."
        '
        'AnalM7
        '
        Me.AnalM7.AutoSize = True
        Me.AnalM7.Location = New System.Drawing.Point(16, 493)
        Me.AnalM7.Name = "AnalM7"
        Me.AnalM7.Size = New System.Drawing.Size(127, 19)
        Me.AnalM7.TabIndex = 58
        Me.AnalM7.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM6
        '
        Me.QueryLinkToM6.AutoSize = True
        Me.QueryLinkToM6.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM6.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM6.DescriptionLabel = Me.lbT6T
        Me.QueryLinkToM6.DescriptionTextBox = Nothing
        Me.QueryLinkToM6.LinkLabel = Nothing
        Me.QueryLinkToM6.LinkSourceCode = "M6"
        Me.QueryLinkToM6.LinkTextBox = Me.ToAnalM6TextBox
        Me.QueryLinkToM6.Location = New System.Drawing.Point(709, 470)
        Me.QueryLinkToM6.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM6.Name = "QueryLinkToM6"
        Me.QueryLinkToM6.Prompt = "Select Account Code"
        Me.QueryLinkToM6.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM6.TabIndex = 61
        Me.QueryLinkToM6.TabStop = False
        '
        'lbT6T
        '
        Me.lbT6T.Location = New System.Drawing.Point(735, 467)
        Me.lbT6T.Name = "lbT6T"
        Me.lbT6T.Size = New System.Drawing.Size(18, 19)
        Me.lbT6T.TabIndex = 60
        Me.lbT6T.Text = "..."
        '
        'ToAnalM6TextBox
        '
        Me.ToAnalM6TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM6", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM6TextBox.Location = New System.Drawing.Point(585, 467)
        Me.ToAnalM6TextBox.MaxLength = 15
        Me.ToAnalM6TextBox.Name = "ToAnalM6TextBox"
        Me.ToAnalM6TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM6TextBox.TabIndex = 32
        Me.ToAnalM6TextBox.Tag = """"""
        '
        'QueryLinkM6
        '
        Me.QueryLinkM6.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM6.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM6.DescriptionLabel = Me.lbT6
        Me.QueryLinkM6.DescriptionTextBox = Nothing
        Me.QueryLinkM6.LinkLabel = Me.AnalM6
        Me.QueryLinkM6.LinkSourceCode = "M6"
        Me.QueryLinkM6.LinkTextBox = Me.AnalM6TextBox
        Me.QueryLinkM6.Location = New System.Drawing.Point(340, 470)
        Me.QueryLinkM6.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM6.Name = "QueryLinkM6"
        Me.QueryLinkM6.Prompt = "Select Account Code"
        Me.QueryLinkM6.Size = New System.Drawing.Size(22, 20)
        Me.QueryLinkM6.TabIndex = 61
        Me.QueryLinkM6.TabStop = False
        '
        'lbT6
        '
        Me.lbT6.Location = New System.Drawing.Point(368, 467)
        Me.lbT6.Name = "lbT6"
        Me.lbT6.Size = New System.Drawing.Size(208, 21)
        Me.lbT6.TabIndex = 60
        Me.lbT6.Text = "..."
        '
        'AnalM6
        '
        Me.AnalM6.AutoSize = True
        Me.AnalM6.Location = New System.Drawing.Point(16, 467)
        Me.AnalM6.Name = "AnalM6"
        Me.AnalM6.Size = New System.Drawing.Size(127, 19)
        Me.AnalM6.TabIndex = 58
        Me.AnalM6.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM4
        '
        Me.QueryLinkToM4.AutoSize = True
        Me.QueryLinkToM4.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM4.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM4.DescriptionLabel = Me.lbT4T
        Me.QueryLinkToM4.DescriptionTextBox = Nothing
        Me.QueryLinkToM4.LinkLabel = Nothing
        Me.QueryLinkToM4.LinkSourceCode = "M4"
        Me.QueryLinkToM4.LinkTextBox = Me.ToAnalM4TextBox
        Me.QueryLinkToM4.Location = New System.Drawing.Point(709, 418)
        Me.QueryLinkToM4.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM4.Name = "QueryLinkToM4"
        Me.QueryLinkToM4.Prompt = "Select  Code"
        Me.QueryLinkToM4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM4.TabIndex = 61
        Me.QueryLinkToM4.TabStop = False
        '
        'lbT4T
        '
        Me.lbT4T.Location = New System.Drawing.Point(735, 415)
        Me.lbT4T.Name = "lbT4T"
        Me.lbT4T.Size = New System.Drawing.Size(18, 19)
        Me.lbT4T.TabIndex = 60
        Me.lbT4T.Text = "..."
        '
        'ToAnalM4TextBox
        '
        Me.ToAnalM4TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM4", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM4TextBox.Location = New System.Drawing.Point(585, 415)
        Me.ToAnalM4TextBox.MaxLength = 15
        Me.ToAnalM4TextBox.Name = "ToAnalM4TextBox"
        Me.ToAnalM4TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM4TextBox.TabIndex = 28
        Me.ToAnalM4TextBox.Tag = """"""
        '
        'QueryLinkM4
        '
        Me.QueryLinkM4.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM4.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM4.DescriptionLabel = Me.lbT4
        Me.QueryLinkM4.DescriptionTextBox = Nothing
        Me.QueryLinkM4.LinkLabel = Me.AnalM4
        Me.QueryLinkM4.LinkSourceCode = "M4"
        Me.QueryLinkM4.LinkTextBox = Me.AnalM4TextBox
        Me.QueryLinkM4.Location = New System.Drawing.Point(340, 418)
        Me.QueryLinkM4.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM4.Name = "QueryLinkM4"
        Me.QueryLinkM4.Prompt = "Select Code"
        Me.QueryLinkM4.Size = New System.Drawing.Size(22, 20)
        Me.QueryLinkM4.TabIndex = 61
        Me.QueryLinkM4.TabStop = False
        '
        'lbT4
        '
        Me.lbT4.Location = New System.Drawing.Point(368, 413)
        Me.lbT4.Name = "lbT4"
        Me.lbT4.Size = New System.Drawing.Size(208, 21)
        Me.lbT4.TabIndex = 60
        Me.lbT4.Text = "..."
        '
        'AnalM4
        '
        Me.AnalM4.AutoSize = True
        Me.AnalM4.Location = New System.Drawing.Point(16, 415)
        Me.AnalM4.Name = "AnalM4"
        Me.AnalM4.Size = New System.Drawing.Size(127, 19)
        Me.AnalM4.TabIndex = 58
        Me.AnalM4.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM3
        '
        Me.QueryLinkToM3.AutoSize = True
        Me.QueryLinkToM3.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM3.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM3.DescriptionLabel = Me.lbT3T
        Me.QueryLinkToM3.DescriptionTextBox = Nothing
        Me.QueryLinkToM3.LinkLabel = Nothing
        Me.QueryLinkToM3.LinkSourceCode = "M3"
        Me.QueryLinkToM3.LinkTextBox = Me.ToAnalM3TextBox
        Me.QueryLinkToM3.Location = New System.Drawing.Point(709, 392)
        Me.QueryLinkToM3.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM3.Name = "QueryLinkToM3"
        Me.QueryLinkToM3.Prompt = "Select  Code"
        Me.QueryLinkToM3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM3.TabIndex = 61
        Me.QueryLinkToM3.TabStop = False
        '
        'lbT3T
        '
        Me.lbT3T.Location = New System.Drawing.Point(735, 388)
        Me.lbT3T.Name = "lbT3T"
        Me.lbT3T.Size = New System.Drawing.Size(18, 19)
        Me.lbT3T.TabIndex = 60
        Me.lbT3T.Text = "..."
        '
        'ToAnalM3TextBox
        '
        Me.ToAnalM3TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM3", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM3TextBox.Location = New System.Drawing.Point(585, 389)
        Me.ToAnalM3TextBox.MaxLength = 15
        Me.ToAnalM3TextBox.Name = "ToAnalM3TextBox"
        Me.ToAnalM3TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM3TextBox.TabIndex = 26
        Me.ToAnalM3TextBox.Tag = """"""
        '
        'QueryLinkM3
        '
        Me.QueryLinkM3.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM3.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM3.DescriptionLabel = Me.lbT3
        Me.QueryLinkM3.DescriptionTextBox = Nothing
        Me.QueryLinkM3.LinkLabel = Me.AnalM3
        Me.QueryLinkM3.LinkSourceCode = "M3"
        Me.QueryLinkM3.LinkTextBox = Me.AnalM3TextBox
        Me.QueryLinkM3.Location = New System.Drawing.Point(340, 392)
        Me.QueryLinkM3.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM3.Name = "QueryLinkM3"
        Me.QueryLinkM3.Prompt = "Select Account Code"
        Me.QueryLinkM3.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM3.TabIndex = 61
        Me.QueryLinkM3.TabStop = False
        '
        'lbT3
        '
        Me.lbT3.Location = New System.Drawing.Point(368, 389)
        Me.lbT3.Name = "lbT3"
        Me.lbT3.Size = New System.Drawing.Size(208, 21)
        Me.lbT3.TabIndex = 60
        Me.lbT3.Text = "..."
        '
        'AnalM3
        '
        Me.AnalM3.AutoSize = True
        Me.AnalM3.Location = New System.Drawing.Point(16, 389)
        Me.AnalM3.Name = "AnalM3"
        Me.AnalM3.Size = New System.Drawing.Size(127, 19)
        Me.AnalM3.TabIndex = 58
        Me.AnalM3.Text = "Analysis code (M Code)"
        '
        'QueryLinkToM1
        '
        Me.QueryLinkToM1.AutoSize = True
        Me.QueryLinkToM1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM1.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM1.DescriptionLabel = Me.lbT1T
        Me.QueryLinkToM1.DescriptionTextBox = Nothing
        Me.QueryLinkToM1.LinkLabel = Nothing
        Me.QueryLinkToM1.LinkSourceCode = "M1"
        Me.QueryLinkToM1.LinkTextBox = Me.ToAnalM1TextBox
        Me.QueryLinkToM1.Location = New System.Drawing.Point(709, 340)
        Me.QueryLinkToM1.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM1.Name = "QueryLinkToM1"
        Me.QueryLinkToM1.Prompt = "Select Account Code"
        Me.QueryLinkToM1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM1.TabIndex = 61
        Me.QueryLinkToM1.TabStop = False
        '
        'lbT1T
        '
        Me.lbT1T.Location = New System.Drawing.Point(735, 337)
        Me.lbT1T.Name = "lbT1T"
        Me.lbT1T.Size = New System.Drawing.Size(18, 19)
        Me.lbT1T.TabIndex = 60
        Me.lbT1T.Text = "..."
        '
        'ToAnalM1TextBox
        '
        Me.ToAnalM1TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM1", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM1TextBox.Location = New System.Drawing.Point(585, 337)
        Me.ToAnalM1TextBox.MaxLength = 15
        Me.ToAnalM1TextBox.Name = "ToAnalM1TextBox"
        Me.ToAnalM1TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM1TextBox.TabIndex = 22
        Me.ToAnalM1TextBox.Tag = """"""
        '
        'QueryLinkM1
        '
        Me.QueryLinkM1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM1.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM1.DescriptionLabel = Me.lbT1
        Me.QueryLinkM1.DescriptionTextBox = Nothing
        Me.QueryLinkM1.LinkLabel = Me.AnalM1
        Me.QueryLinkM1.LinkSourceCode = "M1"
        Me.QueryLinkM1.LinkTextBox = Me.AnalM1TextBox
        Me.QueryLinkM1.Location = New System.Drawing.Point(340, 340)
        Me.QueryLinkM1.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM1.Name = "QueryLinkM1"
        Me.QueryLinkM1.Prompt = "Select Account Code"
        Me.QueryLinkM1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLinkM1.TabIndex = 61
        Me.QueryLinkM1.TabStop = False
        '
        'lbT1
        '
        Me.lbT1.Location = New System.Drawing.Point(368, 336)
        Me.lbT1.Name = "lbT1"
        Me.lbT1.Size = New System.Drawing.Size(208, 21)
        Me.lbT1.TabIndex = 60
        Me.lbT1.Text = "..."
        '
        'AnalM1
        '
        Me.AnalM1.AutoSize = True
        Me.AnalM1.Location = New System.Drawing.Point(16, 337)
        Me.AnalM1.Name = "AnalM1"
        Me.AnalM1.Size = New System.Drawing.Size(127, 19)
        Me.AnalM1.TabIndex = 58
        Me.AnalM1.Text = "Analysis code (M Code)"
        '
        'QueryLinkCA
        '
        Me.QueryLinkCA.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkCA.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkCA.DescriptionLabel = Nothing
        Me.QueryLinkCA.DescriptionTextBox = Nothing
        Me.QueryLinkCA.LinkLabel = Me.AccntCode
        Me.QueryLinkCA.LinkSourceCode = "CA"
        Me.QueryLinkCA.LinkTextBox = Me.AccntCodeTextBox
        Me.QueryLinkCA.Location = New System.Drawing.Point(811, 131)
        Me.QueryLinkCA.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkCA.Name = "QueryLinkCA"
        Me.QueryLinkCA.Prompt = "Select Account Code"
        Me.QueryLinkCA.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkCA.TabIndex = 61
        Me.QueryLinkCA.TabStop = False
        '
        'AccntCode
        '
        Me.AccntCode.AutoSize = True
        Me.AccntCode.Location = New System.Drawing.Point(551, 128)
        Me.AccntCode.Name = "AccntCode"
        Me.AccntCode.Size = New System.Drawing.Size(81, 19)
        Me.AccntCode.TabIndex = 59
        Me.AccntCode.Text = "Account Code"
        '
        'QueryLinkAR
        '
        Me.QueryLinkAR.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkAR.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkAR.DescriptionLabel = Nothing
        Me.QueryLinkAR.DescriptionTextBox = Nothing
        Me.QueryLinkAR.LinkLabel = Me.AssetCode
        Me.QueryLinkAR.LinkSourceCode = "AR"
        Me.QueryLinkAR.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLinkAR.Location = New System.Drawing.Point(811, 105)
        Me.QueryLinkAR.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAR.Name = "QueryLinkAR"
        Me.QueryLinkAR.Prompt = "Select Asset Code"
        Me.QueryLinkAR.Size = New System.Drawing.Size(22, 21)
        Me.QueryLinkAR.TabIndex = 61
        Me.QueryLinkAR.TabStop = False
        '
        'AssetCode
        '
        Me.AssetCode.AutoSize = True
        Me.AssetCode.Location = New System.Drawing.Point(551, 103)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(66, 19)
        Me.AssetCode.TabIndex = 59
        Me.AssetCode.Text = "Asset Code"
        '
        'QueryLinkToM0
        '
        Me.QueryLinkToM0.AutoSize = True
        Me.QueryLinkToM0.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToM0.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToM0.DescriptionLabel = Me.lbT0T
        Me.QueryLinkToM0.DescriptionTextBox = Nothing
        Me.QueryLinkToM0.LinkLabel = Nothing
        Me.QueryLinkToM0.LinkSourceCode = "M0"
        Me.QueryLinkToM0.LinkTextBox = Me.ToAnalM0TextBox
        Me.QueryLinkToM0.Location = New System.Drawing.Point(709, 314)
        Me.QueryLinkToM0.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToM0.Name = "QueryLinkToM0"
        Me.QueryLinkToM0.Prompt = "Select Code"
        Me.QueryLinkToM0.Size = New System.Drawing.Size(29, 20)
        Me.QueryLinkToM0.TabIndex = 61
        Me.QueryLinkToM0.TabStop = False
        '
        'lbT0T
        '
        Me.lbT0T.Location = New System.Drawing.Point(735, 312)
        Me.lbT0T.Name = "lbT0T"
        Me.lbT0T.Size = New System.Drawing.Size(18, 19)
        Me.lbT0T.TabIndex = 60
        Me.lbT0T.Text = "..."
        '
        'ToAnalM0TextBox
        '
        Me.ToAnalM0TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToAnalM0", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAnalM0TextBox.Location = New System.Drawing.Point(585, 311)
        Me.ToAnalM0TextBox.MaxLength = 15
        Me.ToAnalM0TextBox.Name = "ToAnalM0TextBox"
        Me.ToAnalM0TextBox.Size = New System.Drawing.Size(118, 22)
        Me.ToAnalM0TextBox.TabIndex = 20
        Me.ToAnalM0TextBox.Tag = """"""
        '
        'QueryLinkM0
        '
        Me.QueryLinkM0.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkM0.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkM0.DescriptionLabel = Me.lbT0
        Me.QueryLinkM0.DescriptionTextBox = Nothing
        Me.QueryLinkM0.LinkLabel = Me.AnalM0
        Me.QueryLinkM0.LinkSourceCode = "M0"
        Me.QueryLinkM0.LinkTextBox = Me.AnalM0TextBox
        Me.QueryLinkM0.Location = New System.Drawing.Point(340, 314)
        Me.QueryLinkM0.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkM0.Name = "QueryLinkM0"
        Me.QueryLinkM0.Prompt = "Select Code"
        Me.QueryLinkM0.Size = New System.Drawing.Size(25, 20)
        Me.QueryLinkM0.TabIndex = 61
        Me.QueryLinkM0.TabStop = False
        '
        'lbT0
        '
        Me.lbT0.Location = New System.Drawing.Point(368, 310)
        Me.lbT0.Name = "lbT0"
        Me.lbT0.Size = New System.Drawing.Size(208, 21)
        Me.lbT0.TabIndex = 60
        Me.lbT0.Text = "..."
        '
        'AnalM0
        '
        Me.AnalM0.AutoSize = True
        Me.AnalM0.Location = New System.Drawing.Point(16, 310)
        Me.AnalM0.Name = "AnalM0"
        Me.AnalM0.Size = New System.Drawing.Size(127, 19)
        Me.AnalM0.TabIndex = 58
        Me.AnalM0.Text = "Analysis code (M Code)"
        '
        'QueryLinkIR
        '
        Me.QueryLinkIR.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkIR.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkIR.DescriptionLabel = Me.lbItemCode
        Me.QueryLinkIR.DescriptionTextBox = Nothing
        Me.QueryLinkIR.LinkLabel = Nothing
        Me.QueryLinkIR.LinkSourceCode = "IR"
        Me.QueryLinkIR.LinkTextBox = Me.ItemCodeTextBox
        Me.QueryLinkIR.Location = New System.Drawing.Point(341, 45)
        Me.QueryLinkIR.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkIR.Name = "QueryLinkIR"
        Me.QueryLinkIR.Prompt = "Select Item Code"
        Me.QueryLinkIR.Size = New System.Drawing.Size(23, 23)
        Me.QueryLinkIR.TabIndex = 61
        Me.QueryLinkIR.TabStop = False
        '
        'lbItemCode
        '
        Me.lbItemCode.Location = New System.Drawing.Point(366, 45)
        Me.lbItemCode.Name = "lbItemCode"
        Me.lbItemCode.Size = New System.Drawing.Size(531, 21)
        Me.lbItemCode.TabIndex = 60
        Me.lbItemCode.Text = "..."
        '
        'QueryLinkToLO
        '
        Me.QueryLinkToLO.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.QueryLinkToLO.BackColor = Global.System.Drawing.Color.Transparent
        Me.QueryLinkToLO.DescriptionLabel = Nothing
        Me.QueryLinkToLO.DescriptionTextBox = Nothing
        Me.QueryLinkToLO.LinkLabel = Nothing
        Me.QueryLinkToLO.LinkSourceCode = "LO"
        Me.QueryLinkToLO.LinkTextBox = Me.ToLocationTextBox
        Me.QueryLinkToLO.Location = New System.Drawing.Point(808, 76)
        Me.QueryLinkToLO.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkToLO.Name = "QueryLinkToLO"
        Me.QueryLinkToLO.Prompt = "Select Location"
        Me.QueryLinkToLO.Size = New System.Drawing.Size(22, 21)
        Me.QueryLinkToLO.TabIndex = 61
        Me.QueryLinkToLO.TabStop = False
        '
        'ToLocationTextBox
        '
        Me.ToLocationTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "ToLocation", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToLocationTextBox.Location = New System.Drawing.Point(709, 74)
        Me.ToLocationTextBox.MaxLength = 5
        Me.ToLocationTextBox.Name = "ToLocationTextBox"
        Me.ToLocationTextBox.Size = New System.Drawing.Size(97, 22)
        Me.ToLocationTextBox.TabIndex = 5
        Me.ToLocationTextBox.Tag = """"""
        '
        'LOLink
        '
        Me.LOLink.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.LOLink.BackColor = Global.System.Drawing.Color.Transparent
        Me.LOLink.DescriptionLabel = Nothing
        Me.LOLink.DescriptionTextBox = Nothing
        Me.LOLink.LinkLabel = Nothing
        Me.LOLink.LinkSourceCode = "LO"
        Me.LOLink.LinkTextBox = Me.LocationTextBox
        Me.LOLink.Location = New System.Drawing.Point(307, 77)
        Me.LOLink.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.LOLink.Name = "LOLink"
        Me.LOLink.Prompt = "Select Location"
        Me.LOLink.Size = New System.Drawing.Size(22, 20)
        Me.LOLink.TabIndex = 61
        Me.LOLink.TabStop = False
        '
        'TxnAmountTextBox
        '
        Me.TxnAmountTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "TxnAmount", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TxnAmountTextBox.Location = New System.Drawing.Point(330, 211)
        Me.TxnAmountTextBox.MaxLength = 25
        Me.TxnAmountTextBox.Name = "TxnAmountTextBox"
        Me.TxnAmountTextBox.Size = New System.Drawing.Size(131, 22)
        Me.TxnAmountTextBox.TabIndex = 11
        '
        'Cost3
        '
        Me.Cost3.AutoSize = True
        Me.Cost3.Location = New System.Drawing.Point(23, 266)
        Me.Cost3.Name = "Cost3"
        Me.Cost3.Size = New System.Drawing.Size(42, 19)
        Me.Cost3.TabIndex = 57
        Me.Cost3.Text = "Cost 3"
        '
        'Cost2
        '
        Me.Cost2.AutoSize = True
        Me.Cost2.Location = New System.Drawing.Point(23, 238)
        Me.Cost2.Name = "Cost2"
        Me.Cost2.Size = New System.Drawing.Size(42, 19)
        Me.Cost2.TabIndex = 57
        Me.Cost2.Text = "Cost 2"
        '
        'Cost1
        '
        Me.Cost1.AutoSize = True
        Me.Cost1.Location = New System.Drawing.Point(23, 213)
        Me.Cost1.Name = "Cost1"
        Me.Cost1.Size = New System.Drawing.Size(42, 19)
        Me.Cost1.TabIndex = 57
        Me.Cost1.Text = "Cost 1"
        '
        'ToAnal1
        '
        Me.ToAnal1.Location = New System.Drawing.Point(587, 279)
        Me.ToAnal1.Name = "ToAnal1"
        Me.ToAnal1.Size = New System.Drawing.Size(23, 19)
        Me.ToAnal1.TabIndex = 56
        Me.ToAnal1.Text = "To"
        '
        'labTransAmt
        '
        Me.labTransAmt.AutoSize = True
        Me.labTransAmt.Location = New System.Drawing.Point(332, 187)
        Me.labTransAmt.Name = "lbTransAmt"
        Me.labTransAmt.Size = New System.Drawing.Size(81, 19)
        Me.labTransAmt.TabIndex = 56
        Me.labTransAmt.Text = "Trans Amount"
        '
        'Quantity
        '
        Me.Quantity.AutoSize = True
        Me.Quantity.Location = New System.Drawing.Point(25, 175)
        Me.Quantity.Name = "Quantity"
        Me.Quantity.Size = New System.Drawing.Size(53, 19)
        Me.Quantity.TabIndex = 56
        Me.Quantity.Text = "Quantity"
        '
        'ItemCode
        '
        Me.ItemCode.AutoSize = True
        Me.ItemCode.Location = New System.Drawing.Point(23, 45)
        Me.ItemCode.Name = "ItemCode"
        Me.ItemCode.Size = New System.Drawing.Size(62, 19)
        Me.ItemCode.TabIndex = 56
        Me.ItemCode.Text = "Item Code"
        '
        'ToLocation
        '
        Me.ToLocation.AutoSize = True
        Me.ToLocation.Location = New System.Drawing.Point(551, 78)
        Me.ToLocation.Name = "ToLocation"
        Me.ToLocation.Size = New System.Drawing.Size(68, 19)
        Me.ToLocation.TabIndex = 54
        Me.ToLocation.Text = "To Location"
        '
        'ItemBalanceLabel
        '
        Me.ItemBalanceLabel.AutoSize = True
        Me.ItemBalanceLabel.Location = New System.Drawing.Point(23, 107)
        Me.ItemBalanceLabel.Name = "ItemBalanceLabel"
        Me.ItemBalanceLabel.Size = New System.Drawing.Size(74, 19)
        Me.ItemBalanceLabel.TabIndex = 54
        Me.ItemBalanceLabel.Text = "Item Balance"
        '
        'LocationCode
        '
        Me.LocationCode.AutoSize = True
        Me.LocationCode.Location = New System.Drawing.Point(23, 75)
        Me.LocationCode.Name = "LocationCode"
        Me.LocationCode.Size = New System.Drawing.Size(53, 19)
        Me.LocationCode.TabIndex = 54
        Me.LocationCode.Text = "Location"
        '
        'AuditDate
        '
        Me.AuditDate.AutoSize = True
        Me.AuditDate.Location = New System.Drawing.Point(467, 9)
        Me.AuditDate.Name = "AuditDate"
        Me.AuditDate.Size = New System.Drawing.Size(64, 19)
        Me.AuditDate.TabIndex = 54
        Me.AuditDate.Text = "Audit Date"
        '
        'RecptRef
        '
        Me.RecptRef.AutoSize = True
        Me.RecptRef.Location = New System.Drawing.Point(23, 9)
        Me.RecptRef.Name = "RecptRef"
        Me.RecptRef.Size = New System.Drawing.Size(100, 19)
        Me.RecptRef.TabIndex = 54
        Me.RecptRef.Text = "Receipt Reference"
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.CalendarLink2.BackColor = Global.System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.AuditDateTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(679, 6)
        Me.CalendarLink2.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 53
        Me.CalendarLink2.TabStop = False
        '
        'Val05TextBox
        '
        Me.Val05TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Val05", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val05TextBox.Location = New System.Drawing.Point(208, 267)
        Me.Val05TextBox.Name = "Val05TextBox"
        Me.Val05TextBox.Size = New System.Drawing.Size(116, 22)
        Me.Val05TextBox.TabIndex = 16
        '
        'Val04TextBox
        '
        Me.Val04TextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.MlinesBindingSource, "Val04", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Val04TextBox.Location = New System.Drawing.Point(208, 239)
        Me.Val04TextBox.Name = "Val04TextBox"
        Me.Val04TextBox.Size = New System.Drawing.Size(116, 22)
        Me.Val04TextBox.TabIndex = 15
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.MDLink)
        Me.readonly1.Controls.Add(Me.Period)
        Me.readonly1.Controls.Add(Me.MvmntType)
        Me.readonly1.Controls.Add(Me.MvmntTypeTextBox)
        Me.readonly1.Controls.Add(Me.PeriodTextBox)
        Me.readonly1.Controls.Add(Me.MvmntDateTextBox)
        Me.readonly1.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Top
        Me.readonly1.Location = New System.Drawing.Point(0, 25)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(928, 41)
        Me.readonly1.TabIndex = 0
        '
        'MDLink
        '
        Me.MDLink.Location = New System.Drawing.Point(295, 9)
        Me.MDLink.Name = "MDLink"
        Me.MDLink.Size = New System.Drawing.Size(18, 19)
        Me.MDLink.TabIndex = 6
        Me.MDLink.Text = "..."
        '
        'Period
        '
        Me.Period.AutoSize = True
        Me.Period.Location = New System.Drawing.Point(490, 9)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(42, 19)
        Me.Period.TabIndex = 5
        Me.Period.Text = "Period"
        '
        'MvmntType
        '
        Me.MvmntType.AutoSize = True
        Me.MvmntType.Location = New System.Drawing.Point(16, 9)
        Me.MvmntType.Name = "MvmntType"
        Me.MvmntType.Size = New System.Drawing.Size(91, 19)
        Me.MvmntType.TabIndex = 4
        Me.MvmntType.Text = "Movement Type"
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoSize = True
        Me.ActionBar1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.ActionBar1.BackColor = Global.System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Global.Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Margin = New Global.Gizmox.WebGUI.Forms.Padding(4)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(928, 25)
        Me.ActionBar1.TabIndex = 54
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.Controls.Add(Me.lnkDocumentLink)
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 665)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(928, 35)
        Me.ConfirmPanel.TabIndex = 2
        '
        'lnkDocumentLink
        '
        Me.lnkDocumentLink.Dock = Global.Gizmox.WebGUI.Forms.DockStyle.Left
        Me.lnkDocumentLink.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkDocumentLink.Location = New System.Drawing.Point(0, 0)
        Me.lnkDocumentLink.Name = "lnkDocumentLink"
        Me.lnkDocumentLink.Size = New System.Drawing.Size(86, 35)
        Me.lnkDocumentLink.TabIndex = 2
        Me.lnkDocumentLink.Text = "Document Link"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 1
        Me.ErrorProvider1.BlinkStyle = Global.Gizmox.WebGUI.Forms.ErrorBlinkStyle.AlwaysBlink
        '
        'MEUI
        '
        Me.Size = New System.Drawing.Size(930, 730)
        Me.Part.ResumeLayout(False)
        CType(Me.MlinesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WP.ResumeLayout(False)
        Me.readonly3.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ConfirmPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
