Namespace WF
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WDEUI
    Inherits velvatix.UI.UIGenPart

    'Overrides Dispose to clean up the component list.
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
        Me.WdeCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpressionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WhdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WDEBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.WdeCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpressionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WhdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnDictionary = New Gizmox.WebGUI.Forms.Button()
        Me.lnkWHD = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WDEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.lnkWHD)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.btnDictionary)
        Me.WP.Controls.Add(Me.WhdLabel)
        Me.WP.Controls.Add(Me.WhdKryptonTextBox)
        Me.WP.Controls.Add(Me.ExpressionLabel)
        Me.WP.Controls.Add(Me.ExpressionKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.WdeCodeLabel)
        Me.WP.Size = New System.Drawing.Size(752, 403)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(754, 485)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'WdeCodeLabel
        '
        Me.WdeCodeLabel.Location = New System.Drawing.Point(25, 30)
        Me.WdeCodeLabel.Name = "WdeCodeLabel"
        Me.WdeCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.WdeCodeLabel.TabIndex = 0
        Me.WdeCodeLabel.Text = "Wde Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(25, 71)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'ExpressionLabel
        '
        Me.ExpressionLabel.Location = New System.Drawing.Point(25, 172)
        Me.ExpressionLabel.Name = "ExpressionLabel"
        Me.ExpressionLabel.Size = New System.Drawing.Size(65, 19)
        Me.ExpressionLabel.TabIndex = 4
        Me.ExpressionLabel.Text = "Expression:"
        '
        'WhdLabel
        '
        Me.WhdLabel.Location = New System.Drawing.Point(25, 109)
        Me.WhdLabel.Name = "WhdLabel"
        Me.WhdLabel.Size = New System.Drawing.Size(36, 19)
        Me.WhdLabel.TabIndex = 6
        Me.WhdLabel.Text = "Whd:"
        '
        'WDEBindingSource
        '
        Me.WDEBindingSource.DataSource = GetType(velvatix.BO.WF.WDE)
        '
        'WdeCodeKryptonTextBox
        '
        Me.WdeCodeKryptonTextBox.AllowDrag = False
        Me.WdeCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.WdeCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDEBindingSource, "WdeCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WdeCodeKryptonTextBox.Location = New System.Drawing.Point(13, 13)
        Me.WdeCodeKryptonTextBox.MaxLength = 15
        Me.WdeCodeKryptonTextBox.Name = "WdeCodeKryptonTextBox"
        Me.WdeCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WdeCodeKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDEBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(183, 71)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(456, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'ExpressionKryptonTextBox
        '
        Me.ExpressionKryptonTextBox.AllowDrag = False
        Me.ExpressionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDEBindingSource, "Expression", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExpressionKryptonTextBox.Location = New System.Drawing.Point(183, 172)
        Me.ExpressionKryptonTextBox.multiline = True
        Me.ExpressionKryptonTextBox.Name = "ExpressionKryptonTextBox"
        Me.ExpressionKryptonTextBox.Size = New System.Drawing.Size(456, 111)
        Me.ExpressionKryptonTextBox.TabIndex = 3
        '
        'WhdKryptonTextBox
        '
        Me.WhdKryptonTextBox.AllowDrag = False
        Me.WhdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WDEBindingSource, "Whd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WhdKryptonTextBox.Location = New System.Drawing.Point(183, 109)
        Me.WhdKryptonTextBox.Name = "WhdKryptonTextBox"
        Me.WhdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WhdKryptonTextBox.TabIndex = 2
        '
        'btnDictionary
        '
        Me.btnDictionary.Location = New System.Drawing.Point(649, 172)
        Me.btnDictionary.Name = "btnDictionary"
        Me.btnDictionary.Size = New System.Drawing.Size(92, 41)
        Me.btnDictionary.TabIndex = 4
        Me.btnDictionary.TabStop = false
        Me.btnDictionary.Text = "Dictionary"
        '
        'lnkWHD
        '
        Me.lnkWHD.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkWHD.BackColor = System.Drawing.Color.Transparent
        Me.lnkWHD.DescriptionLabel = Me.KryptonLabel2
        Me.lnkWHD.DescriptionTextBox = Nothing
        Me.lnkWHD.LinkLabel = Nothing
        Me.lnkWHD.LinkSourceCode = "WHD"
        Me.lnkWHD.LinkTextBox = Me.WhdKryptonTextBox
        Me.lnkWHD.Location = New System.Drawing.Point(290, 108)
        Me.lnkWHD.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkWHD.Name = "lnkWHD"
        Me.lnkWHD.Prompt = ""
        Me.lnkWHD.Size = New System.Drawing.Size(27, 23)
        Me.lnkWHD.TabIndex = 170
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = True
        Me.KryptonLabel2.Location = New System.Drawing.Point(319, 108)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(320, 19)
        Me.KryptonLabel2.TabIndex = 169
        Me.KryptonLabel2.Text = "..."
        '
        'key
        '
        Me.key.Controls.Add(Me.WdeCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(170, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(144, 44)
        Me.key.TabIndex = 0
        '
        'WDEUI
        '
        Me.Size = New System.Drawing.Size(754, 485)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WDEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WhdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WDEBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ExpressionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WdeCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WhdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExpressionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WdeCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnDictionary As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lnkWHD As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
End Class
End Namespace
