Namespace Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MCTUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MCTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.TemplateCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.HtmlEditor1 = New Gizmox.WebGUI.Forms.RichTextBox()
        Dim TemplateCodeLabel As Gizmox.WebGUI.Forms.Label
        TemplateCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Dim DagLabel As Gizmox.WebGUI.Forms.Label
        DagLabel = New Gizmox.WebGUI.Forms.Label()
        Dim UpdatedLabel As Gizmox.WebGUI.Forms.Label
        UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        CType(Me.MCTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Panel2)
        Me.WP.Controls.Add(Me.Panel1)
        '
        'TemplateCodeLabel
        '
        TemplateCodeLabel.Location = New System.Drawing.Point(12, 16)
        TemplateCodeLabel.Name = "TemplateCodeLabel"
        TemplateCodeLabel.Size = New System.Drawing.Size(89, 19)
        TemplateCodeLabel.TabIndex = 0
        TemplateCodeLabel.Text = "Template Code:"
        '
        'DagLabel
        '
        DagLabel.Location = New System.Drawing.Point(414, 16)
        DagLabel.Name = "DagLabel"
        DagLabel.Size = New System.Drawing.Size(33, 19)
        DagLabel.TabIndex = 2
        DagLabel.Text = "Dag:"
        '
        'UpdatedLabel
        '
        UpdatedLabel.Location = New System.Drawing.Point(684, 16)
        UpdatedLabel.Name = "UpdatedLabel"
        UpdatedLabel.Size = New System.Drawing.Size(56, 19)
        UpdatedLabel.TabIndex = 4
        UpdatedLabel.Text = "Updated:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.QueryLink2)
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(UpdatedLabel)
        Me.Panel1.Controls.Add(Me.UpdatedKryptonTextBox)
        Me.Panel1.Controls.Add(DagLabel)
        Me.Panel1.Controls.Add(Me.DagKryptonTextBox)
        Me.Panel1.Controls.Add(TemplateCodeLabel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 59)
        Me.Panel1.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DA"
        Me.QueryLink2.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(631, 13)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select DAG"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 34
        Me.QueryLink2.TabStop = False
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCTBindingSource, "Dag", True))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(524, 13)
        Me.DagKryptonTextBox.MaxLength = 5
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 3
        '
        'MCTBindingSource
        '
        Me.MCTBindingSource.DataSource = GetType(velvatix.BO.Mail.MCT)
        '
        'key
        '
        Me.key.Controls.Add(Me.TemplateCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(152, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(177, 39)
        Me.key.TabIndex = 6
        '
        'TemplateCodeKryptonTextBox
        '
        Me.TemplateCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCTBindingSource, "TemplateCode", True))
        Me.TemplateCodeKryptonTextBox.Location = New System.Drawing.Point(27, 7)
        Me.TemplateCodeKryptonTextBox.Name = "TemplateCodeKryptonTextBox"
        Me.TemplateCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TemplateCodeKryptonTextBox.TabIndex = 1
        '
        'UpdatedKryptonTextBox
        '
        Me.UpdatedKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCTBindingSource, "Updated", True))
        Me.UpdatedKryptonTextBox.Location = New System.Drawing.Point(809, 13)
        Me.UpdatedKryptonTextBox.Name = "UpdatedKryptonTextBox"
        Me.UpdatedKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedKryptonTextBox.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.HtmlEditor1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Panel2.Size = New System.Drawing.Size(974, 559)
        Me.Panel2.TabIndex = 1
        '
        'HtmlEditor1
        '
        Me.HtmlEditor1.BackColor = System.Drawing.Color.Transparent
        Me.HtmlEditor1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.HtmlEditor1.Location = New System.Drawing.Point(10, 10)
        Me.HtmlEditor1.Name = "HtmlEditor1"
        Me.HtmlEditor1.Size = New System.Drawing.Size(954, 539)
        Me.HtmlEditor1.TabIndex = 10
        '
        'MCTUI
        '
        Me.Name = "MCTUI"
        CType(Me.MCTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.key.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TemplateCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MCTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents UpdatedKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents HtmlEditor1 As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink

End Class
End Namespace
