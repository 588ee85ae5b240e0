Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MddCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexMovDate5Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexDoc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexDoc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexDoc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.IcexDoc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.MDDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.MddCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexMovDate5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexDoc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexDoc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexDoc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IcexDoc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout
        Me.Part.SuspendLayout
        CType(Me.MDDBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.key.SuspendLayout
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.IcexDoc4Label)
        Me.WP.Controls.Add(Me.IcexDoc4KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexDoc3Label)
        Me.WP.Controls.Add(Me.IcexDoc3KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexDoc2Label)
        Me.WP.Controls.Add(Me.IcexDoc2KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexDoc1Label)
        Me.WP.Controls.Add(Me.IcexDoc1KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDate5Label)
        Me.WP.Controls.Add(Me.IcexMovDate5KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDate4Label)
        Me.WP.Controls.Add(Me.IcexMovDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDate3Label)
        Me.WP.Controls.Add(Me.IcexMovDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDate2Label)
        Me.WP.Controls.Add(Me.IcexMovDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDate1Label)
        Me.WP.Controls.Add(Me.IcexMovDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDesc5Label)
        Me.WP.Controls.Add(Me.IcexMovDesc5KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDesc4Label)
        Me.WP.Controls.Add(Me.IcexMovDesc4KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDesc3Label)
        Me.WP.Controls.Add(Me.IcexMovDesc3KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDesc2Label)
        Me.WP.Controls.Add(Me.IcexMovDesc2KryptonTextBox)
        Me.WP.Controls.Add(Me.IcexMovDesc1Label)
        Me.WP.Controls.Add(Me.IcexMovDesc1KryptonTextBox)
        Me.WP.Controls.Add(Me.MddCodeLabel)
        Me.WP.Size = New System.Drawing.Size(903, 335)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(905, 412)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'MddCodeLabel
        '
        Me.MddCodeLabel.AutoSize = true
        Me.MddCodeLabel.Location = New System.Drawing.Point(19, 35)
        Me.MddCodeLabel.Name = "MddCodeLabel"
        Me.MddCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.MddCodeLabel.TabIndex = 0
        Me.MddCodeLabel.Text = "Mdd Code:"
        '
        'IcexMovDesc1Label
        '
        Me.IcexMovDesc1Label.AutoSize = true
        Me.IcexMovDesc1Label.Location = New System.Drawing.Point(19, 95)
        Me.IcexMovDesc1Label.Name = "IcexMovDesc1Label"
        Me.IcexMovDesc1Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDesc1Label.TabIndex = 2
        Me.IcexMovDesc1Label.Text = "Icex Mov Desc1:"
        '
        'IcexMovDesc2Label
        '
        Me.IcexMovDesc2Label.AutoSize = true
        Me.IcexMovDesc2Label.Location = New System.Drawing.Point(19, 125)
        Me.IcexMovDesc2Label.Name = "IcexMovDesc2Label"
        Me.IcexMovDesc2Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDesc2Label.TabIndex = 4
        Me.IcexMovDesc2Label.Text = "Icex Mov Desc2:"
        '
        'IcexMovDesc3Label
        '
        Me.IcexMovDesc3Label.AutoSize = true
        Me.IcexMovDesc3Label.Location = New System.Drawing.Point(19, 151)
        Me.IcexMovDesc3Label.Name = "IcexMovDesc3Label"
        Me.IcexMovDesc3Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDesc3Label.TabIndex = 6
        Me.IcexMovDesc3Label.Text = "Icex Mov Desc3:"
        '
        'IcexMovDesc4Label
        '
        Me.IcexMovDesc4Label.AutoSize = true
        Me.IcexMovDesc4Label.Location = New System.Drawing.Point(19, 179)
        Me.IcexMovDesc4Label.Name = "IcexMovDesc4Label"
        Me.IcexMovDesc4Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDesc4Label.TabIndex = 8
        Me.IcexMovDesc4Label.Text = "Icex Mov Desc4:"
        '
        'IcexMovDesc5Label
        '
        Me.IcexMovDesc5Label.AutoSize = true
        Me.IcexMovDesc5Label.Location = New System.Drawing.Point(19, 207)
        Me.IcexMovDesc5Label.Name = "IcexMovDesc5Label"
        Me.IcexMovDesc5Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDesc5Label.TabIndex = 10
        Me.IcexMovDesc5Label.Text = "Icex Mov Desc5:"
        '
        'IcexMovDate1Label
        '
        Me.IcexMovDate1Label.AutoSize = true
        Me.IcexMovDate1Label.Location = New System.Drawing.Point(486, 95)
        Me.IcexMovDate1Label.Name = "IcexMovDate1Label"
        Me.IcexMovDate1Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDate1Label.TabIndex = 12
        Me.IcexMovDate1Label.Text = "Icex Mov Date1:"
        '
        'IcexMovDate2Label
        '
        Me.IcexMovDate2Label.AutoSize = true
        Me.IcexMovDate2Label.Location = New System.Drawing.Point(486, 125)
        Me.IcexMovDate2Label.Name = "IcexMovDate2Label"
        Me.IcexMovDate2Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDate2Label.TabIndex = 14
        Me.IcexMovDate2Label.Text = "Icex Mov Date2:"
        '
        'IcexMovDate3Label
        '
        Me.IcexMovDate3Label.AutoSize = true
        Me.IcexMovDate3Label.Location = New System.Drawing.Point(486, 153)
        Me.IcexMovDate3Label.Name = "IcexMovDate3Label"
        Me.IcexMovDate3Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDate3Label.TabIndex = 16
        Me.IcexMovDate3Label.Text = "Icex Mov Date3:"
        '
        'IcexMovDate4Label
        '
        Me.IcexMovDate4Label.AutoSize = true
        Me.IcexMovDate4Label.Location = New System.Drawing.Point(486, 181)
        Me.IcexMovDate4Label.Name = "IcexMovDate4Label"
        Me.IcexMovDate4Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDate4Label.TabIndex = 18
        Me.IcexMovDate4Label.Text = "Icex Mov Date4:"
        '
        'IcexMovDate5Label
        '
        Me.IcexMovDate5Label.AutoSize = true
        Me.IcexMovDate5Label.Location = New System.Drawing.Point(486, 209)
        Me.IcexMovDate5Label.Name = "IcexMovDate5Label"
        Me.IcexMovDate5Label.Size = New System.Drawing.Size(90, 19)
        Me.IcexMovDate5Label.TabIndex = 20
        Me.IcexMovDate5Label.Text = "Icex Mov Date5:"
        '
        'IcexDoc1Label
        '
        Me.IcexDoc1Label.AutoSize = true
        Me.IcexDoc1Label.Location = New System.Drawing.Point(19, 281)
        Me.IcexDoc1Label.Name = "IcexDoc1Label"
        Me.IcexDoc1Label.Size = New System.Drawing.Size(61, 19)
        Me.IcexDoc1Label.TabIndex = 22
        Me.IcexDoc1Label.Text = "Icex Doc1:"
        '
        'IcexDoc2Label
        '
        Me.IcexDoc2Label.AutoSize = true
        Me.IcexDoc2Label.Location = New System.Drawing.Point(486, 283)
        Me.IcexDoc2Label.Name = "IcexDoc2Label"
        Me.IcexDoc2Label.Size = New System.Drawing.Size(61, 19)
        Me.IcexDoc2Label.TabIndex = 24
        Me.IcexDoc2Label.Text = "Icex Doc2:"
        '
        'IcexDoc3Label
        '
        Me.IcexDoc3Label.AutoSize = true
        Me.IcexDoc3Label.Location = New System.Drawing.Point(19, 309)
        Me.IcexDoc3Label.Name = "IcexDoc3Label"
        Me.IcexDoc3Label.Size = New System.Drawing.Size(61, 19)
        Me.IcexDoc3Label.TabIndex = 26
        Me.IcexDoc3Label.Text = "Icex Doc3:"
        '
        'IcexDoc4Label
        '
        Me.IcexDoc4Label.AutoSize = true
        Me.IcexDoc4Label.Location = New System.Drawing.Point(486, 311)
        Me.IcexDoc4Label.Name = "IcexDoc4Label"
        Me.IcexDoc4Label.Size = New System.Drawing.Size(61, 19)
        Me.IcexDoc4Label.TabIndex = 28
        Me.IcexDoc4Label.Text = "Icex Doc4:"
        '
        'MDDBindingSource
        '
        Me.MDDBindingSource.DataSource = GetType(velvatix.BO.PI.MDD)
        '
        'MddCodeKryptonTextBox
        '
        Me.MddCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.MddCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "MddCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MddCodeKryptonTextBox.Location = New System.Drawing.Point(17, 15)
        Me.MddCodeKryptonTextBox.Name = "MddCodeKryptonTextBox"
        Me.MddCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MddCodeKryptonTextBox.TabIndex = 0
        '
        'IcexMovDesc1KryptonTextBox
        '
        Me.IcexMovDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDesc1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDesc1KryptonTextBox.Location = New System.Drawing.Point(181, 95)
        Me.IcexMovDesc1KryptonTextBox.Name = "IcexMovDesc1KryptonTextBox"
        Me.IcexMovDesc1KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexMovDesc1KryptonTextBox.TabIndex = 1
        '
        'IcexMovDesc2KryptonTextBox
        '
        Me.IcexMovDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDesc2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDesc2KryptonTextBox.Location = New System.Drawing.Point(181, 123)
        Me.IcexMovDesc2KryptonTextBox.Name = "IcexMovDesc2KryptonTextBox"
        Me.IcexMovDesc2KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexMovDesc2KryptonTextBox.TabIndex = 2
        '
        'IcexMovDesc3KryptonTextBox
        '
        Me.IcexMovDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDesc3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDesc3KryptonTextBox.Location = New System.Drawing.Point(181, 151)
        Me.IcexMovDesc3KryptonTextBox.Name = "IcexMovDesc3KryptonTextBox"
        Me.IcexMovDesc3KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexMovDesc3KryptonTextBox.TabIndex = 3
        '
        'IcexMovDesc4KryptonTextBox
        '
        Me.IcexMovDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDesc4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDesc4KryptonTextBox.Location = New System.Drawing.Point(181, 179)
        Me.IcexMovDesc4KryptonTextBox.Name = "IcexMovDesc4KryptonTextBox"
        Me.IcexMovDesc4KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexMovDesc4KryptonTextBox.TabIndex = 4
        '
        'IcexMovDesc5KryptonTextBox
        '
        Me.IcexMovDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDesc5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDesc5KryptonTextBox.Location = New System.Drawing.Point(181, 207)
        Me.IcexMovDesc5KryptonTextBox.Name = "IcexMovDesc5KryptonTextBox"
        Me.IcexMovDesc5KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexMovDesc5KryptonTextBox.TabIndex = 5
        '
        'IcexMovDate1KryptonTextBox
        '
        Me.IcexMovDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDate1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDate1KryptonTextBox.Location = New System.Drawing.Point(640, 95)
        Me.IcexMovDate1KryptonTextBox.Name = "IcexMovDate1KryptonTextBox"
        Me.IcexMovDate1KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexMovDate1KryptonTextBox.TabIndex = 6
        '
        'IcexMovDate2KryptonTextBox
        '
        Me.IcexMovDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDate2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDate2KryptonTextBox.Location = New System.Drawing.Point(640, 123)
        Me.IcexMovDate2KryptonTextBox.Name = "IcexMovDate2KryptonTextBox"
        Me.IcexMovDate2KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexMovDate2KryptonTextBox.TabIndex = 7
        '
        'IcexMovDate3KryptonTextBox
        '
        Me.IcexMovDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDate3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDate3KryptonTextBox.Location = New System.Drawing.Point(640, 151)
        Me.IcexMovDate3KryptonTextBox.Name = "IcexMovDate3KryptonTextBox"
        Me.IcexMovDate3KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexMovDate3KryptonTextBox.TabIndex = 8
        '
        'IcexMovDate4KryptonTextBox
        '
        Me.IcexMovDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDate4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDate4KryptonTextBox.Location = New System.Drawing.Point(640, 179)
        Me.IcexMovDate4KryptonTextBox.Name = "IcexMovDate4KryptonTextBox"
        Me.IcexMovDate4KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexMovDate4KryptonTextBox.TabIndex = 9
        '
        'IcexMovDate5KryptonTextBox
        '
        Me.IcexMovDate5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexMovDate5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexMovDate5KryptonTextBox.Location = New System.Drawing.Point(640, 207)
        Me.IcexMovDate5KryptonTextBox.Name = "IcexMovDate5KryptonTextBox"
        Me.IcexMovDate5KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexMovDate5KryptonTextBox.TabIndex = 10
        '
        'IcexDoc1KryptonTextBox
        '
        Me.IcexDoc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexDoc1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexDoc1KryptonTextBox.Location = New System.Drawing.Point(181, 274)
        Me.IcexDoc1KryptonTextBox.Name = "IcexDoc1KryptonTextBox"
        Me.IcexDoc1KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexDoc1KryptonTextBox.TabIndex = 11
        '
        'IcexDoc2KryptonTextBox
        '
        Me.IcexDoc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexDoc2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexDoc2KryptonTextBox.Location = New System.Drawing.Point(640, 274)
        Me.IcexDoc2KryptonTextBox.Name = "IcexDoc2KryptonTextBox"
        Me.IcexDoc2KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexDoc2KryptonTextBox.TabIndex = 12
        '
        'IcexDoc3KryptonTextBox
        '
        Me.IcexDoc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexDoc3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexDoc3KryptonTextBox.Location = New System.Drawing.Point(181, 302)
        Me.IcexDoc3KryptonTextBox.Name = "IcexDoc3KryptonTextBox"
        Me.IcexDoc3KryptonTextBox.Size = New System.Drawing.Size(282, 22)
        Me.IcexDoc3KryptonTextBox.TabIndex = 13
        '
        'IcexDoc4KryptonTextBox
        '
        Me.IcexDoc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDDBindingSource, "IcexDoc4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IcexDoc4KryptonTextBox.Location = New System.Drawing.Point(640, 302)
        Me.IcexDoc4KryptonTextBox.Name = "IcexDoc4KryptonTextBox"
        Me.IcexDoc4KryptonTextBox.Size = New System.Drawing.Size(251, 22)
        Me.IcexDoc4KryptonTextBox.TabIndex = 14
        '
        'key
        '
        Me.key.Controls.Add(Me.MddCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(164, 20)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(143, 51)
        Me.key.TabIndex = 0
        '
        'MDDUI
        '
        Me.Size = New System.Drawing.Size(905, 412)
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.MDDBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents MddCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MDDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents IcexDoc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexDoc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexDoc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexDoc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDate5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDesc5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IcexMovDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents IcexDoc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexDoc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexDoc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexDoc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDate5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDesc5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IcexMovDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MddCodeLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
