Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports velvatix.Web.UI
Imports velvatix.BO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PBFUI
    Inherits UIGenPart

    'NOTE: The following procedure is required by the WebGUI Forms Designer
    'It can be modified using the WebGUI Forms Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(PBFUI))
        Me.DocValue1NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocValue2NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocValue3NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocValue4NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocValue5NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Flag1NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Flag2NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Flag3NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Flag4NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Flag5NameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PbfCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ReportTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ParentPbfCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.PermissionIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.FormFormatLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VisibleSheetsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DocumentDataFormatLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TemplateBaseLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.P10Label = New Gizmox.WebGUI.Forms.Label()
        Me.P9Label = New Gizmox.WebGUI.Forms.Label()
        Me.P8Label = New Gizmox.WebGUI.Forms.Label()
        Me.P7Label = New Gizmox.WebGUI.Forms.Label()
        Me.P6Label = New Gizmox.WebGUI.Forms.Label()
        Me.P5Label = New Gizmox.WebGUI.Forms.Label()
        Me.P4Label = New Gizmox.WebGUI.Forms.Label()
        Me.P3Label = New Gizmox.WebGUI.Forms.Label()
        Me.P2Label = New Gizmox.WebGUI.Forms.Label()
        Me.labMultiValue = New Gizmox.WebGUI.Forms.Label()
        Me.labRules = New Gizmox.WebGUI.Forms.Label()
        Me.labLookup = New Gizmox.WebGUI.Forms.Label()
        Me.P1Label = New Gizmox.WebGUI.Forms.Label()
        Me.PbfCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PBFBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReportTemplateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ParentPbfCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdateTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.headerPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New QueryLink()
        Me.PermissionIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New QueryLink()
        Me.FormFormatKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VisibleSheetsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FunctionTreeKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PBFNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navForm = New Gizmox.WebGUI.Forms.TabPage()
        Me.HideCommentsCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.navParameters = New Gizmox.WebGUI.Forms.TabPage()
        Me.LookupP3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P10MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P9MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P8MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P7MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P6MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P5MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P4MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P3MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P2MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P1MultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RegexP1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupP1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navColumnNames = New Gizmox.WebGUI.Forms.TabPage()
        Me.Ref5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ref5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag5NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ref4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ref4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag4NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ref3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ref3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag3NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ref2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ref2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag2NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ref1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ref1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag1NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocValue5NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocValue4NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocValue3NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocValue2NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DocValue1NameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RenderMethodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RenderMethodLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.chkShowTableHeader = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FormRangeTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ValidationRangeTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.FormRangeLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ValidationRangeLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PBFBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.headerPanel.SuspendLayout()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        CType(Me.PBFNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PBFNavigator.SuspendLayout()
        Me.navForm.SuspendLayout()
        Me.navParameters.SuspendLayout()
        Me.navColumnNames.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.PBFNavigator)
        Me.WP.Controls.Add(Me.headerPanel)
        Me.WP.Size = New System.Drawing.Size(898, 619)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(900, 696)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DocValue1NameLabel
        '
        Me.DocValue1NameLabel.Location = New System.Drawing.Point(20, 32)
        Me.DocValue1NameLabel.Name = "DocValue1NameLabel"
        Me.DocValue1NameLabel.Size = New System.Drawing.Size(99, 19)
        Me.DocValue1NameLabel.TabIndex = 0
        Me.DocValue1NameLabel.Text = "Doc Value1Name:"
        '
        'DocValue2NameLabel
        '
        Me.DocValue2NameLabel.Location = New System.Drawing.Point(20, 60)
        Me.DocValue2NameLabel.Name = "DocValue2NameLabel"
        Me.DocValue2NameLabel.Size = New System.Drawing.Size(99, 19)
        Me.DocValue2NameLabel.TabIndex = 2
        Me.DocValue2NameLabel.Text = "Doc Value2Name:"
        '
        'DocValue3NameLabel
        '
        Me.DocValue3NameLabel.Location = New System.Drawing.Point(20, 88)
        Me.DocValue3NameLabel.Name = "DocValue3NameLabel"
        Me.DocValue3NameLabel.Size = New System.Drawing.Size(99, 19)
        Me.DocValue3NameLabel.TabIndex = 4
        Me.DocValue3NameLabel.Text = "Doc Value3Name:"
        '
        'DocValue4NameLabel
        '
        Me.DocValue4NameLabel.Location = New System.Drawing.Point(20, 116)
        Me.DocValue4NameLabel.Name = "DocValue4NameLabel"
        Me.DocValue4NameLabel.Size = New System.Drawing.Size(99, 19)
        Me.DocValue4NameLabel.TabIndex = 6
        Me.DocValue4NameLabel.Text = "Doc Value4Name:"
        '
        'DocValue5NameLabel
        '
        Me.DocValue5NameLabel.Location = New System.Drawing.Point(20, 144)
        Me.DocValue5NameLabel.Name = "DocValue5NameLabel"
        Me.DocValue5NameLabel.Size = New System.Drawing.Size(99, 19)
        Me.DocValue5NameLabel.TabIndex = 8
        Me.DocValue5NameLabel.Text = "Doc Value5Name:"
        '
        'Flag1NameLabel
        '
        Me.Flag1NameLabel.Location = New System.Drawing.Point(471, 32)
        Me.Flag1NameLabel.Name = "Flag1NameLabel"
        Me.Flag1NameLabel.Size = New System.Drawing.Size(69, 19)
        Me.Flag1NameLabel.TabIndex = 10
        Me.Flag1NameLabel.Text = "Flag1Name:"
        '
        'Flag2NameLabel
        '
        Me.Flag2NameLabel.Location = New System.Drawing.Point(471, 60)
        Me.Flag2NameLabel.Name = "Flag2NameLabel"
        Me.Flag2NameLabel.Size = New System.Drawing.Size(69, 19)
        Me.Flag2NameLabel.TabIndex = 12
        Me.Flag2NameLabel.Text = "Flag2Name:"
        '
        'Flag3NameLabel
        '
        Me.Flag3NameLabel.Location = New System.Drawing.Point(471, 88)
        Me.Flag3NameLabel.Name = "Flag3NameLabel"
        Me.Flag3NameLabel.Size = New System.Drawing.Size(69, 19)
        Me.Flag3NameLabel.TabIndex = 14
        Me.Flag3NameLabel.Text = "Flag3Name:"
        '
        'Flag4NameLabel
        '
        Me.Flag4NameLabel.Location = New System.Drawing.Point(471, 116)
        Me.Flag4NameLabel.Name = "Flag4NameLabel"
        Me.Flag4NameLabel.Size = New System.Drawing.Size(69, 19)
        Me.Flag4NameLabel.TabIndex = 16
        Me.Flag4NameLabel.Text = "Flag4Name:"
        '
        'Flag5NameLabel
        '
        Me.Flag5NameLabel.Location = New System.Drawing.Point(471, 144)
        Me.Flag5NameLabel.Name = "Flag5NameLabel"
        Me.Flag5NameLabel.Size = New System.Drawing.Size(69, 19)
        Me.Flag5NameLabel.TabIndex = 18
        Me.Flag5NameLabel.Text = "Flag5Name:"
        '
        'PbfCodeLabel
        '
        Me.PbfCodeLabel.Location = New System.Drawing.Point(27, 12)
        Me.PbfCodeLabel.Name = "PbfCodeLabel"
        Me.PbfCodeLabel.Size = New System.Drawing.Size(129, 26)
        Me.PbfCodeLabel.TabIndex = 0
        Me.PbfCodeLabel.Text = "Pbf Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(24, 12)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'DagLabel
        '
        Me.DagLabel.Location = New System.Drawing.Point(24, 175)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(33, 19)
        Me.DagLabel.TabIndex = 4
        Me.DagLabel.Text = "Dag:"
        '
        'ReportTemplateLabel
        '
        Me.ReportTemplateLabel.Location = New System.Drawing.Point(26, 279)
        Me.ReportTemplateLabel.Name = "ReportTemplateLabel"
        Me.ReportTemplateLabel.Size = New System.Drawing.Size(94, 19)
        Me.ReportTemplateLabel.TabIndex = 6
        Me.ReportTemplateLabel.Text = "Report Template"
        '
        'ParentPbfCodeLabel
        '
        Me.ParentPbfCodeLabel.Location = New System.Drawing.Point(24, 40)
        Me.ParentPbfCodeLabel.Name = "ParentPbfCodeLabel"
        Me.ParentPbfCodeLabel.Size = New System.Drawing.Size(72, 19)
        Me.ParentPbfCodeLabel.TabIndex = 8
        Me.ParentPbfCodeLabel.Text = "Parent form:"
        '
        'UpdatedByLabel
        '
        Me.UpdatedByLabel.Location = New System.Drawing.Point(26, 478)
        Me.UpdatedByLabel.Name = "UpdatedByLabel"
        Me.UpdatedByLabel.Size = New System.Drawing.Size(71, 19)
        Me.UpdatedByLabel.TabIndex = 10
        Me.UpdatedByLabel.Text = "Updated By:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(324, 178)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 18
        Me.KryptonLabel2.Text = "..."
        '
        'PermissionIdLabel
        '
        Me.PermissionIdLabel.Location = New System.Drawing.Point(23, 203)
        Me.PermissionIdLabel.Name = "PermissionIdLabel"
        Me.PermissionIdLabel.Size = New System.Drawing.Size(80, 19)
        Me.PermissionIdLabel.TabIndex = 19
        Me.PermissionIdLabel.Text = "Permission Id:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(324, 44)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 18
        Me.KryptonLabel1.Text = "..."
        '
        'FormFormatLabel
        '
        Me.FormFormatLabel.Location = New System.Drawing.Point(29, 438)
        Me.FormFormatLabel.Name = "FormFormatLabel"
        Me.FormFormatLabel.Size = New System.Drawing.Size(196, 19)
        Me.FormFormatLabel.TabIndex = 19
        Me.FormFormatLabel.Text = "Form Format:"
        '
        'VisibleSheetsLabel
        '
        Me.VisibleSheetsLabel.Location = New System.Drawing.Point(26, 363)
        Me.VisibleSheetsLabel.Name = "VisibleSheetsLabel"
        Me.VisibleSheetsLabel.Size = New System.Drawing.Size(81, 19)
        Me.VisibleSheetsLabel.TabIndex = 20
        Me.VisibleSheetsLabel.Text = "Visible Sheets:"
        '
        'DocumentDataFormatLabel
        '
        Me.DocumentDataFormatLabel.CustomStyle = "stTitle"
        Me.DocumentDataFormatLabel.Location = New System.Drawing.Point(25, 396)
        Me.DocumentDataFormatLabel.Name = "DocumentDataFormatLabel"
        Me.DocumentDataFormatLabel.Size = New System.Drawing.Size(659, 27)
        Me.DocumentDataFormatLabel.TabIndex = 20
        Me.DocumentDataFormatLabel.Text = "Document Format"
        '
        'TemplateBaseLabel
        '
        Me.TemplateBaseLabel.CustomStyle = "stTitle"
        Me.TemplateBaseLabel.Location = New System.Drawing.Point(23, 241)
        Me.TemplateBaseLabel.Name = "TemplateBaseLabel"
        Me.TemplateBaseLabel.Size = New System.Drawing.Size(609, 27)
        Me.TemplateBaseLabel.TabIndex = 86
        Me.TemplateBaseLabel.Text = "Template Based"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(19, 15)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.NotesLabel.TabIndex = 137
        Me.NotesLabel.Text = "Notes:"
        '
        'P10Label
        '
        Me.P10Label.Location = New System.Drawing.Point(22, 334)
        Me.P10Label.Name = "P10Label"
        Me.P10Label.Size = New System.Drawing.Size(31, 19)
        Me.P10Label.TabIndex = 136
        Me.P10Label.Text = "P10:"
        '
        'P9Label
        '
        Me.P9Label.Location = New System.Drawing.Point(22, 306)
        Me.P9Label.Name = "P9Label"
        Me.P9Label.Size = New System.Drawing.Size(25, 19)
        Me.P9Label.TabIndex = 135
        Me.P9Label.Text = "P9:"
        '
        'P8Label
        '
        Me.P8Label.Location = New System.Drawing.Point(22, 278)
        Me.P8Label.Name = "P8Label"
        Me.P8Label.Size = New System.Drawing.Size(25, 19)
        Me.P8Label.TabIndex = 134
        Me.P8Label.Text = "P8:"
        '
        'P7Label
        '
        Me.P7Label.Location = New System.Drawing.Point(22, 250)
        Me.P7Label.Name = "P7Label"
        Me.P7Label.Size = New System.Drawing.Size(25, 19)
        Me.P7Label.TabIndex = 133
        Me.P7Label.Text = "P7:"
        '
        'P6Label
        '
        Me.P6Label.Location = New System.Drawing.Point(22, 222)
        Me.P6Label.Name = "P6Label"
        Me.P6Label.Size = New System.Drawing.Size(25, 19)
        Me.P6Label.TabIndex = 131
        Me.P6Label.Text = "P6:"
        '
        'P5Label
        '
        Me.P5Label.Location = New System.Drawing.Point(22, 194)
        Me.P5Label.Name = "P5Label"
        Me.P5Label.Size = New System.Drawing.Size(25, 19)
        Me.P5Label.TabIndex = 121
        Me.P5Label.Text = "P5:"
        '
        'P4Label
        '
        Me.P4Label.Location = New System.Drawing.Point(22, 166)
        Me.P4Label.Name = "P4Label"
        Me.P4Label.Size = New System.Drawing.Size(25, 19)
        Me.P4Label.TabIndex = 115
        Me.P4Label.Text = "P4:"
        '
        'P3Label
        '
        Me.P3Label.Location = New System.Drawing.Point(22, 138)
        Me.P3Label.Name = "P3Label"
        Me.P3Label.Size = New System.Drawing.Size(25, 19)
        Me.P3Label.TabIndex = 110
        Me.P3Label.Text = "P3:"
        '
        'P2Label
        '
        Me.P2Label.Location = New System.Drawing.Point(22, 110)
        Me.P2Label.Name = "P2Label"
        Me.P2Label.Size = New System.Drawing.Size(25, 19)
        Me.P2Label.TabIndex = 103
        Me.P2Label.Text = "P2:"
        '
        'labMultiValue
        '
        Me.labMultiValue.Location = New System.Drawing.Point(509, 49)
        Me.labMultiValue.Name = "lbMultiValue"
        Me.labMultiValue.Size = New System.Drawing.Size(72, 19)
        Me.labMultiValue.TabIndex = 101
        Me.labMultiValue.Text = "Multi Values"
        '
        'labRules
        '
        Me.labRules.Location = New System.Drawing.Point(599, 49)
        Me.labRules.Name = "lbRules"
        Me.labRules.Size = New System.Drawing.Size(43, 19)
        Me.labRules.TabIndex = 100
        Me.labRules.Text = "Regex:"
        '
        'labLookup
        '
        Me.labLookup.Location = New System.Drawing.Point(433, 49)
        Me.labLookup.Name = "lbLookup"
        Me.labLookup.Size = New System.Drawing.Size(50, 19)
        Me.labLookup.TabIndex = 98
        Me.labLookup.Text = "Lookup:"
        '
        'P1Label
        '
        Me.P1Label.Location = New System.Drawing.Point(22, 82)
        Me.P1Label.Name = "P1Label"
        Me.P1Label.Size = New System.Drawing.Size(25, 19)
        Me.P1Label.TabIndex = 96
        Me.P1Label.Text = "P1:"
        '
        'PbfCodeKryptonTextBox
        '
        Me.PbfCodeKryptonTextBox.AllowDrag = False
        Me.PbfCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "PbfCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PbfCodeKryptonTextBox.Location = New System.Drawing.Point(19, 8)
        Me.PbfCodeKryptonTextBox.Name = "PbfCodeKryptonTextBox"
        Me.PbfCodeKryptonTextBox.Size = New System.Drawing.Size(131, 26)
        Me.PbfCodeKryptonTextBox.TabIndex = 1
        '
        'PBFBindingSource
        '
        Me.PBFBindingSource.DataSource = GetType(velvatix.BO.PBF)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(194, 12)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(489, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 0
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.AllowDrag = False
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(194, 175)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 7
        '
        'ReportTemplateTextBox
        '
        Me.ReportTemplateTextBox.AllowDrag = False
        Me.ReportTemplateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "ReportTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportTemplateTextBox.Location = New System.Drawing.Point(194, 279)
        Me.ReportTemplateTextBox.MaxLength = 50
        Me.ReportTemplateTextBox.Name = "ReportTemplateTextBox"
        Me.ReportTemplateTextBox.Size = New System.Drawing.Size(312, 22)
        Me.ReportTemplateTextBox.TabIndex = 9
        '
        'ParentPbfCodeTextBox
        '
        Me.ParentPbfCodeTextBox.AllowDrag = False
        Me.ParentPbfCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "ParentPbfCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ParentPbfCodeTextBox.Location = New System.Drawing.Point(194, 40)
        Me.ParentPbfCodeTextBox.MaxLength = 15
        Me.ParentPbfCodeTextBox.Name = "ParentPbfCodeTextBox"
        Me.ParentPbfCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ParentPbfCodeTextBox.TabIndex = 1
        '
        'UpdatedByKryptonTextBox
        '
        Me.UpdatedByKryptonTextBox.AllowDrag = False
        Me.UpdatedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "UpdatedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdatedByKryptonTextBox.Location = New System.Drawing.Point(9, 8)
        Me.UpdatedByKryptonTextBox.Name = "UpdatedByKryptonTextBox"
        Me.UpdatedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedByKryptonTextBox.TabIndex = 11
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.AllowDrag = False
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Updated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(115, 8)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedKryptonTextBox.TabIndex = 13
        '
        'UpdateTimeKryptonTextBox
        '
        Me.UpdateTimeKryptonTextBox.AllowDrag = False
        Me.UpdateTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "UpdateTime", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdateTimeKryptonTextBox.Location = New System.Drawing.Point(221, 8)
        Me.UpdateTimeKryptonTextBox.Name = "UpdateTimeKryptonTextBox"
        Me.UpdateTimeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdateTimeKryptonTextBox.TabIndex = 14
        '
        'headerPanel
        '
        Me.headerPanel.Controls.Add(Me.key)
        Me.headerPanel.Controls.Add(Me.PbfCodeLabel)
        Me.headerPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.headerPanel.Location = New System.Drawing.Point(0, 0)
        Me.headerPanel.Name = "headerPanel"
        Me.headerPanel.Size = New System.Drawing.Size(898, 45)
        Me.headerPanel.TabIndex = 0
        '
        'key
        '
        Me.key.Controls.Add(Me.PbfCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(176, 4)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(164, 38)
        Me.key.TabIndex = 2
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.UpdateTimeKryptonTextBox)
        Me.readonly1.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.readonly1.Controls.Add(Me.UpdatedByKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(187, 470)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(347, 43)
        Me.readonly1.TabIndex = 14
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
        Me.QueryLink1.Location = New System.Drawing.Point(300, 175)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 25)
        Me.QueryLink1.TabIndex = 19
        Me.QueryLink1.TabStop = False
        '
        'PermissionIdKryptonTextBox
        '
        Me.PermissionIdKryptonTextBox.AllowDrag = False
        Me.PermissionIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "PermissionId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PermissionIdKryptonTextBox.Location = New System.Drawing.Point(194, 203)
        Me.PermissionIdKryptonTextBox.Name = "PermissionIdKryptonTextBox"
        Me.PermissionIdKryptonTextBox.Size = New System.Drawing.Size(312, 22)
        Me.PermissionIdKryptonTextBox.TabIndex = 8
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "PBF"
        Me.QueryLink2.LinkTextBox = Me.ParentPbfCodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(300, 41)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 25)
        Me.QueryLink2.TabIndex = 19
        Me.QueryLink2.TabStop = False
        '
        'FormFormatKryptonTextBox
        '
        Me.FormFormatKryptonTextBox.AllowDrag = False
        Me.FormFormatKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.FormFormatKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "FormFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FormFormatKryptonTextBox.Location = New System.Drawing.Point(350, 435)
        Me.FormFormatKryptonTextBox.MaxLength = 1
        Me.FormFormatKryptonTextBox.Name = "FormFormatKryptonTextBox"
        Me.FormFormatKryptonTextBox.Size = New System.Drawing.Size(52, 22)
        Me.FormFormatKryptonTextBox.TabIndex = 13
        '
        'VisibleSheetsKryptonTextBox
        '
        Me.VisibleSheetsKryptonTextBox.AllowDrag = False
        Me.VisibleSheetsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "VisibleSheets", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VisibleSheetsKryptonTextBox.Location = New System.Drawing.Point(194, 363)
        Me.VisibleSheetsKryptonTextBox.Name = "VisibleSheetsKryptonTextBox"
        Me.VisibleSheetsKryptonTextBox.Size = New System.Drawing.Size(489, 22)
        Me.VisibleSheetsKryptonTextBox.TabIndex = 12
        '
        'FunctionTreeKryptonCheckBox
        '
        Me.FunctionTreeKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.FunctionTreeKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PBFBindingSource, "FunctionTree", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FunctionTreeKryptonCheckBox.Location = New System.Drawing.Point(196, 106)
        Me.FunctionTreeKryptonCheckBox.Name = "FunctionTreeKryptonCheckBox"
        Me.FunctionTreeKryptonCheckBox.Size = New System.Drawing.Size(134, 19)
        Me.FunctionTreeKryptonCheckBox.TabIndex = 4
        Me.FunctionTreeKryptonCheckBox.Text = "Show in Function Tree"
        '
        'PBFNavigator
        '
        Me.PBFNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Bottom
        Me.PBFNavigator.Controls.Add(Me.navForm)
        Me.PBFNavigator.Controls.Add(Me.navParameters)
        Me.PBFNavigator.Controls.Add(Me.navColumnNames)
        Me.PBFNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PBFNavigator.Location = New System.Drawing.Point(0, 0)
        Me.PBFNavigator.Name = "PBFNavigator"
        Me.PBFNavigator.SelectedIndex = 0
        Me.PBFNavigator.Size = New System.Drawing.Size(898, 574)
        Me.PBFNavigator.TabIndex = 0
        Me.PBFNavigator.Text = "KryptonNavigator1"
        '
        'navForm
        '
        Me.navForm.Controls.Add(Me.ValidationRangeLabel2)
        Me.navForm.Controls.Add(Me.FormRangeLabel1)
        Me.navForm.Controls.Add(Me.ValidationRangeTextBox1)
        Me.navForm.Controls.Add(Me.FormRangeTextBox1)
        Me.navForm.Controls.Add(Me.chkShowTableHeader)
        Me.navForm.Controls.Add(Me.RenderMethodLabel1)
        Me.navForm.Controls.Add(Me.RenderMethodTextBox)
        Me.navForm.Controls.Add(Me.DescriptnLabel)
        Me.navForm.Controls.Add(Me.HideCommentsCheckBox)
        Me.navForm.Controls.Add(Me.FunctionTreeKryptonCheckBox)
        Me.navForm.Controls.Add(Me.TemplateBaseLabel)
        Me.navForm.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.navForm.Controls.Add(Me.DagKryptonTextBox)
        Me.navForm.Controls.Add(Me.DagLabel)
        Me.navForm.Controls.Add(Me.ReportTemplateTextBox)
        Me.navForm.Controls.Add(Me.DocumentDataFormatLabel)
        Me.navForm.Controls.Add(Me.ReportTemplateLabel)
        Me.navForm.Controls.Add(Me.VisibleSheetsLabel)
        Me.navForm.Controls.Add(Me.ParentPbfCodeTextBox)
        Me.navForm.Controls.Add(Me.VisibleSheetsKryptonTextBox)
        Me.navForm.Controls.Add(Me.ParentPbfCodeLabel)
        Me.navForm.Controls.Add(Me.FormFormatLabel)
        Me.navForm.Controls.Add(Me.UpdatedByLabel)
        Me.navForm.Controls.Add(Me.FormFormatKryptonTextBox)
        Me.navForm.Controls.Add(Me.PermissionIdLabel)
        Me.navForm.Controls.Add(Me.readonly1)
        Me.navForm.Controls.Add(Me.PermissionIdKryptonTextBox)
        Me.navForm.Controls.Add(Me.KryptonLabel2)
        Me.navForm.Controls.Add(Me.QueryLink2)
        Me.navForm.Controls.Add(Me.QueryLink1)
        Me.navForm.Controls.Add(Me.KryptonLabel1)
        Me.navForm.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navForm.Location = New System.Drawing.Point(0, 0)
        Me.navForm.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navForm.Name = "navForm"
        Me.navForm.Size = New System.Drawing.Size(890, 548)
        Me.navForm.TabIndex = 0
        Me.navForm.Text = "Document"
        '
        'HideCommentsCheckBox
        '
        Me.HideCommentsCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HideCommentsCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PBFBindingSource, "HideComments", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, resources.GetObject("HideCommentsCheckBox.DataBindings")))
        Me.HideCommentsCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Visible", Me.PBFBindingSource, "UseSpreadRender", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never, resources.GetObject("HideCommentsCheckBox.DataBindings1")))
        Me.HideCommentsCheckBox.Location = New System.Drawing.Point(430, 106)
        Me.HideCommentsCheckBox.Name = "HideCommentsCheckBox"
        Me.HideCommentsCheckBox.Size = New System.Drawing.Size(102, 19)
        Me.HideCommentsCheckBox.TabIndex = 5
        Me.HideCommentsCheckBox.Text = "Hide comments"
        '
        'navParameters
        '
        Me.navParameters.Controls.Add(Me.LookupP3KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P10MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P9MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P8MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P7MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P6MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P5MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P4MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P3MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P2MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.P1MultiValueKryptonCheckBox)
        Me.navParameters.Controls.Add(Me.NotesLabel)
        Me.navParameters.Controls.Add(Me.NotesKryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP10KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP10KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P10Label)
        Me.navParameters.Controls.Add(Me.P10KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP9KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP9KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P9Label)
        Me.navParameters.Controls.Add(Me.P9KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP8KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP8KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P8Label)
        Me.navParameters.Controls.Add(Me.P8KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP7KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP7KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P7Label)
        Me.navParameters.Controls.Add(Me.P7KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP6KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP6KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P6Label)
        Me.navParameters.Controls.Add(Me.P6KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP5KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P5Label)
        Me.navParameters.Controls.Add(Me.P5KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP4KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP5KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP4KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P4Label)
        Me.navParameters.Controls.Add(Me.P4KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP3KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P3Label)
        Me.navParameters.Controls.Add(Me.P3KryptonTextBox)
        Me.navParameters.Controls.Add(Me.LookupP2KryptonTextBox)
        Me.navParameters.Controls.Add(Me.RegexP2KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P2Label)
        Me.navParameters.Controls.Add(Me.P2KryptonTextBox)
        Me.navParameters.Controls.Add(Me.labMultiValue)
        Me.navParameters.Controls.Add(Me.labRules)
        Me.navParameters.Controls.Add(Me.RegexP1KryptonTextBox)
        Me.navParameters.Controls.Add(Me.labLookup)
        Me.navParameters.Controls.Add(Me.LookupP1KryptonTextBox)
        Me.navParameters.Controls.Add(Me.P1Label)
        Me.navParameters.Controls.Add(Me.P1KryptonTextBox)
        Me.navParameters.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navParameters.Location = New System.Drawing.Point(0, 0)
        Me.navParameters.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navParameters.Name = "navParameters"
        Me.navParameters.Size = New System.Drawing.Size(888, 421)
        Me.navParameters.TabIndex = 1
        Me.navParameters.Text = "Parameters"
        '
        'LookupP3KryptonTextBox
        '
        Me.LookupP3KryptonTextBox.AllowDrag = False
        Me.LookupP3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP3KryptonTextBox.Location = New System.Drawing.Point(416, 138)
        Me.LookupP3KryptonTextBox.Name = "LookupP3KryptonTextBox"
        Me.LookupP3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP3KryptonTextBox.TabIndex = 91
        '
        'P10MultiValueKryptonCheckBox
        '
        Me.P10MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P10MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P10MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 337)
        Me.P10MultiValueKryptonCheckBox.Name = "P10MultiValueKryptonCheckBox"
        Me.P10MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P10MultiValueKryptonCheckBox.TabIndex = 129
        Me.P10MultiValueKryptonCheckBox.Text = "_"
        '
        'P9MultiValueKryptonCheckBox
        '
        Me.P9MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P9MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P9MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 309)
        Me.P9MultiValueKryptonCheckBox.Name = "P9MultiValueKryptonCheckBox"
        Me.P9MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P9MultiValueKryptonCheckBox.TabIndex = 125
        Me.P9MultiValueKryptonCheckBox.Text = "_"
        '
        'P8MultiValueKryptonCheckBox
        '
        Me.P8MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P8MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P8MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 278)
        Me.P8MultiValueKryptonCheckBox.Name = "P8MultiValueKryptonCheckBox"
        Me.P8MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P8MultiValueKryptonCheckBox.TabIndex = 120
        Me.P8MultiValueKryptonCheckBox.Text = "_"
        '
        'P7MultiValueKryptonCheckBox
        '
        Me.P7MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P7MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P7MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 253)
        Me.P7MultiValueKryptonCheckBox.Name = "P7MultiValueKryptonCheckBox"
        Me.P7MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P7MultiValueKryptonCheckBox.TabIndex = 116
        Me.P7MultiValueKryptonCheckBox.Text = "_"
        '
        'P6MultiValueKryptonCheckBox
        '
        Me.P6MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P6MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P6MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 225)
        Me.P6MultiValueKryptonCheckBox.Name = "P6MultiValueKryptonCheckBox"
        Me.P6MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P6MultiValueKryptonCheckBox.TabIndex = 111
        Me.P6MultiValueKryptonCheckBox.Text = "_"
        '
        'P5MultiValueKryptonCheckBox
        '
        Me.P5MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P5MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P5MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 197)
        Me.P5MultiValueKryptonCheckBox.Name = "P5MultiValueKryptonCheckBox"
        Me.P5MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P5MultiValueKryptonCheckBox.TabIndex = 106
        Me.P5MultiValueKryptonCheckBox.Text = "_"
        '
        'P4MultiValueKryptonCheckBox
        '
        Me.P4MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P4MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P4MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 169)
        Me.P4MultiValueKryptonCheckBox.Name = "P4MultiValueKryptonCheckBox"
        Me.P4MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P4MultiValueKryptonCheckBox.TabIndex = 99
        Me.P4MultiValueKryptonCheckBox.Text = "_"
        '
        'P3MultiValueKryptonCheckBox
        '
        Me.P3MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P3MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P3MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 141)
        Me.P3MultiValueKryptonCheckBox.Name = "P3MultiValueKryptonCheckBox"
        Me.P3MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P3MultiValueKryptonCheckBox.TabIndex = 92
        Me.P3MultiValueKryptonCheckBox.Text = "_"
        '
        'P2MultiValueKryptonCheckBox
        '
        Me.P2MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P2MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P2MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 113)
        Me.P2MultiValueKryptonCheckBox.Name = "P2MultiValueKryptonCheckBox"
        Me.P2MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P2MultiValueKryptonCheckBox.TabIndex = 88
        Me.P2MultiValueKryptonCheckBox.Text = "_"
        '
        'P1MultiValueKryptonCheckBox
        '
        Me.P1MultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.P1MultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.PBFBindingSource, "P1MultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1MultiValueKryptonCheckBox.Location = New System.Drawing.Point(534, 85)
        Me.P1MultiValueKryptonCheckBox.Name = "P1MultiValueKryptonCheckBox"
        Me.P1MultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.P1MultiValueKryptonCheckBox.TabIndex = 84
        Me.P1MultiValueKryptonCheckBox.Text = "_"
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.AllowDrag = False
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(194, 15)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(647, 22)
        Me.NotesKryptonTextBox.TabIndex = 0
        '
        'RegexP10KryptonTextBox
        '
        Me.RegexP10KryptonTextBox.AllowDrag = False
        Me.RegexP10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP10KryptonTextBox.Location = New System.Drawing.Point(569, 334)
        Me.RegexP10KryptonTextBox.Name = "RegexP10KryptonTextBox"
        Me.RegexP10KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP10KryptonTextBox.TabIndex = 130
        '
        'LookupP10KryptonTextBox
        '
        Me.LookupP10KryptonTextBox.AllowDrag = False
        Me.LookupP10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP10KryptonTextBox.Location = New System.Drawing.Point(416, 334)
        Me.LookupP10KryptonTextBox.Name = "LookupP10KryptonTextBox"
        Me.LookupP10KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP10KryptonTextBox.TabIndex = 128
        '
        'P10KryptonTextBox
        '
        Me.P10KryptonTextBox.AllowDrag = False
        Me.P10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10KryptonTextBox.Location = New System.Drawing.Point(194, 334)
        Me.P10KryptonTextBox.Name = "P10KryptonTextBox"
        Me.P10KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P10KryptonTextBox.TabIndex = 127
        '
        'RegexP9KryptonTextBox
        '
        Me.RegexP9KryptonTextBox.AllowDrag = False
        Me.RegexP9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP9KryptonTextBox.Location = New System.Drawing.Point(569, 306)
        Me.RegexP9KryptonTextBox.Name = "RegexP9KryptonTextBox"
        Me.RegexP9KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP9KryptonTextBox.TabIndex = 126
        '
        'LookupP9KryptonTextBox
        '
        Me.LookupP9KryptonTextBox.AllowDrag = False
        Me.LookupP9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP9KryptonTextBox.Location = New System.Drawing.Point(416, 306)
        Me.LookupP9KryptonTextBox.Name = "LookupP9KryptonTextBox"
        Me.LookupP9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP9KryptonTextBox.TabIndex = 124
        '
        'P9KryptonTextBox
        '
        Me.P9KryptonTextBox.AllowDrag = False
        Me.P9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9KryptonTextBox.Location = New System.Drawing.Point(194, 306)
        Me.P9KryptonTextBox.Name = "P9KryptonTextBox"
        Me.P9KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P9KryptonTextBox.TabIndex = 123
        '
        'RegexP8KryptonTextBox
        '
        Me.RegexP8KryptonTextBox.AllowDrag = False
        Me.RegexP8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP8KryptonTextBox.Location = New System.Drawing.Point(569, 278)
        Me.RegexP8KryptonTextBox.Name = "RegexP8KryptonTextBox"
        Me.RegexP8KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP8KryptonTextBox.TabIndex = 122
        '
        'LookupP8KryptonTextBox
        '
        Me.LookupP8KryptonTextBox.AllowDrag = False
        Me.LookupP8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP8KryptonTextBox.Location = New System.Drawing.Point(416, 278)
        Me.LookupP8KryptonTextBox.Name = "LookupP8KryptonTextBox"
        Me.LookupP8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP8KryptonTextBox.TabIndex = 119
        '
        'P8KryptonTextBox
        '
        Me.P8KryptonTextBox.AllowDrag = False
        Me.P8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8KryptonTextBox.Location = New System.Drawing.Point(194, 278)
        Me.P8KryptonTextBox.Name = "P8KryptonTextBox"
        Me.P8KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P8KryptonTextBox.TabIndex = 118
        '
        'RegexP7KryptonTextBox
        '
        Me.RegexP7KryptonTextBox.AllowDrag = False
        Me.RegexP7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP7KryptonTextBox.Location = New System.Drawing.Point(569, 250)
        Me.RegexP7KryptonTextBox.Name = "RegexP7KryptonTextBox"
        Me.RegexP7KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP7KryptonTextBox.TabIndex = 117
        '
        'LookupP7KryptonTextBox
        '
        Me.LookupP7KryptonTextBox.AllowDrag = False
        Me.LookupP7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP7KryptonTextBox.Location = New System.Drawing.Point(416, 250)
        Me.LookupP7KryptonTextBox.Name = "LookupP7KryptonTextBox"
        Me.LookupP7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP7KryptonTextBox.TabIndex = 114
        '
        'P7KryptonTextBox
        '
        Me.P7KryptonTextBox.AllowDrag = False
        Me.P7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7KryptonTextBox.Location = New System.Drawing.Point(194, 250)
        Me.P7KryptonTextBox.Name = "P7KryptonTextBox"
        Me.P7KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P7KryptonTextBox.TabIndex = 113
        '
        'RegexP6KryptonTextBox
        '
        Me.RegexP6KryptonTextBox.AllowDrag = False
        Me.RegexP6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP6KryptonTextBox.Location = New System.Drawing.Point(569, 222)
        Me.RegexP6KryptonTextBox.Name = "RegexP6KryptonTextBox"
        Me.RegexP6KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP6KryptonTextBox.TabIndex = 112
        '
        'LookupP6KryptonTextBox
        '
        Me.LookupP6KryptonTextBox.AllowDrag = False
        Me.LookupP6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP6KryptonTextBox.Location = New System.Drawing.Point(416, 222)
        Me.LookupP6KryptonTextBox.Name = "LookupP6KryptonTextBox"
        Me.LookupP6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP6KryptonTextBox.TabIndex = 109
        '
        'P6KryptonTextBox
        '
        Me.P6KryptonTextBox.AllowDrag = False
        Me.P6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6KryptonTextBox.Location = New System.Drawing.Point(194, 222)
        Me.P6KryptonTextBox.Name = "P6KryptonTextBox"
        Me.P6KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P6KryptonTextBox.TabIndex = 108
        '
        'LookupP5KryptonTextBox
        '
        Me.LookupP5KryptonTextBox.AllowDrag = False
        Me.LookupP5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP5KryptonTextBox.Location = New System.Drawing.Point(416, 194)
        Me.LookupP5KryptonTextBox.Name = "LookupP5KryptonTextBox"
        Me.LookupP5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP5KryptonTextBox.TabIndex = 105
        '
        'P5KryptonTextBox
        '
        Me.P5KryptonTextBox.AllowDrag = False
        Me.P5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5KryptonTextBox.Location = New System.Drawing.Point(194, 194)
        Me.P5KryptonTextBox.Name = "P5KryptonTextBox"
        Me.P5KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P5KryptonTextBox.TabIndex = 104
        '
        'RegexP4KryptonTextBox
        '
        Me.RegexP4KryptonTextBox.AllowDrag = False
        Me.RegexP4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP4KryptonTextBox.Location = New System.Drawing.Point(569, 166)
        Me.RegexP4KryptonTextBox.Name = "RegexP4KryptonTextBox"
        Me.RegexP4KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP4KryptonTextBox.TabIndex = 102
        '
        'RegexP5KryptonTextBox
        '
        Me.RegexP5KryptonTextBox.AllowDrag = False
        Me.RegexP5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP5KryptonTextBox.Location = New System.Drawing.Point(569, 194)
        Me.RegexP5KryptonTextBox.Name = "RegexP5KryptonTextBox"
        Me.RegexP5KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP5KryptonTextBox.TabIndex = 107
        '
        'LookupP4KryptonTextBox
        '
        Me.LookupP4KryptonTextBox.AllowDrag = False
        Me.LookupP4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP4KryptonTextBox.Location = New System.Drawing.Point(416, 166)
        Me.LookupP4KryptonTextBox.Name = "LookupP4KryptonTextBox"
        Me.LookupP4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP4KryptonTextBox.TabIndex = 97
        '
        'P4KryptonTextBox
        '
        Me.P4KryptonTextBox.AllowDrag = False
        Me.P4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4KryptonTextBox.Location = New System.Drawing.Point(194, 166)
        Me.P4KryptonTextBox.Name = "P4KryptonTextBox"
        Me.P4KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P4KryptonTextBox.TabIndex = 94
        '
        'RegexP3KryptonTextBox
        '
        Me.RegexP3KryptonTextBox.AllowDrag = False
        Me.RegexP3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP3KryptonTextBox.Location = New System.Drawing.Point(569, 138)
        Me.RegexP3KryptonTextBox.Name = "RegexP3KryptonTextBox"
        Me.RegexP3KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP3KryptonTextBox.TabIndex = 93
        '
        'P3KryptonTextBox
        '
        Me.P3KryptonTextBox.AllowDrag = False
        Me.P3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3KryptonTextBox.Location = New System.Drawing.Point(194, 138)
        Me.P3KryptonTextBox.Name = "P3KryptonTextBox"
        Me.P3KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P3KryptonTextBox.TabIndex = 90
        '
        'LookupP2KryptonTextBox
        '
        Me.LookupP2KryptonTextBox.AllowDrag = False
        Me.LookupP2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP2KryptonTextBox.Location = New System.Drawing.Point(416, 110)
        Me.LookupP2KryptonTextBox.Name = "LookupP2KryptonTextBox"
        Me.LookupP2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP2KryptonTextBox.TabIndex = 87
        '
        'RegexP2KryptonTextBox
        '
        Me.RegexP2KryptonTextBox.AllowDrag = False
        Me.RegexP2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP2KryptonTextBox.Location = New System.Drawing.Point(569, 110)
        Me.RegexP2KryptonTextBox.Name = "RegexP2KryptonTextBox"
        Me.RegexP2KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP2KryptonTextBox.TabIndex = 89
        '
        'P2KryptonTextBox
        '
        Me.P2KryptonTextBox.AllowDrag = False
        Me.P2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2KryptonTextBox.Location = New System.Drawing.Point(194, 110)
        Me.P2KryptonTextBox.Name = "P2KryptonTextBox"
        Me.P2KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P2KryptonTextBox.TabIndex = 86
        '
        'RegexP1KryptonTextBox
        '
        Me.RegexP1KryptonTextBox.AllowDrag = False
        Me.RegexP1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RegexP1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RegexP1KryptonTextBox.Location = New System.Drawing.Point(569, 82)
        Me.RegexP1KryptonTextBox.Name = "RegexP1KryptonTextBox"
        Me.RegexP1KryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.RegexP1KryptonTextBox.TabIndex = 85
        '
        'LookupP1KryptonTextBox
        '
        Me.LookupP1KryptonTextBox.AllowDrag = False
        Me.LookupP1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "LookupP1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupP1KryptonTextBox.Location = New System.Drawing.Point(416, 82)
        Me.LookupP1KryptonTextBox.Name = "LookupP1KryptonTextBox"
        Me.LookupP1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupP1KryptonTextBox.TabIndex = 83
        '
        'P1KryptonTextBox
        '
        Me.P1KryptonTextBox.AllowDrag = False
        Me.P1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "P1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1KryptonTextBox.Location = New System.Drawing.Point(194, 82)
        Me.P1KryptonTextBox.Name = "P1KryptonTextBox"
        Me.P1KryptonTextBox.Size = New System.Drawing.Size(216, 22)
        Me.P1KryptonTextBox.TabIndex = 82
        '
        'navColumnNames
        '
        Me.navColumnNames.Controls.Add(Me.Ref5Label)
        Me.navColumnNames.Controls.Add(Me.Flag5NameLabel)
        Me.navColumnNames.Controls.Add(Me.Ref5TextBox)
        Me.navColumnNames.Controls.Add(Me.Flag5NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.Ref4Label)
        Me.navColumnNames.Controls.Add(Me.Flag4NameLabel)
        Me.navColumnNames.Controls.Add(Me.Ref4TextBox)
        Me.navColumnNames.Controls.Add(Me.Flag4NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.Ref3Label)
        Me.navColumnNames.Controls.Add(Me.Flag3NameLabel)
        Me.navColumnNames.Controls.Add(Me.Ref3TextBox)
        Me.navColumnNames.Controls.Add(Me.Flag3NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.Ref2Label)
        Me.navColumnNames.Controls.Add(Me.Flag2NameLabel)
        Me.navColumnNames.Controls.Add(Me.Ref2TextBox)
        Me.navColumnNames.Controls.Add(Me.Flag2NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.Ref1Label)
        Me.navColumnNames.Controls.Add(Me.Flag1NameLabel)
        Me.navColumnNames.Controls.Add(Me.Ref1TextBox)
        Me.navColumnNames.Controls.Add(Me.Flag1NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.DocValue5NameLabel)
        Me.navColumnNames.Controls.Add(Me.DocValue5NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.DocValue4NameLabel)
        Me.navColumnNames.Controls.Add(Me.DocValue4NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.DocValue3NameLabel)
        Me.navColumnNames.Controls.Add(Me.DocValue3NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.DocValue2NameLabel)
        Me.navColumnNames.Controls.Add(Me.DocValue2NameKryptonTextBox)
        Me.navColumnNames.Controls.Add(Me.DocValue1NameLabel)
        Me.navColumnNames.Controls.Add(Me.DocValue1NameKryptonTextBox)
        Me.navColumnNames.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navColumnNames.Location = New System.Drawing.Point(0, 0)
        Me.navColumnNames.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navColumnNames.Name = "navColumnNames"
        Me.navColumnNames.Size = New System.Drawing.Size(92, 74)
        Me.navColumnNames.TabIndex = 2
        Me.navColumnNames.Text = "Column Name"
        '
        'Ref5Label
        '
        Me.Ref5Label.Location = New System.Drawing.Point(20, 297)
        Me.Ref5Label.Name = "Ref5Label"
        Me.Ref5Label.Size = New System.Drawing.Size(33, 19)
        Me.Ref5Label.TabIndex = 18
        Me.Ref5Label.Text = "Ref5"
        '
        'Ref5TextBox
        '
        Me.Ref5TextBox.AllowDrag = False
        Me.Ref5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Ref5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ref5TextBox.Location = New System.Drawing.Point(194, 297)
        Me.Ref5TextBox.MaxLength = 20
        Me.Ref5TextBox.Name = "Ref5TextBox"
        Me.Ref5TextBox.Size = New System.Drawing.Size(178, 22)
        Me.Ref5TextBox.TabIndex = 14
        '
        'Flag5NameKryptonTextBox
        '
        Me.Flag5NameKryptonTextBox.AllowDrag = False
        Me.Flag5NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Flag5Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag5NameKryptonTextBox.Location = New System.Drawing.Point(594, 144)
        Me.Flag5NameKryptonTextBox.MaxLength = 20
        Me.Flag5NameKryptonTextBox.Name = "Flag5NameKryptonTextBox"
        Me.Flag5NameKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.Flag5NameKryptonTextBox.TabIndex = 19
        '
        'Ref4Label
        '
        Me.Ref4Label.Location = New System.Drawing.Point(20, 269)
        Me.Ref4Label.Name = "Ref4Label"
        Me.Ref4Label.Size = New System.Drawing.Size(33, 19)
        Me.Ref4Label.TabIndex = 16
        Me.Ref4Label.Text = "Ref4"
        '
        'Ref4TextBox
        '
        Me.Ref4TextBox.AllowDrag = False
        Me.Ref4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Ref4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ref4TextBox.Location = New System.Drawing.Point(194, 269)
        Me.Ref4TextBox.MaxLength = 20
        Me.Ref4TextBox.Name = "Ref4TextBox"
        Me.Ref4TextBox.Size = New System.Drawing.Size(178, 22)
        Me.Ref4TextBox.TabIndex = 13
        '
        'Flag4NameKryptonTextBox
        '
        Me.Flag4NameKryptonTextBox.AllowDrag = False
        Me.Flag4NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Flag4Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag4NameKryptonTextBox.Location = New System.Drawing.Point(594, 116)
        Me.Flag4NameKryptonTextBox.MaxLength = 20
        Me.Flag4NameKryptonTextBox.Name = "Flag4NameKryptonTextBox"
        Me.Flag4NameKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.Flag4NameKryptonTextBox.TabIndex = 18
        '
        'Ref3Label
        '
        Me.Ref3Label.Location = New System.Drawing.Point(20, 241)
        Me.Ref3Label.Name = "Ref3Label"
        Me.Ref3Label.Size = New System.Drawing.Size(33, 19)
        Me.Ref3Label.TabIndex = 14
        Me.Ref3Label.Text = "Ref3"
        '
        'Ref3TextBox
        '
        Me.Ref3TextBox.AllowDrag = False
        Me.Ref3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Ref3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ref3TextBox.Location = New System.Drawing.Point(194, 241)
        Me.Ref3TextBox.MaxLength = 20
        Me.Ref3TextBox.Name = "Ref3TextBox"
        Me.Ref3TextBox.Size = New System.Drawing.Size(178, 22)
        Me.Ref3TextBox.TabIndex = 12
        '
        'Flag3NameKryptonTextBox
        '
        Me.Flag3NameKryptonTextBox.AllowDrag = False
        Me.Flag3NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Flag3Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag3NameKryptonTextBox.Location = New System.Drawing.Point(594, 88)
        Me.Flag3NameKryptonTextBox.MaxLength = 20
        Me.Flag3NameKryptonTextBox.Name = "Flag3NameKryptonTextBox"
        Me.Flag3NameKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.Flag3NameKryptonTextBox.TabIndex = 17
        '
        'Ref2Label
        '
        Me.Ref2Label.Location = New System.Drawing.Point(20, 213)
        Me.Ref2Label.Name = "Ref2Label"
        Me.Ref2Label.Size = New System.Drawing.Size(33, 19)
        Me.Ref2Label.TabIndex = 12
        Me.Ref2Label.Text = "Ref2"
        '
        'Ref2TextBox
        '
        Me.Ref2TextBox.AllowDrag = False
        Me.Ref2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Ref2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ref2TextBox.Location = New System.Drawing.Point(194, 213)
        Me.Ref2TextBox.MaxLength = 20
        Me.Ref2TextBox.Name = "Ref2TextBox"
        Me.Ref2TextBox.Size = New System.Drawing.Size(178, 22)
        Me.Ref2TextBox.TabIndex = 11
        '
        'Flag2NameKryptonTextBox
        '
        Me.Flag2NameKryptonTextBox.AllowDrag = False
        Me.Flag2NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Flag2Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag2NameKryptonTextBox.Location = New System.Drawing.Point(594, 60)
        Me.Flag2NameKryptonTextBox.MaxLength = 20
        Me.Flag2NameKryptonTextBox.Name = "Flag2NameKryptonTextBox"
        Me.Flag2NameKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.Flag2NameKryptonTextBox.TabIndex = 16
        '
        'Ref1Label
        '
        Me.Ref1Label.Location = New System.Drawing.Point(20, 185)
        Me.Ref1Label.Name = "Ref1Label"
        Me.Ref1Label.Size = New System.Drawing.Size(33, 19)
        Me.Ref1Label.TabIndex = 10
        Me.Ref1Label.Text = "Ref1"
        '
        'Ref1TextBox
        '
        Me.Ref1TextBox.AllowDrag = False
        Me.Ref1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Ref1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ref1TextBox.Location = New System.Drawing.Point(194, 185)
        Me.Ref1TextBox.MaxLength = 20
        Me.Ref1TextBox.Name = "Ref1TextBox"
        Me.Ref1TextBox.Size = New System.Drawing.Size(178, 22)
        Me.Ref1TextBox.TabIndex = 10
        '
        'Flag1NameKryptonTextBox
        '
        Me.Flag1NameKryptonTextBox.AllowDrag = False
        Me.Flag1NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "Flag1Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag1NameKryptonTextBox.Location = New System.Drawing.Point(594, 32)
        Me.Flag1NameKryptonTextBox.MaxLength = 20
        Me.Flag1NameKryptonTextBox.Name = "Flag1NameKryptonTextBox"
        Me.Flag1NameKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.Flag1NameKryptonTextBox.TabIndex = 15
        '
        'DocValue5NameKryptonTextBox
        '
        Me.DocValue5NameKryptonTextBox.AllowDrag = False
        Me.DocValue5NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "DocValue5Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocValue5NameKryptonTextBox.Location = New System.Drawing.Point(194, 144)
        Me.DocValue5NameKryptonTextBox.MaxLength = 20
        Me.DocValue5NameKryptonTextBox.Name = "DocValue5NameKryptonTextBox"
        Me.DocValue5NameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.DocValue5NameKryptonTextBox.TabIndex = 9
        '
        'DocValue4NameKryptonTextBox
        '
        Me.DocValue4NameKryptonTextBox.AllowDrag = False
        Me.DocValue4NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "DocValue4Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocValue4NameKryptonTextBox.Location = New System.Drawing.Point(194, 116)
        Me.DocValue4NameKryptonTextBox.MaxLength = 20
        Me.DocValue4NameKryptonTextBox.Name = "DocValue4NameKryptonTextBox"
        Me.DocValue4NameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.DocValue4NameKryptonTextBox.TabIndex = 7
        '
        'DocValue3NameKryptonTextBox
        '
        Me.DocValue3NameKryptonTextBox.AllowDrag = False
        Me.DocValue3NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "DocValue3Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocValue3NameKryptonTextBox.Location = New System.Drawing.Point(194, 88)
        Me.DocValue3NameKryptonTextBox.MaxLength = 20
        Me.DocValue3NameKryptonTextBox.Name = "DocValue3NameKryptonTextBox"
        Me.DocValue3NameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.DocValue3NameKryptonTextBox.TabIndex = 5
        '
        'DocValue2NameKryptonTextBox
        '
        Me.DocValue2NameKryptonTextBox.AllowDrag = False
        Me.DocValue2NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "DocValue2Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocValue2NameKryptonTextBox.Location = New System.Drawing.Point(194, 60)
        Me.DocValue2NameKryptonTextBox.MaxLength = 20
        Me.DocValue2NameKryptonTextBox.Name = "DocValue2NameKryptonTextBox"
        Me.DocValue2NameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.DocValue2NameKryptonTextBox.TabIndex = 3
        '
        'DocValue1NameKryptonTextBox
        '
        Me.DocValue1NameKryptonTextBox.AllowDrag = False
        Me.DocValue1NameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "DocValue1Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DocValue1NameKryptonTextBox.Location = New System.Drawing.Point(194, 32)
        Me.DocValue1NameKryptonTextBox.MaxLength = 20
        Me.DocValue1NameKryptonTextBox.Name = "DocValue1NameKryptonTextBox"
        Me.DocValue1NameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.DocValue1NameKryptonTextBox.TabIndex = 1
        '
        'RenderMethodTextBox
        '
        Me.RenderMethodTextBox.AllowDrag = False
        Me.RenderMethodTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RenderMethodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "RenderMethod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RenderMethodTextBox.Location = New System.Drawing.Point(194, 68)
        Me.RenderMethodTextBox.MaxLength = 1
        Me.RenderMethodTextBox.Name = "RenderMethodTextBox"
        Me.RenderMethodTextBox.Size = New System.Drawing.Size(43, 22)
        Me.RenderMethodTextBox.TabIndex = 3
        '
        'RenderMethodLabel1
        '
        Me.RenderMethodLabel1.Location = New System.Drawing.Point(24, 71)
        Me.RenderMethodLabel1.Name = "RenderMethodLabel1"
        Me.RenderMethodLabel1.Size = New System.Drawing.Size(167, 19)
        Me.RenderMethodLabel1.TabIndex = 8
        Me.RenderMethodLabel1.Text = "Render Method"
        '
        'chkShowTableHeader
        '
        Me.chkShowTableHeader.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkShowTableHeader.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PBFBindingSource, "ShowTableHeader", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, resources.GetObject("CheckBox1.DataBindings")))
        Me.chkShowTableHeader.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Visible", Me.PBFBindingSource, "UseSpreadRender", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never, resources.GetObject("CheckBox1.DataBindings1")))
        Me.chkShowTableHeader.Location = New System.Drawing.Point(600, 106)
        Me.chkShowTableHeader.Name = "CheckBox1"
        Me.chkShowTableHeader.Size = New System.Drawing.Size(171, 19)
        Me.chkShowTableHeader.TabIndex = 6
        Me.chkShowTableHeader.Text = "Show Table Header"
        '
        'FormRangeTextBox1
        '
        Me.FormRangeTextBox1.AllowDrag = False
        Me.FormRangeTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "FormRange", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FormRangeTextBox1.Location = New System.Drawing.Point(194, 307)
        Me.FormRangeTextBox1.MaxLength = 50
        Me.FormRangeTextBox1.Name = "FormRangeTextBox1"
        Me.FormRangeTextBox1.Size = New System.Drawing.Size(312, 22)
        Me.FormRangeTextBox1.TabIndex = 10
        '
        'ValidationRangeTextBox1
        '
        Me.ValidationRangeTextBox1.AllowDrag = False
        Me.ValidationRangeTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PBFBindingSource, "ValidationRange", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ValidationRangeTextBox1.Location = New System.Drawing.Point(194, 335)
        Me.ValidationRangeTextBox1.MaxLength = 50
        Me.ValidationRangeTextBox1.Name = "ValidationRangeTextBox1"
        Me.ValidationRangeTextBox1.Size = New System.Drawing.Size(312, 22)
        Me.ValidationRangeTextBox1.TabIndex = 11
        '
        'FormRangeLabel1
        '
        Me.FormRangeLabel1.Location = New System.Drawing.Point(26, 310)
        Me.FormRangeLabel1.Name = "FormRangeLabel1"
        Me.FormRangeLabel1.Size = New System.Drawing.Size(94, 19)
        Me.FormRangeLabel1.TabIndex = 6
        Me.FormRangeLabel1.Text = "Form Range"
        '
        'ValidationRangeLabel2
        '
        Me.ValidationRangeLabel2.Location = New System.Drawing.Point(26, 338)
        Me.ValidationRangeLabel2.Name = "ValidationRangeLabel2"
        Me.ValidationRangeLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ValidationRangeLabel2.TabIndex = 6
        Me.ValidationRangeLabel2.Text = "Validation Range"
        '
        'PBFUI
        '
        Me.Size = New System.Drawing.Size(900, 696)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PBFBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.headerPanel.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        CType(Me.PBFNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PBFNavigator.ResumeLayout(False)
        Me.navForm.ResumeLayout(False)
        Me.navParameters.ResumeLayout(False)
        Me.navColumnNames.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub



End Class
