<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATEGORYUI
    Inherits UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    '' NOTE: The following procedure is required by the Component Designer
    '' It can be modified using the Component Designer.
    '' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.NonValidatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LenLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InfoQdIDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InfoDescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InfoDescriptn1Label = New Gizmox.WebGUI.Forms.Label()
        Me.InfoLookupAltLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InfoStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.DataSourceLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.InfoCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LookupCategoryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HeaderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CATEGORYBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LookupCategoryTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HeaderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.NonValidatedKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.LenKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InfoQdIDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InfoDescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InfoDescriptn1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InfoLookupAltKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InfoStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.DescriptnLink = New velvatix.UI.QueryLink()
        Me.Descriptn1Link = New velvatix.UI.QueryLink()
        Me.LookupAltLink = New velvatix.UI.QueryLink()
        Me.StatusLink = New velvatix.UI.QueryLink()
        Me.InfoCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CodeLink = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CATEGORYBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.InfoCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.StatusLink)
        Me.WP.Controls.Add(Me.Descriptn1Link)
        Me.WP.Controls.Add(Me.LookupAltLink)
        Me.WP.Controls.Add(Me.CodeLink)
        Me.WP.Controls.Add(Me.DescriptnLink)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.InfoStatusLabel)
        Me.WP.Controls.Add(Me.InfoStatusKryptonTextBox)
        Me.WP.Controls.Add(Me.InfoLookupAltLabel)
        Me.WP.Controls.Add(Me.InfoLookupAltKryptonTextBox)
        Me.WP.Controls.Add(Me.InfoDescriptn1Label)
        Me.WP.Controls.Add(Me.InfoDescriptn1KryptonTextBox)
        Me.WP.Controls.Add(Me.InfoDescriptnLabel)
        Me.WP.Controls.Add(Me.InfoDescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.InfoCodeLabel)
        Me.WP.Controls.Add(Me.InfoQdIDLabel)
        Me.WP.Controls.Add(Me.InfoQdIDTextBox)
        Me.WP.Controls.Add(Me.LenKryptonTextBox)
        Me.WP.Controls.Add(Me.DataSourceLabel1)
        Me.WP.Controls.Add(Me.LenLabel)
        Me.WP.Controls.Add(Me.NonValidatedLabel)
        Me.WP.Controls.Add(Me.NonValidatedKryptonCheckBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.HeaderLabel)
        Me.WP.Controls.Add(Me.HeaderKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.LookupCategoryLabel)
        Me.WP.Size = New System.Drawing.Size(727, 492)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(729, 578)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'NonValidatedLabel
        '
        Me.NonValidatedLabel.AutoSize = True
        Me.NonValidatedLabel.Location = New System.Drawing.Point(30, 136)
        Me.NonValidatedLabel.Name = "NonValidatedLabel"
        Me.NonValidatedLabel.Size = New System.Drawing.Size(84, 19)
        Me.NonValidatedLabel.TabIndex = 12
        Me.NonValidatedLabel.Text = "Non Validated:"
        '
        'LenLabel
        '
        Me.LenLabel.AutoSize = True
        Me.LenLabel.Location = New System.Drawing.Point(30, 178)
        Me.LenLabel.Name = "LenLabel"
        Me.LenLabel.Size = New System.Drawing.Size(45, 19)
        Me.LenLabel.TabIndex = 12
        Me.LenLabel.Text = "Length"
        '
        'InfoQdIDLabel
        '
        Me.InfoQdIDLabel.AutoSize = True
        Me.InfoQdIDLabel.Location = New System.Drawing.Point(30, 266)
        Me.InfoQdIDLabel.Name = "InfoQdIDLabel"
        Me.InfoQdIDLabel.Size = New System.Drawing.Size(65, 19)
        Me.InfoQdIDLabel.TabIndex = 13
        Me.InfoQdIDLabel.Text = "Info Qd ID:"
        '
        'InfoDescriptnLabel
        '
        Me.InfoDescriptnLabel.AutoSize = True
        Me.InfoDescriptnLabel.Location = New System.Drawing.Point(30, 349)
        Me.InfoDescriptnLabel.Name = "InfoDescriptnLabel"
        Me.InfoDescriptnLabel.Size = New System.Drawing.Size(83, 19)
        Me.InfoDescriptnLabel.TabIndex = 14
        Me.InfoDescriptnLabel.Text = "Info Descriptn:"
        '
        'InfoDescriptn1Label
        '
        Me.InfoDescriptn1Label.AutoSize = True
        Me.InfoDescriptn1Label.Location = New System.Drawing.Point(30, 380)
        Me.InfoDescriptn1Label.Name = "InfoDescriptn1Label"
        Me.InfoDescriptn1Label.Size = New System.Drawing.Size(89, 19)
        Me.InfoDescriptn1Label.TabIndex = 15
        Me.InfoDescriptn1Label.Text = "Info Descriptn1:"
        '
        'InfoLookupAltLabel
        '
        Me.InfoLookupAltLabel.AutoSize = True
        Me.InfoLookupAltLabel.Location = New System.Drawing.Point(30, 411)
        Me.InfoLookupAltLabel.Name = "InfoLookupAltLabel"
        Me.InfoLookupAltLabel.Size = New System.Drawing.Size(90, 19)
        Me.InfoLookupAltLabel.TabIndex = 16
        Me.InfoLookupAltLabel.Text = "Info Lookup Alt:"
        '
        'InfoStatusLabel
        '
        Me.InfoStatusLabel.AutoSize = True
        Me.InfoStatusLabel.Location = New System.Drawing.Point(30, 442)
        Me.InfoStatusLabel.Name = "InfoStatusLabel"
        Me.InfoStatusLabel.Size = New System.Drawing.Size(66, 19)
        Me.InfoStatusLabel.TabIndex = 18
        Me.InfoStatusLabel.Text = "Info Status:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(383, 272)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 97
        Me.KryptonLabel5.Text = "..."
        '
        'DataSourceLabel1
        '
        Me.DataSourceLabel1.AutoSize = True
        Me.DataSourceLabel1.CustomStyle = "stTitle"
        Me.DataSourceLabel1.Location = New System.Drawing.Point(30, 215)
        Me.DataSourceLabel1.Name = "DataSourceLabel1"
        Me.DataSourceLabel1.Size = New System.Drawing.Size(107, 27)
        Me.DataSourceLabel1.TabIndex = 12
        Me.DataSourceLabel1.Text = "DataSource"
        '
        'InfoCodeLabel
        '
        Me.InfoCodeLabel.AutoSize = True
        Me.InfoCodeLabel.Location = New System.Drawing.Point(30, 318)
        Me.InfoCodeLabel.Name = "InfoCodeLabel"
        Me.InfoCodeLabel.Size = New System.Drawing.Size(59, 19)
        Me.InfoCodeLabel.TabIndex = 13
        Me.InfoCodeLabel.Text = "Info Code"
        '
        'LookupCategoryLabel
        '
        Me.LookupCategoryLabel.AutoSize = True
        Me.LookupCategoryLabel.Location = New System.Drawing.Point(30, 32)
        Me.LookupCategoryLabel.Name = "LookupCategoryLabel"
        Me.LookupCategoryLabel.Size = New System.Drawing.Size(58, 19)
        Me.LookupCategoryLabel.TabIndex = 0
        Me.LookupCategoryLabel.Text = "Category:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(30, 110)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Location = New System.Drawing.Point(30, 82)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(49, 19)
        Me.HeaderLabel.TabIndex = 4
        Me.HeaderLabel.Text = "Header:"
        '
        'CATEGORYBindingSource
        '
        Me.CATEGORYBindingSource.DataSource = GetType(velvatix.BO.CATEGORY)
        '
        'LookupCategoryTextBox
        '
        Me.LookupCategoryTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "LookupCategory", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupCategoryTextBox.Location = New System.Drawing.Point(42, 10)
        Me.LookupCategoryTextBox.MaxLength = 10
        Me.LookupCategoryTextBox.Name = "LookupCategoryTextBox"
        Me.LookupCategoryTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupCategoryTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(248, 110)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 2
        '
        'HeaderKryptonTextBox
        '
        Me.HeaderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "Header", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HeaderKryptonTextBox.Location = New System.Drawing.Point(248, 82)
        Me.HeaderKryptonTextBox.Name = "HeaderKryptonTextBox"
        Me.HeaderKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.HeaderKryptonTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.LookupCategoryTextBox)
        Me.key.Location = New System.Drawing.Point(206, 22)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(228, 41)
        Me.key.TabIndex = 0
        '
        'NonValidatedKryptonCheckBox
        '
        Me.NonValidatedKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.NonValidatedKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CATEGORYBindingSource, "NonValidated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NonValidatedKryptonCheckBox.Location = New System.Drawing.Point(248, 139)
        Me.NonValidatedKryptonCheckBox.Name = "NonValidatedKryptonCheckBox"
        Me.NonValidatedKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.NonValidatedKryptonCheckBox.TabIndex = 3
        Me.NonValidatedKryptonCheckBox.Text = "_"
        '
        'LenKryptonTextBox
        '
        Me.LenKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "Len", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LenKryptonTextBox.Location = New System.Drawing.Point(248, 176)
        Me.LenKryptonTextBox.Name = "LenKryptonTextBox"
        Me.LenKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LenKryptonTextBox.TabIndex = 4
        '
        'InfoQdIDTextBox
        '
        Me.InfoQdIDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoQdID", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoQdIDTextBox.Location = New System.Drawing.Point(249, 269)
        Me.InfoQdIDTextBox.Name = "InfoQdIDTextBox"
        Me.InfoQdIDTextBox.Size = New System.Drawing.Size(100, 22)
        Me.InfoQdIDTextBox.TabIndex = 5
        '
        'InfoDescriptnKryptonTextBox
        '
        Me.InfoDescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoDescriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoDescriptnKryptonTextBox.Location = New System.Drawing.Point(248, 346)
        Me.InfoDescriptnKryptonTextBox.MaxLength = 50
        Me.InfoDescriptnKryptonTextBox.Name = "InfoDescriptnKryptonTextBox"
        Me.InfoDescriptnKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.InfoDescriptnKryptonTextBox.TabIndex = 7
        '
        'InfoDescriptn1KryptonTextBox
        '
        Me.InfoDescriptn1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoDescriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoDescriptn1KryptonTextBox.Location = New System.Drawing.Point(248, 377)
        Me.InfoDescriptn1KryptonTextBox.MaxLength = 50
        Me.InfoDescriptn1KryptonTextBox.Name = "InfoDescriptn1KryptonTextBox"
        Me.InfoDescriptn1KryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.InfoDescriptn1KryptonTextBox.TabIndex = 8
        '
        'InfoLookupAltKryptonTextBox
        '
        Me.InfoLookupAltKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoLookupAlt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoLookupAltKryptonTextBox.Location = New System.Drawing.Point(248, 408)
        Me.InfoLookupAltKryptonTextBox.MaxLength = 50
        Me.InfoLookupAltKryptonTextBox.Name = "InfoLookupAltKryptonTextBox"
        Me.InfoLookupAltKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.InfoLookupAltKryptonTextBox.TabIndex = 9
        '
        'InfoStatusKryptonTextBox
        '
        Me.InfoStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoStatusKryptonTextBox.Location = New System.Drawing.Point(248, 439)
        Me.InfoStatusKryptonTextBox.MaxLength = 50
        Me.InfoStatusKryptonTextBox.Name = "InfoStatusKryptonTextBox"
        Me.InfoStatusKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.InfoStatusKryptonTextBox.TabIndex = 10
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "QD"
        Me.QueryLink2.LinkTextBox = Me.InfoQdIDTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(356, 269)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 98
        '
        'DescriptnLink
        '
        Me.DescriptnLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DescriptnLink.BackColor = System.Drawing.Color.Transparent
        Me.DescriptnLink.DescriptionLabel = Nothing
        Me.DescriptnLink.LinkLabel = Nothing
        Me.DescriptnLink.LinkSourceCode = "00"
        Me.DescriptnLink.LinkTextBox = Me.InfoDescriptnKryptonTextBox
        Me.DescriptnLink.Location = New System.Drawing.Point(648, 346)
        Me.DescriptnLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DescriptnLink.Name = "DescriptnLink"
        Me.DescriptnLink.Prompt = ""
        Me.DescriptnLink.Size = New System.Drawing.Size(27, 23)
        Me.DescriptnLink.TabIndex = 99
        '
        'Descriptn1Link
        '
        Me.Descriptn1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Descriptn1Link.BackColor = System.Drawing.Color.Transparent
        Me.Descriptn1Link.DescriptionLabel = Nothing
        Me.Descriptn1Link.LinkLabel = Nothing
        Me.Descriptn1Link.LinkSourceCode = "00"
        Me.Descriptn1Link.LinkTextBox = Me.InfoDescriptn1KryptonTextBox
        Me.Descriptn1Link.Location = New System.Drawing.Point(648, 377)
        Me.Descriptn1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Descriptn1Link.Name = "Descriptn1Link"
        Me.Descriptn1Link.Prompt = ""
        Me.Descriptn1Link.Size = New System.Drawing.Size(27, 23)
        Me.Descriptn1Link.TabIndex = 99
        '
        'LookupAltLink
        '
        Me.LookupAltLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LookupAltLink.BackColor = System.Drawing.Color.Transparent
        Me.LookupAltLink.DescriptionLabel = Nothing
        Me.LookupAltLink.LinkLabel = Nothing
        Me.LookupAltLink.LinkSourceCode = "00"
        Me.LookupAltLink.LinkTextBox = Me.InfoLookupAltKryptonTextBox
        Me.LookupAltLink.Location = New System.Drawing.Point(648, 405)
        Me.LookupAltLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.LookupAltLink.Name = "LookupAltLink"
        Me.LookupAltLink.Prompt = ""
        Me.LookupAltLink.Size = New System.Drawing.Size(27, 23)
        Me.LookupAltLink.TabIndex = 99
        '
        'StatusLink
        '
        Me.StatusLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.StatusLink.BackColor = System.Drawing.Color.Transparent
        Me.StatusLink.DescriptionLabel = Nothing
        Me.StatusLink.LinkLabel = Nothing
        Me.StatusLink.LinkSourceCode = "00"
        Me.StatusLink.LinkTextBox = Me.InfoStatusKryptonTextBox
        Me.StatusLink.Location = New System.Drawing.Point(648, 436)
        Me.StatusLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.StatusLink.Name = "StatusLink"
        Me.StatusLink.Prompt = ""
        Me.StatusLink.Size = New System.Drawing.Size(27, 23)
        Me.StatusLink.TabIndex = 99
        '
        'InfoCodeKryptonTextBox
        '
        Me.InfoCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CATEGORYBindingSource, "InfoCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InfoCodeKryptonTextBox.Location = New System.Drawing.Point(248, 315)
        Me.InfoCodeKryptonTextBox.MaxLength = 50
        Me.InfoCodeKryptonTextBox.Name = "InfoCodeKryptonTextBox"
        Me.InfoCodeKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.InfoCodeKryptonTextBox.TabIndex = 6
        '
        'CodeLink
        '
        Me.CodeLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CodeLink.BackColor = System.Drawing.Color.Transparent
        Me.CodeLink.DescriptionLabel = Nothing
        Me.CodeLink.LinkLabel = Nothing
        Me.CodeLink.LinkSourceCode = "00"
        Me.CodeLink.LinkTextBox = Me.InfoCodeKryptonTextBox
        Me.CodeLink.Location = New System.Drawing.Point(648, 315)
        Me.CodeLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CodeLink.Name = "CodeLink"
        Me.CodeLink.Prompt = ""
        Me.CodeLink.Size = New System.Drawing.Size(27, 23)
        Me.CodeLink.TabIndex = 99
        '
        'CATEGORYUI
        '
        Me.Size = New System.Drawing.Size(729, 578)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CATEGORYBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LookupCategoryTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CATEGORYBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents HeaderKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents HeaderLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookupCategoryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NonValidatedKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents LenKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InfoStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InfoLookupAltKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InfoDescriptn1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InfoDescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InfoQdIDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents StatusLink As velvatix.UI.QueryLink
    Friend WithEvents Descriptn1Link As velvatix.UI.QueryLink
    Friend WithEvents LookupAltLink As velvatix.UI.QueryLink
    Friend WithEvents DescriptnLink As velvatix.UI.QueryLink
    Friend WithEvents InfoCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CodeLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoLookupAltLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoDescriptn1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoDescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InfoQdIDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataSourceLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LenLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NonValidatedLabel As Gizmox.WebGUI.Forms.Label

End Class
