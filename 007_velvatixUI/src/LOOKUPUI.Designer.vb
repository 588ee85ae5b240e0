<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOOKUPUI
    Inherits velvatix.UI.UIGenPart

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

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LOOKUPUI))
        Me.CodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label
        Me.Descriptn1Label = New Gizmox.WebGUI.Forms.Label
        Me.LookupAltLabel = New Gizmox.WebGUI.Forms.Label
        Me.StatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.LOOKUPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.Descriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LookupAltKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.StatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.DAGLink = New velvatix.UI.QueryLink
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.DataAccessGroupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DataAccessGroupLabel = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LOOKUPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DAGLink)
        Me.WP.Controls.Add(Me.DataAccessGroupKryptonTextBox)
        Me.WP.Controls.Add(Me.CodeLabel)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DataAccessGroupLabel)
        Me.WP.Controls.Add(Me.Descriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.StatusLabel)
        Me.WP.Controls.Add(Me.Descriptn1Label)
        Me.WP.Controls.Add(Me.StatusKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupAltKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupAltLabel)
        Me.WP.Size = New System.Drawing.Size(773, 404)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(775, 490)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(52, 29)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 19)
        Me.CodeLabel.TabIndex = 2
        Me.CodeLabel.Text = "Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(52, 116)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'Descriptn1Label
        '
        Me.Descriptn1Label.AutoSize = True
        Me.Descriptn1Label.Location = New System.Drawing.Point(52, 144)
        Me.Descriptn1Label.Name = "Descriptn1Label"
        Me.Descriptn1Label.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn1Label.TabIndex = 6
        Me.Descriptn1Label.Text = "Descriptn1:"
        '
        'LookupAltLabel
        '
        Me.LookupAltLabel.AutoSize = True
        Me.LookupAltLabel.Location = New System.Drawing.Point(52, 88)
        Me.LookupAltLabel.Name = "LookupAltLabel"
        Me.LookupAltLabel.Size = New System.Drawing.Size(67, 19)
        Me.LookupAltLabel.TabIndex = 8
        Me.LookupAltLabel.Text = "Lookup Alt:"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(52, 211)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(104, 19)
        Me.StatusLabel.TabIndex = 10
        Me.StatusLabel.Text = "Status:"
        '
        'LOOKUPBindingSource
        '
        Me.LOOKUPBindingSource.DataSource = GetType(velvatix.BO.LOOKUP)
        '
        'CodeKryptonTextBox
        '
        Me.CodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CodeKryptonTextBox.Location = New System.Drawing.Point(49, 9)
        Me.CodeKryptonTextBox.Name = "CodeKryptonTextBox"
        Me.CodeKryptonTextBox.Size = New System.Drawing.Size(166, 22)
        Me.CodeKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(243, 116)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(369, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'Descriptn1KryptonTextBox
        '
        Me.Descriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Descriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn1KryptonTextBox.Location = New System.Drawing.Point(243, 144)
        Me.Descriptn1KryptonTextBox.Name = "Descriptn1KryptonTextBox"
        Me.Descriptn1KryptonTextBox.Size = New System.Drawing.Size(369, 22)
        Me.Descriptn1KryptonTextBox.TabIndex = 2
        '
        'LookupAltKryptonTextBox
        '
        Me.LookupAltKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "LookupAlt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupAltKryptonTextBox.Location = New System.Drawing.Point(243, 88)
        Me.LookupAltKryptonTextBox.Name = "LookupAltKryptonTextBox"
        Me.LookupAltKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupAltKryptonTextBox.TabIndex = 0
        '
        'StatusKryptonTextBox
        '
        Me.StatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Status", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StatusKryptonTextBox.Location = New System.Drawing.Point(243, 211)
        Me.StatusKryptonTextBox.MaxLength = 5
        Me.StatusKryptonTextBox.Name = "StatusKryptonTextBox"
        Me.StatusKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.StatusKryptonTextBox.TabIndex = 3
        '
        'key
        '
        Me.key.Controls.Add(Me.CodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(194, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(418, 44)
        Me.key.TabIndex = 0
        '
        'DAGLink
        '
        Me.DAGLink.AutoSize = True
        Me.DAGLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DAGLink.BackColor = System.Drawing.Color.Transparent
        Me.DAGLink.DescriptionLabel = Me.KryptonLabel1
        Me.DAGLink.LinkLabel = Nothing
        Me.DAGLink.LinkSourceCode = "DA"
        Me.DAGLink.LinkTextBox = Me.DataAccessGroupKryptonTextBox
        Me.DAGLink.Location = New System.Drawing.Point(350, 268)
        Me.DAGLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DAGLink.Name = "DAGLink"
        Me.DAGLink.Prompt = "Select Account Code"
        Me.DAGLink.Size = New System.Drawing.Size(29, 22)
        Me.DAGLink.TabIndex = 12
        Me.DAGLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(386, 270)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 10
        Me.KryptonLabel1.Text = "..."
        '
        'DataAccessGroupKryptonTextBox
        '
        Me.DataAccessGroupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DataAccessGroupKryptonTextBox.Location = New System.Drawing.Point(243, 267)
        Me.DataAccessGroupKryptonTextBox.MaxLength = 5
        Me.DataAccessGroupKryptonTextBox.Name = "DataAccessGroupKryptonTextBox"
        Me.DataAccessGroupKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DataAccessGroupKryptonTextBox.TabIndex = 11
        '
        'DataAccessGroupLabel
        '
        Me.DataAccessGroupLabel.AutoSize = True
        Me.DataAccessGroupLabel.Location = New System.Drawing.Point(52, 272)
        Me.DataAccessGroupLabel.Name = "DataAccessGroupLabel"
        Me.DataAccessGroupLabel.Size = New System.Drawing.Size(104, 19)
        Me.DataAccessGroupLabel.TabIndex = 10
        Me.DataAccessGroupLabel.Text = "Data Access Group"
        '
        'LOOKUPUI
        '
        Me.Size = New System.Drawing.Size(775, 490)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LOOKUPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LOOKUPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LookupAltKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupAltLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DataAccessGroupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DataAccessGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAGLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
End Class
