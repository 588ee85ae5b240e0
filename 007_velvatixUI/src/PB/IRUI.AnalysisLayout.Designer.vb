Namespace PB
Partial Class IRUI
    Inherits UIGenPart


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        '
        'navAnalysis
        '
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(922, 389)
        Me.navAnalysis.TabIndex = 2
        Me.navAnalysis.Text = "Analysis"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(396, 272)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel20.TabIndex = 40
        Me.KryptonLabel20.Text = "..."
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(395, 244)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel19.TabIndex = 40
        Me.KryptonLabel19.Text = "..."
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(395, 216)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel18.TabIndex = 40
        Me.KryptonLabel18.Text = "..."
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(395, 188)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel17.TabIndex = 40
        Me.KryptonLabel17.Text = "..."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(395, 160)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel16.TabIndex = 40
        Me.KryptonLabel16.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(395, 131)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel15.TabIndex = 40
        Me.KryptonLabel15.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(396, 103)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel14.TabIndex = 40
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(395, 75)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel13.TabIndex = 40
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(396, 47)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel12.TabIndex = 40
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(396, 19)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel11.TabIndex = 40
        Me.KryptonLabel11.Text = "..."
        '
        'lbAnalI0
        '
        Me.lbAnalI0.AutoSize = True
        Me.lbAnalI0.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI0.Location = New System.Drawing.Point(24, 19)
        Me.lbAnalI0.Name = "lbAnalI0"
        Me.lbAnalI0.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI0.TabIndex = 22
        Me.lbAnalI0.TabStop = True
        Me.lbAnalI0.Text = "I0"
        '
        'QueryLinkI9
        '
        Me.QueryLinkI9.AutoSize = True
        Me.QueryLinkI9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI9.DescriptionLabel = Me.KryptonLabel20
        Me.QueryLinkI9.DescriptionTextBox = Nothing
        Me.QueryLinkI9.Filters = Nothing
        Me.QueryLinkI9.LinkLabel = Me.lbAnalI9
        Me.QueryLinkI9.LinkSourceCode = "I9"
        Me.QueryLinkI9.LinkTextBox = Me.AnalI9TextBox
        Me.QueryLinkI9.Location = New System.Drawing.Point(360, 269)
        Me.QueryLinkI9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI9.Name = "QueryLinkI9"
        Me.QueryLinkI9.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI9.TabIndex = 32
        Me.QueryLinkI9.TabStop = False
        '
        'lbAnalI9
        '
        Me.lbAnalI9.AutoSize = True
        Me.lbAnalI9.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI9.Location = New System.Drawing.Point(24, 275)
        Me.lbAnalI9.Name = "lbAnalI9"
        Me.lbAnalI9.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI9.TabIndex = 22
        Me.lbAnalI9.TabStop = True
        Me.lbAnalI9.Text = "I9"
        '
        'AnalI9TextBox
        '
        Me.AnalI9TextBox.AllowDrag = False
        Me.AnalI9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI9TextBox.Location = New System.Drawing.Point(254, 269)
        Me.AnalI9TextBox.Name = "AnalI9TextBox"
        Me.AnalI9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI9TextBox.TabIndex = 9
        '
        'AnalI0TextBox
        '
        Me.AnalI0TextBox.AllowDrag = False
        Me.AnalI0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI0TextBox.Location = New System.Drawing.Point(254, 16)
        Me.AnalI0TextBox.Name = "AnalI0TextBox"
        Me.AnalI0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI0TextBox.TabIndex = 0
        '
        'QueryLinkI4
        '
        Me.QueryLinkI4.AutoSize = True
        Me.QueryLinkI4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI4.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLinkI4.DescriptionTextBox = Nothing
        Me.QueryLinkI4.Filters = Nothing
        Me.QueryLinkI4.LinkLabel = Me.lbAnalI4
        Me.QueryLinkI4.LinkSourceCode = "I4"
        Me.QueryLinkI4.LinkTextBox = Me.AnalI4TextBox
        Me.QueryLinkI4.Location = New System.Drawing.Point(360, 128)
        Me.QueryLinkI4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI4.Name = "QueryLinkI4"
        Me.QueryLinkI4.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI4.TabIndex = 32
        Me.QueryLinkI4.TabStop = False
        '
        'lbAnalI4
        '
        Me.lbAnalI4.AutoSize = True
        Me.lbAnalI4.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI4.Location = New System.Drawing.Point(24, 134)
        Me.lbAnalI4.Name = "lbAnalI4"
        Me.lbAnalI4.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI4.TabIndex = 22
        Me.lbAnalI4.TabStop = True
        Me.lbAnalI4.Text = "I4"
        '
        'AnalI4TextBox
        '
        Me.AnalI4TextBox.AllowDrag = False
        Me.AnalI4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI4TextBox.Location = New System.Drawing.Point(254, 128)
        Me.AnalI4TextBox.Name = "AnalI4TextBox"
        Me.AnalI4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI4TextBox.TabIndex = 4
        '
        'AnalI1TextBox
        '
        Me.AnalI1TextBox.AllowDrag = False
        Me.AnalI1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI1TextBox.Location = New System.Drawing.Point(254, 44)
        Me.AnalI1TextBox.Name = "AnalI1TextBox"
        Me.AnalI1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI1TextBox.TabIndex = 1
        '
        'QueryLinkI8
        '
        Me.QueryLinkI8.AutoSize = True
        Me.QueryLinkI8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI8.DescriptionLabel = Me.KryptonLabel19
        Me.QueryLinkI8.DescriptionTextBox = Nothing
        Me.QueryLinkI8.Filters = Nothing
        Me.QueryLinkI8.LinkLabel = Me.lbAnalI8
        Me.QueryLinkI8.LinkSourceCode = "I8"
        Me.QueryLinkI8.LinkTextBox = Me.AnalI8TextBox
        Me.QueryLinkI8.Location = New System.Drawing.Point(360, 241)
        Me.QueryLinkI8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI8.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI8.Name = "QueryLinkI8"
        Me.QueryLinkI8.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI8.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI8.TabIndex = 33
        Me.QueryLinkI8.TabStop = False
        '
        'lbAnalI8
        '
        Me.lbAnalI8.AutoSize = True
        Me.lbAnalI8.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI8.Location = New System.Drawing.Point(24, 247)
        Me.lbAnalI8.Name = "lbAnalI8"
        Me.lbAnalI8.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI8.TabIndex = 22
        Me.lbAnalI8.TabStop = True
        Me.lbAnalI8.Text = "I8"
        '
        'AnalI8TextBox
        '
        Me.AnalI8TextBox.AllowDrag = False
        Me.AnalI8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI8TextBox.Location = New System.Drawing.Point(254, 241)
        Me.AnalI8TextBox.Name = "AnalI8TextBox"
        Me.AnalI8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI8TextBox.TabIndex = 8
        '
        'AnalI2TextBox
        '
        Me.AnalI2TextBox.AllowDrag = False
        Me.AnalI2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI2TextBox.Location = New System.Drawing.Point(254, 72)
        Me.AnalI2TextBox.Name = "AnalI2TextBox"
        Me.AnalI2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI2TextBox.TabIndex = 2
        '
        'QueryLinkI3
        '
        Me.QueryLinkI3.AutoSize = True
        Me.QueryLinkI3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI3.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLinkI3.DescriptionTextBox = Nothing
        Me.QueryLinkI3.Filters = Nothing
        Me.QueryLinkI3.LinkLabel = Me.lbAnalI3
        Me.QueryLinkI3.LinkSourceCode = "I3"
        Me.QueryLinkI3.LinkTextBox = Me.AnalI3TextBox
        Me.QueryLinkI3.Location = New System.Drawing.Point(360, 100)
        Me.QueryLinkI3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI3.Name = "QueryLinkI3"
        Me.QueryLinkI3.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI3.TabIndex = 33
        Me.QueryLinkI3.TabStop = False
        '
        'lbAnalI3
        '
        Me.lbAnalI3.AutoSize = True
        Me.lbAnalI3.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI3.Location = New System.Drawing.Point(24, 106)
        Me.lbAnalI3.Name = "lbAnalI3"
        Me.lbAnalI3.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI3.TabIndex = 22
        Me.lbAnalI3.TabStop = True
        Me.lbAnalI3.Text = "I3"
        '
        'AnalI3TextBox
        '
        Me.AnalI3TextBox.AllowDrag = False
        Me.AnalI3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI3TextBox.Location = New System.Drawing.Point(254, 100)
        Me.AnalI3TextBox.Name = "AnalI3TextBox"
        Me.AnalI3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI3TextBox.TabIndex = 3
        '
        'QueryLinkI7
        '
        Me.QueryLinkI7.AutoSize = True
        Me.QueryLinkI7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI7.DescriptionLabel = Me.KryptonLabel18
        Me.QueryLinkI7.DescriptionTextBox = Nothing
        Me.QueryLinkI7.Filters = Nothing
        Me.QueryLinkI7.LinkLabel = Me.lbAnalI7
        Me.QueryLinkI7.LinkSourceCode = "I7"
        Me.QueryLinkI7.LinkTextBox = Me.AnalI7TextBox
        Me.QueryLinkI7.Location = New System.Drawing.Point(360, 213)
        Me.QueryLinkI7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI7.Name = "QueryLinkI7"
        Me.QueryLinkI7.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI7.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI7.TabIndex = 31
        Me.QueryLinkI7.TabStop = False
        '
        'lbAnalI7
        '
        Me.lbAnalI7.AutoSize = True
        Me.lbAnalI7.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI7.Location = New System.Drawing.Point(24, 219)
        Me.lbAnalI7.Name = "lbAnalI7"
        Me.lbAnalI7.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI7.TabIndex = 22
        Me.lbAnalI7.TabStop = True
        Me.lbAnalI7.Text = "I7"
        '
        'AnalI7TextBox
        '
        Me.AnalI7TextBox.AllowDrag = False
        Me.AnalI7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI7TextBox.Location = New System.Drawing.Point(254, 213)
        Me.AnalI7TextBox.Name = "AnalI7TextBox"
        Me.AnalI7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI7TextBox.TabIndex = 7
        '
        'QueryLinkI2
        '
        Me.QueryLinkI2.AutoSize = True
        Me.QueryLinkI2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI2.DescriptionLabel = Me.KryptonLabel13
        Me.QueryLinkI2.DescriptionTextBox = Nothing
        Me.QueryLinkI2.Filters = Nothing
        Me.QueryLinkI2.LinkLabel = Me.lbAnalI2
        Me.QueryLinkI2.LinkSourceCode = "I2"
        Me.QueryLinkI2.LinkTextBox = Me.AnalI2TextBox
        Me.QueryLinkI2.Location = New System.Drawing.Point(360, 72)
        Me.QueryLinkI2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI2.Name = "QueryLinkI2"
        Me.QueryLinkI2.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI2.TabIndex = 31
        Me.QueryLinkI2.TabStop = False
        '
        'lbAnalI2
        '
        Me.lbAnalI2.AutoSize = True
        Me.lbAnalI2.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI2.Location = New System.Drawing.Point(24, 78)
        Me.lbAnalI2.Name = "lbAnalI2"
        Me.lbAnalI2.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI2.TabIndex = 22
        Me.lbAnalI2.TabStop = True
        Me.lbAnalI2.Text = "I2"
        '
        'AnalI5TextBox
        '
        Me.AnalI5TextBox.AllowDrag = False
        Me.AnalI5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI5TextBox.Location = New System.Drawing.Point(254, 157)
        Me.AnalI5TextBox.Name = "AnalI5TextBox"
        Me.AnalI5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI5TextBox.TabIndex = 5
        '
        'QueryLinkI6
        '
        Me.QueryLinkI6.AutoSize = True
        Me.QueryLinkI6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI6.DescriptionLabel = Me.KryptonLabel17
        Me.QueryLinkI6.DescriptionTextBox = Nothing
        Me.QueryLinkI6.Filters = Nothing
        Me.QueryLinkI6.LinkLabel = Me.lbAnalI6
        Me.QueryLinkI6.LinkSourceCode = "I6"
        Me.QueryLinkI6.LinkTextBox = Me.AnalI6TextBox
        Me.QueryLinkI6.Location = New System.Drawing.Point(360, 184)
        Me.QueryLinkI6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI6.Name = "QueryLinkI6"
        Me.QueryLinkI6.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI6.TabIndex = 29
        Me.QueryLinkI6.TabStop = False
        '
        'lbAnalI6
        '
        Me.lbAnalI6.AutoSize = True
        Me.lbAnalI6.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI6.Location = New System.Drawing.Point(24, 191)
        Me.lbAnalI6.Name = "lbAnalI6"
        Me.lbAnalI6.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI6.TabIndex = 22
        Me.lbAnalI6.TabStop = True
        Me.lbAnalI6.Text = "I6"
        '
        'AnalI6TextBox
        '
        Me.AnalI6TextBox.AllowDrag = False
        Me.AnalI6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "AnalI6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalI6TextBox.Location = New System.Drawing.Point(254, 185)
        Me.AnalI6TextBox.Name = "AnalI6TextBox"
        Me.AnalI6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalI6TextBox.TabIndex = 6
        '
        'QueryLinkI1
        '
        Me.QueryLinkI1.AutoSize = True
        Me.QueryLinkI1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI1.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLinkI1.DescriptionTextBox = Nothing
        Me.QueryLinkI1.Filters = Nothing
        Me.QueryLinkI1.LinkLabel = Me.lbAnalI1
        Me.QueryLinkI1.LinkSourceCode = "I1"
        Me.QueryLinkI1.LinkTextBox = Me.AnalI1TextBox
        Me.QueryLinkI1.Location = New System.Drawing.Point(360, 44)
        Me.QueryLinkI1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI1.Name = "QueryLinkI1"
        Me.QueryLinkI1.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI1.TabIndex = 29
        Me.QueryLinkI1.TabStop = False
        '
        'lbAnalI1
        '
        Me.lbAnalI1.AutoSize = True
        Me.lbAnalI1.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI1.Location = New System.Drawing.Point(24, 50)
        Me.lbAnalI1.Name = "lbAnalI1"
        Me.lbAnalI1.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI1.TabIndex = 22
        Me.lbAnalI1.TabStop = True
        Me.lbAnalI1.Text = "I1"
        '
        'QueryLinkI5
        '
        Me.QueryLinkI5.AutoSize = True
        Me.QueryLinkI5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI5.DescriptionLabel = Me.KryptonLabel16
        Me.QueryLinkI5.DescriptionTextBox = Nothing
        Me.QueryLinkI5.Filters = Nothing
        Me.QueryLinkI5.LinkLabel = Me.lbAnalI5
        Me.QueryLinkI5.LinkSourceCode = "I5"
        Me.QueryLinkI5.LinkTextBox = Me.AnalI5TextBox
        Me.QueryLinkI5.Location = New System.Drawing.Point(360, 157)
        Me.QueryLinkI5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI5.Name = "QueryLinkI5"
        Me.QueryLinkI5.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI5.TabIndex = 30
        Me.QueryLinkI5.TabStop = False
        '
        'lbAnalI5
        '
        Me.lbAnalI5.AutoSize = True
        Me.lbAnalI5.LinkColor = System.Drawing.Color.Blue
        Me.lbAnalI5.Location = New System.Drawing.Point(24, 160)
        Me.lbAnalI5.Name = "lbAnalI5"
        Me.lbAnalI5.Size = New System.Drawing.Size(23, 23)
        Me.lbAnalI5.TabIndex = 22
        Me.lbAnalI5.TabStop = True
        Me.lbAnalI5.Text = "I5"
        '
        'QueryLinkI0
        '
        Me.QueryLinkI0.AutoSize = True
        Me.QueryLinkI0.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkI0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkI0.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkI0.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLinkI0.DescriptionTextBox = Nothing
        Me.QueryLinkI0.Filters = Nothing
        Me.QueryLinkI0.LinkLabel = Me.lbAnalI0
        Me.QueryLinkI0.LinkSourceCode = "I0"
        Me.QueryLinkI0.LinkTextBox = Me.AnalI0TextBox
        Me.QueryLinkI0.Location = New System.Drawing.Point(360, 16)
        Me.QueryLinkI0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkI0.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkI0.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkI0.Name = "QueryLinkI0"
        Me.QueryLinkI0.Prompt = "Select I - Analysys Code "
        Me.QueryLinkI0.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkI0.TabIndex = 30
        Me.QueryLinkI0.TabStop = False
        '
        'navGLIACCOUNTS
        '
        Me.navGLIACCOUNTS.AutoScroll = True
        Me.navGLIACCOUNTS.Controls.Add(Me.SalesAcc)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc0)
        Me.navGLIACCOUNTS.Controls.Add(Me.SalesAccTextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc5)
        Me.navGLIACCOUNTS.Controls.Add(Me.PurchAccTextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel10)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel6)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel9)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel8)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel3)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel5)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel7)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel2)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel4)
        Me.navGLIACCOUNTS.Controls.Add(Me.KryptonLabel1)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc9)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount1TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc4)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount2TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc8)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount3TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc3)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount4TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc7)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount5TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc2)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount6TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc6)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount7TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.QueryLinkAcc1)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount8TextBox)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount8)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount4)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount3)
        Me.navGLIACCOUNTS.Controls.Add(Me.PurchAcc)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount7)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount5)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount2)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount1)
        Me.navGLIACCOUNTS.Controls.Add(Me.GliAccount6)
        Me.navGLIACCOUNTS.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.navGLIACCOUNTS.Location = New System.Drawing.Point(0, 0)
        Me.navGLIACCOUNTS.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGLIACCOUNTS.Name = "navGLIACCOUNTS"
        Me.navGLIACCOUNTS.Size = New System.Drawing.Size(922, 389)
        Me.navGLIACCOUNTS.TabIndex = 3
        Me.navGLIACCOUNTS.Text = "GLIACCOUNTS"
        '
        'SalesAcc
        '
        Me.SalesAcc.AutoSize = True
        Me.SalesAcc.LinkColor = System.Drawing.Color.Blue
        Me.SalesAcc.Location = New System.Drawing.Point(22, 30)
        Me.SalesAcc.Name = "SalesAcc"
        Me.SalesAcc.Size = New System.Drawing.Size(116, 23)
        Me.SalesAcc.TabIndex = 24
        Me.SalesAcc.TabStop = True
        Me.SalesAcc.Text = "Sales Account"
        '
        'QueryLinkAcc0
        '
        Me.QueryLinkAcc0.AutoSize = True
        Me.QueryLinkAcc0.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkAcc0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc0.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc0.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLinkAcc0.DescriptionTextBox = Nothing
        Me.QueryLinkAcc0.Filters = Nothing
        Me.QueryLinkAcc0.LinkLabel = Me.GliAccount8
        Me.QueryLinkAcc0.LinkSourceCode = "CA"
        Me.QueryLinkAcc0.LinkTextBox = Me.GliAccount8TextBox
        Me.QueryLinkAcc0.Location = New System.Drawing.Point(392, 279)
        Me.QueryLinkAcc0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc0.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc0.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLinkAcc0.Name = "QueryLinkAcc0"
        Me.QueryLinkAcc0.Prompt = "Select Sales Account Code "
        Me.QueryLinkAcc0.Size = New System.Drawing.Size(22, 22)
        Me.QueryLinkAcc0.TabIndex = 28
        Me.QueryLinkAcc0.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(437, 283)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(21, 23)
        Me.KryptonLabel10.TabIndex = 13
        Me.KryptonLabel10.Text = "..."
        '
        'GliAccount8
        '
        Me.GliAccount8.AutoSize = True
        Me.GliAccount8.LinkColor = System.Drawing.Color.Blue
        Me.GliAccount8.Location = New System.Drawing.Point(22, 286)
        Me.GliAccount8.Name = "GliAccount8"
        Me.GliAccount8.Size = New System.Drawing.Size(91, 23)
        Me.GliAccount8.TabIndex = 26
        Me.GliAccount8.TabStop = True
        Me.GliAccount8.Text = "Account 8"
        '
        'GliAccount8TextBox
        '
        Me.GliAccount8TextBox.AllowDrag = False
        Me.GliAccount8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "GliAccount8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GliAccount8TextBox.Location = New System.Drawing.Point(290, 280)
        Me.GliAccount8TextBox.Name = "GliAccount8TextBox"
        Me.GliAccount8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.GliAccount8TextBox.TabIndex = 9
        '
        'SalesAccTextBox
        '
        Me.SalesAccTextBox.AllowDrag = False
        Me.SalesAccTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.IRBindingSource, "SalesAcc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SalesAccTextBox.Location = New System.Drawing.Point(290, 27)
        Me.SalesAccTextBox.Name = "SalesAccTextBox"
        Me.SalesAccTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SalesAccTextBox.TabIndex = 0
        '
        'QueryLinkAcc5
        '
        Me.QueryLinkAcc5.AutoSize = True
        Me.QueryLinkAcc5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLinkAcc5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLinkAcc5.DescriptionTextBox = Nothing
        Me.QueryLinkAcc5.Filters = Nothing
        Me.QueryLinkAcc5.LinkLabel = Me.GliAccount3
        Me.QueryLinkAcc5.LinkSourceCode = "CA"
        Me.QueryLinkAcc5.LinkTextBox = Me.GliAccount3TextBox
        Me.QueryLinkAcc5.Location = New System.Drawing.Point(392, 140)
        Me.QueryLinkAcc5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc5.MaximumSize = New System.Drawing.Size(22, 22)
    End Sub
End Class
End Namespace
