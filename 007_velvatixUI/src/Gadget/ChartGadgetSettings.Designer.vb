Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartGadgetSettings))
        Me.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl()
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
        Me.chkP1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.labUseParameters = New Gizmox.WebGUI.Forms.Label()
        Me.labDesign = New Gizmox.WebGUI.Forms.Button()
        Me.XAxisColumnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QdIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNameRange = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTemplate = New Gizmox.WebGUI.Forms.TextBox()
        Me.Series3ColumnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Series2ColumnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Series1ColumnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.labExcelRange = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.labExcelTemplate = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.labSeries3Column = New Gizmox.WebGUI.Forms.Label()
        Me.labXAxisColumn = New Gizmox.WebGUI.Forms.Label()
        Me.labSeries2Column = New Gizmox.WebGUI.Forms.Label()
        Me.labQdId = New Gizmox.WebGUI.Forms.Label()
        Me.labSeries1Column = New Gizmox.WebGUI.Forms.Label()
        Me.btnQueryDesigner = New Gizmox.WebGUI.Forms.Button()
        Me.navVisual = New Gizmox.WebGUI.Forms.TabPage()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtAutoUpdate = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.labAutoUpdate = New Gizmox.WebGUI.Forms.Label()
        Me.labDescription = New Gizmox.WebGUI.Forms.Label()
        Me.labMinute = New Gizmox.WebGUI.Forms.Label()
        Me.navAction = New Gizmox.WebGUI.Forms.TabPage()
        Me.txtArgument = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCommand = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.labArgument = New Gizmox.WebGUI.Forms.Label()
        Me.ActionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ShowHeaderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ShowHeader = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkBorder = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbBorder = New Gizmox.WebGUI.Forms.Label()
        Me.Panel.SuspendLayout()
        Me.KryptonNavigator1.SuspendLayout()
        Me.navDataSource.SuspendLayout()
        Me.navVisual.SuspendLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAction.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.AutoScroll = True
        Me.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.Panel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(766, 541)
        Me.Panel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.KryptonNavigator1.Controls.Add(Me.navDataSource)
        Me.KryptonNavigator1.Controls.Add(Me.navVisual)
        Me.KryptonNavigator1.Controls.Add(Me.navAction)
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(766, 499)
        Me.KryptonNavigator1.TabIndex = 12
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'navDataSource
        '
        Me.navDataSource.Controls.Add(Me.chkP10)
        Me.navDataSource.Controls.Add(Me.chkP5)
        Me.navDataSource.Controls.Add(Me.chkP9)
        Me.navDataSource.Controls.Add(Me.chkP4)
        Me.navDataSource.Controls.Add(Me.chkP8)
        Me.navDataSource.Controls.Add(Me.chkP3)
        Me.navDataSource.Controls.Add(Me.chkP7)
        Me.navDataSource.Controls.Add(Me.chkP2)
        Me.navDataSource.Controls.Add(Me.chkP6)
        Me.navDataSource.Controls.Add(Me.chkP1)
        Me.navDataSource.Controls.Add(Me.labUseParameters)
        Me.navDataSource.Controls.Add(Me.labDesign)
        Me.navDataSource.Controls.Add(Me.XAxisColumnTextBox)
        Me.navDataSource.Controls.Add(Me.QdIdTextBox)
        Me.navDataSource.Controls.Add(Me.txtNameRange)
        Me.navDataSource.Controls.Add(Me.txtTemplate)
        Me.navDataSource.Controls.Add(Me.Series3ColumnTextBox)
        Me.navDataSource.Controls.Add(Me.Series2ColumnTextBox)
        Me.navDataSource.Controls.Add(Me.Series1ColumnTextBox)
        Me.navDataSource.Controls.Add(Me.QueryLink6)
        Me.navDataSource.Controls.Add(Me.QueryLink3)
        Me.navDataSource.Controls.Add(Me.QueryLink5)
        Me.navDataSource.Controls.Add(Me.labExcelRange)
        Me.navDataSource.Controls.Add(Me.QueryLink2)
        Me.navDataSource.Controls.Add(Me.labExcelTemplate)
        Me.navDataSource.Controls.Add(Me.QueryLink1)
        Me.navDataSource.Controls.Add(Me.labSeries3Column)
        Me.navDataSource.Controls.Add(Me.labXAxisColumn)
        Me.navDataSource.Controls.Add(Me.labSeries2Column)
        Me.navDataSource.Controls.Add(Me.labQdId)
        Me.navDataSource.Controls.Add(Me.labSeries1Column)
        Me.navDataSource.Controls.Add(Me.btnQueryDesigner)
        Me.navDataSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navDataSource.Location = New System.Drawing.Point(0, 0)
        Me.navDataSource.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navDataSource.Name = "navDataSource"
        Me.navDataSource.Size = New System.Drawing.Size(764, 467)
        Me.navDataSource.TabIndex = 0
        Me.navDataSource.Text = "Data Source"
        '
        'chkP10
        '
        Me.chkP10.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP10.Location = New System.Drawing.Point(652, 415)
        Me.chkP10.Name = "chkP10"
        Me.chkP10.Size = New System.Drawing.Size(50, 20)
        Me.chkP10.TabIndex = 16
        Me.chkP10.Text = "P10"
        '
        'chkP5
        '
        Me.chkP5.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP5.Location = New System.Drawing.Point(312, 415)
        Me.chkP5.Name = "chkP5"
        Me.chkP5.Size = New System.Drawing.Size(42, 20)
        Me.chkP5.TabIndex = 11
        Me.chkP5.Text = "P5"
        '
        'chkP9
        '
        Me.chkP9.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP9.Location = New System.Drawing.Point(584, 415)
        Me.chkP9.Name = "chkP9"
        Me.chkP9.Size = New System.Drawing.Size(42, 20)
        Me.chkP9.TabIndex = 15
        Me.chkP9.Text = "P9"
        '
        'chkP4
        '
        Me.chkP4.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP4.Location = New System.Drawing.Point(244, 415)
        Me.chkP4.Name = "chkP4"
        Me.chkP4.Size = New System.Drawing.Size(42, 20)
        Me.chkP4.TabIndex = 10
        Me.chkP4.Text = "P4"
        '
        'chkP8
        '
        Me.chkP8.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP8.Location = New System.Drawing.Point(516, 415)
        Me.chkP8.Name = "chkP8"
        Me.chkP8.Size = New System.Drawing.Size(42, 20)
        Me.chkP8.TabIndex = 14
        Me.chkP8.Text = "P8"
        '
        'chkP3
        '
        Me.chkP3.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP3.Location = New System.Drawing.Point(176, 415)
        Me.chkP3.Name = "chkP3"
        Me.chkP3.Size = New System.Drawing.Size(42, 20)
        Me.chkP3.TabIndex = 9
        Me.chkP3.Text = "P3"
        '
        'chkP7
        '
        Me.chkP7.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP7.Location = New System.Drawing.Point(448, 415)
        Me.chkP7.Name = "chkP7"
        Me.chkP7.Size = New System.Drawing.Size(42, 20)
        Me.chkP7.TabIndex = 13
        Me.chkP7.Text = "P7"
        '
        'chkP2
        '
        Me.chkP2.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP2.Location = New System.Drawing.Point(108, 415)
        Me.chkP2.Name = "chkP2"
        Me.chkP2.Size = New System.Drawing.Size(42, 20)
        Me.chkP2.TabIndex = 8
        Me.chkP2.Text = "P2"
        '
        'chkP6
        '
        Me.chkP6.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP6.Location = New System.Drawing.Point(380, 415)
        Me.chkP6.Name = "chkP6"
        Me.chkP6.Size = New System.Drawing.Size(42, 20)
        Me.chkP6.TabIndex = 12
        Me.chkP6.Text = "P6"
        '
        'chkP1
        '
        Me.chkP1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP1.Location = New System.Drawing.Point(40, 415)
        Me.chkP1.Name = "chkP1"
        Me.chkP1.Size = New System.Drawing.Size(42, 20)
        Me.chkP1.TabIndex = 7
        Me.chkP1.Text = "P1"
        '
        'labUseParameters
        '
        Me.labUseParameters.Location = New System.Drawing.Point(11, 379)
        Me.labUseParameters.Name = "lbUseParameters"
        Me.labUseParameters.Size = New System.Drawing.Size(179, 30)
        Me.labUseParameters.TabIndex = 39
        Me.labUseParameters.Text = "Use Parameters"
        '
        'labDesign
        '
        Me.labDesign.Location = New System.Drawing.Point(476, 252)
        Me.labDesign.Name = "lbDesign"
        Me.labDesign.Size = New System.Drawing.Size(153, 32)
        Me.labDesign.TabIndex = 17
        Me.labDesign.TabStop = False
        Me.labDesign.Text = "Design Template"
        '
        'XAxisColumnTextBox
        '
        Me.XAxisColumnTextBox.Location = New System.Drawing.Point(208, 60)
        Me.XAxisColumnTextBox.Name = "XAxisColumnTextBox"
        Me.XAxisColumnTextBox.Size = New System.Drawing.Size(295, 23)
        Me.XAxisColumnTextBox.TabIndex = 1
        '
        'QdIdTextBox
        '
        Me.QdIdTextBox.Location = New System.Drawing.Point(208, 24)
        Me.QdIdTextBox.Name = "QdIdTextBox"
        Me.QdIdTextBox.Size = New System.Drawing.Size(195, 23)
        Me.QdIdTextBox.TabIndex = 0
        '
        'txtNameRange
        '
        Me.txtNameRange.Location = New System.Drawing.Point(209, 292)
        Me.txtNameRange.Name = "txtNameRange"
        Me.txtNameRange.Size = New System.Drawing.Size(420, 23)
        Me.txtNameRange.TabIndex = 6
        '
        'txtTemplate
        '
        Me.txtTemplate.Location = New System.Drawing.Point(208, 221)
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.Size = New System.Drawing.Size(420, 23)
        Me.txtTemplate.TabIndex = 5
        Me.txtTemplate.Tag = ""
        '
        'Series3ColumnTextBox
        '
        Me.Series3ColumnTextBox.Location = New System.Drawing.Point(208, 160)
        Me.Series3ColumnTextBox.Name = "Series3ColumnTextBox"
        Me.Series3ColumnTextBox.Size = New System.Drawing.Size(295, 23)
        Me.Series3ColumnTextBox.TabIndex = 4
        '
        'Series2ColumnTextBox
        '
        Me.Series2ColumnTextBox.Location = New System.Drawing.Point(208, 129)
        Me.Series2ColumnTextBox.Name = "Series2ColumnTextBox"
        Me.Series2ColumnTextBox.Size = New System.Drawing.Size(295, 23)
        Me.Series2ColumnTextBox.TabIndex = 3
        '
        'Series1ColumnTextBox
        '
        Me.Series1ColumnTextBox.Location = New System.Drawing.Point(208, 94)
        Me.Series1ColumnTextBox.Name = "Series1ColumnTextBox"
        Me.Series1ColumnTextBox.Size = New System.Drawing.Size(295, 23)
        Me.Series1ColumnTextBox.TabIndex = 2
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.Series3ColumnTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(512, 158)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink6.TabIndex = 7
        Me.QueryLink6.TabStop = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.Series1ColumnTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(512, 92)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink3.TabIndex = 7
        Me.QueryLink3.TabStop = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.Series2ColumnTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(512, 129)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink5.TabIndex = 7
        Me.QueryLink5.TabStop = False
        '
        'labExcelRange
        '
        Me.labExcelRange.Location = New System.Drawing.Point(26, 295)
        Me.labExcelRange.Name = "lbExcelRange"
        Me.labExcelRange.Size = New System.Drawing.Size(93, 20)
        Me.labExcelRange.TabIndex = 1
        Me.labExcelRange.Text = "Excel Range"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "00"
        Me.QueryLink2.LinkTextBox = Me.XAxisColumnTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(512, 60)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink2.TabIndex = 7
        Me.QueryLink2.TabStop = False
        '
        'labExcelTemplate
        '
        Me.labExcelTemplate.Location = New System.Drawing.Point(25, 224)
        Me.labExcelTemplate.Name = "lbExcelTemplate"
        Me.labExcelTemplate.Size = New System.Drawing.Size(111, 20)
        Me.labExcelTemplate.TabIndex = 1
        Me.labExcelTemplate.Text = "Excel Template"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "QD"
        Me.QueryLink1.LinkTextBox = Me.QdIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(412, 26)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink1.TabIndex = 7
        Me.QueryLink1.TabStop = False
        '
        'labSeries3Column
        '
        Me.labSeries3Column.Location = New System.Drawing.Point(25, 155)
        Me.labSeries3Column.Name = "lbSeries3Column"
        Me.labSeries3Column.Size = New System.Drawing.Size(180, 20)
        Me.labSeries3Column.TabIndex = 1
        Me.labSeries3Column.Text = "Series 3 Column"
        '
        'labXAxisColumn
        '
        Me.labXAxisColumn.Location = New System.Drawing.Point(25, 59)
        Me.labXAxisColumn.Name = "lbXAxisColumn"
        Me.labXAxisColumn.Size = New System.Drawing.Size(180, 20)
        Me.labXAxisColumn.TabIndex = 1
        Me.labXAxisColumn.Text = "X-Axis Column"
        '
        'labSeries2Column
        '
        Me.labSeries2Column.Location = New System.Drawing.Point(25, 124)
        Me.labSeries2Column.Name = "lbSeries2Column"
        Me.labSeries2Column.Size = New System.Drawing.Size(180, 20)
        Me.labSeries2Column.TabIndex = 1
        Me.labSeries2Column.Text = "Series 2 Column"
        '
        'labQdId
        '
        Me.labQdId.Location = New System.Drawing.Point(25, 24)
        Me.labQdId.Name = "lbQdId"
        Me.labQdId.Size = New System.Drawing.Size(180, 20)
        Me.labQdId.TabIndex = 1
        Me.labQdId.Text = "Query"
        '
        'labSeries1Column
        '
        Me.labSeries1Column.Location = New System.Drawing.Point(25, 92)
        Me.labSeries1Column.Name = "lbSeries1Column"
        Me.labSeries1Column.Size = New System.Drawing.Size(180, 20)
        Me.labSeries1Column.TabIndex = 1
        Me.labSeries1Column.Text = "Series-1 Column"
        '
        'btnQueryDesigner
        '
        Me.btnQueryDesigner.Location = New System.Drawing.Point(475, 19)
        Me.btnQueryDesigner.Name = "btnQueryDesigner"
        Me.btnQueryDesigner.Size = New System.Drawing.Size(153, 32)
        Me.btnQueryDesigner.TabIndex = 0
        Me.btnQueryDesigner.TabStop = False
        Me.btnQueryDesigner.Text = "Query Designer"
        '
        'navVisual
        '
        Me.navVisual.Controls.Add(Me.lbBorder)
        Me.navVisual.Controls.Add(Me.chkBorder)
        Me.navVisual.Controls.Add(Me.ShowHeader)
        Me.navVisual.Controls.Add(Me.ShowHeaderLabel)
        Me.navVisual.Controls.Add(Me.DescriptionTextBox)
        Me.navVisual.Controls.Add(Me.txtAutoUpdate)
        Me.navVisual.Controls.Add(Me.labAutoUpdate)
        Me.navVisual.Controls.Add(Me.labDescription)
        Me.navVisual.Controls.Add(Me.labMinute)
        Me.navVisual.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navVisual.Location = New System.Drawing.Point(0, 0)
        Me.navVisual.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navVisual.Name = "navVisual"
        Me.navVisual.Size = New System.Drawing.Size(695, 467)
        Me.navVisual.TabIndex = 1
        Me.navVisual.Text = "Visual"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(195, 31)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(474, 23)
        Me.DescriptionTextBox.TabIndex = 14
        '
        'txtAutoUpdate
        '
        Me.txtAutoUpdate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtAutoUpdate.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtAutoUpdate.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAutoUpdate.CurrentValueChanged = False
        Me.txtAutoUpdate.Location = New System.Drawing.Point(195, 79)
        Me.txtAutoUpdate.Name = "txtAutoUpdate"
        Me.txtAutoUpdate.Size = New System.Drawing.Size(125, 20)
        Me.txtAutoUpdate.TabIndex = 15
        Me.txtAutoUpdate.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.txtAutoUpdate.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Right
        '
        'labAutoUpdate
        '
        Me.labAutoUpdate.Location = New System.Drawing.Point(32, 81)
        Me.labAutoUpdate.Name = "lbAutoUpdate"
        Me.labAutoUpdate.Size = New System.Drawing.Size(124, 20)
        Me.labAutoUpdate.TabIndex = 12
        Me.labAutoUpdate.Text = "Auto Update after"
        '
        'labDescription
        '
        Me.labDescription.Location = New System.Drawing.Point(32, 34)
        Me.labDescription.Name = "lbDescription"
        Me.labDescription.Size = New System.Drawing.Size(83, 20)
        Me.labDescription.TabIndex = 11
        Me.labDescription.Text = "Description"
        '
        'labMinute
        '
        Me.labMinute.Location = New System.Drawing.Point(363, 81)
        Me.labMinute.Name = "lbMinute"
        Me.labMinute.Size = New System.Drawing.Size(62, 20)
        Me.labMinute.TabIndex = 13
        Me.labMinute.Text = "minutes"
        '
        'navAction
        '
        Me.navAction.Controls.Add(Me.txtArgument)
        Me.navAction.Controls.Add(Me.txtCommand)
        Me.navAction.Controls.Add(Me.QueryLink4)
        Me.navAction.Controls.Add(Me.labArgument)
        Me.navAction.Controls.Add(Me.ActionLabel)
        Me.navAction.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAction.Location = New System.Drawing.Point(0, 0)
        Me.navAction.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navAction.Name = "navAction"
        Me.navAction.Size = New System.Drawing.Size(758, 473)
        Me.navAction.TabIndex = 2
        Me.navAction.Text = "Action"
        '
        'txtArgument
        '
        Me.txtArgument.Location = New System.Drawing.Point(241, 83)
        Me.txtArgument.Name = "txtArgument"
        Me.txtArgument.Size = New System.Drawing.Size(397, 23)
        Me.txtArgument.TabIndex = 11
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(241, 48)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(397, 23)
        Me.txtCommand.TabIndex = 10
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.txtArgument
        Me.QueryLink4.Location = New System.Drawing.Point(642, 84)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink4.TabIndex = 12
        Me.QueryLink4.TabStop = False
        '
        'labArgument
        '
        Me.labArgument.Location = New System.Drawing.Point(23, 82)
        Me.labArgument.Name = "lbArgument"
        Me.labArgument.Size = New System.Drawing.Size(74, 20)
        Me.labArgument.TabIndex = 8
        Me.labArgument.Text = "Argument"
        '
        'ActionLabel
        '
        Me.ActionLabel.Location = New System.Drawing.Point(23, 48)
        Me.ActionLabel.Name = "ActionLabel"
        Me.ActionLabel.Size = New System.Drawing.Size(51, 20)
        Me.ActionLabel.TabIndex = 9
        Me.ActionLabel.Text = "Action"
        '
        'btnSave
        '
        Me.btnSave.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnSave.Image = New Gizmox.WebGUI.Common.Resources.ImageResourceHandle(resources.GetString("btnSave.Image"))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(643, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(123, 38)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 503)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(766, 38)
        Me.Panel1.TabIndex = 13
        '
        'ShowHeaderLabel
        '
        Me.ShowHeaderLabel.AutoSize = True
        Me.ShowHeaderLabel.Location = New System.Drawing.Point(32, 134)
        Me.ShowHeaderLabel.Name = "ShowHeaderLabel"
        Me.ShowHeaderLabel.Size = New System.Drawing.Size(110, 20)
        Me.ShowHeaderLabel.TabIndex = 12
        Me.ShowHeaderLabel.Text = "Show Header"
        '
        'ShowHeader
        '
        Me.ShowHeader.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ShowHeader.Location = New System.Drawing.Point(195, 127)
        Me.ShowHeader.Name = "ShowHeader"
        Me.ShowHeader.Size = New System.Drawing.Size(32, 20)
        Me.ShowHeader.TabIndex = 4
        Me.ShowHeader.Text = "_"
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkBorder.Location = New System.Drawing.Point(195, 174)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(32, 17)
        Me.chkBorder.TabIndex = 2
        Me.chkBorder.Text = "_"
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(32, 174)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(38, 13)
        Me.lbBorder.TabIndex = 42
        Me.lbBorder.Text = "Show Border"
        '
        'ChartGadgetSettings
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Size = New System.Drawing.Size(766, 541)
        Me.Text = "ListBoxGadgetSettings"
        Me.Panel.ResumeLayout(False)
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.navDataSource.ResumeLayout(False)
        Me.navVisual.ResumeLayout(False)
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAction.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel As Gizmox.WebGUI.Forms.Panel
    Public Sub New()

        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents labXAxisColumn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents XAxisColumnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labSeries1Column As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Series1ColumnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnQueryDesigner As Gizmox.WebGUI.Forms.Button
    Friend WithEvents labQdId As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QdIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As QueryLink
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents KryptonNavigator1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navDataSource As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navVisual As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Series2ColumnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labSeries2Column As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents navAction As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents txtArgument As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCommand As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As QueryLink
    Friend WithEvents labArgument As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtAutoUpdate As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents labAutoUpdate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labMinute As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Series3ColumnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labSeries3Column As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTemplate As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink6 As QueryLink
    Friend WithEvents QueryLink5 As QueryLink
    Friend WithEvents labExcelTemplate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNameRange As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents labExcelRange As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labDesign As Gizmox.WebGUI.Forms.Button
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
    Friend WithEvents labUseParameters As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ShowHeader As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ShowHeaderLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBorder As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkBorder As Gizmox.WebGUI.Forms.CheckBox
End Class
End Namespace
