Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NCUI
    Inherits velvatix.UI.UIGenPart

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
        Me.CategoryTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NCBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.NCLink = New velvatix.UI.QueryLink()
        Me.NDLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BudgetCheckTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Data1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ANAL_CATEGORY = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_CODE = New Gizmox.WebGUI.Forms.Label()
        Me.DESCRIPTN = New Gizmox.WebGUI.Forms.Label()
        Me.LOOKUP = New Gizmox.WebGUI.Forms.Label()
        Me.ProhbPost = New Gizmox.WebGUI.Forms.Label()
        Me.BUDGET_CHECK = New Gizmox.WebGUI.Forms.Label()
        Me.BUDGET_STOP = New Gizmox.WebGUI.Forms.Label()
        Me.DAG = New Gizmox.WebGUI.Forms.Label()
        Me.ProhbPostCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.BudgetStopCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DALink = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.NCBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DALink)
        Me.WP.Controls.Add(Me.BudgetStopCheckBox)
        Me.WP.Controls.Add(Me.ProhbPostCheckBox)
        Me.WP.Controls.Add(Me.ProhbPost)
        Me.WP.Controls.Add(Me.LOOKUP)
        Me.WP.Controls.Add(Me.DESCRIPTN)
        Me.WP.Controls.Add(Me.ANAL_CODE)
        Me.WP.Controls.Add(Me.BUDGET_STOP)
        Me.WP.Controls.Add(Me.BUDGET_CHECK)
        Me.WP.Controls.Add(Me.DAG)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.ANAL_CATEGORY)
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.NameTextBox)
        Me.WP.Controls.Add(Me.BudgetCheckTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.Data1TextBox)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CategoryTextBox
        '
        Me.CategoryTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CategoryTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "Category", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CategoryTextBox.Location = New System.Drawing.Point(32, 3)
        Me.CategoryTextBox.MaxLength = 2
        Me.CategoryTextBox.Name = "CategoryTextBox"
        Me.CategoryTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CategoryTextBox.TabIndex = 0
        '
        'NCBindingSource
        '
        Me.NCBindingSource.DataSource = GetType(velvatix.BO.LA.NC)
        '
        'CodeTextBox
        '
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(32, 31)
        Me.CodeTextBox.MaxLength = 15
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CodeTextBox.TabIndex = 2
        '
        'key
        '
        Me.key.Controls.Add(Me.NCLink)
        Me.key.Controls.Add(Me.NDLink)
        Me.key.Controls.Add(Me.CategoryTextBox)
        Me.key.Controls.Add(Me.CodeTextBox)
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Location = New System.Drawing.Point(269, 25)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(423, 62)
        Me.key.TabIndex = 1
        '
        'NCLink
        '
        Me.NCLink.AutoSize = True
        Me.NCLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NCLink.BackColor = System.Drawing.Color.Transparent
        Me.NCLink.DescriptionLabel = Nothing
        Me.NCLink.LinkLabel = Nothing
        Me.NCLink.LinkSourceCode = "NC"
        Me.NCLink.LinkTextBox = Me.CodeTextBox
        Me.NCLink.Location = New System.Drawing.Point(133, 31)
        Me.NCLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NCLink.Name = "NCLink"
        Me.NCLink.Prompt = "Select Analysis Category"
        Me.NCLink.Size = New System.Drawing.Size(29, 23)
        Me.NCLink.TabIndex = 3
        Me.NCLink.TabStop = False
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
        Me.NDLink.Location = New System.Drawing.Point(133, 3)
        Me.NDLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink.Name = "NDLink"
        Me.NDLink.Prompt = "Select Analysis Category"
        Me.NDLink.Size = New System.Drawing.Size(29, 23)
        Me.NDLink.TabIndex = 3
        Me.NDLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(157, 6)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(19, 13)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.249999!)
        Me.NameTextBox.Location = New System.Drawing.Point(301, 93)
        Me.NameTextBox.MaxLength = 30
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(516, 23)
        Me.NameTextBox.TabIndex = 3
        Me.NameTextBox.WordWrap = False
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(301, 144)
        Me.LookupTextBox.MaxLength = 10
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupTextBox.TabIndex = 4
        '
        'BudgetCheckTextBox
        '
        Me.BudgetCheckTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "BudgetCheck", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetCheckTextBox.Location = New System.Drawing.Point(301, 269)
        Me.BudgetCheckTextBox.MaxLength = 1
        Me.BudgetCheckTextBox.Name = "BudgetCheckTextBox"
        Me.BudgetCheckTextBox.Size = New System.Drawing.Size(28, 23)
        Me.BudgetCheckTextBox.TabIndex = 7
        '
        'Data1TextBox
        '
        Me.Data1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NCBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Data1TextBox.Location = New System.Drawing.Point(301, 206)
        Me.Data1TextBox.Name = "Data1TextBox"
        Me.Data1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.Data1TextBox.TabIndex = 6
        '
        'ANAL_CATEGORY
        '
        Me.ANAL_CATEGORY.Location = New System.Drawing.Point(48, 31)
        Me.ANAL_CATEGORY.Name = "ANAL_CATEGORY"
        Me.ANAL_CATEGORY.Size = New System.Drawing.Size(218, 20)
        Me.ANAL_CATEGORY.TabIndex = 0
        Me.ANAL_CATEGORY.Text = "Category"
        '
        'ANAL_CODE
        '
        Me.ANAL_CODE.Location = New System.Drawing.Point(48, 59)
        Me.ANAL_CODE.Name = "ANAL_CODE"
        Me.ANAL_CODE.Size = New System.Drawing.Size(218, 20)
        Me.ANAL_CODE.TabIndex = 0
        Me.ANAL_CODE.Text = "Code"
        '
        'DESCRIPTN
        '
        Me.DESCRIPTN.Location = New System.Drawing.Point(48, 96)
        Me.DESCRIPTN.Name = "DESCRIPTN"
        Me.DESCRIPTN.Size = New System.Drawing.Size(218, 20)
        Me.DESCRIPTN.TabIndex = 0
        Me.DESCRIPTN.Text = "Description"
        '
        'LOOKUP
        '
        Me.LOOKUP.Location = New System.Drawing.Point(48, 148)
        Me.LOOKUP.Name = "LOOKUP"
        Me.LOOKUP.Size = New System.Drawing.Size(218, 20)
        Me.LOOKUP.TabIndex = 0
        Me.LOOKUP.Text = "Look Up"
        '
        'ProhbPost
        '
        Me.ProhbPost.Location = New System.Drawing.Point(48, 177)
        Me.ProhbPost.Name = "ProhbPost"
        Me.ProhbPost.Size = New System.Drawing.Size(218, 20)
        Me.ProhbPost.TabIndex = 0
        Me.ProhbPost.Text = "Prohibit Posting"
        '
        'BUDGET_CHECK
        '
        Me.BUDGET_CHECK.Location = New System.Drawing.Point(48, 271)
        Me.BUDGET_CHECK.Name = "BUDGET_CHECK"
        Me.BUDGET_CHECK.Size = New System.Drawing.Size(218, 20)
        Me.BUDGET_CHECK.TabIndex = 0
        Me.BUDGET_CHECK.Text = "Budget Check"
        '
        'BUDGET_STOP
        '
        Me.BUDGET_STOP.Location = New System.Drawing.Point(48, 302)
        Me.BUDGET_STOP.Name = "BUDGET_STOP"
        Me.BUDGET_STOP.Size = New System.Drawing.Size(218, 20)
        Me.BUDGET_STOP.TabIndex = 0
        Me.BUDGET_STOP.Text = "Budget Stop"
        '
        'DAG
        '
        Me.DAG.Location = New System.Drawing.Point(48, 210)
        Me.DAG.Name = "DAG"
        Me.DAG.Size = New System.Drawing.Size(218, 20)
        Me.DAG.TabIndex = 0
        Me.DAG.Text = "Data Access Group"
        '
        'ProhbPostCheckBox
        '
        Me.ProhbPostCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ProhbPostCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.NCBindingSource, "ProhbPost", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProhbPostCheckBox.Location = New System.Drawing.Point(301, 174)
        Me.ProhbPostCheckBox.Name = "ProhbPostCheckBox"
        Me.ProhbPostCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.ProhbPostCheckBox.TabIndex = 5
        '
        'BudgetStopCheckBox
        '
        Me.BudgetStopCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.BudgetStopCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.NCBindingSource, "BudgetStop", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetStopCheckBox.Location = New System.Drawing.Point(301, 297)
        Me.BudgetStopCheckBox.Name = "BudgetStopCheckBox"
        Me.BudgetStopCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.BudgetStopCheckBox.TabIndex = 8
        '
        'DALink
        '
        Me.DALink.AutoSize = True
        Me.DALink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DALink.BackColor = System.Drawing.Color.Transparent
        Me.DALink.DescriptionLabel = Me.KryptonLabel2
        Me.DALink.LinkLabel = Nothing
        Me.DALink.LinkSourceCode = "DA"
        Me.DALink.LinkTextBox = Me.Data1TextBox
        Me.DALink.Location = New System.Drawing.Point(402, 207)
        Me.DALink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DALink.Name = "DALink"
        Me.DALink.Prompt = "Select Data Access Group"
        Me.DALink.Size = New System.Drawing.Size(29, 26)
        Me.DALink.TabIndex = 9
        Me.DALink.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = True
        Me.KryptonLabel2.Location = New System.Drawing.Point(447, 210)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "..."
        '
        'NCUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.NCBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CategoryTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NCBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BudgetCheckTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Data1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BUDGET_STOP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BUDGET_CHECK As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProhbPost As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LOOKUP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DESCRIPTN As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_CODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_CATEGORY As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProhbPostCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents BudgetStopCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents NDLink As velvatix.UI.QueryLink
    Friend WithEvents DALink As velvatix.UI.QueryLink
    Friend WithEvents NCLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
