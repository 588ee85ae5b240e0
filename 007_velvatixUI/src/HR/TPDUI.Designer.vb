Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TPDUI
    Inherits UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PresetCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Ts0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.TPDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.PresetCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TPDBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.key.SuspendLayout
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.Ts9Label)
        Me.WP.Controls.Add(Me.Ts9KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts8Label)
        Me.WP.Controls.Add(Me.Ts8KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts7Label)
        Me.WP.Controls.Add(Me.Ts7KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts6Label)
        Me.WP.Controls.Add(Me.Ts6KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts5Label)
        Me.WP.Controls.Add(Me.Ts5KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts4Label)
        Me.WP.Controls.Add(Me.Ts4KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts3Label)
        Me.WP.Controls.Add(Me.Ts3KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts2Label)
        Me.WP.Controls.Add(Me.Ts2KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts1Label)
        Me.WP.Controls.Add(Me.Ts1KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts0Label)
        Me.WP.Controls.Add(Me.Ts0KryptonTextBox)
        Me.WP.Controls.Add(Me.UnitLabel)
        Me.WP.Controls.Add(Me.UnitKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Controls.Add(Me.PresetCodeLabel)
        Me.WP.Size = New System.Drawing.Size(806, 486)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(808, 568)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PresetCodeLabel
        '
        Me.PresetCodeLabel.AutoSize = true
        Me.PresetCodeLabel.Location = New System.Drawing.Point(22, 19)
        Me.PresetCodeLabel.Name = "PresetCodeLabel"
        Me.PresetCodeLabel.Size = New System.Drawing.Size(73, 19)
        Me.PresetCodeLabel.TabIndex = 0
        Me.PresetCodeLabel.Text = "Preset Code:"
        '
        'LineNoLabel
        '
        Me.LineNoLabel.AutoSize = true
        Me.LineNoLabel.Location = New System.Drawing.Point(22, 47)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(51, 19)
        Me.LineNoLabel.TabIndex = 2
        Me.LineNoLabel.Text = "Line No:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = true
        Me.DescriptnLabel.Location = New System.Drawing.Point(22, 87)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = true
        Me.UnitLabel.Location = New System.Drawing.Point(22, 115)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(33, 19)
        Me.UnitLabel.TabIndex = 6
        Me.UnitLabel.Text = "Unit:"
        '
        'Ts0Label
        '
        Me.Ts0Label.AutoSize = true
        Me.Ts0Label.Location = New System.Drawing.Point(22, 161)
        Me.Ts0Label.Name = "Ts0Label"
        Me.Ts0Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts0Label.TabIndex = 8
        Me.Ts0Label.Text = "Ts0:"
        '
        'Ts1Label
        '
        Me.Ts1Label.AutoSize = true
        Me.Ts1Label.Location = New System.Drawing.Point(22, 189)
        Me.Ts1Label.Name = "Ts1Label"
        Me.Ts1Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts1Label.TabIndex = 10
        Me.Ts1Label.Text = "Ts1:"
        '
        'Ts2Label
        '
        Me.Ts2Label.AutoSize = true
        Me.Ts2Label.Location = New System.Drawing.Point(22, 217)
        Me.Ts2Label.Name = "Ts2Label"
        Me.Ts2Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts2Label.TabIndex = 12
        Me.Ts2Label.Text = "Ts2:"
        '
        'Ts3Label
        '
        Me.Ts3Label.AutoSize = true
        Me.Ts3Label.Location = New System.Drawing.Point(22, 245)
        Me.Ts3Label.Name = "Ts3Label"
        Me.Ts3Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts3Label.TabIndex = 14
        Me.Ts3Label.Text = "Ts3:"
        '
        'Ts4Label
        '
        Me.Ts4Label.AutoSize = true
        Me.Ts4Label.Location = New System.Drawing.Point(22, 273)
        Me.Ts4Label.Name = "Ts4Label"
        Me.Ts4Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts4Label.TabIndex = 16
        Me.Ts4Label.Text = "Ts4:"
        '
        'Ts5Label
        '
        Me.Ts5Label.AutoSize = true
        Me.Ts5Label.Location = New System.Drawing.Point(22, 298)
        Me.Ts5Label.Name = "Ts5Label"
        Me.Ts5Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts5Label.TabIndex = 18
        Me.Ts5Label.Text = "Ts5:"
        '
        'Ts6Label
        '
        Me.Ts6Label.AutoSize = true
        Me.Ts6Label.Location = New System.Drawing.Point(22, 326)
        Me.Ts6Label.Name = "Ts6Label"
        Me.Ts6Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts6Label.TabIndex = 20
        Me.Ts6Label.Text = "Ts6:"
        '
        'Ts7Label
        '
        Me.Ts7Label.AutoSize = true
        Me.Ts7Label.Location = New System.Drawing.Point(22, 354)
        Me.Ts7Label.Name = "Ts7Label"
        Me.Ts7Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts7Label.TabIndex = 22
        Me.Ts7Label.Text = "Ts7:"
        '
        'Ts8Label
        '
        Me.Ts8Label.AutoSize = true
        Me.Ts8Label.Location = New System.Drawing.Point(22, 382)
        Me.Ts8Label.Name = "Ts8Label"
        Me.Ts8Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts8Label.TabIndex = 24
        Me.Ts8Label.Text = "Ts8:"
        '
        'Ts9Label
        '
        Me.Ts9Label.AutoSize = true
        Me.Ts9Label.Location = New System.Drawing.Point(22, 410)
        Me.Ts9Label.Name = "Ts9Label"
        Me.Ts9Label.Size = New System.Drawing.Size(29, 19)
        Me.Ts9Label.TabIndex = 26
        Me.Ts9Label.Text = "Ts9:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = true
        Me.KryptonLabel5.Location = New System.Drawing.Point(364, 272)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 178
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = true
        Me.KryptonLabel4.Location = New System.Drawing.Point(364, 244)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 175
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = true
        Me.KryptonLabel3.Location = New System.Drawing.Point(364, 216)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 176
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = true
        Me.KryptonLabel2.Location = New System.Drawing.Point(364, 188)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 177
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = true
        Me.KryptonLabel1.Location = New System.Drawing.Point(364, 160)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 179
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.AutoSize = true
        Me.KryptonLabel10.Location = New System.Drawing.Point(364, 413)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 188
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.AutoSize = true
        Me.KryptonLabel9.Location = New System.Drawing.Point(364, 385)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 185
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.AutoSize = true
        Me.KryptonLabel8.Location = New System.Drawing.Point(364, 353)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 186
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.AutoSize = true
        Me.KryptonLabel7.Location = New System.Drawing.Point(364, 327)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 187
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = true
        Me.KryptonLabel6.Location = New System.Drawing.Point(364, 298)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 189
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(157, 9)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 179
        Me.KryptonLabel11.Text = "..."
        '
        'TPDBindingSource
        '
        Me.TPDBindingSource.DataSource = GetType(Global.velvatix.BO.HR.TPD)
        '
        'PresetCodeKryptonTextBox
        '
        Me.PresetCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "PresetCode", true))
        Me.PresetCodeKryptonTextBox.Location = New System.Drawing.Point(23, 6)
        Me.PresetCodeKryptonTextBox.Name = "PresetCodeKryptonTextBox"
        Me.PresetCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PresetCodeKryptonTextBox.TabIndex = 0
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "LineNo", true))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(23, 34)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Descriptn", true))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(230, 84)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(476, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'UnitKryptonTextBox
        '
        Me.UnitKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Unit", true))
        Me.UnitKryptonTextBox.Location = New System.Drawing.Point(230, 112)
        Me.UnitKryptonTextBox.Name = "UnitKryptonTextBox"
        Me.UnitKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UnitKryptonTextBox.TabIndex = 2
        '
        'Ts0KryptonTextBox
        '
        Me.Ts0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts0", true))
        Me.Ts0KryptonTextBox.Location = New System.Drawing.Point(230, 158)
        Me.Ts0KryptonTextBox.Name = "Ts0KryptonTextBox"
        Me.Ts0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts0KryptonTextBox.TabIndex = 3
        '
        'Ts1KryptonTextBox
        '
        Me.Ts1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts1", true))
        Me.Ts1KryptonTextBox.Location = New System.Drawing.Point(230, 186)
        Me.Ts1KryptonTextBox.Name = "Ts1KryptonTextBox"
        Me.Ts1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts1KryptonTextBox.TabIndex = 4
        '
        'Ts2KryptonTextBox
        '
        Me.Ts2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts2", true))
        Me.Ts2KryptonTextBox.Location = New System.Drawing.Point(230, 214)
        Me.Ts2KryptonTextBox.Name = "Ts2KryptonTextBox"
        Me.Ts2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts2KryptonTextBox.TabIndex = 5
        '
        'Ts3KryptonTextBox
        '
        Me.Ts3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts3", true))
        Me.Ts3KryptonTextBox.Location = New System.Drawing.Point(230, 242)
        Me.Ts3KryptonTextBox.Name = "Ts3KryptonTextBox"
        Me.Ts3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts3KryptonTextBox.TabIndex = 6
        '
        'Ts4KryptonTextBox
        '
        Me.Ts4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts4", true))
        Me.Ts4KryptonTextBox.Location = New System.Drawing.Point(230, 270)
        Me.Ts4KryptonTextBox.Name = "Ts4KryptonTextBox"
        Me.Ts4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts4KryptonTextBox.TabIndex = 7
        '
        'Ts5KryptonTextBox
        '
        Me.Ts5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts5", true))
        Me.Ts5KryptonTextBox.Location = New System.Drawing.Point(230, 298)
        Me.Ts5KryptonTextBox.Name = "Ts5KryptonTextBox"
        Me.Ts5KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts5KryptonTextBox.TabIndex = 8
        '
        'Ts6KryptonTextBox
        '
        Me.Ts6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts6", true))
        Me.Ts6KryptonTextBox.Location = New System.Drawing.Point(230, 326)
        Me.Ts6KryptonTextBox.Name = "Ts6KryptonTextBox"
        Me.Ts6KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts6KryptonTextBox.TabIndex = 9
        '
        'Ts7KryptonTextBox
        '
        Me.Ts7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts7", true))
        Me.Ts7KryptonTextBox.Location = New System.Drawing.Point(230, 354)
        Me.Ts7KryptonTextBox.Name = "Ts7KryptonTextBox"
        Me.Ts7KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts7KryptonTextBox.TabIndex = 10
        '
        'Ts8KryptonTextBox
        '
        Me.Ts8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts8", true))
        Me.Ts8KryptonTextBox.Location = New System.Drawing.Point(230, 382)
        Me.Ts8KryptonTextBox.Name = "Ts8KryptonTextBox"
        Me.Ts8KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts8KryptonTextBox.TabIndex = 11
        '
        'Ts9KryptonTextBox
        '
        Me.Ts9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TPDBindingSource, "Ts9", true))
        Me.Ts9KryptonTextBox.Location = New System.Drawing.Point(230, 410)
        Me.Ts9KryptonTextBox.Name = "Ts9KryptonTextBox"
        Me.Ts9KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Ts9KryptonTextBox.TabIndex = 12
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoKryptonTextBox)
        Me.key.Controls.Add(Me.PresetCodeKryptonTextBox)
        Me.key.Controls.Add(Me.QueryLink7)
        Me.key.Controls.Add(Me.KryptonLabel11)
        Me.key.Location = New System.Drawing.Point(207, 10)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(498, 68)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "TPH"
        Me.QueryLink7.LinkTextBox = Me.PresetCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(130, 6)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 181
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Me.Ts4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.Ts4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(337, 269)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 180
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Me.Ts3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.Ts3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(337, 241)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 182
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Me.Ts2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.Ts2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(337, 213)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 183
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.Ts1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.Ts1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(337, 185)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 184
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.Ts0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.Ts0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(337, 157)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 181
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Me.Ts9Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.Ts9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(337, 410)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 190
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.Ts8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.Ts8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(337, 382)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 192
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.Ts7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.Ts7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(337, 350)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 193
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.Ts6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.Ts6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(337, 324)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 194
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.Ts5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.Ts5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(337, 295)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 191
        '
        'TPDUI
        '
        Me.Size = New System.Drawing.Size(808, 568)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.TPDBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents PresetCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TPDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Ts9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnitKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UnitLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PresetCodeLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
