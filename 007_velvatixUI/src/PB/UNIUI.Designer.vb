Namespace PB


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UNIUI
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.LookupAltLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LOOKUPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupAltKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.StatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataAccessGroupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataAccessGroupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DAGLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LOOKUPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DAGLink)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.DataAccessGroupLabel)
        Me.WP.Controls.Add(Me.StatusLabel)
        Me.WP.Controls.Add(Me.DataAccessGroupKryptonTextBox)
        Me.WP.Controls.Add(Me.StatusKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.LookupAltLabel)
        Me.WP.Controls.Add(Me.LookupAltKryptonTextBox)
        Me.WP.Controls.Add(Me.Descriptn1Label)
        Me.WP.Controls.Add(Me.Descriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CodeLabel)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(38, 46)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(50, 20)
        Me.CodeLabel.TabIndex = 0
        Me.CodeLabel.Text = "Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(38, 160)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(76, 20)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'Descriptn1Label
        '
        Me.Descriptn1Label.AutoSize = True
        Me.Descriptn1Label.Location = New System.Drawing.Point(38, 191)
        Me.Descriptn1Label.Name = "Descriptn1Label"
        Me.Descriptn1Label.Size = New System.Drawing.Size(84, 20)
        Me.Descriptn1Label.TabIndex = 4
        Me.Descriptn1Label.Text = "Descriptn1:"
        '
        'LookupAltLabel
        '
        Me.LookupAltLabel.AutoSize = True
        Me.LookupAltLabel.Location = New System.Drawing.Point(38, 114)
        Me.LookupAltLabel.Name = "LookupAltLabel"
        Me.LookupAltLabel.Size = New System.Drawing.Size(83, 20)
        Me.LookupAltLabel.TabIndex = 6
        Me.LookupAltLabel.Text = "Lookup Alt:"
        '
        'CodeKryptonTextBox
        '
        Me.CodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CodeKryptonTextBox.Location = New System.Drawing.Point(26, 16)
        Me.CodeKryptonTextBox.MaxLength = 15
        Me.CodeKryptonTextBox.Name = "CodeKryptonTextBox"
        Me.CodeKryptonTextBox.Size = New System.Drawing.Size(116, 23)
        Me.CodeKryptonTextBox.TabIndex = 1
        '
        'LOOKUPBindingSource
        '
        Me.LOOKUPBindingSource.DataSource = GetType(velvatix.BO.LOOKUP)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(282, 160)
        Me.DescriptnKryptonTextBox.MaxLength = 50
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(492, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 2
        '
        'Descriptn1KryptonTextBox
        '
        Me.Descriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Descriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn1KryptonTextBox.Location = New System.Drawing.Point(282, 191)
        Me.Descriptn1KryptonTextBox.MaxLength = 50
        Me.Descriptn1KryptonTextBox.Name = "Descriptn1KryptonTextBox"
        Me.Descriptn1KryptonTextBox.Size = New System.Drawing.Size(492, 23)
        Me.Descriptn1KryptonTextBox.TabIndex = 3
        '
        'LookupAltKryptonTextBox
        '
        Me.LookupAltKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "LookupAlt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupAltKryptonTextBox.Location = New System.Drawing.Point(282, 114)
        Me.LookupAltKryptonTextBox.MaxLength = 10
        Me.LookupAltKryptonTextBox.Name = "LookupAltKryptonTextBox"
        Me.LookupAltKryptonTextBox.Size = New System.Drawing.Size(116, 23)
        Me.LookupAltKryptonTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.CodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(256, 30)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(186, 49)
        Me.key.TabIndex = 0
        '
        'StatusKryptonTextBox
        '
        Me.StatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "Status", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StatusKryptonTextBox.Location = New System.Drawing.Point(282, 244)
        Me.StatusKryptonTextBox.Name = "StatusKryptonTextBox"
        Me.StatusKryptonTextBox.Size = New System.Drawing.Size(64, 23)
        Me.StatusKryptonTextBox.TabIndex = 4
        '
        'DataAccessGroupKryptonTextBox
        '
        Me.DataAccessGroupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LOOKUPBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DataAccessGroupKryptonTextBox.Location = New System.Drawing.Point(282, 295)
        Me.DataAccessGroupKryptonTextBox.Name = "DataAccessGroupKryptonTextBox"
        Me.DataAccessGroupKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DataAccessGroupKryptonTextBox.TabIndex = 5
        '
        'DataAccessGroupLabel
        '
        Me.DataAccessGroupLabel.AutoSize = True
        Me.DataAccessGroupLabel.Location = New System.Drawing.Point(38, 295)
        Me.DataAccessGroupLabel.Name = "DataAccessGroupLabel"
        Me.DataAccessGroupLabel.Size = New System.Drawing.Size(136, 20)
        Me.DataAccessGroupLabel.TabIndex = 13
        Me.DataAccessGroupLabel.Text = "Data Access Group"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(38, 244)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(136, 20)
        Me.StatusLabel.TabIndex = 12
        Me.StatusLabel.Text = "Status:"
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
        Me.DAGLink.Location = New System.Drawing.Point(389, 298)
        Me.DAGLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DAGLink.Name = "DAGLink"
        Me.DAGLink.Prompt = "Select Account Code"
        Me.DAGLink.Size = New System.Drawing.Size(29, 22)
        Me.DAGLink.TabIndex = 15
        Me.DAGLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(425, 300)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 14
        Me.KryptonLabel1.Text = "..."
        '
        'UNIUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LOOKUPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LOOKUPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LookupAltKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DataAccessGroupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DataAccessGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAGLink As QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupAltLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CodeLabel As Gizmox.WebGUI.Forms.Label
End Class


End Namespace
