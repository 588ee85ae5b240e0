Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TMLUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TmdCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TmlCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.JrnalTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.JrnalSrceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TreferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.D_C = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OtherAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetIndLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetSubLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ShrinkLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RatioLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labRatioFilter = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.ReportAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MemoAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SourceConditionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Cv4AmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Cv5AmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.TMLBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.TmdCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TmlCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.headerPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.SourceConditionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ShrinkKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkTMD = New velvatix.UI.QueryLink()
        Me.LINavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink26 = New velvatix.UI.QueryLink()
        Me.DcTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink22 = New velvatix.UI.QueryLink()
        Me.DueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink19 = New velvatix.UI.QueryLink()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink25 = New velvatix.UI.QueryLink()
        Me.AmountTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink13 = New velvatix.UI.QueryLink()
        Me.TreferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink21 = New velvatix.UI.QueryLink()
        Me.AssetIndTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink20 = New velvatix.UI.QueryLink()
        Me.AssetSubTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink18 = New velvatix.UI.QueryLink()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink17 = New velvatix.UI.QueryLink()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink24 = New velvatix.UI.QueryLink()
        Me.OtherAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink23 = New velvatix.UI.QueryLink()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink15 = New velvatix.UI.QueryLink()
        Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink14 = New velvatix.UI.QueryLink()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink12 = New velvatix.UI.QueryLink()
        Me.JrnalSrceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink11 = New velvatix.UI.QueryLink()
        Me.JrnalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navAnalysisCode = New Gizmox.WebGUI.Forms.TabPage()
        Me.RatioFilterKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RatioKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkRatio = New velvatix.UI.QueryLink()
        Me.TreeLink10 = New velvatix.UI.QueryLink()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink9 = New velvatix.UI.QueryLink()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink6 = New velvatix.UI.QueryLink()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink3 = New velvatix.UI.QueryLink()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink8 = New velvatix.UI.QueryLink()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink7 = New velvatix.UI.QueryLink()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink5 = New velvatix.UI.QueryLink()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink4 = New velvatix.UI.QueryLink()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink2 = New velvatix.UI.QueryLink()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkRatioFilter = New velvatix.UI.QueryLink()
        Me.TreeLink1 = New velvatix.UI.QueryLink()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT9Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT8Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT7Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT6Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT5Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT4Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT3Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT2Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT1Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.AnalT0Label = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.navExtendedInfo = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.Cv5AmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.MemoAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.Cv4AmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.ExtDate0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.ExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ReportAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TMLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.headerPanel.SuspendLayout()
        Me.key.SuspendLayout()
        Me.LINavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navAnalysisCode.SuspendLayout()
        Me.navExtendedInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.LINavigator)
        Me.WP.Controls.Add(Me.headerPanel)
        Me.WP.Size = New System.Drawing.Size(912, 570)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(914, 657)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'TmdCodeLabel
        '
        Me.TmdCodeLabel.AutoSize = True
        Me.TmdCodeLabel.Location = New System.Drawing.Point(19, 13)
        Me.TmdCodeLabel.Name = "TmdCodeLabel"
        Me.TmdCodeLabel.Size = New System.Drawing.Size(64, 19)
        Me.TmdCodeLabel.TabIndex = 0
        Me.TmdCodeLabel.Text = "Tmd Code:"
        '
        'TmlCodeLabel
        '
        Me.TmlCodeLabel.AutoSize = True
        Me.TmlCodeLabel.Location = New System.Drawing.Point(19, 43)
        Me.TmlCodeLabel.Name = "TmlCodeLabel"
        Me.TmlCodeLabel.Size = New System.Drawing.Size(60, 19)
        Me.TmlCodeLabel.TabIndex = 2
        Me.TmlCodeLabel.Text = "Tml Code:"
        '
        'JrnalTypeLabel
        '
        Me.JrnalTypeLabel.AutoSize = True
        Me.JrnalTypeLabel.Location = New System.Drawing.Point(28, 16)
        Me.JrnalTypeLabel.Name = "JrnalTypeLabel"
        Me.JrnalTypeLabel.Size = New System.Drawing.Size(63, 19)
        Me.JrnalTypeLabel.TabIndex = 8
        Me.JrnalTypeLabel.Text = "Jrnal Type:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(28, 209)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 38
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'JrnalSrceLabel
        '
        Me.JrnalSrceLabel.AutoSize = True
        Me.JrnalSrceLabel.Location = New System.Drawing.Point(28, 42)
        Me.JrnalSrceLabel.Name = "JrnalSrceLabel"
        Me.JrnalSrceLabel.Size = New System.Drawing.Size(60, 19)
        Me.JrnalSrceLabel.TabIndex = 10
        Me.JrnalSrceLabel.Text = "Jrnal Srce:"
        '
        'TreferenceLabel
        '
        Me.TreferenceLabel.AutoSize = True
        Me.TreferenceLabel.Location = New System.Drawing.Point(28, 68)
        Me.TreferenceLabel.Name = "TreferenceLabel"
        Me.TreferenceLabel.Size = New System.Drawing.Size(65, 19)
        Me.TreferenceLabel.TabIndex = 12
        Me.TreferenceLabel.Text = "Treference:"
        '
        'D_C
        '
        Me.D_C.AutoSize = True
        Me.D_C.Location = New System.Drawing.Point(32, 432)
        Me.D_C.Name = "D_C"
        Me.D_C.Size = New System.Drawing.Size(26, 19)
        Me.D_C.TabIndex = 36
        Me.D_C.Text = "Dc:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(28, 108)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(45, 19)
        Me.PeriodLabel.TabIndex = 14
        Me.PeriodLabel.Text = "Period:"
        '
        'TransDateLabel
        '
        Me.TransDateLabel.AutoSize = True
        Me.TransDateLabel.Location = New System.Drawing.Point(28, 134)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(66, 19)
        Me.TransDateLabel.TabIndex = 16
        Me.TransDateLabel.Text = "Trans Date:"
        '
        'OtherAmtLabel
        '
        Me.OtherAmtLabel.AutoSize = True
        Me.OtherAmtLabel.Location = New System.Drawing.Point(32, 380)
        Me.OtherAmtLabel.Name = "OtherAmtLabel"
        Me.OtherAmtLabel.Size = New System.Drawing.Size(65, 19)
        Me.OtherAmtLabel.TabIndex = 34
        Me.OtherAmtLabel.Text = "Other Amt:"
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Location = New System.Drawing.Point(28, 163)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(59, 19)
        Me.DueDateLabel.TabIndex = 20
        Me.DueDateLabel.Text = "Due Date:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(32, 406)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 32
        Me.AmountLabel.Text = "Amount:"
        '
        'AccntCodeLabel
        '
        Me.AccntCodeLabel.AutoSize = True
        Me.AccntCodeLabel.Location = New System.Drawing.Point(28, 235)
        Me.AccntCodeLabel.Name = "AccntCodeLabel"
        Me.AccntCodeLabel.Size = New System.Drawing.Size(70, 19)
        Me.AccntCodeLabel.TabIndex = 22
        Me.AccntCodeLabel.Text = "Accnt Code:"
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.AutoSize = True
        Me.AssetCodeLabel.Location = New System.Drawing.Point(28, 261)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(69, 19)
        Me.AssetCodeLabel.TabIndex = 24
        Me.AssetCodeLabel.Text = "Asset Code:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(32, 354)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 30
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'AssetIndLabel
        '
        Me.AssetIndLabel.AutoSize = True
        Me.AssetIndLabel.Location = New System.Drawing.Point(28, 313)
        Me.AssetIndLabel.Name = "AssetIndLabel"
        Me.AssetIndLabel.Size = New System.Drawing.Size(59, 19)
        Me.AssetIndLabel.TabIndex = 26
        Me.AssetIndLabel.Text = "Asset Ind:"
        '
        'AssetSubLabel
        '
        Me.AssetSubLabel.AutoSize = True
        Me.AssetSubLabel.Location = New System.Drawing.Point(28, 287)
        Me.AssetSubLabel.Name = "AssetSubLabel"
        Me.AssetSubLabel.Size = New System.Drawing.Size(62, 19)
        Me.AssetSubLabel.TabIndex = 28
        Me.AssetSubLabel.Text = "Asset Sub:"
        '
        'ShrinkLabel
        '
        Me.ShrinkLabel.AutoSize = True
        Me.ShrinkLabel.Location = New System.Drawing.Point(334, 57)
        Me.ShrinkLabel.Name = "ShrinkLabel"
        Me.ShrinkLabel.Size = New System.Drawing.Size(44, 19)
        Me.ShrinkLabel.TabIndex = 19
        Me.ShrinkLabel.Text = "Shrink:"
        '
        'RatioLabel
        '
        Me.RatioLabel.AutoSize = True
        Me.RatioLabel.Location = New System.Drawing.Point(31, 18)
        Me.RatioLabel.Name = "RatioLabel"
        Me.RatioLabel.Size = New System.Drawing.Size(36, 19)
        Me.RatioLabel.TabIndex = 2
        Me.RatioLabel.Text = "Ratio"
        '
        'labRatioFilter
        '
        Me.labRatioFilter.AutoSize = True
        Me.labRatioFilter.Location = New System.Drawing.Point(31, 48)
        Me.labRatioFilter.Name = "lbRatioFilter"
        Me.labRatioFilter.Size = New System.Drawing.Size(64, 19)
        Me.labRatioFilter.TabIndex = 2
        Me.labRatioFilter.Text = "Ratio Filter"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(408, 16)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 19
        Me.KryptonLabel2.Text = "..."
        '
        'ReportAmtLabel
        '
        Me.ReportAmtLabel.AutoSize = True
        Me.ReportAmtLabel.Location = New System.Drawing.Point(44, 18)
        Me.ReportAmtLabel.Name = "ReportAmtLabel"
        Me.ReportAmtLabel.Size = New System.Drawing.Size(70, 19)
        Me.ReportAmtLabel.TabIndex = 0
        Me.ReportAmtLabel.Text = "Report Amt:"
        '
        'MemoAmtLabel
        '
        Me.MemoAmtLabel.AutoSize = True
        Me.MemoAmtLabel.Location = New System.Drawing.Point(44, 46)
        Me.MemoAmtLabel.Name = "MemoAmtLabel"
        Me.MemoAmtLabel.Size = New System.Drawing.Size(69, 19)
        Me.MemoAmtLabel.TabIndex = 2
        Me.MemoAmtLabel.Text = "Memo Amt:"
        '
        'SourceConditionLabel
        '
        Me.SourceConditionLabel.AutoSize = True
        Me.SourceConditionLabel.Location = New System.Drawing.Point(334, 13)
        Me.SourceConditionLabel.Name = "SourceConditionLabel"
        Me.SourceConditionLabel.Size = New System.Drawing.Size(93, 19)
        Me.SourceConditionLabel.TabIndex = 19
        Me.SourceConditionLabel.Text = "SourceCondition"
        '
        'Cv4AmtLabel
        '
        Me.Cv4AmtLabel.AutoSize = True
        Me.Cv4AmtLabel.Location = New System.Drawing.Point(44, 74)
        Me.Cv4AmtLabel.Name = "Cv4AmtLabel"
        Me.Cv4AmtLabel.Size = New System.Drawing.Size(52, 19)
        Me.Cv4AmtLabel.TabIndex = 4
        Me.Cv4AmtLabel.Text = "Cv4Amt:"
        '
        'Cv5AmtLabel
        '
        Me.Cv5AmtLabel.AutoSize = True
        Me.Cv5AmtLabel.Location = New System.Drawing.Point(44, 102)
        Me.Cv5AmtLabel.Name = "Cv5AmtLabel"
        Me.Cv5AmtLabel.Size = New System.Drawing.Size(52, 19)
        Me.Cv5AmtLabel.TabIndex = 6
        Me.Cv5AmtLabel.Text = "Cv5Amt:"
        '
        'ExtDate0Label
        '
        Me.ExtDate0Label.AutoSize = True
        Me.ExtDate0Label.Location = New System.Drawing.Point(44, 304)
        Me.ExtDate0Label.Name = "ExtDate0Label"
        Me.ExtDate0Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate0Label.TabIndex = 8
        Me.ExtDate0Label.Text = "Ext Date0:"
        '
        'ExtDate1Label
        '
        Me.ExtDate1Label.AutoSize = True
        Me.ExtDate1Label.Location = New System.Drawing.Point(44, 332)
        Me.ExtDate1Label.Name = "ExtDate1Label"
        Me.ExtDate1Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate1Label.TabIndex = 10
        Me.ExtDate1Label.Text = "Ext Date1:"
        '
        'ExtDate2Label
        '
        Me.ExtDate2Label.AutoSize = True
        Me.ExtDate2Label.Location = New System.Drawing.Point(44, 360)
        Me.ExtDate2Label.Name = "ExtDate2Label"
        Me.ExtDate2Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate2Label.TabIndex = 12
        Me.ExtDate2Label.Text = "Ext Date2:"
        '
        'ExtDate3Label
        '
        Me.ExtDate3Label.AutoSize = True
        Me.ExtDate3Label.Location = New System.Drawing.Point(44, 388)
        Me.ExtDate3Label.Name = "ExtDate3Label"
        Me.ExtDate3Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate3Label.TabIndex = 14
        Me.ExtDate3Label.Text = "Ext Date3:"
        '
        'ExtDate4Label
        '
        Me.ExtDate4Label.AutoSize = True
        Me.ExtDate4Label.Location = New System.Drawing.Point(44, 416)
        Me.ExtDate4Label.Name = "ExtDate4Label"
        Me.ExtDate4Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate4Label.TabIndex = 16
        Me.ExtDate4Label.Text = "Ext Date4:"
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.AutoSize = True
        Me.ExtDesc0Label.Location = New System.Drawing.Point(44, 145)
        Me.ExtDesc0Label.Name = "ExtDesc0Label"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc0Label.TabIndex = 18
        Me.ExtDesc0Label.Text = "Ext Desc0:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.AutoSize = True
        Me.ExtDesc1Label.Location = New System.Drawing.Point(44, 173)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc1Label.TabIndex = 20
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.AutoSize = True
        Me.ExtDesc2Label.Location = New System.Drawing.Point(44, 201)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc2Label.TabIndex = 22
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.AutoSize = True
        Me.ExtDesc3Label.Location = New System.Drawing.Point(44, 229)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc3Label.TabIndex = 24
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.AutoSize = True
        Me.ExtDesc4Label.Location = New System.Drawing.Point(44, 257)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc4Label.TabIndex = 26
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'TMLBindingSource
        '
        Me.TMLBindingSource.DataSource = GetType(velvatix.BO.TM.TML)
        '
        'TmdCodeKryptonTextBox
        '
        Me.TmdCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TmdCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "TmdCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TmdCodeKryptonTextBox.Location = New System.Drawing.Point(24, 5)
        Me.TmdCodeKryptonTextBox.MaxLength = 15
        Me.TmdCodeKryptonTextBox.Name = "TmdCodeKryptonTextBox"
        Me.TmdCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TmdCodeKryptonTextBox.TabIndex = 0
        '
        'TmlCodeKryptonTextBox
        '
        Me.TmlCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "TmlCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TmlCodeKryptonTextBox.Location = New System.Drawing.Point(24, 36)
        Me.TmlCodeKryptonTextBox.MaxLength = 5
        Me.TmlCodeKryptonTextBox.Name = "TmlCodeKryptonTextBox"
        Me.TmlCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TmlCodeKryptonTextBox.TabIndex = 1
        '
        'headerPanel
        '
        Me.headerPanel.AutoScroll = True
        Me.headerPanel.Controls.Add(Me.SourceConditionKryptonTextBox)
        Me.headerPanel.Controls.Add(Me.ShrinkKryptonCheckBox)
        Me.headerPanel.Controls.Add(Me.key)
        Me.headerPanel.Controls.Add(Me.TmlCodeLabel)
        Me.headerPanel.Controls.Add(Me.TmdCodeLabel)
        Me.headerPanel.Controls.Add(Me.SourceConditionLabel)
        Me.headerPanel.Controls.Add(Me.ShrinkLabel)
        Me.headerPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.headerPanel.Location = New System.Drawing.Point(0, 0)
        Me.headerPanel.Name = "headerPanel"
        Me.headerPanel.Size = New System.Drawing.Size(912, 84)
        Me.headerPanel.TabIndex = 0
        '
        'SourceConditionKryptonTextBox
        '
        Me.SourceConditionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "SourceCondition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceConditionKryptonTextBox.Location = New System.Drawing.Point(491, 12)
        Me.SourceConditionKryptonTextBox.Multiline = True
        Me.SourceConditionKryptonTextBox.Name = "SourceConditionKryptonTextBox"
        Me.SourceConditionKryptonTextBox.Size = New System.Drawing.Size(405, 41)
        Me.SourceConditionKryptonTextBox.TabIndex = 1
        '
        'ShrinkKryptonCheckBox
        '
        Me.ShrinkKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ShrinkKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.TMLBindingSource, "Shrink", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ShrinkKryptonCheckBox.Location = New System.Drawing.Point(491, 59)
        Me.ShrinkKryptonCheckBox.Name = "ShrinkKryptonCheckBox"
        Me.ShrinkKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ShrinkKryptonCheckBox.TabIndex = 2
        Me.ShrinkKryptonCheckBox.Text = "_"
        '
        'key
        '
        Me.key.Controls.Add(Me.TmlCodeKryptonTextBox)
        Me.key.Controls.Add(Me.TmdCodeKryptonTextBox)
        Me.key.Controls.Add(Me.lnkTMD)
        Me.key.Location = New System.Drawing.Point(156, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(165, 69)
        Me.key.TabIndex = 0
        '
        'lnkTMD
        '
        Me.lnkTMD.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkTMD.BackColor = System.Drawing.Color.Transparent
        Me.lnkTMD.DescriptionLabel = Nothing
        Me.lnkTMD.DescriptionTextBox = Nothing
        Me.lnkTMD.LinkLabel = Nothing
        Me.lnkTMD.LinkSourceCode = "00"
        Me.lnkTMD.LinkTextBox = Me.TmdCodeKryptonTextBox
        Me.lnkTMD.Location = New System.Drawing.Point(131, 6)
        Me.lnkTMD.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkTMD.Name = "lnkTMD"
        Me.lnkTMD.Prompt = ""
        Me.lnkTMD.Size = New System.Drawing.Size(22, 22)
        Me.lnkTMD.TabIndex = 19
        Me.lnkTMD.TabStop = False
        '
        'LINavigator
        '
        Me.LINavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.LINavigator.Controls.Add(Me.navGeneral)
        Me.LINavigator.Controls.Add(Me.navAnalysisCode)
        Me.LINavigator.Controls.Add(Me.navExtendedInfo)
        Me.LINavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LINavigator.Location = New System.Drawing.Point(0, 84)
        Me.LINavigator.Name = "LINavigator"
        Me.LINavigator.SelectedIndex = 0
        Me.LINavigator.Size = New System.Drawing.Size(912, 496)
        Me.LINavigator.TabIndex = 1
        Me.LINavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = True
        Me.navGeneral.Controls.Add(Me.TreeLink26)
        Me.navGeneral.Controls.Add(Me.TreeLink22)
        Me.navGeneral.Controls.Add(Me.TreeLink19)
        Me.navGeneral.Controls.Add(Me.TreeLink25)
        Me.navGeneral.Controls.Add(Me.TreeLink13)
        Me.navGeneral.Controls.Add(Me.TreeLink21)
        Me.navGeneral.Controls.Add(Me.TreeLink20)
        Me.navGeneral.Controls.Add(Me.TreeLink18)
        Me.navGeneral.Controls.Add(Me.TreeLink17)
        Me.navGeneral.Controls.Add(Me.TreeLink24)
        Me.navGeneral.Controls.Add(Me.TreeLink23)
        Me.navGeneral.Controls.Add(Me.TreeLink15)
        Me.navGeneral.Controls.Add(Me.TreeLink14)
        Me.navGeneral.Controls.Add(Me.TreeLink12)
        Me.navGeneral.Controls.Add(Me.TreeLink11)
        Me.navGeneral.Controls.Add(Me.JrnalTypeLabel)
        Me.navGeneral.Controls.Add(Me.DescriptnTextBox)
        Me.navGeneral.Controls.Add(Me.DescriptnLabel)
        Me.navGeneral.Controls.Add(Me.DcTextBox)
        Me.navGeneral.Controls.Add(Me.JrnalSrceLabel)
        Me.navGeneral.Controls.Add(Me.OtherAmtTextBox)
        Me.navGeneral.Controls.Add(Me.TreferenceLabel)
        Me.navGeneral.Controls.Add(Me.AmountTextBox)
        Me.navGeneral.Controls.Add(Me.D_C)
        Me.navGeneral.Controls.Add(Me.ConvCodeTextBox)
        Me.navGeneral.Controls.Add(Me.PeriodLabel)
        Me.navGeneral.Controls.Add(Me.AssetSubTextBox)
        Me.navGeneral.Controls.Add(Me.TransDateLabel)
        Me.navGeneral.Controls.Add(Me.AssetIndTextBox)
        Me.navGeneral.Controls.Add(Me.OtherAmtLabel)
        Me.navGeneral.Controls.Add(Me.AssetCodeTextBox)
        Me.navGeneral.Controls.Add(Me.AccntCodeTextBox)
        Me.navGeneral.Controls.Add(Me.DueDateLabel)
        Me.navGeneral.Controls.Add(Me.DueDateTextBox)
        Me.navGeneral.Controls.Add(Me.AmountLabel)
        Me.navGeneral.Controls.Add(Me.AccntCodeLabel)
        Me.navGeneral.Controls.Add(Me.TransDateTextBox)
        Me.navGeneral.Controls.Add(Me.AssetCodeLabel)
        Me.navGeneral.Controls.Add(Me.PeriodTextBox)
        Me.navGeneral.Controls.Add(Me.ConvCodeLabel)
        Me.navGeneral.Controls.Add(Me.TreferenceTextBox)
        Me.navGeneral.Controls.Add(Me.AssetIndLabel)
        Me.navGeneral.Controls.Add(Me.JrnalSrceTextBox)
        Me.navGeneral.Controls.Add(Me.AssetSubLabel)
        Me.navGeneral.Controls.Add(Me.JrnalTypeTextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(910, 455)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'TreeLink26
        '
        Me.TreeLink26.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink26.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink26.DescriptionLabel = Nothing
        Me.TreeLink26.DescriptionTextBox = Nothing
        Me.TreeLink26.LinkLabel = Nothing
        Me.TreeLink26.LinkSourceCode = "00"
        Me.TreeLink26.LinkTextBox = Me.DcTextBox
        Me.TreeLink26.Location = New System.Drawing.Point(766, 429)
        Me.TreeLink26.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink26.Name = "TreeLink26"
        Me.TreeLink26.Prompt = ""
        Me.TreeLink26.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink26.TabIndex = 41
        Me.TreeLink26.TabStop = False
        '
        'DcTextBox
        '
        Me.DcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Dc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DcTextBox.Location = New System.Drawing.Point(261, 429)
        Me.DcTextBox.Name = "DcTextBox"
        Me.DcTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DcTextBox.TabIndex = 15
        '
        'TreeLink22
        '
        Me.TreeLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink22.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink22.DescriptionLabel = Nothing
        Me.TreeLink22.DescriptionTextBox = Nothing
        Me.TreeLink22.LinkLabel = Nothing
        Me.TreeLink22.LinkSourceCode = "00"
        Me.TreeLink22.LinkTextBox = Me.DueDateTextBox
        Me.TreeLink22.Location = New System.Drawing.Point(766, 161)
        Me.TreeLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink22.Name = "TreeLink22"
        Me.TreeLink22.Prompt = ""
        Me.TreeLink22.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink22.TabIndex = 41
        Me.TreeLink22.TabStop = False
        '
        'DueDateTextBox
        '
        Me.DueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateTextBox.Location = New System.Drawing.Point(261, 161)
        Me.DueDateTextBox.Name = "DueDateTextBox"
        Me.DueDateTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DueDateTextBox.TabIndex = 6
        '
        'TreeLink19
        '
        Me.TreeLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink19.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink19.DescriptionLabel = Nothing
        Me.TreeLink19.DescriptionTextBox = Nothing
        Me.TreeLink19.LinkLabel = Nothing
        Me.TreeLink19.LinkSourceCode = "00"
        Me.TreeLink19.LinkTextBox = Me.AssetCodeTextBox
        Me.TreeLink19.Location = New System.Drawing.Point(766, 259)
        Me.TreeLink19.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink19.Name = "TreeLink19"
        Me.TreeLink19.Prompt = ""
        Me.TreeLink19.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink19.TabIndex = 41
        Me.TreeLink19.TabStop = False
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(261, 259)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetCodeTextBox.TabIndex = 9
        '
        'TreeLink25
        '
        Me.TreeLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink25.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink25.DescriptionLabel = Nothing
        Me.TreeLink25.DescriptionTextBox = Nothing
        Me.TreeLink25.LinkLabel = Nothing
        Me.TreeLink25.LinkSourceCode = "00"
        Me.TreeLink25.LinkTextBox = Me.AmountTextBox
        Me.TreeLink25.Location = New System.Drawing.Point(766, 403)
        Me.TreeLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink25.Name = "TreeLink25"
        Me.TreeLink25.Prompt = ""
        Me.TreeLink25.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink25.TabIndex = 41
        Me.TreeLink25.TabStop = False
        '
        'AmountTextBox
        '
        Me.AmountTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountTextBox.Location = New System.Drawing.Point(261, 403)
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AmountTextBox.TabIndex = 14
        '
        'TreeLink13
        '
        Me.TreeLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink13.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink13.DescriptionLabel = Nothing
        Me.TreeLink13.DescriptionTextBox = Nothing
        Me.TreeLink13.LinkLabel = Nothing
        Me.TreeLink13.LinkSourceCode = "00"
        Me.TreeLink13.LinkTextBox = Me.TreferenceTextBox
        Me.TreeLink13.Location = New System.Drawing.Point(766, 66)
        Me.TreeLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink13.Name = "TreeLink13"
        Me.TreeLink13.Prompt = ""
        Me.TreeLink13.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink13.TabIndex = 41
        Me.TreeLink13.TabStop = False
        '
        'TreferenceTextBox
        '
        Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceTextBox.Location = New System.Drawing.Point(261, 66)
        Me.TreferenceTextBox.Name = "TreferenceTextBox"
        Me.TreferenceTextBox.Size = New System.Drawing.Size(505, 22)
        Me.TreferenceTextBox.TabIndex = 2
        '
        'TreeLink21
        '
        Me.TreeLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink21.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink21.DescriptionLabel = Nothing
        Me.TreeLink21.DescriptionTextBox = Nothing
        Me.TreeLink21.LinkLabel = Nothing
        Me.TreeLink21.LinkSourceCode = "00"
        Me.TreeLink21.LinkTextBox = Me.AssetIndTextBox
        Me.TreeLink21.Location = New System.Drawing.Point(766, 311)
        Me.TreeLink21.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink21.Name = "TreeLink21"
        Me.TreeLink21.Prompt = ""
        Me.TreeLink21.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink21.TabIndex = 41
        Me.TreeLink21.TabStop = False
        '
        'AssetIndTextBox
        '
        Me.AssetIndTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AssetInd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetIndTextBox.Location = New System.Drawing.Point(261, 311)
        Me.AssetIndTextBox.Name = "AssetIndTextBox"
        Me.AssetIndTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetIndTextBox.TabIndex = 11
        '
        'TreeLink20
        '
        Me.TreeLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink20.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink20.DescriptionLabel = Nothing
        Me.TreeLink20.DescriptionTextBox = Nothing
        Me.TreeLink20.LinkLabel = Nothing
        Me.TreeLink20.LinkSourceCode = "00"
        Me.TreeLink20.LinkTextBox = Me.AssetSubTextBox
        Me.TreeLink20.Location = New System.Drawing.Point(766, 285)
        Me.TreeLink20.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink20.Name = "TreeLink20"
        Me.TreeLink20.Prompt = ""
        Me.TreeLink20.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink20.TabIndex = 41
        Me.TreeLink20.TabStop = False
        '
        'AssetSubTextBox
        '
        Me.AssetSubTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AssetSub", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetSubTextBox.Location = New System.Drawing.Point(261, 285)
        Me.AssetSubTextBox.Name = "AssetSubTextBox"
        Me.AssetSubTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetSubTextBox.TabIndex = 10
        '
        'TreeLink18
        '
        Me.TreeLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink18.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink18.DescriptionLabel = Nothing
        Me.TreeLink18.DescriptionTextBox = Nothing
        Me.TreeLink18.LinkLabel = Nothing
        Me.TreeLink18.LinkSourceCode = "00"
        Me.TreeLink18.LinkTextBox = Me.AccntCodeTextBox
        Me.TreeLink18.Location = New System.Drawing.Point(766, 233)
        Me.TreeLink18.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink18.Name = "TreeLink18"
        Me.TreeLink18.Prompt = ""
        Me.TreeLink18.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink18.TabIndex = 41
        Me.TreeLink18.TabStop = False
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(261, 233)
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AccntCodeTextBox.TabIndex = 8
        '
        'TreeLink17
        '
        Me.TreeLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink17.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink17.DescriptionLabel = Nothing
        Me.TreeLink17.DescriptionTextBox = Nothing
        Me.TreeLink17.LinkLabel = Nothing
        Me.TreeLink17.LinkSourceCode = "00"
        Me.TreeLink17.LinkTextBox = Me.DescriptnTextBox
        Me.TreeLink17.Location = New System.Drawing.Point(766, 207)
        Me.TreeLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink17.Name = "TreeLink17"
        Me.TreeLink17.Prompt = ""
        Me.TreeLink17.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink17.TabIndex = 41
        Me.TreeLink17.TabStop = False
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(261, 207)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DescriptnTextBox.TabIndex = 7
        '
        'TreeLink24
        '
        Me.TreeLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink24.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink24.DescriptionLabel = Nothing
        Me.TreeLink24.DescriptionTextBox = Nothing
        Me.TreeLink24.LinkLabel = Nothing
        Me.TreeLink24.LinkSourceCode = "00"
        Me.TreeLink24.LinkTextBox = Me.OtherAmtTextBox
        Me.TreeLink24.Location = New System.Drawing.Point(766, 377)
        Me.TreeLink24.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink24.Name = "TreeLink24"
        Me.TreeLink24.Prompt = ""
        Me.TreeLink24.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink24.TabIndex = 41
        Me.TreeLink24.TabStop = False
        '
        'OtherAmtTextBox
        '
        Me.OtherAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "OtherAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OtherAmtTextBox.Location = New System.Drawing.Point(261, 377)
        Me.OtherAmtTextBox.Name = "OtherAmtTextBox"
        Me.OtherAmtTextBox.Size = New System.Drawing.Size(505, 22)
        Me.OtherAmtTextBox.TabIndex = 13
        '
        'TreeLink23
        '
        Me.TreeLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink23.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink23.DescriptionLabel = Nothing
        Me.TreeLink23.DescriptionTextBox = Nothing
        Me.TreeLink23.LinkLabel = Nothing
        Me.TreeLink23.LinkSourceCode = "00"
        Me.TreeLink23.LinkTextBox = Me.ConvCodeTextBox
        Me.TreeLink23.Location = New System.Drawing.Point(766, 351)
        Me.TreeLink23.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink23.Name = "TreeLink23"
        Me.TreeLink23.Prompt = ""
        Me.TreeLink23.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink23.TabIndex = 41
        Me.TreeLink23.TabStop = False
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(261, 351)
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.ConvCodeTextBox.TabIndex = 12
        '
        'TreeLink15
        '
        Me.TreeLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink15.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink15.DescriptionLabel = Nothing
        Me.TreeLink15.DescriptionTextBox = Nothing
        Me.TreeLink15.LinkLabel = Nothing
        Me.TreeLink15.LinkSourceCode = "00"
        Me.TreeLink15.LinkTextBox = Me.TransDateTextBox
        Me.TreeLink15.Location = New System.Drawing.Point(766, 132)
        Me.TreeLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink15.Name = "TreeLink15"
        Me.TreeLink15.Prompt = ""
        Me.TreeLink15.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink15.TabIndex = 41
        Me.TreeLink15.TabStop = False
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(261, 132)
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(505, 22)
        Me.TransDateTextBox.TabIndex = 4
        '
        'TreeLink14
        '
        Me.TreeLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink14.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink14.DescriptionLabel = Nothing
        Me.TreeLink14.DescriptionTextBox = Nothing
        Me.TreeLink14.LinkLabel = Nothing
        Me.TreeLink14.LinkSourceCode = "00"
        Me.TreeLink14.LinkTextBox = Me.PeriodTextBox
        Me.TreeLink14.Location = New System.Drawing.Point(766, 106)
        Me.TreeLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink14.Name = "TreeLink14"
        Me.TreeLink14.Prompt = ""
        Me.TreeLink14.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink14.TabIndex = 41
        Me.TreeLink14.TabStop = False
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(261, 106)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(505, 22)
        Me.PeriodTextBox.TabIndex = 3
        '
        'TreeLink12
        '
        Me.TreeLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink12.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink12.DescriptionLabel = Nothing
        Me.TreeLink12.DescriptionTextBox = Nothing
        Me.TreeLink12.LinkLabel = Nothing
        Me.TreeLink12.LinkSourceCode = "00"
        Me.TreeLink12.LinkTextBox = Me.JrnalSrceTextBox
        Me.TreeLink12.Location = New System.Drawing.Point(766, 40)
        Me.TreeLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink12.Name = "TreeLink12"
        Me.TreeLink12.Prompt = ""
        Me.TreeLink12.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink12.TabIndex = 41
        Me.TreeLink12.TabStop = False
        '
        'JrnalSrceTextBox
        '
        Me.JrnalSrceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "JrnalSrce", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalSrceTextBox.Location = New System.Drawing.Point(261, 40)
        Me.JrnalSrceTextBox.Name = "JrnalSrceTextBox"
        Me.JrnalSrceTextBox.Size = New System.Drawing.Size(505, 22)
        Me.JrnalSrceTextBox.TabIndex = 1
        '
        'TreeLink11
        '
        Me.TreeLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink11.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink11.DescriptionLabel = Nothing
        Me.TreeLink11.DescriptionTextBox = Nothing
        Me.TreeLink11.LinkLabel = Nothing
        Me.TreeLink11.LinkSourceCode = "00"
        Me.TreeLink11.LinkTextBox = Me.JrnalTypeTextBox
        Me.TreeLink11.Location = New System.Drawing.Point(766, 14)
        Me.TreeLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink11.Name = "TreeLink11"
        Me.TreeLink11.Prompt = ""
        Me.TreeLink11.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink11.TabIndex = 41
        Me.TreeLink11.TabStop = False
        '
        'JrnalTypeTextBox
        '
        Me.JrnalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "JrnalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalTypeTextBox.Location = New System.Drawing.Point(261, 14)
        Me.JrnalTypeTextBox.Name = "JrnalTypeTextBox"
        Me.JrnalTypeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.JrnalTypeTextBox.TabIndex = 0
        '
        'navAnalysisCode
        '
        Me.navAnalysisCode.Controls.Add(Me.RatioFilterKryptonTextBox)
        Me.navAnalysisCode.Controls.Add(Me.RatioKryptonTextBox)
        Me.navAnalysisCode.Controls.Add(Me.lnkRatio)
        Me.navAnalysisCode.Controls.Add(Me.labRatioFilter)
        Me.navAnalysisCode.Controls.Add(Me.KryptonLabel2)
        Me.navAnalysisCode.Controls.Add(Me.RatioLabel)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink10)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink9)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink6)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink3)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink8)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink7)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink5)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink4)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink2)
        Me.navAnalysisCode.Controls.Add(Me.lnkRatioFilter)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink1)
        Me.navAnalysisCode.Controls.Add(Me.AnalT9Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT9TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT8Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT8TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT7Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT7TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT6Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT6TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT5Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT5TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT4Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT4TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT3Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT3TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT2Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT2TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT1Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT1TextBox)
        Me.navAnalysisCode.Controls.Add(Me.AnalT0Label)
        Me.navAnalysisCode.Controls.Add(Me.AnalT0TextBox)
        Me.navAnalysisCode.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAnalysisCode.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysisCode.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysisCode.Name = "navAnalysisCode"
        Me.navAnalysisCode.Size = New System.Drawing.Size(100, 100)
        Me.navAnalysisCode.TabIndex = 1
        Me.navAnalysisCode.Text = "Analysis Codes"
        '
        'RatioFilterKryptonTextBox
        '
        Me.RatioFilterKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "RatioFilter", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioFilterKryptonTextBox.Location = New System.Drawing.Point(261, 48)
        Me.RatioFilterKryptonTextBox.Name = "RatioFilterKryptonTextBox"
        Me.RatioFilterKryptonTextBox.Size = New System.Drawing.Size(488, 22)
        Me.RatioFilterKryptonTextBox.TabIndex = 1
        '
        'RatioKryptonTextBox
        '
        Me.RatioKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Ratio", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioKryptonTextBox.Location = New System.Drawing.Point(261, 13)
        Me.RatioKryptonTextBox.Name = "RatioKryptonTextBox"
        Me.RatioKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RatioKryptonTextBox.TabIndex = 0
        '
        'lnkRatio
        '
        Me.lnkRatio.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkRatio.BackColor = System.Drawing.Color.Transparent
        Me.lnkRatio.DescriptionLabel = Me.KryptonLabel2
        Me.lnkRatio.DescriptionTextBox = Nothing
        Me.lnkRatio.LinkLabel = Nothing
        Me.lnkRatio.LinkSourceCode = "00"
        Me.lnkRatio.LinkTextBox = Me.RatioKryptonTextBox
        Me.lnkRatio.Location = New System.Drawing.Point(368, 13)
        Me.lnkRatio.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkRatio.Name = "lnkRatio"
        Me.lnkRatio.Prompt = ""
        Me.lnkRatio.Size = New System.Drawing.Size(22, 22)
        Me.lnkRatio.TabIndex = 19
        Me.lnkRatio.TabStop = False
        '
        'TreeLink10
        '
        Me.TreeLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink10.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink10.DescriptionLabel = Nothing
        Me.TreeLink10.DescriptionTextBox = Nothing
        Me.TreeLink10.LinkLabel = Nothing
        Me.TreeLink10.LinkSourceCode = "00"
        Me.TreeLink10.LinkTextBox = Me.AnalT9TextBox
        Me.TreeLink10.Location = New System.Drawing.Point(752, 341)
        Me.TreeLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink10.Name = "TreeLink10"
        Me.TreeLink10.Prompt = ""
        Me.TreeLink10.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink10.TabIndex = 19
        Me.TreeLink10.TabStop = False
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(261, 341)
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT9TextBox.TabIndex = 11
        '
        'TreeLink9
        '
        Me.TreeLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink9.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink9.DescriptionLabel = Nothing
        Me.TreeLink9.DescriptionTextBox = Nothing
        Me.TreeLink9.LinkLabel = Nothing
        Me.TreeLink9.LinkSourceCode = "00"
        Me.TreeLink9.LinkTextBox = Me.AnalT8TextBox
        Me.TreeLink9.Location = New System.Drawing.Point(752, 315)
        Me.TreeLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink9.Name = "TreeLink9"
        Me.TreeLink9.Prompt = ""
        Me.TreeLink9.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink9.TabIndex = 19
        Me.TreeLink9.TabStop = False
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(261, 315)
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT8TextBox.TabIndex = 10
        '
        'TreeLink6
        '
        Me.TreeLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink6.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink6.DescriptionLabel = Nothing
        Me.TreeLink6.DescriptionTextBox = Nothing
        Me.TreeLink6.LinkLabel = Nothing
        Me.TreeLink6.LinkSourceCode = "00"
        Me.TreeLink6.LinkTextBox = Me.AnalT5TextBox
        Me.TreeLink6.Location = New System.Drawing.Point(752, 237)
        Me.TreeLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink6.Name = "TreeLink6"
        Me.TreeLink6.Prompt = ""
        Me.TreeLink6.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink6.TabIndex = 19
        Me.TreeLink6.TabStop = False
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(261, 237)
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT5TextBox.TabIndex = 7
        '
        'TreeLink3
        '
        Me.TreeLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink3.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink3.DescriptionLabel = Nothing
        Me.TreeLink3.DescriptionTextBox = Nothing
        Me.TreeLink3.LinkLabel = Nothing
        Me.TreeLink3.LinkSourceCode = "00"
        Me.TreeLink3.LinkTextBox = Me.AnalT2TextBox
        Me.TreeLink3.Location = New System.Drawing.Point(752, 159)
        Me.TreeLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink3.Name = "TreeLink3"
        Me.TreeLink3.Prompt = ""
        Me.TreeLink3.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink3.TabIndex = 19
        Me.TreeLink3.TabStop = False
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(261, 159)
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT2TextBox.TabIndex = 4
        '
        'TreeLink8
        '
        Me.TreeLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink8.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink8.DescriptionLabel = Nothing
        Me.TreeLink8.DescriptionTextBox = Nothing
        Me.TreeLink8.LinkLabel = Nothing
        Me.TreeLink8.LinkSourceCode = "00"
        Me.TreeLink8.LinkTextBox = Me.AnalT7TextBox
        Me.TreeLink8.Location = New System.Drawing.Point(752, 289)
        Me.TreeLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink8.Name = "TreeLink8"
        Me.TreeLink8.Prompt = ""
        Me.TreeLink8.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink8.TabIndex = 19
        Me.TreeLink8.TabStop = False
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(261, 289)
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT7TextBox.TabIndex = 9
        '
        'TreeLink7
        '
        Me.TreeLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink7.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink7.DescriptionLabel = Nothing
        Me.TreeLink7.DescriptionTextBox = Nothing
        Me.TreeLink7.LinkLabel = Nothing
        Me.TreeLink7.LinkSourceCode = "00"
        Me.TreeLink7.LinkTextBox = Me.AnalT6TextBox
        Me.TreeLink7.Location = New System.Drawing.Point(752, 263)
        Me.TreeLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink7.Name = "TreeLink7"
        Me.TreeLink7.Prompt = ""
        Me.TreeLink7.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink7.TabIndex = 19
        Me.TreeLink7.TabStop = False
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(261, 263)
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT6TextBox.TabIndex = 8
        '
        'TreeLink5
        '
        Me.TreeLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink5.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink5.DescriptionLabel = Nothing
        Me.TreeLink5.DescriptionTextBox = Nothing
        Me.TreeLink5.LinkLabel = Nothing
        Me.TreeLink5.LinkSourceCode = "00"
        Me.TreeLink5.LinkTextBox = Me.AnalT4TextBox
        Me.TreeLink5.Location = New System.Drawing.Point(752, 211)
        Me.TreeLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink5.Name = "TreeLink5"
        Me.TreeLink5.Prompt = ""
        Me.TreeLink5.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink5.TabIndex = 19
        Me.TreeLink5.TabStop = False
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(261, 211)
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT4TextBox.TabIndex = 6
        '
        'TreeLink4
        '
        Me.TreeLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink4.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink4.DescriptionLabel = Nothing
        Me.TreeLink4.DescriptionTextBox = Nothing
        Me.TreeLink4.LinkLabel = Nothing
        Me.TreeLink4.LinkSourceCode = "00"
        Me.TreeLink4.LinkTextBox = Me.AnalT3TextBox
        Me.TreeLink4.Location = New System.Drawing.Point(752, 185)
        Me.TreeLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink4.Name = "TreeLink4"
        Me.TreeLink4.Prompt = ""
        Me.TreeLink4.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink4.TabIndex = 19
        Me.TreeLink4.TabStop = False
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(261, 185)
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT3TextBox.TabIndex = 5
        '
        'TreeLink2
        '
        Me.TreeLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink2.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink2.DescriptionLabel = Nothing
        Me.TreeLink2.DescriptionTextBox = Nothing
        Me.TreeLink2.LinkLabel = Nothing
        Me.TreeLink2.LinkSourceCode = "00"
        Me.TreeLink2.LinkTextBox = Me.AnalT1TextBox
        Me.TreeLink2.Location = New System.Drawing.Point(752, 131)
        Me.TreeLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink2.Name = "TreeLink2"
        Me.TreeLink2.Prompt = ""
        Me.TreeLink2.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink2.TabIndex = 19
        Me.TreeLink2.TabStop = False
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(261, 131)
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT1TextBox.TabIndex = 3
        '
        'lnkRatioFilter
        '
        Me.lnkRatioFilter.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkRatioFilter.BackColor = System.Drawing.Color.Transparent
        Me.lnkRatioFilter.DescriptionLabel = Nothing
        Me.lnkRatioFilter.DescriptionTextBox = Nothing
        Me.lnkRatioFilter.LinkLabel = Nothing
        Me.lnkRatioFilter.LinkSourceCode = "00"
        Me.lnkRatioFilter.LinkTextBox = Me.RatioFilterKryptonTextBox
        Me.lnkRatioFilter.Location = New System.Drawing.Point(752, 49)
        Me.lnkRatioFilter.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkRatioFilter.Name = "lnkRatioFilter"
        Me.lnkRatioFilter.Prompt = ""
        Me.lnkRatioFilter.Size = New System.Drawing.Size(22, 22)
        Me.lnkRatioFilter.TabIndex = 19
        Me.lnkRatioFilter.TabStop = False
        '
        'TreeLink1
        '
        Me.TreeLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink1.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink1.DescriptionLabel = Nothing
        Me.TreeLink1.DescriptionTextBox = Nothing
        Me.TreeLink1.LinkLabel = Nothing
        Me.TreeLink1.LinkSourceCode = "00"
        Me.TreeLink1.LinkTextBox = Me.AnalT0TextBox
        Me.TreeLink1.Location = New System.Drawing.Point(752, 103)
        Me.TreeLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink1.Name = "TreeLink1"
        Me.TreeLink1.Prompt = ""
        Me.TreeLink1.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink1.TabIndex = 19
        Me.TreeLink1.TabStop = False
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(261, 103)
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT0TextBox.TabIndex = 2
        '
        'AnalT9Label
        '
        Me.AnalT9Label.AutoSize = True
        Me.AnalT9Label.ClientMode = False
        Me.AnalT9Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT9Label.Location = New System.Drawing.Point(32, 343)
        Me.AnalT9Label.Name = "AnalT9Label"
        Me.AnalT9Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT9Label.TabIndex = 18
        Me.AnalT9Label.TabStop = True
        Me.AnalT9Label.Text = "Anal T9:"
        '
        'AnalT8Label
        '
        Me.AnalT8Label.AutoSize = True
        Me.AnalT8Label.ClientMode = False
        Me.AnalT8Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT8Label.Location = New System.Drawing.Point(32, 317)
        Me.AnalT8Label.Name = "AnalT8Label"
        Me.AnalT8Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT8Label.TabIndex = 16
        Me.AnalT8Label.TabStop = True
        Me.AnalT8Label.Text = "Anal T8:"
        '
        'AnalT7Label
        '
        Me.AnalT7Label.AutoSize = True
        Me.AnalT7Label.ClientMode = False
        Me.AnalT7Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT7Label.Location = New System.Drawing.Point(32, 291)
        Me.AnalT7Label.Name = "AnalT7Label"
        Me.AnalT7Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT7Label.TabIndex = 14
        Me.AnalT7Label.TabStop = True
        Me.AnalT7Label.Text = "Anal T7:"
        '
        'AnalT6Label
        '
        Me.AnalT6Label.AutoSize = True
        Me.AnalT6Label.ClientMode = False
        Me.AnalT6Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT6Label.Location = New System.Drawing.Point(32, 265)
        Me.AnalT6Label.Name = "AnalT6Label"
        Me.AnalT6Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT6Label.TabIndex = 12
        Me.AnalT6Label.TabStop = True
        Me.AnalT6Label.Text = "Anal T6:"
        '
        'AnalT5Label
        '
        Me.AnalT5Label.AutoSize = True
        Me.AnalT5Label.ClientMode = False
        Me.AnalT5Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT5Label.Location = New System.Drawing.Point(32, 239)
        Me.AnalT5Label.Name = "AnalT5Label"
        Me.AnalT5Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT5Label.TabIndex = 10
        Me.AnalT5Label.TabStop = True
        Me.AnalT5Label.Text = "Anal T5:"
        '
        'AnalT4Label
        '
        Me.AnalT4Label.AutoSize = True
        Me.AnalT4Label.ClientMode = False
        Me.AnalT4Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT4Label.Location = New System.Drawing.Point(32, 213)
        Me.AnalT4Label.Name = "AnalT4Label"
        Me.AnalT4Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT4Label.TabIndex = 8
        Me.AnalT4Label.TabStop = True
        Me.AnalT4Label.Text = "Anal T4:"
        '
        'AnalT3Label
        '
        Me.AnalT3Label.AutoSize = True
        Me.AnalT3Label.ClientMode = False
        Me.AnalT3Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT3Label.Location = New System.Drawing.Point(32, 187)
        Me.AnalT3Label.Name = "AnalT3Label"
        Me.AnalT3Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT3Label.TabIndex = 6
        Me.AnalT3Label.TabStop = True
        Me.AnalT3Label.Text = "Anal T3:"
        '
        'AnalT2Label
        '
        Me.AnalT2Label.AutoSize = True
        Me.AnalT2Label.ClientMode = False
        Me.AnalT2Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT2Label.Location = New System.Drawing.Point(32, 161)
        Me.AnalT2Label.Name = "AnalT2Label"
        Me.AnalT2Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT2Label.TabIndex = 4
        Me.AnalT2Label.TabStop = True
        Me.AnalT2Label.Text = "Anal T2:"
        '
        'AnalT1Label
        '
        Me.AnalT1Label.AutoSize = True
        Me.AnalT1Label.ClientMode = False
        Me.AnalT1Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT1Label.Location = New System.Drawing.Point(32, 133)
        Me.AnalT1Label.Name = "AnalT1Label"
        Me.AnalT1Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT1Label.TabIndex = 2
        Me.AnalT1Label.TabStop = True
        Me.AnalT1Label.Text = "Anal T1:"
        '
        'AnalT0Label
        '
        Me.AnalT0Label.AutoSize = True
        Me.AnalT0Label.ClientMode = False
        Me.AnalT0Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT0Label.Location = New System.Drawing.Point(32, 105)
        Me.AnalT0Label.Name = "AnalT0Label"
        Me.AnalT0Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT0Label.TabIndex = 0
        Me.AnalT0Label.TabStop = True
        Me.AnalT0Label.Text = "Anal T0:"
        '
        'navExtendedInfo
        '
        Me.navExtendedInfo.Controls.Add(Me.QueryLink14)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink9)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink13)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink8)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink4)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink12)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink7)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink2)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink11)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink6)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink3)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink10)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink5)
        Me.navExtendedInfo.Controls.Add(Me.QueryLink1)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc4Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc3Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc2Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc1Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc0Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc0KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate4Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate3Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate2Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate1Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate0Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDate0KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.Cv5AmtLabel)
        Me.navExtendedInfo.Controls.Add(Me.Cv5AmtKryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.Cv4AmtLabel)
        Me.navExtendedInfo.Controls.Add(Me.Cv4AmtKryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.MemoAmtLabel)
        Me.navExtendedInfo.Controls.Add(Me.MemoAmtKryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ReportAmtLabel)
        Me.navExtendedInfo.Controls.Add(Me.ReportAmtKryptonTextBox)
        Me.navExtendedInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtendedInfo.Location = New System.Drawing.Point(0, 0)
        Me.navExtendedInfo.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtendedInfo.Name = "navExtendedInfo"
        Me.navExtendedInfo.Size = New System.Drawing.Size(904, 460)
        Me.navExtendedInfo.TabIndex = 2
        Me.navExtendedInfo.Text = "Extended Info"
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "00"
        Me.QueryLink14.LinkTextBox = Me.ExtDate4KryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(726, 414)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink14.TabIndex = 28
        Me.QueryLink14.TabStop = False
        '
        'ExtDate4KryptonTextBox
        '
        Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(261, 413)
        Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
        Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDate4KryptonTextBox.TabIndex = 13
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.ExtDesc4KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(726, 254)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink9.TabIndex = 28
        Me.QueryLink9.TabStop = False
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(261, 254)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 8
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "00"
        Me.QueryLink13.LinkTextBox = Me.ExtDate3KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(725, 385)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink13.TabIndex = 28
        Me.QueryLink13.TabStop = False
        '
        'ExtDate3KryptonTextBox
        '
        Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(261, 385)
        Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
        Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDate3KryptonTextBox.TabIndex = 12
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "00"
        Me.QueryLink8.LinkTextBox = Me.ExtDesc3KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(725, 225)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink8.TabIndex = 28
        Me.QueryLink8.TabStop = False
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(261, 226)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 7
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.Cv5AmtKryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(725, 99)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink4.TabIndex = 28
        Me.QueryLink4.TabStop = False
        '
        'Cv5AmtKryptonTextBox
        '
        Me.Cv5AmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Cv5Amt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cv5AmtKryptonTextBox.Location = New System.Drawing.Point(261, 99)
        Me.Cv5AmtKryptonTextBox.Name = "Cv5AmtKryptonTextBox"
        Me.Cv5AmtKryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.Cv5AmtKryptonTextBox.TabIndex = 3
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.ExtDate1KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(725, 329)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink12.TabIndex = 28
        Me.QueryLink12.TabStop = False
        '
        'ExtDate1KryptonTextBox
        '
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(261, 329)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDate1KryptonTextBox.TabIndex = 10
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.ExtDesc1KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(725, 169)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink7.TabIndex = 28
        Me.QueryLink7.TabStop = False
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(261, 170)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 5
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "00"
        Me.QueryLink2.LinkTextBox = Me.MemoAmtKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(725, 43)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink2.TabIndex = 28
        Me.QueryLink2.TabStop = False
        '
        'MemoAmtKryptonTextBox
        '
        Me.MemoAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "MemoAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MemoAmtKryptonTextBox.Location = New System.Drawing.Point(261, 43)
        Me.MemoAmtKryptonTextBox.Name = "MemoAmtKryptonTextBox"
        Me.MemoAmtKryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.MemoAmtKryptonTextBox.TabIndex = 1
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.ExtDate2KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(725, 357)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink11.TabIndex = 28
        Me.QueryLink11.TabStop = False
        '
        'ExtDate2KryptonTextBox
        '
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(261, 357)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDate2KryptonTextBox.TabIndex = 11
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.ExtDesc2KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(725, 197)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink6.TabIndex = 28
        Me.QueryLink6.TabStop = False
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(261, 198)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 6
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.Cv4AmtKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(725, 71)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink3.TabIndex = 28
        Me.QueryLink3.TabStop = False
        '
        'Cv4AmtKryptonTextBox
        '
        Me.Cv4AmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "Cv4Amt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Cv4AmtKryptonTextBox.Location = New System.Drawing.Point(261, 71)
        Me.Cv4AmtKryptonTextBox.Name = "Cv4AmtKryptonTextBox"
        Me.Cv4AmtKryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.Cv4AmtKryptonTextBox.TabIndex = 2
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.ExtDate0KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(725, 301)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink10.TabIndex = 28
        Me.QueryLink10.TabStop = False
        '
        'ExtDate0KryptonTextBox
        '
        Me.ExtDate0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDate0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate0KryptonTextBox.Location = New System.Drawing.Point(261, 301)
        Me.ExtDate0KryptonTextBox.Name = "ExtDate0KryptonTextBox"
        Me.ExtDate0KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDate0KryptonTextBox.TabIndex = 9
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.ExtDesc0KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(725, 141)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink5.TabIndex = 28
        Me.QueryLink5.TabStop = False
        '
        'ExtDesc0KryptonTextBox
        '
        Me.ExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0KryptonTextBox.Location = New System.Drawing.Point(261, 142)
        Me.ExtDesc0KryptonTextBox.Name = "ExtDesc0KryptonTextBox"
        Me.ExtDesc0KryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ExtDesc0KryptonTextBox.TabIndex = 4
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "00"
        Me.QueryLink1.LinkTextBox = Me.ReportAmtKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(725, 15)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 28
        Me.QueryLink1.TabStop = False
        '
        'ReportAmtKryptonTextBox
        '
        Me.ReportAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMLBindingSource, "ReportAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportAmtKryptonTextBox.Location = New System.Drawing.Point(261, 15)
        Me.ReportAmtKryptonTextBox.Name = "ReportAmtKryptonTextBox"
        Me.ReportAmtKryptonTextBox.Size = New System.Drawing.Size(458, 22)
        Me.ReportAmtKryptonTextBox.TabIndex = 0
        '
        'TMLUI
        '
        Me.Size = New System.Drawing.Size(914, 657)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.TMLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.headerPanel.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.LINavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navAnalysisCode.ResumeLayout(False)
        Me.navExtendedInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
