Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCVUI
    Inherits UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim BudgetCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel1 As Gizmox.WebGUI.Forms.Label
        Dim NotesLabel As Gizmox.WebGUI.Forms.Label
        Dim FinishDateLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel16 As Gizmox.WebGUI.Forms.Label
        Dim AnalB8Label As Gizmox.WebGUI.Forms.Label
        Dim ConvRateLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel15 As Gizmox.WebGUI.Forms.Label
        Dim AnalB7Label As Gizmox.WebGUI.Forms.Label
        Dim ConvCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel14 As Gizmox.WebGUI.Forms.Label
        Dim AnalB6Label As Gizmox.WebGUI.Forms.Label
        Dim TransAmountLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel12 As Gizmox.WebGUI.Forms.Label
        Dim AnalB5Label As Gizmox.WebGUI.Forms.Label
        Dim AmountLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel17 As Gizmox.WebGUI.Forms.Label
        Dim AnalB9Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel11 As Gizmox.WebGUI.Forms.Label
        Dim AnalB4Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel10 As Gizmox.WebGUI.Forms.Label
        Dim AnalB3Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel9 As Gizmox.WebGUI.Forms.Label
        Dim AnalB2Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel8 As Gizmox.WebGUI.Forms.Label
        Dim AnalB1Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel5 As Gizmox.WebGUI.Forms.Label
        Dim AnalB0Label As Gizmox.WebGUI.Forms.Label
        Dim LineNo As Gizmox.WebGUI.Forms.Label
        Dim StatusLabel As Gizmox.WebGUI.Forms.Label
        Dim ApprByLabel As Gizmox.WebGUI.Forms.Label
        Dim DescriptnLabel As Gizmox.WebGUI.Forms.Label
        Dim ForecastDateLabel As Gizmox.WebGUI.Forms.Label
        Dim PeriodLabel As Gizmox.WebGUI.Forms.Label
        Dim ReferenceNoLabel As Gizmox.WebGUI.Forms.Label
        Me.FCVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.readonly3 = New Gizmox.WebGUI.Forms.Panel()
        Me.WBSNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WbsCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ValuePanel = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransAmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.ApprByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FinishDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbValues = New Gizmox.WebGUI.Forms.Label()
        Me.lbVOWD = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.AnalB8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.AnalB7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.AnalB6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.AnalB5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.AnalB9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.AnalB4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.AnalB3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.AnalB2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.AnalB1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.AnalB0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.EffectiveDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.IdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReferenceNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        BudgetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        NotesLabel = New Gizmox.WebGUI.Forms.Label()
        FinishDateLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        AnalB8Label = New Gizmox.WebGUI.Forms.Label()
        ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        AnalB7Label = New Gizmox.WebGUI.Forms.Label()
        ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        AnalB6Label = New Gizmox.WebGUI.Forms.Label()
        TransAmountLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        AnalB5Label = New Gizmox.WebGUI.Forms.Label()
        AmountLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        AnalB9Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        AnalB4Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        AnalB3Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        AnalB2Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        AnalB1Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        AnalB0Label = New Gizmox.WebGUI.Forms.Label()
        LineNo = New Gizmox.WebGUI.Forms.Label()
        StatusLabel = New Gizmox.WebGUI.Forms.Label()
        ApprByLabel = New Gizmox.WebGUI.Forms.Label()
        DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        ForecastDateLabel = New Gizmox.WebGUI.Forms.Label()
        PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        ReferenceNoLabel = New Gizmox.WebGUI.Forms.Label()
        CType(Me.FCVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly3.SuspendLayout()
        Me.ValuePanel.SuspendLayout()
        Me.readonly2.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.lbVOWD)
        Me.WP.Controls.Add(Me.readonly3)
        Me.WP.Controls.Add(BudgetCodeLabel)
        Me.WP.Controls.Add(Me.ValuePanel)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.lbValues)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(KryptonLabel16)
        Me.WP.Controls.Add(ConvRateLabel)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(KryptonLabel15)
        Me.WP.Controls.Add(NotesLabel)
        Me.WP.Controls.Add(Me.ApprNotesKryptonTextBox)
        Me.WP.Controls.Add(ConvCodeLabel)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(TransAmountLabel)
        Me.WP.Controls.Add(KryptonLabel14)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(AmountLabel)
        Me.WP.Controls.Add(KryptonLabel12)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(KryptonLabel17)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(KryptonLabel11)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(KryptonLabel5)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(AnalB9Label)
        Me.WP.Controls.Add(Me.AnalB9KryptonTextBox)
        Me.WP.Controls.Add(AnalB8Label)
        Me.WP.Controls.Add(Me.AnalB8KryptonTextBox)
        Me.WP.Controls.Add(AnalB7Label)
        Me.WP.Controls.Add(Me.AnalB7KryptonTextBox)
        Me.WP.Controls.Add(AnalB6Label)
        Me.WP.Controls.Add(Me.AnalB6KryptonTextBox)
        Me.WP.Controls.Add(AnalB5Label)
        Me.WP.Controls.Add(Me.AnalB5KryptonTextBox)
        Me.WP.Controls.Add(AnalB4Label)
        Me.WP.Controls.Add(Me.AnalB4KryptonTextBox)
        Me.WP.Controls.Add(AnalB3Label)
        Me.WP.Controls.Add(Me.AnalB3KryptonTextBox)
        Me.WP.Controls.Add(AnalB2Label)
        Me.WP.Controls.Add(Me.AnalB2KryptonTextBox)
        Me.WP.Controls.Add(AnalB1Label)
        Me.WP.Controls.Add(Me.AnalB1KryptonTextBox)
        Me.WP.Controls.Add(AnalB0Label)
        Me.WP.Controls.Add(Me.AnalB0KryptonTextBox)
        Me.WP.Controls.Add(DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(ForecastDateLabel)
        Me.WP.Controls.Add(Me.EffectiveDateKryptonTextBox)
        Me.WP.Controls.Add(PeriodLabel)
        Me.WP.Controls.Add(Me.PeriodKryptonTextBox)
        Me.WP.Controls.Add(ReferenceNoLabel)
        Me.WP.Controls.Add(Me.ReferenceNoKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(938, 619)
        '
        'ActionBar1
        '
        Me.ActionBar1.Size = New System.Drawing.Size(938, 42)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(940, 700)
        '
        'BudgetCodeLabel
        '
        BudgetCodeLabel.Location = New System.Drawing.Point(23, 13)
        BudgetCodeLabel.Name = "BudgetCodeLabel"
        BudgetCodeLabel.Size = New System.Drawing.Size(78, 19)
        BudgetCodeLabel.TabIndex = 160
        BudgetCodeLabel.Text = "Budget Code:"
        '
        'KryptonLabel1
        '
        KryptonLabel1.AutoSize = False
        KryptonLabel1.Location = New System.Drawing.Point(149, 7)
        KryptonLabel1.Name = "KryptonLabel1"
        KryptonLabel1.Size = New System.Drawing.Size(148, 20)
        KryptonLabel1.TabIndex = 91
        KryptonLabel1.Text = "..."
        '
        'NotesLabel
        '
        NotesLabel.Location = New System.Drawing.Point(28, 384)
        NotesLabel.Name = "NotesLabel"
        NotesLabel.Size = New System.Drawing.Size(42, 19)
        NotesLabel.TabIndex = 52
        NotesLabel.Text = "Notes:"
        '
        'FinishDateLabel
        '
        FinishDateLabel.Location = New System.Drawing.Point(315, 7)
        FinishDateLabel.Name = "FinishDateLabel"
        FinishDateLabel.Size = New System.Drawing.Size(68, 19)
        FinishDateLabel.TabIndex = 50
        FinishDateLabel.Text = "Finish Date:"
        '
        'KryptonLabel16
        '
        KryptonLabel16.Location = New System.Drawing.Point(789, 534)
        KryptonLabel16.Name = "KryptonLabel16"
        KryptonLabel16.Size = New System.Drawing.Size(18, 19)
        KryptonLabel16.TabIndex = 153
        KryptonLabel16.Text = "..."
        '
        'AnalB8Label
        '
        AnalB8Label.Location = New System.Drawing.Point(525, 532)
        AnalB8Label.Name = "AnalB8Label"
        AnalB8Label.Size = New System.Drawing.Size(51, 19)
        AnalB8Label.TabIndex = 132
        AnalB8Label.Text = "Anal B8:"
        '
        'ConvRateLabel
        '
        ConvRateLabel.Location = New System.Drawing.Point(23, 245)
        ConvRateLabel.Name = "ConvRateLabel"
        ConvRateLabel.Size = New System.Drawing.Size(64, 19)
        ConvRateLabel.TabIndex = 122
        ConvRateLabel.Text = "Conv Rate:"
        '
        'KryptonLabel15
        '
        KryptonLabel15.Location = New System.Drawing.Point(789, 503)
        KryptonLabel15.Name = "KryptonLabel15"
        KryptonLabel15.Size = New System.Drawing.Size(18, 19)
        KryptonLabel15.TabIndex = 152
        KryptonLabel15.Text = "..."
        '
        'AnalB7Label
        '
        AnalB7Label.Location = New System.Drawing.Point(525, 501)
        AnalB7Label.Name = "AnalB7Label"
        AnalB7Label.Size = New System.Drawing.Size(51, 19)
        AnalB7Label.TabIndex = 131
        AnalB7Label.Text = "Anal B7:"
        '
        'ConvCodeLabel
        '
        ConvCodeLabel.Location = New System.Drawing.Point(23, 187)
        ConvCodeLabel.Name = "ConvCodeLabel"
        ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        ConvCodeLabel.TabIndex = 120
        ConvCodeLabel.Text = "Conv Code:"
        '
        'KryptonLabel14
        '
        KryptonLabel14.Location = New System.Drawing.Point(789, 472)
        KryptonLabel14.Name = "KryptonLabel14"
        KryptonLabel14.Size = New System.Drawing.Size(18, 19)
        KryptonLabel14.TabIndex = 151
        KryptonLabel14.Text = "..."
        '
        'AnalB6Label
        '
        AnalB6Label.Location = New System.Drawing.Point(525, 470)
        AnalB6Label.Name = "AnalB6Label"
        AnalB6Label.Size = New System.Drawing.Size(51, 19)
        AnalB6Label.TabIndex = 130
        AnalB6Label.Text = "Anal B6:"
        '
        'TransAmountLabel
        '
        TransAmountLabel.Location = New System.Drawing.Point(23, 216)
        TransAmountLabel.Name = "TransAmountLabel"
        TransAmountLabel.Size = New System.Drawing.Size(83, 19)
        TransAmountLabel.TabIndex = 117
        TransAmountLabel.Text = "Trans Amount:"
        '
        'KryptonLabel12
        '
        KryptonLabel12.Location = New System.Drawing.Point(789, 441)
        KryptonLabel12.Name = "KryptonLabel12"
        KryptonLabel12.Size = New System.Drawing.Size(18, 19)
        KryptonLabel12.TabIndex = 150
        KryptonLabel12.Text = "..."
        '
        'AnalB5Label
        '
        AnalB5Label.Location = New System.Drawing.Point(525, 439)
        AnalB5Label.Name = "AnalB5Label"
        AnalB5Label.Size = New System.Drawing.Size(51, 19)
        AnalB5Label.TabIndex = 129
        AnalB5Label.Text = "Anal B5:"
        '
        'AmountLabel
        '
        AmountLabel.Location = New System.Drawing.Point(23, 274)
        AmountLabel.Name = "AmountLabel"
        AmountLabel.Size = New System.Drawing.Size(53, 19)
        AmountLabel.TabIndex = 113
        AmountLabel.Text = "Amount:"
        '
        'KryptonLabel17
        '
        KryptonLabel17.Location = New System.Drawing.Point(789, 565)
        KryptonLabel17.Name = "KryptonLabel17"
        KryptonLabel17.Size = New System.Drawing.Size(18, 19)
        KryptonLabel17.TabIndex = 148
        KryptonLabel17.Text = "..."
        '
        'AnalB9Label
        '
        AnalB9Label.Location = New System.Drawing.Point(525, 563)
        AnalB9Label.Name = "AnalB9Label"
        AnalB9Label.Size = New System.Drawing.Size(51, 19)
        AnalB9Label.TabIndex = 133
        AnalB9Label.Text = "Anal B9:"
        '
        'KryptonLabel11
        '
        KryptonLabel11.AutoSize = False
        KryptonLabel11.Location = New System.Drawing.Point(328, 564)
        KryptonLabel11.Name = "KryptonLabel11"
        KryptonLabel11.Size = New System.Drawing.Size(182, 20)
        KryptonLabel11.TabIndex = 141
        KryptonLabel11.Text = "..."
        '
        'AnalB4Label
        '
        AnalB4Label.Location = New System.Drawing.Point(27, 563)
        AnalB4Label.Name = "AnalB4Label"
        AnalB4Label.Size = New System.Drawing.Size(51, 19)
        AnalB4Label.TabIndex = 128
        AnalB4Label.Text = "Anal B4:"
        '
        'KryptonLabel10
        '
        KryptonLabel10.AutoSize = False
        KryptonLabel10.Location = New System.Drawing.Point(328, 533)
        KryptonLabel10.Name = "KryptonLabel10"
        KryptonLabel10.Size = New System.Drawing.Size(182, 20)
        KryptonLabel10.TabIndex = 138
        KryptonLabel10.Text = "..."
        '
        'AnalB3Label
        '
        AnalB3Label.Location = New System.Drawing.Point(27, 532)
        AnalB3Label.Name = "AnalB3Label"
        AnalB3Label.Size = New System.Drawing.Size(51, 19)
        AnalB3Label.TabIndex = 127
        AnalB3Label.Text = "Anal B3:"
        '
        'KryptonLabel9
        '
        KryptonLabel9.AutoSize = False
        KryptonLabel9.Location = New System.Drawing.Point(328, 502)
        KryptonLabel9.Name = "KryptonLabel9"
        KryptonLabel9.Size = New System.Drawing.Size(182, 20)
        KryptonLabel9.TabIndex = 139
        KryptonLabel9.Text = "..."
        '
        'AnalB2Label
        '
        AnalB2Label.Location = New System.Drawing.Point(27, 501)
        AnalB2Label.Name = "AnalB2Label"
        AnalB2Label.Size = New System.Drawing.Size(51, 19)
        AnalB2Label.TabIndex = 126
        AnalB2Label.Text = "Anal B2:"
        '
        'KryptonLabel8
        '
        KryptonLabel8.AutoSize = False
        KryptonLabel8.Location = New System.Drawing.Point(328, 471)
        KryptonLabel8.Name = "KryptonLabel8"
        KryptonLabel8.Size = New System.Drawing.Size(182, 20)
        KryptonLabel8.TabIndex = 140
        KryptonLabel8.Text = "..."
        '
        'AnalB1Label
        '
        AnalB1Label.Location = New System.Drawing.Point(27, 470)
        AnalB1Label.Name = "AnalB1Label"
        AnalB1Label.Size = New System.Drawing.Size(51, 19)
        AnalB1Label.TabIndex = 125
        AnalB1Label.Text = "Anal B1:"
        '
        'KryptonLabel5
        '
        KryptonLabel5.AutoSize = False
        KryptonLabel5.Location = New System.Drawing.Point(328, 440)
        KryptonLabel5.Name = "KryptonLabel5"
        KryptonLabel5.Size = New System.Drawing.Size(182, 20)
        KryptonLabel5.TabIndex = 142
        KryptonLabel5.Text = "..."
        '
        'AnalB0Label
        '
        AnalB0Label.Location = New System.Drawing.Point(27, 439)
        AnalB0Label.Name = "AnalB0Label"
        AnalB0Label.Size = New System.Drawing.Size(51, 19)
        AnalB0Label.TabIndex = 124
        AnalB0Label.Text = "Anal B0:"
        '
        'LineNo
        '
        LineNo.Location = New System.Drawing.Point(182, 5)
        LineNo.Name = "LineNo"
        LineNo.Size = New System.Drawing.Size(51, 19)
        LineNo.TabIndex = 0
        LineNo.Text = "Line No:"
        '
        'StatusLabel
        '
        StatusLabel.Location = New System.Drawing.Point(666, 7)
        StatusLabel.Name = "StatusLabel"
        StatusLabel.Size = New System.Drawing.Size(43, 19)
        StatusLabel.TabIndex = 135
        StatusLabel.Text = "Status:"
        '
        'ApprByLabel
        '
        ApprByLabel.Location = New System.Drawing.Point(10, 7)
        ApprByLabel.Name = "ApprByLabel"
        ApprByLabel.Size = New System.Drawing.Size(71, 19)
        ApprByLabel.TabIndex = 134
        ApprByLabel.Text = "Checked By:"
        '
        'DescriptnLabel
        '
        DescriptnLabel.Location = New System.Drawing.Point(23, 112)
        DescriptnLabel.Name = "DescriptnLabel"
        DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        DescriptnLabel.TabIndex = 111
        DescriptnLabel.Text = "Descriptn:"
        '
        'ForecastDateLabel
        '
        ForecastDateLabel.Location = New System.Drawing.Point(23, 80)
        ForecastDateLabel.Name = "ForecastDateLabel"
        ForecastDateLabel.Size = New System.Drawing.Size(81, 19)
        ForecastDateLabel.TabIndex = 108
        ForecastDateLabel.Text = "Forecast Date:"
        '
        'PeriodLabel
        '
        PeriodLabel.Location = New System.Drawing.Point(525, 82)
        PeriodLabel.Name = "PeriodLabel"
        PeriodLabel.Size = New System.Drawing.Size(45, 19)
        PeriodLabel.TabIndex = 105
        PeriodLabel.Text = "Period:"
        '
        'ReferenceNoLabel
        '
        ReferenceNoLabel.Location = New System.Drawing.Point(23, 52)
        ReferenceNoLabel.Name = "ReferenceNoLabel"
        ReferenceNoLabel.Size = New System.Drawing.Size(80, 19)
        ReferenceNoLabel.TabIndex = 99
        ReferenceNoLabel.Text = "Reference No:"
        '
        'FCVBindingSource
        '
        Me.FCVBindingSource.DataSource = GetType(velvatix.BO.PCM.FCV)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.FCVBindingSource, True)
        '
        'readonly3
        '
        Me.readonly3.BackColor = System.Drawing.Color.Transparent
        Me.readonly3.Controls.Add(Me.WBSNameTextBox)
        Me.readonly3.Controls.Add(Me.WbsCodeTextBox)
        Me.readonly3.Location = New System.Drawing.Point(176, 5)
        Me.readonly3.Name = "readonly3"
        Me.readonly3.Size = New System.Drawing.Size(739, 35)
        Me.readonly3.TabIndex = 0
        '
        'WBSNameTextBox
        '
        Me.WBSNameTextBox.Location = New System.Drawing.Point(130, 5)
        Me.WBSNameTextBox.Name = "WBSNameTextBox"
        Me.WBSNameTextBox.Size = New System.Drawing.Size(599, 22)
        Me.WBSNameTextBox.TabIndex = 1
        '
        'WbsCodeTextBox
        '
        Me.WbsCodeTextBox.Location = New System.Drawing.Point(24, 5)
        Me.WbsCodeTextBox.Name = "WbsCodeTextBox"
        Me.WbsCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WbsCodeTextBox.TabIndex = 0
        '
        'ValuePanel
        '
        Me.ValuePanel.BackColor = System.Drawing.Color.Transparent
        Me.ValuePanel.Controls.Add(Me.QueryLink13)
        Me.ValuePanel.Controls.Add(KryptonLabel1)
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
        Me.ValuePanel.TabIndex = 6
        '
        'QueryLink13
        '
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = KryptonLabel1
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
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ConvCode", True))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(21, 4)
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeKryptonTextBox.TabIndex = 0
        '
        'Value5Label
        '
        Me.Value5Label.Location = New System.Drawing.Point(349, 120)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 26
        Me.Value5Label.Text = "Value5:"
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Value5", True))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(484, 120)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(245, 22)
        Me.Value5KryptonTextBox.TabIndex = 8
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4Label
        '
        Me.Value4Label.Location = New System.Drawing.Point(349, 91)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 24
        Me.Value4Label.Text = "Value4:"
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Value4", True))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(484, 91)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(245, 22)
        Me.Value4KryptonTextBox.TabIndex = 7
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3Label
        '
        Me.Value3Label.Location = New System.Drawing.Point(349, 62)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 22
        Me.Value3Label.Text = "Value3:"
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Value3", True))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(484, 62)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(245, 22)
        Me.Value3KryptonTextBox.TabIndex = 6
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2Label
        '
        Me.Value2Label.Location = New System.Drawing.Point(349, 33)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 20
        Me.Value2Label.Text = "Value2:"
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Value2", True))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(484, 33)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(245, 22)
        Me.Value2KryptonTextBox.TabIndex = 5
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value1Label
        '
        Me.Value1Label.Location = New System.Drawing.Point(349, 4)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 18
        Me.Value1Label.Text = "Value1:"
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Value1", True))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(484, 4)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(245, 22)
        Me.Value1KryptonTextBox.TabIndex = 4
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ConvRateKryptonTextBox
        '
        Me.ConvRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ConvRate", True))
        Me.ConvRateKryptonTextBox.Location = New System.Drawing.Point(21, 62)
        Me.ConvRateKryptonTextBox.Name = "ConvRateKryptonTextBox"
        Me.ConvRateKryptonTextBox.Size = New System.Drawing.Size(239, 22)
        Me.ConvRateKryptonTextBox.TabIndex = 2
        Me.ConvRateKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TransAmountKryptonTextBox
        '
        Me.TransAmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "TransAmount", True))
        Me.TransAmountKryptonTextBox.Location = New System.Drawing.Point(21, 33)
        Me.TransAmountKryptonTextBox.Name = "TransAmountKryptonTextBox"
        Me.TransAmountKryptonTextBox.Size = New System.Drawing.Size(239, 22)
        Me.TransAmountKryptonTextBox.TabIndex = 1
        Me.TransAmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Amount", True))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(21, 91)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(239, 22)
        Me.AmountKryptonTextBox.TabIndex = 3
        Me.AmountKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'readonly2
        '
        Me.readonly2.BackColor = System.Drawing.Color.Transparent
        Me.readonly2.Controls.Add(Me.ApprByKryptonTextBox)
        Me.readonly2.Controls.Add(Me.ApprStatusKryptonTextBox)
        Me.readonly2.Controls.Add(FinishDateLabel)
        Me.readonly2.Controls.Add(Me.FinishDateKryptonTextBox)
        Me.readonly2.Controls.Add(StatusLabel)
        Me.readonly2.Controls.Add(ApprByLabel)
        Me.readonly2.Location = New System.Drawing.Point(18, 345)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(897, 33)
        Me.readonly2.TabIndex = 7
        '
        'ApprByKryptonTextBox
        '
        Me.ApprByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ApprBy", True))
        Me.ApprByKryptonTextBox.Location = New System.Drawing.Point(179, 7)
        Me.ApprByKryptonTextBox.Name = "ApprByKryptonTextBox"
        Me.ApprByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprByKryptonTextBox.TabIndex = 0
        '
        'ApprStatusKryptonTextBox
        '
        Me.ApprStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ApprStatus", True))
        Me.ApprStatusKryptonTextBox.Location = New System.Drawing.Point(787, 7)
        Me.ApprStatusKryptonTextBox.Name = "ApprStatusKryptonTextBox"
        Me.ApprStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprStatusKryptonTextBox.TabIndex = 2
        '
        'FinishDateKryptonTextBox
        '
        Me.FinishDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ApprDate", True))
        Me.FinishDateKryptonTextBox.Location = New System.Drawing.Point(450, 7)
        Me.FinishDateKryptonTextBox.Name = "FinishDateKryptonTextBox"
        Me.FinishDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FinishDateKryptonTextBox.TabIndex = 1
        '
        'ApprNotesKryptonTextBox
        '
        Me.ApprNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ApprNotes", True))
        Me.ApprNotesKryptonTextBox.Location = New System.Drawing.Point(197, 384)
        Me.ApprNotesKryptonTextBox.Name = "ApprNotesKryptonTextBox"
        Me.ApprNotesKryptonTextBox.Size = New System.Drawing.Size(708, 22)
        Me.ApprNotesKryptonTextBox.TabIndex = 8
        '
        'lbValues
        '
        Me.lbValues.CustomStyle = "stTitle"
        Me.lbValues.Location = New System.Drawing.Point(18, 141)
        Me.lbValues.Name = "lbValues"
        Me.lbValues.Size = New System.Drawing.Size(66, 27)
        Me.lbValues.TabIndex = 161
        Me.lbValues.TabStop = False
        Me.lbValues.Text = "Values"
        '
        'lbVOWD
        '
        Me.lbVOWD.CustomStyle = "stTitle"
        Me.lbVOWD.Location = New System.Drawing.Point(16, 307)
        Me.lbVOWD.Name = "lbVOWD"
        Me.lbVOWD.Size = New System.Drawing.Size(173, 27)
        Me.lbVOWD.TabIndex = 162
        Me.lbVOWD.TabStop = False
        Me.lbVOWD.Text = "Value of work done"
        '
        'QueryLink1
        '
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
        Me.QueryLink1.TabIndex = 158
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Period", True))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(660, 80)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PeriodKryptonTextBox.TabIndex = 4
        '
        'QueryLink10
        '
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = KryptonLabel16
        Me.QueryLink10.LinkLabel = AnalB8Label
        Me.QueryLink10.LinkSourceCode = "B8"
        Me.QueryLink10.LinkTextBox = Me.AnalB8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(762, 531)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 154
        '
        'AnalB8KryptonTextBox
        '
        Me.AnalB8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB8", True))
        Me.AnalB8KryptonTextBox.Location = New System.Drawing.Point(658, 532)
        Me.AnalB8KryptonTextBox.Name = "AnalB8KryptonTextBox"
        Me.AnalB8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB8KryptonTextBox.TabIndex = 17
        '
        'QueryLink9
        '
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = KryptonLabel15
        Me.QueryLink9.LinkLabel = AnalB7Label
        Me.QueryLink9.LinkSourceCode = "B7"
        Me.QueryLink9.LinkTextBox = Me.AnalB7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(762, 500)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 156
        '
        'AnalB7KryptonTextBox
        '
        Me.AnalB7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB7", True))
        Me.AnalB7KryptonTextBox.Location = New System.Drawing.Point(658, 501)
        Me.AnalB7KryptonTextBox.Name = "AnalB7KryptonTextBox"
        Me.AnalB7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB7KryptonTextBox.TabIndex = 16
        '
        'QueryLink8
        '
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = KryptonLabel14
        Me.QueryLink8.LinkLabel = AnalB6Label
        Me.QueryLink8.LinkSourceCode = "B6"
        Me.QueryLink8.LinkTextBox = Me.AnalB6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(762, 469)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 157
        '
        'AnalB6KryptonTextBox
        '
        Me.AnalB6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB6", True))
        Me.AnalB6KryptonTextBox.Location = New System.Drawing.Point(658, 470)
        Me.AnalB6KryptonTextBox.Name = "AnalB6KryptonTextBox"
        Me.AnalB6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB6KryptonTextBox.TabIndex = 15
        '
        'QueryLink7
        '
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = KryptonLabel12
        Me.QueryLink7.LinkLabel = AnalB5Label
        Me.QueryLink7.LinkSourceCode = "B5"
        Me.QueryLink7.LinkTextBox = Me.AnalB5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(762, 438)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 155
        '
        'AnalB5KryptonTextBox
        '
        Me.AnalB5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB5", True))
        Me.AnalB5KryptonTextBox.Location = New System.Drawing.Point(658, 439)
        Me.AnalB5KryptonTextBox.Name = "AnalB5KryptonTextBox"
        Me.AnalB5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB5KryptonTextBox.TabIndex = 14
        '
        'QueryLink11
        '
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = KryptonLabel17
        Me.QueryLink11.LinkLabel = AnalB9Label
        Me.QueryLink11.LinkSourceCode = "B9"
        Me.QueryLink11.LinkTextBox = Me.AnalB9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(762, 562)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 149
        '
        'AnalB9KryptonTextBox
        '
        Me.AnalB9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB9", True))
        Me.AnalB9KryptonTextBox.Location = New System.Drawing.Point(658, 563)
        Me.AnalB9KryptonTextBox.Name = "AnalB9KryptonTextBox"
        Me.AnalB9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB9KryptonTextBox.TabIndex = 18
        '
        'QueryLink6
        '
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = KryptonLabel11
        Me.QueryLink6.LinkLabel = AnalB4Label
        Me.QueryLink6.LinkSourceCode = "B4"
        Me.QueryLink6.LinkTextBox = Me.AnalB4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(301, 561)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 143
        '
        'AnalB4KryptonTextBox
        '
        Me.AnalB4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB4", True))
        Me.AnalB4KryptonTextBox.Location = New System.Drawing.Point(197, 562)
        Me.AnalB4KryptonTextBox.Name = "AnalB4KryptonTextBox"
        Me.AnalB4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB4KryptonTextBox.TabIndex = 13
        '
        'QueryLink5
        '
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = KryptonLabel10
        Me.QueryLink5.LinkLabel = AnalB3Label
        Me.QueryLink5.LinkSourceCode = "B3"
        Me.QueryLink5.LinkTextBox = Me.AnalB3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(301, 530)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 145
        '
        'AnalB3KryptonTextBox
        '
        Me.AnalB3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB3", True))
        Me.AnalB3KryptonTextBox.Location = New System.Drawing.Point(197, 531)
        Me.AnalB3KryptonTextBox.Name = "AnalB3KryptonTextBox"
        Me.AnalB3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB3KryptonTextBox.TabIndex = 12
        '
        'QueryLink4
        '
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = KryptonLabel9
        Me.QueryLink4.LinkLabel = AnalB2Label
        Me.QueryLink4.LinkSourceCode = "B2"
        Me.QueryLink4.LinkTextBox = Me.AnalB2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(301, 499)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 146
        '
        'AnalB2KryptonTextBox
        '
        Me.AnalB2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB2", True))
        Me.AnalB2KryptonTextBox.Location = New System.Drawing.Point(197, 500)
        Me.AnalB2KryptonTextBox.Name = "AnalB2KryptonTextBox"
        Me.AnalB2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB2KryptonTextBox.TabIndex = 11
        '
        'QueryLink3
        '
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = KryptonLabel8
        Me.QueryLink3.LinkLabel = AnalB1Label
        Me.QueryLink3.LinkSourceCode = "B1"
        Me.QueryLink3.LinkTextBox = Me.AnalB1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(301, 468)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 147
        '
        'AnalB1KryptonTextBox
        '
        Me.AnalB1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB1", True))
        Me.AnalB1KryptonTextBox.Location = New System.Drawing.Point(197, 469)
        Me.AnalB1KryptonTextBox.Name = "AnalB1KryptonTextBox"
        Me.AnalB1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB1KryptonTextBox.TabIndex = 10
        '
        'QueryLink2
        '
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = KryptonLabel5
        Me.QueryLink2.LinkLabel = AnalB0Label
        Me.QueryLink2.LinkSourceCode = "B0"
        Me.QueryLink2.LinkTextBox = Me.AnalB0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(301, 437)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 144
        '
        'AnalB0KryptonTextBox
        '
        Me.AnalB0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "AnalB0", True))
        Me.AnalB0KryptonTextBox.Location = New System.Drawing.Point(197, 438)
        Me.AnalB0KryptonTextBox.Name = "AnalB0KryptonTextBox"
        Me.AnalB0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalB0KryptonTextBox.TabIndex = 9
        '
        'CalendarLink1
        '
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.EffectiveDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(300, 81)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 137
        Me.CalendarLink1.TabStop = False
        '
        'EffectiveDateKryptonTextBox
        '
        Me.EffectiveDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "EffectiveDate", True))
        Me.EffectiveDateKryptonTextBox.Location = New System.Drawing.Point(200, 81)
        Me.EffectiveDateKryptonTextBox.Name = "EffectiveDateKryptonTextBox"
        Me.EffectiveDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EffectiveDateKryptonTextBox.TabIndex = 3
        Me.EffectiveDateKryptonTextBox.Tag = ""
        '
        'readonly1
        '
        Me.readonly1.BackColor = System.Drawing.Color.Transparent
        Me.readonly1.Controls.Add(LineNo)
        Me.readonly1.Controls.Add(Me.IdKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(343, 43)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(562, 31)
        Me.readonly1.TabIndex = 2
        '
        'IdKryptonTextBox
        '
        Me.IdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Id", True))
        Me.IdKryptonTextBox.Location = New System.Drawing.Point(317, 3)
        Me.IdKryptonTextBox.Name = "IdKryptonTextBox"
        Me.IdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IdKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "Descriptn", True))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(200, 112)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(705, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 5
        '
        'ReferenceNoKryptonTextBox
        '
        Me.ReferenceNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FCVBindingSource, "ReferenceNo", True))
        Me.ReferenceNoKryptonTextBox.Location = New System.Drawing.Point(200, 52)
        Me.ReferenceNoKryptonTextBox.Name = "ReferenceNoKryptonTextBox"
        Me.ReferenceNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReferenceNoKryptonTextBox.TabIndex = 1
        '
        'FCVUI
        '
        Me.Name = "FCVUI"
        Me.Size = New System.Drawing.Size(940, 700)
        CType(Me.FCVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly3.ResumeLayout(False)
        Me.readonly3.PerformLayout()
        Me.ValuePanel.ResumeLayout(False)
        Me.ValuePanel.PerformLayout()
        Me.readonly2.ResumeLayout(False)
        Me.readonly2.PerformLayout()
        Me.readonly1.ResumeLayout(False)
        Me.readonly1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#Region " Members "
    Friend WithEvents FCVBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents readonly3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents WBSNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WbsCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ValuePanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents ConvCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransAmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ApprByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FinishDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbValues As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbVOWD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents AnalB8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents AnalB7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents AnalB6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents AnalB5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents AnalB9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents AnalB4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents AnalB3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents AnalB2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents AnalB1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents AnalB0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents EffectiveDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents IdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReferenceNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

#End Region

End Class
End Namespace
