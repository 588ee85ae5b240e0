Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TMRUI
    Inherits velvatix.UI.UIGenPart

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
        Me.TmrCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QdIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TreferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FactorLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labRatioFilter = New Gizmox.WebGUI.Forms.Label()
        Me.LedgerLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DbIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TMRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.TmrCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QdIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkConn = New velvatix.UI.QueryLink()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.SourceLDGKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DTBQueryLink = New velvatix.UI.QueryLink()
        Me.SourceDTBKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LINavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.RatioFilterKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink22 = New velvatix.UI.QueryLink()
        Me.DueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkRatioFilter = New velvatix.UI.QueryLink()
        Me.TreeLink25 = New velvatix.UI.QueryLink()
        Me.FactorTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink13 = New velvatix.UI.QueryLink()
        Me.TreferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkAccount = New velvatix.UI.QueryLink()
        Me.TreeLink17 = New velvatix.UI.QueryLink()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink15 = New velvatix.UI.QueryLink()
        Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreeLink14 = New velvatix.UI.QueryLink()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navAnalysisCode = New Gizmox.WebGUI.Forms.TabPage()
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
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TMRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.LINavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navAnalysisCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.LINavigator)
        Me.WP.Controls.Add(Me.Panel1)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'TmrCodeLabel
        '
        Me.TmrCodeLabel.AutoSize = True
        Me.TmrCodeLabel.Location = New System.Drawing.Point(32, 18)
        Me.TmrCodeLabel.Name = "TmrCodeLabel"
        Me.TmrCodeLabel.Size = New System.Drawing.Size(79, 20)
        Me.TmrCodeLabel.TabIndex = 0
        Me.TmrCodeLabel.Text = "Tmr Code:"
        '
        'QdIdLabel
        '
        Me.QdIdLabel.AutoSize = True
        Me.QdIdLabel.Location = New System.Drawing.Point(32, 56)
        Me.QdIdLabel.Name = "QdIdLabel"
        Me.QdIdLabel.Size = New System.Drawing.Size(50, 20)
        Me.QdIdLabel.TabIndex = 2
        Me.QdIdLabel.Text = "Qd Id:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(444, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 24
        Me.KryptonLabel1.Text = "..."
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(33, 170)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(76, 20)
        Me.DescriptnLabel.TabIndex = 38
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'TreferenceLabel
        '
        Me.TreferenceLabel.AutoSize = True
        Me.TreferenceLabel.Location = New System.Drawing.Point(33, 141)
        Me.TreferenceLabel.Name = "TreferenceLabel"
        Me.TreferenceLabel.Size = New System.Drawing.Size(85, 20)
        Me.TreferenceLabel.TabIndex = 12
        Me.TreferenceLabel.Text = "Treference:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(33, 29)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(57, 20)
        Me.PeriodLabel.TabIndex = 14
        Me.PeriodLabel.Text = "Period:"
        '
        'TransDateLabel
        '
        Me.TransDateLabel.AutoSize = True
        Me.TransDateLabel.Location = New System.Drawing.Point(33, 55)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(86, 20)
        Me.TransDateLabel.TabIndex = 16
        Me.TransDateLabel.Text = "Trans Date:"
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Location = New System.Drawing.Point(33, 84)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(76, 20)
        Me.DueDateLabel.TabIndex = 20
        Me.DueDateLabel.Text = "Due Date:"
        '
        'FactorLabel
        '
        Me.FactorLabel.Location = New System.Drawing.Point(37, 287)
        Me.FactorLabel.Name = "FactorLabel"
        Me.FactorLabel.Size = New System.Drawing.Size(56, 20)
        Me.FactorLabel.TabIndex = 32
        Me.FactorLabel.Text = "Factor:"
        '
        'AccntCodeLabel
        '
        Me.AccntCodeLabel.AutoSize = True
        Me.AccntCodeLabel.Location = New System.Drawing.Point(33, 202)
        Me.AccntCodeLabel.Name = "AccntCodeLabel"
        Me.AccntCodeLabel.Size = New System.Drawing.Size(102, 20)
        Me.AccntCodeLabel.TabIndex = 38
        Me.AccntCodeLabel.Text = "Account Code"
        '
        'labRatioFilter
        '
        Me.labRatioFilter.Location = New System.Drawing.Point(38, 316)
        Me.labRatioFilter.Name = "lbRatioFilter"
        Me.labRatioFilter.Size = New System.Drawing.Size(81, 20)
        Me.labRatioFilter.TabIndex = 43
        Me.labRatioFilter.Text = "Ratio Filter"
        '
        'LedgerLabel
        '
        Me.LedgerLabel.AutoSize = True
        Me.LedgerLabel.Location = New System.Drawing.Point(32, 118)
        Me.LedgerLabel.Name = "LedgerLabel"
        Me.LedgerLabel.Size = New System.Drawing.Size(94, 20)
        Me.LedgerLabel.TabIndex = 89
        Me.LedgerLabel.Text = "Source LDG:"
        '
        'DbIdLabel
        '
        Me.DbIdLabel.AutoSize = True
        Me.DbIdLabel.Location = New System.Drawing.Point(32, 89)
        Me.DbIdLabel.Name = "DbIdLabel"
        Me.DbIdLabel.Size = New System.Drawing.Size(94, 20)
        Me.DbIdLabel.TabIndex = 88
        Me.DbIdLabel.Text = "Source DTB:"
        '
        'TMRBindingSource
        '
        Me.TMRBindingSource.DataSource = GetType(velvatix.BO.TM.TMR)
        '
        'TmrCodeKryptonTextBox
        '
        Me.TmrCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TmrCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "TmrCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TmrCodeKryptonTextBox.Location = New System.Drawing.Point(25, 8)
        Me.TmrCodeKryptonTextBox.MaxLength = 5
        Me.TmrCodeKryptonTextBox.Name = "TmrCodeKryptonTextBox"
        Me.TmrCodeKryptonTextBox.Size = New System.Drawing.Size(147, 23)
        Me.TmrCodeKryptonTextBox.TabIndex = 0
        '
        'QdIdKryptonTextBox
        '
        Me.QdIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "QdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QdIdKryptonTextBox.Location = New System.Drawing.Point(261, 56)
        Me.QdIdKryptonTextBox.MaxLength = 15
        Me.QdIdKryptonTextBox.Name = "QdIdKryptonTextBox"
        Me.QdIdKryptonTextBox.Size = New System.Drawing.Size(147, 23)
        Me.QdIdKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "Comments", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(421, 15)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(430, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.TmrCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(236, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(183, 43)
        Me.key.TabIndex = 0
        '
        'lnkConn
        '
        Me.lnkConn.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkConn.BackColor = System.Drawing.Color.Transparent
        Me.lnkConn.DescriptionLabel = Me.KryptonLabel1
        Me.lnkConn.DescriptionTextBox = Nothing
        Me.lnkConn.LinkLabel = Nothing
        Me.lnkConn.LinkSourceCode = "QD"
        Me.lnkConn.LinkTextBox = Me.QdIdKryptonTextBox
        Me.lnkConn.Location = New System.Drawing.Point(415, 57)
        Me.lnkConn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkConn.Name = "lnkConn"
        Me.lnkConn.Prompt = ""
        Me.lnkConn.Size = New System.Drawing.Size(27, 20)
        Me.lnkConn.TabIndex = 25
        Me.lnkConn.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.QueryLink1)
        Me.Panel1.Controls.Add(Me.DTBQueryLink)
        Me.Panel1.Controls.Add(Me.LedgerLabel)
        Me.Panel1.Controls.Add(Me.SourceLDGKryptonTextBox)
        Me.Panel1.Controls.Add(Me.DbIdLabel)
        Me.Panel1.Controls.Add(Me.SourceDTBKryptonTextBox)
        Me.Panel1.Controls.Add(Me.lnkConn)
        Me.Panel1.Controls.Add(Me.KryptonLabel1)
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.Panel1.Controls.Add(Me.QdIdLabel)
        Me.Panel1.Controls.Add(Me.QdIdKryptonTextBox)
        Me.Panel1.Controls.Add(Me.TmrCodeLabel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 144)
        Me.Panel1.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "BD"
        Me.QueryLink1.LinkTextBox = Me.SourceLDGKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(312, 115)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Source DTB"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink1.TabIndex = 90
        Me.QueryLink1.TabStop = False
        '
        'SourceLDGKryptonTextBox
        '
        Me.SourceLDGKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SourceLDGKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "SourceLDG", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceLDGKryptonTextBox.Location = New System.Drawing.Point(261, 114)
        Me.SourceLDGKryptonTextBox.MaxLength = 1
        Me.SourceLDGKryptonTextBox.Name = "SourceLDGKryptonTextBox"
        Me.SourceLDGKryptonTextBox.Size = New System.Drawing.Size(44, 23)
        Me.SourceLDGKryptonTextBox.TabIndex = 4
        '
        'DTBQueryLink
        '
        Me.DTBQueryLink.AutoSize = True
        Me.DTBQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DTBQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.DTBQueryLink.DescriptionLabel = Nothing
        Me.DTBQueryLink.DescriptionTextBox = Nothing
        Me.DTBQueryLink.LinkLabel = Nothing
        Me.DTBQueryLink.LinkSourceCode = "DB"
        Me.DTBQueryLink.LinkTextBox = Me.SourceDTBKryptonTextBox
        Me.DTBQueryLink.Location = New System.Drawing.Point(415, 86)
        Me.DTBQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DTBQueryLink.Name = "DTBQueryLink"
        Me.DTBQueryLink.Prompt = "Select Source DTB"
        Me.DTBQueryLink.Size = New System.Drawing.Size(29, 22)
        Me.DTBQueryLink.TabIndex = 91
        Me.DTBQueryLink.TabStop = False
        '
        'SourceDTBKryptonTextBox
        '
        Me.SourceDTBKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "SourceDTB", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceDTBKryptonTextBox.Location = New System.Drawing.Point(261, 85)
        Me.SourceDTBKryptonTextBox.MaxLength = 5
        Me.SourceDTBKryptonTextBox.Name = "SourceDTBKryptonTextBox"
        Me.SourceDTBKryptonTextBox.Size = New System.Drawing.Size(147, 23)
        Me.SourceDTBKryptonTextBox.TabIndex = 3
        Me.SourceDTBKryptonTextBox.WordWrap = False
        '
        'LINavigator
        '
        Me.LINavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.LINavigator.Controls.Add(Me.navGeneral)
        Me.LINavigator.Controls.Add(Me.navAnalysisCode)
        Me.LINavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LINavigator.Location = New System.Drawing.Point(0, 144)
        Me.LINavigator.Name = "LINavigator"
        Me.LINavigator.SelectedIndex = 0
        Me.LINavigator.Size = New System.Drawing.Size(100, 100)
        Me.LINavigator.TabIndex = 1
        Me.LINavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = True
        Me.navGeneral.Controls.Add(Me.labRatioFilter)
        Me.navGeneral.Controls.Add(Me.RatioFilterKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AccntCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.TreeLink22)
        Me.navGeneral.Controls.Add(Me.lnkRatioFilter)
        Me.navGeneral.Controls.Add(Me.TreeLink25)
        Me.navGeneral.Controls.Add(Me.TreeLink13)
        Me.navGeneral.Controls.Add(Me.lnkAccount)
        Me.navGeneral.Controls.Add(Me.TreeLink17)
        Me.navGeneral.Controls.Add(Me.TreeLink15)
        Me.navGeneral.Controls.Add(Me.TreeLink14)
        Me.navGeneral.Controls.Add(Me.DescriptnTextBox)
        Me.navGeneral.Controls.Add(Me.AccntCodeLabel)
        Me.navGeneral.Controls.Add(Me.DescriptnLabel)
        Me.navGeneral.Controls.Add(Me.TreferenceLabel)
        Me.navGeneral.Controls.Add(Me.FactorTextBox)
        Me.navGeneral.Controls.Add(Me.PeriodLabel)
        Me.navGeneral.Controls.Add(Me.TransDateLabel)
        Me.navGeneral.Controls.Add(Me.DueDateLabel)
        Me.navGeneral.Controls.Add(Me.DueDateTextBox)
        Me.navGeneral.Controls.Add(Me.FactorLabel)
        Me.navGeneral.Controls.Add(Me.TransDateTextBox)
        Me.navGeneral.Controls.Add(Me.PeriodTextBox)
        Me.navGeneral.Controls.Add(Me.TreferenceTextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(812, 288)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'RatioFilterKryptonTextBox
        '
        Me.RatioFilterKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "RatioFilter", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioFilterKryptonTextBox.Location = New System.Drawing.Point(261, 313)
        Me.RatioFilterKryptonTextBox.Name = "RatioFilterKryptonTextBox"
        Me.RatioFilterKryptonTextBox.Size = New System.Drawing.Size(505, 23)
        Me.RatioFilterKryptonTextBox.TabIndex = 42
        '
        'AccntCodeKryptonTextBox
        '
        Me.AccntCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeKryptonTextBox.Location = New System.Drawing.Point(257, 189)
        Me.AccntCodeKryptonTextBox.Name = "AccntCodeKryptonTextBox"
        Me.AccntCodeKryptonTextBox.Size = New System.Drawing.Size(505, 23)
        Me.AccntCodeKryptonTextBox.TabIndex = 5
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
        Me.TreeLink22.Location = New System.Drawing.Point(762, 74)
        Me.TreeLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink22.Name = "TreeLink22"
        Me.TreeLink22.Prompt = ""
        Me.TreeLink22.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink22.TabIndex = 41
        Me.TreeLink22.TabStop = False
        '
        'DueDateTextBox
        '
        Me.DueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateTextBox.Location = New System.Drawing.Point(257, 74)
        Me.DueDateTextBox.Name = "DueDateTextBox"
        Me.DueDateTextBox.Size = New System.Drawing.Size(505, 23)
        Me.DueDateTextBox.TabIndex = 2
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
        Me.lnkRatioFilter.Location = New System.Drawing.Point(766, 314)
        Me.lnkRatioFilter.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkRatioFilter.Name = "lnkRatioFilter"
        Me.lnkRatioFilter.Prompt = ""
        Me.lnkRatioFilter.Size = New System.Drawing.Size(22, 22)
        Me.lnkRatioFilter.TabIndex = 41
        Me.lnkRatioFilter.TabStop = False
        '
        'TreeLink25
        '
        Me.TreeLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TreeLink25.BackColor = System.Drawing.Color.Transparent
        Me.TreeLink25.DescriptionLabel = Nothing
        Me.TreeLink25.DescriptionTextBox = Nothing
        Me.TreeLink25.LinkLabel = Nothing
        Me.TreeLink25.LinkSourceCode = "00"
        Me.TreeLink25.LinkTextBox = Me.FactorTextBox
        Me.TreeLink25.Location = New System.Drawing.Point(766, 284)
        Me.TreeLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink25.Name = "TreeLink25"
        Me.TreeLink25.Prompt = ""
        Me.TreeLink25.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink25.TabIndex = 41
        Me.TreeLink25.TabStop = False
        '
        'FactorTextBox
        '
        Me.FactorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "Factor", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FactorTextBox.Location = New System.Drawing.Point(261, 284)
        Me.FactorTextBox.Name = "FactorTextBox"
        Me.FactorTextBox.Size = New System.Drawing.Size(505, 23)
        Me.FactorTextBox.TabIndex = 6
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
        Me.TreeLink13.Location = New System.Drawing.Point(762, 131)
        Me.TreeLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink13.Name = "TreeLink13"
        Me.TreeLink13.Prompt = ""
        Me.TreeLink13.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink13.TabIndex = 41
        Me.TreeLink13.TabStop = False
        '
        'TreferenceTextBox
        '
        Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceTextBox.Location = New System.Drawing.Point(257, 131)
        Me.TreferenceTextBox.Name = "TreferenceTextBox"
        Me.TreferenceTextBox.Size = New System.Drawing.Size(505, 23)
        Me.TreferenceTextBox.TabIndex = 3
        '
        'lnkAccount
        '
        Me.lnkAccount.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkAccount.BackColor = System.Drawing.Color.Transparent
        Me.lnkAccount.DescriptionLabel = Nothing
        Me.lnkAccount.DescriptionTextBox = Nothing
        Me.lnkAccount.LinkLabel = Nothing
        Me.lnkAccount.LinkSourceCode = "00"
        Me.lnkAccount.LinkTextBox = Me.AccntCodeKryptonTextBox
        Me.lnkAccount.Location = New System.Drawing.Point(762, 190)
        Me.lnkAccount.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkAccount.Name = "lnkAccount"
        Me.lnkAccount.Prompt = ""
        Me.lnkAccount.Size = New System.Drawing.Size(22, 22)
        Me.lnkAccount.TabIndex = 41
        Me.lnkAccount.TabStop = False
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
        Me.TreeLink17.Location = New System.Drawing.Point(762, 160)
        Me.TreeLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink17.Name = "TreeLink17"
        Me.TreeLink17.Prompt = ""
        Me.TreeLink17.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink17.TabIndex = 41
        Me.TreeLink17.TabStop = False
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(257, 160)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(505, 23)
        Me.DescriptnTextBox.TabIndex = 4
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
        Me.TreeLink15.Location = New System.Drawing.Point(762, 45)
        Me.TreeLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink15.Name = "TreeLink15"
        Me.TreeLink15.Prompt = ""
        Me.TreeLink15.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink15.TabIndex = 41
        Me.TreeLink15.TabStop = False
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(257, 45)
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(505, 23)
        Me.TransDateTextBox.TabIndex = 1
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
        Me.TreeLink14.Location = New System.Drawing.Point(762, 19)
        Me.TreeLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink14.Name = "TreeLink14"
        Me.TreeLink14.Prompt = ""
        Me.TreeLink14.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink14.TabIndex = 41
        Me.TreeLink14.TabStop = False
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(257, 19)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(505, 23)
        Me.PeriodTextBox.TabIndex = 0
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
        Me.navAnalysisCode.Size = New System.Drawing.Size(812, 288)
        Me.navAnalysisCode.TabIndex = 1
        Me.navAnalysisCode.Text = "Analysis Codes"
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
        Me.TreeLink10.Location = New System.Drawing.Point(745, 253)
        Me.TreeLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink10.Name = "TreeLink10"
        Me.TreeLink10.Prompt = ""
        Me.TreeLink10.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink10.TabIndex = 19
        Me.TreeLink10.TabStop = False
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(257, 253)
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT9TextBox.TabIndex = 9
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
        Me.TreeLink9.Location = New System.Drawing.Point(745, 227)
        Me.TreeLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink9.Name = "TreeLink9"
        Me.TreeLink9.Prompt = ""
        Me.TreeLink9.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink9.TabIndex = 19
        Me.TreeLink9.TabStop = False
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(257, 227)
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT8TextBox.TabIndex = 8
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
        Me.TreeLink6.Location = New System.Drawing.Point(745, 149)
        Me.TreeLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink6.Name = "TreeLink6"
        Me.TreeLink6.Prompt = ""
        Me.TreeLink6.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink6.TabIndex = 19
        Me.TreeLink6.TabStop = False
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(257, 149)
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT5TextBox.TabIndex = 5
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
        Me.TreeLink3.Location = New System.Drawing.Point(745, 71)
        Me.TreeLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink3.Name = "TreeLink3"
        Me.TreeLink3.Prompt = ""
        Me.TreeLink3.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink3.TabIndex = 19
        Me.TreeLink3.TabStop = False
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(257, 71)
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT2TextBox.TabIndex = 2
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
        Me.TreeLink8.Location = New System.Drawing.Point(745, 201)
        Me.TreeLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink8.Name = "TreeLink8"
        Me.TreeLink8.Prompt = ""
        Me.TreeLink8.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink8.TabIndex = 19
        Me.TreeLink8.TabStop = False
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(257, 201)
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT7TextBox.TabIndex = 7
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
        Me.TreeLink7.Location = New System.Drawing.Point(745, 175)
        Me.TreeLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink7.Name = "TreeLink7"
        Me.TreeLink7.Prompt = ""
        Me.TreeLink7.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink7.TabIndex = 19
        Me.TreeLink7.TabStop = False
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(257, 175)
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT6TextBox.TabIndex = 6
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
        Me.TreeLink5.Location = New System.Drawing.Point(745, 123)
        Me.TreeLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink5.Name = "TreeLink5"
        Me.TreeLink5.Prompt = ""
        Me.TreeLink5.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink5.TabIndex = 19
        Me.TreeLink5.TabStop = False
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(257, 123)
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT4TextBox.TabIndex = 4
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
        Me.TreeLink4.Location = New System.Drawing.Point(745, 97)
        Me.TreeLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink4.Name = "TreeLink4"
        Me.TreeLink4.Prompt = ""
        Me.TreeLink4.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink4.TabIndex = 19
        Me.TreeLink4.TabStop = False
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(257, 97)
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT3TextBox.TabIndex = 3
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
        Me.TreeLink2.Location = New System.Drawing.Point(745, 43)
        Me.TreeLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink2.Name = "TreeLink2"
        Me.TreeLink2.Prompt = ""
        Me.TreeLink2.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink2.TabIndex = 19
        Me.TreeLink2.TabStop = False
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(257, 43)
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT1TextBox.TabIndex = 1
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
        Me.TreeLink1.Location = New System.Drawing.Point(745, 15)
        Me.TreeLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreeLink1.Name = "TreeLink1"
        Me.TreeLink1.Prompt = ""
        Me.TreeLink1.Size = New System.Drawing.Size(22, 22)
        Me.TreeLink1.TabIndex = 19
        Me.TreeLink1.TabStop = False
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMRBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(257, 15)
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(488, 23)
        Me.AnalT0TextBox.TabIndex = 0
        '
        'AnalT9Label
        '
        Me.AnalT9Label.AutoSize = True
        Me.AnalT9Label.ClientMode = False
        Me.AnalT9Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT9Label.Location = New System.Drawing.Point(28, 255)
        Me.AnalT9Label.Name = "AnalT9Label"
        Me.AnalT9Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT9Label.TabIndex = 18
        Me.AnalT9Label.TabStop = True
        Me.AnalT9Label.Text = "Anal T9:"
        '
        'AnalT8Label
        '
        Me.AnalT8Label.AutoSize = True
        Me.AnalT8Label.ClientMode = False
        Me.AnalT8Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT8Label.Location = New System.Drawing.Point(28, 229)
        Me.AnalT8Label.Name = "AnalT8Label"
        Me.AnalT8Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT8Label.TabIndex = 16
        Me.AnalT8Label.TabStop = True
        Me.AnalT8Label.Text = "Anal T8:"
        '
        'AnalT7Label
        '
        Me.AnalT7Label.AutoSize = True
        Me.AnalT7Label.ClientMode = False
        Me.AnalT7Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT7Label.Location = New System.Drawing.Point(28, 203)
        Me.AnalT7Label.Name = "AnalT7Label"
        Me.AnalT7Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT7Label.TabIndex = 14
        Me.AnalT7Label.TabStop = True
        Me.AnalT7Label.Text = "Anal T7:"
        '
        'AnalT6Label
        '
        Me.AnalT6Label.AutoSize = True
        Me.AnalT6Label.ClientMode = False
        Me.AnalT6Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT6Label.Location = New System.Drawing.Point(28, 177)
        Me.AnalT6Label.Name = "AnalT6Label"
        Me.AnalT6Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT6Label.TabIndex = 12
        Me.AnalT6Label.TabStop = True
        Me.AnalT6Label.Text = "Anal T6:"
        '
        'AnalT5Label
        '
        Me.AnalT5Label.AutoSize = True
        Me.AnalT5Label.ClientMode = False
        Me.AnalT5Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT5Label.Location = New System.Drawing.Point(28, 151)
        Me.AnalT5Label.Name = "AnalT5Label"
        Me.AnalT5Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT5Label.TabIndex = 10
        Me.AnalT5Label.TabStop = True
        Me.AnalT5Label.Text = "Anal T5:"
        '
        'AnalT4Label
        '
        Me.AnalT4Label.AutoSize = True
        Me.AnalT4Label.ClientMode = False
        Me.AnalT4Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT4Label.Location = New System.Drawing.Point(28, 125)
        Me.AnalT4Label.Name = "AnalT4Label"
        Me.AnalT4Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT4Label.TabIndex = 8
        Me.AnalT4Label.TabStop = True
        Me.AnalT4Label.Text = "Anal T4:"
        '
        'AnalT3Label
        '
        Me.AnalT3Label.AutoSize = True
        Me.AnalT3Label.ClientMode = False
        Me.AnalT3Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT3Label.Location = New System.Drawing.Point(28, 99)
        Me.AnalT3Label.Name = "AnalT3Label"
        Me.AnalT3Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT3Label.TabIndex = 6
        Me.AnalT3Label.TabStop = True
        Me.AnalT3Label.Text = "Anal T3:"
        '
        'AnalT2Label
        '
        Me.AnalT2Label.AutoSize = True
        Me.AnalT2Label.ClientMode = False
        Me.AnalT2Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT2Label.Location = New System.Drawing.Point(28, 73)
        Me.AnalT2Label.Name = "AnalT2Label"
        Me.AnalT2Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT2Label.TabIndex = 4
        Me.AnalT2Label.TabStop = True
        Me.AnalT2Label.Text = "Anal T2:"
        '
        'AnalT1Label
        '
        Me.AnalT1Label.AutoSize = True
        Me.AnalT1Label.ClientMode = False
        Me.AnalT1Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT1Label.Location = New System.Drawing.Point(28, 45)
        Me.AnalT1Label.Name = "AnalT1Label"
        Me.AnalT1Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT1Label.TabIndex = 2
        Me.AnalT1Label.TabStop = True
        Me.AnalT1Label.Text = "Anal T1:"
        '
        'AnalT0Label
        '
        Me.AnalT0Label.AutoSize = True
        Me.AnalT0Label.ClientMode = False
        Me.AnalT0Label.LinkColor = System.Drawing.Color.Blue
        Me.AnalT0Label.Location = New System.Drawing.Point(28, 17)
        Me.AnalT0Label.Name = "AnalT0Label"
        Me.AnalT0Label.Size = New System.Drawing.Size(65, 20)
        Me.AnalT0Label.TabIndex = 0
        Me.AnalT0Label.TabStop = True
        Me.AnalT0Label.Text = "Anal T0:"
        '
        'TMRUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.TMRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.LINavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navAnalysisCode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TmrCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TMRBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QdIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkConn As velvatix.UI.QueryLink
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LINavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink22 As velvatix.UI.QueryLink
    Friend WithEvents DueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink25 As velvatix.UI.QueryLink
    Friend WithEvents FactorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink13 As velvatix.UI.QueryLink
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink17 As velvatix.UI.QueryLink
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink15 As velvatix.UI.QueryLink
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink14 As velvatix.UI.QueryLink
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents navAnalysisCode As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TreeLink10 As velvatix.UI.QueryLink
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink9 As velvatix.UI.QueryLink
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink6 As velvatix.UI.QueryLink
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink3 As velvatix.UI.QueryLink
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink8 As velvatix.UI.QueryLink
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink7 As velvatix.UI.QueryLink
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink5 As velvatix.UI.QueryLink
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink4 As velvatix.UI.QueryLink
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink2 As velvatix.UI.QueryLink
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreeLink1 As velvatix.UI.QueryLink
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT8Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT7Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT6Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT5Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT4Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT3Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT2Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT1Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AnalT0Label As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents AccntCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkAccount As velvatix.UI.QueryLink
    Friend WithEvents RatioFilterKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkRatioFilter As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents SourceLDGKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DTBQueryLink As velvatix.UI.QueryLink
    Friend WithEvents SourceDTBKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labRatioFilter As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TreferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FactorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LedgerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DbIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QdIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TmrCodeLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
