Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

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
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.navDataSource = New Gizmox.WebGUI.Forms.TabPage()
        Me.chkP10 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP5 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP9 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP4 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP8 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP3 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP7 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP2 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP6 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkL1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkP1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.labUseParameters = New Gizmox.WebGUI.Forms.Label()
        Me.labDesign = New Gizmox.WebGUI.Forms.Button()
        Me.txtExcelTemplate = New Gizmox.WebGUI.Forms.TextBox()
        Me.labReportTemplate = New Gizmox.WebGUI.Forms.Label()
        Me.QdIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.labQdId = New Gizmox.WebGUI.Forms.Label()
        Me.btnQueryDesigner = New Gizmox.WebGUI.Forms.Button()
        Me.navVisual = New Gizmox.WebGUI.Forms.TabPage()
        Me.chkBorder = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbBorder = New Gizmox.WebGUI.Forms.Label()
        Me.DisplayRangeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.txtDisplayRange = New Gizmox.WebGUI.Forms.TextBox()
        Me.ShowHeaderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ShowHeader = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ShowScrollBar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtReplaceBy4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtReplaceBy3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtReplaceBy2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtOrg4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtOrg3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtOrg2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtReplaceBy1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtOrg1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAutoUpdate = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.ReplaceByLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.ReplaceByLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.ReplaceByLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.ReplaceByLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ShowScrollbarsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labAutoUpdate = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.labDescription = New Gizmox.WebGUI.Forms.Label()
        Me.labMinute = New Gizmox.WebGUI.Forms.Label()
        Me.navAction = New Gizmox.WebGUI.Forms.TabPage()
        Me.txtArgument = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCommand = New Gizmox.WebGUI.Forms.TextBox()
        Me.labArgument = New Gizmox.WebGUI.Forms.Label()
        Me.ActionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MonitoringVariablesTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.VarsLink = New velvatix.UI.QueryLink()
        Me.KryptonPanel.SuspendLayout()
        Me.navDataSource.SuspendLayout()
        Me.navVisual.SuspendLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAction.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoScroll = True
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 436)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(770, 40)
        Me.KryptonPanel.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(598, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(172, 40)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'navDataSource
        '
        Me.navDataSource.Controls.Add(Me.VarsLink)
        Me.navDataSource.Controls.Add(Me.MonitoringVariablesTextBox1)
        Me.navDataSource.Controls.Add(Me.chkP10)
        Me.navDataSource.Controls.Add(Me.chkP5)
        Me.navDataSource.Controls.Add(Me.chkP9)
        Me.navDataSource.Controls.Add(Me.chkP4)
        Me.navDataSource.Controls.Add(Me.chkP8)
        Me.navDataSource.Controls.Add(Me.chkP3)
        Me.navDataSource.Controls.Add(Me.chkP7)
        Me.navDataSource.Controls.Add(Me.chkP2)
        Me.navDataSource.Controls.Add(Me.chkP6)
        Me.navDataSource.Controls.Add(Me.chkL1)
        Me.navDataSource.Controls.Add(Me.chkP1)
        Me.navDataSource.Controls.Add(Me.labUseParameters)
        Me.navDataSource.Controls.Add(Me.labDesign)
        Me.navDataSource.Controls.Add(Me.txtExcelTemplate)
        Me.navDataSource.Controls.Add(Me.labReportTemplate)
        Me.navDataSource.Controls.Add(Me.QdIdTextBox)
        Me.navDataSource.Controls.Add(Me.QueryLink1)
        Me.navDataSource.Controls.Add(Me.labQdId)
        Me.navDataSource.Controls.Add(Me.btnQueryDesigner)
        Me.navDataSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navDataSource.Location = New System.Drawing.Point(0, 0)
        Me.navDataSource.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navDataSource.Name = "navDataSource"
        Me.navDataSource.Size = New System.Drawing.Size(762, 410)
        Me.navDataSource.TabIndex = 0
        Me.navDataSource.Text = "Data Source"
        '
        'chkP10
        '
        Me.chkP10.Location = New System.Drawing.Point(657, 152)
        Me.chkP10.Name = "chkP10"
        Me.chkP10.Size = New System.Drawing.Size(50, 20)
        Me.chkP10.TabIndex = 12
        Me.chkP10.Text = "P10"
        '
        'chkP5
        '
        Me.chkP5.Location = New System.Drawing.Point(317, 152)
        Me.chkP5.Name = "chkP5"
        Me.chkP5.Size = New System.Drawing.Size(42, 20)
        Me.chkP5.TabIndex = 7
        Me.chkP5.Text = "P5"
        '
        'chkP9
        '
        Me.chkP9.Location = New System.Drawing.Point(589, 152)
        Me.chkP9.Name = "chkP9"
        Me.chkP9.Size = New System.Drawing.Size(42, 20)
        Me.chkP9.TabIndex = 11
        Me.chkP9.Text = "P9"
        '
        'chkP4
        '
        Me.chkP4.Location = New System.Drawing.Point(249, 152)
        Me.chkP4.Name = "chkP4"
        Me.chkP4.Size = New System.Drawing.Size(42, 20)
        Me.chkP4.TabIndex = 6
        Me.chkP4.Text = "P4"
        '
        'chkP8
        '
        Me.chkP8.Location = New System.Drawing.Point(521, 152)
        Me.chkP8.Name = "chkP8"
        Me.chkP8.Size = New System.Drawing.Size(42, 20)
        Me.chkP8.TabIndex = 10
        Me.chkP8.Text = "P8"
        '
        'chkP3
        '
        Me.chkP3.Location = New System.Drawing.Point(181, 152)
        Me.chkP3.Name = "chkP3"
        Me.chkP3.Size = New System.Drawing.Size(42, 20)
        Me.chkP3.TabIndex = 5
        Me.chkP3.Text = "P3"
        '
        'chkP7
        '
        Me.chkP7.Location = New System.Drawing.Point(453, 152)
        Me.chkP7.Name = "chkP7"
        Me.chkP7.Size = New System.Drawing.Size(42, 20)
        Me.chkP7.TabIndex = 9
        Me.chkP7.Text = "P7"
        '
        'chkP2
        '
        Me.chkP2.Location = New System.Drawing.Point(113, 152)
        Me.chkP2.Name = "chkP2"
        Me.chkP2.Size = New System.Drawing.Size(42, 20)
        Me.chkP2.TabIndex = 4
        Me.chkP2.Text = "P2"
        '
        'chkP6
        '
        Me.chkP6.Location = New System.Drawing.Point(385, 152)
        Me.chkP6.Name = "chkP6"
        Me.chkP6.Size = New System.Drawing.Size(42, 20)
        Me.chkP6.TabIndex = 8
        Me.chkP6.Text = "P6"
        '
        'chkL1
        '
        Me.chkL1.Location = New System.Drawing.Point(45, 191)
        Me.chkL1.Name = "chkL1"
        Me.chkL1.Size = New System.Drawing.Size(40, 20)
        Me.chkL1.TabIndex = 13
        Me.chkL1.Text = "L1"
        '
        'chkP1
        '
        Me.chkP1.Location = New System.Drawing.Point(45, 152)
        Me.chkP1.Name = "chkP1"
        Me.chkP1.Size = New System.Drawing.Size(42, 20)
        Me.chkP1.TabIndex = 3
        Me.chkP1.Text = "P1"
        '
        'labUseParameters
        '
        Me.labUseParameters.CustomStyle = "stTitle"
        Me.labUseParameters.Location = New System.Drawing.Point(16, 116)
        Me.labUseParameters.Name = "lbUseParameters"
        Me.labUseParameters.Size = New System.Drawing.Size(179, 30)
        Me.labUseParameters.TabIndex = 27
        Me.labUseParameters.Text = "Use Parameters"
        '
        'labDesign
        '
        Me.labDesign.Location = New System.Drawing.Point(502, 86)
        Me.labDesign.Name = "lbDesign"
        Me.labDesign.Size = New System.Drawing.Size(153, 32)
        Me.labDesign.TabIndex = 26
        Me.labDesign.TabStop = False
        Me.labDesign.Text = "Design Template"
        '
        'txtExcelTemplate
        '
        Me.txtExcelTemplate.AllowDrag = False
        Me.txtExcelTemplate.Location = New System.Drawing.Point(235, 55)
        Me.txtExcelTemplate.Name = "txtExcelTemplate"
        Me.txtExcelTemplate.Size = New System.Drawing.Size(420, 22)
        Me.txtExcelTemplate.TabIndex = 2
        Me.txtExcelTemplate.Tag = ""
        '
        'labReportTemplate
        '
        Me.labReportTemplate.AutoSize = True
        Me.labReportTemplate.Location = New System.Drawing.Point(14, 58)
        Me.labReportTemplate.Name = "lbReportTemplate"
        Me.labReportTemplate.Size = New System.Drawing.Size(118, 20)
        Me.labReportTemplate.TabIndex = 22
        Me.labReportTemplate.Text = "Report Template"
        '
        'QdIdTextBox
        '
        Me.QdIdTextBox.AllowDrag = False
        Me.QdIdTextBox.Location = New System.Drawing.Point(235, 24)
        Me.QdIdTextBox.Name = "QdIdTextBox"
        Me.QdIdTextBox.Size = New System.Drawing.Size(195, 22)
        Me.QdIdTextBox.TabIndex = 1
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.Filters = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "QD"
        Me.QueryLink1.LinkTextBox = Me.QdIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(441, 22)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 20
        Me.QueryLink1.TabStop = False
        '
        'labQdId
        '
        Me.labQdId.AutoSize = True
        Me.labQdId.Location = New System.Drawing.Point(16, 27)
        Me.labQdId.Name = "lbQdId"
        Me.labQdId.Size = New System.Drawing.Size(50, 20)
        Me.labQdId.TabIndex = 19
        Me.labQdId.Text = "Query"
        '
        'btnQueryDesigner
        '
        Me.btnQueryDesigner.Location = New System.Drawing.Point(502, 15)
        Me.btnQueryDesigner.Name = "btnQueryDesigner"
        Me.btnQueryDesigner.Size = New System.Drawing.Size(153, 32)
        Me.btnQueryDesigner.TabIndex = 18
        Me.btnQueryDesigner.TabStop = False
        Me.btnQueryDesigner.Text = "Query Designer"
        '
        'navVisual
        '
        Me.navVisual.Controls.Add(Me.chkBorder)
        Me.navVisual.Controls.Add(Me.lbBorder)
        Me.navVisual.Controls.Add(Me.DisplayRangeLabel)
        Me.navVisual.Controls.Add(Me.txtDisplayRange)
        Me.navVisual.Controls.Add(Me.ShowHeaderLabel)
        Me.navVisual.Controls.Add(Me.ShowHeader)
        Me.navVisual.Controls.Add(Me.ShowScrollBar)
        Me.navVisual.Controls.Add(Me.txtReplaceBy4)
        Me.navVisual.Controls.Add(Me.txtReplaceBy3)
        Me.navVisual.Controls.Add(Me.txtReplaceBy2)
        Me.navVisual.Controls.Add(Me.txtOrg4)
        Me.navVisual.Controls.Add(Me.txtOrg3)
        Me.navVisual.Controls.Add(Me.txtOrg2)
        Me.navVisual.Controls.Add(Me.txtReplaceBy1)
        Me.navVisual.Controls.Add(Me.txtOrg1)
        Me.navVisual.Controls.Add(Me.DescriptionTextBox)
        Me.navVisual.Controls.Add(Me.txtAutoUpdate)
        Me.navVisual.Controls.Add(Me.ReplaceByLabel4)
        Me.navVisual.Controls.Add(Me.ReplaceByLabel3)
        Me.navVisual.Controls.Add(Me.ReplaceByLabel2)
        Me.navVisual.Controls.Add(Me.ReplaceByLabel1)
        Me.navVisual.Controls.Add(Me.ShowScrollbarsLabel)
        Me.navVisual.Controls.Add(Me.labAutoUpdate)
        Me.navVisual.Controls.Add(Me.OriginalLabel4)
        Me.navVisual.Controls.Add(Me.OriginalLabel3)
        Me.navVisual.Controls.Add(Me.OriginalLabel2)
        Me.navVisual.Controls.Add(Me.OriginalLabel1)
        Me.navVisual.Controls.Add(Me.labDescription)
        Me.navVisual.Controls.Add(Me.labMinute)
        Me.navVisual.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navVisual.Location = New System.Drawing.Point(0, 0)
        Me.navVisual.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navVisual.Name = "navVisual"
        Me.navVisual.Size = New System.Drawing.Size(762, 410)
        Me.navVisual.TabIndex = 1
        Me.navVisual.Text = "Visual"
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.Location = New System.Drawing.Point(654, 132)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(32, 17)
        Me.chkBorder.TabIndex = 5
        Me.chkBorder.Text = "_"
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(470, 136)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(38, 13)
        Me.lbBorder.TabIndex = 42
        Me.lbBorder.Text = "Show Border"
        '
        'DisplayRangeLabel
        '
        Me.DisplayRangeLabel.AutoSize = True
        Me.DisplayRangeLabel.Location = New System.Drawing.Point(15, 44)
        Me.DisplayRangeLabel.Name = "DisplayRangeLabel"
        Me.DisplayRangeLabel.Size = New System.Drawing.Size(83, 20)
        Me.DisplayRangeLabel.TabIndex = 0
        Me.DisplayRangeLabel.Text = "Display Range"
        '
        'txtDisplayRange
        '
        Me.txtDisplayRange.AllowDrag = False
        Me.txtDisplayRange.Location = New System.Drawing.Point(254, 41)
        Me.txtDisplayRange.Name = "DisplayRangeTextBox"
        Me.txtDisplayRange.Size = New System.Drawing.Size(251, 22)
        Me.txtDisplayRange.TabIndex = 1
        '
        'ShowHeaderLabel
        '
        Me.ShowHeaderLabel.AutoSize = True
        Me.ShowHeaderLabel.Location = New System.Drawing.Point(15, 136)
        Me.ShowHeaderLabel.Name = "ShowHeaderLabel"
        Me.ShowHeaderLabel.Size = New System.Drawing.Size(110, 20)
        Me.ShowHeaderLabel.TabIndex = 12
        Me.ShowHeaderLabel.Text = "Show Header"
        '
        'ShowHeader
        '
        Me.ShowHeader.Checked = True
        Me.ShowHeader.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.ShowHeader.Location = New System.Drawing.Point(254, 132)
        Me.ShowHeader.Name = "ShowHeader"
        Me.ShowHeader.Size = New System.Drawing.Size(32, 20)
        Me.ShowHeader.TabIndex = 4
        Me.ShowHeader.Text = "_"
        '
        'ShowScrollBar
        '
        Me.ShowScrollBar.Location = New System.Drawing.Point(254, 107)
        Me.ShowScrollBar.Name = "ShowScrollBar"
        Me.ShowScrollBar.Size = New System.Drawing.Size(32, 20)
        Me.ShowScrollBar.TabIndex = 3
        Me.ShowScrollBar.Text = "_"
        '
        'txtReplaceBy4
        '
        Me.txtReplaceBy4.AllowDrag = False
        Me.txtReplaceBy4.Location = New System.Drawing.Point(254, 379)
        Me.txtReplaceBy4.Name = "txtReplaceBy4"
        Me.txtReplaceBy4.Size = New System.Drawing.Size(439, 22)
        Me.txtReplaceBy4.TabIndex = 13
        '
        'txtReplaceBy3
        '
        Me.txtReplaceBy3.AllowDrag = False
        Me.txtReplaceBy3.Location = New System.Drawing.Point(254, 319)
        Me.txtReplaceBy3.Name = "txtReplaceBy3"
        Me.txtReplaceBy3.Size = New System.Drawing.Size(439, 22)
        Me.txtReplaceBy3.TabIndex = 11
        '
        'txtReplaceBy2
        '
        Me.txtReplaceBy2.AllowDrag = False
        Me.txtReplaceBy2.Location = New System.Drawing.Point(254, 257)
        Me.txtReplaceBy2.Name = "txtReplaceBy2"
        Me.txtReplaceBy2.Size = New System.Drawing.Size(439, 22)
        Me.txtReplaceBy2.TabIndex = 9
        '
        'txtOrg4
        '
        Me.txtOrg4.AllowDrag = False
        Me.txtOrg4.Location = New System.Drawing.Point(254, 350)
        Me.txtOrg4.Name = "txtOrg4"
        Me.txtOrg4.Size = New System.Drawing.Size(439, 22)
        Me.txtOrg4.TabIndex = 12
        '
        'txtOrg3
        '
        Me.txtOrg3.AllowDrag = False
        Me.txtOrg3.Location = New System.Drawing.Point(254, 290)
        Me.txtOrg3.Name = "txtOrg3"
        Me.txtOrg3.Size = New System.Drawing.Size(439, 22)
        Me.txtOrg3.TabIndex = 10
        '
        'txtOrg2
        '
        Me.txtOrg2.AllowDrag = False
        Me.txtOrg2.Location = New System.Drawing.Point(254, 228)
        Me.txtOrg2.Name = "txtOrg2"
        Me.txtOrg2.Size = New System.Drawing.Size(439, 22)
        Me.txtOrg2.TabIndex = 8
        '
        'txtReplaceBy1
        '
        Me.txtReplaceBy1.AllowDrag = False
        Me.txtReplaceBy1.Location = New System.Drawing.Point(254, 197)
        Me.txtReplaceBy1.Name = "txtReplaceBy1"
        Me.txtReplaceBy1.Size = New System.Drawing.Size(439, 22)
        Me.txtReplaceBy1.TabIndex = 7
        '
        'txtOrg1
        '
        Me.txtOrg1.AllowDrag = False
        Me.txtOrg1.Location = New System.Drawing.Point(254, 168)
        Me.txtOrg1.Name = "txtOrg1"
        Me.txtOrg1.Size = New System.Drawing.Size(439, 22)
        Me.txtOrg1.TabIndex = 6
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.AllowDrag = False
        Me.DescriptionTextBox.Location = New System.Drawing.Point(254, 12)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(439, 23)
        Me.DescriptionTextBox.TabIndex = 0
        '
        'txtAutoUpdate
        '
        Me.txtAutoUpdate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtAutoUpdate.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAutoUpdate.Location = New System.Drawing.Point(254, 74)
        Me.txtAutoUpdate.Name = "txtAutoUpdate"
        Me.txtAutoUpdate.Size = New System.Drawing.Size(160, 21)
        Me.txtAutoUpdate.TabIndex = 2
        '
        'ReplaceByLabel4
        '
        Me.ReplaceByLabel4.AutoSize = True
        Me.ReplaceByLabel4.Location = New System.Drawing.Point(15, 381)
        Me.ReplaceByLabel4.Name = "ReplaceByLabel4"
        Me.ReplaceByLabel4.Size = New System.Drawing.Size(85, 20)
        Me.ReplaceByLabel4.TabIndex = 11
        Me.ReplaceByLabel4.Text = "Replace By"
        '
        'ReplaceByLabel3
        '
        Me.ReplaceByLabel3.AutoSize = True
        Me.ReplaceByLabel3.Location = New System.Drawing.Point(15, 321)
        Me.ReplaceByLabel3.Name = "ReplaceByLabel3"
        Me.ReplaceByLabel3.Size = New System.Drawing.Size(85, 20)
        Me.ReplaceByLabel3.TabIndex = 11
        Me.ReplaceByLabel3.Text = "Replace By"
        '
        'ReplaceByLabel2
        '
        Me.ReplaceByLabel2.AutoSize = True
        Me.ReplaceByLabel2.Location = New System.Drawing.Point(15, 259)
        Me.ReplaceByLabel2.Name = "ReplaceByLabel2"
        Me.ReplaceByLabel2.Size = New System.Drawing.Size(85, 20)
        Me.ReplaceByLabel2.TabIndex = 11
        Me.ReplaceByLabel2.Text = "Replace By"
        '
        'ReplaceByLabel1
        '
        Me.ReplaceByLabel1.AutoSize = True
        Me.ReplaceByLabel1.Location = New System.Drawing.Point(15, 199)
        Me.ReplaceByLabel1.Name = "ReplaceByLabel1"
        Me.ReplaceByLabel1.Size = New System.Drawing.Size(85, 20)
        Me.ReplaceByLabel1.TabIndex = 11
        Me.ReplaceByLabel1.Text = "Replace By"
        '
        'ShowScrollbarsLabel
        '
        Me.ShowScrollbarsLabel.AutoSize = True
        Me.ShowScrollbarsLabel.Location = New System.Drawing.Point(15, 107)
        Me.ShowScrollbarsLabel.Name = "ShowScrollbarsLabel"
        Me.ShowScrollbarsLabel.Size = New System.Drawing.Size(110, 20)
        Me.ShowScrollbarsLabel.TabIndex = 12
        Me.ShowScrollbarsLabel.Text = "Show ScrollBar"
        '
        'labAutoUpdate
        '
        Me.labAutoUpdate.AutoSize = True
        Me.labAutoUpdate.Location = New System.Drawing.Point(15, 76)
        Me.labAutoUpdate.Name = "lbAutoUpdate"
        Me.labAutoUpdate.Size = New System.Drawing.Size(124, 20)
        Me.labAutoUpdate.TabIndex = 12
        Me.labAutoUpdate.Text = "Auto Update after"
        '
        'OriginalLabel4
        '
        Me.OriginalLabel4.AutoSize = True
        Me.OriginalLabel4.Location = New System.Drawing.Point(15, 350)
        Me.OriginalLabel4.Name = "OriginalLabel4"
        Me.OriginalLabel4.Size = New System.Drawing.Size(93, 20)
        Me.OriginalLabel4.TabIndex = 11
        Me.OriginalLabel4.Text = "Original Text"
        '
        'OriginalLabel3
        '
        Me.OriginalLabel3.AutoSize = True
        Me.OriginalLabel3.Location = New System.Drawing.Point(15, 290)
        Me.OriginalLabel3.Name = "OriginalLabel3"
        Me.OriginalLabel3.Size = New System.Drawing.Size(93, 20)
        Me.OriginalLabel3.TabIndex = 11
        Me.OriginalLabel3.Text = "Original Text"
        '
        'OriginalLabel2
        '
        Me.OriginalLabel2.AutoSize = True
        Me.OriginalLabel2.Location = New System.Drawing.Point(15, 228)
        Me.OriginalLabel2.Name = "OriginalLabel2"
        Me.OriginalLabel2.Size = New System.Drawing.Size(93, 20)
        Me.OriginalLabel2.TabIndex = 11
        Me.OriginalLabel2.Text = "Original Text"
        '
        'OriginalLabel1
        '
        Me.OriginalLabel1.AutoSize = True
        Me.OriginalLabel1.Location = New System.Drawing.Point(15, 168)
        Me.OriginalLabel1.Name = "OriginalLabel1"
        Me.OriginalLabel1.Size = New System.Drawing.Size(93, 20)
        Me.OriginalLabel1.TabIndex = 11
        Me.OriginalLabel1.Text = "Original Text"
        '
        'labDescription
        '
        Me.labDescription.AutoSize = True
        Me.labDescription.Location = New System.Drawing.Point(15, 15)
        Me.labDescription.Name = "lbDescription"
        Me.labDescription.Size = New System.Drawing.Size(83, 20)
        Me.labDescription.TabIndex = 0
        Me.labDescription.Text = "Description"
        '
        'labMinute
        '
        Me.labMinute.Location = New System.Drawing.Point(470, 76)
        Me.labMinute.Name = "lbMinute"
        Me.labMinute.Size = New System.Drawing.Size(62, 20)
        Me.labMinute.TabIndex = 13
        Me.labMinute.Text = "minutes"
        '
        'navAction
        '
        Me.navAction.AutoScroll = True
        Me.navAction.Controls.Add(Me.txtArgument)
        Me.navAction.Controls.Add(Me.txtCommand)
        Me.navAction.Controls.Add(Me.labArgument)
        Me.navAction.Controls.Add(Me.ActionLabel)
        Me.navAction.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navAction.Location = New System.Drawing.Point(0, 0)
        Me.navAction.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navAction.Name = "navAction"
        Me.navAction.Size = New System.Drawing.Size(762, 368)
        Me.navAction.TabIndex = 2
        Me.navAction.Text = "Action"
        '
        'txtArgument
        '
        Me.txtArgument.AllowDrag = False
        Me.txtArgument.Location = New System.Drawing.Point(44, 110)
        Me.txtArgument.Name = "txtArgument"
        Me.txtArgument.Size = New System.Drawing.Size(649, 23)
        Me.txtArgument.TabIndex = 11
        '
        'txtCommand
        '
        Me.txtCommand.AllowDrag = False
        Me.txtCommand.Location = New System.Drawing.Point(44, 42)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(153, 23)
        Me.txtCommand.TabIndex = 10
        '
        'labArgument
        '
        Me.labArgument.Location = New System.Drawing.Point(44, 82)
        Me.labArgument.Name = "lbArgument"
        Me.labArgument.Size = New System.Drawing.Size(74, 20)
        Me.labArgument.TabIndex = 8
        Me.labArgument.Text = "Argument"
        '
        'ActionLabel
        '
        Me.ActionLabel.Location = New System.Drawing.Point(44, 14)
        Me.ActionLabel.Name = "ActionLabel"
        Me.ActionLabel.Size = New System.Drawing.Size(51, 20)
        Me.ActionLabel.TabIndex = 9
        Me.ActionLabel.Text = "Action"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Controls.Add(Me.navDataSource)
        Me.KryptonNavigator1.Controls.Add(Me.navVisual)
        Me.KryptonNavigator1.Controls.Add(Me.navAction)
        Me.KryptonNavigator1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(770, 436)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KryptonNavigator1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(770, 436)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 77)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Show ScrollBar"
        '
        'MonitoringVariablesTextBox1
        '
        Me.MonitoringVariablesTextBox1.AllowDrag = False
        Me.MonitoringVariablesTextBox1.Location = New System.Drawing.Point(45, 230)
        Me.MonitoringVariablesTextBox1.Name = "MonitoringVariablesTextBox1"
        Me.MonitoringVariablesTextBox1.Size = New System.Drawing.Size(662, 22)
        Me.MonitoringVariablesTextBox1.TabIndex = 2
        Me.MonitoringVariablesTextBox1.Tag = ""
        '
        'VarsLink
        '
        Me.VarsLink.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.VarsLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.VarsLink.BackColor = System.Drawing.Color.Transparent
        Me.VarsLink.DescriptionLabel = Nothing
        Me.VarsLink.DescriptionTextBox = Nothing
        Me.VarsLink.Filters = Nothing
        Me.VarsLink.LinkLabel = Nothing
        Me.VarsLink.LinkSourceCode = "00"
        Me.VarsLink.LinkTextBox = Me.MonitoringVariablesTextBox1
        Me.VarsLink.Location = New System.Drawing.Point(710, 230)
        Me.VarsLink.MaximumSize = New System.Drawing.Size(22, 22)
        Me.VarsLink.MinimumSize = New System.Drawing.Size(20, 20)
        Me.VarsLink.Name = "VarsLink"
        Me.VarsLink.Prompt = ""
        Me.VarsLink.Size = New System.Drawing.Size(22, 22)
        Me.VarsLink.TabIndex = 20
        Me.VarsLink.TabStop = False
        '
        'ExcelGadgetSettings
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Sizable
        Me.Size = New System.Drawing.Size(770, 476)
        Me.Text = "ExcelGadgetSettings"
        Me.KryptonPanel.ResumeLayout(False)
        Me.navDataSource.ResumeLayout(False)
        Me.navVisual.ResumeLayout(False)
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAction.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents navDataSource As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navVisual As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents navAction As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents txtArgument As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCommand As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labArgument As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtAutoUpdate As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents labAutoUpdate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labMinute As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labDesign As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtExcelTemplate As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labReportTemplate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QdIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents labQdId As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnQueryDesigner As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtReplaceBy4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtReplaceBy3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtReplaceBy2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOrg4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOrg3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOrg2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtReplaceBy1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOrg1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReplaceByLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReplaceByLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReplaceByLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReplaceByLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ShowScrollBar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labUseParameters As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkP10 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP9 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP4 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP8 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP3 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP7 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP2 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP6 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkP1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ShowScrollbarsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkL1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ShowHeaderLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ShowHeader As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DisplayRangeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDisplayRange As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkBorder As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbBorder As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MonitoringVariablesTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VarsLink As velvatix.UI.QueryLink
End Class
End Namespace
