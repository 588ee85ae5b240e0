Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NDUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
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
        Me.NDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CategoryTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubCategoryTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaskTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ShortDescTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.NDLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalCategory = New Gizmox.WebGUI.Forms.Label()
        Me.SubCategory = New Gizmox.WebGUI.Forms.Label()
        Me.Mask = New Gizmox.WebGUI.Forms.Label()
        Me.ShortDescriptn = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.NonValidated = New Gizmox.WebGUI.Forms.Label()
        Me.AmendAllowed = New Gizmox.WebGUI.Forms.Label()
        Me.NonValidatedCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AmendableCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.NDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.AmendableCheckBox)
        Me.WP.Controls.Add(Me.NonValidatedCheckBox)
        Me.WP.Controls.Add(Me.AmendAllowed)
        Me.WP.Controls.Add(Me.NonValidated)
        Me.WP.Controls.Add(Me.Descriptn)
        Me.WP.Controls.Add(Me.ShortDescriptn)
        Me.WP.Controls.Add(Me.Mask)
        Me.WP.Controls.Add(Me.SubCategory)
        Me.WP.Controls.Add(Me.AnalCategory)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ShortDescTextBox)
        Me.WP.Controls.Add(Me.MaskTextBox)
        Me.WP.Controls.Add(Me.DescriptionTextBox)
        '
        'WorkPart
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'NDBindingSource
        '
        Me.NDBindingSource.DataSource = GetType(velvatix.BO.LA.ND)
        '
        'CategoryTextBox
        '
        Me.CategoryTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CategoryTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NDBindingSource, "Category", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CategoryTextBox.Location = New System.Drawing.Point(24, 3)
        Me.CategoryTextBox.MaxLength = 2
        Me.CategoryTextBox.Name = "CategoryTextBox"
        Me.CategoryTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CategoryTextBox.TabIndex = 1
        '
        'SubCategoryTextBox
        '
        Me.SubCategoryTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NDBindingSource, "SubCategory", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubCategoryTextBox.Location = New System.Drawing.Point(24, 31)
        Me.SubCategoryTextBox.MaxLength = 1
        Me.SubCategoryTextBox.Name = "SubCategoryTextBox"
        Me.SubCategoryTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SubCategoryTextBox.TabIndex = 2
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NDBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(361, 159)
        Me.DescriptionTextBox.MaxLength = 30
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(407, 23)
        Me.DescriptionTextBox.TabIndex = 5
        '
        'MaskTextBox
        '
        Me.MaskTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NDBindingSource, "Mask", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaskTextBox.Location = New System.Drawing.Point(361, 106)
        Me.MaskTextBox.MaxLength = 5
        Me.MaskTextBox.Name = "MaskTextBox"
        Me.MaskTextBox.Size = New System.Drawing.Size(100, 23)
        Me.MaskTextBox.TabIndex = 3
        '
        'ShortDescTextBox
        '
        Me.ShortDescTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NDBindingSource, "ShortDesc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ShortDescTextBox.Location = New System.Drawing.Point(361, 190)
        Me.ShortDescTextBox.MaxLength = 5
        Me.ShortDescTextBox.Name = "ShortDescTextBox"
        Me.ShortDescTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ShortDescTextBox.TabIndex = 6
        '
        'key
        '
        Me.key.Controls.Add(Me.NDLink)
        Me.key.Controls.Add(Me.CategoryTextBox)
        Me.key.Controls.Add(Me.SubCategoryTextBox)
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Location = New System.Drawing.Point(337, 41)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(440, 59)
        Me.key.TabIndex = 0
        '
        'NDLink
        '
        Me.NDLink.AutoSize = True
        Me.NDLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink.BackColor = System.Drawing.Color.Transparent
        Me.NDLink.DescriptionLabel = Me.KryptonLabel1
        Me.NDLink.LinkLabel = Nothing
        Me.NDLink.LinkSourceCode = "ND"
        Me.NDLink.LinkTextBox = Me.CategoryTextBox
        Me.NDLink.Location = New System.Drawing.Point(126, 5)
        Me.NDLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink.Name = "NDLink"
        Me.NDLink.Prompt = ""
        Me.NDLink.Size = New System.Drawing.Size(29, 21)
        Me.NDLink.TabIndex = 3
        Me.NDLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(159, 6)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(19, 13)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'AnalCategory
        '
        Me.AnalCategory.AutoSize = True
        Me.AnalCategory.Location = New System.Drawing.Point(50, 47)
        Me.AnalCategory.Name = "AnalCategory"
        Me.AnalCategory.Size = New System.Drawing.Size(127, 20)
        Me.AnalCategory.TabIndex = 0
        Me.AnalCategory.Text = "Analysis Category"
        '
        'SubCategory
        '
        Me.SubCategory.AutoSize = True
        Me.SubCategory.Location = New System.Drawing.Point(50, 75)
        Me.SubCategory.Name = "SubCategory"
        Me.SubCategory.Size = New System.Drawing.Size(99, 20)
        Me.SubCategory.TabIndex = 0
        Me.SubCategory.Text = "Sub Category"
        '
        'Mask
        '
        Me.Mask.AutoSize = True
        Me.Mask.Location = New System.Drawing.Point(50, 109)
        Me.Mask.Name = "Mask"
        Me.Mask.Size = New System.Drawing.Size(46, 20)
        Me.Mask.TabIndex = 0
        Me.Mask.Text = "Mask"
        '
        'ShortDescriptn
        '
        Me.ShortDescriptn.AutoSize = True
        Me.ShortDescriptn.Location = New System.Drawing.Point(50, 189)
        Me.ShortDescriptn.Name = "ShortDescriptn"
        Me.ShortDescriptn.Size = New System.Drawing.Size(122, 20)
        Me.ShortDescriptn.TabIndex = 0
        Me.ShortDescriptn.Text = "Short Description"
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(50, 158)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(83, 20)
        Me.Descriptn.TabIndex = 0
        Me.Descriptn.Text = "Description"
        '
        'NonValidated
        '
        Me.NonValidated.AutoSize = True
        Me.NonValidated.Location = New System.Drawing.Point(50, 232)
        Me.NonValidated.Name = "NonValidated"
        Me.NonValidated.Size = New System.Drawing.Size(102, 20)
        Me.NonValidated.TabIndex = 0
        Me.NonValidated.Text = "Non Validated "
        '
        'AmendAllowed
        '
        Me.AmendAllowed.AutoSize = True
        Me.AmendAllowed.Location = New System.Drawing.Point(50, 263)
        Me.AmendAllowed.Name = "AmendAllowed"
        Me.AmendAllowed.Size = New System.Drawing.Size(111, 20)
        Me.AmendAllowed.TabIndex = 0
        Me.AmendAllowed.Text = "Amend Allowed"
        '
        'NonValidatedCheckBox
        '
        Me.NonValidatedCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.NonValidatedCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.NDBindingSource, "NonValidated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NonValidatedCheckBox.Location = New System.Drawing.Point(361, 232)
        Me.NonValidatedCheckBox.Name = "NonValidatedCheckBox"
        Me.NonValidatedCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.NonValidatedCheckBox.TabIndex = 7
        '
        'AmendableCheckBox
        '
        Me.AmendableCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AmendableCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.NDBindingSource, "Amendable", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmendableCheckBox.Location = New System.Drawing.Point(361, 262)
        Me.AmendableCheckBox.Name = "AmendableCheckBox"
        Me.AmendableCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.AmendableCheckBox.TabIndex = 8
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.NDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CategoryTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ShortDescTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaskTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubCategoryTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ShortDescriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Mask As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubCategory As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalCategory As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AmendAllowed As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NonValidated As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NonValidatedCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents NDLink As velvatix.UI.QueryLink
    Friend WithEvents AmendableCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
