Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LILineUI
    Inherits UIGenPart

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LiCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookUpLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.JrnalTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.JrnalSrceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TreferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EntryDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetIndLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AssetSubLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OtherAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.D_C = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn6Label = New Gizmox.WebGUI.Forms.Label()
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
        Me.MemoAmtLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace0Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace1Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace2Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace3Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace4Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace5Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace6Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace7Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace8Label = New Gizmox.WebGUI.Forms.Label()
        Me.WorkSpace9Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT9Label = New Gizmox.WebGUI.Forms.Label()
        Me.LiCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LILineBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LineNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookUpTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JrnalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JrnalSrceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EntryDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetIndTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetSubTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OtherAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DcTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LINavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink26 = New TreeLink()
        Me.TreeLink22 = New TreeLink()
        Me.TreeLink19 = New TreeLink()
        Me.TreeLink25 = New TreeLink()
        Me.TreeLink16 = New TreeLink()
        Me.TreeLink13 = New TreeLink()
        Me.TreeLink21 = New TreeLink()
        Me.TreeLink20 = New TreeLink()
        Me.TreeLink18 = New TreeLink()
        Me.TreeLink17 = New TreeLink()
        Me.TreeLink24 = New TreeLink()
        Me.TreeLink23 = New TreeLink()
        Me.TreeLink15 = New TreeLink()
        Me.TreeLink14 = New TreeLink()
        Me.TreeLink12 = New TreeLink()
        Me.TreeLink11 = New TreeLink()
        Me.navAnalysisCode = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink10 = New TreeLink()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink9 = New TreeLink()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink6 = New TreeLink()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink3 = New TreeLink()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink8 = New TreeLink()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink7 = New TreeLink()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink5 = New TreeLink()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink4 = New TreeLink()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink2 = New TreeLink()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink1 = New TreeLink()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navExtDesc = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink42 = New TreeLink()
        Me.ExtDescriptn6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink41 = New TreeLink()
        Me.ExtDescriptn5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink40 = New TreeLink()
        Me.ExtDescriptn4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink39 = New TreeLink()
        Me.ExtDescriptn3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink38 = New TreeLink()
        Me.ExtDescriptn2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink37 = New TreeLink()
        Me.ExtDescriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navExtLedger = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink53 = New TreeLink()
        Me.MemoAmtKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink52 = New TreeLink()
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink43 = New TreeLink()
        Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink51 = New TreeLink()
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink44 = New TreeLink()
        Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink50 = New TreeLink()
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink45 = New TreeLink()
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink49 = New TreeLink()
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink46 = New TreeLink()
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink48 = New TreeLink()
        Me.ExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink47 = New TreeLink()
        Me.ExtDate0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navWorkSpace = New Gizmox.WebGUI.Forms.TabPage()
        Me.TreeLink36 = New TreeLink()
        Me.WorkSpace9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink35 = New TreeLink()
        Me.WorkSpace8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink32 = New TreeLink()
        Me.WorkSpace5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink29 = New TreeLink()
        Me.WorkSpace2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink34 = New TreeLink()
        Me.WorkSpace7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink31 = New TreeLink()
        Me.WorkSpace4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink28 = New TreeLink()
        Me.WorkSpace1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink33 = New TreeLink()
        Me.WorkSpace6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink30 = New TreeLink()
        Me.WorkSpace3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink27 = New TreeLink()
        Me.WorkSpace0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LILineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navGeneral.SuspendLayout()
        Me.navAnalysisCode.SuspendLayout()
        Me.navExtDesc.SuspendLayout()
        Me.navExtLedger.SuspendLayout()
        Me.navWorkSpace.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.LINavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(958, 610)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(960, 697)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LiCodeLabel
        '
        Me.LiCodeLabel.Location = New System.Drawing.Point(33, 13)
        Me.LiCodeLabel.Name = "LiCodeLabel"
        Me.LiCodeLabel.Size = New System.Drawing.Size(50, 19)
        Me.LiCodeLabel.TabIndex = 0
        Me.LiCodeLabel.Text = "Li Code:"
        '
        'LineNoLabel
        '
        Me.LineNoLabel.Location = New System.Drawing.Point(33, 39)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 2
        Me.LineNoLabel.Text = "Line No:"
        '
        'LookUpLabel
        '
        Me.LookUpLabel.Location = New System.Drawing.Point(506, 14)
        Me.LookUpLabel.Name = "LookUpLabel"
        Me.LookUpLabel.Size = New System.Drawing.Size(54, 19)
        Me.LookUpLabel.TabIndex = 4
        Me.LookUpLabel.Text = "Look Up:"
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.Location = New System.Drawing.Point(506, 43)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(56, 19)
        Me.UpdatedLabel.TabIndex = 6
        Me.UpdatedLabel.Text = "Updated:"
        '
        'JrnalTypeLabel
        '
        Me.JrnalTypeLabel.Location = New System.Drawing.Point(28, 18)
        Me.JrnalTypeLabel.Name = "JrnalTypeLabel"
        Me.JrnalTypeLabel.Size = New System.Drawing.Size(63, 19)
        Me.JrnalTypeLabel.TabIndex = 8
        Me.JrnalTypeLabel.Text = "Jrnal Type:"
        '
        'JrnalSrceLabel
        '
        Me.JrnalSrceLabel.Location = New System.Drawing.Point(28, 44)
        Me.JrnalSrceLabel.Name = "JrnalSrceLabel"
        Me.JrnalSrceLabel.Size = New System.Drawing.Size(60, 19)
        Me.JrnalSrceLabel.TabIndex = 10
        Me.JrnalSrceLabel.Text = "Jrnal Srce:"
        '
        'TreferenceLabel
        '
        Me.TreferenceLabel.Location = New System.Drawing.Point(28, 70)
        Me.TreferenceLabel.Name = "TreferenceLabel"
        Me.TreferenceLabel.Size = New System.Drawing.Size(65, 19)
        Me.TreferenceLabel.TabIndex = 12
        Me.TreferenceLabel.Text = "Treference:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.Location = New System.Drawing.Point(28, 107)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(45, 19)
        Me.PeriodLabel.TabIndex = 14
        Me.PeriodLabel.Text = "Period:"
        '
        'TransDateLabel
        '
        Me.TransDateLabel.Location = New System.Drawing.Point(28, 133)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(66, 19)
        Me.TransDateLabel.TabIndex = 16
        Me.TransDateLabel.Text = "Trans Date:"
        '
        'EntryDateLabel
        '
        Me.EntryDateLabel.Location = New System.Drawing.Point(28, 159)
        Me.EntryDateLabel.Name = "EntryDateLabel"
        Me.EntryDateLabel.Size = New System.Drawing.Size(65, 19)
        Me.EntryDateLabel.TabIndex = 18
        Me.EntryDateLabel.Text = "Entry Date:"
        '
        'DueDateLabel
        '
        Me.DueDateLabel.Location = New System.Drawing.Point(28, 185)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(59, 19)
        Me.DueDateLabel.TabIndex = 20
        Me.DueDateLabel.Text = "Due Date:"
        '
        'AccntCodeLabel
        '
        Me.AccntCodeLabel.Location = New System.Drawing.Point(28, 248)
        Me.AccntCodeLabel.Name = "AccntCodeLabel"
        Me.AccntCodeLabel.Size = New System.Drawing.Size(70, 19)
        Me.AccntCodeLabel.TabIndex = 22
        Me.AccntCodeLabel.Text = "Accnt Code:"
        '
        'AssetCodeLabel
        '
        Me.AssetCodeLabel.Location = New System.Drawing.Point(28, 274)
        Me.AssetCodeLabel.Name = "AssetCodeLabel"
        Me.AssetCodeLabel.Size = New System.Drawing.Size(69, 19)
        Me.AssetCodeLabel.TabIndex = 24
        Me.AssetCodeLabel.Text = "Asset Code:"
        '
        'AssetIndLabel
        '
        Me.AssetIndLabel.Location = New System.Drawing.Point(28, 326)
        Me.AssetIndLabel.Name = "AssetIndLabel"
        Me.AssetIndLabel.Size = New System.Drawing.Size(59, 19)
        Me.AssetIndLabel.TabIndex = 26
        Me.AssetIndLabel.Text = "Asset Ind:"
        '
        'AssetSubLabel
        '
        Me.AssetSubLabel.Location = New System.Drawing.Point(28, 300)
        Me.AssetSubLabel.Name = "AssetSubLabel"
        Me.AssetSubLabel.Size = New System.Drawing.Size(62, 19)
        Me.AssetSubLabel.TabIndex = 28
        Me.AssetSubLabel.Text = "Asset Sub:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.Location = New System.Drawing.Point(32, 365)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 30
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'AmountLabel
        '
        Me.AmountLabel.Location = New System.Drawing.Point(32, 417)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(53, 19)
        Me.AmountLabel.TabIndex = 32
        Me.AmountLabel.Text = "Amount:"
        '
        'OtherAmtLabel
        '
        Me.OtherAmtLabel.Location = New System.Drawing.Point(32, 391)
        Me.OtherAmtLabel.Name = "OtherAmtLabel"
        Me.OtherAmtLabel.Size = New System.Drawing.Size(65, 19)
        Me.OtherAmtLabel.TabIndex = 34
        Me.OtherAmtLabel.Text = "Other Amt:"
        '
        'D_C
        '
        Me.D_C.Location = New System.Drawing.Point(32, 443)
        Me.D_C.Name = "D_C"
        Me.D_C.Size = New System.Drawing.Size(26, 19)
        Me.D_C.TabIndex = 36
        Me.D_C.Text = "Dc:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(28, 222)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 38
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'ExtDescriptn1Label
        '
        Me.ExtDescriptn1Label.Location = New System.Drawing.Point(29, 54)
        Me.ExtDescriptn1Label.Name = "ExtDescriptn1Label"
        Me.ExtDescriptn1Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn1Label.TabIndex = 0
        Me.ExtDescriptn1Label.Text = "Ext Descriptn1:"
        '
        'ExtDescriptn2Label
        '
        Me.ExtDescriptn2Label.Location = New System.Drawing.Point(29, 82)
        Me.ExtDescriptn2Label.Name = "ExtDescriptn2Label"
        Me.ExtDescriptn2Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn2Label.TabIndex = 2
        Me.ExtDescriptn2Label.Text = "Ext Descriptn2:"
        '
        'ExtDescriptn3Label
        '
        Me.ExtDescriptn3Label.Location = New System.Drawing.Point(29, 110)
        Me.ExtDescriptn3Label.Name = "ExtDescriptn3Label"
        Me.ExtDescriptn3Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn3Label.TabIndex = 4
        Me.ExtDescriptn3Label.Text = "Ext Descriptn3:"
        '
        'ExtDescriptn4Label
        '
        Me.ExtDescriptn4Label.Location = New System.Drawing.Point(29, 138)
        Me.ExtDescriptn4Label.Name = "ExtDescriptn4Label"
        Me.ExtDescriptn4Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn4Label.TabIndex = 6
        Me.ExtDescriptn4Label.Text = "Ext Descriptn4:"
        '
        'ExtDescriptn5Label
        '
        Me.ExtDescriptn5Label.Location = New System.Drawing.Point(29, 166)
        Me.ExtDescriptn5Label.Name = "ExtDescriptn5Label"
        Me.ExtDescriptn5Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn5Label.TabIndex = 8
        Me.ExtDescriptn5Label.Text = "Ext Descriptn5:"
        '
        'ExtDescriptn6Label
        '
        Me.ExtDescriptn6Label.Location = New System.Drawing.Point(29, 194)
        Me.ExtDescriptn6Label.Name = "ExtDescriptn6Label"
        Me.ExtDescriptn6Label.Size = New System.Drawing.Size(84, 19)
        Me.ExtDescriptn6Label.TabIndex = 10
        Me.ExtDescriptn6Label.Text = "Ext Descriptn6:"
        '
        'ExtDate0Label
        '
        Me.ExtDate0Label.Location = New System.Drawing.Point(32, 43)
        Me.ExtDate0Label.Name = "ExtDate0Label"
        Me.ExtDate0Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate0Label.TabIndex = 0
        Me.ExtDate0Label.Text = "Ext Date0:"
        '
        'ExtDate1Label
        '
        Me.ExtDate1Label.Location = New System.Drawing.Point(32, 71)
        Me.ExtDate1Label.Name = "ExtDate1Label"
        Me.ExtDate1Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate1Label.TabIndex = 2
        Me.ExtDate1Label.Text = "Ext Date1:"
        '
        'ExtDate2Label
        '
        Me.ExtDate2Label.Location = New System.Drawing.Point(32, 99)
        Me.ExtDate2Label.Name = "ExtDate2Label"
        Me.ExtDate2Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate2Label.TabIndex = 4
        Me.ExtDate2Label.Text = "Ext Date2:"
        '
        'ExtDate3Label
        '
        Me.ExtDate3Label.Location = New System.Drawing.Point(32, 127)
        Me.ExtDate3Label.Name = "ExtDate3Label"
        Me.ExtDate3Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate3Label.TabIndex = 6
        Me.ExtDate3Label.Text = "Ext Date3:"
        '
        'ExtDate4Label
        '
        Me.ExtDate4Label.Location = New System.Drawing.Point(32, 155)
        Me.ExtDate4Label.Name = "ExtDate4Label"
        Me.ExtDate4Label.Size = New System.Drawing.Size(60, 19)
        Me.ExtDate4Label.TabIndex = 8
        Me.ExtDate4Label.Text = "Ext Date4:"
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.Location = New System.Drawing.Point(32, 202)
        Me.ExtDesc0Label.Name = "ExtDesc0Label"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc0Label.TabIndex = 10
        Me.ExtDesc0Label.Text = "Ext Desc0:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.Location = New System.Drawing.Point(32, 230)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc1Label.TabIndex = 12
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.Location = New System.Drawing.Point(32, 258)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc2Label.TabIndex = 14
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.Location = New System.Drawing.Point(32, 286)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc3Label.TabIndex = 16
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.Location = New System.Drawing.Point(32, 314)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(61, 19)
        Me.ExtDesc4Label.TabIndex = 18
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'MemoAmtLabel
        '
        Me.MemoAmtLabel.Location = New System.Drawing.Point(32, 360)
        Me.MemoAmtLabel.Name = "MemoAmtLabel"
        Me.MemoAmtLabel.Size = New System.Drawing.Size(69, 19)
        Me.MemoAmtLabel.TabIndex = 20
        Me.MemoAmtLabel.Text = "Memo Amt:"
        '
        'WorkSpace0Label
        '
        Me.WorkSpace0Label.Location = New System.Drawing.Point(57, 45)
        Me.WorkSpace0Label.Name = "WorkSpace0Label"
        Me.WorkSpace0Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace0Label.TabIndex = 0
        Me.WorkSpace0Label.Text = "Work Space0:"
        '
        'WorkSpace1Label
        '
        Me.WorkSpace1Label.Location = New System.Drawing.Point(57, 85)
        Me.WorkSpace1Label.Name = "WorkSpace1Label"
        Me.WorkSpace1Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace1Label.TabIndex = 2
        Me.WorkSpace1Label.Text = "Work Space1:"
        '
        'WorkSpace2Label
        '
        Me.WorkSpace2Label.Location = New System.Drawing.Point(57, 125)
        Me.WorkSpace2Label.Name = "WorkSpace2Label"
        Me.WorkSpace2Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace2Label.TabIndex = 4
        Me.WorkSpace2Label.Text = "Work Space2:"
        '
        'WorkSpace3Label
        '
        Me.WorkSpace3Label.Location = New System.Drawing.Point(57, 162)
        Me.WorkSpace3Label.Name = "WorkSpace3Label"
        Me.WorkSpace3Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace3Label.TabIndex = 6
        Me.WorkSpace3Label.Text = "Work Space3:"
        '
        'WorkSpace4Label
        '
        Me.WorkSpace4Label.Location = New System.Drawing.Point(57, 199)
        Me.WorkSpace4Label.Name = "WorkSpace4Label"
        Me.WorkSpace4Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace4Label.TabIndex = 8
        Me.WorkSpace4Label.Text = "Work Space4:"
        '
        'WorkSpace5Label
        '
        Me.WorkSpace5Label.Location = New System.Drawing.Point(57, 242)
        Me.WorkSpace5Label.Name = "WorkSpace5Label"
        Me.WorkSpace5Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace5Label.TabIndex = 10
        Me.WorkSpace5Label.Text = "Work Space5:"
        '
        'WorkSpace6Label
        '
        Me.WorkSpace6Label.Location = New System.Drawing.Point(57, 281)
        Me.WorkSpace6Label.Name = "WorkSpace6Label"
        Me.WorkSpace6Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace6Label.TabIndex = 12
        Me.WorkSpace6Label.Text = "Work Space6:"
        '
        'WorkSpace7Label
        '
        Me.WorkSpace7Label.Location = New System.Drawing.Point(57, 322)
        Me.WorkSpace7Label.Name = "WorkSpace7Label"
        Me.WorkSpace7Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace7Label.TabIndex = 14
        Me.WorkSpace7Label.Text = "Work Space7:"
        '
        'WorkSpace8Label
        '
        Me.WorkSpace8Label.Location = New System.Drawing.Point(57, 360)
        Me.WorkSpace8Label.Name = "WorkSpace8Label"
        Me.WorkSpace8Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace8Label.TabIndex = 16
        Me.WorkSpace8Label.Text = "Work Space8:"
        '
        'WorkSpace9Label
        '
        Me.WorkSpace9Label.Location = New System.Drawing.Point(57, 402)
        Me.WorkSpace9Label.Name = "WorkSpace9Label"
        Me.WorkSpace9Label.Size = New System.Drawing.Size(153, 19)
        Me.WorkSpace9Label.TabIndex = 18
        Me.WorkSpace9Label.Text = "Work Space9:"
        '
        'AnalT0Label
        '
        Me.AnalT0Label.Location = New System.Drawing.Point(32, 53)
        Me.AnalT0Label.Name = "AnalT0Label"
        Me.AnalT0Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT0Label.TabIndex = 0
        Me.AnalT0Label.Text = "Anal T0:"
        '
        'AnalT1Label
        '
        Me.AnalT1Label.Location = New System.Drawing.Point(32, 81)
        Me.AnalT1Label.Name = "AnalT1Label"
        Me.AnalT1Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT1Label.TabIndex = 2
        Me.AnalT1Label.Text = "Anal T1:"
        '
        'AnalT2Label
        '
        Me.AnalT2Label.Location = New System.Drawing.Point(32, 109)
        Me.AnalT2Label.Name = "AnalT2Label"
        Me.AnalT2Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT2Label.TabIndex = 4
        Me.AnalT2Label.Text = "Anal T2:"
        '
        'AnalT3Label
        '
        Me.AnalT3Label.Location = New System.Drawing.Point(32, 135)
        Me.AnalT3Label.Name = "AnalT3Label"
        Me.AnalT3Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT3Label.TabIndex = 6
        Me.AnalT3Label.Text = "Anal T3:"
        '
        'AnalT4Label
        '
        Me.AnalT4Label.Location = New System.Drawing.Point(32, 161)
        Me.AnalT4Label.Name = "AnalT4Label"
        Me.AnalT4Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT4Label.TabIndex = 8
        Me.AnalT4Label.Text = "Anal T4:"
        '
        'AnalT5Label
        '
        Me.AnalT5Label.Location = New System.Drawing.Point(32, 187)
        Me.AnalT5Label.Name = "AnalT5Label"
        Me.AnalT5Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT5Label.TabIndex = 10
        Me.AnalT5Label.Text = "Anal T5:"
        '
        'AnalT6Label
        '
        Me.AnalT6Label.Location = New System.Drawing.Point(32, 213)
        Me.AnalT6Label.Name = "AnalT6Label"
        Me.AnalT6Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT6Label.TabIndex = 12
        Me.AnalT6Label.Text = "Anal T6:"
        '
        'AnalT7Label
        '
        Me.AnalT7Label.Location = New System.Drawing.Point(32, 239)
        Me.AnalT7Label.Name = "AnalT7Label"
        Me.AnalT7Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT7Label.TabIndex = 14
        Me.AnalT7Label.Text = "Anal T7:"
        '
        'AnalT8Label
        '
        Me.AnalT8Label.Location = New System.Drawing.Point(32, 265)
        Me.AnalT8Label.Name = "AnalT8Label"
        Me.AnalT8Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT8Label.TabIndex = 16
        Me.AnalT8Label.Text = "Anal T8:"
        '
        'AnalT9Label
        '
        Me.AnalT9Label.Location = New System.Drawing.Point(32, 291)
        Me.AnalT9Label.Name = "AnalT9Label"
        Me.AnalT9Label.Size = New System.Drawing.Size(50, 19)
        Me.AnalT9Label.TabIndex = 18
        Me.AnalT9Label.Text = "Anal T9:"
        '
        'LiCodeTextBox
        '
        Me.LiCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.LiCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "LiCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LiCodeTextBox.Location = New System.Drawing.Point(32, 4)
        Me.LiCodeTextBox.MaxLength = 5
        Me.LiCodeTextBox.Name = "LiCodeTextBox"
        Me.LiCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LiCodeTextBox.TabIndex = 0
        '
        'LILineBindingSource
        '
        Me.LILineBindingSource.DataSource = GetType(BO.LA.LILine)
        '
        'LineNoTextBox
        '
        Me.LineNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoTextBox.Location = New System.Drawing.Point(32, 32)
        Me.LineNoTextBox.Name = "LineNoTextBox"
        Me.LineNoTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoTextBox.TabIndex = 1
        '
        'LookUpTextBox
        '
        Me.LookUpTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "LookUp", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookUpTextBox.Location = New System.Drawing.Point(45, 4)
        Me.LookUpTextBox.Name = "LookUpTextBox"
        Me.LookUpTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookUpTextBox.TabIndex = 1
        '
        'UpdatedTextBox
        '
        Me.UpdatedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "Updated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdatedTextBox.Location = New System.Drawing.Point(45, 33)
        Me.UpdatedTextBox.Name = "UpdatedTextBox"
        Me.UpdatedTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedTextBox.TabIndex = 2
        '
        'JrnalTypeTextBox
        '
        Me.JrnalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "JrnalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalTypeTextBox.Location = New System.Drawing.Point(261, 16)
        Me.JrnalTypeTextBox.Name = "JrnalTypeTextBox"
        Me.JrnalTypeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.JrnalTypeTextBox.TabIndex = 0
        '
        'JrnalSrceTextBox
        '
        Me.JrnalSrceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "JrnalSrce", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalSrceTextBox.Location = New System.Drawing.Point(261, 42)
        Me.JrnalSrceTextBox.Name = "JrnalSrceTextBox"
        Me.JrnalSrceTextBox.Size = New System.Drawing.Size(505, 22)
        Me.JrnalSrceTextBox.TabIndex = 1
        '
        'TreferenceTextBox
        '
        Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceTextBox.Location = New System.Drawing.Point(261, 68)
        Me.TreferenceTextBox.Name = "TreferenceTextBox"
        Me.TreferenceTextBox.Size = New System.Drawing.Size(505, 22)
        Me.TreferenceTextBox.TabIndex = 2
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(261, 105)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(505, 22)
        Me.PeriodTextBox.TabIndex = 3
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(261, 131)
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(505, 22)
        Me.TransDateTextBox.TabIndex = 4
        '
        'EntryDateTextBox
        '
        Me.EntryDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "EntryDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EntryDateTextBox.Location = New System.Drawing.Point(261, 157)
        Me.EntryDateTextBox.Name = "EntryDateTextBox"
        Me.EntryDateTextBox.Size = New System.Drawing.Size(505, 22)
        Me.EntryDateTextBox.TabIndex = 5
        '
        'DueDateTextBox
        '
        Me.DueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateTextBox.Location = New System.Drawing.Point(261, 183)
        Me.DueDateTextBox.Name = "DueDateTextBox"
        Me.DueDateTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DueDateTextBox.TabIndex = 6
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(261, 246)
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AccntCodeTextBox.TabIndex = 8
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(261, 272)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetCodeTextBox.TabIndex = 9
        '
        'AssetIndTextBox
        '
        Me.AssetIndTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AssetInd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetIndTextBox.Location = New System.Drawing.Point(261, 324)
        Me.AssetIndTextBox.Name = "AssetIndTextBox"
        Me.AssetIndTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetIndTextBox.TabIndex = 11
        '
        'AssetSubTextBox
        '
        Me.AssetSubTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AssetSub", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetSubTextBox.Location = New System.Drawing.Point(261, 298)
        Me.AssetSubTextBox.Name = "AssetSubTextBox"
        Me.AssetSubTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AssetSubTextBox.TabIndex = 10
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(261, 362)
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(505, 22)
        Me.ConvCodeTextBox.TabIndex = 12
        '
        'AmountTextBox
        '
        Me.AmountTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountTextBox.Location = New System.Drawing.Point(261, 414)
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(505, 22)
        Me.AmountTextBox.TabIndex = 14
        '
        'OtherAmtTextBox
        '
        Me.OtherAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "OtherAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OtherAmtTextBox.Location = New System.Drawing.Point(261, 388)
        Me.OtherAmtTextBox.Name = "OtherAmtTextBox"
        Me.OtherAmtTextBox.Size = New System.Drawing.Size(505, 22)
        Me.OtherAmtTextBox.TabIndex = 13
        '
        'DcTextBox
        '
        Me.DcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "D_C", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DcTextBox.Location = New System.Drawing.Point(261, 440)
        Me.DcTextBox.Name = "DcTextBox"
        Me.DcTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DcTextBox.TabIndex = 15
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(261, 220)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(505, 22)
        Me.DescriptnTextBox.TabIndex = 7
        '
        'LINavigator
        '
        Me.LINavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.LINavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LINavigator.Location = New System.Drawing.Point(0, 74)
        Me.LINavigator.Name = "LINavigator"
        Me.LINavigator.Size = New System.Drawing.Size(958, 536)
        Me.LINavigator.TabIndex = 1
        Me.LINavigator.Text = "KryptonNavigator1"
        Me.LINavigator.TabPages.Add(Me.navGeneral)
        Me.LINavigator.TabPages.Add(Me.navAnalysisCode)
        Me.LINavigator.TabPages.Add(Me.navExtDesc)
        Me.LINavigator.TabPages.Add(Me.navExtLedger)
        Me.LINavigator.TabPages.Add(Me.navWorkSpace)
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = True
        Me.navGeneral.Controls.Add(Me.TreeLink26)
        Me.navGeneral.Controls.Add(Me.TreeLink22)
        Me.navGeneral.Controls.Add(Me.TreeLink19)
        Me.navGeneral.Controls.Add(Me.TreeLink25)
        Me.navGeneral.Controls.Add(Me.TreeLink16)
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
        Me.navGeneral.Controls.Add(Me.EntryDateLabel)
        Me.navGeneral.Controls.Add(Me.AccntCodeTextBox)
        Me.navGeneral.Controls.Add(Me.DueDateLabel)
        Me.navGeneral.Controls.Add(Me.DueDateTextBox)
        Me.navGeneral.Controls.Add(Me.AmountLabel)
        Me.navGeneral.Controls.Add(Me.EntryDateTextBox)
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
        Me.navGeneral.Size = New System.Drawing.Size(956, 505)
        Me.navGeneral.Text = "General"
        '
        'TreeLink26
        '
        Me.TreeLink26.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink26.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink26.DescriptionLabel = Nothing
        Me.TreeLink26.LinkLabel = Nothing
        Me.TreeLink26.LinkSourceCode = ""
        Me.TreeLink26.LinkTextBox = Me.DcTextBox
        Me.TreeLink26.Location = New System.Drawing.Point(772, 439)
        Me.TreeLink26.Name = "TreeLink26"
        Me.TreeLink26.Prompt = ""
        Me.TreeLink26.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink26.TabIndex = 41
        Me.TreeLink26.TabStop = False
        '
        'TreeLink22
        '
        Me.TreeLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink22.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink22.DescriptionLabel = Nothing
        Me.TreeLink22.LinkLabel = Nothing
        Me.TreeLink22.LinkSourceCode = ""
        Me.TreeLink22.LinkTextBox = Me.DueDateTextBox
        Me.TreeLink22.Location = New System.Drawing.Point(772, 183)
        Me.TreeLink22.Name = "TreeLink22"
        Me.TreeLink22.Prompt = ""
        Me.TreeLink22.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink22.TabIndex = 41
        Me.TreeLink22.TabStop = False
        '
        'TreeLink19
        '
        Me.TreeLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink19.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink19.DescriptionLabel = Nothing
        Me.TreeLink19.LinkLabel = Nothing
        Me.TreeLink19.LinkSourceCode = ""
        Me.TreeLink19.LinkTextBox = Me.AssetCodeTextBox
        Me.TreeLink19.Location = New System.Drawing.Point(772, 270)
        Me.TreeLink19.Name = "TreeLink19"
        Me.TreeLink19.Prompt = ""
        Me.TreeLink19.Size = New System.Drawing.Size(25, 23)
        Me.TreeLink19.TabIndex = 41
        Me.TreeLink19.TabStop = False
        '
        'TreeLink25
        '
        Me.TreeLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink25.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink25.DescriptionLabel = Nothing
        Me.TreeLink25.LinkLabel = Nothing
        Me.TreeLink25.LinkSourceCode = ""
        Me.TreeLink25.LinkTextBox = Me.AmountTextBox
        Me.TreeLink25.Location = New System.Drawing.Point(772, 413)
        Me.TreeLink25.Name = "TreeLink25"
        Me.TreeLink25.Prompt = ""
        Me.TreeLink25.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink25.TabIndex = 41
        Me.TreeLink25.TabStop = False
        '
        'TreeLink16
        '
        Me.TreeLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink16.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink16.DescriptionLabel = Nothing
        Me.TreeLink16.LinkLabel = Nothing
        Me.TreeLink16.LinkSourceCode = ""
        Me.TreeLink16.LinkTextBox = Me.EntryDateTextBox
        Me.TreeLink16.Location = New System.Drawing.Point(772, 157)
        Me.TreeLink16.Name = "TreeLink16"
        Me.TreeLink16.Prompt = ""
        Me.TreeLink16.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink16.TabIndex = 41
        Me.TreeLink16.TabStop = False
        '
        'TreeLink13
        '
        Me.TreeLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink13.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink13.DescriptionLabel = Nothing
        Me.TreeLink13.LinkLabel = Nothing
        Me.TreeLink13.LinkSourceCode = ""
        Me.TreeLink13.LinkTextBox = Me.TreferenceTextBox
        Me.TreeLink13.Location = New System.Drawing.Point(772, 68)
        Me.TreeLink13.Name = "TreeLink13"
        Me.TreeLink13.Prompt = ""
        Me.TreeLink13.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink13.TabIndex = 41
        Me.TreeLink13.TabStop = False
        '
        'TreeLink21
        '
        Me.TreeLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink21.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink21.DescriptionLabel = Nothing
        Me.TreeLink21.LinkLabel = Nothing
        Me.TreeLink21.LinkSourceCode = ""
        Me.TreeLink21.LinkTextBox = Me.AssetIndTextBox
        Me.TreeLink21.Location = New System.Drawing.Point(772, 322)
        Me.TreeLink21.Name = "TreeLink21"
        Me.TreeLink21.Prompt = ""
        Me.TreeLink21.Size = New System.Drawing.Size(25, 23)
        Me.TreeLink21.TabIndex = 41
        Me.TreeLink21.TabStop = False
        '
        'TreeLink20
        '
        Me.TreeLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink20.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink20.DescriptionLabel = Nothing
        Me.TreeLink20.LinkLabel = Nothing
        Me.TreeLink20.LinkSourceCode = ""
        Me.TreeLink20.LinkTextBox = Me.AssetSubTextBox
        Me.TreeLink20.Location = New System.Drawing.Point(772, 296)
        Me.TreeLink20.Name = "TreeLink20"
        Me.TreeLink20.Prompt = ""
        Me.TreeLink20.Size = New System.Drawing.Size(25, 23)
        Me.TreeLink20.TabIndex = 41
        Me.TreeLink20.TabStop = False
        '
        'TreeLink18
        '
        Me.TreeLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink18.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink18.DescriptionLabel = Nothing
        Me.TreeLink18.LinkLabel = Nothing
        Me.TreeLink18.LinkSourceCode = ""
        Me.TreeLink18.LinkTextBox = Me.AccntCodeTextBox
        Me.TreeLink18.Location = New System.Drawing.Point(772, 244)
        Me.TreeLink18.Name = "TreeLink18"
        Me.TreeLink18.Prompt = ""
        Me.TreeLink18.Size = New System.Drawing.Size(25, 23)
        Me.TreeLink18.TabIndex = 41
        Me.TreeLink18.TabStop = False
        '
        'TreeLink17
        '
        Me.TreeLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink17.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink17.DescriptionLabel = Nothing
        Me.TreeLink17.LinkLabel = Nothing
        Me.TreeLink17.LinkSourceCode = ""
        Me.TreeLink17.LinkTextBox = Me.DescriptnTextBox
        Me.TreeLink17.Location = New System.Drawing.Point(772, 218)
        Me.TreeLink17.Name = "TreeLink17"
        Me.TreeLink17.Prompt = ""
        Me.TreeLink17.Size = New System.Drawing.Size(25, 23)
        Me.TreeLink17.TabIndex = 41
        Me.TreeLink17.TabStop = False
        '
        'TreeLink24
        '
        Me.TreeLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink24.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink24.DescriptionLabel = Nothing
        Me.TreeLink24.LinkLabel = Nothing
        Me.TreeLink24.LinkSourceCode = ""
        Me.TreeLink24.LinkTextBox = Me.OtherAmtTextBox
        Me.TreeLink24.Location = New System.Drawing.Point(772, 387)
        Me.TreeLink24.Name = "TreeLink24"
        Me.TreeLink24.Prompt = ""
        Me.TreeLink24.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink24.TabIndex = 41
        Me.TreeLink24.TabStop = False
        '
        'TreeLink23
        '
        Me.TreeLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink23.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink23.DescriptionLabel = Nothing
        Me.TreeLink23.LinkLabel = Nothing
        Me.TreeLink23.LinkSourceCode = ""
        Me.TreeLink23.LinkTextBox = Me.ConvCodeTextBox
        Me.TreeLink23.Location = New System.Drawing.Point(772, 361)
        Me.TreeLink23.Name = "TreeLink23"
        Me.TreeLink23.Prompt = ""
        Me.TreeLink23.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink23.TabIndex = 41
        Me.TreeLink23.TabStop = False
        '
        'TreeLink15
        '
        Me.TreeLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink15.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink15.DescriptionLabel = Nothing
        Me.TreeLink15.LinkLabel = Nothing
        Me.TreeLink15.LinkSourceCode = ""
        Me.TreeLink15.LinkTextBox = Me.TransDateTextBox
        Me.TreeLink15.Location = New System.Drawing.Point(772, 131)
        Me.TreeLink15.Name = "TreeLink15"
        Me.TreeLink15.Prompt = ""
        Me.TreeLink15.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink15.TabIndex = 41
        Me.TreeLink15.TabStop = False
        '
        'TreeLink14
        '
        Me.TreeLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink14.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink14.DescriptionLabel = Nothing
        Me.TreeLink14.LinkLabel = Nothing
        Me.TreeLink14.LinkSourceCode = ""
        Me.TreeLink14.LinkTextBox = Me.PeriodTextBox
        Me.TreeLink14.Location = New System.Drawing.Point(772, 105)
        Me.TreeLink14.Name = "TreeLink14"
        Me.TreeLink14.Prompt = ""
        Me.TreeLink14.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink14.TabIndex = 41
        Me.TreeLink14.TabStop = False
        '
        'TreeLink12
        '
        Me.TreeLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink12.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink12.DescriptionLabel = Nothing
        Me.TreeLink12.LinkLabel = Nothing
        Me.TreeLink12.LinkSourceCode = ""
        Me.TreeLink12.LinkTextBox = Me.JrnalSrceTextBox
        Me.TreeLink12.Location = New System.Drawing.Point(772, 42)
        Me.TreeLink12.Name = "TreeLink12"
        Me.TreeLink12.Prompt = ""
        Me.TreeLink12.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink12.TabIndex = 41
        Me.TreeLink12.TabStop = False
        '
        'TreeLink11
        '
        Me.TreeLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink11.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink11.DescriptionLabel = Nothing
        Me.TreeLink11.LinkLabel = Nothing
        Me.TreeLink11.LinkSourceCode = ""
        Me.TreeLink11.LinkTextBox = Me.JrnalTypeTextBox
        Me.TreeLink11.Location = New System.Drawing.Point(772, 16)
        Me.TreeLink11.Name = "TreeLink11"
        Me.TreeLink11.Prompt = ""
        Me.TreeLink11.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink11.TabIndex = 41
        Me.TreeLink11.TabStop = False
        '
        'navAnalysisCode
        '
        Me.navAnalysisCode.Controls.Add(Me.TreeLink10)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink9)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink6)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink3)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink8)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink7)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink5)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink4)
        Me.navAnalysisCode.Controls.Add(Me.TreeLink2)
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
        Me.navAnalysisCode.Size = New System.Drawing.Size(956, 505)
        Me.navAnalysisCode.Text = "navAnalysisCode"
        '
        'TreeLink10
        '
        Me.TreeLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink10.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink10.DescriptionLabel = Nothing
        Me.TreeLink10.LinkLabel = Nothing
        Me.TreeLink10.LinkSourceCode = ""
        Me.TreeLink10.LinkTextBox = Me.AnalT9TextBox
        Me.TreeLink10.Location = New System.Drawing.Point(755, 289)
        Me.TreeLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink10.Name = "TreeLink10"
        Me.TreeLink10.Prompt = ""
        Me.TreeLink10.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink10.TabIndex = 19
        Me.TreeLink10.TabStop = False
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(261, 289)
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT9TextBox.TabIndex = 9
        '
        'TreeLink9
        '
        Me.TreeLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink9.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink9.DescriptionLabel = Nothing
        Me.TreeLink9.LinkLabel = Nothing
        Me.TreeLink9.LinkSourceCode = ""
        Me.TreeLink9.LinkTextBox = Me.AnalT8TextBox
        Me.TreeLink9.Location = New System.Drawing.Point(755, 263)
        Me.TreeLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink9.Name = "TreeLink9"
        Me.TreeLink9.Prompt = ""
        Me.TreeLink9.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink9.TabIndex = 19
        Me.TreeLink9.TabStop = False
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(261, 263)
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT8TextBox.TabIndex = 8
        '
        'TreeLink6
        '
        Me.TreeLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink6.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink6.DescriptionLabel = Nothing
        Me.TreeLink6.LinkLabel = Nothing
        Me.TreeLink6.LinkSourceCode = ""
        Me.TreeLink6.LinkTextBox = Me.AnalT5TextBox
        Me.TreeLink6.Location = New System.Drawing.Point(755, 185)
        Me.TreeLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink6.Name = "TreeLink6"
        Me.TreeLink6.Prompt = ""
        Me.TreeLink6.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink6.TabIndex = 19
        Me.TreeLink6.TabStop = False
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(261, 185)
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT5TextBox.TabIndex = 5
        '
        'TreeLink3
        '
        Me.TreeLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink3.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink3.DescriptionLabel = Nothing
        Me.TreeLink3.LinkLabel = Nothing
        Me.TreeLink3.LinkSourceCode = ""
        Me.TreeLink3.LinkTextBox = Me.AnalT2TextBox
        Me.TreeLink3.Location = New System.Drawing.Point(755, 107)
        Me.TreeLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink3.Name = "TreeLink3"
        Me.TreeLink3.Prompt = ""
        Me.TreeLink3.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink3.TabIndex = 19
        Me.TreeLink3.TabStop = False
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(261, 107)
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT2TextBox.TabIndex = 2
        '
        'TreeLink8
        '
        Me.TreeLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink8.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink8.DescriptionLabel = Nothing
        Me.TreeLink8.LinkLabel = Nothing
        Me.TreeLink8.LinkSourceCode = ""
        Me.TreeLink8.LinkTextBox = Me.AnalT7TextBox
        Me.TreeLink8.Location = New System.Drawing.Point(755, 237)
        Me.TreeLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink8.Name = "TreeLink8"
        Me.TreeLink8.Prompt = ""
        Me.TreeLink8.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink8.TabIndex = 19
        Me.TreeLink8.TabStop = False
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(261, 237)
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT7TextBox.TabIndex = 7
        '
        'TreeLink7
        '
        Me.TreeLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink7.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink7.DescriptionLabel = Nothing
        Me.TreeLink7.LinkLabel = Nothing
        Me.TreeLink7.LinkSourceCode = ""
        Me.TreeLink7.LinkTextBox = Me.AnalT6TextBox
        Me.TreeLink7.Location = New System.Drawing.Point(755, 211)
        Me.TreeLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink7.Name = "TreeLink7"
        Me.TreeLink7.Prompt = ""
        Me.TreeLink7.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink7.TabIndex = 19
        Me.TreeLink7.TabStop = False
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(261, 211)
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT6TextBox.TabIndex = 6
        '
        'TreeLink5
        '
        Me.TreeLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink5.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink5.DescriptionLabel = Nothing
        Me.TreeLink5.LinkLabel = Nothing
        Me.TreeLink5.LinkSourceCode = ""
        Me.TreeLink5.LinkTextBox = Me.AnalT4TextBox
        Me.TreeLink5.Location = New System.Drawing.Point(755, 159)
        Me.TreeLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink5.Name = "TreeLink5"
        Me.TreeLink5.Prompt = ""
        Me.TreeLink5.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink5.TabIndex = 19
        Me.TreeLink5.TabStop = False
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(261, 159)
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT4TextBox.TabIndex = 4
        '
        'TreeLink4
        '
        Me.TreeLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink4.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink4.DescriptionLabel = Nothing
        Me.TreeLink4.LinkLabel = Nothing
        Me.TreeLink4.LinkSourceCode = ""
        Me.TreeLink4.LinkTextBox = Me.AnalT3TextBox
        Me.TreeLink4.Location = New System.Drawing.Point(755, 133)
        Me.TreeLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink4.Name = "TreeLink4"
        Me.TreeLink4.Prompt = ""
        Me.TreeLink4.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink4.TabIndex = 19
        Me.TreeLink4.TabStop = False
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(261, 133)
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT3TextBox.TabIndex = 3
        '
        'TreeLink2
        '
        Me.TreeLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink2.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink2.DescriptionLabel = Nothing
        Me.TreeLink2.LinkLabel = Nothing
        Me.TreeLink2.LinkSourceCode = ""
        Me.TreeLink2.LinkTextBox = Me.AnalT1TextBox
        Me.TreeLink2.Location = New System.Drawing.Point(755, 79)
        Me.TreeLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink2.Name = "TreeLink2"
        Me.TreeLink2.Prompt = ""
        Me.TreeLink2.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink2.TabIndex = 19
        Me.TreeLink2.TabStop = False
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(261, 79)
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT1TextBox.TabIndex = 1
        '
        'TreeLink1
        '
        Me.TreeLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink1.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink1.DescriptionLabel = Nothing
        Me.TreeLink1.LinkLabel = Nothing
        Me.TreeLink1.LinkSourceCode = ""
        Me.TreeLink1.LinkTextBox = Me.AnalT0TextBox
        Me.TreeLink1.Location = New System.Drawing.Point(755, 51)
        Me.TreeLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink1.Name = "TreeLink1"
        Me.TreeLink1.Prompt = ""
        Me.TreeLink1.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink1.TabIndex = 19
        Me.TreeLink1.TabStop = False
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(261, 51)
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(488, 22)
        Me.AnalT0TextBox.TabIndex = 0
        '
        'navExtDesc
        '
        Me.navExtDesc.Controls.Add(Me.TreeLink42)
        Me.navExtDesc.Controls.Add(Me.TreeLink41)
        Me.navExtDesc.Controls.Add(Me.TreeLink40)
        Me.navExtDesc.Controls.Add(Me.TreeLink39)
        Me.navExtDesc.Controls.Add(Me.TreeLink38)
        Me.navExtDesc.Controls.Add(Me.TreeLink37)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn6Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn6KryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn5Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn5KryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn4Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn4KryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn3Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn3KryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn2Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn2KryptonTextBox)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn1Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn1KryptonTextBox)
        Me.navExtDesc.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtDesc.Location = New System.Drawing.Point(0, 0)
        Me.navExtDesc.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtDesc.Name = "navExtDesc"
        Me.navExtDesc.Size = New System.Drawing.Size(956, 505)
        Me.navExtDesc.Text = "Extended Desciptions"
        '
        'TreeLink42
        '
        Me.TreeLink42.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink42.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink42.DescriptionLabel = Nothing
        Me.TreeLink42.LinkLabel = Nothing
        Me.TreeLink42.LinkSourceCode = ""
        Me.TreeLink42.LinkTextBox = Me.ExtDescriptn6KryptonTextBox
        Me.TreeLink42.Location = New System.Drawing.Point(566, 194)
        Me.TreeLink42.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink42.Name = "TreeLink42"
        Me.TreeLink42.Prompt = ""
        Me.TreeLink42.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink42.TabIndex = 20
        Me.TreeLink42.TabStop = False
        '
        'ExtDescriptn6KryptonTextBox
        '
        Me.ExtDescriptn6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn6KryptonTextBox.Location = New System.Drawing.Point(229, 194)
        Me.ExtDescriptn6KryptonTextBox.Name = "ExtDescriptn6KryptonTextBox"
        Me.ExtDescriptn6KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn6KryptonTextBox.TabIndex = 11
        '
        'TreeLink41
        '
        Me.TreeLink41.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink41.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink41.DescriptionLabel = Nothing
        Me.TreeLink41.LinkLabel = Nothing
        Me.TreeLink41.LinkSourceCode = ""
        Me.TreeLink41.LinkTextBox = Me.ExtDescriptn5KryptonTextBox
        Me.TreeLink41.Location = New System.Drawing.Point(566, 166)
        Me.TreeLink41.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink41.Name = "TreeLink41"
        Me.TreeLink41.Prompt = ""
        Me.TreeLink41.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink41.TabIndex = 20
        Me.TreeLink41.TabStop = False
        '
        'ExtDescriptn5KryptonTextBox
        '
        Me.ExtDescriptn5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn5KryptonTextBox.Location = New System.Drawing.Point(229, 166)
        Me.ExtDescriptn5KryptonTextBox.Name = "ExtDescriptn5KryptonTextBox"
        Me.ExtDescriptn5KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn5KryptonTextBox.TabIndex = 9
        '
        'TreeLink40
        '
        Me.TreeLink40.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink40.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink40.DescriptionLabel = Nothing
        Me.TreeLink40.LinkLabel = Nothing
        Me.TreeLink40.LinkSourceCode = ""
        Me.TreeLink40.LinkTextBox = Me.ExtDescriptn4KryptonTextBox
        Me.TreeLink40.Location = New System.Drawing.Point(566, 138)
        Me.TreeLink40.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink40.Name = "TreeLink40"
        Me.TreeLink40.Prompt = ""
        Me.TreeLink40.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink40.TabIndex = 20
        Me.TreeLink40.TabStop = False
        '
        'ExtDescriptn4KryptonTextBox
        '
        Me.ExtDescriptn4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn4KryptonTextBox.Location = New System.Drawing.Point(229, 138)
        Me.ExtDescriptn4KryptonTextBox.Name = "ExtDescriptn4KryptonTextBox"
        Me.ExtDescriptn4KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn4KryptonTextBox.TabIndex = 7
        '
        'TreeLink39
        '
        Me.TreeLink39.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink39.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink39.DescriptionLabel = Nothing
        Me.TreeLink39.LinkLabel = Nothing
        Me.TreeLink39.LinkSourceCode = ""
        Me.TreeLink39.LinkTextBox = Me.ExtDescriptn3KryptonTextBox
        Me.TreeLink39.Location = New System.Drawing.Point(566, 110)
        Me.TreeLink39.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink39.Name = "TreeLink39"
        Me.TreeLink39.Prompt = ""
        Me.TreeLink39.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink39.TabIndex = 20
        Me.TreeLink39.TabStop = False
        '
        'ExtDescriptn3KryptonTextBox
        '
        Me.ExtDescriptn3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn3KryptonTextBox.Location = New System.Drawing.Point(229, 110)
        Me.ExtDescriptn3KryptonTextBox.Name = "ExtDescriptn3KryptonTextBox"
        Me.ExtDescriptn3KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn3KryptonTextBox.TabIndex = 5
        '
        'TreeLink38
        '
        Me.TreeLink38.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink38.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink38.DescriptionLabel = Nothing
        Me.TreeLink38.LinkLabel = Nothing
        Me.TreeLink38.LinkSourceCode = ""
        Me.TreeLink38.LinkTextBox = Me.ExtDescriptn2KryptonTextBox
        Me.TreeLink38.Location = New System.Drawing.Point(566, 83)
        Me.TreeLink38.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink38.Name = "TreeLink38"
        Me.TreeLink38.Prompt = ""
        Me.TreeLink38.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink38.TabIndex = 20
        Me.TreeLink38.TabStop = False
        '
        'ExtDescriptn2KryptonTextBox
        '
        Me.ExtDescriptn2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn2KryptonTextBox.Location = New System.Drawing.Point(229, 82)
        Me.ExtDescriptn2KryptonTextBox.Name = "ExtDescriptn2KryptonTextBox"
        Me.ExtDescriptn2KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn2KryptonTextBox.TabIndex = 3
        '
        'TreeLink37
        '
        Me.TreeLink37.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink37.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink37.DescriptionLabel = Nothing
        Me.TreeLink37.LinkLabel = Nothing
        Me.TreeLink37.LinkSourceCode = ""
        Me.TreeLink37.LinkTextBox = Me.ExtDescriptn1KryptonTextBox
        Me.TreeLink37.Location = New System.Drawing.Point(566, 54)
        Me.TreeLink37.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink37.Name = "TreeLink37"
        Me.TreeLink37.Prompt = ""
        Me.TreeLink37.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink37.TabIndex = 20
        Me.TreeLink37.TabStop = False
        '
        'ExtDescriptn1KryptonTextBox
        '
        Me.ExtDescriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDescriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn1KryptonTextBox.Location = New System.Drawing.Point(229, 54)
        Me.ExtDescriptn1KryptonTextBox.Name = "ExtDescriptn1KryptonTextBox"
        Me.ExtDescriptn1KryptonTextBox.Size = New System.Drawing.Size(330, 22)
        Me.ExtDescriptn1KryptonTextBox.TabIndex = 1
        '
        'navExtLedger
        '
        Me.navExtLedger.Controls.Add(Me.TreeLink53)
        Me.navExtLedger.Controls.Add(Me.TreeLink52)
        Me.navExtLedger.Controls.Add(Me.TreeLink43)
        Me.navExtLedger.Controls.Add(Me.TreeLink51)
        Me.navExtLedger.Controls.Add(Me.TreeLink44)
        Me.navExtLedger.Controls.Add(Me.TreeLink50)
        Me.navExtLedger.Controls.Add(Me.TreeLink45)
        Me.navExtLedger.Controls.Add(Me.TreeLink49)
        Me.navExtLedger.Controls.Add(Me.TreeLink46)
        Me.navExtLedger.Controls.Add(Me.TreeLink48)
        Me.navExtLedger.Controls.Add(Me.TreeLink47)
        Me.navExtLedger.Controls.Add(Me.MemoAmtLabel)
        Me.navExtLedger.Controls.Add(Me.MemoAmtKryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDesc4Label)
        Me.navExtLedger.Controls.Add(Me.ExtDesc4KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDesc3Label)
        Me.navExtLedger.Controls.Add(Me.ExtDesc3KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDesc2Label)
        Me.navExtLedger.Controls.Add(Me.ExtDesc2KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDesc1Label)
        Me.navExtLedger.Controls.Add(Me.ExtDesc1KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDesc0Label)
        Me.navExtLedger.Controls.Add(Me.ExtDesc0KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDate4Label)
        Me.navExtLedger.Controls.Add(Me.ExtDate4KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDate3Label)
        Me.navExtLedger.Controls.Add(Me.ExtDate3KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDate2Label)
        Me.navExtLedger.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDate1Label)
        Me.navExtLedger.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.navExtLedger.Controls.Add(Me.ExtDate0Label)
        Me.navExtLedger.Controls.Add(Me.ExtDate0KryptonTextBox)
        Me.navExtLedger.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtLedger.Location = New System.Drawing.Point(0, 0)
        Me.navExtLedger.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtLedger.Name = "navExtLedger"
        Me.navExtLedger.Size = New System.Drawing.Size(956, 505)
        Me.navExtLedger.Text = "Extended Ledger"
        '
        'TreeLink53
        '
        Me.TreeLink53.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink53.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink53.DescriptionLabel = Nothing
        Me.TreeLink53.LinkLabel = Nothing
        Me.TreeLink53.LinkSourceCode = ""
        Me.TreeLink53.LinkTextBox = Me.MemoAmtKryptonTextBox
        Me.TreeLink53.Location = New System.Drawing.Point(692, 360)
        Me.TreeLink53.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink53.Name = "TreeLink53"
        Me.TreeLink53.Prompt = ""
        Me.TreeLink53.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink53.TabIndex = 25
        Me.TreeLink53.TabStop = False
        '
        'MemoAmtKryptonTextBox
        '
        Me.MemoAmtKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "MemoAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MemoAmtKryptonTextBox.Location = New System.Drawing.Point(226, 360)
        Me.MemoAmtKryptonTextBox.Name = "MemoAmtKryptonTextBox"
        Me.MemoAmtKryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.MemoAmtKryptonTextBox.TabIndex = 21
        '
        'TreeLink52
        '
        Me.TreeLink52.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink52.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink52.DescriptionLabel = Nothing
        Me.TreeLink52.LinkLabel = Nothing
        Me.TreeLink52.LinkSourceCode = ""
        Me.TreeLink52.LinkTextBox = Me.ExtDesc4KryptonTextBox
        Me.TreeLink52.Location = New System.Drawing.Point(692, 314)
        Me.TreeLink52.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink52.Name = "TreeLink52"
        Me.TreeLink52.Prompt = ""
        Me.TreeLink52.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink52.TabIndex = 25
        Me.TreeLink52.TabStop = False
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(226, 314)
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 19
        '
        'TreeLink43
        '
        Me.TreeLink43.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink43.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink43.DescriptionLabel = Nothing
        Me.TreeLink43.LinkLabel = Nothing
        Me.TreeLink43.LinkSourceCode = ""
        Me.TreeLink43.LinkTextBox = Me.ExtDate4KryptonTextBox
        Me.TreeLink43.Location = New System.Drawing.Point(692, 155)
        Me.TreeLink43.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink43.Name = "TreeLink43"
        Me.TreeLink43.Prompt = ""
        Me.TreeLink43.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink43.TabIndex = 25
        Me.TreeLink43.TabStop = False
        '
        'ExtDate4KryptonTextBox
        '
        Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(226, 155)
        Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
        Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDate4KryptonTextBox.TabIndex = 9
        '
        'TreeLink51
        '
        Me.TreeLink51.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink51.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink51.DescriptionLabel = Nothing
        Me.TreeLink51.LinkLabel = Nothing
        Me.TreeLink51.LinkSourceCode = ""
        Me.TreeLink51.LinkTextBox = Me.ExtDesc3KryptonTextBox
        Me.TreeLink51.Location = New System.Drawing.Point(692, 286)
        Me.TreeLink51.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink51.Name = "TreeLink51"
        Me.TreeLink51.Prompt = ""
        Me.TreeLink51.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink51.TabIndex = 26
        Me.TreeLink51.TabStop = False
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(226, 286)
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 17
        '
        'TreeLink44
        '
        Me.TreeLink44.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink44.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink44.DescriptionLabel = Nothing
        Me.TreeLink44.LinkLabel = Nothing
        Me.TreeLink44.LinkSourceCode = ""
        Me.TreeLink44.LinkTextBox = Me.ExtDate3KryptonTextBox
        Me.TreeLink44.Location = New System.Drawing.Point(692, 127)
        Me.TreeLink44.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink44.Name = "TreeLink44"
        Me.TreeLink44.Prompt = ""
        Me.TreeLink44.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink44.TabIndex = 26
        Me.TreeLink44.TabStop = False
        '
        'ExtDate3KryptonTextBox
        '
        Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(226, 127)
        Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
        Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDate3KryptonTextBox.TabIndex = 7
        '
        'TreeLink50
        '
        Me.TreeLink50.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink50.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink50.DescriptionLabel = Nothing
        Me.TreeLink50.LinkLabel = Nothing
        Me.TreeLink50.LinkSourceCode = ""
        Me.TreeLink50.LinkTextBox = Me.ExtDesc2KryptonTextBox
        Me.TreeLink50.Location = New System.Drawing.Point(692, 258)
        Me.TreeLink50.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink50.Name = "TreeLink50"
        Me.TreeLink50.Prompt = ""
        Me.TreeLink50.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink50.TabIndex = 24
        Me.TreeLink50.TabStop = False
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(226, 258)
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 15
        '
        'TreeLink45
        '
        Me.TreeLink45.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink45.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink45.DescriptionLabel = Nothing
        Me.TreeLink45.LinkLabel = Nothing
        Me.TreeLink45.LinkSourceCode = ""
        Me.TreeLink45.LinkTextBox = Me.ExtDate2KryptonTextBox
        Me.TreeLink45.Location = New System.Drawing.Point(692, 99)
        Me.TreeLink45.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink45.Name = "TreeLink45"
        Me.TreeLink45.Prompt = ""
        Me.TreeLink45.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink45.TabIndex = 24
        Me.TreeLink45.TabStop = False
        '
        'ExtDate2KryptonTextBox
        '
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(226, 99)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDate2KryptonTextBox.TabIndex = 5
        '
        'TreeLink49
        '
        Me.TreeLink49.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink49.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink49.DescriptionLabel = Nothing
        Me.TreeLink49.LinkLabel = Nothing
        Me.TreeLink49.LinkSourceCode = ""
        Me.TreeLink49.LinkTextBox = Me.ExtDesc1KryptonTextBox
        Me.TreeLink49.Location = New System.Drawing.Point(692, 231)
        Me.TreeLink49.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink49.Name = "TreeLink49"
        Me.TreeLink49.Prompt = ""
        Me.TreeLink49.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink49.TabIndex = 22
        Me.TreeLink49.TabStop = False
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(226, 230)
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 13
        '
        'TreeLink46
        '
        Me.TreeLink46.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink46.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink46.DescriptionLabel = Nothing
        Me.TreeLink46.LinkLabel = Nothing
        Me.TreeLink46.LinkSourceCode = ""
        Me.TreeLink46.LinkTextBox = Me.ExtDate1KryptonTextBox
        Me.TreeLink46.Location = New System.Drawing.Point(692, 72)
        Me.TreeLink46.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink46.Name = "TreeLink46"
        Me.TreeLink46.Prompt = ""
        Me.TreeLink46.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink46.TabIndex = 22
        Me.TreeLink46.TabStop = False
        '
        'ExtDate1KryptonTextBox
        '
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(226, 71)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDate1KryptonTextBox.TabIndex = 3
        '
        'TreeLink48
        '
        Me.TreeLink48.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink48.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink48.DescriptionLabel = Nothing
        Me.TreeLink48.LinkLabel = Nothing
        Me.TreeLink48.LinkSourceCode = ""
        Me.TreeLink48.LinkTextBox = Me.ExtDesc0KryptonTextBox
        Me.TreeLink48.Location = New System.Drawing.Point(692, 202)
        Me.TreeLink48.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink48.Name = "TreeLink48"
        Me.TreeLink48.Prompt = ""
        Me.TreeLink48.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink48.TabIndex = 23
        Me.TreeLink48.TabStop = False
        '
        'ExtDesc0KryptonTextBox
        '
        Me.ExtDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0KryptonTextBox.Location = New System.Drawing.Point(226, 202)
        Me.ExtDesc0KryptonTextBox.Name = "ExtDesc0KryptonTextBox"
        Me.ExtDesc0KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDesc0KryptonTextBox.TabIndex = 11
        '
        'TreeLink47
        '
        Me.TreeLink47.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink47.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink47.DescriptionLabel = Nothing
        Me.TreeLink47.LinkLabel = Nothing
        Me.TreeLink47.LinkSourceCode = ""
        Me.TreeLink47.LinkTextBox = Me.ExtDate0KryptonTextBox
        Me.TreeLink47.Location = New System.Drawing.Point(692, 43)
        Me.TreeLink47.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink47.Name = "TreeLink47"
        Me.TreeLink47.Prompt = ""
        Me.TreeLink47.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink47.TabIndex = 23
        Me.TreeLink47.TabStop = False
        '
        'ExtDate0KryptonTextBox
        '
        Me.ExtDate0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "ExtDate0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate0KryptonTextBox.Location = New System.Drawing.Point(226, 43)
        Me.ExtDate0KryptonTextBox.Name = "ExtDate0KryptonTextBox"
        Me.ExtDate0KryptonTextBox.Size = New System.Drawing.Size(459, 22)
        Me.ExtDate0KryptonTextBox.TabIndex = 1
        '
        'navWorkSpace
        '
        Me.navWorkSpace.Controls.Add(Me.TreeLink36)
        Me.navWorkSpace.Controls.Add(Me.TreeLink35)
        Me.navWorkSpace.Controls.Add(Me.TreeLink32)
        Me.navWorkSpace.Controls.Add(Me.TreeLink29)
        Me.navWorkSpace.Controls.Add(Me.TreeLink34)
        Me.navWorkSpace.Controls.Add(Me.TreeLink31)
        Me.navWorkSpace.Controls.Add(Me.TreeLink28)
        Me.navWorkSpace.Controls.Add(Me.TreeLink33)
        Me.navWorkSpace.Controls.Add(Me.TreeLink30)
        Me.navWorkSpace.Controls.Add(Me.TreeLink27)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace9Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace9KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace8Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace8KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace7Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace7KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace6Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace6KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace5Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace5KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace4Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace4KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace3Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace3KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace2Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace2KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace1Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace1KryptonTextBox)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace0Label)
        Me.navWorkSpace.Controls.Add(Me.WorkSpace0KryptonTextBox)
        Me.navWorkSpace.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navWorkSpace.Location = New System.Drawing.Point(0, 0)
        Me.navWorkSpace.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navWorkSpace.Name = "navWorkSpace"
        Me.navWorkSpace.Size = New System.Drawing.Size(956, 505)
        Me.navWorkSpace.Text = "Work Space"
        '
        'TreeLink36
        '
        Me.TreeLink36.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink36.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink36.DescriptionLabel = Nothing
        Me.TreeLink36.LinkLabel = Nothing
        Me.TreeLink36.LinkSourceCode = ""
        Me.TreeLink36.LinkTextBox = Me.WorkSpace9KryptonTextBox
        Me.TreeLink36.Location = New System.Drawing.Point(772, 396)
        Me.TreeLink36.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink36.Name = "TreeLink36"
        Me.TreeLink36.Prompt = ""
        Me.TreeLink36.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink36.TabIndex = 20
        Me.TreeLink36.TabStop = False
        '
        'WorkSpace9KryptonTextBox
        '
        Me.WorkSpace9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace9KryptonTextBox.Location = New System.Drawing.Point(261, 396)
        Me.WorkSpace9KryptonTextBox.Name = "WorkSpace9KryptonTextBox"
        Me.WorkSpace9KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace9KryptonTextBox.TabIndex = 9
        '
        'TreeLink35
        '
        Me.TreeLink35.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink35.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink35.DescriptionLabel = Nothing
        Me.TreeLink35.LinkLabel = Nothing
        Me.TreeLink35.LinkSourceCode = ""
        Me.TreeLink35.LinkTextBox = Me.WorkSpace8KryptonTextBox
        Me.TreeLink35.Location = New System.Drawing.Point(772, 359)
        Me.TreeLink35.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink35.Name = "TreeLink35"
        Me.TreeLink35.Prompt = ""
        Me.TreeLink35.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink35.TabIndex = 20
        Me.TreeLink35.TabStop = False
        '
        'WorkSpace8KryptonTextBox
        '
        Me.WorkSpace8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace8KryptonTextBox.Location = New System.Drawing.Point(261, 357)
        Me.WorkSpace8KryptonTextBox.Name = "WorkSpace8KryptonTextBox"
        Me.WorkSpace8KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace8KryptonTextBox.TabIndex = 8
        '
        'TreeLink32
        '
        Me.TreeLink32.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink32.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink32.DescriptionLabel = Nothing
        Me.TreeLink32.LinkLabel = Nothing
        Me.TreeLink32.LinkSourceCode = ""
        Me.TreeLink32.LinkTextBox = Me.WorkSpace5KryptonTextBox
        Me.TreeLink32.Location = New System.Drawing.Point(772, 240)
        Me.TreeLink32.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink32.Name = "TreeLink32"
        Me.TreeLink32.Prompt = ""
        Me.TreeLink32.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink32.TabIndex = 20
        Me.TreeLink32.TabStop = False
        '
        'WorkSpace5KryptonTextBox
        '
        Me.WorkSpace5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace5KryptonTextBox.Location = New System.Drawing.Point(261, 240)
        Me.WorkSpace5KryptonTextBox.Name = "WorkSpace5KryptonTextBox"
        Me.WorkSpace5KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace5KryptonTextBox.TabIndex = 5
        '
        'TreeLink29
        '
        Me.TreeLink29.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink29.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink29.DescriptionLabel = Nothing
        Me.TreeLink29.LinkLabel = Nothing
        Me.TreeLink29.LinkSourceCode = ""
        Me.TreeLink29.LinkTextBox = Me.WorkSpace2KryptonTextBox
        Me.TreeLink29.Location = New System.Drawing.Point(772, 123)
        Me.TreeLink29.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink29.Name = "TreeLink29"
        Me.TreeLink29.Prompt = ""
        Me.TreeLink29.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink29.TabIndex = 20
        Me.TreeLink29.TabStop = False
        '
        'WorkSpace2KryptonTextBox
        '
        Me.WorkSpace2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace2KryptonTextBox.Location = New System.Drawing.Point(261, 123)
        Me.WorkSpace2KryptonTextBox.Name = "WorkSpace2KryptonTextBox"
        Me.WorkSpace2KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace2KryptonTextBox.TabIndex = 2
        '
        'TreeLink34
        '
        Me.TreeLink34.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink34.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink34.DescriptionLabel = Nothing
        Me.TreeLink34.LinkLabel = Nothing
        Me.TreeLink34.LinkSourceCode = ""
        Me.TreeLink34.LinkTextBox = Me.WorkSpace7KryptonTextBox
        Me.TreeLink34.Location = New System.Drawing.Point(772, 320)
        Me.TreeLink34.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink34.Name = "TreeLink34"
        Me.TreeLink34.Prompt = ""
        Me.TreeLink34.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink34.TabIndex = 20
        Me.TreeLink34.TabStop = False
        '
        'WorkSpace7KryptonTextBox
        '
        Me.WorkSpace7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace7KryptonTextBox.Location = New System.Drawing.Point(261, 318)
        Me.WorkSpace7KryptonTextBox.Name = "WorkSpace7KryptonTextBox"
        Me.WorkSpace7KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace7KryptonTextBox.TabIndex = 7
        '
        'TreeLink31
        '
        Me.TreeLink31.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink31.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink31.DescriptionLabel = Nothing
        Me.TreeLink31.LinkLabel = Nothing
        Me.TreeLink31.LinkSourceCode = ""
        Me.TreeLink31.LinkTextBox = Me.WorkSpace4KryptonTextBox
        Me.TreeLink31.Location = New System.Drawing.Point(772, 201)
        Me.TreeLink31.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink31.Name = "TreeLink31"
        Me.TreeLink31.Prompt = ""
        Me.TreeLink31.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink31.TabIndex = 20
        Me.TreeLink31.TabStop = False
        '
        'WorkSpace4KryptonTextBox
        '
        Me.WorkSpace4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace4KryptonTextBox.Location = New System.Drawing.Point(261, 201)
        Me.WorkSpace4KryptonTextBox.Name = "WorkSpace4KryptonTextBox"
        Me.WorkSpace4KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace4KryptonTextBox.TabIndex = 4
        '
        'TreeLink28
        '
        Me.TreeLink28.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink28.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink28.DescriptionLabel = Nothing
        Me.TreeLink28.LinkLabel = Nothing
        Me.TreeLink28.LinkSourceCode = ""
        Me.TreeLink28.LinkTextBox = Me.WorkSpace1KryptonTextBox
        Me.TreeLink28.Location = New System.Drawing.Point(772, 84)
        Me.TreeLink28.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink28.Name = "TreeLink28"
        Me.TreeLink28.Prompt = ""
        Me.TreeLink28.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink28.TabIndex = 20
        Me.TreeLink28.TabStop = False
        '
        'WorkSpace1KryptonTextBox
        '
        Me.WorkSpace1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace1KryptonTextBox.Location = New System.Drawing.Point(261, 84)
        Me.WorkSpace1KryptonTextBox.Name = "WorkSpace1KryptonTextBox"
        Me.WorkSpace1KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace1KryptonTextBox.TabIndex = 1
        '
        'TreeLink33
        '
        Me.TreeLink33.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink33.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink33.DescriptionLabel = Nothing
        Me.TreeLink33.LinkLabel = Nothing
        Me.TreeLink33.LinkSourceCode = ""
        Me.TreeLink33.LinkTextBox = Me.WorkSpace6KryptonTextBox
        Me.TreeLink33.Location = New System.Drawing.Point(772, 281)
        Me.TreeLink33.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink33.Name = "TreeLink33"
        Me.TreeLink33.Prompt = ""
        Me.TreeLink33.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink33.TabIndex = 20
        Me.TreeLink33.TabStop = False
        '
        'WorkSpace6KryptonTextBox
        '
        Me.WorkSpace6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace6KryptonTextBox.Location = New System.Drawing.Point(261, 279)
        Me.WorkSpace6KryptonTextBox.Name = "WorkSpace6KryptonTextBox"
        Me.WorkSpace6KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace6KryptonTextBox.TabIndex = 6
        '
        'TreeLink30
        '
        Me.TreeLink30.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink30.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink30.DescriptionLabel = Nothing
        Me.TreeLink30.LinkLabel = Nothing
        Me.TreeLink30.LinkSourceCode = ""
        Me.TreeLink30.LinkTextBox = Me.WorkSpace3KryptonTextBox
        Me.TreeLink30.Location = New System.Drawing.Point(772, 162)
        Me.TreeLink30.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink30.Name = "TreeLink30"
        Me.TreeLink30.Prompt = ""
        Me.TreeLink30.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink30.TabIndex = 20
        Me.TreeLink30.TabStop = False
        '
        'WorkSpace3KryptonTextBox
        '
        Me.WorkSpace3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace3KryptonTextBox.Location = New System.Drawing.Point(261, 162)
        Me.WorkSpace3KryptonTextBox.Name = "WorkSpace3KryptonTextBox"
        Me.WorkSpace3KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace3KryptonTextBox.TabIndex = 3
        '
        'TreeLink27
        '
        Me.TreeLink27.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink27.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink27.DescriptionLabel = Nothing
        Me.TreeLink27.LinkLabel = Nothing
        Me.TreeLink27.LinkSourceCode = ""
        Me.TreeLink27.LinkTextBox = Me.WorkSpace0KryptonTextBox
        Me.TreeLink27.Location = New System.Drawing.Point(772, 45)
        Me.TreeLink27.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink27.Name = "TreeLink27"
        Me.TreeLink27.Prompt = ""
        Me.TreeLink27.Size = New System.Drawing.Size(25, 22)
        Me.TreeLink27.TabIndex = 20
        Me.TreeLink27.TabStop = False
        '
        'WorkSpace0KryptonTextBox
        '
        Me.WorkSpace0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LILineBindingSource, "WorkSpace0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkSpace0KryptonTextBox.Location = New System.Drawing.Point(261, 45)
        Me.WorkSpace0KryptonTextBox.Name = "WorkSpace0KryptonTextBox"
        Me.WorkSpace0KryptonTextBox.Size = New System.Drawing.Size(505, 22)
        Me.WorkSpace0KryptonTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.readonly2)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.UpdatedLabel)
        Me.KryptonPanel1.Controls.Add(Me.LookUpLabel)
        Me.KryptonPanel1.Controls.Add(Me.LineNoLabel)
        Me.KryptonPanel1.Controls.Add(Me.LiCodeLabel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(958, 74)
        Me.KryptonPanel1.TabIndex = 0
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.UpdatedTextBox)
        Me.readonly2.Controls.Add(Me.LookUpTextBox)
        Me.readonly2.Location = New System.Drawing.Point(622, 4)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(176, 62)
        Me.readonly2.TabIndex = 7
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.LineNoTextBox)
        Me.key.Controls.Add(Me.LiCodeTextBox)
        Me.key.Location = New System.Drawing.Point(230, 4)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(208, 61)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "LI"
        Me.QueryLink1.LinkTextBox = Me.LiCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(138, 4)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'LILineUI
        '
        Me.Size = New System.Drawing.Size(960, 697)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LILineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navGeneral.ResumeLayout(False)
        Me.navAnalysisCode.ResumeLayout(False)
        Me.navExtDesc.ResumeLayout(False)
        Me.navExtLedger.ResumeLayout(False)
        Me.navWorkSpace.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookUpLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalSrceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TreferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EntryDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetIndLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetSubLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OtherAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents D_C As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MemoAmtLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkSpace9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LiCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LILineBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LineNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookUpTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UpdatedTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalSrceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EntryDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetIndTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetSubTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OtherAmtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DcTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LINavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink26 As TreeLink
    Friend WithEvents TreeLink22 As TreeLink
    Friend WithEvents TreeLink19 As TreeLink
    Friend WithEvents TreeLink25 As TreeLink
    Friend WithEvents TreeLink16 As TreeLink
    Friend WithEvents TreeLink13 As TreeLink
    Friend WithEvents TreeLink21 As TreeLink
    Friend WithEvents TreeLink20 As TreeLink
    Friend WithEvents TreeLink18 As TreeLink
    Friend WithEvents TreeLink17 As TreeLink
    Friend WithEvents TreeLink24 As TreeLink
    Friend WithEvents TreeLink23 As TreeLink
    Friend WithEvents TreeLink15 As TreeLink
    Friend WithEvents TreeLink14 As TreeLink
    Friend WithEvents TreeLink12 As TreeLink
    Friend WithEvents TreeLink11 As TreeLink
    Friend WithEvents navAnalysisCode As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink10 As TreeLink
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink9 As TreeLink
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink6 As TreeLink
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink3 As TreeLink
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink8 As TreeLink
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink7 As TreeLink
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink5 As TreeLink
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink4 As TreeLink
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink2 As TreeLink
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink1 As TreeLink
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents navExtDesc As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink42 As TreeLink
    Friend WithEvents ExtDescriptn6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink41 As TreeLink
    Friend WithEvents ExtDescriptn5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink40 As TreeLink
    Friend WithEvents ExtDescriptn4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink39 As TreeLink
    Friend WithEvents ExtDescriptn3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink38 As TreeLink
    Friend WithEvents ExtDescriptn2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink37 As TreeLink
    Friend WithEvents ExtDescriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents navExtLedger As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink53 As TreeLink
    Friend WithEvents MemoAmtKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink52 As TreeLink
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink43 As TreeLink
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink51 As TreeLink
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink44 As TreeLink
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink50 As TreeLink
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink45 As TreeLink
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink49 As TreeLink
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink46 As TreeLink
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink48 As TreeLink
    Friend WithEvents ExtDesc0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink47 As TreeLink
    Friend WithEvents ExtDate0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents navWorkSpace As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink36 As TreeLink
    Friend WithEvents WorkSpace9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink35 As TreeLink
    Friend WithEvents WorkSpace8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink32 As TreeLink
    Friend WithEvents WorkSpace5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink29 As TreeLink
    Friend WithEvents WorkSpace2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink34 As TreeLink
    Friend WithEvents WorkSpace7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink31 As TreeLink
    Friend WithEvents WorkSpace4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink28 As TreeLink
    Friend WithEvents WorkSpace1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink33 As TreeLink
    Friend WithEvents WorkSpace6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink30 As TreeLink
    Friend WithEvents WorkSpace3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink27 As TreeLink
    Friend WithEvents WorkSpace0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As QueryLink
End Class
End Namespace
