Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BIVUI
    Inherits UIGenPart

    'Required by the WebGUI Form Designer.
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the WebGUI Windows Form Designer.
    'It can be modified using the WebGUI Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the WebGUI Windows Form Designer.
    'It can be modified using the WebGUI Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNo = New Gizmox.WebGUI.Forms.Label()
        Me.ReferenceNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EffectiveDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransAmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalB9Label = New Gizmox.WebGUI.Forms.Label()
        Me.ApprByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprNotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.BudgetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.IdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BIVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ReferenceNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EffectiveDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalB9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.lbApproval = New Gizmox.WebGUI.Forms.Label()
        Me.lbValues = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.ValuePanel = New Gizmox.WebGUI.Forms.Panel()
        Me.WbsCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WBSNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly3 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.BIVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.ValuePanel.SuspendLayout()
        Me.readonly3.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly3)
        Me.WP.Controls.Add(Me.BudgetCodeLabel)
        Me.WP.Controls.Add(Me.ValuePanel)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.lbValues)
        Me.WP.Controls.Add(Me.lbApproval)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel16)
        Me.WP.Controls.Add(Me.ConvRateLabel)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel15)
        Me.WP.Controls.Add(Me.ConvCodeLabel)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.TransAmountLabel)
        Me.WP.Controls.Add(Me.KryptonLabel14)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.AmountLabel)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel17)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.ApprStatusLabel)
        Me.WP.Controls.Add(Me.ApprByLabel)
        Me.WP.Controls.Add(Me.AnalB9Label)
        Me.WP.Controls.Add(Me.AnalB9KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB8Label)
        Me.WP.Controls.Add(Me.AnalB8KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB7Label)
        Me.WP.Controls.Add(Me.AnalB7KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB6Label)
        Me.WP.Controls.Add(Me.AnalB6KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB5Label)
        Me.WP.Controls.Add(Me.AnalB5KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB4Label)
        Me.WP.Controls.Add(Me.AnalB4KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB3Label)
        Me.WP.Controls.Add(Me.AnalB3KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB2Label)
        Me.WP.Controls.Add(Me.AnalB2KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB1Label)
        Me.WP.Controls.Add(Me.AnalB1KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalB0Label)
        Me.WP.Controls.Add(Me.AnalB0KryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.EffectiveDateLabel)
        Me.WP.Controls.Add(Me.EffectiveDateKryptonTextBox)
        Me.WP.Controls.Add(Me.PeriodLabel)
        Me.WP.Controls.Add(Me.PeriodKryptonTextBox)
        Me.WP.Controls.Add(Me.ReferenceNoLabel)
        Me.WP.Controls.Add(Me.ReferenceNoKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(938, 616)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(940, 700)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNo
        '
        Me.LineNo.AutoSize = True
        Me.LineNo.Location = New System.Drawing.Point(182, 6)
        Me.LineNo.Name = "LineNo"
        Me.LineNo.Size = New System.Drawing.Size(61, 20)
        Me.LineNo.TabIndex = 0
        Me.LineNo.Text = "LineNo:"
        '
        'ReferenceNoLabel
        '
        Me.ReferenceNoLabel.AutoSize = True
        Me.ReferenceNoLabel.Location = New System.Drawing.Point(23, 52)
        Me.ReferenceNoLabel.Name = "ReferenceNoLabel"
        Me.ReferenceNoLabel.Size = New System.Drawing.Size(104, 20)
        Me.ReferenceNoLabel.TabIndex = 2
        Me.ReferenceNoLabel.Text = "Reference No:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(525, 82)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(57, 20)
        Me.PeriodLabel.TabIndex = 4
        Me.PeriodLabel.Text = "Period:"
        '
        'EffectiveDateLabel
        '
        Me.EffectiveDateLabel.AutoSize = True
        Me.EffectiveDateLabel.Location = New System.Drawing.Point(23, 80)
        Me.EffectiveDateLabel.Name = "EffectiveDateLabel"
        Me.EffectiveDateLabel.Size = New System.Drawing.Size(105, 20)
        Me.EffectiveDateLabel.TabIndex = 6
        Me.EffectiveDateLabel.Text = "Effective Date:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(23, 112)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(76, 20)
        Me.DescriptnLabel.TabIndex = 8
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(23, 274)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(65, 20)
        Me.AmountLabel.TabIndex = 10
        Me.AmountLabel.Text = "Amount:"
        '
        'TransAmountLabel
        '
        Me.TransAmountLabel.AutoSize = True
        Me.TransAmountLabel.Location = New System.Drawing.Point(23, 216)
        Me.TransAmountLabel.Name = "TransAmountLabel"
        Me.TransAmountLabel.Size = New System.Drawing.Size(106, 20)
        Me.TransAmountLabel.TabIndex = 12
        Me.TransAmountLabel.Text = "Trans Amount:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(23, 187)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(87, 20)
        Me.ConvCodeLabel.TabIndex = 14
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(23, 245)
        Me.ConvRateLabel.Name = "ConvRateLabel"
        Me.ConvRateLabel.Size = New System.Drawing.Size(83, 20)
        Me.ConvRateLabel.TabIndex = 16
        Me.ConvRateLabel.Text = "Conv Rate:"
        '
        'AnalB0Label
        '
        Me.AnalB0Label.AutoSize = True
        Me.AnalB0Label.Location = New System.Drawing.Point(27, 439)
        Me.AnalB0Label.Name = "AnalB0Label"
        Me.AnalB0Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB0Label.TabIndex = 28
        Me.AnalB0Label.Text = "Anal B0:"
        '
        'AnalB1Label
        '
        Me.AnalB1Label.AutoSize = True
        Me.AnalB1Label.Location = New System.Drawing.Point(27, 470)
        Me.AnalB1Label.Name = "AnalB1Label"
        Me.AnalB1Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB1Label.TabIndex = 30
        Me.AnalB1Label.Text = "Anal B1:"
        '
        'AnalB2Label
        '
        Me.AnalB2Label.AutoSize = True
        Me.AnalB2Label.Location = New System.Drawing.Point(27, 501)
        Me.AnalB2Label.Name = "AnalB2Label"
        Me.AnalB2Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB2Label.TabIndex = 32
        Me.AnalB2Label.Text = "Anal B2:"
        '
        'AnalB3Label
        '
        Me.AnalB3Label.AutoSize = True
        Me.AnalB3Label.Location = New System.Drawing.Point(27, 532)
        Me.AnalB3Label.Name = "AnalB3Label"
        Me.AnalB3Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB3Label.TabIndex = 34
        Me.AnalB3Label.Text = "Anal B3:"
        '
        'AnalB4Label
        '
        Me.AnalB4Label.AutoSize = True
        Me.AnalB4Label.Location = New System.Drawing.Point(27, 563)
        Me.AnalB4Label.Name = "AnalB4Label"
        Me.AnalB4Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB4Label.TabIndex = 36
        Me.AnalB4Label.Text = "Anal B4:"
        '
        'AnalB5Label
        '
        Me.AnalB5Label.AutoSize = True
        Me.AnalB5Label.Location = New System.Drawing.Point(525, 439)
        Me.AnalB5Label.Name = "AnalB5Label"
        Me.AnalB5Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB5Label.TabIndex = 38
        Me.AnalB5Label.Text = "Anal B5:"
        '
        'AnalB6Label
        '
        Me.AnalB6Label.AutoSize = True
        Me.AnalB6Label.Location = New System.Drawing.Point(525, 470)
        Me.AnalB6Label.Name = "AnalB6Label"
        Me.AnalB6Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB6Label.TabIndex = 40
        Me.AnalB6Label.Text = "Anal B6:"
        '
        'AnalB7Label
        '
        Me.AnalB7Label.AutoSize = True
        Me.AnalB7Label.Location = New System.Drawing.Point(525, 501)
        Me.AnalB7Label.Name = "AnalB7Label"
        Me.AnalB7Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB7Label.TabIndex = 42
        Me.AnalB7Label.Text = "Anal B7:"
        '
        'AnalB8Label
        '
        Me.AnalB8Label.AutoSize = True
        Me.AnalB8Label.Location = New System.Drawing.Point(525, 532)
        Me.AnalB8Label.Name = "AnalB8Label"
        Me.AnalB8Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB8Label.TabIndex = 44
        Me.AnalB8Label.Text = "Anal B8:"
        '
        'AnalB9Label
        '
        Me.AnalB9Label.AutoSize = True
        Me.AnalB9Label.Location = New System.Drawing.Point(525, 563)
        Me.AnalB9Label.Name = "AnalB9Label"
        Me.AnalB9Label.Size = New System.Drawing.Size(66, 20)
        Me.AnalB9Label.TabIndex = 46
        Me.AnalB9Label.Text = "Anal B9:"
        '
        'ApprByLabel
        '
        Me.ApprByLabel.AutoSize = True
        Me.ApprByLabel.Location = New System.Drawing.Point(28, 352)
        Me.ApprByLabel.Name = "ApprByLabel"
        Me.ApprByLabel.Size = New System.Drawing.Size(66, 20)
        Me.ApprByLabel.TabIndex = 48
        Me.ApprByLabel.Text = "Appr By:"
        '
        'ApprDateLabel
        '
        Me.ApprDateLabel.AutoSize = True
        Me.ApprDateLabel.Location = New System.Drawing.Point(206, 7)
        Me.ApprDateLabel.Name = "ApprDateLabel"
        Me.ApprDateLabel.Size = New System.Drawing.Size(80, 20)
        Me.ApprDateLabel.TabIndex = 50
        Me.ApprDateLabel.Text = "Appr Date:"
        '
        'ApprNotesLabel
        '
        Me.ApprNotesLabel.AutoSize = True
        Me.ApprNotesLabel.Location = New System.Drawing.Point(206, 38)
        Me.ApprNotesLabel.Name = "ApprNotesLabel"
        Me.ApprNotesLabel.Size = New System.Drawing.Size(87, 20)
        Me.ApprNotesLabel.TabIndex = 52
        Me.ApprNotesLabel.Text = "Appr Notes:"
        '
        'ApprStatusLabel
        '
        Me.ApprStatusLabel.AutoSize = True
        Me.ApprStatusLabel.Location = New System.Drawing.Point(28, 383)
        Me.ApprStatusLabel.Name = "ApprStatusLabel"
        Me.ApprStatusLabel.Size = New System.Drawing.Size(90, 20)
        Me.ApprStatusLabel.TabIndex = 54
        Me.ApprStatusLabel.Text = "Appr Status:"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(329, 565)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel11.TabIndex = 74
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(329, 534)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel10.TabIndex = 71
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(329, 503)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel9.TabIndex = 72
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(329, 472)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel8.TabIndex = 73
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(329, 441)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(182, 20)
        Me.KryptonLabel5.TabIndex = 75
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(789, 534)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel16.TabIndex = 86
        Me.KryptonLabel16.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(789, 503)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel15.TabIndex = 85
        Me.KryptonLabel15.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(789, 472)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel14.TabIndex = 84
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(789, 441)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 83
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(789, 565)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel17.TabIndex = 81
        Me.KryptonLabel17.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(149, 7)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(148, 20)
        Me.KryptonLabel1.TabIndex = 91
        Me.KryptonLabel1.Text = "..."
        '
        'BudgetCodeLabel
        '
        Me.BudgetCodeLabel.AutoSize = True
        Me.BudgetCodeLabel.Location = New System.Drawing.Point(23, 13)
        Me.BudgetCodeLabel.Name = "BudgetCodeLabel"
        Me.BudgetCodeLabel.Size = New System.Drawing.Size(99, 20)
        Me.BudgetCodeLabel.TabIndex = 94
        Me.BudgetCodeLabel.Text = "Budget Code:"
        '
        'Value1Label
        '
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(349, 4)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(60, 20)
        Me.Value1Label.TabIndex = 18
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(349, 33)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(60, 20)
        Me.Value2Label.TabIndex = 20
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(349, 62)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(60, 20)
        Me.Value3Label.TabIndex = 22
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(349, 91)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(60, 20)
        Me.Value4Label.TabIndex = 24
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(349, 120)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(60, 20)
        Me.Value5Label.TabIndex = 26
        Me.Value5Label.Text = "Value5:"
        '
        'IdKryptonTextBox
        '
        Me.IdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Id", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IdKryptonTextBox.Location = New System.Drawing.Point(317, 3)
        Me.IdKryptonTextBox.Name = "IdKryptonTextBox"
        Me.IdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.IdKryptonTextBox.TabIndex = 1
        '
        'BIVBindingSource
        '
        Me.BIVBindingSource.DataSource = GetType(velvatix.BO.PCM.BIV)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.BIVBindingSource, True)
        '
        'ReferenceNoKryptonTextBox
        '
        Me.ReferenceNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ReferenceNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReferenceNoKryptonTextBox.Location = New System.Drawing.Point(200, 52)
        Me.ReferenceNoKryptonTextBox.Name = "ReferenceNoKryptonTextBox"
        Me.ReferenceNoKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ReferenceNoKryptonTextBox.TabIndex = 0
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(660, 80)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PeriodKryptonTextBox.TabIndex = 2
        '
        'EffectiveDateKryptonTextBox
        '
        Me.EffectiveDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "EffectiveDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EffectiveDateKryptonTextBox.Location = New System.Drawing.Point(200, 81)
        Me.EffectiveDateKryptonTextBox.Name = "EffectiveDateKryptonTextBox"
        Me.EffectiveDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EffectiveDateKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(200, 112)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(705, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 3
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(21, 91)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(239, 23)
        Me.AmountKryptonTextBox.TabIndex = 3
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TransAmountKryptonTextBox
        '
        Me.TransAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "TransAmount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransAmountKryptonTextBox.Location = New System.Drawing.Point(21, 33)
        Me.TransAmountKryptonTextBox.Name = "TransAmountKryptonTextBox"
        Me.TransAmountKryptonTextBox.Size = New System.Drawing.Size(239, 23)
        Me.TransAmountKryptonTextBox.TabIndex = 1
        Me.TransAmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(21, 4)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ConvCodeKryptonTextBox.TabIndex = 0
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(21, 62)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(239, 23)
        Me.ConvRateKryptonTextBox.TabIndex = 2
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(484, 4)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(245, 23)
        Me.Value1KryptonTextBox.TabIndex = 4
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(484, 33)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(245, 23)
        Me.Value2KryptonTextBox.TabIndex = 5
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(484, 62)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(245, 23)
        Me.Value3KryptonTextBox.TabIndex = 6
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(484, 91)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(245, 23)
        Me.Value4KryptonTextBox.TabIndex = 7
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(484, 120)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(245, 23)
        Me.Value5KryptonTextBox.TabIndex = 8
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AnalB0KryptonTextBox
        '
        Me.AnalB0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB0KryptonTextBox.Location = New System.Drawing.Point(198, 439)
        Me.AnalB0KryptonTextBox.Name = "AnalB0KryptonTextBox"
        Me.AnalB0KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB0KryptonTextBox.TabIndex = 5
        '
        'AnalB1KryptonTextBox
        '
        Me.AnalB1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB1KryptonTextBox.Location = New System.Drawing.Point(198, 470)
        Me.AnalB1KryptonTextBox.Name = "AnalB1KryptonTextBox"
        Me.AnalB1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB1KryptonTextBox.TabIndex = 6
        '
        'AnalB2KryptonTextBox
        '
        Me.AnalB2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB2KryptonTextBox.Location = New System.Drawing.Point(198, 501)
        Me.AnalB2KryptonTextBox.Name = "AnalB2KryptonTextBox"
        Me.AnalB2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB2KryptonTextBox.TabIndex = 7
        '
        'AnalB3KryptonTextBox
        '
        Me.AnalB3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB3KryptonTextBox.Location = New System.Drawing.Point(198, 532)
        Me.AnalB3KryptonTextBox.Name = "AnalB3KryptonTextBox"
        Me.AnalB3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB3KryptonTextBox.TabIndex = 8
        '
        'AnalB4KryptonTextBox
        '
        Me.AnalB4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB4KryptonTextBox.Location = New System.Drawing.Point(198, 563)
        Me.AnalB4KryptonTextBox.Name = "AnalB4KryptonTextBox"
        Me.AnalB4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB4KryptonTextBox.TabIndex = 9
        '
        'AnalB5KryptonTextBox
        '
        Me.AnalB5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB5KryptonTextBox.Location = New System.Drawing.Point(658, 439)
        Me.AnalB5KryptonTextBox.Name = "AnalB5KryptonTextBox"
        Me.AnalB5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB5KryptonTextBox.TabIndex = 10
        '
        'AnalB6KryptonTextBox
        '
        Me.AnalB6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB6KryptonTextBox.Location = New System.Drawing.Point(658, 470)
        Me.AnalB6KryptonTextBox.Name = "AnalB6KryptonTextBox"
        Me.AnalB6KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB6KryptonTextBox.TabIndex = 11
        '
        'AnalB7KryptonTextBox
        '
        Me.AnalB7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB7KryptonTextBox.Location = New System.Drawing.Point(658, 501)
        Me.AnalB7KryptonTextBox.Name = "AnalB7KryptonTextBox"
        Me.AnalB7KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB7KryptonTextBox.TabIndex = 12
        '
        'AnalB8KryptonTextBox
        '
        Me.AnalB8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB8KryptonTextBox.Location = New System.Drawing.Point(658, 532)
        Me.AnalB8KryptonTextBox.Name = "AnalB8KryptonTextBox"
        Me.AnalB8KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB8KryptonTextBox.TabIndex = 13
        '
        'AnalB9KryptonTextBox
        '
        Me.AnalB9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "AnalB9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalB9KryptonTextBox.Location = New System.Drawing.Point(658, 563)
        Me.AnalB9KryptonTextBox.Name = "AnalB9KryptonTextBox"
        Me.AnalB9KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalB9KryptonTextBox.TabIndex = 14
        '
        'ApprByKryptonTextBox
        '
        Me.ApprByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ApprBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprByKryptonTextBox.Location = New System.Drawing.Point(17, 7)
        Me.ApprByKryptonTextBox.Name = "ApprByKryptonTextBox"
        Me.ApprByKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ApprByKryptonTextBox.TabIndex = 13
        '
        'ApprDateKryptonTextBox
        '
        Me.ApprDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ApprDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprDateKryptonTextBox.Location = New System.Drawing.Point(344, 7)
        Me.ApprDateKryptonTextBox.Name = "ApprDateKryptonTextBox"
        Me.ApprDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ApprDateKryptonTextBox.TabIndex = 14
        '
        'ApprNotesKryptonTextBox
        '
        Me.ApprNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ApprNotes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprNotesKryptonTextBox.Location = New System.Drawing.Point(344, 38)
        Me.ApprNotesKryptonTextBox.Name = "ApprNotesKryptonTextBox"
        Me.ApprNotesKryptonTextBox.Size = New System.Drawing.Size(378, 23)
        Me.ApprNotesKryptonTextBox.TabIndex = 16
        '
        'ApprStatusKryptonTextBox
        '
        Me.ApprStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BIVBindingSource, "ApprStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprStatusKryptonTextBox.Location = New System.Drawing.Point(17, 38)
        Me.ApprStatusKryptonTextBox.Name = "ApprStatusKryptonTextBox"
        Me.ApprStatusKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ApprStatusKryptonTextBox.TabIndex = 15
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.LineNo)
        Me.readonly1.Controls.Add(Me.IdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(343, 43)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(562, 31)
        Me.readonly1.TabIndex = 56
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.EffectiveDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(300, 81)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 57
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ApprDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(444, 7)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 57
        Me.CalendarLink2.TabStop = False
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink6.LinkLabel = Me.AnalB4Label
        Me.QueryLink6.LinkSourceCode = "B4"
        Me.QueryLink6.LinkTextBox = Me.AnalB4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(302, 562)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 76
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink5.LinkLabel = Me.AnalB3Label
        Me.QueryLink5.LinkSourceCode = "B3"
        Me.QueryLink5.LinkTextBox = Me.AnalB3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(302, 531)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 78
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink4.LinkLabel = Me.AnalB2Label
        Me.QueryLink4.LinkSourceCode = "B2"
        Me.QueryLink4.LinkTextBox = Me.AnalB2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(302, 500)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 79
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink3.LinkLabel = Me.AnalB1Label
        Me.QueryLink3.LinkSourceCode = "B1"
        Me.QueryLink3.LinkTextBox = Me.AnalB1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(302, 469)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 80
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.AnalB0Label
        Me.QueryLink2.LinkSourceCode = "B0"
        Me.QueryLink2.LinkTextBox = Me.AnalB0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(302, 438)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 77
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel16
        Me.QueryLink10.LinkLabel = Me.AnalB8Label
        Me.QueryLink10.LinkSourceCode = "B8"
        Me.QueryLink10.LinkTextBox = Me.AnalB8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(762, 531)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 87
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLink9.LinkLabel = Me.AnalB7Label
        Me.QueryLink9.LinkSourceCode = "B7"
        Me.QueryLink9.LinkTextBox = Me.AnalB7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(762, 500)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 89
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLink8.LinkLabel = Me.AnalB6Label
        Me.QueryLink8.LinkSourceCode = "B6"
        Me.QueryLink8.LinkTextBox = Me.AnalB6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(762, 469)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 90
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Me.AnalB5Label
        Me.QueryLink7.LinkSourceCode = "B5"
        Me.QueryLink7.LinkTextBox = Me.AnalB5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(762, 438)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 88
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel17
        Me.QueryLink11.LinkLabel = Me.AnalB9Label
        Me.QueryLink11.LinkSourceCode = "B9"
        Me.QueryLink11.LinkTextBox = Me.AnalB9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(762, 562)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 82
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.PeriodKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(764, 79)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 92
        '
        'lbApproval
        '
        Me.lbApproval.AutoSize = True
        Me.lbApproval.CustomStyle = "stTitle"
        Me.lbApproval.Location = New System.Drawing.Point(16, 307)
        Me.lbApproval.Name = "lbApproval"
        Me.lbApproval.Size = New System.Drawing.Size(105, 30)
        Me.lbApproval.TabIndex = 94
        Me.lbApproval.Text = "Approval"
        '
        'lbValues
        '
        Me.lbValues.AutoSize = True
        Me.lbValues.CustomStyle = "stTitle"
        Me.lbValues.Location = New System.Drawing.Point(18, 141)
        Me.lbValues.Name = "lbValues"
        Me.lbValues.Size = New System.Drawing.Size(84, 30)
        Me.lbValues.TabIndex = 94
        Me.lbValues.Text = "Values"
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "CN"
        Me.QueryLink13.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(125, 4)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 92
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.ApprByKryptonTextBox)
        Me.readonly2.Controls.Add(Me.CalendarLink2)
        Me.readonly2.Controls.Add(Me.ApprStatusKryptonTextBox)
        Me.readonly2.Controls.Add(Me.ApprNotesLabel)
        Me.readonly2.Controls.Add(Me.ApprNotesKryptonTextBox)
        Me.readonly2.Controls.Add(Me.ApprDateKryptonTextBox)
        Me.readonly2.Controls.Add(Me.ApprDateLabel)
        Me.readonly2.Location = New System.Drawing.Point(185, 345)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(741, 68)
        Me.readonly2.TabIndex = 16
        '
        'ValuePanel
        '
        Me.ValuePanel.Controls.Add(Me.QueryLink13)
        Me.ValuePanel.Controls.Add(Me.KryptonLabel1)
        Me.ValuePanel.Controls.Add(Me.Value5Label)
        Me.ValuePanel.Controls.Add(Me.Value5KryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.Value4Label)
        Me.ValuePanel.Controls.Add(Me.Value4KryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.Value3Label)
        Me.ValuePanel.Controls.Add(Me.Value3KryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.Value2Label)
        Me.ValuePanel.Controls.Add(Me.Value2KryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.Value1Label)
        Me.ValuePanel.Controls.Add(Me.Value1KryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.ConvRateKryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.TransAmountKryptonTextBox)
        Me.ValuePanel.Controls.Add(Me.AmountKryptonTextBox)
        Me.ValuePanel.Location = New System.Drawing.Point(176, 180)
        Me.ValuePanel.Name = "ValuePanel"
        Me.ValuePanel.Size = New System.Drawing.Size(749, 152)
        Me.ValuePanel.TabIndex = 4
        '
        'WbsCodeTextBox
        '
        Me.WbsCodeTextBox.Location = New System.Drawing.Point(24, 5)
        Me.WbsCodeTextBox.Name = "WbsCodeTextBox"
        Me.WbsCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.WbsCodeTextBox.TabIndex = 95
        '
        'WBSNameTextBox
        '
        Me.WBSNameTextBox.Location = New System.Drawing.Point(130, 5)
        Me.WBSNameTextBox.Name = "WBSNameTextBox"
        Me.WBSNameTextBox.Size = New System.Drawing.Size(599, 23)
        Me.WBSNameTextBox.TabIndex = 95
        '
        'readonly3
        '
        Me.readonly3.Controls.Add(Me.WBSNameTextBox)
        Me.readonly3.Controls.Add(Me.WbsCodeTextBox)
        Me.readonly3.Location = New System.Drawing.Point(176, 5)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(739, 35)
        Me.readonly3.TabIndex = 96
        '
        'BIVUI
        '
        Me.Size = New System.Drawing.Size(940, 700)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.BIVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.readonly2.ResumeLayout(False)
        Me.ValuePanel.ResumeLayout(False)
        Me.readonly3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BIVBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EffectiveDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalB0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents lbValues As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbApproval As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ValuePanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WBSNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BudgetCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprNotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransAmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalB0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EffectiveDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReferenceNoLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
