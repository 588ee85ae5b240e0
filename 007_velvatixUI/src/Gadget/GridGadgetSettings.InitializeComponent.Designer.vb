Namespace Gadget
Partial Class GridGadgetSettings
    Inherits Gizmox.WebGUI.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonNavigator1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.navDataSource = New Gizmox.WebGUI.Forms.TabPage()
        Me.chkL1 = New Gizmox.WebGUI.Forms.CheckBox()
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
        Me.txtNameRange = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtExcelTemplate = New Gizmox.WebGUI.Forms.TextBox()
        Me.labExcelRange = New Gizmox.WebGUI.Forms.Label()
        Me.labExcelTemplate = New Gizmox.WebGUI.Forms.Label()
        Me.QdIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New QueryLink()
        Me.labQdId = New Gizmox.WebGUI.Forms.Label()
        Me.btnQueryDesigner = New Gizmox.WebGUI.Forms.Button()
        Me.navVisual = New Gizmox.WebGUI.Forms.TabPage()
        Me.chkReverseSign = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkHierarchy = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkShowFilter = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkShowNavigator = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkShowGroupHeader = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkShowSelector = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkPopUp = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSelectedChange = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lnkRemove = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.txtDecimalPlace = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.labReverseSign = New Gizmox.WebGUI.Forms.Label()
        Me.lbHierarchy = New Gizmox.WebGUI.Forms.Label()
        Me.labDecimalPlace = New Gizmox.WebGUI.Forms.Label()
        Me.labShowFilter = New Gizmox.WebGUI.Forms.Label()
        Me.labShowNavigator = New Gizmox.WebGUI.Forms.Label()
        Me.lnkAdd = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.labShowGroupHeader = New Gizmox.WebGUI.Forms.Label()
        Me.labShowSelector = New Gizmox.WebGUI.Forms.Label()
        Me.labPopUp = New Gizmox.WebGUI.Forms.Label()
        Me.txtAutoUpdate = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.labSelectedChangeEvent = New Gizmox.WebGUI.Forms.Label()
        Me.labAutoUpdate = New Gizmox.WebGUI.Forms.Label()
        Me.labDescription = New Gizmox.WebGUI.Forms.Label()
        Me.labMinute = New Gizmox.WebGUI.Forms.Label()
        Me.navAction = New Gizmox.WebGUI.Forms.TabPage()
        Me.Arg9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtColumn0 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCmd9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Arg0 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtColumn9 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCmd8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink22 = New QueryLink()
        Me.QueryLink12 = New QueryLink()
        Me.txtArgument = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink21 = New QueryLink()
        Me.txtColumn8 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New QueryLink()
        Me.txtCmd7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink20 = New QueryLink()
        Me.txtColumn7 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New QueryLink()
        Me.txtCmd6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink19 = New QueryLink()
        Me.txtColumn6 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New QueryLink()
        Me.txtCmd5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink18 = New QueryLink()
        Me.txtColumn5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New QueryLink()
        Me.txtCmd4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink17 = New QueryLink()
        Me.txtColumn4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New QueryLink()
        Me.txtCmd3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New QueryLink()
        Me.txtColumn3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New QueryLink()
        Me.txtCmd2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New QueryLink()
        Me.txtColumn2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New QueryLink()
        Me.txtCmd1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink14 = New QueryLink()
        Me.txtColumn1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New QueryLink()
        Me.txtCmd0 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New QueryLink()
        Me.QueryLink2 = New QueryLink()
        Me.txtCommand = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New QueryLink()
        Me.labArgument = New Gizmox.WebGUI.Forms.Label()
        Me.lbColumn = New Gizmox.WebGUI.Forms.Label()
        Me.ActionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.lbBorder = New Gizmox.WebGUI.Forms.Label()
        Me.chkBorder = New Gizmox.WebGUI.Forms.CheckBox()
        Me.KryptonPanel.SuspendLayout()
        Me.KryptonNavigator1.SuspendLayout()
        Me.navDataSource.SuspendLayout()
        Me.navVisual.SuspendLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoScroll = True
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Controls.Add(Me.btnSave)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(877, 492)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.KryptonNavigator1.Controls.Add(Me.navDataSource)
        Me.KryptonNavigator1.Controls.Add(Me.navVisual)
        Me.KryptonNavigator1.Controls.Add(Me.navAction)
        Me.KryptonNavigator1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(877, 452)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'navDataSource
        '
        Me.navDataSource.Controls.Add(Me.chkL1)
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
        Me.navDataSource.Controls.Add(Me.txtNameRange)
        Me.navDataSource.Controls.Add(Me.txtExcelTemplate)
        Me.navDataSource.Controls.Add(Me.labExcelRange)
        Me.navDataSource.Controls.Add(Me.labExcelTemplate)
        Me.navDataSource.Controls.Add(Me.QdIdTextBox)
        Me.navDataSource.Controls.Add(Me.QueryLink1)
        Me.navDataSource.Controls.Add(Me.labQdId)
        Me.navDataSource.Controls.Add(Me.btnQueryDesigner)
        Me.navDataSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navDataSource.Location = New System.Drawing.Point(0, 0)
        Me.navDataSource.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.navDataSource.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navDataSource.Name = "navDataSource"
        Me.navDataSource.Size = New System.Drawing.Size(869, 426)
        Me.navDataSource.TabIndex = 0
        Me.navDataSource.Text = "Data Source"
        '
        'chkL1
        '
        Me.chkL1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkL1.Location = New System.Drawing.Point(32, 321)
        Me.chkL1.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkL1.Name = "chkL1"
        Me.chkL1.Size = New System.Drawing.Size(39, 23)
        Me.chkL1.TabIndex = 53
        Me.chkL1.Text = "L1"
        '
        'chkP10
        '
        Me.chkP10.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP10.Location = New System.Drawing.Point(644, 268)
        Me.chkP10.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP10.Name = "chkP10"
        Me.chkP10.Size = New System.Drawing.Size(48, 23)
        Me.chkP10.TabIndex = 13
        Me.chkP10.Text = "P10"
        '
        'chkP5
        '
        Me.chkP5.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP5.Location = New System.Drawing.Point(304, 268)
        Me.chkP5.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP5.Name = "chkP5"
        Me.chkP5.Size = New System.Drawing.Size(40, 23)
        Me.chkP5.TabIndex = 8
        Me.chkP5.Text = "P5"
        '
        'chkP9
        '
        Me.chkP9.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP9.Location = New System.Drawing.Point(576, 268)
        Me.chkP9.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP9.Name = "chkP9"
        Me.chkP9.Size = New System.Drawing.Size(40, 23)
        Me.chkP9.TabIndex = 12
        Me.chkP9.Text = "P9"
        '
        'chkP4
        '
        Me.chkP4.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP4.Location = New System.Drawing.Point(236, 268)
        Me.chkP4.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP4.Name = "chkP4"
        Me.chkP4.Size = New System.Drawing.Size(40, 23)
        Me.chkP4.TabIndex = 7
        Me.chkP4.Text = "P4"
        '
        'chkP8
        '
        Me.chkP8.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP8.Location = New System.Drawing.Point(508, 268)
        Me.chkP8.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP8.Name = "chkP8"
        Me.chkP8.Size = New System.Drawing.Size(40, 23)
        Me.chkP8.TabIndex = 11
        Me.chkP8.Text = "P8"
        '
        'chkP3
        '
        Me.chkP3.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP3.Location = New System.Drawing.Point(168, 268)
        Me.chkP3.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP3.Name = "chkP3"
        Me.chkP3.Size = New System.Drawing.Size(40, 23)
        Me.chkP3.TabIndex = 6
        Me.chkP3.Text = "P3"
        '
        'chkP7
        '
        Me.chkP7.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP7.Location = New System.Drawing.Point(440, 268)
        Me.chkP7.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP7.Name = "chkP7"
        Me.chkP7.Size = New System.Drawing.Size(40, 23)
        Me.chkP7.TabIndex = 10
        Me.chkP7.Text = "P7"
        '
        'chkP2
        '
        Me.chkP2.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP2.Location = New System.Drawing.Point(100, 268)
        Me.chkP2.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP2.Name = "chkP2"
        Me.chkP2.Size = New System.Drawing.Size(40, 23)
        Me.chkP2.TabIndex = 5
        Me.chkP2.Text = "P2"
        '
        'chkP6
        '
        Me.chkP6.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP6.Location = New System.Drawing.Point(372, 268)
        Me.chkP6.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP6.Name = "chkP6"
        Me.chkP6.Size = New System.Drawing.Size(40, 23)
        Me.chkP6.TabIndex = 9
        Me.chkP6.Text = "P6"
        '
        'chkP1
        '
        Me.chkP1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkP1.Location = New System.Drawing.Point(32, 268)
        Me.chkP1.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkP1.Name = "chkP1"
        Me.chkP1.Size = New System.Drawing.Size(40, 23)
        Me.chkP1.TabIndex = 4
        Me.chkP1.Text = "P1"
        '
        'labUseParameters
        '
        Me.labUseParameters.[CustomStyle] = "stTitle"
        Me.labUseParameters.Location = New System.Drawing.Point(3, 231)
        Me.labUseParameters.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.labUseParameters.Name = "lbUseParameters"
        Me.labUseParameters.Size = New System.Drawing.Size(175, 34)
        Me.labUseParameters.TabIndex = 51
        Me.labUseParameters.Text = "Use Parameters"
        '
        'labDesign
        '
        Me.labDesign.Location = New System.Drawing.Point(488, 111)
        Me.labDesign.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labDesign.Name = "lbDesign"
        Me.labDesign.Size = New System.Drawing.Size(153, 32)
        Me.labDesign.TabIndex = 16
        Me.labDesign.TabStop = False
        Me.labDesign.Text = "Design Template"
        '
        'txtNameRange
        '
        Me.txtNameRange.Location = New System.Drawing.Point(219, 151)
        Me.txtNameRange.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtNameRange.Name = "txtNameRange"
        Me.txtNameRange.Size = New System.Drawing.Size(420, 22)
        Me.txtNameRange.TabIndex = 2
        '
        'txtExcelTemplate
        '
        Me.txtExcelTemplate.Location = New System.Drawing.Point(221, 81)
        Me.txtExcelTemplate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtExcelTemplate.Name = "txtExcelTemplate"
        Me.txtExcelTemplate.Size = New System.Drawing.Size(420, 22)
        Me.txtExcelTemplate.TabIndex = 1
        Me.txtExcelTemplate.Tag = ""
        '
        'labExcelRange
        '
        Me.labExcelRange.Location = New System.Drawing.Point(25, 154)
        Me.labExcelRange.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labExcelRange.Name = "lbExcelRange"
        Me.labExcelRange.Size = New System.Drawing.Size(87, 23)
        Me.labExcelRange.TabIndex = 10
        Me.labExcelRange.Text = "Excel Range"
        '
        'labExcelTemplate
        '
        Me.labExcelTemplate.Location = New System.Drawing.Point(27, 84)
        Me.labExcelTemplate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labExcelTemplate.Name = "lbExcelTemplate"
        Me.labExcelTemplate.Size = New System.Drawing.Size(106, 23)
        Me.labExcelTemplate.TabIndex = 11
        Me.labExcelTemplate.Text = "Excel Template"
        '
        'QdIdTextBox
        '
        Me.QdIdTextBox.Location = New System.Drawing.Point(221, 41)
        Me.QdIdTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QdIdTextBox.Name = "QdIdTextBox"
        Me.QdIdTextBox.Size = New System.Drawing.Size(195, 22)
        Me.QdIdTextBox.TabIndex = 0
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
        Me.QueryLink1.Location = New System.Drawing.Point(425, 47)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink1.TabIndex = 7
        Me.QueryLink1.TabStop = False
        '
        'labQdId
        '
        Me.labQdId.Location = New System.Drawing.Point(27, 39)
        Me.labQdId.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labQdId.Name = "lbQdId"
        Me.labQdId.Size = New System.Drawing.Size(50, 23)
        Me.labQdId.TabIndex = 1
        Me.labQdId.Text = "Query"
        '
        'btnQueryDesigner
        '
        Me.btnQueryDesigner.Location = New System.Drawing.Point(485, 32)
        Me.btnQueryDesigner.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnQueryDesigner.Name = "btnQueryDesigner"
        Me.btnQueryDesigner.Size = New System.Drawing.Size(153, 32)
        Me.btnQueryDesigner.TabIndex = 15
        Me.btnQueryDesigner.TabStop = False
        Me.btnQueryDesigner.Text = "Query Designer"
        '
        'navVisual
        '
        Me.navVisual.Controls.Add(Me.chkBorder)
        Me.navVisual.Controls.Add(Me.lbBorder)
        Me.navVisual.Controls.Add(Me.chkReverseSign)
        Me.navVisual.Controls.Add(Me.chkHierarchy)
        Me.navVisual.Controls.Add(Me.chkShowFilter)
        Me.navVisual.Controls.Add(Me.chkShowNavigator)
        Me.navVisual.Controls.Add(Me.chkShowGroupHeader)
        Me.navVisual.Controls.Add(Me.chkShowSelector)
        Me.navVisual.Controls.Add(Me.chkPopUp)
        Me.navVisual.Controls.Add(Me.chkSelectedChange)
        Me.navVisual.Controls.Add(Me.lnkRemove)
        Me.navVisual.Controls.Add(Me.txtDecimalPlace)
        Me.navVisual.Controls.Add(Me.DescriptionTextBox)
        Me.navVisual.Controls.Add(Me.labReverseSign)
        Me.navVisual.Controls.Add(Me.lbHierarchy)
        Me.navVisual.Controls.Add(Me.labDecimalPlace)
        Me.navVisual.Controls.Add(Me.labShowFilter)
        Me.navVisual.Controls.Add(Me.labShowNavigator)
        Me.navVisual.Controls.Add(Me.lnkAdd)
        Me.navVisual.Controls.Add(Me.labShowGroupHeader)
        Me.navVisual.Controls.Add(Me.labShowSelector)
        Me.navVisual.Controls.Add(Me.labPopUp)
        Me.navVisual.Controls.Add(Me.txtAutoUpdate)
        Me.navVisual.Controls.Add(Me.labSelectedChangeEvent)
        Me.navVisual.Controls.Add(Me.labAutoUpdate)
        Me.navVisual.Controls.Add(Me.labDescription)
        Me.navVisual.Controls.Add(Me.labMinute)
        Me.navVisual.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navVisual.Location = New System.Drawing.Point(0, 0)
        Me.navVisual.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.navVisual.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navVisual.Name = "navVisual"
        Me.navVisual.Size = New System.Drawing.Size(869, 426)
        Me.navVisual.TabIndex = 1
        Me.navVisual.Text = "Visual"
        '
        'chkReverseSign
        '
        Me.chkReverseSign.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkReverseSign.Location = New System.Drawing.Point(572, 263)
        Me.chkReverseSign.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkReverseSign.Name = "chkReverseSign"
        Me.chkReverseSign.Size = New System.Drawing.Size(30, 23)
        Me.chkReverseSign.TabIndex = 7
        Me.chkReverseSign.Text = "_"
        '
        'chkHierarchy
        '
        Me.chkHierarchy.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkHierarchy.Location = New System.Drawing.Point(572, 236)
        Me.chkHierarchy.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkHierarchy.Name = "chkHierarchy"
        Me.chkHierarchy.Size = New System.Drawing.Size(30, 23)
        Me.chkHierarchy.TabIndex = 6
        Me.chkHierarchy.Text = "_"
        '
        'chkShowFilter
        '
        Me.chkShowFilter.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkShowFilter.Location = New System.Drawing.Point(572, 208)
        Me.chkShowFilter.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkShowFilter.Name = "chkShowFilter"
        Me.chkShowFilter.Size = New System.Drawing.Size(30, 23)
        Me.chkShowFilter.TabIndex = 5
        Me.chkShowFilter.Text = "_"
        '
        'chkShowNavigator
        '
        Me.chkShowNavigator.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkShowNavigator.Location = New System.Drawing.Point(572, 180)
        Me.chkShowNavigator.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkShowNavigator.Name = "chkShowNavigator"
        Me.chkShowNavigator.Size = New System.Drawing.Size(30, 23)
        Me.chkShowNavigator.TabIndex = 4
        Me.chkShowNavigator.Text = "_"
        '
        'chkShowGroupHeader
        '
        Me.chkShowGroupHeader.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkShowGroupHeader.Location = New System.Drawing.Point(572, 154)
        Me.chkShowGroupHeader.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkShowGroupHeader.Name = "chkShowGroupHeader"
        Me.chkShowGroupHeader.Size = New System.Drawing.Size(30, 23)
        Me.chkShowGroupHeader.TabIndex = 3
        Me.chkShowGroupHeader.Text = "_"
        '
        'chkShowSelector
        '
        Me.chkShowSelector.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkShowSelector.Location = New System.Drawing.Point(572, 128)
        Me.chkShowSelector.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkShowSelector.Name = "chkShowSelector"
        Me.chkShowSelector.Size = New System.Drawing.Size(30, 23)
        Me.chkShowSelector.TabIndex = 2
        Me.chkShowSelector.Text = "_"
        '
        'chkPopUp
        '
        Me.chkPopUp.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkPopUp.Location = New System.Drawing.Point(572, 344)
        Me.chkPopUp.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkPopUp.Name = "chkPopUp"
        Me.chkPopUp.Size = New System.Drawing.Size(30, 23)
        Me.chkPopUp.TabIndex = 10
        Me.chkPopUp.Text = "_"
        '
        'chkSelectedChange
        '
        Me.chkSelectedChange.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkSelectedChange.Location = New System.Drawing.Point(572, 317)
        Me.chkSelectedChange.Margin = New Gizmox.WebGUI.Forms.Padding(3, 2, 3, 2)
        Me.chkSelectedChange.Name = "chkSelectedChange"
        Me.chkSelectedChange.Size = New System.Drawing.Size(30, 23)
        Me.chkSelectedChange.TabIndex = 9
        Me.chkSelectedChange.Text = "_"
        '
        'lnkRemove
        '
        Me.lnkRemove.ClientMode = False
        Me.lnkRemove.LinkColor = System.Drawing.Color.Blue
        Me.lnkRemove.Location = New System.Drawing.Point(27, 144)
        Me.lnkRemove.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkRemove.Name = "lnkRemove"
        Me.lnkRemove.Size = New System.Drawing.Size(63, 23)
        Me.lnkRemove.TabIndex = 17
        Me.lnkRemove.TabStop = True
        Me.lnkRemove.Text = "Remove"
        '
        'txtDecimalPlace
        '
        Me.txtDecimalPlace.Location = New System.Drawing.Point(493, 289)
        Me.txtDecimalPlace.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtDecimalPlace.MaxLength = 2
        Me.txtDecimalPlace.Name = "txtDecimalPlace"
        Me.txtDecimalPlace.Size = New System.Drawing.Size(109, 22)
        Me.txtDecimalPlace.TabIndex = 8
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(187, 39)
        Me.DescriptionTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(673, 22)
        Me.DescriptionTextBox.TabIndex = 0
        '
        'labReverseSign
        '
        Me.labReverseSign.Location = New System.Drawing.Point(187, 265)
        Me.labReverseSign.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labReverseSign.Name = "lbReverseSign"
        Me.labReverseSign.Size = New System.Drawing.Size(92, 23)
        Me.labReverseSign.TabIndex = 12
        Me.labReverseSign.Text = "Reverse Sign"
        '
        'lbHierarchy
        '
        Me.lbHierarchy.Location = New System.Drawing.Point(187, 237)
        Me.lbHierarchy.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbHierarchy.Name = "lbHierarchy"
        Me.lbHierarchy.Size = New System.Drawing.Size(110, 23)
        Me.lbHierarchy.TabIndex = 12
        Me.lbHierarchy.Text = "Show Hierarchy"
        '
        'labDecimalPlace
        '
        Me.labDecimalPlace.Location = New System.Drawing.Point(187, 294)
        Me.labDecimalPlace.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labDecimalPlace.Name = "lbDecimalPlace"
        Me.labDecimalPlace.Size = New System.Drawing.Size(99, 23)
        Me.labDecimalPlace.TabIndex = 12
        Me.labDecimalPlace.Text = "Decimal Place"
        '
        'labShowFilter
        '
        Me.labShowFilter.Location = New System.Drawing.Point(187, 209)
        Me.labShowFilter.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labShowFilter.Name = "lbShowFilter"
        Me.labShowFilter.Size = New System.Drawing.Size(81, 23)
        Me.labShowFilter.TabIndex = 12
        Me.labShowFilter.Text = "Show Filter"
        '
        'labShowNavigator
        '
        Me.labShowNavigator.Location = New System.Drawing.Point(187, 181)
        Me.labShowNavigator.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labShowNavigator.Name = "lbShowNavigator"
        Me.labShowNavigator.Size = New System.Drawing.Size(113, 23)
        Me.labShowNavigator.TabIndex = 12
        Me.labShowNavigator.Text = "Show Navigator"
        '
        'lnkAdd
        '
        Me.lnkAdd.ClientMode = False
        Me.lnkAdd.LinkColor = System.Drawing.Color.Blue
        Me.lnkAdd.Location = New System.Drawing.Point(27, 117)
        Me.lnkAdd.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkAdd.Name = "lnkAdd"
        Me.lnkAdd.Size = New System.Drawing.Size(37, 23)
        Me.lnkAdd.TabIndex = 16
        Me.lnkAdd.TabStop = True
        Me.lnkAdd.Text = "Add"
        '
        'labShowGroupHeader
        '
        Me.labShowGroupHeader.Location = New System.Drawing.Point(187, 155)
        Me.labShowGroupHeader.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labShowGroupHeader.Name = "lbShowGroupHeader"
        Me.labShowGroupHeader.Size = New System.Drawing.Size(140, 23)
        Me.labShowGroupHeader.TabIndex = 12
        Me.labShowGroupHeader.Text = "Show Group Header"
        '
        'labShowSelector
        '
        Me.labShowSelector.Location = New System.Drawing.Point(187, 129)
        Me.labShowSelector.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labShowSelector.Name = "lbShowSelector"
        Me.labShowSelector.Size = New System.Drawing.Size(101, 23)
        Me.labShowSelector.TabIndex = 12
        Me.labShowSelector.Text = "Show Selector"
        '
        'labPopUp
        '
        Me.labPopUp.Location = New System.Drawing.Point(187, 345)
        Me.labPopUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labPopUp.Name = "lbPopUp"
        Me.labPopUp.Size = New System.Drawing.Size(58, 23)
        Me.labPopUp.TabIndex = 12
        Me.labPopUp.Text = "Pop Up"
        '
        'txtAutoUpdate
        '
        Me.txtAutoUpdate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtAutoUpdate.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtAutoUpdate.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAutoUpdate.CurrentValueChanged = False
        Me.txtAutoUpdate.Location = New System.Drawing.Point(437, 79)
        Me.txtAutoUpdate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtAutoUpdate.Name = "txtAutoUpdate"
        Me.txtAutoUpdate.Size = New System.Drawing.Size(109, 20)
        Me.txtAutoUpdate.TabIndex = 1
        Me.txtAutoUpdate.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Left
        Me.txtAutoUpdate.UpDownAlign = Gizmox.WebGUI.Forms.LeftRightAlignment.Right
        '
        'labSelectedChangeEvent
        '
        Me.labSelectedChangeEvent.Location = New System.Drawing.Point(187, 318)
        Me.labSelectedChangeEvent.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labSelectedChangeEvent.Name = "lbSelectedChangeEvent"
        Me.labSelectedChangeEvent.Size = New System.Drawing.Size(156, 23)
        Me.labSelectedChangeEvent.TabIndex = 12
        Me.labSelectedChangeEvent.Text = "Selected Change Event"
        '
        'labAutoUpdate
        '
        Me.labAutoUpdate.Location = New System.Drawing.Point(187, 82)
        Me.labAutoUpdate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labAutoUpdate.Name = "lbAutoUpdate"
        Me.labAutoUpdate.Size = New System.Drawing.Size(126, 23)
        Me.labAutoUpdate.TabIndex = 12
        Me.labAutoUpdate.Text = "Auto Update after"
        '
        'labDescription
        '
        Me.labDescription.Location = New System.Drawing.Point(185, 12)
        Me.labDescription.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labDescription.Name = "lbDescription"
        Me.labDescription.Size = New System.Drawing.Size(84, 23)
        Me.labDescription.TabIndex = 11
        Me.labDescription.Text = "Description"
        '
        'labMinute
        '
        Me.labMinute.Location = New System.Drawing.Point(652, 81)
        Me.labMinute.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labMinute.Name = "lbMinute"
        Me.labMinute.Size = New System.Drawing.Size(62, 23)
        Me.labMinute.TabIndex = 13
        Me.labMinute.Text = "minutes"
        '
        'navAction
        '
        Me.navAction.Controls.Add(Me.Arg9)
        Me.navAction.Controls.Add(Me.Arg8)
        Me.navAction.Controls.Add(Me.Arg7)
        Me.navAction.Controls.Add(Me.Arg6)
        Me.navAction.Controls.Add(Me.Arg5)
        Me.navAction.Controls.Add(Me.Arg4)
        Me.navAction.Controls.Add(Me.Arg3)
        Me.navAction.Controls.Add(Me.Arg2)
        Me.navAction.Controls.Add(Me.Arg1)
        Me.navAction.Controls.Add(Me.txtColumn0)
        Me.navAction.Controls.Add(Me.txtCmd9)
        Me.navAction.Controls.Add(Me.Arg0)
        Me.navAction.Controls.Add(Me.txtColumn9)
        Me.navAction.Controls.Add(Me.txtCmd8)
        Me.navAction.Controls.Add(Me.QueryLink22)
        Me.navAction.Controls.Add(Me.QueryLink12)
        Me.navAction.Controls.Add(Me.txtArgument)
        Me.navAction.Controls.Add(Me.QueryLink21)
        Me.navAction.Controls.Add(Me.QueryLink11)
        Me.navAction.Controls.Add(Me.txtColumn8)
        Me.navAction.Controls.Add(Me.txtCmd7)
        Me.navAction.Controls.Add(Me.QueryLink20)
        Me.navAction.Controls.Add(Me.QueryLink10)
        Me.navAction.Controls.Add(Me.txtColumn7)
        Me.navAction.Controls.Add(Me.txtCmd6)
        Me.navAction.Controls.Add(Me.QueryLink19)
        Me.navAction.Controls.Add(Me.QueryLink9)
        Me.navAction.Controls.Add(Me.txtColumn6)
        Me.navAction.Controls.Add(Me.txtCmd5)
        Me.navAction.Controls.Add(Me.QueryLink18)
        Me.navAction.Controls.Add(Me.QueryLink8)
        Me.navAction.Controls.Add(Me.txtColumn5)
        Me.navAction.Controls.Add(Me.txtCmd4)
        Me.navAction.Controls.Add(Me.QueryLink17)
        Me.navAction.Controls.Add(Me.QueryLink7)
        Me.navAction.Controls.Add(Me.txtColumn4)
        Me.navAction.Controls.Add(Me.txtCmd3)
        Me.navAction.Controls.Add(Me.QueryLink16)
        Me.navAction.Controls.Add(Me.QueryLink6)
        Me.navAction.Controls.Add(Me.txtColumn3)
        Me.navAction.Controls.Add(Me.txtCmd2)
        Me.navAction.Controls.Add(Me.QueryLink15)
        Me.navAction.Controls.Add(Me.QueryLink5)
        Me.navAction.Controls.Add(Me.txtColumn2)
        Me.navAction.Controls.Add(Me.txtCmd1)
        Me.navAction.Controls.Add(Me.QueryLink14)
        Me.navAction.Controls.Add(Me.QueryLink3)
        Me.navAction.Controls.Add(Me.txtColumn1)
        Me.navAction.Controls.Add(Me.txtCmd0)
        Me.navAction.Controls.Add(Me.QueryLink13)
        Me.navAction.Controls.Add(Me.QueryLink2)
        Me.navAction.Controls.Add(Me.txtCommand)
        Me.navAction.Controls.Add(Me.QueryLink4)
        Me.navAction.Controls.Add(Me.labArgument)
        Me.navAction.Controls.Add(Me.lbColumn)
        Me.navAction.Controls.Add(Me.ActionLabel)
        Me.navAction.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAction.Location = New System.Drawing.Point(0, 0)
        Me.navAction.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.navAction.MinimumSize = New System.Drawing.Size(67, 62)
        Me.navAction.Name = "navAction"
        Me.navAction.Size = New System.Drawing.Size(869, 426)
        Me.navAction.TabIndex = 2
        Me.navAction.Text = "Action"
        '
        'Arg9
        '
        Me.Arg9.Location = New System.Drawing.Point(440, 369)
        Me.Arg9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg9.Name = "Arg9"
        Me.Arg9.Size = New System.Drawing.Size(200, 22)
        Me.Arg9.TabIndex = 31
        '
        'Arg8
        '
        Me.Arg8.Location = New System.Drawing.Point(440, 338)
        Me.Arg8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg8.Name = "Arg8"
        Me.Arg8.Size = New System.Drawing.Size(200, 22)
        Me.Arg8.TabIndex = 28
        '
        'Arg7
        '
        Me.Arg7.Location = New System.Drawing.Point(440, 307)
        Me.Arg7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg7.Name = "Arg7"
        Me.Arg7.Size = New System.Drawing.Size(200, 22)
        Me.Arg7.TabIndex = 25
        '
        'Arg6
        '
        Me.Arg6.Location = New System.Drawing.Point(440, 275)
        Me.Arg6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg6.Name = "Arg6"
        Me.Arg6.Size = New System.Drawing.Size(200, 22)
        Me.Arg6.TabIndex = 22
        '
        'Arg5
        '
        Me.Arg5.Location = New System.Drawing.Point(440, 245)
        Me.Arg5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg5.Name = "Arg5"
        Me.Arg5.Size = New System.Drawing.Size(200, 22)
        Me.Arg5.TabIndex = 19
        '
        'Arg4
        '
        Me.Arg4.Location = New System.Drawing.Point(440, 214)
        Me.Arg4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg4.Name = "Arg4"
        Me.Arg4.Size = New System.Drawing.Size(200, 22)
        Me.Arg4.TabIndex = 16
        '
        'Arg3
        '
        Me.Arg3.Location = New System.Drawing.Point(440, 183)
        Me.Arg3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg3.Name = "Arg3"
        Me.Arg3.Size = New System.Drawing.Size(200, 22)
        Me.Arg3.TabIndex = 13
        '
        'Arg2
        '
        Me.Arg2.Location = New System.Drawing.Point(440, 152)
        Me.Arg2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg2.Name = "Arg2"
        Me.Arg2.Size = New System.Drawing.Size(200, 22)
        Me.Arg2.TabIndex = 10
        '
        'Arg1
        '
        Me.Arg1.Location = New System.Drawing.Point(440, 122)
        Me.Arg1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg1.Name = "Arg1"
        Me.Arg1.Size = New System.Drawing.Size(200, 22)
        Me.Arg1.TabIndex = 7
        '
        'txtColumn0
        '
        Me.txtColumn0.Location = New System.Drawing.Point(153, 89)
        Me.txtColumn0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn0.Name = "txtColumn0"
        Me.txtColumn0.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn0.TabIndex = 3
        '
        'txtCmd9
        '
        Me.txtCmd9.Location = New System.Drawing.Point(48, 368)
        Me.txtCmd9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd9.Name = "txtCmd9"
        Me.txtCmd9.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd9.TabIndex = 29
        '
        'Arg0
        '
        Me.Arg0.Location = New System.Drawing.Point(440, 90)
        Me.Arg0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Arg0.Name = "Arg0"
        Me.Arg0.Size = New System.Drawing.Size(200, 22)
        Me.Arg0.TabIndex = 4
        '
        'txtColumn9
        '
        Me.txtColumn9.Location = New System.Drawing.Point(153, 369)
        Me.txtColumn9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn9.Name = "txtColumn9"
        Me.txtColumn9.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn9.TabIndex = 30
        '
        'txtCmd8
        '
        Me.txtCmd8.Location = New System.Drawing.Point(48, 337)
        Me.txtCmd8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd8.Name = "txtCmd8"
        Me.txtCmd8.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd8.TabIndex = 26
        '
        'QueryLink22
        '
        Me.QueryLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink22.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink22.DescriptionLabel = Nothing
        Me.QueryLink22.DescriptionTextBox = Nothing
        Me.QueryLink22.LinkLabel = Nothing
        Me.QueryLink22.LinkSourceCode = "00"
        Me.QueryLink22.LinkTextBox = Me.txtColumn9
        Me.QueryLink22.Location = New System.Drawing.Point(391, 370)
        Me.QueryLink22.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink22.Name = "QueryLink22"
        Me.QueryLink22.Prompt = ""
        Me.QueryLink22.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink22.TabIndex = 12
        Me.QueryLink22.TabStop = False
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.Arg9
        Me.QueryLink12.Location = New System.Drawing.Point(650, 367)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink12.TabIndex = 12
        Me.QueryLink12.TabStop = False
        '
        'txtArgument
        '
        Me.txtArgument.Location = New System.Drawing.Point(153, 50)
        Me.txtArgument.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtArgument.Name = "txtArgument"
        Me.txtArgument.Size = New System.Drawing.Size(487, 22)
        Me.txtArgument.TabIndex = 1
        '
        'QueryLink21
        '
        Me.QueryLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink21.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink21.DescriptionLabel = Nothing
        Me.QueryLink21.DescriptionTextBox = Nothing
        Me.QueryLink21.LinkLabel = Nothing
        Me.QueryLink21.LinkSourceCode = "00"
        Me.QueryLink21.LinkTextBox = Me.txtColumn8
        Me.QueryLink21.Location = New System.Drawing.Point(391, 339)
        Me.QueryLink21.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink21.Name = "QueryLink21"
        Me.QueryLink21.Prompt = ""
        Me.QueryLink21.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink21.TabIndex = 12
        Me.QueryLink21.TabStop = False
        '
        'txtColumn8
        '
        Me.txtColumn8.Location = New System.Drawing.Point(153, 338)
        Me.txtColumn8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn8.Name = "txtColumn8"
        Me.txtColumn8.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn8.TabIndex = 27
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.Arg8
        Me.QueryLink11.Location = New System.Drawing.Point(650, 336)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink11.TabIndex = 12
        Me.QueryLink11.TabStop = False
        '
        'txtCmd7
        '
        Me.txtCmd7.Location = New System.Drawing.Point(48, 306)
        Me.txtCmd7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd7.Name = "txtCmd7"
        Me.txtCmd7.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd7.TabIndex = 23
        '
        'QueryLink20
        '
        Me.QueryLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink20.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink20.DescriptionLabel = Nothing
        Me.QueryLink20.DescriptionTextBox = Nothing
        Me.QueryLink20.LinkLabel = Nothing
        Me.QueryLink20.LinkSourceCode = "00"
        Me.QueryLink20.LinkTextBox = Me.txtColumn7
        Me.QueryLink20.Location = New System.Drawing.Point(391, 308)
        Me.QueryLink20.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink20.Name = "QueryLink20"
        Me.QueryLink20.Prompt = ""
        Me.QueryLink20.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink20.TabIndex = 12
        Me.QueryLink20.TabStop = False
        '
        'txtColumn7
        '
        Me.txtColumn7.Location = New System.Drawing.Point(153, 306)
        Me.txtColumn7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn7.Name = "txtColumn7"
        Me.txtColumn7.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn7.TabIndex = 24
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.Arg7
        Me.QueryLink10.Location = New System.Drawing.Point(650, 305)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink10.TabIndex = 12
        Me.QueryLink10.TabStop = False
        '
        'txtCmd6
        '
        Me.txtCmd6.Location = New System.Drawing.Point(48, 274)
        Me.txtCmd6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd6.Name = "txtCmd6"
        Me.txtCmd6.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd6.TabIndex = 20
        '
        'QueryLink19
        '
        Me.QueryLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink19.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink19.DescriptionLabel = Nothing
        Me.QueryLink19.DescriptionTextBox = Nothing
        Me.QueryLink19.LinkLabel = Nothing
        Me.QueryLink19.LinkSourceCode = "00"
        Me.QueryLink19.LinkTextBox = Me.txtColumn6
        Me.QueryLink19.Location = New System.Drawing.Point(391, 277)
        Me.QueryLink19.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink19.Name = "QueryLink19"
        Me.QueryLink19.Prompt = ""
        Me.QueryLink19.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink19.TabIndex = 12
        Me.QueryLink19.TabStop = False
        '
        'txtColumn6
        '
        Me.txtColumn6.Location = New System.Drawing.Point(153, 276)
        Me.txtColumn6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn6.Name = "txtColumn6"
        Me.txtColumn6.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn6.TabIndex = 21
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.Arg6
        Me.QueryLink9.Location = New System.Drawing.Point(650, 274)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink9.TabIndex = 12
        Me.QueryLink9.TabStop = False
        '
        'txtCmd5
        '
        Me.txtCmd5.Location = New System.Drawing.Point(48, 244)
        Me.txtCmd5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd5.Name = "txtCmd5"
        Me.txtCmd5.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd5.TabIndex = 17
        '
        'QueryLink18
        '
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Nothing
        Me.QueryLink18.DescriptionTextBox = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "00"
        Me.QueryLink18.LinkTextBox = Me.txtColumn5
        Me.QueryLink18.Location = New System.Drawing.Point(391, 246)
        Me.QueryLink18.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = ""
        Me.QueryLink18.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink18.TabIndex = 12
        Me.QueryLink18.TabStop = False
        '
        'txtColumn5
        '
        Me.txtColumn5.Location = New System.Drawing.Point(153, 245)
        Me.txtColumn5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn5.Name = "txtColumn5"
        Me.txtColumn5.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn5.TabIndex = 18
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "00"
        Me.QueryLink8.LinkTextBox = Me.Arg5
        Me.QueryLink8.Location = New System.Drawing.Point(650, 243)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink8.TabIndex = 12
        Me.QueryLink8.TabStop = False
        '
        'txtCmd4
        '
        Me.txtCmd4.Location = New System.Drawing.Point(48, 213)
        Me.txtCmd4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd4.Name = "txtCmd4"
        Me.txtCmd4.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd4.TabIndex = 14
        '
        'QueryLink17
        '
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Nothing
        Me.QueryLink17.DescriptionTextBox = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "00"
        Me.QueryLink17.LinkTextBox = Me.txtColumn4
        Me.QueryLink17.Location = New System.Drawing.Point(391, 214)
        Me.QueryLink17.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = ""
        Me.QueryLink17.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink17.TabIndex = 12
        Me.QueryLink17.TabStop = False
        '
        'txtColumn4
        '
        Me.txtColumn4.Location = New System.Drawing.Point(153, 214)
        Me.txtColumn4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn4.Name = "txtColumn4"
        Me.txtColumn4.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn4.TabIndex = 15
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.Arg4
        Me.QueryLink7.Location = New System.Drawing.Point(650, 211)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink7.TabIndex = 12
        Me.QueryLink7.TabStop = False
        '
        'txtCmd3
        '
        Me.txtCmd3.Location = New System.Drawing.Point(48, 182)
        Me.txtCmd3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd3.Name = "txtCmd3"
        Me.txtCmd3.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd3.TabIndex = 11
        '
        'QueryLink16
        '
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Nothing
        Me.QueryLink16.DescriptionTextBox = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "00"
        Me.QueryLink16.LinkTextBox = Me.txtColumn3
        Me.QueryLink16.Location = New System.Drawing.Point(391, 184)
        Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = ""
        Me.QueryLink16.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink16.TabIndex = 12
        Me.QueryLink16.TabStop = False
        '
        'txtColumn3
        '
        Me.txtColumn3.Location = New System.Drawing.Point(153, 183)
        Me.txtColumn3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn3.Name = "txtColumn3"
        Me.txtColumn3.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn3.TabIndex = 12
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.Arg3
        Me.QueryLink6.Location = New System.Drawing.Point(650, 181)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink6.TabIndex = 12
        Me.QueryLink6.TabStop = False
        '
        'txtCmd2
        '
        Me.txtCmd2.Location = New System.Drawing.Point(48, 151)
        Me.txtCmd2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd2.Name = "txtCmd2"
        Me.txtCmd2.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd2.TabIndex = 8
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Nothing
        Me.QueryLink15.DescriptionTextBox = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "00"
        Me.QueryLink15.LinkTextBox = Me.txtColumn2
        Me.QueryLink15.Location = New System.Drawing.Point(391, 153)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = ""
        Me.QueryLink15.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink15.TabIndex = 12
        Me.QueryLink15.TabStop = False
        '
        'txtColumn2
        '
        Me.txtColumn2.Location = New System.Drawing.Point(153, 153)
        Me.txtColumn2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn2.Name = "txtColumn2"
        Me.txtColumn2.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn2.TabIndex = 9
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.Arg2
        Me.QueryLink5.Location = New System.Drawing.Point(650, 150)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink5.TabIndex = 12
        Me.QueryLink5.TabStop = False
        '
        'txtCmd1
        '
        Me.txtCmd1.Location = New System.Drawing.Point(48, 121)
        Me.txtCmd1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd1.Name = "txtCmd1"
        Me.txtCmd1.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd1.TabIndex = 5
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "00"
        Me.QueryLink14.LinkTextBox = Me.txtColumn1
        Me.QueryLink14.Location = New System.Drawing.Point(391, 122)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink14.TabIndex = 12
        Me.QueryLink14.TabStop = False
        '
        'txtColumn1
        '
        Me.txtColumn1.Location = New System.Drawing.Point(153, 121)
        Me.txtColumn1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtColumn1.Name = "txtColumn1"
        Me.txtColumn1.Size = New System.Drawing.Size(229, 22)
        Me.txtColumn1.TabIndex = 6
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.Arg1
        Me.QueryLink3.Location = New System.Drawing.Point(650, 119)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink3.TabIndex = 12
        Me.QueryLink3.TabStop = False
        '
        'txtCmd0
        '
        Me.txtCmd0.Location = New System.Drawing.Point(48, 89)
        Me.txtCmd0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCmd0.Name = "txtCmd0"
        Me.txtCmd0.Size = New System.Drawing.Size(97, 22)
        Me.txtCmd0.TabIndex = 2
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "00"
        Me.QueryLink13.LinkTextBox = Me.txtColumn0
        Me.QueryLink13.Location = New System.Drawing.Point(391, 91)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink13.TabIndex = 12
        Me.QueryLink13.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "00"
        Me.QueryLink2.LinkTextBox = Me.Arg0
        Me.QueryLink2.Location = New System.Drawing.Point(650, 88)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink2.TabIndex = 12
        Me.QueryLink2.TabStop = False
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(48, 50)
        Me.txtCommand.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(97, 22)
        Me.txtCommand.TabIndex = 0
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
        Me.QueryLink4.Location = New System.Drawing.Point(650, 49)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(31, 25)
        Me.QueryLink4.TabIndex = 12
        Me.QueryLink4.TabStop = False
        '
        'labArgument
        '
        Me.labArgument.[CustomStyle] = "stTitle"
        Me.labArgument.Location = New System.Drawing.Point(372, 12)
        Me.labArgument.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.labArgument.Name = "lbArgument"
        Me.labArgument.Size = New System.Drawing.Size(119, 34)
        Me.labArgument.TabIndex = 8
        Me.labArgument.Text = "Argument"
        '
        'lbColumn
        '
        Me.lbColumn.[CustomStyle] = "stTitle"
        Me.lbColumn.Location = New System.Drawing.Point(178, 12)
        Me.lbColumn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbColumn.Name = "lbColumn"
        Me.lbColumn.Size = New System.Drawing.Size(94, 34)
        Me.lbColumn.TabIndex = 9
        Me.lbColumn.Text = "Column"
        '
        'ActionLabel
        '
        Me.ActionLabel.[CustomStyle] = "stTitle"
        Me.ActionLabel.Location = New System.Drawing.Point(48, 12)
        Me.ActionLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ActionLabel.Name = "ActionLabel"
        Me.ActionLabel.Size = New System.Drawing.Size(82, 34)
        Me.ActionLabel.TabIndex = 9
        Me.ActionLabel.Text = "Action"
        '
        'btnSave
        '
        Me.btnSave.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(0, 452)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(877, 40)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(187, 373)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(38, 13)
        Me.lbBorder.TabIndex = 42
        Me.lbBorder.Text = "Show Border"
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkBorder.Location = New System.Drawing.Point(572, 369)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(32, 17)
        Me.chkBorder.TabIndex = 2
        Me.chkBorder.Text = "_"
        '
        'GridGadgetSettings
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(877, 492)
        Me.Text = "ListBoxGadgetSettings"
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.navDataSource.ResumeLayout(False)
        Me.navVisual.ResumeLayout(False)
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAction.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
