Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEUI
  Inherits cmdUIPart
  Private components As System.ComponentModel.IContainer
  'Required by the Web GUI Forms Designer
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JEUI))
    Me.MemoAmtLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ReportAmtLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate0Label = New Gizmox.WebGUI.Forms.Label()
    Me.ReportRateLabel = New Gizmox.WebGUI.Forms.Label()
    Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.LinesBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
    Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ConvRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AmountTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.OtherAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AssetSubTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Treference = New Gizmox.WebGUI.Forms.Label()
    Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.TreferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Period = New Gizmox.WebGUI.Forms.Label()
    Me.TransDate = New Gizmox.WebGUI.Forms.Label()
    Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
    Me.JrnalLineTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DueDate = New Gizmox.WebGUI.Forms.Label()
    Me.JrnalLine = New Gizmox.WebGUI.Forms.Label()
    Me.AssetSub = New Gizmox.WebGUI.Forms.Label()
    Me.ConvRate = New Gizmox.WebGUI.Forms.Label()
    Me.AssetInd = New Gizmox.WebGUI.Forms.Label()
    Me.AssetIndTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Amount = New Gizmox.WebGUI.Forms.Label()
    Me.OtherAmt = New Gizmox.WebGUI.Forms.Label()
    Me.D_C = New Gizmox.WebGUI.Forms.Label()
    Me.ConvCode = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT0 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT1 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT2 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT3 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT4 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT5 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT6 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT7 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT8 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.AnalT9 = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.TdateLink = New velvatix.UI.CalendarLink()
    Me.DueDateLink = New velvatix.UI.CalendarLink()
    Me.DebitCreditTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AccntNameKLabel = New Gizmox.WebGUI.Forms.Label()
    Me.WP = New Gizmox.WebGUI.Forms.Panel()
    Me.JNavigator = New Gizmox.WebGUI.Forms.TabControl()
    Me.navBasic = New Gizmox.WebGUI.Forms.TabPage()
    Me.AssetNameKLabel = New Gizmox.WebGUI.Forms.Label()
    Me.ReportRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AssetCode = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.ExtDate0TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.QueryLink1 = New velvatix.UI.QueryLink()
    Me.ExtDesc0TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.MemoAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ReportAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.AccntCode = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.T5Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
    Me.T6Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
    Me.T4Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
    Me.T7Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
    Me.T3Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
    Me.T8Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
    Me.T2Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
    Me.T9Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
    Me.T1Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
    Me.T0Link = New velvatix.UI.QueryLink()
    Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
    Me.CNLink = New velvatix.UI.QueryLink()
    Me.ARLink = New velvatix.UI.QueryLink()
    Me.CALink = New velvatix.UI.QueryLink()
    Me.CalendarLink1 = New velvatix.UI.CalendarLink()
    Me.navExtendedInfo = New Gizmox.WebGUI.Forms.TabPage()
    Me.DocNumber4Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumber3Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumber2Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumber1Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
    Me.CalendarLink3 = New velvatix.UI.CalendarLink()
    Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CalendarLink2 = New velvatix.UI.CalendarLink()
    Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CalendarLink4 = New velvatix.UI.CalendarLink()
    Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CalendarLink5 = New velvatix.UI.CalendarLink()
    Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumber4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumPref4Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumPref4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumber3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumPref3Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumPref3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumber2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumPref2Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumPref2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumber1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.DocNumPref1Label = New Gizmox.WebGUI.Forms.Label()
    Me.DocNumPref1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.VchrNumLabel = New Gizmox.WebGUI.Forms.Label()
    Me.VchrNumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
    Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
    Me.DebitTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.JBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
    Me.OUnBalanceTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.CreditTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.ODebitTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.OCreditTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.UnBalanceTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Debit = New Gizmox.WebGUI.Forms.Label()
    Me.Credit = New Gizmox.WebGUI.Forms.Label()
    Me.UnBalance = New Gizmox.WebGUI.Forms.Label()
    Me.JrnalType = New Gizmox.WebGUI.Forms.Label()
    Me.JrnalSrceTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.JrnalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.JrnalSrce = New Gizmox.WebGUI.Forms.Label()
    Me.lbTarget = New Gizmox.WebGUI.Forms.Label()
    Me.JrnalTypeLabel = New Gizmox.WebGUI.Forms.Label()
    Me.lbPostingTarget = New Gizmox.WebGUI.Forms.Label()
    Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
    Me.lnkDocumentLink = New Gizmox.WebGUI.Forms.LinkLabel()
    Me.btnOK = New Gizmox.WebGUI.Forms.Button()
    Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
    Me.ActionBar1 = New velvatix.UI.ActionBar()
    Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
    Me.Part.SuspendLayout
    CType(Me.LinesBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
    Me.WP.SuspendLayout
    Me.JNavigator.SuspendLayout
    Me.navBasic.SuspendLayout
    Me.navExtendedInfo.SuspendLayout
    Me.readonly1.SuspendLayout
    Me.Panel1.SuspendLayout
    CType(Me.JBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
    Me.ConfirmPanel.SuspendLayout
    Me.SuspendLayout
    '
    'Part
    '
    Me.Part.Controls.Add(Me.WP)
    Me.Part.Controls.Add(Me.ActionBar1)
    Me.Part.Controls.Add(Me.ConfirmPanel)
    Me.Part.Size = New System.Drawing.Size(914, 684)
    '
    'MemoAmtLabel
    '
    Me.MemoAmtLabel.AutoSize = true
    Me.MemoAmtLabel.Location = New System.Drawing.Point(438, 304)
    Me.MemoAmtLabel.Name = "MemoAmtLabel"
    Me.MemoAmtLabel.Size = New System.Drawing.Size(75, 19)
    Me.MemoAmtLabel.TabIndex = 83
    Me.MemoAmtLabel.Text = "SMemo Amt:"
    '
    'ReportAmtLabel
    '
    Me.ReportAmtLabel.AutoSize = true
    Me.ReportAmtLabel.Location = New System.Drawing.Point(438, 274)
    Me.ReportAmtLabel.Name = "ReportAmtLabel"
    Me.ReportAmtLabel.Size = New System.Drawing.Size(70, 19)
    Me.ReportAmtLabel.TabIndex = 81
    Me.ReportAmtLabel.Text = "Report Amt:"
    '
    'ExtDesc0Label
    '
    Me.ExtDesc0Label.AutoSize = true
    Me.ExtDesc0Label.Location = New System.Drawing.Point(17, 119)
    Me.ExtDesc0Label.Name = "ExtDesc0Label"
    Me.ExtDesc0Label.Size = New System.Drawing.Size(61, 19)
    Me.ExtDesc0Label.TabIndex = 85
    Me.ExtDesc0Label.Text = "Ext Desc0:"
    '
    'ExtDate0Label
    '
    Me.ExtDate0Label.AutoSize = true
    Me.ExtDate0Label.Location = New System.Drawing.Point(470, 34)
    Me.ExtDate0Label.Name = "ExtDate0Label"
    Me.ExtDate0Label.Size = New System.Drawing.Size(60, 19)
    Me.ExtDate0Label.TabIndex = 87
    Me.ExtDate0Label.Text = "Ext Date0:"
    '
    'ReportRateLabel
    '
    Me.ReportRateLabel.AutoSize = true
    Me.ReportRateLabel.Location = New System.Drawing.Point(438, 245)
    Me.ReportRateLabel.Name = "ReportRateLabel"
    Me.ReportRateLabel.Size = New System.Drawing.Size(72, 19)
    Me.ReportRateLabel.TabIndex = 90
    Me.ReportRateLabel.Text = "Report Rate:"
    '
    'AnalT9TextBox
    '
    Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT9", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT9TextBox.Location = New System.Drawing.Point(697, 445)
    Me.AnalT9TextBox.MaxLength = 15
    Me.AnalT9TextBox.Name = "AnalT9TextBox"
    Me.AnalT9TextBox.Size = New System.Drawing.Size(112, 22)
    Me.AnalT9TextBox.TabIndex = 30
    Me.AnalT9TextBox.Tag = """"""
    Me.AnalT9TextBox.Visible = false
    '
    'LinesBindingSource
    '
    Me.LinesBindingSource.AllowNew = true
    Me.LinesBindingSource.DataSource = GetType(velvatix.BO.LA.JLines)
    '
    'AnalT8TextBox
    '
    Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT8", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT8TextBox.Location = New System.Drawing.Point(697, 416)
    Me.AnalT8TextBox.MaxLength = 15
    Me.AnalT8TextBox.Name = "AnalT8TextBox"
    Me.AnalT8TextBox.Size = New System.Drawing.Size(112, 22)
    Me.AnalT8TextBox.TabIndex = 29
    Me.AnalT8TextBox.Tag = """"""
    Me.AnalT8TextBox.Visible = false
    '
    'AnalT7TextBox
    '
    Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT7", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT7TextBox.Location = New System.Drawing.Point(697, 387)
    Me.AnalT7TextBox.MaxLength = 15
    Me.AnalT7TextBox.Name = "AnalT7TextBox"
    Me.AnalT7TextBox.Size = New System.Drawing.Size(112, 22)
    Me.AnalT7TextBox.TabIndex = 28
    Me.AnalT7TextBox.Tag = """"""
    Me.AnalT7TextBox.Visible = false
    '
    'AnalT6TextBox
    '
    Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT6", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT6TextBox.Location = New System.Drawing.Point(697, 358)
    Me.AnalT6TextBox.MaxLength = 15
    Me.AnalT6TextBox.Name = "AnalT6TextBox"
    Me.AnalT6TextBox.Size = New System.Drawing.Size(112, 22)
    Me.AnalT6TextBox.TabIndex = 27
    Me.AnalT6TextBox.Tag = """"""
    Me.AnalT6TextBox.Visible = false
    '
    'AnalT5TextBox
    '
    Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT5TextBox.Location = New System.Drawing.Point(697, 329)
    Me.AnalT5TextBox.MaxLength = 15
    Me.AnalT5TextBox.Name = "AnalT5TextBox"
    Me.AnalT5TextBox.Size = New System.Drawing.Size(112, 22)
    Me.AnalT5TextBox.TabIndex = 26
    Me.AnalT5TextBox.Tag = """"""
    Me.AnalT5TextBox.Visible = false
    '
    'AnalT4TextBox
    '
    Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT4TextBox.Location = New System.Drawing.Point(184, 445)
    Me.AnalT4TextBox.MaxLength = 15
    Me.AnalT4TextBox.Name = "AnalT4TextBox"
    Me.AnalT4TextBox.Size = New System.Drawing.Size(115, 22)
    Me.AnalT4TextBox.TabIndex = 25
    Me.AnalT4TextBox.Tag = """"""
    Me.AnalT4TextBox.Visible = false
    '
    'AnalT3TextBox
    '
    Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT3TextBox.Location = New System.Drawing.Point(184, 416)
    Me.AnalT3TextBox.MaxLength = 15
    Me.AnalT3TextBox.Name = "AnalT3TextBox"
    Me.AnalT3TextBox.Size = New System.Drawing.Size(115, 22)
    Me.AnalT3TextBox.TabIndex = 24
    Me.AnalT3TextBox.Tag = """"""
    Me.AnalT3TextBox.Visible = false
    '
    'AnalT2TextBox
    '
    Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT2TextBox.Location = New System.Drawing.Point(184, 387)
    Me.AnalT2TextBox.MaxLength = 15
    Me.AnalT2TextBox.Name = "AnalT2TextBox"
    Me.AnalT2TextBox.Size = New System.Drawing.Size(115, 22)
    Me.AnalT2TextBox.TabIndex = 23
    Me.AnalT2TextBox.Tag = """"""
    Me.AnalT2TextBox.Visible = false
    '
    'AnalT1TextBox
    '
    Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT1TextBox.Location = New System.Drawing.Point(184, 358)
    Me.AnalT1TextBox.MaxLength = 15
    Me.AnalT1TextBox.Name = "AnalT1TextBox"
    Me.AnalT1TextBox.Size = New System.Drawing.Size(115, 22)
    Me.AnalT1TextBox.TabIndex = 22
    Me.AnalT1TextBox.Tag = """"""
    Me.AnalT1TextBox.Visible = false
    '
    'AnalT0TextBox
    '
    Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AnalT0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AnalT0TextBox.Location = New System.Drawing.Point(184, 329)
    Me.AnalT0TextBox.MaxLength = 15
    Me.AnalT0TextBox.Name = "AnalT0TextBox"
    Me.AnalT0TextBox.Size = New System.Drawing.Size(115, 22)
    Me.AnalT0TextBox.TabIndex = 21
    Me.AnalT0TextBox.Tag = """"""
    Me.AnalT0TextBox.Visible = false
    '
    'ConvCodeTextBox
    '
    Me.ConvCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
    Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ConvCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ConvCodeTextBox.Location = New System.Drawing.Point(184, 182)
    Me.ConvCodeTextBox.MaxLength = 3
    Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
    Me.ConvCodeTextBox.Size = New System.Drawing.Size(143, 22)
    Me.ConvCodeTextBox.TabIndex = 13
    Me.ConvCodeTextBox.Tag = """"""
    '
    'ConvRateTextBox
    '
    Me.ConvRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ConvRate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-", "#,###.#####;#,###.#####"))
    Me.ConvRateTextBox.Location = New System.Drawing.Point(184, 242)
    Me.ConvRateTextBox.MaxLength = 20
    Me.ConvRateTextBox.Name = "ConvRateTextBox"
    Me.ConvRateTextBox.Size = New System.Drawing.Size(172, 22)
    Me.ConvRateTextBox.TabIndex = 15
    Me.ConvRateTextBox.TabStop = false
    Me.ConvRateTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'AmountTextBox
    '
    Me.AmountTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "Amount", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.AmountTextBox.Location = New System.Drawing.Point(184, 271)
    Me.AmountTextBox.MaxLength = 25
    Me.AmountTextBox.Name = "AmountTextBox"
    Me.AmountTextBox.Size = New System.Drawing.Size(172, 22)
    Me.AmountTextBox.TabIndex = 16
    Me.AmountTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'OtherAmtTextBox
    '
    Me.OtherAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "OtherAmt", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.OtherAmtTextBox.Location = New System.Drawing.Point(184, 213)
    Me.OtherAmtTextBox.MaxLength = 25
    Me.OtherAmtTextBox.Name = "OtherAmtTextBox"
    Me.OtherAmtTextBox.Size = New System.Drawing.Size(172, 22)
    Me.OtherAmtTextBox.TabIndex = 14
    Me.OtherAmtTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'AssetSubTextBox
    '
    Me.AssetSubTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AssetSub", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AssetSubTextBox.Location = New System.Drawing.Point(725, 183)
    Me.AssetSubTextBox.MaxLength = 5
    Me.AssetSubTextBox.Name = "AssetSubTextBox"
    Me.AssetSubTextBox.Size = New System.Drawing.Size(115, 22)
    Me.AssetSubTextBox.TabIndex = 11
    Me.AssetSubTextBox.Visible = false
    '
    'AssetCodeTextBox
    '
    Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AssetCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AssetCodeTextBox.Location = New System.Drawing.Point(697, 152)
    Me.AssetCodeTextBox.MaxLength = 10
    Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
    Me.AssetCodeTextBox.Size = New System.Drawing.Size(143, 22)
    Me.AssetCodeTextBox.TabIndex = 10
    Me.AssetCodeTextBox.Tag = """"""
    Me.AssetCodeTextBox.Visible = false
    '
    'AccntCodeTextBox
    '
    Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AccntCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AccntCodeTextBox.Location = New System.Drawing.Point(184, 152)
    Me.AccntCodeTextBox.MaxLength = 10
    Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
    Me.AccntCodeTextBox.Size = New System.Drawing.Size(143, 22)
    Me.AccntCodeTextBox.TabIndex = 9
    '
    'DescriptnTextBox
    '
    Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "Descriptn", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DescriptnTextBox.Location = New System.Drawing.Point(184, 91)
    Me.DescriptnTextBox.MaxLength = 25
    Me.DescriptnTextBox.Name = "DescriptnTextBox"
    Me.DescriptnTextBox.Size = New System.Drawing.Size(656, 22)
    Me.DescriptnTextBox.TabIndex = 7
    '
    'Treference
    '
    Me.Treference.AutoSize = true
    Me.Treference.Location = New System.Drawing.Point(16, 6)
    Me.Treference.Name = "Treference"
    Me.Treference.Size = New System.Drawing.Size(120, 19)
    Me.Treference.TabIndex = 3
    Me.Treference.Text = "Transaction Reference"
    '
    'TransDateTextBox
    '
    Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "TransDate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.TransDateTextBox.Location = New System.Drawing.Point(184, 63)
    Me.TransDateTextBox.MaxLength = 10
    Me.TransDateTextBox.Name = "TransDateTextBox"
    Me.TransDateTextBox.Size = New System.Drawing.Size(143, 22)
    Me.TransDateTextBox.TabIndex = 4
    Me.TransDateTextBox.Tag = ""
    '
    'PeriodTextBox
    '
    Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "Period", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.PeriodTextBox.Location = New System.Drawing.Point(184, 34)
    Me.PeriodTextBox.MaxLength = 8
    Me.PeriodTextBox.Name = "PeriodTextBox"
    Me.PeriodTextBox.Size = New System.Drawing.Size(143, 22)
    Me.PeriodTextBox.TabIndex = 3
    '
    'TreferenceTextBox
    '
    Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "Treference", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.TreferenceTextBox.Location = New System.Drawing.Point(184, 3)
    Me.TreferenceTextBox.MaxLength = 10
    Me.TreferenceTextBox.Name = "TreferenceTextBox"
    Me.TreferenceTextBox.Size = New System.Drawing.Size(143, 22)
    Me.TreferenceTextBox.TabIndex = 1
    '
    'Period
    '
    Me.Period.AutoSize = true
    Me.Period.Location = New System.Drawing.Point(17, 34)
    Me.Period.Name = "Period"
    Me.Period.Size = New System.Drawing.Size(42, 19)
    Me.Period.TabIndex = 3
    Me.Period.Text = "Period"
    '
    'TransDate
    '
    Me.TransDate.AutoSize = true
    Me.TransDate.Location = New System.Drawing.Point(17, 63)
    Me.TransDate.Name = "TransDate"
    Me.TransDate.Size = New System.Drawing.Size(94, 19)
    Me.TransDate.TabIndex = 3
    Me.TransDate.Text = "Transaction Date"
    '
    'Descriptn
    '
    Me.Descriptn.AutoSize = true
    Me.Descriptn.Location = New System.Drawing.Point(17, 95)
    Me.Descriptn.Name = "Descriptn"
    Me.Descriptn.Size = New System.Drawing.Size(67, 19)
    Me.Descriptn.TabIndex = 3
    Me.Descriptn.Text = "Description"
    '
    'JrnalLineTextBox
    '
    Me.JrnalLineTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "JrnalLine", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.JrnalLineTextBox.Location = New System.Drawing.Point(728, 3)
    Me.JrnalLineTextBox.MaxLength = 20
    Me.JrnalLineTextBox.Name = "JrnalLineTextBox"
    Me.JrnalLineTextBox.ReadOnly = true
    Me.JrnalLineTextBox.Size = New System.Drawing.Size(112, 22)
    Me.JrnalLineTextBox.TabIndex = 2
    Me.JrnalLineTextBox.TabStop = false
    '
    'DueDateTextBox
    '
    Me.DueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DueDate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DueDateTextBox.Location = New System.Drawing.Point(728, 63)
    Me.DueDateTextBox.MaxLength = 10
    Me.DueDateTextBox.Name = "DueDateTextBox"
    Me.DueDateTextBox.Size = New System.Drawing.Size(112, 22)
    Me.DueDateTextBox.TabIndex = 6
    Me.DueDateTextBox.Tag = ""
    '
    'DueDate
    '
    Me.DueDate.AutoSize = true
    Me.DueDate.Location = New System.Drawing.Point(470, 63)
    Me.DueDate.Name = "DueDate"
    Me.DueDate.Size = New System.Drawing.Size(57, 19)
    Me.DueDate.TabIndex = 3
    Me.DueDate.Text = "Due Date"
    '
    'JrnalLine
    '
    Me.JrnalLine.AutoSize = true
    Me.JrnalLine.Location = New System.Drawing.Point(470, 12)
    Me.JrnalLine.Name = "JrnalLine"
    Me.JrnalLine.Size = New System.Drawing.Size(75, 19)
    Me.JrnalLine.TabIndex = 3
    Me.JrnalLine.Text = "Line Number"
    '
    'AssetSub
    '
    Me.AssetSub.AutoSize = true
    Me.AssetSub.Location = New System.Drawing.Point(533, 185)
    Me.AssetSub.Name = "AssetSub"
    Me.AssetSub.Size = New System.Drawing.Size(59, 19)
    Me.AssetSub.TabIndex = 3
    Me.AssetSub.Text = "Sub Code"
    Me.AssetSub.Visible = false
    '
    'ConvRate
    '
    Me.ConvRate.AutoSize = true
    Me.ConvRate.Location = New System.Drawing.Point(17, 245)
    Me.ConvRate.Name = "ConvRate"
    Me.ConvRate.Size = New System.Drawing.Size(92, 19)
    Me.ConvRate.TabIndex = 3
    Me.ConvRate.Text = "Conversion Rate"
    '
    'AssetInd
    '
    Me.AssetInd.AutoSize = true
    Me.AssetInd.Location = New System.Drawing.Point(533, 213)
    Me.AssetInd.Name = "AssetInd"
    Me.AssetInd.Size = New System.Drawing.Size(120, 19)
    Me.AssetInd.TabIndex = 3
    Me.AssetInd.Text = "Asset Indicator"
    Me.AssetInd.Visible = false
    '
    'AssetIndTextBox
    '
    Me.AssetIndTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
    Me.AssetIndTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "AssetInd", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.AssetIndTextBox.Location = New System.Drawing.Point(813, 213)
    Me.AssetIndTextBox.MaxLength = 1
    Me.AssetIndTextBox.Name = "AssetIndTextBox"
    Me.AssetIndTextBox.Size = New System.Drawing.Size(27, 22)
    Me.AssetIndTextBox.TabIndex = 12
    Me.AssetIndTextBox.Visible = false
    '
    'Amount
    '
    Me.Amount.AutoSize = true
    Me.Amount.Location = New System.Drawing.Point(17, 274)
    Me.Amount.Name = "Amount"
    Me.Amount.Size = New System.Drawing.Size(51, 19)
    Me.Amount.TabIndex = 3
    Me.Amount.Text = "Amount"
    '
    'OtherAmt
    '
    Me.OtherAmt.AutoSize = true
    Me.OtherAmt.Location = New System.Drawing.Point(17, 216)
    Me.OtherAmt.Name = "OtherAmt"
    Me.OtherAmt.Size = New System.Drawing.Size(82, 19)
    Me.OtherAmt.TabIndex = 3
    Me.OtherAmt.Text = "Other Amount"
    '
    'D_C
    '
    Me.D_C.AutoSize = true
    Me.D_C.Location = New System.Drawing.Point(17, 304)
    Me.D_C.Name = "D_C"
    Me.D_C.Size = New System.Drawing.Size(72, 19)
    Me.D_C.TabIndex = 3
    Me.D_C.Text = "Debit/Credit"
    '
    'ConvCode
    '
    Me.ConvCode.AutoSize = true
    Me.ConvCode.ClientMode = false
    Me.ConvCode.LinkColor = System.Drawing.Color.Blue
    Me.ConvCode.Location = New System.Drawing.Point(17, 185)
    Me.ConvCode.Name = "ConvCode"
    Me.ConvCode.Size = New System.Drawing.Size(95, 19)
    Me.ConvCode.TabIndex = 32
    Me.ConvCode.TabStop = true
    Me.ConvCode.Text = "Conversion Code"
    '
    'AnalT0
    '
    Me.AnalT0.AutoSize = true
    Me.AnalT0.ClientMode = false
    Me.AnalT0.LinkColor = System.Drawing.Color.Blue
    Me.AnalT0.Location = New System.Drawing.Point(16, 332)
    Me.AnalT0.Name = "AnalT0"
    Me.AnalT0.Size = New System.Drawing.Size(22, 19)
    Me.AnalT0.TabIndex = 29
    Me.AnalT0.TabStop = true
    Me.AnalT0.Text = "T0"
    Me.AnalT0.Visible = false
    '
    'AnalT1
    '
    Me.AnalT1.AutoSize = true
    Me.AnalT1.ClientMode = false
    Me.AnalT1.LinkColor = System.Drawing.Color.Blue
    Me.AnalT1.Location = New System.Drawing.Point(16, 361)
    Me.AnalT1.Name = "AnalT1"
    Me.AnalT1.Size = New System.Drawing.Size(22, 19)
    Me.AnalT1.TabIndex = 29
    Me.AnalT1.TabStop = true
    Me.AnalT1.Text = "T1"
    Me.AnalT1.Visible = false
    '
    'AnalT2
    '
    Me.AnalT2.AutoSize = true
    Me.AnalT2.ClientMode = false
    Me.AnalT2.LinkColor = System.Drawing.Color.Blue
    Me.AnalT2.Location = New System.Drawing.Point(16, 390)
    Me.AnalT2.Name = "AnalT2"
    Me.AnalT2.Size = New System.Drawing.Size(22, 19)
    Me.AnalT2.TabIndex = 29
    Me.AnalT2.TabStop = true
    Me.AnalT2.Text = "T2"
    Me.AnalT2.Visible = false
    '
    'AnalT3
    '
    Me.AnalT3.AutoSize = true
    Me.AnalT3.ClientMode = false
    Me.AnalT3.LinkColor = System.Drawing.Color.Blue
    Me.AnalT3.Location = New System.Drawing.Point(16, 419)
    Me.AnalT3.Name = "AnalT3"
    Me.AnalT3.Size = New System.Drawing.Size(22, 19)
    Me.AnalT3.TabIndex = 29
    Me.AnalT3.TabStop = true
    Me.AnalT3.Text = "T3"
    Me.AnalT3.Visible = false
    '
    'AnalT4
    '
    Me.AnalT4.AutoSize = true
    Me.AnalT4.ClientMode = false
    Me.AnalT4.LinkColor = System.Drawing.Color.Blue
    Me.AnalT4.Location = New System.Drawing.Point(16, 448)
    Me.AnalT4.Name = "AnalT4"
    Me.AnalT4.Size = New System.Drawing.Size(22, 19)
    Me.AnalT4.TabIndex = 29
    Me.AnalT4.TabStop = true
    Me.AnalT4.Text = "T4"
    Me.AnalT4.Visible = false
    '
    'AnalT5
    '
    Me.AnalT5.AutoSize = true
    Me.AnalT5.ClientMode = false
    Me.AnalT5.LinkColor = System.Drawing.Color.Blue
    Me.AnalT5.Location = New System.Drawing.Point(526, 332)
    Me.AnalT5.Name = "AnalT5"
    Me.AnalT5.Size = New System.Drawing.Size(22, 19)
    Me.AnalT5.TabIndex = 29
    Me.AnalT5.TabStop = true
    Me.AnalT5.Text = "T5"
    Me.AnalT5.Visible = false
    '
    'AnalT6
    '
    Me.AnalT6.AutoSize = true
    Me.AnalT6.ClientMode = false
    Me.AnalT6.LinkColor = System.Drawing.Color.Blue
    Me.AnalT6.Location = New System.Drawing.Point(526, 361)
    Me.AnalT6.Name = "AnalT6"
    Me.AnalT6.Size = New System.Drawing.Size(22, 19)
    Me.AnalT6.TabIndex = 29
    Me.AnalT6.TabStop = true
    Me.AnalT6.Text = "T6"
    Me.AnalT6.Visible = false
    '
    'AnalT7
    '
    Me.AnalT7.AutoSize = true
    Me.AnalT7.ClientMode = false
    Me.AnalT7.LinkColor = System.Drawing.Color.Blue
    Me.AnalT7.Location = New System.Drawing.Point(526, 390)
    Me.AnalT7.Name = "AnalT7"
    Me.AnalT7.Size = New System.Drawing.Size(22, 19)
    Me.AnalT7.TabIndex = 29
    Me.AnalT7.TabStop = true
    Me.AnalT7.Text = "T7"
    Me.AnalT7.Visible = false
    '
    'AnalT8
    '
    Me.AnalT8.AutoSize = true
    Me.AnalT8.ClientMode = false
    Me.AnalT8.LinkColor = System.Drawing.Color.Blue
    Me.AnalT8.Location = New System.Drawing.Point(526, 419)
    Me.AnalT8.Name = "AnalT8"
    Me.AnalT8.Size = New System.Drawing.Size(22, 19)
    Me.AnalT8.TabIndex = 29
    Me.AnalT8.TabStop = true
    Me.AnalT8.Text = "T8"
    Me.AnalT8.Visible = false
    '
    'AnalT9
    '
    Me.AnalT9.ClientMode = false
    Me.AnalT9.LinkColor = System.Drawing.Color.Blue
    Me.AnalT9.Location = New System.Drawing.Point(526, 448)
    Me.AnalT9.Name = "AnalT9"
    Me.AnalT9.Size = New System.Drawing.Size(22, 19)
    Me.AnalT9.TabIndex = 29
    Me.AnalT9.TabStop = true
    Me.AnalT9.Text = "T9"
    Me.AnalT9.Visible = false
    '
    'TdateLink
    '
    Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.TdateLink.BackColor = System.Drawing.Color.Transparent
    Me.TdateLink.DateTextBox = Me.TransDateTextBox
    Me.TdateLink.LinkLabel = Me.TransDate
    Me.TdateLink.Location = New System.Drawing.Point(327, 63)
    Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.TdateLink.Name = "TdateLink"
    Me.TdateLink.Size = New System.Drawing.Size(22, 22)
    Me.TdateLink.TabIndex = 30
    Me.TdateLink.TabStop = false
    '
    'DueDateLink
    '
    Me.DueDateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.DueDateLink.BackColor = System.Drawing.Color.Transparent
    Me.DueDateLink.DateTextBox = Me.DueDateTextBox
    Me.DueDateLink.LinkLabel = Me.DueDate
    Me.DueDateLink.Location = New System.Drawing.Point(840, 63)
    Me.DueDateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.DueDateLink.Name = "DueDateLink"
    Me.DueDateLink.Size = New System.Drawing.Size(22, 22)
    Me.DueDateLink.TabIndex = 31
    Me.DueDateLink.TabStop = false
    '
    'DebitCreditTextBox
    '
    Me.DebitCreditTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
    Me.DebitCreditTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "D_C", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DebitCreditTextBox.Location = New System.Drawing.Point(184, 301)
    Me.DebitCreditTextBox.MaxLength = 1
    Me.DebitCreditTextBox.Name = "DebitCreditTextBox"
    Me.DebitCreditTextBox.Size = New System.Drawing.Size(42, 22)
    Me.DebitCreditTextBox.TabIndex = 17
    '
    'AccntNameKLabel
    '
    Me.AccntNameKLabel.Cursor = Gizmox.WebGUI.Forms.Cursors.No
    Me.AccntNameKLabel.Location = New System.Drawing.Point(356, 151)
    Me.AccntNameKLabel.Name = "AccntNameKLabel"
    Me.AccntNameKLabel.Size = New System.Drawing.Size(167, 32)
    Me.AccntNameKLabel.TabIndex = 33
    Me.AccntNameKLabel.Text = "..."
    '
    'WP
    '
    Me.WP.Controls.Add(Me.JNavigator)
    Me.WP.Controls.Add(Me.readonly1)
    Me.WP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.WP.Location = New System.Drawing.Point(0, 0)
    Me.WP.Name = "WP"
    Me.WP.Size = New System.Drawing.Size(912, 611)
    Me.WP.TabIndex = 1
    '
    'JNavigator
    '
    Me.JNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
    Me.JNavigator.Controls.Add(Me.navBasic)
    Me.JNavigator.Controls.Add(Me.navExtendedInfo)
    Me.JNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.JNavigator.Location = New System.Drawing.Point(0, 104)
    Me.JNavigator.Name = "JNavigator"
    Me.JNavigator.SelectedIndex = 0
    Me.JNavigator.Size = New System.Drawing.Size(912, 507)
    Me.JNavigator.TabIndex = 1
    Me.JNavigator.Text = "KryptonNavigator1"
    '
    'navBasic
    '
    Me.navBasic.AutoScroll = true
    Me.navBasic.Controls.Add(Me.AssetNameKLabel)
    Me.navBasic.Controls.Add(Me.Treference)
    Me.navBasic.Controls.Add(Me.AssetSub)
    Me.navBasic.Controls.Add(Me.ReportRateLabel)
    Me.navBasic.Controls.Add(Me.AssetInd)
    Me.navBasic.Controls.Add(Me.ReportRateTextBox)
    Me.navBasic.Controls.Add(Me.AccntNameKLabel)
    Me.navBasic.Controls.Add(Me.ExtDate0Label)
    Me.navBasic.Controls.Add(Me.AssetCode)
    Me.navBasic.Controls.Add(Me.ExtDate0TextBox)
    Me.navBasic.Controls.Add(Me.TdateLink)
    Me.navBasic.Controls.Add(Me.ExtDesc0Label)
    Me.navBasic.Controls.Add(Me.QueryLink1)
    Me.navBasic.Controls.Add(Me.ExtDesc0TextBox)
    Me.navBasic.Controls.Add(Me.AnalT0)
    Me.navBasic.Controls.Add(Me.MemoAmtLabel)
    Me.navBasic.Controls.Add(Me.AnalT1)
    Me.navBasic.Controls.Add(Me.MemoAmtTextBox)
    Me.navBasic.Controls.Add(Me.AnalT2)
    Me.navBasic.Controls.Add(Me.ReportAmtLabel)
    Me.navBasic.Controls.Add(Me.AnalT3)
    Me.navBasic.Controls.Add(Me.ReportAmtTextBox)
    Me.navBasic.Controls.Add(Me.AnalT4)
    Me.navBasic.Controls.Add(Me.AccntCode)
    Me.navBasic.Controls.Add(Me.OtherAmt)
    Me.navBasic.Controls.Add(Me.ConvCode)
    Me.navBasic.Controls.Add(Me.T5Link)
    Me.navBasic.Controls.Add(Me.Amount)
    Me.navBasic.Controls.Add(Me.T6Link)
    Me.navBasic.Controls.Add(Me.AmountTextBox)
    Me.navBasic.Controls.Add(Me.AnalT9TextBox)
    Me.navBasic.Controls.Add(Me.T4Link)
    Me.navBasic.Controls.Add(Me.T7Link)
    Me.navBasic.Controls.Add(Me.OtherAmtTextBox)
    Me.navBasic.Controls.Add(Me.T3Link)
    Me.navBasic.Controls.Add(Me.T8Link)
    Me.navBasic.Controls.Add(Me.ConvCodeTextBox)
    Me.navBasic.Controls.Add(Me.AnalT8TextBox)
    Me.navBasic.Controls.Add(Me.T2Link)
    Me.navBasic.Controls.Add(Me.T9Link)
    Me.navBasic.Controls.Add(Me.AssetSubTextBox)
    Me.navBasic.Controls.Add(Me.AnalT7TextBox)
    Me.navBasic.Controls.Add(Me.T1Link)
    Me.navBasic.Controls.Add(Me.AnalT6TextBox)
    Me.navBasic.Controls.Add(Me.T0Link)
    Me.navBasic.Controls.Add(Me.AnalT5TextBox)
    Me.navBasic.Controls.Add(Me.AnalT0TextBox)
    Me.navBasic.Controls.Add(Me.CNLink)
    Me.navBasic.Controls.Add(Me.ConvRateTextBox)
    Me.navBasic.Controls.Add(Me.ARLink)
    Me.navBasic.Controls.Add(Me.TreferenceTextBox)
    Me.navBasic.Controls.Add(Me.AssetCodeTextBox)
    Me.navBasic.Controls.Add(Me.JrnalLineTextBox)
    Me.navBasic.Controls.Add(Me.CALink)
    Me.navBasic.Controls.Add(Me.DueDateTextBox)
    Me.navBasic.Controls.Add(Me.AnalT1TextBox)
    Me.navBasic.Controls.Add(Me.Period)
    Me.navBasic.Controls.Add(Me.AccntCodeTextBox)
    Me.navBasic.Controls.Add(Me.AnalT5)
    Me.navBasic.Controls.Add(Me.AnalT2TextBox)
    Me.navBasic.Controls.Add(Me.AnalT6)
    Me.navBasic.Controls.Add(Me.DebitCreditTextBox)
    Me.navBasic.Controls.Add(Me.AssetIndTextBox)
    Me.navBasic.Controls.Add(Me.TransDateTextBox)
    Me.navBasic.Controls.Add(Me.AnalT7)
    Me.navBasic.Controls.Add(Me.AnalT3TextBox)
    Me.navBasic.Controls.Add(Me.AnalT4TextBox)
    Me.navBasic.Controls.Add(Me.D_C)
    Me.navBasic.Controls.Add(Me.AnalT8)
    Me.navBasic.Controls.Add(Me.Descriptn)
    Me.navBasic.Controls.Add(Me.DueDate)
    Me.navBasic.Controls.Add(Me.TransDate)
    Me.navBasic.Controls.Add(Me.AnalT9)
    Me.navBasic.Controls.Add(Me.PeriodTextBox)
    Me.navBasic.Controls.Add(Me.DescriptnTextBox)
    Me.navBasic.Controls.Add(Me.KryptonLabel1)
    Me.navBasic.Controls.Add(Me.JrnalLine)
    Me.navBasic.Controls.Add(Me.KryptonLabel6)
    Me.navBasic.Controls.Add(Me.CalendarLink1)
    Me.navBasic.Controls.Add(Me.KryptonLabel3)
    Me.navBasic.Controls.Add(Me.DueDateLink)
    Me.navBasic.Controls.Add(Me.KryptonLabel7)
    Me.navBasic.Controls.Add(Me.ConvRate)
    Me.navBasic.Controls.Add(Me.KryptonLabel2)
    Me.navBasic.Controls.Add(Me.KryptonLabel10)
    Me.navBasic.Controls.Add(Me.KryptonLabel8)
    Me.navBasic.Controls.Add(Me.KryptonLabel5)
    Me.navBasic.Controls.Add(Me.KryptonLabel4)
    Me.navBasic.Controls.Add(Me.KryptonLabel9)
    Me.navBasic.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.navBasic.Location = New System.Drawing.Point(0, 0)
    Me.navBasic.MinimumSize = New System.Drawing.Size(50, 50)
    Me.navBasic.Name = "navBasic"
    Me.navBasic.Size = New System.Drawing.Size(904, 481)
    Me.navBasic.TabIndex = 0
    Me.navBasic.Tag = """"""
    Me.navBasic.Text = "Journal line"
    '
    'AssetNameKLabel
    '
    Me.AssetNameKLabel.Location = New System.Drawing.Point(871, 155)
    Me.AssetNameKLabel.Name = "AssetNameKLabel"
    Me.AssetNameKLabel.Size = New System.Drawing.Size(15, 19)
    Me.AssetNameKLabel.TabIndex = 34
    Me.AssetNameKLabel.Text = "_"
    '
    'ReportRateTextBox
    '
    Me.ReportRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ReportRate", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ReportRateTextBox.Location = New System.Drawing.Point(605, 242)
    Me.ReportRateTextBox.Name = "ReportRateTextBox"
    Me.ReportRateTextBox.Size = New System.Drawing.Size(235, 22)
    Me.ReportRateTextBox.TabIndex = 18
    Me.ReportRateTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'AssetCode
    '
    Me.AssetCode.AutoSize = true
    Me.AssetCode.ClientMode = false
    Me.AssetCode.LinkColor = System.Drawing.Color.Blue
    Me.AssetCode.Location = New System.Drawing.Point(533, 155)
    Me.AssetCode.Name = "AssetCode"
    Me.AssetCode.Size = New System.Drawing.Size(66, 19)
    Me.AssetCode.TabIndex = 36
    Me.AssetCode.TabStop = true
    Me.AssetCode.Text = "Asset Code"
    '
    'ExtDate0TextBox
    '
    Me.ExtDate0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDate0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate0TextBox.Location = New System.Drawing.Point(728, 33)
    Me.ExtDate0TextBox.Name = "ExtDate0TextBox"
    Me.ExtDate0TextBox.Size = New System.Drawing.Size(112, 22)
    Me.ExtDate0TextBox.TabIndex = 5
    Me.ExtDate0TextBox.Tag = ""
    '
    'QueryLink1
    '
    Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
    Me.QueryLink1.DescriptionLabel = Nothing
    Me.QueryLink1.LinkLabel = Nothing
    Me.QueryLink1.LinkSourceCode = "Period"
    Me.QueryLink1.LinkTextBox = Me.PeriodTextBox
    Me.QueryLink1.Location = New System.Drawing.Point(330, 34)
    Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.QueryLink1.Name = "QueryLink1"
    Me.QueryLink1.Prompt = "Select Period"
    Me.QueryLink1.Size = New System.Drawing.Size(22, 19)
    Me.QueryLink1.TabIndex = 27
    Me.QueryLink1.TabStop = false
    '
    'ExtDesc0TextBox
    '
    Me.ExtDesc0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDesc0", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc0TextBox.Location = New System.Drawing.Point(184, 119)
    Me.ExtDesc0TextBox.Name = "ExtDesc0TextBox"
    Me.ExtDesc0TextBox.Size = New System.Drawing.Size(656, 22)
    Me.ExtDesc0TextBox.TabIndex = 8
    '
    'MemoAmtTextBox
    '
    Me.MemoAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "MemoAmt", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.MemoAmtTextBox.Location = New System.Drawing.Point(605, 301)
    Me.MemoAmtTextBox.Name = "MemoAmtTextBox"
    Me.MemoAmtTextBox.Size = New System.Drawing.Size(235, 22)
    Me.MemoAmtTextBox.TabIndex = 20
    Me.MemoAmtTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'ReportAmtTextBox
    '
    Me.ReportAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ReportAmt", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ReportAmtTextBox.Location = New System.Drawing.Point(605, 271)
    Me.ReportAmtTextBox.Name = "ReportAmtTextBox"
    Me.ReportAmtTextBox.Size = New System.Drawing.Size(235, 22)
    Me.ReportAmtTextBox.TabIndex = 19
    Me.ReportAmtTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'AccntCode
    '
    Me.AccntCode.AutoSize = true
    Me.AccntCode.ClientMode = false
    Me.AccntCode.LinkColor = System.Drawing.Color.Blue
    Me.AccntCode.Location = New System.Drawing.Point(17, 155)
    Me.AccntCode.Name = "AccntCode"
    Me.AccntCode.Size = New System.Drawing.Size(81, 19)
    Me.AccntCode.TabIndex = 36
    Me.AccntCode.TabStop = true
    Me.AccntCode.Text = "Account Code"
    '
    'T5Link
    '
    Me.T5Link.AutoSize = true
    Me.T5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T5Link.BackColor = System.Drawing.Color.Transparent
    Me.T5Link.DescriptionLabel = Me.KryptonLabel6
    Me.T5Link.LinkLabel = Me.AnalT5
    Me.T5Link.LinkSourceCode = "T5"
    Me.T5Link.LinkTextBox = Me.AnalT5TextBox
    Me.T5Link.Location = New System.Drawing.Point(817, 329)
    Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T5Link.Name = "T5Link"
    Me.T5Link.Prompt = "Select Analysis Code"
    Me.T5Link.Size = New System.Drawing.Size(24, 26)
    Me.T5Link.TabIndex = 28
    Me.T5Link.TabStop = false
    Me.T5Link.Visible = false
    '
    'KryptonLabel6
    '
    Me.KryptonLabel6.AutoSize = true
    Me.KryptonLabel6.Location = New System.Drawing.Point(846, 332)
    Me.KryptonLabel6.Name = "KryptonLabel6"
    Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel6.TabIndex = 34
    Me.KryptonLabel6.Text = "..."
    Me.KryptonLabel6.Visible = false
    '
    'T6Link
    '
    Me.T6Link.AutoSize = true
    Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T6Link.BackColor = System.Drawing.Color.Transparent
    Me.T6Link.DescriptionLabel = Me.KryptonLabel7
    Me.T6Link.LinkLabel = Me.AnalT6
    Me.T6Link.LinkSourceCode = "T6"
    Me.T6Link.LinkTextBox = Me.AnalT6TextBox
    Me.T6Link.Location = New System.Drawing.Point(817, 358)
    Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T6Link.Name = "T6Link"
    Me.T6Link.Prompt = "Select Analysis Code"
    Me.T6Link.Size = New System.Drawing.Size(27, 23)
    Me.T6Link.TabIndex = 28
    Me.T6Link.TabStop = false
    Me.T6Link.Visible = false
    '
    'KryptonLabel7
    '
    Me.KryptonLabel7.AutoSize = true
    Me.KryptonLabel7.Location = New System.Drawing.Point(846, 362)
    Me.KryptonLabel7.Name = "KryptonLabel7"
    Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel7.TabIndex = 34
    Me.KryptonLabel7.Text = "..."
    Me.KryptonLabel7.Visible = false
    '
    'T4Link
    '
    Me.T4Link.AutoSize = true
    Me.T4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T4Link.BackColor = System.Drawing.Color.Transparent
    Me.T4Link.DescriptionLabel = Me.KryptonLabel5
    Me.T4Link.LinkLabel = Me.AnalT4
    Me.T4Link.LinkSourceCode = "T4"
    Me.T4Link.LinkTextBox = Me.AnalT4TextBox
    Me.T4Link.Location = New System.Drawing.Point(305, 445)
    Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T4Link.Name = "T4Link"
    Me.T4Link.Prompt = "Select Analysis Code"
    Me.T4Link.Size = New System.Drawing.Size(21, 26)
    Me.T4Link.TabIndex = 28
    Me.T4Link.TabStop = false
    Me.T4Link.Visible = false
    '
    'KryptonLabel5
    '
    Me.KryptonLabel5.AutoSize = true
    Me.KryptonLabel5.Location = New System.Drawing.Point(333, 448)
    Me.KryptonLabel5.Name = "KryptonLabel5"
    Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel5.TabIndex = 34
    Me.KryptonLabel5.Text = "..."
    Me.KryptonLabel5.Visible = false
    '
    'T7Link
    '
    Me.T7Link.AutoSize = true
    Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T7Link.BackColor = System.Drawing.Color.Transparent
    Me.T7Link.DescriptionLabel = Me.KryptonLabel8
    Me.T7Link.LinkLabel = Me.AnalT7
    Me.T7Link.LinkSourceCode = "T7"
    Me.T7Link.LinkTextBox = Me.AnalT7TextBox
    Me.T7Link.Location = New System.Drawing.Point(817, 387)
    Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T7Link.Name = "T7Link"
    Me.T7Link.Prompt = "Select Analysis Code"
    Me.T7Link.Size = New System.Drawing.Size(22, 26)
    Me.T7Link.TabIndex = 28
    Me.T7Link.TabStop = false
    Me.T7Link.Visible = false
    '
    'KryptonLabel8
    '
    Me.KryptonLabel8.AutoSize = true
    Me.KryptonLabel8.Location = New System.Drawing.Point(846, 390)
    Me.KryptonLabel8.Name = "KryptonLabel8"
    Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel8.TabIndex = 34
    Me.KryptonLabel8.Text = "..."
    Me.KryptonLabel8.Visible = false
    '
    'T3Link
    '
    Me.T3Link.AutoSize = true
    Me.T3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T3Link.BackColor = System.Drawing.Color.Transparent
    Me.T3Link.DescriptionLabel = Me.KryptonLabel4
    Me.T3Link.LinkLabel = Me.AnalT3
    Me.T3Link.LinkSourceCode = "T3"
    Me.T3Link.LinkTextBox = Me.AnalT3TextBox
    Me.T3Link.Location = New System.Drawing.Point(305, 416)
    Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T3Link.Name = "T3Link"
    Me.T3Link.Prompt = "Select Analysis Code"
    Me.T3Link.Size = New System.Drawing.Size(22, 23)
    Me.T3Link.TabIndex = 28
    Me.T3Link.TabStop = false
    Me.T3Link.Visible = false
    '
    'KryptonLabel4
    '
    Me.KryptonLabel4.AutoSize = true
    Me.KryptonLabel4.Location = New System.Drawing.Point(333, 420)
    Me.KryptonLabel4.Name = "KryptonLabel4"
    Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel4.TabIndex = 34
    Me.KryptonLabel4.Text = "..."
    Me.KryptonLabel4.Visible = false
    '
    'T8Link
    '
    Me.T8Link.AutoSize = true
    Me.T8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T8Link.BackColor = System.Drawing.Color.Transparent
    Me.T8Link.DescriptionLabel = Me.KryptonLabel9
    Me.T8Link.LinkLabel = Me.AnalT8
    Me.T8Link.LinkSourceCode = "T8"
    Me.T8Link.LinkTextBox = Me.AnalT8TextBox
    Me.T8Link.Location = New System.Drawing.Point(817, 416)
    Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T8Link.Name = "T8Link"
    Me.T8Link.Prompt = "Select Analysis Code"
    Me.T8Link.Size = New System.Drawing.Size(27, 23)
    Me.T8Link.TabIndex = 28
    Me.T8Link.TabStop = false
    Me.T8Link.Visible = false
    '
    'KryptonLabel9
    '
    Me.KryptonLabel9.AutoSize = true
    Me.KryptonLabel9.Location = New System.Drawing.Point(846, 420)
    Me.KryptonLabel9.Name = "KryptonLabel9"
    Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel9.TabIndex = 34
    Me.KryptonLabel9.Text = "..."
    Me.KryptonLabel9.Visible = false
    '
    'T2Link
    '
    Me.T2Link.AutoSize = true
    Me.T2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T2Link.BackColor = System.Drawing.Color.Transparent
    Me.T2Link.DescriptionLabel = Me.KryptonLabel3
    Me.T2Link.LinkLabel = Me.AnalT2
    Me.T2Link.LinkSourceCode = "T2"
    Me.T2Link.LinkTextBox = Me.AnalT2TextBox
    Me.T2Link.Location = New System.Drawing.Point(305, 387)
    Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T2Link.Name = "T2Link"
    Me.T2Link.Prompt = "Select Analysis Code"
    Me.T2Link.Size = New System.Drawing.Size(22, 26)
    Me.T2Link.TabIndex = 28
    Me.T2Link.TabStop = false
    Me.T2Link.Visible = false
    '
    'KryptonLabel3
    '
    Me.KryptonLabel3.AutoSize = true
    Me.KryptonLabel3.Location = New System.Drawing.Point(333, 390)
    Me.KryptonLabel3.Name = "KryptonLabel3"
    Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel3.TabIndex = 34
    Me.KryptonLabel3.Text = "..."
    Me.KryptonLabel3.Visible = false
    '
    'T9Link
    '
    Me.T9Link.AutoSize = true
    Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T9Link.BackColor = System.Drawing.Color.Transparent
    Me.T9Link.DescriptionLabel = Me.KryptonLabel10
    Me.T9Link.LinkLabel = Me.AnalT9
    Me.T9Link.LinkSourceCode = "T9"
    Me.T9Link.LinkTextBox = Me.AnalT9TextBox
    Me.T9Link.Location = New System.Drawing.Point(817, 445)
    Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T9Link.Name = "T9Link"
    Me.T9Link.Prompt = "Select Analysis Code"
    Me.T9Link.Size = New System.Drawing.Size(22, 26)
    Me.T9Link.TabIndex = 28
    Me.T9Link.TabStop = false
    Me.T9Link.Visible = false
    '
    'KryptonLabel10
    '
    Me.KryptonLabel10.AutoSize = true
    Me.KryptonLabel10.Location = New System.Drawing.Point(846, 448)
    Me.KryptonLabel10.Name = "KryptonLabel10"
    Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel10.TabIndex = 34
    Me.KryptonLabel10.Text = "..."
    Me.KryptonLabel10.Visible = false
    '
    'T1Link
    '
    Me.T1Link.AutoSize = true
    Me.T1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T1Link.BackColor = System.Drawing.Color.Transparent
    Me.T1Link.DescriptionLabel = Me.KryptonLabel2
    Me.T1Link.LinkLabel = Me.AnalT1
    Me.T1Link.LinkSourceCode = "T1"
    Me.T1Link.LinkTextBox = Me.AnalT1TextBox
    Me.T1Link.Location = New System.Drawing.Point(305, 358)
    Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T1Link.Name = "T1Link"
    Me.T1Link.Prompt = "Select Analysis Code"
    Me.T1Link.Size = New System.Drawing.Size(22, 23)
    Me.T1Link.TabIndex = 28
    Me.T1Link.TabStop = false
    Me.T1Link.Visible = false
    '
    'KryptonLabel2
    '
    Me.KryptonLabel2.AutoSize = true
    Me.KryptonLabel2.Location = New System.Drawing.Point(333, 362)
    Me.KryptonLabel2.Name = "KryptonLabel2"
    Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel2.TabIndex = 34
    Me.KryptonLabel2.Text = "..."
    Me.KryptonLabel2.Visible = false
    '
    'T0Link
    '
    Me.T0Link.AutoSize = true
    Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.T0Link.BackColor = System.Drawing.Color.Transparent
    Me.T0Link.DescriptionLabel = Me.KryptonLabel1
    Me.T0Link.LinkLabel = Me.AnalT0
    Me.T0Link.LinkSourceCode = "T0"
    Me.T0Link.LinkTextBox = Me.AnalT0TextBox
    Me.T0Link.Location = New System.Drawing.Point(305, 329)
    Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.T0Link.Name = "T0Link"
    Me.T0Link.Prompt = "Select Analysis Code"
    Me.T0Link.Size = New System.Drawing.Size(22, 26)
    Me.T0Link.TabIndex = 28
    Me.T0Link.TabStop = false
    Me.T0Link.Visible = false
    '
    'KryptonLabel1
    '
    Me.KryptonLabel1.AutoSize = true
    Me.KryptonLabel1.Location = New System.Drawing.Point(333, 332)
    Me.KryptonLabel1.Name = "KryptonLabel1"
    Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
    Me.KryptonLabel1.TabIndex = 34
    Me.KryptonLabel1.Text = "..."
    Me.KryptonLabel1.Visible = false
    '
    'CNLink
    '
    Me.CNLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CNLink.BackColor = System.Drawing.Color.Transparent
    Me.CNLink.DescriptionLabel = Nothing
    Me.CNLink.LinkLabel = Me.ConvCode
    Me.CNLink.LinkSourceCode = "CN"
    Me.CNLink.LinkTextBox = Me.ConvCodeTextBox
    Me.CNLink.Location = New System.Drawing.Point(329, 185)
    Me.CNLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CNLink.Name = "CNLink"
    Me.CNLink.Prompt = "Select Conversion Code"
    Me.CNLink.Size = New System.Drawing.Size(22, 20)
    Me.CNLink.TabIndex = 27
    Me.CNLink.TabStop = false
    '
    'ARLink
    '
    Me.ARLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.ARLink.BackColor = System.Drawing.Color.Transparent
    Me.ARLink.DescriptionLabel = Nothing
    Me.ARLink.LinkLabel = Me.AssetCode
    Me.ARLink.LinkSourceCode = "AR"
    Me.ARLink.LinkTextBox = Me.AssetCodeTextBox
    Me.ARLink.Location = New System.Drawing.Point(846, 155)
    Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.ARLink.Name = "ARLink"
    Me.ARLink.Prompt = "Select Asset Code"
    Me.ARLink.Size = New System.Drawing.Size(21, 28)
    Me.ARLink.TabIndex = 27
    Me.ARLink.TabStop = false
    Me.ARLink.Visible = false
    '
    'CALink
    '
    Me.CALink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CALink.BackColor = System.Drawing.Color.Transparent
    Me.CALink.DescriptionLabel = Me.AccntNameKLabel
    Me.CALink.LinkLabel = Me.AccntCode
    Me.CALink.LinkSourceCode = "CA"
    Me.CALink.LinkTextBox = Me.AccntCodeTextBox
    Me.CALink.Location = New System.Drawing.Point(333, 155)
    Me.CALink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CALink.Name = "CALink"
    Me.CALink.Prompt = "Select Account Code"
    Me.CALink.Size = New System.Drawing.Size(22, 19)
    Me.CALink.TabIndex = 27
    Me.CALink.TabStop = false
    '
    'CalendarLink1
    '
    Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink1.DateTextBox = Me.ExtDate0TextBox
    Me.CalendarLink1.LinkLabel = Nothing
    Me.CalendarLink1.Location = New System.Drawing.Point(840, 33)
    Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink1.Name = "CalendarLink1"
    Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink1.TabIndex = 31
    Me.CalendarLink1.TabStop = false
    '
    'navExtendedInfo
    '
    Me.navExtendedInfo.Controls.Add(Me.DocNumber4Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber3Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber2Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber1Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate4Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate3Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate2Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate1Label)
    Me.navExtendedInfo.Controls.Add(Me.CalendarLink3)
    Me.navExtendedInfo.Controls.Add(Me.CalendarLink2)
    Me.navExtendedInfo.Controls.Add(Me.CalendarLink4)
    Me.navExtendedInfo.Controls.Add(Me.CalendarLink5)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber4KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref4Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref4KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber3KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref3Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref3KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber2KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref2Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref2KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumber1KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref1Label)
    Me.navExtendedInfo.Controls.Add(Me.DocNumPref1KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.VchrNumLabel)
    Me.navExtendedInfo.Controls.Add(Me.VchrNumKryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc4Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc4KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc3Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc3KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc2Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc2KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc1Label)
    Me.navExtendedInfo.Controls.Add(Me.ExtDesc1KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate4KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate3KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate2KryptonTextBox)
    Me.navExtendedInfo.Controls.Add(Me.ExtDate1KryptonTextBox)
    Me.navExtendedInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.navExtendedInfo.Location = New System.Drawing.Point(0, 0)
    Me.navExtendedInfo.MinimumSize = New System.Drawing.Size(50, 50)
    Me.navExtendedInfo.Name = "navExtendedInfo"
    Me.navExtendedInfo.Size = New System.Drawing.Size(904, 481)
    Me.navExtendedInfo.TabIndex = 1
    Me.navExtendedInfo.Text = "Extended Info"
    '
    'DocNumber4Label
    '
    Me.DocNumber4Label.Location = New System.Drawing.Point(470, 216)
    Me.DocNumber4Label.Name = "DocNumber4Label"
    Me.DocNumber4Label.Size = New System.Drawing.Size(83, 19)
    Me.DocNumber4Label.TabIndex = 96
    Me.DocNumber4Label.Text = "Doc Number4:"
    '
    'DocNumber3Label
    '
    Me.DocNumber3Label.Location = New System.Drawing.Point(470, 188)
    Me.DocNumber3Label.Name = "DocNumber3Label"
    Me.DocNumber3Label.Size = New System.Drawing.Size(83, 19)
    Me.DocNumber3Label.TabIndex = 95
    Me.DocNumber3Label.Text = "Doc Number3:"
    '
    'DocNumber2Label
    '
    Me.DocNumber2Label.Location = New System.Drawing.Point(22, 216)
    Me.DocNumber2Label.Name = "DocNumber2Label"
    Me.DocNumber2Label.Size = New System.Drawing.Size(83, 19)
    Me.DocNumber2Label.TabIndex = 94
    Me.DocNumber2Label.Text = "Doc Number2:"
    '
    'DocNumber1Label
    '
    Me.DocNumber1Label.Location = New System.Drawing.Point(22, 188)
    Me.DocNumber1Label.Name = "DocNumber1Label"
    Me.DocNumber1Label.Size = New System.Drawing.Size(83, 19)
    Me.DocNumber1Label.TabIndex = 93
    Me.DocNumber1Label.Text = "Doc Number1:"
    '
    'ExtDate4Label
    '
    Me.ExtDate4Label.Location = New System.Drawing.Point(470, 142)
    Me.ExtDate4Label.Name = "ExtDate4Label"
    Me.ExtDate4Label.Size = New System.Drawing.Size(60, 19)
    Me.ExtDate4Label.TabIndex = 92
    Me.ExtDate4Label.Text = "Ext Date4:"
    '
    'ExtDate3Label
    '
    Me.ExtDate3Label.Location = New System.Drawing.Point(470, 114)
    Me.ExtDate3Label.Name = "ExtDate3Label"
    Me.ExtDate3Label.Size = New System.Drawing.Size(60, 19)
    Me.ExtDate3Label.TabIndex = 91
    Me.ExtDate3Label.Text = "Ext Date3:"
    '
    'ExtDate2Label
    '
    Me.ExtDate2Label.Location = New System.Drawing.Point(470, 86)
    Me.ExtDate2Label.Name = "ExtDate2Label"
    Me.ExtDate2Label.Size = New System.Drawing.Size(60, 19)
    Me.ExtDate2Label.TabIndex = 90
    Me.ExtDate2Label.Text = "Ext Date2:"
    '
    'ExtDate1Label
    '
    Me.ExtDate1Label.Location = New System.Drawing.Point(470, 58)
    Me.ExtDate1Label.Name = "ExtDate1Label"
    Me.ExtDate1Label.Size = New System.Drawing.Size(60, 19)
    Me.ExtDate1Label.TabIndex = 89
    Me.ExtDate1Label.Text = "Ext Date1:"
    '
    'CalendarLink3
    '
    Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink3.DateTextBox = Me.ExtDate4KryptonTextBox
    Me.CalendarLink3.LinkLabel = Nothing
    Me.CalendarLink3.Location = New System.Drawing.Point(763, 142)
    Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink3.Name = "CalendarLink3"
    Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink3.TabIndex = 86
    Me.CalendarLink3.TabStop = false
    '
    'ExtDate4KryptonTextBox
    '
    Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDate4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(663, 142)
    Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
    Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.ExtDate4KryptonTextBox.TabIndex = 8
    Me.ExtDate4KryptonTextBox.Tag = ""
    '
    'CalendarLink2
    '
    Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink2.DateTextBox = Me.ExtDate3KryptonTextBox
    Me.CalendarLink2.LinkLabel = Nothing
    Me.CalendarLink2.Location = New System.Drawing.Point(763, 114)
    Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink2.Name = "CalendarLink2"
    Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink2.TabIndex = 85
    Me.CalendarLink2.TabStop = false
    '
    'ExtDate3KryptonTextBox
    '
    Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDate3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(663, 114)
    Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
    Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.ExtDate3KryptonTextBox.TabIndex = 6
    Me.ExtDate3KryptonTextBox.Tag = ""
    '
    'CalendarLink4
    '
    Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink4.DateTextBox = Me.ExtDate2KryptonTextBox
    Me.CalendarLink4.LinkLabel = Nothing
    Me.CalendarLink4.Location = New System.Drawing.Point(763, 86)
    Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink4.Name = "CalendarLink4"
    Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink4.TabIndex = 88
    Me.CalendarLink4.TabStop = false
    '
    'ExtDate2KryptonTextBox
    '
    Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDate2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(663, 86)
    Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
    Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.ExtDate2KryptonTextBox.TabIndex = 4
    Me.ExtDate2KryptonTextBox.Tag = ""
    '
    'CalendarLink5
    '
    Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
    Me.CalendarLink5.DateTextBox = Me.ExtDate1KryptonTextBox
    Me.CalendarLink5.LinkLabel = Nothing
    Me.CalendarLink5.Location = New System.Drawing.Point(763, 58)
    Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
    Me.CalendarLink5.Name = "CalendarLink5"
    Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
    Me.CalendarLink5.TabIndex = 87
    Me.CalendarLink5.TabStop = false
    '
    'ExtDate1KryptonTextBox
    '
    Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDate1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(663, 58)
    Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
    Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.ExtDate1KryptonTextBox.TabIndex = 2
    Me.ExtDate1KryptonTextBox.Tag = ""
    '
    'DocNumber4KryptonTextBox
    '
    Me.DocNumber4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumber4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumber4KryptonTextBox.Location = New System.Drawing.Point(663, 216)
    Me.DocNumber4KryptonTextBox.Name = "DocNumber4KryptonTextBox"
    Me.DocNumber4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.DocNumber4KryptonTextBox.TabIndex = 12
    '
    'DocNumPref4Label
    '
    Me.DocNumPref4Label.Location = New System.Drawing.Point(19, 142)
    Me.DocNumPref4Label.Name = "DocNumPref4Label"
    Me.DocNumPref4Label.Size = New System.Drawing.Size(89, 19)
    Me.DocNumPref4Label.TabIndex = 84
    Me.DocNumPref4Label.Text = "Doc Num Pref4:"
    '
    'DocNumPref4KryptonTextBox
    '
    Me.DocNumPref4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumPref4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumPref4KryptonTextBox.Location = New System.Drawing.Point(190, 142)
    Me.DocNumPref4KryptonTextBox.MaxLength = 15
    Me.DocNumPref4KryptonTextBox.Name = "DocNumPref4KryptonTextBox"
    Me.DocNumPref4KryptonTextBox.Size = New System.Drawing.Size(169, 22)
    Me.DocNumPref4KryptonTextBox.TabIndex = 7
    '
    'DocNumber3KryptonTextBox
    '
    Me.DocNumber3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumber3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumber3KryptonTextBox.Location = New System.Drawing.Point(663, 188)
    Me.DocNumber3KryptonTextBox.Name = "DocNumber3KryptonTextBox"
    Me.DocNumber3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
    Me.DocNumber3KryptonTextBox.TabIndex = 10
    '
    'DocNumPref3Label
    '
    Me.DocNumPref3Label.Location = New System.Drawing.Point(19, 114)
    Me.DocNumPref3Label.Name = "DocNumPref3Label"
    Me.DocNumPref3Label.Size = New System.Drawing.Size(89, 19)
    Me.DocNumPref3Label.TabIndex = 83
    Me.DocNumPref3Label.Text = "Doc Num Pref3:"
    '
    'DocNumPref3KryptonTextBox
    '
    Me.DocNumPref3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumPref3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumPref3KryptonTextBox.Location = New System.Drawing.Point(190, 114)
    Me.DocNumPref3KryptonTextBox.MaxLength = 15
    Me.DocNumPref3KryptonTextBox.Name = "DocNumPref3KryptonTextBox"
    Me.DocNumPref3KryptonTextBox.Size = New System.Drawing.Size(169, 22)
    Me.DocNumPref3KryptonTextBox.TabIndex = 5
    '
    'DocNumber2KryptonTextBox
    '
    Me.DocNumber2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumber2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumber2KryptonTextBox.Location = New System.Drawing.Point(190, 216)
    Me.DocNumber2KryptonTextBox.Name = "DocNumber2KryptonTextBox"
    Me.DocNumber2KryptonTextBox.Size = New System.Drawing.Size(111, 22)
    Me.DocNumber2KryptonTextBox.TabIndex = 11
    '
    'DocNumPref2Label
    '
    Me.DocNumPref2Label.Location = New System.Drawing.Point(19, 86)
    Me.DocNumPref2Label.Name = "DocNumPref2Label"
    Me.DocNumPref2Label.Size = New System.Drawing.Size(89, 19)
    Me.DocNumPref2Label.TabIndex = 82
    Me.DocNumPref2Label.Text = "Doc Num Pref2:"
    '
    'DocNumPref2KryptonTextBox
    '
    Me.DocNumPref2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumPref2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumPref2KryptonTextBox.Location = New System.Drawing.Point(190, 86)
    Me.DocNumPref2KryptonTextBox.MaxLength = 15
    Me.DocNumPref2KryptonTextBox.Name = "DocNumPref2KryptonTextBox"
    Me.DocNumPref2KryptonTextBox.Size = New System.Drawing.Size(169, 22)
    Me.DocNumPref2KryptonTextBox.TabIndex = 3
    '
    'DocNumber1KryptonTextBox
    '
    Me.DocNumber1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumber1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumber1KryptonTextBox.Location = New System.Drawing.Point(190, 188)
    Me.DocNumber1KryptonTextBox.Name = "DocNumber1KryptonTextBox"
    Me.DocNumber1KryptonTextBox.Size = New System.Drawing.Size(111, 22)
    Me.DocNumber1KryptonTextBox.TabIndex = 9
    '
    'DocNumPref1Label
    '
    Me.DocNumPref1Label.Location = New System.Drawing.Point(19, 58)
    Me.DocNumPref1Label.Name = "DocNumPref1Label"
    Me.DocNumPref1Label.Size = New System.Drawing.Size(89, 19)
    Me.DocNumPref1Label.TabIndex = 81
    Me.DocNumPref1Label.Text = "Doc Num Pref1:"
    '
    'DocNumPref1KryptonTextBox
    '
    Me.DocNumPref1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "DocNumPref1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.DocNumPref1KryptonTextBox.Location = New System.Drawing.Point(190, 58)
    Me.DocNumPref1KryptonTextBox.MaxLength = 15
    Me.DocNumPref1KryptonTextBox.Name = "DocNumPref1KryptonTextBox"
    Me.DocNumPref1KryptonTextBox.Size = New System.Drawing.Size(169, 22)
    Me.DocNumPref1KryptonTextBox.TabIndex = 1
    '
    'VchrNumLabel
    '
    Me.VchrNumLabel.Location = New System.Drawing.Point(19, 16)
    Me.VchrNumLabel.Name = "VchrNumLabel"
    Me.VchrNumLabel.Size = New System.Drawing.Size(63, 19)
    Me.VchrNumLabel.TabIndex = 80
    Me.VchrNumLabel.Text = "Vchr Num:"
    '
    'VchrNumKryptonTextBox
    '
    Me.VchrNumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "VchrNum", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.VchrNumKryptonTextBox.Location = New System.Drawing.Point(190, 16)
    Me.VchrNumKryptonTextBox.MaxLength = 30
    Me.VchrNumKryptonTextBox.Name = "VchrNumKryptonTextBox"
    Me.VchrNumKryptonTextBox.Size = New System.Drawing.Size(357, 22)
    Me.VchrNumKryptonTextBox.TabIndex = 0
    '
    'ExtDesc4Label
    '
    Me.ExtDesc4Label.Location = New System.Drawing.Point(19, 346)
    Me.ExtDesc4Label.Name = "ExtDesc4Label"
    Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
    Me.ExtDesc4Label.TabIndex = 79
    Me.ExtDesc4Label.Text = "Ext Desc4:"
    '
    'ExtDesc4KryptonTextBox
    '
    Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDesc4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(190, 346)
    Me.ExtDesc4KryptonTextBox.MaxLength = 50
    Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
    Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(573, 22)
    Me.ExtDesc4KryptonTextBox.TabIndex = 16
    '
    'ExtDesc3Label
    '
    Me.ExtDesc3Label.Location = New System.Drawing.Point(19, 318)
    Me.ExtDesc3Label.Name = "ExtDesc3Label"
    Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
    Me.ExtDesc3Label.TabIndex = 78
    Me.ExtDesc3Label.Text = "Ext Desc3:"
    '
    'ExtDesc3KryptonTextBox
    '
    Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDesc3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(190, 318)
    Me.ExtDesc3KryptonTextBox.MaxLength = 50
    Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
    Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(573, 22)
    Me.ExtDesc3KryptonTextBox.TabIndex = 15
    '
    'ExtDesc2Label
    '
    Me.ExtDesc2Label.Location = New System.Drawing.Point(19, 290)
    Me.ExtDesc2Label.Name = "ExtDesc2Label"
    Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
    Me.ExtDesc2Label.TabIndex = 77
    Me.ExtDesc2Label.Text = "Ext Desc2:"
    '
    'ExtDesc2KryptonTextBox
    '
    Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDesc2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(190, 290)
    Me.ExtDesc2KryptonTextBox.MaxLength = 50
    Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
    Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(573, 22)
    Me.ExtDesc2KryptonTextBox.TabIndex = 14
    '
    'ExtDesc1Label
    '
    Me.ExtDesc1Label.Location = New System.Drawing.Point(19, 262)
    Me.ExtDesc1Label.Name = "ExtDesc1Label"
    Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
    Me.ExtDesc1Label.TabIndex = 76
    Me.ExtDesc1Label.Text = "Ext Desc1:"
    '
    'ExtDesc1KryptonTextBox
    '
    Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "ExtDesc1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(190, 262)
    Me.ExtDesc1KryptonTextBox.MaxLength = 50
    Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
    Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(573, 22)
    Me.ExtDesc1KryptonTextBox.TabIndex = 13
    '
    'readonly1
    '
    Me.readonly1.Controls.Add(Me.Panel1)
    Me.readonly1.Controls.Add(Me.JrnalType)
    Me.readonly1.Controls.Add(Me.JrnalSrceTextBox)
    Me.readonly1.Controls.Add(Me.JrnalTypeTextBox)
    Me.readonly1.Controls.Add(Me.JrnalSrce)
    Me.readonly1.Controls.Add(Me.lbTarget)
    Me.readonly1.Controls.Add(Me.JrnalTypeLabel)
    Me.readonly1.Controls.Add(Me.lbPostingTarget)
    Me.readonly1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.readonly1.Location = New System.Drawing.Point(0, 0)
    Me.readonly1.Name = "readonly1"
    Me.readonly1.Size = New System.Drawing.Size(912, 104)
    Me.readonly1.TabIndex = 0
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.DebitTextBox)
    Me.Panel1.Controls.Add(Me.OUnBalanceTextBox)
    Me.Panel1.Controls.Add(Me.CreditTextBox)
    Me.Panel1.Controls.Add(Me.ODebitTextBox)
    Me.Panel1.Controls.Add(Me.OCreditTextBox)
    Me.Panel1.Controls.Add(Me.UnBalanceTextBox)
    Me.Panel1.Controls.Add(Me.Debit)
    Me.Panel1.Controls.Add(Me.Credit)
    Me.Panel1.Controls.Add(Me.UnBalance)
    Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel1.Location = New System.Drawing.Point(427, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(485, 104)
    Me.Panel1.TabIndex = 1
    '
    'DebitTextBox
    '
    Me.DebitTextBox.BackColor = System.Drawing.SystemColors.ControlLight
    Me.DebitTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "Debit", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.DebitTextBox.Location = New System.Drawing.Point(147, 7)
    Me.DebitTextBox.MaxLength = 20
    Me.DebitTextBox.Name = "DebitTextBox"
    Me.DebitTextBox.ReadOnly = true
    Me.DebitTextBox.Size = New System.Drawing.Size(159, 25)
    Me.DebitTextBox.TabIndex = 13
    Me.DebitTextBox.TabStop = false
    Me.DebitTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'JBindingSource
    '
    Me.JBindingSource.DataSource = GetType(velvatix.BO.LA.J)
    '
    'OUnBalanceTextBox
    '
    Me.OUnBalanceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "oUnBalance", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.OUnBalanceTextBox.Location = New System.Drawing.Point(312, 68)
    Me.OUnBalanceTextBox.Name = "OUnBalanceTextBox"
    Me.OUnBalanceTextBox.ReadOnly = true
    Me.OUnBalanceTextBox.Size = New System.Drawing.Size(147, 25)
    Me.OUnBalanceTextBox.TabIndex = 0
    Me.OUnBalanceTextBox.TabStop = false
    Me.OUnBalanceTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'CreditTextBox
    '
    Me.CreditTextBox.BackColor = System.Drawing.SystemColors.ControlLight
    Me.CreditTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "Credit", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.CreditTextBox.Location = New System.Drawing.Point(147, 37)
    Me.CreditTextBox.Name = "CreditTextBox"
    Me.CreditTextBox.ReadOnly = true
    Me.CreditTextBox.Size = New System.Drawing.Size(159, 25)
    Me.CreditTextBox.TabIndex = 11
    Me.CreditTextBox.TabStop = false
    Me.CreditTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'ODebitTextBox
    '
    Me.ODebitTextBox.BackColor = System.Drawing.SystemColors.ControlLight
    Me.ODebitTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "oDebit", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.ODebitTextBox.Location = New System.Drawing.Point(312, 7)
    Me.ODebitTextBox.MaxLength = 20
    Me.ODebitTextBox.Name = "ODebitTextBox"
    Me.ODebitTextBox.ReadOnly = true
    Me.ODebitTextBox.Size = New System.Drawing.Size(147, 25)
    Me.ODebitTextBox.TabIndex = 5
    Me.ODebitTextBox.TabStop = false
    Me.ODebitTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'OCreditTextBox
    '
    Me.OCreditTextBox.BackColor = System.Drawing.SystemColors.ControlLight
    Me.OCreditTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "oCredit", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, "-"))
    Me.OCreditTextBox.Location = New System.Drawing.Point(312, 37)
    Me.OCreditTextBox.Name = "OCreditTextBox"
    Me.OCreditTextBox.ReadOnly = true
    Me.OCreditTextBox.Size = New System.Drawing.Size(147, 25)
    Me.OCreditTextBox.TabIndex = 6
    Me.OCreditTextBox.TabStop = false
    Me.OCreditTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'UnBalanceTextBox
    '
    Me.UnBalanceTextBox.BackColor = System.Drawing.SystemColors.ControlLight
    Me.UnBalanceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JBindingSource, "UnBalance", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.UnBalanceTextBox.Location = New System.Drawing.Point(147, 68)
    Me.UnBalanceTextBox.Name = "UnBalanceTextBox"
    Me.UnBalanceTextBox.ReadOnly = true
    Me.UnBalanceTextBox.Size = New System.Drawing.Size(159, 25)
    Me.UnBalanceTextBox.TabIndex = 14
    Me.UnBalanceTextBox.TabStop = false
    Me.UnBalanceTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Debit
    '
    Me.Debit.AutoSize = true
    Me.Debit.Location = New System.Drawing.Point(3, 12)
    Me.Debit.Name = "Debit"
    Me.Debit.Size = New System.Drawing.Size(37, 19)
    Me.Debit.TabIndex = 3
    Me.Debit.Text = "Debit"
    '
    'Credit
    '
    Me.Credit.AutoSize = true
    Me.Credit.Location = New System.Drawing.Point(3, 42)
    Me.Credit.Name = "Credit"
    Me.Credit.Size = New System.Drawing.Size(40, 19)
    Me.Credit.TabIndex = 3
    Me.Credit.Text = "Credit"
    '
    'UnBalance
    '
    Me.UnBalance.AutoSize = true
    Me.UnBalance.Location = New System.Drawing.Point(3, 74)
    Me.UnBalance.Name = "UnBalance"
    Me.UnBalance.Size = New System.Drawing.Size(63, 19)
    Me.UnBalance.TabIndex = 3
    Me.UnBalance.Text = "Unbalance"
    '
    'JrnalType
    '
    Me.JrnalType.AutoSize = true
    Me.JrnalType.Location = New System.Drawing.Point(23, 12)
    Me.JrnalType.Name = "JrnalType"
    Me.JrnalType.Size = New System.Drawing.Size(73, 19)
    Me.JrnalType.TabIndex = 3
    Me.JrnalType.Text = "Journal Type"
    '
    'JrnalSrceTextBox
    '
    Me.JrnalSrceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "JrnalSrce", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.JrnalSrceTextBox.Location = New System.Drawing.Point(191, 36)
    Me.JrnalSrceTextBox.MaxLength = 5
    Me.JrnalSrceTextBox.Name = "JrnalSrceTextBox"
    Me.JrnalSrceTextBox.ReadOnly = true
    Me.JrnalSrceTextBox.Size = New System.Drawing.Size(91, 22)
    Me.JrnalSrceTextBox.TabIndex = 2
    Me.JrnalSrceTextBox.TabStop = false
    '
    'JrnalTypeTextBox
    '
    Me.JrnalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LinesBindingSource, "JrnalType", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
    Me.JrnalTypeTextBox.Location = New System.Drawing.Point(191, 9)
    Me.JrnalTypeTextBox.MaxLength = 5
    Me.JrnalTypeTextBox.Name = "JrnalTypeTextBox"
    Me.JrnalTypeTextBox.ReadOnly = true
    Me.JrnalTypeTextBox.Size = New System.Drawing.Size(91, 22)
    Me.JrnalTypeTextBox.TabIndex = 1
    Me.JrnalTypeTextBox.TabStop = false
    '
    'JrnalSrce
    '
    Me.JrnalSrce.AutoSize = true
    Me.JrnalSrce.Location = New System.Drawing.Point(23, 39)
    Me.JrnalSrce.Name = "JrnalSrce"
    Me.JrnalSrce.Size = New System.Drawing.Size(83, 19)
    Me.JrnalSrce.TabIndex = 3
    Me.JrnalSrce.Text = "Journal Source"
    '
    'lbTarget
    '
    Me.lbTarget.Location = New System.Drawing.Point(191, 67)
    Me.lbTarget.Name = "lbTarget"
    Me.lbTarget.Size = New System.Drawing.Size(18, 19)
    Me.lbTarget.TabIndex = 3
    Me.lbTarget.Text = "..."
    '
    'JrnalTypeLabel
    '
    Me.JrnalTypeLabel.Location = New System.Drawing.Point(284, 12)
    Me.JrnalTypeLabel.Name = "JrnalTypeLabel"
    Me.JrnalTypeLabel.Size = New System.Drawing.Size(18, 19)
    Me.JrnalTypeLabel.TabIndex = 3
    Me.JrnalTypeLabel.Text = "..."
    '
    'lbPostingTarget
    '
    Me.lbPostingTarget.AutoSize = true
    Me.lbPostingTarget.Location = New System.Drawing.Point(23, 67)
    Me.lbPostingTarget.Name = "lbPostingTarget"
    Me.lbPostingTarget.Size = New System.Drawing.Size(81, 19)
    Me.lbPostingTarget.TabIndex = 3
    Me.lbPostingTarget.Text = "Posting target"
    '
    'ConfirmPanel
    '
    Me.ConfirmPanel.Controls.Add(Me.lnkDocumentLink)
    Me.ConfirmPanel.Controls.Add(Me.btnOK)
    Me.ConfirmPanel.Controls.Add(Me.btnCancel)
    Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
    Me.ConfirmPanel.Location = New System.Drawing.Point(0, 653)
    Me.ConfirmPanel.Name = "ConfirmPanel"
    Me.ConfirmPanel.Size = New System.Drawing.Size(912, 29)
    Me.ConfirmPanel.TabIndex = 2
    '
    'lnkDocumentLink
    '
    Me.lnkDocumentLink.ClientMode = false
    Me.lnkDocumentLink.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
    Me.lnkDocumentLink.LinkColor = System.Drawing.Color.Blue
    Me.lnkDocumentLink.Location = New System.Drawing.Point(0, 0)
    Me.lnkDocumentLink.Name = "lnkDocumentLink"
    Me.lnkDocumentLink.Size = New System.Drawing.Size(86, 29)
    Me.lnkDocumentLink.TabIndex = 2
    Me.lnkDocumentLink.TabStop = true
    Me.lnkDocumentLink.Text = "Document Link"
    '
    'btnOK
    '
    Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.btnOK.Location = New System.Drawing.Point(732, 0)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(90, 29)
    Me.btnOK.TabIndex = 0
    Me.btnOK.Text = "O&K"
    '
    'btnCancel
    '
    Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.btnCancel.Location = New System.Drawing.Point(822, 0)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(90, 29)
    Me.btnCancel.TabIndex = 1
    Me.btnCancel.Text = "Cance&l"
    '
    'ActionBar1
    '
    Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
    Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
    Me.ActionBar1.Cmds = New String(-1) {}
    Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
    Me.ActionBar1.Name = "ActionBar1"
    Me.ActionBar1.Size = New System.Drawing.Size(779, 42)
    Me.ActionBar1.SpecCmd1 = "Print"
    Me.ActionBar1.SpecCmd2 = "Refresh"
    Me.ActionBar1.TabIndex = 0
    '
    'ErrorProvider1
    '
    Me.ErrorProvider1.BlinkRate = 3
    Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
    Me.ErrorProvider1.DataSource = Me.LinesBindingSource
    '
    'JEUI
    '
    Me.Location = New System.Drawing.Point(0, -100)
    Me.Size = New System.Drawing.Size(914, 684)
    Me.Part.ResumeLayout(false)
    CType(Me.LinesBindingSource,System.ComponentModel.ISupportInitialize).EndInit
    Me.WP.ResumeLayout(false)
    Me.JNavigator.ResumeLayout(false)
    Me.navBasic.ResumeLayout(false)
    Me.navExtendedInfo.ResumeLayout(false)
    Me.readonly1.ResumeLayout(false)
    Me.Panel1.ResumeLayout(false)
    CType(Me.JBindingSource,System.ComponentModel.ISupportInitialize).EndInit
    Me.ConfirmPanel.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
End Class
End Namespace
