Imports Gizmox.WebGUI.Forms
Namespace WF
Partial Public Class WDTUI
    Inherits UIGenPart

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'lnkGoto2
        '
        Me.lnkGoto2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto2.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto2.DescriptionLabel = Me.KryptonLabel6
        Me.lnkGoto2.DescriptionTextBox = Nothing
        Me.lnkGoto2.Filters = Nothing
        Me.lnkGoto2.LinkLabel = Nothing
        Me.lnkGoto2.LinkSourceCode = "00"
        Me.lnkGoto2.LinkTextBox = Me.txtGoTo2
        Me.lnkGoto2.Location = New System.Drawing.Point(653, 197)
        Me.lnkGoto2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto2.Name = "lnkGoto2"
        Me.lnkGoto2.Prompt = ""
        Me.lnkGoto2.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto2.TabIndex = 168
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(256, 199)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel7.TabIndex = 166
        Me.KryptonLabel7.Text = "..."
        '
        'lnkIf2
        '
        Me.lnkIf2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf2.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf2.DescriptionLabel = Me.KryptonLabel7
        Me.lnkIf2.DescriptionTextBox = Nothing
        Me.lnkIf2.Filters = Nothing
        Me.lnkIf2.LinkLabel = Nothing
        Me.lnkIf2.LinkSourceCode = "WDE"
        Me.lnkIf2.LinkTextBox = Me.txtIf2
        Me.lnkIf2.Location = New System.Drawing.Point(227, 197)
        Me.lnkIf2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf2.Name = "lnkIf2"
        Me.lnkIf2.Prompt = ""
        Me.lnkIf2.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf2.TabIndex = 168
        '
        'txtIf3
        '
        Me.txtIf3.AllowDrag = False
        Me.txtIf3.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf3.Location = New System.Drawing.Point(120, 225)
        Me.txtIf3.Name = "txtIf3"
        Me.txtIf3.Size = New System.Drawing.Size(100, 22)
        Me.txtIf3.TabIndex = 14
        '
        'txtGoTo3
        '
        Me.txtGoTo3.AllowDrag = False
        Me.txtGoTo3.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo3.Location = New System.Drawing.Point(546, 225)
        Me.txtGoTo3.Name = "txtGoTo3"
        Me.txtGoTo3.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo3.TabIndex = 15
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(682, 228)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 166
        Me.KryptonLabel9.Text = "..."
        '
        'lnkGoto3
        '
        Me.lnkGoto3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto3.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto3.DescriptionLabel = Me.KryptonLabel9
        Me.lnkGoto3.DescriptionTextBox = Nothing
        Me.lnkGoto3.Filters = Nothing
        Me.lnkGoto3.LinkLabel = Nothing
        Me.lnkGoto3.LinkSourceCode = "00"
        Me.lnkGoto3.LinkTextBox = Me.txtGoTo3
        Me.lnkGoto3.Location = New System.Drawing.Point(653, 225)
        Me.lnkGoto3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto3.Name = "lnkGoto3"
        Me.lnkGoto3.Prompt = ""
        Me.lnkGoto3.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto3.TabIndex = 168
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(256, 227)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel10.TabIndex = 166
        Me.KryptonLabel10.Text = "..."
        '
        'lnkIf3
        '
        Me.lnkIf3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf3.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf3.DescriptionLabel = Me.KryptonLabel10
        Me.lnkIf3.DescriptionTextBox = Nothing
        Me.lnkIf3.Filters = Nothing
        Me.lnkIf3.LinkLabel = Nothing
        Me.lnkIf3.LinkSourceCode = "WDE"
        Me.lnkIf3.LinkTextBox = Me.txtIf3
        Me.lnkIf3.Location = New System.Drawing.Point(227, 225)
        Me.lnkIf3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf3.Name = "lnkIf3"
        Me.lnkIf3.Prompt = ""
        Me.lnkIf3.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf3.TabIndex = 168
        '
        'txtIf4
        '
        Me.txtIf4.AllowDrag = False
        Me.txtIf4.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf4.Location = New System.Drawing.Point(120, 253)
        Me.txtIf4.Name = "txtIf4"
        Me.txtIf4.Size = New System.Drawing.Size(100, 22)
        Me.txtIf4.TabIndex = 16
        '
        'txtGoTo4
        '
        Me.txtGoTo4.AllowDrag = False
        Me.txtGoTo4.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo4.Location = New System.Drawing.Point(546, 253)
        Me.txtGoTo4.Name = "txtGoTo4"
        Me.txtGoTo4.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo4.TabIndex = 17
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(682, 256)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel13.TabIndex = 166
        Me.KryptonLabel13.Text = "..."
        '
        'lnkGoto4
        '
        Me.lnkGoto4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto4.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto4.DescriptionLabel = Me.KryptonLabel13
        Me.lnkGoto4.DescriptionTextBox = Nothing
        Me.lnkGoto4.Filters = Nothing
        Me.lnkGoto4.LinkLabel = Nothing
        Me.lnkGoto4.LinkSourceCode = "00"
        Me.lnkGoto4.LinkTextBox = Me.txtGoTo4
        Me.lnkGoto4.Location = New System.Drawing.Point(653, 253)
        Me.lnkGoto4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto4.Name = "lnkGoto4"
        Me.lnkGoto4.Prompt = ""
        Me.lnkGoto4.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto4.TabIndex = 168
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(256, 255)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel14.TabIndex = 166
        Me.KryptonLabel14.Text = "..."
        '
        'lnkIf4
        '
        Me.lnkIf4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf4.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf4.DescriptionLabel = Me.KryptonLabel14
        Me.lnkIf4.DescriptionTextBox = Nothing
        Me.lnkIf4.Filters = Nothing
        Me.lnkIf4.LinkLabel = Nothing
        Me.lnkIf4.LinkSourceCode = "WDE"
        Me.lnkIf4.LinkTextBox = Me.txtIf4
        Me.lnkIf4.Location = New System.Drawing.Point(227, 253)
        Me.lnkIf4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf4.Name = "lnkIf4"
        Me.lnkIf4.Prompt = ""
        Me.lnkIf4.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf4.TabIndex = 168
        '
        'txtIf5
        '
        Me.txtIf5.AllowDrag = False
        Me.txtIf5.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf5.Location = New System.Drawing.Point(120, 281)
        Me.txtIf5.Name = "txtIf5"
        Me.txtIf5.Size = New System.Drawing.Size(100, 22)
        Me.txtIf5.TabIndex = 18
        '
        'txtGoTo5
        '
        Me.txtGoTo5.AllowDrag = False
        Me.txtGoTo5.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo5.Location = New System.Drawing.Point(546, 281)
        Me.txtGoTo5.Name = "txtGoTo5"
        Me.txtGoTo5.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo5.TabIndex = 19
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(682, 284)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel17.TabIndex = 166
        Me.KryptonLabel17.Text = "..."
        '
        'lnkGoto5
        '
        Me.lnkGoto5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto5.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto5.DescriptionLabel = Me.KryptonLabel17
        Me.lnkGoto5.DescriptionTextBox = Nothing
        Me.lnkGoto5.Filters = Nothing
        Me.lnkGoto5.LinkLabel = Nothing
        Me.lnkGoto5.LinkSourceCode = "00"
        Me.lnkGoto5.LinkTextBox = Me.txtGoTo5
        Me.lnkGoto5.Location = New System.Drawing.Point(653, 281)
        Me.lnkGoto5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto5.Name = "lnkGoto5"
        Me.lnkGoto5.Prompt = ""
        Me.lnkGoto5.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto5.TabIndex = 168
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(256, 283)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel18.TabIndex = 166
        Me.KryptonLabel18.Text = "..."
        '
        'lnkIf5
        '
        Me.lnkIf5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf5.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf5.DescriptionLabel = Me.KryptonLabel18
        Me.lnkIf5.DescriptionTextBox = Nothing
        Me.lnkIf5.Filters = Nothing
        Me.lnkIf5.LinkLabel = Nothing
        Me.lnkIf5.LinkSourceCode = "WDE"
        Me.lnkIf5.LinkTextBox = Me.txtIf5
        Me.lnkIf5.Location = New System.Drawing.Point(227, 281)
        Me.lnkIf5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf5.Name = "lnkIf5"
        Me.lnkIf5.Prompt = ""
        Me.lnkIf5.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf5.TabIndex = 168
        '
        'txtIf6
        '
        Me.txtIf6.AllowDrag = False
        Me.txtIf6.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf6.Location = New System.Drawing.Point(120, 309)
        Me.txtIf6.Name = "txtIf6"
        Me.txtIf6.Size = New System.Drawing.Size(100, 22)
        Me.txtIf6.TabIndex = 20
        '
        'txtGoTo6
        '
        Me.txtGoTo6.AllowDrag = False
        Me.txtGoTo6.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo6.Location = New System.Drawing.Point(546, 309)
        Me.txtGoTo6.Name = "txtGoTo6"
        Me.txtGoTo6.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo6.TabIndex = 21
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(682, 312)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel21.TabIndex = 166
        Me.KryptonLabel21.Text = "..."
        '
        'lnkGoto6
        '
        Me.lnkGoto6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto6.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto6.DescriptionLabel = Me.KryptonLabel21
        Me.lnkGoto6.DescriptionTextBox = Nothing
        Me.lnkGoto6.Filters = Nothing
        Me.lnkGoto6.LinkLabel = Nothing
        Me.lnkGoto6.LinkSourceCode = "00"
        Me.lnkGoto6.LinkTextBox = Me.txtGoTo6
        Me.lnkGoto6.Location = New System.Drawing.Point(653, 309)
        Me.lnkGoto6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto6.Name = "lnkGoto6"
        Me.lnkGoto6.Prompt = ""
        Me.lnkGoto6.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto6.TabIndex = 168
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(256, 311)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel22.TabIndex = 166
        Me.KryptonLabel22.Text = "..."
        '
        'lnkIf6
        '
        Me.lnkIf6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf6.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf6.DescriptionLabel = Me.KryptonLabel22
        Me.lnkIf6.DescriptionTextBox = Nothing
        Me.lnkIf6.Filters = Nothing
        Me.lnkIf6.LinkLabel = Nothing
        Me.lnkIf6.LinkSourceCode = "WDE"
        Me.lnkIf6.LinkTextBox = Me.txtIf6
        Me.lnkIf6.Location = New System.Drawing.Point(227, 309)
        Me.lnkIf6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf6.Name = "lnkIf6"
        Me.lnkIf6.Prompt = ""
        Me.lnkIf6.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf6.TabIndex = 168
        '
        'txtIf7
        '
        Me.txtIf7.AllowDrag = False
        Me.txtIf7.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf7.Location = New System.Drawing.Point(120, 337)
        Me.txtIf7.Name = "txtIf7"
        Me.txtIf7.Size = New System.Drawing.Size(100, 22)
        Me.txtIf7.TabIndex = 22
        '
        'txtGoTo7
        '
        Me.txtGoTo7.AllowDrag = False
        Me.txtGoTo7.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo7.Location = New System.Drawing.Point(546, 337)
        Me.txtGoTo7.Name = "txtGoTo7"
        Me.txtGoTo7.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo7.TabIndex = 23
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(682, 340)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel25.TabIndex = 166
        Me.KryptonLabel25.Text = "..."
        '
        'lnkGoto7
        '
        Me.lnkGoto7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto7.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto7.DescriptionLabel = Me.KryptonLabel25
        Me.lnkGoto7.DescriptionTextBox = Nothing
        Me.lnkGoto7.Filters = Nothing
        Me.lnkGoto7.LinkLabel = Nothing
        Me.lnkGoto7.LinkSourceCode = "00"
        Me.lnkGoto7.LinkTextBox = Me.txtGoTo7
        Me.lnkGoto7.Location = New System.Drawing.Point(653, 337)
        Me.lnkGoto7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto7.Name = "lnkGoto7"
        Me.lnkGoto7.Prompt = ""
        Me.lnkGoto7.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto7.TabIndex = 168
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(256, 339)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel26.TabIndex = 166
        Me.KryptonLabel26.Text = "..."
        '
        'lnkIf7
        '
        Me.lnkIf7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf7.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf7.DescriptionLabel = Me.KryptonLabel26
        Me.lnkIf7.DescriptionTextBox = Nothing
        Me.lnkIf7.Filters = Nothing
        Me.lnkIf7.LinkLabel = Nothing
        Me.lnkIf7.LinkSourceCode = "WDE"
        Me.lnkIf7.LinkTextBox = Me.txtIf7
        Me.lnkIf7.Location = New System.Drawing.Point(227, 337)
        Me.lnkIf7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf7.Name = "lnkIf7"
        Me.lnkIf7.Prompt = ""
        Me.lnkIf7.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf7.TabIndex = 168
        '
        'txtIf8
        '
        Me.txtIf8.AllowDrag = False
        Me.txtIf8.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf8.Location = New System.Drawing.Point(120, 365)
        Me.txtIf8.Name = "txtIf8"
        Me.txtIf8.Size = New System.Drawing.Size(100, 22)
        Me.txtIf8.TabIndex = 24
        '
        'txtGoTo8
        '
        Me.txtGoTo8.AllowDrag = False
        Me.txtGoTo8.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo8.Location = New System.Drawing.Point(546, 365)
        Me.txtGoTo8.Name = "txtGoTo8"
        Me.txtGoTo8.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo8.TabIndex = 25
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(682, 368)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel29.TabIndex = 166
        Me.KryptonLabel29.Text = "..."
        '
        'lnkGoto8
        '
        Me.lnkGoto8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto8.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto8.DescriptionLabel = Me.KryptonLabel29
        Me.lnkGoto8.DescriptionTextBox = Nothing
        Me.lnkGoto8.Filters = Nothing
        Me.lnkGoto8.LinkLabel = Nothing
        Me.lnkGoto8.LinkSourceCode = "00"
        Me.lnkGoto8.LinkTextBox = Me.txtGoTo8
        Me.lnkGoto8.Location = New System.Drawing.Point(653, 365)
        Me.lnkGoto8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto8.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto8.Name = "lnkGoto8"
        Me.lnkGoto8.Prompt = ""
        Me.lnkGoto8.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto8.TabIndex = 168
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.Location = New System.Drawing.Point(256, 367)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel30.TabIndex = 166
        Me.KryptonLabel30.Text = "..."
        '
        'lnkIf8
        '
        Me.lnkIf8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf8.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf8.DescriptionLabel = Me.KryptonLabel30
        Me.lnkIf8.DescriptionTextBox = Nothing
        Me.lnkIf8.Filters = Nothing
        Me.lnkIf8.LinkLabel = Nothing
        Me.lnkIf8.LinkSourceCode = "WDE"
        Me.lnkIf8.LinkTextBox = Me.txtIf8
        Me.lnkIf8.Location = New System.Drawing.Point(227, 365)
        Me.lnkIf8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf8.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf8.Name = "lnkIf8"
        Me.lnkIf8.Prompt = ""
        Me.lnkIf8.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf8.TabIndex = 168
        '
        'txtIf9
        '
        Me.txtIf9.AllowDrag = False
        Me.txtIf9.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "If9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtIf9.Location = New System.Drawing.Point(120, 393)
        Me.txtIf9.Name = "txtIf9"
        Me.txtIf9.Size = New System.Drawing.Size(100, 22)
        Me.txtIf9.TabIndex = 26
        '
        'txtGoTo9
        '
        Me.txtGoTo9.AllowDrag = False
        Me.txtGoTo9.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Goto9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGoTo9.Location = New System.Drawing.Point(546, 393)
        Me.txtGoTo9.Name = "txtGoTo9"
        Me.txtGoTo9.Size = New System.Drawing.Size(100, 22)
        Me.txtGoTo9.TabIndex = 27
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.Location = New System.Drawing.Point(682, 396)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel33.TabIndex = 166
        Me.KryptonLabel33.Text = "..."
        '
        'lnkGoto9
        '
        Me.lnkGoto9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkGoto9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGoto9.BackColor = System.Drawing.Color.Transparent
        Me.lnkGoto9.DescriptionLabel = Me.KryptonLabel33
        Me.lnkGoto9.DescriptionTextBox = Nothing
        Me.lnkGoto9.Filters = Nothing
        Me.lnkGoto9.LinkLabel = Nothing
        Me.lnkGoto9.LinkSourceCode = "00"
        Me.lnkGoto9.LinkTextBox = Me.txtGoTo9
        Me.lnkGoto9.Location = New System.Drawing.Point(653, 393)
        Me.lnkGoto9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGoto9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkGoto9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkGoto9.Name = "lnkGoto9"
        Me.lnkGoto9.Prompt = ""
        Me.lnkGoto9.Size = New System.Drawing.Size(22, 22)
        Me.lnkGoto9.TabIndex = 168
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.Location = New System.Drawing.Point(256, 395)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.Size = New System.Drawing.Size(229, 23)
        Me.KryptonLabel34.TabIndex = 166
        Me.KryptonLabel34.Text = "..."
        '
        'lnkIf9
        '
        Me.lnkIf9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.lnkIf9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkIf9.BackColor = System.Drawing.Color.Transparent
        Me.lnkIf9.DescriptionLabel = Me.KryptonLabel34
        Me.lnkIf9.DescriptionTextBox = Nothing
        Me.lnkIf9.Filters = Nothing
        Me.lnkIf9.LinkLabel = Nothing
        Me.lnkIf9.LinkSourceCode = "WDE"
        Me.lnkIf9.LinkTextBox = Me.txtIf9
        Me.lnkIf9.Location = New System.Drawing.Point(227, 393)
        Me.lnkIf9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkIf9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.lnkIf9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.lnkIf9.Name = "lnkIf9"
        Me.lnkIf9.Prompt = ""
        Me.lnkIf9.Size = New System.Drawing.Size(22, 22)
        Me.lnkIf9.TabIndex = 168
        '
        'MailProfileKryptonTextBox
        '
        Me.MailProfileKryptonTextBox.AllowDrag = False
        Me.MailProfileKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "MailProfile", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MailProfileKryptonTextBox.Location = New System.Drawing.Point(192, 476)
        Me.MailProfileKryptonTextBox.Name = "MailProfileKryptonTextBox"
        Me.MailProfileKryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.MailProfileKryptonTextBox.TabIndex = 31
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(354, 481)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 166
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.Filters = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "MCD"
        Me.QueryLink1.LinkTextBox = Me.MailProfileKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(328, 475)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 168
        '
        'ReleaseConditionLabel5
        '
        Me.ReleaseConditionLabel5.CustomStyle = "stTitle"
        Me.ReleaseConditionLabel5.Location = New System.Drawing.Point(13, 120)
        Me.ReleaseConditionLabel5.Name = "ReleaseConditionLabel5"
        Me.ReleaseConditionLabel5.Size = New System.Drawing.Size(508, 27)
        Me.ReleaseConditionLabel5.TabIndex = 13
        Me.ReleaseConditionLabel5.Text = "Release Condition"
        '
        'ReleaseCondition1KryptonTextBox
        '
        Me.ReleaseCondition1KryptonTextBox.AllowDrag = False
        Me.ReleaseCondition1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseCondition1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseCondition1KryptonTextBox.Location = New System.Drawing.Point(147, 162)
        Me.ReleaseCondition1KryptonTextBox.Name = "ReleaseCondition1KryptonTextBox"
        Me.ReleaseCondition1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseCondition1KryptonTextBox.TabIndex = 16
        '
        'Message1KryptonTextBox
        '
        Me.Message1KryptonTextBox.AllowDrag = False
        Me.Message1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "Message1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Message1KryptonTextBox.Location = New System.Drawing.Point(523, 162)
        Me.Message1KryptonTextBox.Name = "Message1KryptonTextBox"
        Me.Message1KryptonTextBox.Size = New System.Drawing.Size(317, 22)
        Me.Message1KryptonTextBox.TabIndex = 18
        '
        'ReleaseCondition2KryptonTextBox
        '
        Me.ReleaseCondition2KryptonTextBox.AllowDrag = False
        Me.ReleaseCondition2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseCondition2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseCondition2KryptonTextBox.Location = New System.Drawing.Point(147, 189)
        Me.ReleaseCondition2KryptonTextBox.Name = "ReleaseCondition2KryptonTextBox"
        Me.ReleaseCondition2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseCondition2KryptonTextBox.TabIndex = 19
        '
        'ReleaseCondition3KryptonTextBox
        '
        Me.ReleaseCondition3KryptonTextBox.AllowDrag = False
        Me.ReleaseCondition3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseCondition3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseCondition3KryptonTextBox.Location = New System.Drawing.Point(147, 216)
        Me.ReleaseCondition3KryptonTextBox.Name = "ReleaseCondition3KryptonTextBox"
        Me.ReleaseCondition3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseCondition3KryptonTextBox.TabIndex = 21
        '
        'ReleaseCondition4KryptonTextBox
        '
        Me.ReleaseCondition4KryptonTextBox.AllowDrag = False
        Me.ReleaseCondition4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseCondition4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseCondition4KryptonTextBox.Location = New System.Drawing.Point(147, 243)
        Me.ReleaseCondition4KryptonTextBox.Name = "ReleaseCondition4KryptonTextBox"
        Me.ReleaseCondition4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseCondition4KryptonTextBox.TabIndex = 23
        '
        'ReleaseCondition5KryptonTextBox
        '
        Me.ReleaseCondition5KryptonTextBox.AllowDrag = False
        Me.ReleaseCondition5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDTBindingSource, "ReleaseCondition5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReleaseCondition5KryptonTextBox.Location = New System.Drawing.Point(147, 269)
        Me.ReleaseCondition5KryptonTextBox.Name = "ReleaseCondition5KryptonTextBox"
        Me.ReleaseCondition5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReleaseCondition5KryptonTextBox.TabIndex = 25
        '
        'Message2KryptonTextBox
        '
        Me.Message2KryptonTextBox.AllowDrag = False
    End Sub

End Class
End Namespace
