Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ESRUI
    Inherits UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.JrnalNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.JrnalLineLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TreferenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn6Label = New Gizmox.WebGUI.Forms.Label()
        Me.ESRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.JrnalNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JrnalLineKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout
        Me.Part.SuspendLayout
        CType(Me.ESRBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
        Me.key.SuspendLayout
        Me.SuspendLayout
        '
        'WP
        '
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ExtDescriptn6Label)
        Me.WP.Controls.Add(Me.ExtDescriptn6KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDescriptn5Label)
        Me.WP.Controls.Add(Me.ExtDescriptn5KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDescriptn4Label)
        Me.WP.Controls.Add(Me.ExtDescriptn4KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDescriptn3Label)
        Me.WP.Controls.Add(Me.ExtDescriptn3KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDescriptn2Label)
        Me.WP.Controls.Add(Me.ExtDescriptn2KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDescriptn1Label)
        Me.WP.Controls.Add(Me.ExtDescriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.TreferenceLabel)
        Me.WP.Controls.Add(Me.AccntCodeLabel)
        Me.WP.Controls.Add(Me.JrnalLineLabel)
        Me.WP.Controls.Add(Me.JrnalNoLabel)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'JrnalNoLabel
        '
        Me.JrnalNoLabel.AutoSize = true
        Me.JrnalNoLabel.Location = New System.Drawing.Point(36, 74)
        Me.JrnalNoLabel.Name = "JrnalNoLabel"
        Me.JrnalNoLabel.Size = New System.Drawing.Size(49, 13)
        Me.JrnalNoLabel.TabIndex = 0
        Me.JrnalNoLabel.Text = "Jrnal No:"
        '
        'JrnalLineLabel
        '
        Me.JrnalLineLabel.AutoSize = true
        Me.JrnalLineLabel.Location = New System.Drawing.Point(36, 102)
        Me.JrnalLineLabel.Name = "JrnalLineLabel"
        Me.JrnalLineLabel.Size = New System.Drawing.Size(55, 13)
        Me.JrnalLineLabel.TabIndex = 2
        Me.JrnalLineLabel.Text = "Jrnal Line:"
        '
        'AccntCodeLabel
        '
        Me.AccntCodeLabel.AutoSize = true
        Me.AccntCodeLabel.Location = New System.Drawing.Point(36, 46)
        Me.AccntCodeLabel.Name = "AccntCodeLabel"
        Me.AccntCodeLabel.Size = New System.Drawing.Size(66, 13)
        Me.AccntCodeLabel.TabIndex = 4
        Me.AccntCodeLabel.Text = "Accnt Code:"
        '
        'TreferenceLabel
        '
        Me.TreferenceLabel.AutoSize = true
        Me.TreferenceLabel.Location = New System.Drawing.Point(36, 130)
        Me.TreferenceLabel.Name = "TreferenceLabel"
        Me.TreferenceLabel.Size = New System.Drawing.Size(62, 13)
        Me.TreferenceLabel.TabIndex = 6
        Me.TreferenceLabel.Text = "Treference:"
        '
        'ExtDescriptn1Label
        '
        Me.ExtDescriptn1Label.AutoSize = true
        Me.ExtDescriptn1Label.Location = New System.Drawing.Point(36, 193)
        Me.ExtDescriptn1Label.Name = "ExtDescriptn1Label"
        Me.ExtDescriptn1Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn1Label.TabIndex = 8
        Me.ExtDescriptn1Label.Text = "Ext Descriptn1:"
        '
        'ExtDescriptn2Label
        '
        Me.ExtDescriptn2Label.AutoSize = true
        Me.ExtDescriptn2Label.Location = New System.Drawing.Point(36, 221)
        Me.ExtDescriptn2Label.Name = "ExtDescriptn2Label"
        Me.ExtDescriptn2Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn2Label.TabIndex = 10
        Me.ExtDescriptn2Label.Text = "Ext Descriptn2:"
        '
        'ExtDescriptn3Label
        '
        Me.ExtDescriptn3Label.AutoSize = true
        Me.ExtDescriptn3Label.Location = New System.Drawing.Point(36, 249)
        Me.ExtDescriptn3Label.Name = "ExtDescriptn3Label"
        Me.ExtDescriptn3Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn3Label.TabIndex = 12
        Me.ExtDescriptn3Label.Text = "Ext Descriptn3:"
        '
        'ExtDescriptn4Label
        '
        Me.ExtDescriptn4Label.AutoSize = true
        Me.ExtDescriptn4Label.Location = New System.Drawing.Point(36, 277)
        Me.ExtDescriptn4Label.Name = "ExtDescriptn4Label"
        Me.ExtDescriptn4Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn4Label.TabIndex = 14
        Me.ExtDescriptn4Label.Text = "Ext Descriptn4:"
        '
        'ExtDescriptn5Label
        '
        Me.ExtDescriptn5Label.AutoSize = true
        Me.ExtDescriptn5Label.Location = New System.Drawing.Point(36, 305)
        Me.ExtDescriptn5Label.Name = "ExtDescriptn5Label"
        Me.ExtDescriptn5Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn5Label.TabIndex = 16
        Me.ExtDescriptn5Label.Text = "Ext Descriptn5:"
        '
        'ExtDescriptn6Label
        '
        Me.ExtDescriptn6Label.AutoSize = true
        Me.ExtDescriptn6Label.Location = New System.Drawing.Point(36, 333)
        Me.ExtDescriptn6Label.Name = "ExtDescriptn6Label"
        Me.ExtDescriptn6Label.Size = New System.Drawing.Size(79, 13)
        Me.ExtDescriptn6Label.TabIndex = 18
        Me.ExtDescriptn6Label.Text = "Ext Descriptn6:"
        '
        'ESRBindingSource
        '
        Me.ESRBindingSource.DataSource = GetType(velvatix.BO.LA.ESR)
        '
        'JrnalNoKryptonTextBox
        '
        Me.JrnalNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "JrnalNo", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalNoKryptonTextBox.Location = New System.Drawing.Point(36, 43)
        Me.JrnalNoKryptonTextBox.Name = "JrnalNoKryptonTextBox"
        Me.JrnalNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.JrnalNoKryptonTextBox.TabIndex = 1
        '
        'JrnalLineKryptonTextBox
        '
        Me.JrnalLineKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "JrnalLine", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalLineKryptonTextBox.Location = New System.Drawing.Point(36, 71)
        Me.JrnalLineKryptonTextBox.Name = "JrnalLineKryptonTextBox"
        Me.JrnalLineKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.JrnalLineKryptonTextBox.TabIndex = 2
        '
        'AccntCodeKryptonTextBox
        '
        Me.AccntCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "AccntCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeKryptonTextBox.Location = New System.Drawing.Point(36, 15)
        Me.AccntCodeKryptonTextBox.Name = "AccntCodeKryptonTextBox"
        Me.AccntCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AccntCodeKryptonTextBox.TabIndex = 0
        '
        'TreferenceKryptonTextBox
        '
        Me.TreferenceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "Treference", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceKryptonTextBox.Location = New System.Drawing.Point(36, 99)
        Me.TreferenceKryptonTextBox.Name = "TreferenceKryptonTextBox"
        Me.TreferenceKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TreferenceKryptonTextBox.TabIndex = 3
        '
        'ExtDescriptn1KryptonTextBox
        '
        Me.ExtDescriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn1", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn1KryptonTextBox.Location = New System.Drawing.Point(261, 193)
        Me.ExtDescriptn1KryptonTextBox.Name = "ExtDescriptn1KryptonTextBox"
        Me.ExtDescriptn1KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn1KryptonTextBox.TabIndex = 1
        '
        'ExtDescriptn2KryptonTextBox
        '
        Me.ExtDescriptn2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn2", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn2KryptonTextBox.Location = New System.Drawing.Point(261, 221)
        Me.ExtDescriptn2KryptonTextBox.Name = "ExtDescriptn2KryptonTextBox"
        Me.ExtDescriptn2KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn2KryptonTextBox.TabIndex = 2
        '
        'ExtDescriptn3KryptonTextBox
        '
        Me.ExtDescriptn3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn3", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn3KryptonTextBox.Location = New System.Drawing.Point(261, 249)
        Me.ExtDescriptn3KryptonTextBox.Name = "ExtDescriptn3KryptonTextBox"
        Me.ExtDescriptn3KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn3KryptonTextBox.TabIndex = 3
        '
        'ExtDescriptn4KryptonTextBox
        '
        Me.ExtDescriptn4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn4", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn4KryptonTextBox.Location = New System.Drawing.Point(261, 277)
        Me.ExtDescriptn4KryptonTextBox.Name = "ExtDescriptn4KryptonTextBox"
        Me.ExtDescriptn4KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn4KryptonTextBox.TabIndex = 4
        '
        'ExtDescriptn5KryptonTextBox
        '
        Me.ExtDescriptn5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn5", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn5KryptonTextBox.Location = New System.Drawing.Point(261, 305)
        Me.ExtDescriptn5KryptonTextBox.Name = "ExtDescriptn5KryptonTextBox"
        Me.ExtDescriptn5KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn5KryptonTextBox.TabIndex = 5
        '
        'ExtDescriptn6KryptonTextBox
        '
        Me.ExtDescriptn6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ESRBindingSource, "ExtDescriptn6", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn6KryptonTextBox.Location = New System.Drawing.Point(261, 333)
        Me.ExtDescriptn6KryptonTextBox.Name = "ExtDescriptn6KryptonTextBox"
        Me.ExtDescriptn6KryptonTextBox.Size = New System.Drawing.Size(496, 22)
        Me.ExtDescriptn6KryptonTextBox.TabIndex = 6
        '
        'key
        '
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.TreferenceKryptonTextBox)
        Me.key.Controls.Add(Me.AccntCodeKryptonTextBox)
        Me.key.Controls.Add(Me.JrnalLineKryptonTextBox)
        Me.key.Controls.Add(Me.JrnalNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(225, 25)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(445, 144)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.AccntCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(142, 15)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(21, 26)
        Me.QueryLink1.TabIndex = 8
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(174, 15)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 21
        Me.KryptonLabel1.Text = "..."
        '
        'ESRUI
        '
        Me.WP.ResumeLayout(false)
        Me.Part.ResumeLayout(false)
        CType(Me.ESRBindingSource,System.ComponentModel.ISupportInitialize).EndInit
        Me.key.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents AccntCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ESRBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents JrnalLineKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JrnalNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TreferenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalLineLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JrnalNoLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
