<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTBUI
    Inherits UIGenPart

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
        Me.FtbIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MaxLengthLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WidthLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CharacterCasingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ForeColorLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BackGroundColorLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FTBBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.FtbIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaxLengthKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WidthKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CharacterCasingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ForeColorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BackGroundColorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.lnkForeColor = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lnkBackColor = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.UpdateFormKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.UpdateFormLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout
        Me.Part.SuspendLayout
        CType(Me.FTBBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.key.SuspendLayout
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.UpdateFormLabel)
        Me.WP.Controls.Add(Me.UpdateFormKryptonCheckBox)
        Me.WP.Controls.Add(Me.lnkBackColor)
        Me.WP.Controls.Add(Me.lnkForeColor)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.BackGroundColorLabel)
        Me.WP.Controls.Add(Me.BackGroundColorKryptonTextBox)
        Me.WP.Controls.Add(Me.ForeColorLabel)
        Me.WP.Controls.Add(Me.ForeColorKryptonTextBox)
        Me.WP.Controls.Add(Me.CharacterCasingLabel)
        Me.WP.Controls.Add(Me.CharacterCasingKryptonTextBox)
        Me.WP.Controls.Add(Me.WidthLabel)
        Me.WP.Controls.Add(Me.WidthKryptonTextBox)
        Me.WP.Controls.Add(Me.MaxLengthLabel)
        Me.WP.Controls.Add(Me.MaxLengthKryptonTextBox)
        Me.WP.Controls.Add(Me.FtbIdLabel)
        Me.WP.Size = New System.Drawing.Size(681, 305)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(683, 387)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'FtbIdLabel
        '
        Me.FtbIdLabel.AutoSize = true
        Me.FtbIdLabel.Location = New System.Drawing.Point(30, 27)
        Me.FtbIdLabel.Name = "FtbIdLabel"
        Me.FtbIdLabel.Size = New System.Drawing.Size(41, 19)
        Me.FtbIdLabel.TabIndex = 0
        Me.FtbIdLabel.Text = "Ftb Id:"
        '
        'MaxLengthLabel
        '
        Me.MaxLengthLabel.AutoSize = true
        Me.MaxLengthLabel.Location = New System.Drawing.Point(30, 78)
        Me.MaxLengthLabel.Name = "MaxLengthLabel"
        Me.MaxLengthLabel.Size = New System.Drawing.Size(71, 19)
        Me.MaxLengthLabel.TabIndex = 2
        Me.MaxLengthLabel.Text = "Max Length:"
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = true
        Me.WidthLabel.Location = New System.Drawing.Point(30, 153)
        Me.WidthLabel.Name = "WidthLabel"
        Me.WidthLabel.Size = New System.Drawing.Size(43, 19)
        Me.WidthLabel.TabIndex = 4
        Me.WidthLabel.Text = "Width:"
        '
        'CharacterCasingLabel
        '
        Me.CharacterCasingLabel.AutoSize = true
        Me.CharacterCasingLabel.Location = New System.Drawing.Point(30, 106)
        Me.CharacterCasingLabel.Name = "CharacterCasingLabel"
        Me.CharacterCasingLabel.Size = New System.Drawing.Size(158, 19)
        Me.CharacterCasingLabel.TabIndex = 6
        Me.CharacterCasingLabel.Text = "Character Casing:"
        '
        'ForeColorLabel
        '
        Me.ForeColorLabel.AutoSize = true
        Me.ForeColorLabel.Location = New System.Drawing.Point(30, 196)
        Me.ForeColorLabel.Name = "ForeColorLabel"
        Me.ForeColorLabel.Size = New System.Drawing.Size(65, 19)
        Me.ForeColorLabel.TabIndex = 8
        Me.ForeColorLabel.Text = "Fore Color:"
        '
        'BackGroundColorLabel
        '
        Me.BackGroundColorLabel.AutoSize = true
        Me.BackGroundColorLabel.Location = New System.Drawing.Point(30, 224)
        Me.BackGroundColorLabel.Name = "BackGroundColorLabel"
        Me.BackGroundColorLabel.Size = New System.Drawing.Size(107, 19)
        Me.BackGroundColorLabel.TabIndex = 10
        Me.BackGroundColorLabel.Text = "Back Ground Color:"
        '
        'FTBBindingSource
        '
        Me.FTBBindingSource.DataSource = GetType(velvatix.BO.FTB)
        '
        'FtbIdKryptonTextBox
        '
        Me.FtbIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "FtbId", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FtbIdKryptonTextBox.Location = New System.Drawing.Point(26, 12)
        Me.FtbIdKryptonTextBox.Name = "FtbIdKryptonTextBox"
        Me.FtbIdKryptonTextBox.Size = New System.Drawing.Size(272, 22)
        Me.FtbIdKryptonTextBox.TabIndex = 1
        '
        'MaxLengthKryptonTextBox
        '
        Me.MaxLengthKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "MaxLength", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaxLengthKryptonTextBox.Location = New System.Drawing.Point(293, 75)
        Me.MaxLengthKryptonTextBox.MaxLength = 2
        Me.MaxLengthKryptonTextBox.Name = "MaxLengthKryptonTextBox"
        Me.MaxLengthKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaxLengthKryptonTextBox.TabIndex = 1
        '
        'WidthKryptonTextBox
        '
        Me.WidthKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "Width", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WidthKryptonTextBox.Location = New System.Drawing.Point(293, 150)
        Me.WidthKryptonTextBox.MaxLength = 3
        Me.WidthKryptonTextBox.Name = "WidthKryptonTextBox"
        Me.WidthKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WidthKryptonTextBox.TabIndex = 3
        '
        'CharacterCasingKryptonTextBox
        '
        Me.CharacterCasingKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CharacterCasingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "CharacterCasing", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CharacterCasingKryptonTextBox.Location = New System.Drawing.Point(293, 103)
        Me.CharacterCasingKryptonTextBox.MaxLength = 1
        Me.CharacterCasingKryptonTextBox.Name = "CharacterCasingKryptonTextBox"
        Me.CharacterCasingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CharacterCasingKryptonTextBox.TabIndex = 2
        '
        'ForeColorKryptonTextBox
        '
        Me.ForeColorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "ForeColor", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForeColorKryptonTextBox.Location = New System.Drawing.Point(293, 193)
        Me.ForeColorKryptonTextBox.Name = "ForeColorKryptonTextBox"
        Me.ForeColorKryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.ForeColorKryptonTextBox.TabIndex = 4
        '
        'BackGroundColorKryptonTextBox
        '
        Me.BackGroundColorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.FTBBindingSource, "BackGroundColor", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BackGroundColorKryptonTextBox.Location = New System.Drawing.Point(293, 221)
        Me.BackGroundColorKryptonTextBox.Name = "BackGroundColorKryptonTextBox"
        Me.BackGroundColorKryptonTextBox.Size = New System.Drawing.Size(157, 22)
        Me.BackGroundColorKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.FtbIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(267, 12)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(326, 47)
        Me.key.TabIndex = 0
        '
        'lnkForeColor
        '
        Me.lnkForeColor.ClientMode = false
        Me.lnkForeColor.LinkColor = System.Drawing.Color.Blue
        Me.lnkForeColor.Location = New System.Drawing.Point(456, 196)
        Me.lnkForeColor.Name = "lnkForeColor"
        Me.lnkForeColor.Size = New System.Drawing.Size(18, 19)
        Me.lnkForeColor.TabIndex = 26
        Me.lnkForeColor.TabStop = true
        Me.lnkForeColor.Text = "..."
        '
        'lnkBackColor
        '
        Me.lnkBackColor.ClientMode = false
        Me.lnkBackColor.LinkColor = System.Drawing.Color.Blue
        Me.lnkBackColor.Location = New System.Drawing.Point(456, 224)
        Me.lnkBackColor.Name = "lnkBackColor"
        Me.lnkBackColor.Size = New System.Drawing.Size(18, 19)
        Me.lnkBackColor.TabIndex = 27
        Me.lnkBackColor.TabStop = true
        Me.lnkBackColor.Text = "..."
        '
        'UpdateFormKryptonCheckBox
        '
        Me.UpdateFormKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.UpdateFormKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.FTBBindingSource, "UpdateForm", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdateFormKryptonCheckBox.Location = New System.Drawing.Point(293, 259)
        Me.UpdateFormKryptonCheckBox.Name = "UpdateFormKryptonCheckBox"
        Me.UpdateFormKryptonCheckBox.Size = New System.Drawing.Size(31, 24)
        Me.UpdateFormKryptonCheckBox.TabIndex = 8
        '
        'UpdateFormLabel
        '
        Me.UpdateFormLabel.Location = New System.Drawing.Point(30, 259)
        Me.UpdateFormLabel.Name = "UpdateFormLabel"
        Me.UpdateFormLabel.Size = New System.Drawing.Size(218, 20)
        Me.UpdateFormLabel.TabIndex = 0
        Me.UpdateFormLabel.Text = "Update Form:"
        '
        'FTBUI
        '
        Me.Size = New System.Drawing.Size(683, 387)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.FTBBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents BackGroundColorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FTBBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ForeColorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CharacterCasingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WidthKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaxLengthKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FtbIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lnkForeColor As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lnkBackColor As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents BackGroundColorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ForeColorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CharacterCasingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WidthLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MaxLengthLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FtbIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdateFormLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UpdateFormKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
End Class
