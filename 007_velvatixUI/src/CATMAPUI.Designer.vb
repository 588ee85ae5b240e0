<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATMAPUI
    Inherits UIGenPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.FieldHeaderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FieldDescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NonValidatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IsMultiValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FieldIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookupCategoryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CATMAPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.FieldIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupCategoryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.FieldHeaderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FieldDescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NonValidatedKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.IsMultiValueKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CATMAPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.IsMultiValueKryptonCheckBox)
        Me.WP.Controls.Add(Me.IsMultiValueLabel)
        Me.WP.Controls.Add(Me.NonValidatedLabel)
        Me.WP.Controls.Add(Me.NonValidatedKryptonCheckBox)
        Me.WP.Controls.Add(Me.FieldDescriptnLabel)
        Me.WP.Controls.Add(Me.FieldDescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.FieldHeaderLabel)
        Me.WP.Controls.Add(Me.FieldHeaderKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.LookupCategoryLabel)
        Me.WP.Controls.Add(Me.LookupCategoryKryptonTextBox)
        Me.WP.Controls.Add(Me.FieldIdLabel)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'FieldHeaderLabel
        '
        Me.FieldHeaderLabel.AutoSize = True
        Me.FieldHeaderLabel.Location = New System.Drawing.Point(28, 171)
        Me.FieldHeaderLabel.Name = "FieldHeaderLabel"
        Me.FieldHeaderLabel.Size = New System.Drawing.Size(76, 19)
        Me.FieldHeaderLabel.TabIndex = 5
        Me.FieldHeaderLabel.Text = "Field Header:"
        '
        'FieldDescriptnLabel
        '
        Me.FieldDescriptnLabel.AutoSize = True
        Me.FieldDescriptnLabel.Location = New System.Drawing.Point(28, 199)
        Me.FieldDescriptnLabel.Name = "FieldDescriptnLabel"
        Me.FieldDescriptnLabel.Size = New System.Drawing.Size(87, 19)
        Me.FieldDescriptnLabel.TabIndex = 7
        Me.FieldDescriptnLabel.Text = "Field Descriptn:"
        '
        'NonValidatedLabel
        '
        Me.NonValidatedLabel.AutoSize = True
        Me.NonValidatedLabel.Location = New System.Drawing.Point(28, 234)
        Me.NonValidatedLabel.Name = "NonValidatedLabel"
        Me.NonValidatedLabel.Size = New System.Drawing.Size(84, 19)
        Me.NonValidatedLabel.TabIndex = 9
        Me.NonValidatedLabel.Text = "Non Validated:"
        '
        'IsMultiValueLabel
        '
        Me.IsMultiValueLabel.AutoSize = True
        Me.IsMultiValueLabel.Location = New System.Drawing.Point(28, 273)
        Me.IsMultiValueLabel.Name = "IsMultiValueLabel"
        Me.IsMultiValueLabel.Size = New System.Drawing.Size(80, 19)
        Me.IsMultiValueLabel.TabIndex = 9
        Me.IsMultiValueLabel.Text = "Is Multi Value: "
        '
        'FieldIdLabel
        '
        Me.FieldIdLabel.AutoSize = True
        Me.FieldIdLabel.Location = New System.Drawing.Point(28, 61)
        Me.FieldIdLabel.Name = "FieldIdLabel"
        Me.FieldIdLabel.Size = New System.Drawing.Size(49, 19)
        Me.FieldIdLabel.TabIndex = 0
        Me.FieldIdLabel.Text = "Field Id:"
        '
        'LookupCategoryLabel
        '
        Me.LookupCategoryLabel.AutoSize = True
        Me.LookupCategoryLabel.Location = New System.Drawing.Point(28, 120)
        Me.LookupCategoryLabel.Name = "LookupCategoryLabel"
        Me.LookupCategoryLabel.Size = New System.Drawing.Size(58, 19)
        Me.LookupCategoryLabel.TabIndex = 2
        Me.LookupCategoryLabel.Text = "Category:"
        '
        'CATMAPBindingSource
        '
        Me.CATMAPBindingSource.DataSource = GetType(velvatix.BO.CATMAP)
        '
        'FieldIdKryptonTextBox
        '
        Me.FieldIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATMAPBindingSource, "FieldId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FieldIdKryptonTextBox.Location = New System.Drawing.Point(31, 16)
        Me.FieldIdKryptonTextBox.Name = "FieldIdKryptonTextBox"
        Me.FieldIdKryptonTextBox.Size = New System.Drawing.Size(236, 22)
        Me.FieldIdKryptonTextBox.TabIndex = 1
        '
        'LookupCategoryKryptonTextBox
        '
        Me.LookupCategoryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATMAPBindingSource, "LookupCategory", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupCategoryKryptonTextBox.Location = New System.Drawing.Point(254, 120)
        Me.LookupCategoryKryptonTextBox.Name = "LookupCategoryKryptonTextBox"
        Me.LookupCategoryKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupCategoryKryptonTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.FieldIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(223, 45)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(324, 57)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CAT"
        Me.QueryLink1.LinkTextBox = Me.LookupCategoryKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(357, 120)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 5
        '
        'FieldHeaderKryptonTextBox
        '
        Me.FieldHeaderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATMAPBindingSource, "FieldHeader", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FieldHeaderKryptonTextBox.Location = New System.Drawing.Point(254, 168)
        Me.FieldHeaderKryptonTextBox.Name = "FieldHeaderKryptonTextBox"
        Me.FieldHeaderKryptonTextBox.Size = New System.Drawing.Size(172, 22)
        Me.FieldHeaderKryptonTextBox.TabIndex = 2
        '
        'FieldDescriptnKryptonTextBox
        '
        Me.FieldDescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATMAPBindingSource, "FieldDescriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FieldDescriptnKryptonTextBox.Location = New System.Drawing.Point(254, 196)
        Me.FieldDescriptnKryptonTextBox.Name = "FieldDescriptnKryptonTextBox"
        Me.FieldDescriptnKryptonTextBox.Size = New System.Drawing.Size(382, 22)
        Me.FieldDescriptnKryptonTextBox.TabIndex = 3
        '
        'NonValidatedKryptonCheckBox
        '
        Me.NonValidatedKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.NonValidatedKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CATMAPBindingSource, "NonValidated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NonValidatedKryptonCheckBox.Location = New System.Drawing.Point(254, 234)
        Me.NonValidatedKryptonCheckBox.Name = "NonValidatedKryptonCheckBox"
        Me.NonValidatedKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.NonValidatedKryptonCheckBox.TabIndex = 10
        Me.NonValidatedKryptonCheckBox.Text = "_"
        '
        'IsMultiValueKryptonCheckBox
        '
        Me.IsMultiValueKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.IsMultiValueKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CATMAPBindingSource, "IsMultiValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IsMultiValueKryptonCheckBox.Location = New System.Drawing.Point(254, 273)
        Me.IsMultiValueKryptonCheckBox.Name = "IsMultiValueKryptonCheckBox"
        Me.IsMultiValueKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.IsMultiValueKryptonCheckBox.TabIndex = 12
        Me.IsMultiValueKryptonCheckBox.Text = "_"
        '
        'CATMAPUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CATMAPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FieldIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CATMAPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents LookupCategoryKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LookupCategoryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FieldIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents FieldDescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FieldHeaderKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NonValidatedKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents IsMultiValueKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents IsMultiValueLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NonValidatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FieldDescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FieldHeaderLabel As Gizmox.WebGUI.Forms.Label
End Class
