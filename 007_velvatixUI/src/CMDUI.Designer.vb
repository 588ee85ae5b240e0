<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CMDUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.CmdIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CmdTextLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CmdContextLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.TemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SaveReportLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NameRangeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labInteractive = New Gizmox.WebGUI.Forms.Label()
        Me.labTarget = New Gizmox.WebGUI.Forms.Label()
        Me.P1Label = New Gizmox.WebGUI.Forms.Label()
        Me.labLookup = New Gizmox.WebGUI.Forms.Label()
        Me.labRules = New Gizmox.WebGUI.Forms.Label()
        Me.P2Label = New Gizmox.WebGUI.Forms.Label()
        Me.P3Label = New Gizmox.WebGUI.Forms.Label()
        Me.P4Label = New Gizmox.WebGUI.Forms.Label()
        Me.P5Label = New Gizmox.WebGUI.Forms.Label()
        Me.RefreshAfterRunningLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DbConnectionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.P6Label = New Gizmox.WebGUI.Forms.Label()
        Me.P7Label = New Gizmox.WebGUI.Forms.Label()
        Me.P8Label = New Gizmox.WebGUI.Forms.Label()
        Me.P9Label = New Gizmox.WebGUI.Forms.Label()
        Me.P10Label = New Gizmox.WebGUI.Forms.Label()
        Me.CallingPointLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGroupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CMDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CmdIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmdTextKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmdContextKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CmdSequenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CallingPointKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LinkSCRContext = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.TemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SaveReportKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameRangeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RefreshAfterRunningKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DbConnectionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkConn = New velvatix.UI.QueryLink()
        Me.btnDictionary = New Gizmox.WebGUI.Forms.Button()
        Me.P6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkCallingPoint = New velvatix.UI.QueryLink()
        Me.CmdGroupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MailProfileTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MailProfileLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.lnkMailProfile = New velvatix.UI.QueryLink()
        Me.ButtonNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ButtonNameLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.P1MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P2MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P3MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P4MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P5MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P6MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P7MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P8MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P9MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P10MultiValue = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CMDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.P10MultiValue)
        Me.WP.Controls.Add(Me.P9MultiValue)
        Me.WP.Controls.Add(Me.P8MultiValue)
        Me.WP.Controls.Add(Me.P7MultiValue)
        Me.WP.Controls.Add(Me.P6MultiValue)
        Me.WP.Controls.Add(Me.P5MultiValue)
        Me.WP.Controls.Add(Me.P4MultiValue)
        Me.WP.Controls.Add(Me.P3MultiValue)
        Me.WP.Controls.Add(Me.P2MultiValue)
        Me.WP.Controls.Add(Me.P1MultiValue)
        Me.WP.Controls.Add(Me.ButtonNameLabel1)
        Me.WP.Controls.Add(Me.ButtonNameTextBox)
        Me.WP.Controls.Add(Me.lnkMailProfile)
        Me.WP.Controls.Add(Me.MailProfileLabel1)
        Me.WP.Controls.Add(Me.MailProfileTextBox)
        Me.WP.Controls.Add(Me.CmdGroupKryptonTextBox)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.CallingPointLabel)
        Me.WP.Controls.Add(Me.CallingPointKryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP10KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP10KryptonTextBox)
        Me.WP.Controls.Add(Me.P10Label)
        Me.WP.Controls.Add(Me.P10KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP9KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP9KryptonTextBox)
        Me.WP.Controls.Add(Me.P9Label)
        Me.WP.Controls.Add(Me.P9KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP8KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP8KryptonTextBox)
        Me.WP.Controls.Add(Me.P8Label)
        Me.WP.Controls.Add(Me.P8KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP7KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP7KryptonTextBox)
        Me.WP.Controls.Add(Me.P7Label)
        Me.WP.Controls.Add(Me.P7KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP6KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP6KryptonTextBox)
        Me.WP.Controls.Add(Me.P6Label)
        Me.WP.Controls.Add(Me.P6KryptonTextBox)
        Me.WP.Controls.Add(Me.btnDictionary)
        Me.WP.Controls.Add(Me.lnkConn)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.DbConnectionLabel)
        Me.WP.Controls.Add(Me.DbConnectionKryptonTextBox)
        Me.WP.Controls.Add(Me.RefreshAfterRunningLabel)
        Me.WP.Controls.Add(Me.RefreshAfterRunningKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP5KryptonTextBox)
        Me.WP.Controls.Add(Me.P5Label)
        Me.WP.Controls.Add(Me.P5KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP4KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP5KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP4KryptonTextBox)
        Me.WP.Controls.Add(Me.P4Label)
        Me.WP.Controls.Add(Me.P4KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP3KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP3KryptonTextBox)
        Me.WP.Controls.Add(Me.P3Label)
        Me.WP.Controls.Add(Me.P3KryptonTextBox)
        Me.WP.Controls.Add(Me.LookupP2KryptonTextBox)
        Me.WP.Controls.Add(Me.RegexP2KryptonTextBox)
        Me.WP.Controls.Add(Me.P2Label)
        Me.WP.Controls.Add(Me.P2KryptonTextBox)
        Me.WP.Controls.Add(Me.labRules)
        Me.WP.Controls.Add(Me.RegexP1KryptonTextBox)
        Me.WP.Controls.Add(Me.labLookup)
        Me.WP.Controls.Add(Me.LookupP1KryptonTextBox)
        Me.WP.Controls.Add(Me.P1Label)
        Me.WP.Controls.Add(Me.P1KryptonTextBox)
        Me.WP.Controls.Add(Me.NameRangeLabel)
        Me.WP.Controls.Add(Me.NameRangeKryptonTextBox)
        Me.WP.Controls.Add(Me.SaveReportLabel)
        Me.WP.Controls.Add(Me.SaveReportKryptonTextBox)
        Me.WP.Controls.Add(Me.TemplateLabel)
        Me.WP.Controls.Add(Me.TemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.lnkCallingPoint)
        Me.WP.Controls.Add(Me.LinkSCRContext)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.labTarget)
        Me.WP.Controls.Add(Me.labInteractive)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.CmdContextLabel)
        Me.WP.Controls.Add(Me.CmdContextKryptonTextBox)
        Me.WP.Controls.Add(Me.CmdTextLabel)
        Me.WP.Controls.Add(Me.CmdTextKryptonTextBox)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.CmdGroupLabel)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CmdIdLabel)
        Me.WP.Size = New System.Drawing.Size(895, 671)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(897, 757)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CmdIdLabel
        '
        Me.CmdIdLabel.AutoSize = True
        Me.CmdIdLabel.Location = New System.Drawing.Point(26, 17)
        Me.CmdIdLabel.Name = "CmdIdLabel"
        Me.CmdIdLabel.Size = New System.Drawing.Size(49, 19)
        Me.CmdIdLabel.TabIndex = 0
        Me.CmdIdLabel.Text = "Cmd Id:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.AutoSize = True
        Me.SuspendLabel.Location = New System.Drawing.Point(26, 46)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 4
        Me.SuspendLabel.Text = "Suspend:"
        '
        'DagLabel
        '
        Me.DagLabel.AutoSize = True
        Me.DagLabel.Location = New System.Drawing.Point(552, 49)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(33, 19)
        Me.DagLabel.TabIndex = 6
        Me.DagLabel.Text = "Dag:"
        '
        'CmdTextLabel
        '
        Me.CmdTextLabel.AutoSize = True
        Me.CmdTextLabel.Location = New System.Drawing.Point(24, 203)
        Me.CmdTextLabel.Name = "CmdTextLabel"
        Me.CmdTextLabel.Size = New System.Drawing.Size(60, 19)
        Me.CmdTextLabel.TabIndex = 8
        Me.CmdTextLabel.Text = "Cmd Text:"
        '
        'CmdContextLabel
        '
        Me.CmdContextLabel.AutoSize = True
        Me.CmdContextLabel.Location = New System.Drawing.Point(403, 74)
        Me.CmdContextLabel.Name = "CmdContextLabel"
        Me.CmdContextLabel.Size = New System.Drawing.Size(78, 19)
        Me.CmdContextLabel.TabIndex = 10
        Me.CmdContextLabel.Text = "Cmd Context:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(812, 77)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 10
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(812, 46)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 10
        Me.KryptonLabel2.Text = "..."
        '
        'TemplateLabel
        '
        Me.TemplateLabel.AutoSize = True
        Me.TemplateLabel.Location = New System.Drawing.Point(24, 250)
        Me.TemplateLabel.Name = "TemplateLabel"
        Me.TemplateLabel.Size = New System.Drawing.Size(59, 19)
        Me.TemplateLabel.TabIndex = 22
        Me.TemplateLabel.Text = "Template:"
        '
        'SaveReportLabel
        '
        Me.SaveReportLabel.AutoSize = True
        Me.SaveReportLabel.Location = New System.Drawing.Point(552, 251)
        Me.SaveReportLabel.Name = "SaveReportLabel"
        Me.SaveReportLabel.Size = New System.Drawing.Size(160, 19)
        Me.SaveReportLabel.TabIndex = 24
        Me.SaveReportLabel.Text = "Save Report:"
        '
        'NameRangeLabel
        '
        Me.NameRangeLabel.AutoSize = True
        Me.NameRangeLabel.Location = New System.Drawing.Point(24, 279)
        Me.NameRangeLabel.Name = "NameRangeLabel"
        Me.NameRangeLabel.Size = New System.Drawing.Size(77, 19)
        Me.NameRangeLabel.TabIndex = 26
        Me.NameRangeLabel.Text = "Name Range:"
        '
        'labInteractive
        '
        Me.labInteractive.AutoSize = True
        Me.labInteractive.CustomStyle = "stTitle"
        Me.labInteractive.Location = New System.Drawing.Point(24, 334)
        Me.labInteractive.Name = "lbInteractive"
        Me.labInteractive.Size = New System.Drawing.Size(100, 27)
        Me.labInteractive.TabIndex = 12
        Me.labInteractive.Text = "Interactive"
        '
        'labTarget
        '
        Me.labTarget.AutoSize = True
        Me.labTarget.CustomStyle = "stTitle"
        Me.labTarget.Location = New System.Drawing.Point(24, 162)
        Me.labTarget.Name = "lbTarget"
        Me.labTarget.Size = New System.Drawing.Size(66, 27)
        Me.labTarget.TabIndex = 12
        Me.labTarget.Text = "Target"
        '
        'P1Label
        '
        Me.P1Label.AutoSize = True
        Me.P1Label.Location = New System.Drawing.Point(28, 367)
        Me.P1Label.Name = "P1Label"
        Me.P1Label.Size = New System.Drawing.Size(25, 19)
        Me.P1Label.TabIndex = 28
        Me.P1Label.Text = "P1:"
        '
        'labLookup
        '
        Me.labLookup.AutoSize = True
        Me.labLookup.Location = New System.Drawing.Point(444, 334)
        Me.labLookup.Name = "lbLookup"
        Me.labLookup.Size = New System.Drawing.Size(50, 19)
        Me.labLookup.TabIndex = 29
        Me.labLookup.Text = "Lookup:"
        '
        'labRules
        '
        Me.labRules.AutoSize = True
        Me.labRules.Location = New System.Drawing.Point(609, 334)
        Me.labRules.Name = "lbRules"
        Me.labRules.Size = New System.Drawing.Size(43, 19)
        Me.labRules.TabIndex = 30
        Me.labRules.Text = "Regex:"
        '
        'P2Label
        '
        Me.P2Label.AutoSize = True
        Me.P2Label.Location = New System.Drawing.Point(28, 395)
        Me.P2Label.Name = "P2Label"
        Me.P2Label.Size = New System.Drawing.Size(25, 19)
        Me.P2Label.TabIndex = 32
        Me.P2Label.Text = "P2:"
        '
        'P3Label
        '
        Me.P3Label.AutoSize = True
        Me.P3Label.Location = New System.Drawing.Point(28, 423)
        Me.P3Label.Name = "P3Label"
        Me.P3Label.Size = New System.Drawing.Size(25, 19)
        Me.P3Label.TabIndex = 37
        Me.P3Label.Text = "P3:"
        '
        'P4Label
        '
        Me.P4Label.AutoSize = True
        Me.P4Label.Location = New System.Drawing.Point(28, 451)
        Me.P4Label.Name = "P4Label"
        Me.P4Label.Size = New System.Drawing.Size(25, 19)
        Me.P4Label.TabIndex = 41
        Me.P4Label.Text = "P4:"
        '
        'P5Label
        '
        Me.P5Label.AutoSize = True
        Me.P5Label.Location = New System.Drawing.Point(28, 479)
        Me.P5Label.Name = "P5Label"
        Me.P5Label.Size = New System.Drawing.Size(25, 19)
        Me.P5Label.TabIndex = 46
        Me.P5Label.Text = "P5:"
        '
        'RefreshAfterRunningLabel
        '
        Me.RefreshAfterRunningLabel.AutoSize = True
        Me.RefreshAfterRunningLabel.Location = New System.Drawing.Point(552, 280)
        Me.RefreshAfterRunningLabel.Name = "RefreshAfterRunningLabel"
        Me.RefreshAfterRunningLabel.Size = New System.Drawing.Size(173, 19)
        Me.RefreshAfterRunningLabel.TabIndex = 48
        Me.RefreshAfterRunningLabel.Text = "Refresh After Running:"
        '
        'DbConnectionLabel
        '
        Me.DbConnectionLabel.AutoSize = True
        Me.DbConnectionLabel.Location = New System.Drawing.Point(24, 307)
        Me.DbConnectionLabel.Name = "DbConnectionLabel"
        Me.DbConnectionLabel.Size = New System.Drawing.Size(88, 19)
        Me.DbConnectionLabel.TabIndex = 50
        Me.DbConnectionLabel.Text = "Db Connection:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(548, 306)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 52
        Me.KryptonLabel3.Text = "..."
        '
        'P6Label
        '
        Me.P6Label.AutoSize = True
        Me.P6Label.Location = New System.Drawing.Point(28, 507)
        Me.P6Label.Name = "P6Label"
        Me.P6Label.Size = New System.Drawing.Size(25, 19)
        Me.P6Label.TabIndex = 55
        Me.P6Label.Text = "P6:"
        '
        'P7Label
        '
        Me.P7Label.AutoSize = True
        Me.P7Label.Location = New System.Drawing.Point(28, 535)
        Me.P7Label.Name = "P7Label"
        Me.P7Label.Size = New System.Drawing.Size(25, 19)
        Me.P7Label.TabIndex = 61
        Me.P7Label.Text = "P7:"
        '
        'P8Label
        '
        Me.P8Label.AutoSize = True
        Me.P8Label.Location = New System.Drawing.Point(28, 563)
        Me.P8Label.Name = "P8Label"
        Me.P8Label.Size = New System.Drawing.Size(25, 19)
        Me.P8Label.TabIndex = 67
        Me.P8Label.Text = "P8:"
        '
        'P9Label
        '
        Me.P9Label.AutoSize = True
        Me.P9Label.Location = New System.Drawing.Point(28, 591)
        Me.P9Label.Name = "P9Label"
        Me.P9Label.Size = New System.Drawing.Size(25, 19)
        Me.P9Label.TabIndex = 73
        Me.P9Label.Text = "P9:"
        '
        'P10Label
        '
        Me.P10Label.AutoSize = True
        Me.P10Label.Location = New System.Drawing.Point(28, 619)
        Me.P10Label.Name = "P10Label"
        Me.P10Label.Size = New System.Drawing.Size(31, 19)
        Me.P10Label.TabIndex = 79
        Me.P10Label.Text = "P10:"
        '
        'CallingPointLabel
        '
        Me.CallingPointLabel.AutoSize = True
        Me.CallingPointLabel.Location = New System.Drawing.Point(403, 105)
        Me.CallingPointLabel.Name = "CallingPointLabel"
        Me.CallingPointLabel.Size = New System.Drawing.Size(76, 19)
        Me.CallingPointLabel.TabIndex = 79
        Me.CallingPointLabel.Text = "Calling Point:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(25, 647)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 80
        Me.NotesLabel.Text = "Notes:"
        '
        'CmdGroupLabel
        '
        Me.CmdGroupLabel.AutoSize = True
        Me.CmdGroupLabel.Location = New System.Drawing.Point(26, 77)
        Me.CmdGroupLabel.Name = "CmdGroupLabel"
        Me.CmdGroupLabel.Size = New System.Drawing.Size(97, 19)
        Me.CmdGroupLabel.TabIndex = 4
        Me.CmdGroupLabel.Text = "Command Group"
        '
        'CMDBindingSource
        '
        Me.CMDBindingSource.DataSource = GetType(velvatix.BO.CMD)
        '
        'CmdIdKryptonTextBox
        '
        Me.CmdIdKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CmdIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CmdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmdIdKryptonTextBox.Location = New System.Drawing.Point(20, 7)
        Me.CmdIdKryptonTextBox.MaxLength = 5
        Me.CmdIdKryptonTextBox.Name = "CmdIdKryptonTextBox"
        Me.CmdIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CmdIdKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(444, 14)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(425, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(226, 46)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(45, 22)
        Me.SuspendKryptonTextBox.TabIndex = 2
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(683, 46)
        Me.DagKryptonTextBox.MaxLength = 5
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 3
        '
        'CmdTextKryptonTextBox
        '
        Me.CmdTextKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CmdText", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmdTextKryptonTextBox.Location = New System.Drawing.Point(222, 200)
        Me.CmdTextKryptonTextBox.Multiline = True
        Me.CmdTextKryptonTextBox.Name = "CmdTextKryptonTextBox"
        Me.CmdTextKryptonTextBox.Size = New System.Drawing.Size(561, 42)
        Me.CmdTextKryptonTextBox.TabIndex = 9
        '
        'CmdContextKryptonTextBox
        '
        Me.CmdContextKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CmdContext", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmdContextKryptonTextBox.Location = New System.Drawing.Point(550, 74)
        Me.CmdContextKryptonTextBox.Name = "CmdContextKryptonTextBox"
        Me.CmdContextKryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CmdContextKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.CmdIdKryptonTextBox)
        Me.key.Controls.Add(Me.CmdSequenceKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(206, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(232, 33)
        Me.key.TabIndex = 0
        '
        'CmdSequenceKryptonTextBox
        '
        Me.CmdSequenceKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CmdSequenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CmdSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmdSequenceKryptonTextBox.Location = New System.Drawing.Point(126, 7)
        Me.CmdSequenceKryptonTextBox.MaxLength = 5
        Me.CmdSequenceKryptonTextBox.Name = "CmdSequenceKryptonTextBox"
        Me.CmdSequenceKryptonTextBox.Size = New System.Drawing.Size(80, 22)
        Me.CmdSequenceKryptonTextBox.TabIndex = 1
        '
        'CallingPointKryptonTextBox
        '
        Me.CallingPointKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CallingPoint", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CallingPointKryptonTextBox.Location = New System.Drawing.Point(550, 102)
        Me.CallingPointKryptonTextBox.Name = "CallingPointKryptonTextBox"
        Me.CallingPointKryptonTextBox.Size = New System.Drawing.Size(233, 22)
        Me.CallingPointKryptonTextBox.TabIndex = 7
        '
        'LinkSCRContext
        '
        Me.LinkSCRContext.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LinkSCRContext.BackColor = System.Drawing.Color.Transparent
        Me.LinkSCRContext.DescriptionLabel = Me.KryptonLabel1
        Me.LinkSCRContext.DescriptionTextBox = Nothing
        Me.LinkSCRContext.LinkLabel = Nothing
        Me.LinkSCRContext.LinkSourceCode = "00"
        Me.LinkSCRContext.LinkTextBox = Me.CmdContextKryptonTextBox
        Me.LinkSCRContext.Location = New System.Drawing.Point(788, 74)
        Me.LinkSCRContext.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.LinkSCRContext.Name = "LinkSCRContext"
        Me.LinkSCRContext.Prompt = ""
        Me.LinkSCRContext.Size = New System.Drawing.Size(25, 25)
        Me.LinkSCRContext.TabIndex = 17
        Me.LinkSCRContext.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(788, 43)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 25)
        Me.QueryLink1.TabIndex = 17
        Me.QueryLink1.TabStop = False
        '
        'TemplateKryptonTextBox
        '
        Me.TemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "Template", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TemplateKryptonTextBox.Location = New System.Drawing.Point(222, 248)
        Me.TemplateKryptonTextBox.Name = "TemplateKryptonTextBox"
        Me.TemplateKryptonTextBox.Size = New System.Drawing.Size(297, 22)
        Me.TemplateKryptonTextBox.TabIndex = 11
        '
        'SaveReportKryptonTextBox
        '
        Me.SaveReportKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SaveReportKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "SaveReport", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SaveReportKryptonTextBox.Location = New System.Drawing.Point(818, 247)
        Me.SaveReportKryptonTextBox.MaxLength = 5
        Me.SaveReportKryptonTextBox.Name = "SaveReportKryptonTextBox"
        Me.SaveReportKryptonTextBox.Size = New System.Drawing.Size(51, 22)
        Me.SaveReportKryptonTextBox.TabIndex = 14
        '
        'NameRangeKryptonTextBox
        '
        Me.NameRangeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "NameRange", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameRangeKryptonTextBox.Location = New System.Drawing.Point(222, 276)
        Me.NameRangeKryptonTextBox.Name = "NameRangeKryptonTextBox"
        Me.NameRangeKryptonTextBox.Size = New System.Drawing.Size(297, 22)
        Me.NameRangeKryptonTextBox.TabIndex = 12
        '
        'P1KryptonTextBox
        '
        Me.P1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1KryptonTextBox.Location = New System.Drawing.Point(222, 367)
        Me.P1KryptonTextBox.Name = "P1KryptonTextBox"
        Me.P1KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P1KryptonTextBox.TabIndex = 16
        '
        'LookupP1KryptonTextBox
        '
        Me.LookupP1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP1KryptonTextBox.Location = New System.Drawing.Point(444, 367)
        Me.LookupP1KryptonTextBox.Name = "LookupP1KryptonTextBox"
        Me.LookupP1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP1KryptonTextBox.TabIndex = 17
        '
        'RegexP1KryptonTextBox
        '
        Me.RegexP1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP1KryptonTextBox.Location = New System.Drawing.Point(612, 367)
        Me.RegexP1KryptonTextBox.Name = "RegexP1KryptonTextBox"
        Me.RegexP1KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP1KryptonTextBox.TabIndex = 19
        '
        'P2KryptonTextBox
        '
        Me.P2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2KryptonTextBox.Location = New System.Drawing.Point(222, 395)
        Me.P2KryptonTextBox.Name = "P2KryptonTextBox"
        Me.P2KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P2KryptonTextBox.TabIndex = 20
        '
        'RegexP2KryptonTextBox
        '
        Me.RegexP2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP2KryptonTextBox.Location = New System.Drawing.Point(612, 395)
        Me.RegexP2KryptonTextBox.Name = "RegexP2KryptonTextBox"
        Me.RegexP2KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP2KryptonTextBox.TabIndex = 23
        '
        'LookupP2KryptonTextBox
        '
        Me.LookupP2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP2KryptonTextBox.Location = New System.Drawing.Point(444, 395)
        Me.LookupP2KryptonTextBox.Name = "LookupP2KryptonTextBox"
        Me.LookupP2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP2KryptonTextBox.TabIndex = 21
        '
        'P3KryptonTextBox
        '
        Me.P3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3KryptonTextBox.Location = New System.Drawing.Point(222, 423)
        Me.P3KryptonTextBox.Name = "P3KryptonTextBox"
        Me.P3KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P3KryptonTextBox.TabIndex = 24
        '
        'LookupP3KryptonTextBox
        '
        Me.LookupP3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP3KryptonTextBox.Location = New System.Drawing.Point(444, 423)
        Me.LookupP3KryptonTextBox.Name = "LookupP3KryptonTextBox"
        Me.LookupP3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP3KryptonTextBox.TabIndex = 25
        '
        'RegexP3KryptonTextBox
        '
        Me.RegexP3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP3KryptonTextBox.Location = New System.Drawing.Point(612, 423)
        Me.RegexP3KryptonTextBox.Name = "RegexP3KryptonTextBox"
        Me.RegexP3KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP3KryptonTextBox.TabIndex = 27
        '
        'P4KryptonTextBox
        '
        Me.P4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4KryptonTextBox.Location = New System.Drawing.Point(222, 451)
        Me.P4KryptonTextBox.Name = "P4KryptonTextBox"
        Me.P4KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P4KryptonTextBox.TabIndex = 28
        '
        'LookupP4KryptonTextBox
        '
        Me.LookupP4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP4KryptonTextBox.Location = New System.Drawing.Point(444, 451)
        Me.LookupP4KryptonTextBox.Name = "LookupP4KryptonTextBox"
        Me.LookupP4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP4KryptonTextBox.TabIndex = 29
        '
        'RegexP5KryptonTextBox
        '
        Me.RegexP5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP5KryptonTextBox.Location = New System.Drawing.Point(612, 479)
        Me.RegexP5KryptonTextBox.Name = "RegexP5KryptonTextBox"
        Me.RegexP5KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP5KryptonTextBox.TabIndex = 35
        '
        'RegexP4KryptonTextBox
        '
        Me.RegexP4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP4KryptonTextBox.Location = New System.Drawing.Point(612, 451)
        Me.RegexP4KryptonTextBox.Name = "RegexP4KryptonTextBox"
        Me.RegexP4KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP4KryptonTextBox.TabIndex = 31
        '
        'P5KryptonTextBox
        '
        Me.P5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5KryptonTextBox.Location = New System.Drawing.Point(222, 479)
        Me.P5KryptonTextBox.Name = "P5KryptonTextBox"
        Me.P5KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P5KryptonTextBox.TabIndex = 32
        '
        'LookupP5KryptonTextBox
        '
        Me.LookupP5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP5KryptonTextBox.Location = New System.Drawing.Point(444, 479)
        Me.LookupP5KryptonTextBox.Name = "LookupP5KryptonTextBox"
        Me.LookupP5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP5KryptonTextBox.TabIndex = 33
        '
        'RefreshAfterRunningKryptonTextBox
        '
        Me.RefreshAfterRunningKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RefreshAfterRunningKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RefreshAfterRunning", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RefreshAfterRunningKryptonTextBox.Location = New System.Drawing.Point(818, 276)
        Me.RefreshAfterRunningKryptonTextBox.MaxLength = 1
        Me.RefreshAfterRunningKryptonTextBox.Name = "RefreshAfterRunningKryptonTextBox"
        Me.RefreshAfterRunningKryptonTextBox.Size = New System.Drawing.Size(51, 22)
        Me.RefreshAfterRunningKryptonTextBox.TabIndex = 15
        '
        'DbConnectionKryptonTextBox
        '
        Me.DbConnectionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "DbConnection", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DbConnectionKryptonTextBox.Location = New System.Drawing.Point(222, 304)
        Me.DbConnectionKryptonTextBox.Name = "DbConnectionKryptonTextBox"
        Me.DbConnectionKryptonTextBox.Size = New System.Drawing.Size(297, 22)
        Me.DbConnectionKryptonTextBox.TabIndex = 13
        '
        'lnkConn
        '
        Me.lnkConn.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkConn.BackColor = System.Drawing.Color.Transparent
        Me.lnkConn.DescriptionLabel = Me.KryptonLabel3
        Me.lnkConn.DescriptionTextBox = Nothing
        Me.lnkConn.LinkLabel = Nothing
        Me.lnkConn.LinkSourceCode = "00"
        Me.lnkConn.LinkTextBox = Me.DbConnectionKryptonTextBox
        Me.lnkConn.Location = New System.Drawing.Point(524, 306)
        Me.lnkConn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkConn.Name = "lnkConn"
        Me.lnkConn.Prompt = ""
        Me.lnkConn.Size = New System.Drawing.Size(27, 20)
        Me.lnkConn.TabIndex = 53
        Me.lnkConn.TabStop = False
        '
        'btnDictionary
        '
        Me.btnDictionary.Location = New System.Drawing.Point(789, 200)
        Me.btnDictionary.Name = "btnDictionary"
        Me.btnDictionary.Size = New System.Drawing.Size(81, 42)
        Me.btnDictionary.TabIndex = 10
        Me.btnDictionary.TabStop = False
        Me.btnDictionary.Text = "Dictionary"
        '
        'P6KryptonTextBox
        '
        Me.P6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6KryptonTextBox.Location = New System.Drawing.Point(222, 507)
        Me.P6KryptonTextBox.Name = "P6KryptonTextBox"
        Me.P6KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P6KryptonTextBox.TabIndex = 36
        '
        'LookupP6KryptonTextBox
        '
        Me.LookupP6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP6KryptonTextBox.Location = New System.Drawing.Point(444, 507)
        Me.LookupP6KryptonTextBox.Name = "LookupP6KryptonTextBox"
        Me.LookupP6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP6KryptonTextBox.TabIndex = 37
        '
        'RegexP6KryptonTextBox
        '
        Me.RegexP6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP6KryptonTextBox.Location = New System.Drawing.Point(612, 507)
        Me.RegexP6KryptonTextBox.Name = "RegexP6KryptonTextBox"
        Me.RegexP6KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP6KryptonTextBox.TabIndex = 39
        '
        'P7KryptonTextBox
        '
        Me.P7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7KryptonTextBox.Location = New System.Drawing.Point(222, 535)
        Me.P7KryptonTextBox.Name = "P7KryptonTextBox"
        Me.P7KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P7KryptonTextBox.TabIndex = 40
        '
        'LookupP7KryptonTextBox
        '
        Me.LookupP7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP7KryptonTextBox.Location = New System.Drawing.Point(444, 535)
        Me.LookupP7KryptonTextBox.Name = "LookupP7KryptonTextBox"
        Me.LookupP7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP7KryptonTextBox.TabIndex = 41
        '
        'RegexP7KryptonTextBox
        '
        Me.RegexP7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP7KryptonTextBox.Location = New System.Drawing.Point(612, 535)
        Me.RegexP7KryptonTextBox.Name = "RegexP7KryptonTextBox"
        Me.RegexP7KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP7KryptonTextBox.TabIndex = 43
        '
        'P8KryptonTextBox
        '
        Me.P8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8KryptonTextBox.Location = New System.Drawing.Point(222, 563)
        Me.P8KryptonTextBox.Name = "P8KryptonTextBox"
        Me.P8KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P8KryptonTextBox.TabIndex = 44
        '
        'LookupP8KryptonTextBox
        '
        Me.LookupP8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP8KryptonTextBox.Location = New System.Drawing.Point(444, 563)
        Me.LookupP8KryptonTextBox.Name = "LookupP8KryptonTextBox"
        Me.LookupP8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP8KryptonTextBox.TabIndex = 45
        '
        'RegexP8KryptonTextBox
        '
        Me.RegexP8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP8KryptonTextBox.Location = New System.Drawing.Point(612, 563)
        Me.RegexP8KryptonTextBox.Name = "RegexP8KryptonTextBox"
        Me.RegexP8KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP8KryptonTextBox.TabIndex = 47
        '
        'P9KryptonTextBox
        '
        Me.P9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9KryptonTextBox.Location = New System.Drawing.Point(222, 591)
        Me.P9KryptonTextBox.Name = "P9KryptonTextBox"
        Me.P9KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P9KryptonTextBox.TabIndex = 48
        '
        'LookupP9KryptonTextBox
        '
        Me.LookupP9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP9KryptonTextBox.Location = New System.Drawing.Point(444, 591)
        Me.LookupP9KryptonTextBox.Name = "LookupP9KryptonTextBox"
        Me.LookupP9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP9KryptonTextBox.TabIndex = 49
        '
        'RegexP9KryptonTextBox
        '
        Me.RegexP9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP9KryptonTextBox.Location = New System.Drawing.Point(612, 591)
        Me.RegexP9KryptonTextBox.Name = "RegexP9KryptonTextBox"
        Me.RegexP9KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP9KryptonTextBox.TabIndex = 51
        '
        'P10KryptonTextBox
        '
        Me.P10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "P10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10KryptonTextBox.Location = New System.Drawing.Point(222, 619)
        Me.P10KryptonTextBox.Name = "P10KryptonTextBox"
        Me.P10KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P10KryptonTextBox.TabIndex = 52
        '
        'LookupP10KryptonTextBox
        '
        Me.LookupP10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "LookupP10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP10KryptonTextBox.Location = New System.Drawing.Point(444, 619)
        Me.LookupP10KryptonTextBox.Name = "LookupP10KryptonTextBox"
        Me.LookupP10KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP10KryptonTextBox.TabIndex = 53
        '
        'RegexP10KryptonTextBox
        '
        Me.RegexP10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "RegexP10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP10KryptonTextBox.Location = New System.Drawing.Point(612, 619)
        Me.RegexP10KryptonTextBox.Name = "RegexP10KryptonTextBox"
        Me.RegexP10KryptonTextBox.Size = New System.Drawing.Size(257, 22)
        Me.RegexP10KryptonTextBox.TabIndex = 55
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(222, 647)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(647, 22)
        Me.NotesKryptonTextBox.TabIndex = 46
        '
        'lnkCallingPoint
        '
        Me.lnkCallingPoint.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkCallingPoint.BackColor = System.Drawing.Color.Transparent
        Me.lnkCallingPoint.DescriptionLabel = Nothing
        Me.lnkCallingPoint.DescriptionTextBox = Nothing
        Me.lnkCallingPoint.LinkLabel = Nothing
        Me.lnkCallingPoint.LinkSourceCode = "00"
        Me.lnkCallingPoint.LinkTextBox = Me.CallingPointKryptonTextBox
        Me.lnkCallingPoint.Location = New System.Drawing.Point(790, 102)
        Me.lnkCallingPoint.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkCallingPoint.Name = "lnkCallingPoint"
        Me.lnkCallingPoint.Prompt = ""
        Me.lnkCallingPoint.Size = New System.Drawing.Size(25, 25)
        Me.lnkCallingPoint.TabIndex = 17
        Me.lnkCallingPoint.TabStop = False
        '
        'CmdGroupKryptonTextBox
        '
        Me.CmdGroupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "CmdGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmdGroupKryptonTextBox.Location = New System.Drawing.Point(226, 74)
        Me.CmdGroupKryptonTextBox.Name = "CmdGroupKryptonTextBox"
        Me.CmdGroupKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CmdGroupKryptonTextBox.TabIndex = 4
        '
        'MailProfileTextBox
        '
        Me.MailProfileTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "MailProfile", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MailProfileTextBox.Location = New System.Drawing.Point(226, 132)
        Me.MailProfileTextBox.Name = "MailProfileTextBox"
        Me.MailProfileTextBox.Size = New System.Drawing.Size(158, 22)
        Me.MailProfileTextBox.TabIndex = 8
        '
        'MailProfileLabel1
        '
        Me.MailProfileLabel1.AutoSize = True
        Me.MailProfileLabel1.Location = New System.Drawing.Point(26, 132)
        Me.MailProfileLabel1.Name = "MailProfileLabel1"
        Me.MailProfileLabel1.Size = New System.Drawing.Size(78, 19)
        Me.MailProfileLabel1.TabIndex = 10
        Me.MailProfileLabel1.Text = "Mail Profile"
        '
        'lnkMailProfile
        '
        Me.lnkMailProfile.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkMailProfile.BackColor = System.Drawing.Color.Transparent
        Me.lnkMailProfile.DescriptionLabel = Nothing
        Me.lnkMailProfile.DescriptionTextBox = Nothing
        Me.lnkMailProfile.LinkLabel = Nothing
        Me.lnkMailProfile.LinkSourceCode = "MCD"
        Me.lnkMailProfile.LinkTextBox = Me.MailProfileTextBox
        Me.lnkMailProfile.Location = New System.Drawing.Point(391, 132)
        Me.lnkMailProfile.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkMailProfile.Name = "lnkMailProfile"
        Me.lnkMailProfile.Prompt = ""
        Me.lnkMailProfile.Size = New System.Drawing.Size(25, 25)
        Me.lnkMailProfile.TabIndex = 17
        Me.lnkMailProfile.TabStop = False
        '
        'ButtonNameTextBox
        '
        Me.ButtonNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMDBindingSource, "ButtonName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ButtonNameTextBox.Location = New System.Drawing.Point(226, 102)
        Me.ButtonNameTextBox.Name = "ButtonNameTextBox"
        Me.ButtonNameTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ButtonNameTextBox.TabIndex = 6
        '
        'ButtonNameLabel1
        '
        Me.ButtonNameLabel1.AutoSize = True
        Me.ButtonNameLabel1.Location = New System.Drawing.Point(26, 105)
        Me.ButtonNameLabel1.Name = "ButtonNameLabel1"
        Me.ButtonNameLabel1.Size = New System.Drawing.Size(97, 19)
        Me.ButtonNameLabel1.TabIndex = 4
        Me.ButtonNameLabel1.Text = "Button Name"
        '
        'P1MultiValue
        '
        Me.P1MultiValue.AutoSize = True
        Me.P1MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P1MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P1MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1MultiValue.Location = New System.Drawing.Point(555, 369)
        Me.P1MultiValue.Name = "P1MultiValue"
        Me.P1MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P1MultiValue.TabIndex = 18
        Me.P1MultiValue.Text = "_"
        Me.P1MultiValue.UseVisualStyleBackColor = True
        '
        'P2MultiValue
        '
        Me.P2MultiValue.AutoSize = True
        Me.P2MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P2MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P2MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2MultiValue.Location = New System.Drawing.Point(555, 399)
        Me.P2MultiValue.Name = "P2MultiValue"
        Me.P2MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P2MultiValue.TabIndex = 22
        Me.P2MultiValue.Text = "_"
        Me.P2MultiValue.UseVisualStyleBackColor = True
        '
        'P3MultiValue
        '
        Me.P3MultiValue.AutoSize = True
        Me.P3MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P3MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P3MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3MultiValue.Location = New System.Drawing.Point(555, 427)
        Me.P3MultiValue.Name = "P3MultiValue"
        Me.P3MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P3MultiValue.TabIndex = 26
        Me.P3MultiValue.Text = "_"
        Me.P3MultiValue.UseVisualStyleBackColor = True
        '
        'P4MultiValue
        '
        Me.P4MultiValue.AutoSize = True
        Me.P4MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P4MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P4MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4MultiValue.Location = New System.Drawing.Point(555, 456)
        Me.P4MultiValue.Name = "P4MultiValue"
        Me.P4MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P4MultiValue.TabIndex = 30
        Me.P4MultiValue.Text = "_"
        Me.P4MultiValue.UseVisualStyleBackColor = True
        '
        'P5MultiValue
        '
        Me.P5MultiValue.AutoSize = True
        Me.P5MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P5MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P5MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5MultiValue.Location = New System.Drawing.Point(555, 483)
        Me.P5MultiValue.Name = "P5MultiValue"
        Me.P5MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P5MultiValue.TabIndex = 34
        Me.P5MultiValue.Text = "_"
        Me.P5MultiValue.UseVisualStyleBackColor = True
        '
        'P6MultiValue
        '
        Me.P6MultiValue.AutoSize = True
        Me.P6MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P6MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P6MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6MultiValue.Location = New System.Drawing.Point(555, 512)
        Me.P6MultiValue.Name = "P6MultiValue"
        Me.P6MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P6MultiValue.TabIndex = 38
        Me.P6MultiValue.Text = "_"
        Me.P6MultiValue.UseVisualStyleBackColor = True
        '
        'P7MultiValue
        '
        Me.P7MultiValue.AutoSize = True
        Me.P7MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P7MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P7MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7MultiValue.Location = New System.Drawing.Point(555, 540)
        Me.P7MultiValue.Name = "P7MultiValue"
        Me.P7MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P7MultiValue.TabIndex = 42
        Me.P7MultiValue.Text = "_"
        Me.P7MultiValue.UseVisualStyleBackColor = True
        '
        'P8MultiValue
        '
        Me.P8MultiValue.AutoSize = True
        Me.P8MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P8MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P8MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8MultiValue.Location = New System.Drawing.Point(555, 568)
        Me.P8MultiValue.Name = "P8MultiValue"
        Me.P8MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P8MultiValue.TabIndex = 46
        Me.P8MultiValue.Text = "_"
        Me.P8MultiValue.UseVisualStyleBackColor = True
        '
        'P9MultiValue
        '
        Me.P9MultiValue.AutoSize = True
        Me.P9MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P9MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P9MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9MultiValue.Location = New System.Drawing.Point(555, 596)
        Me.P9MultiValue.Name = "P9MultiValue"
        Me.P9MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P9MultiValue.TabIndex = 50
        Me.P9MultiValue.Text = "_"
        Me.P9MultiValue.UseVisualStyleBackColor = True
        '
        'P10MultiValue
        '
        Me.P10MultiValue.AutoSize = True
        Me.P10MultiValue.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P10MultiValue.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CMDBindingSource, "P10MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10MultiValue.Location = New System.Drawing.Point(555, 624)
        Me.P10MultiValue.Name = "P10MultiValue"
        Me.P10MultiValue.Size = New System.Drawing.Size(32, 17)
        Me.P10MultiValue.TabIndex = 54
        Me.P10MultiValue.Text = "_"
        Me.P10MultiValue.UseVisualStyleBackColor = True
        '
        'CMDUI
        '
        Me.Size = New System.Drawing.Size(897, 757)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CMDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CMDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents CmdContextKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdTextKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents LinkSCRContext As velvatix.UI.QueryLink
    Friend WithEvents TemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SaveReportKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameRangeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DbConnectionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RefreshAfterRunningKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkConn As velvatix.UI.QueryLink
    Friend WithEvents btnDictionary As Gizmox.WebGUI.Forms.Button
    Friend WithEvents P6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RegexP6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupP6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CallingPointKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkCallingPoint As velvatix.UI.QueryLink
    Friend WithEvents CmdGroupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdSequenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CallingPointLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P10Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DbConnectionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RefreshAfterRunningLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labRules As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labLookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NameRangeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SaveReportLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TemplateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labTarget As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labInteractive As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdContextLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdTextLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MailProfileLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MailProfileTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkMailProfile As velvatix.UI.QueryLink
    Friend WithEvents ButtonNameLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ButtonNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P10MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P9MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P8MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P7MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P6MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P5MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P4MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P3MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P2MultiValue As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents P1MultiValue As Gizmox.WebGUI.Forms.CheckBox
End Class
