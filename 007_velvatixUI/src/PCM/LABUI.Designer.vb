Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LABUI
    Inherits UIGenPart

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
        Me.components = New System.ComponentModel.Container()
        Me.Level0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Level9Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.lbBudget = New Gizmox.WebGUI.Forms.Label()
        Me.labCommitment = New Gizmox.WebGUI.Forms.Label()
        Me.Level0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LabelsBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Level1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Level9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmmValue1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmmValue2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmmValue3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmmValue4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmmValue5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LabelsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CmmValue5KryptonTextBox)
        Me.WP.Controls.Add(Me.CmmValue4KryptonTextBox)
        Me.WP.Controls.Add(Me.CmmValue3KryptonTextBox)
        Me.WP.Controls.Add(Me.CmmValue2KryptonTextBox)
        Me.WP.Controls.Add(Me.CmmValue1KryptonTextBox)
        Me.WP.Controls.Add(Me.Value5Label)
        Me.WP.Controls.Add(Me.Value5KryptonTextBox)
        Me.WP.Controls.Add(Me.Value4Label)
        Me.WP.Controls.Add(Me.Value4KryptonTextBox)
        Me.WP.Controls.Add(Me.Value3Label)
        Me.WP.Controls.Add(Me.Value3KryptonTextBox)
        Me.WP.Controls.Add(Me.Value2Label)
        Me.WP.Controls.Add(Me.Value2KryptonTextBox)
        Me.WP.Controls.Add(Me.labCommitment)
        Me.WP.Controls.Add(Me.lbBudget)
        Me.WP.Controls.Add(Me.Value1Label)
        Me.WP.Controls.Add(Me.Value1KryptonTextBox)
        Me.WP.Controls.Add(Me.Level9Label)
        Me.WP.Controls.Add(Me.Level9KryptonTextBox)
        Me.WP.Controls.Add(Me.Level8Label)
        Me.WP.Controls.Add(Me.Level8KryptonTextBox)
        Me.WP.Controls.Add(Me.Level7Label)
        Me.WP.Controls.Add(Me.Level7KryptonTextBox)
        Me.WP.Controls.Add(Me.Level6Label)
        Me.WP.Controls.Add(Me.Level6KryptonTextBox)
        Me.WP.Controls.Add(Me.Level5Label)
        Me.WP.Controls.Add(Me.Level5KryptonTextBox)
        Me.WP.Controls.Add(Me.Level4Label)
        Me.WP.Controls.Add(Me.Level4KryptonTextBox)
        Me.WP.Controls.Add(Me.Level3Label)
        Me.WP.Controls.Add(Me.Level3KryptonTextBox)
        Me.WP.Controls.Add(Me.Level2Label)
        Me.WP.Controls.Add(Me.Level2KryptonTextBox)
        Me.WP.Controls.Add(Me.Level1Label)
        Me.WP.Controls.Add(Me.Level1KryptonTextBox)
        Me.WP.Controls.Add(Me.Level0Label)
        Me.WP.Controls.Add(Me.Level0KryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(974, 516)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(976, 603)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'Level0Label
        '
        Me.Level0Label.AutoSize = True
        Me.Level0Label.Location = New System.Drawing.Point(34, 26)
        Me.Level0Label.Name = "Level0Label"
        Me.Level0Label.Size = New System.Drawing.Size(44, 19)
        Me.Level0Label.TabIndex = 0
        Me.Level0Label.Text = "Level0:"
        '
        'Level1Label
        '
        Me.Level1Label.AutoSize = True
        Me.Level1Label.Location = New System.Drawing.Point(34, 54)
        Me.Level1Label.Name = "Level1Label"
        Me.Level1Label.Size = New System.Drawing.Size(44, 19)
        Me.Level1Label.TabIndex = 2
        Me.Level1Label.Text = "Level1:"
        '
        'Level2Label
        '
        Me.Level2Label.AutoSize = True
        Me.Level2Label.Location = New System.Drawing.Point(34, 82)
        Me.Level2Label.Name = "Level2Label"
        Me.Level2Label.Size = New System.Drawing.Size(44, 19)
        Me.Level2Label.TabIndex = 4
        Me.Level2Label.Text = "Level2:"
        '
        'Level3Label
        '
        Me.Level3Label.AutoSize = True
        Me.Level3Label.Location = New System.Drawing.Point(34, 110)
        Me.Level3Label.Name = "Level3Label"
        Me.Level3Label.Size = New System.Drawing.Size(44, 19)
        Me.Level3Label.TabIndex = 6
        Me.Level3Label.Text = "Level3:"
        '
        'Level4Label
        '
        Me.Level4Label.AutoSize = True
        Me.Level4Label.Location = New System.Drawing.Point(34, 138)
        Me.Level4Label.Name = "Level4Label"
        Me.Level4Label.Size = New System.Drawing.Size(44, 19)
        Me.Level4Label.TabIndex = 8
        Me.Level4Label.Text = "Level4:"
        '
        'Level5Label
        '
        Me.Level5Label.AutoSize = True
        Me.Level5Label.Location = New System.Drawing.Point(34, 166)
        Me.Level5Label.Name = "Level5Label"
        Me.Level5Label.Size = New System.Drawing.Size(44, 19)
        Me.Level5Label.TabIndex = 10
        Me.Level5Label.Text = "Level5:"
        '
        'Level6Label
        '
        Me.Level6Label.AutoSize = True
        Me.Level6Label.Location = New System.Drawing.Point(34, 194)
        Me.Level6Label.Name = "Level6Label"
        Me.Level6Label.Size = New System.Drawing.Size(44, 19)
        Me.Level6Label.TabIndex = 12
        Me.Level6Label.Text = "Level6:"
        '
        'Level7Label
        '
        Me.Level7Label.AutoSize = True
        Me.Level7Label.Location = New System.Drawing.Point(34, 222)
        Me.Level7Label.Name = "Level7Label"
        Me.Level7Label.Size = New System.Drawing.Size(44, 19)
        Me.Level7Label.TabIndex = 14
        Me.Level7Label.Text = "Level7:"
        '
        'Level8Label
        '
        Me.Level8Label.AutoSize = True
        Me.Level8Label.Location = New System.Drawing.Point(34, 250)
        Me.Level8Label.Name = "Level8Label"
        Me.Level8Label.Size = New System.Drawing.Size(44, 19)
        Me.Level8Label.TabIndex = 16
        Me.Level8Label.Text = "Level8:"
        '
        'Level9Label
        '
        Me.Level9Label.AutoSize = True
        Me.Level9Label.Location = New System.Drawing.Point(34, 281)
        Me.Level9Label.Name = "Level9Label"
        Me.Level9Label.Size = New System.Drawing.Size(44, 19)
        Me.Level9Label.TabIndex = 18
        Me.Level9Label.Text = "Level9:"
        '
        'Value1Label
        '
        Me.Value1Label.AutoSize = True
        Me.Value1Label.Location = New System.Drawing.Point(34, 331)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(47, 19)
        Me.Value1Label.TabIndex = 20
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.AutoSize = True
        Me.Value2Label.Location = New System.Drawing.Point(34, 359)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(47, 19)
        Me.Value2Label.TabIndex = 22
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.AutoSize = True
        Me.Value3Label.Location = New System.Drawing.Point(34, 387)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(47, 19)
        Me.Value3Label.TabIndex = 24
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.AutoSize = True
        Me.Value4Label.Location = New System.Drawing.Point(34, 415)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(47, 19)
        Me.Value4Label.TabIndex = 26
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.AutoSize = True
        Me.Value5Label.Location = New System.Drawing.Point(34, 443)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(47, 19)
        Me.Value5Label.TabIndex = 28
        Me.Value5Label.Text = "Value5:"
        '
        'lbBudget
        '
        Me.lbBudget.AutoSize = True
        Me.lbBudget.CustomStyle = "stTitle"
        Me.lbBudget.Location = New System.Drawing.Point(277, 300)
        Me.lbBudget.Name = "lbBudget"
        Me.lbBudget.Size = New System.Drawing.Size(72, 27)
        Me.lbBudget.TabIndex = 20
        Me.lbBudget.Text = "Budget"
        '
        'labCommitment
        '
        Me.labCommitment.AutoSize = True
        Me.labCommitment.CustomStyle = "stTitle"
        Me.labCommitment.Location = New System.Drawing.Point(532, 299)
        Me.labCommitment.Name = "lbCommitment"
        Me.labCommitment.Size = New System.Drawing.Size(121, 27)
        Me.labCommitment.TabIndex = 20
        Me.labCommitment.Text = "Commitment"
        '
        'Level0KryptonTextBox
        '
        Me.Level0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level0KryptonTextBox.Location = New System.Drawing.Point(277, 20)
        Me.Level0KryptonTextBox.Name = "Level0KryptonTextBox"
        Me.Level0KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level0KryptonTextBox.TabIndex = 0
        '
        'LabelsBindingSource
        '
        Me.LabelsBindingSource.DataSource = GetType(velvatix.BO.PCM.Labels)
        '
        'Level1KryptonTextBox
        '
        Me.Level1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level1KryptonTextBox.Location = New System.Drawing.Point(277, 48)
        Me.Level1KryptonTextBox.Name = "Level1KryptonTextBox"
        Me.Level1KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level1KryptonTextBox.TabIndex = 1
        '
        'Level2KryptonTextBox
        '
        Me.Level2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level2KryptonTextBox.Location = New System.Drawing.Point(277, 76)
        Me.Level2KryptonTextBox.Name = "Level2KryptonTextBox"
        Me.Level2KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level2KryptonTextBox.TabIndex = 2
        '
        'Level3KryptonTextBox
        '
        Me.Level3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level3KryptonTextBox.Location = New System.Drawing.Point(277, 104)
        Me.Level3KryptonTextBox.Name = "Level3KryptonTextBox"
        Me.Level3KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level3KryptonTextBox.TabIndex = 3
        '
        'Level4KryptonTextBox
        '
        Me.Level4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level4KryptonTextBox.Location = New System.Drawing.Point(277, 132)
        Me.Level4KryptonTextBox.Name = "Level4KryptonTextBox"
        Me.Level4KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level4KryptonTextBox.TabIndex = 4
        '
        'Level5KryptonTextBox
        '
        Me.Level5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level5KryptonTextBox.Location = New System.Drawing.Point(277, 160)
        Me.Level5KryptonTextBox.Name = "Level5KryptonTextBox"
        Me.Level5KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level5KryptonTextBox.TabIndex = 5
        '
        'Level6KryptonTextBox
        '
        Me.Level6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level6KryptonTextBox.Location = New System.Drawing.Point(277, 188)
        Me.Level6KryptonTextBox.Name = "Level6KryptonTextBox"
        Me.Level6KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level6KryptonTextBox.TabIndex = 6
        '
        'Level7KryptonTextBox
        '
        Me.Level7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level7KryptonTextBox.Location = New System.Drawing.Point(277, 216)
        Me.Level7KryptonTextBox.Name = "Level7KryptonTextBox"
        Me.Level7KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level7KryptonTextBox.TabIndex = 7
        '
        'Level8KryptonTextBox
        '
        Me.Level8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level8KryptonTextBox.Location = New System.Drawing.Point(277, 244)
        Me.Level8KryptonTextBox.Name = "Level8KryptonTextBox"
        Me.Level8KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level8KryptonTextBox.TabIndex = 8
        '
        'Level9KryptonTextBox
        '
        Me.Level9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Level9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Level9KryptonTextBox.Location = New System.Drawing.Point(277, 272)
        Me.Level9KryptonTextBox.Name = "Level9KryptonTextBox"
        Me.Level9KryptonTextBox.Size = New System.Drawing.Size(264, 22)
        Me.Level9KryptonTextBox.TabIndex = 9
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(277, 331)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.Value1KryptonTextBox.TabIndex = 10
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(277, 359)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.Value2KryptonTextBox.TabIndex = 11
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(277, 387)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.Value3KryptonTextBox.TabIndex = 12
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(277, 415)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.Value4KryptonTextBox.TabIndex = 13
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(277, 443)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.Value5KryptonTextBox.TabIndex = 14
        '
        'CmmValue1KryptonTextBox
        '
        Me.CmmValue1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "CmmValue1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmmValue1KryptonTextBox.Location = New System.Drawing.Point(532, 331)
        Me.CmmValue1KryptonTextBox.Name = "CmmValue1KryptonTextBox"
        Me.CmmValue1KryptonTextBox.Size = New System.Drawing.Size(229, 22)
        Me.CmmValue1KryptonTextBox.TabIndex = 31
        '
        'CmmValue2KryptonTextBox
        '
        Me.CmmValue2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "CmmValue2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmmValue2KryptonTextBox.Location = New System.Drawing.Point(532, 359)
        Me.CmmValue2KryptonTextBox.Name = "CmmValue2KryptonTextBox"
        Me.CmmValue2KryptonTextBox.Size = New System.Drawing.Size(229, 22)
        Me.CmmValue2KryptonTextBox.TabIndex = 33
        '
        'CmmValue3KryptonTextBox
        '
        Me.CmmValue3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "CmmValue3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmmValue3KryptonTextBox.Location = New System.Drawing.Point(532, 387)
        Me.CmmValue3KryptonTextBox.Name = "CmmValue3KryptonTextBox"
        Me.CmmValue3KryptonTextBox.Size = New System.Drawing.Size(229, 22)
        Me.CmmValue3KryptonTextBox.TabIndex = 35
        '
        'CmmValue4KryptonTextBox
        '
        Me.CmmValue4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "CmmValue4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmmValue4KryptonTextBox.Location = New System.Drawing.Point(532, 415)
        Me.CmmValue4KryptonTextBox.Name = "CmmValue4KryptonTextBox"
        Me.CmmValue4KryptonTextBox.Size = New System.Drawing.Size(229, 22)
        Me.CmmValue4KryptonTextBox.TabIndex = 37
        '
        'CmmValue5KryptonTextBox
        '
        Me.CmmValue5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LabelsBindingSource, "CmmValue5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CmmValue5KryptonTextBox.Location = New System.Drawing.Point(532, 443)
        Me.CmmValue5KryptonTextBox.Name = "CmmValue5KryptonTextBox"
        Me.CmmValue5KryptonTextBox.Size = New System.Drawing.Size(229, 22)
        Me.CmmValue5KryptonTextBox.TabIndex = 39
        '
        'LABUI
        '
        Me.Size = New System.Drawing.Size(976, 603)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LabelsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Level0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LabelsBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Level9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Level1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmmValue5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmmValue4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmmValue3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmmValue2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmmValue1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labCommitment As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBudget As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Level0Label As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
