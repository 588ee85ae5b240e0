Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QDUI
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.QDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ShareCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.OwnerTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SHARE = New Gizmox.WebGUI.Forms.Label()
        Me.OWNER = New Gizmox.WebGUI.Forms.Label()
        Me.DESCRIPTN = New Gizmox.WebGUI.Forms.Label()
        Me.labQDID = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QdIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Anal_Q4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Anal_Q5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.AnalQ4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.AnalQ8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.AnalQ3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.AnalQ7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.AnalQ2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.AnalQ6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.AnalQ1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.AnalQ5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.AnalQ0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.SelectionList = New Gizmox.WebGUI.Forms.HeaderedPanel()
        Me.TreeView1 = New Gizmox.WebGUI.Forms.TreeView()
        Me.KryptonSplitContainer2 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.Filters = New Gizmox.WebGUI.Forms.HeaderedPanel()
        Me.FiltersGrid = New Gizmox.WebGUI.Forms.DataGridView()
        Me.txtDescription = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colFilterFrom = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colFilterTo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FiltersBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.OutputItems = New Gizmox.WebGUI.Forms.HeaderedPanel()
        Me.OutputGrid = New Gizmox.WebGUI.Forms.DataGridView()
        Me.colDescription = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colAgregate = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colSort = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.SelectedBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.sqlText = New Gizmox.WebGUI.Forms.TextBox()
        Me.QDNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.DAGKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DAGLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DATASOURCE = New Gizmox.WebGUI.Forms.Label()
        Me.tabQD = New Gizmox.WebGUI.Forms.TabPage()
        Me.SQLQuery = New Gizmox.WebGUI.Forms.TabPage()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.QDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly2.SuspendLayout()
        Me.key.SuspendLayout()
        Me.SelectionList.SuspendLayout()
        Me.Filters.SuspendLayout()
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OutputItems.SuspendLayout()
        CType(Me.OutputGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectedBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QDNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.QDNavigator.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabQD.SuspendLayout()
        Me.SQLQuery.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QDNavigator)
        Me.WP.Size = New System.Drawing.Size(1135, 590)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(1137, 668)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'QDBindingSource
        '
        Me.QDBindingSource.DataSource = GetType(velvatix.BO.SQLBuilder.QD)
        '
        'ShareCheckBox
        '
        Me.ShareCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ShareCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.QDBindingSource, "Share", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ShareCheckBox.Location = New System.Drawing.Point(207, 107)
        Me.ShareCheckBox.Name = "ShareCheckBox"
        Me.ShareCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.ShareCheckBox.TabIndex = 2
        Me.ShareCheckBox.Text = "_"
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.OwnerTextBox)
        Me.readonly2.Location = New System.Drawing.Point(179, 69)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(174, 32)
        Me.readonly2.TabIndex = 2
        '
        'OwnerTextBox
        '
        Me.OwnerTextBox.AllowDrag = False
        Me.OwnerTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "Owner", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OwnerTextBox.Location = New System.Drawing.Point(28, 3)
        Me.OwnerTextBox.Name = "OwnerTextBox"
        Me.OwnerTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OwnerTextBox.TabIndex = 0
        '
        'SHARE
        '
        Me.SHARE.Location = New System.Drawing.Point(25, 107)
        Me.SHARE.Name = "SHARE"
        Me.SHARE.Size = New System.Drawing.Size(148, 20)
        Me.SHARE.TabIndex = 8
        Me.SHARE.Text = "Share with other user"
        '
        'OWNER
        '
        Me.OWNER.Location = New System.Drawing.Point(25, 73)
        Me.OWNER.Name = "OWNER"
        Me.OWNER.Size = New System.Drawing.Size(100, 23)
        Me.OWNER.TabIndex = 8
        Me.OWNER.Text = "Owner"
        '
        'DESCRIPTN
        '
        Me.DESCRIPTN.Location = New System.Drawing.Point(25, 48)
        Me.DESCRIPTN.Name = "DESCRIPTN"
        Me.DESCRIPTN.Size = New System.Drawing.Size(100, 23)
        Me.DESCRIPTN.TabIndex = 8
        Me.DESCRIPTN.Text = "Description"
        '
        'labQDID
        '
        Me.labQDID.Location = New System.Drawing.Point(25, 15)
        Me.labQDID.Name = "lbQDID"
        Me.labQDID.Size = New System.Drawing.Size(100, 23)
        Me.labQDID.TabIndex = 8
        Me.labQDID.Text = "Query Code"
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.AllowDrag = False
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(207, 44)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(478, 20)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.QdIdTextBox)
        Me.key.Location = New System.Drawing.Point(169, 3)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(331, 38)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "QD"
        Me.QueryLink1.LinkTextBox = Me.QdIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(143, 10)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 1
        Me.QueryLink1.TabStop = False
        '
        'QdIdTextBox
        '
        Me.QdIdTextBox.AllowDrag = False
        Me.QdIdTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.QdIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "QdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QdIdTextBox.Location = New System.Drawing.Point(38, 9)
        Me.QdIdTextBox.MaxLength = 10
        Me.QdIdTextBox.Name = "QdIdTextBox"
        Me.QdIdTextBox.Size = New System.Drawing.Size(100, 20)
        Me.QdIdTextBox.TabIndex = 0
        '
        'Anal_Q4
        '
        Me.Anal_Q4.ClientMode = False
        Me.Anal_Q4.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q4.Location = New System.Drawing.Point(25, 290)
        Me.Anal_Q4.Name = "Anal_Q4"
        Me.Anal_Q4.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q4.TabIndex = 21
        Me.Anal_Q4.TabStop = True
        Me.Anal_Q4.Text = "Query Analysis Code"
        '
        'Anal_Q8
        '
        Me.Anal_Q8.ClientMode = False
        Me.Anal_Q8.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q8.Location = New System.Drawing.Point(24, 392)
        Me.Anal_Q8.Name = "Anal_Q8"
        Me.Anal_Q8.Size = New System.Drawing.Size(146, 20)
        Me.Anal_Q8.TabIndex = 21
        Me.Anal_Q8.TabStop = True
        Me.Anal_Q8.Text = "Query Analysis Code"
        '
        'Anal_Q3
        '
        Me.Anal_Q3.ClientMode = False
        Me.Anal_Q3.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q3.Location = New System.Drawing.Point(25, 262)
        Me.Anal_Q3.Name = "Anal_Q3"
        Me.Anal_Q3.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q3.TabIndex = 21
        Me.Anal_Q3.TabStop = True
        Me.Anal_Q3.Text = "Query Analysis Code"
        '
        'Anal_Q7
        '
        Me.Anal_Q7.ClientMode = False
        Me.Anal_Q7.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q7.Location = New System.Drawing.Point(24, 367)
        Me.Anal_Q7.Name = "Anal_Q7"
        Me.Anal_Q7.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q7.TabIndex = 21
        Me.Anal_Q7.TabStop = True
        Me.Anal_Q7.Text = "Query Analysis Code"
        '
        'Anal_Q2
        '
        Me.Anal_Q2.ClientMode = False
        Me.Anal_Q2.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q2.Location = New System.Drawing.Point(25, 238)
        Me.Anal_Q2.Name = "Anal_Q2"
        Me.Anal_Q2.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q2.TabIndex = 21
        Me.Anal_Q2.TabStop = True
        Me.Anal_Q2.Text = "Query Analysis Code"
        '
        'Anal_Q6
        '
        Me.Anal_Q6.ClientMode = False
        Me.Anal_Q6.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q6.Location = New System.Drawing.Point(24, 340)
        Me.Anal_Q6.Name = "Anal_Q6"
        Me.Anal_Q6.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q6.TabIndex = 21
        Me.Anal_Q6.TabStop = True
        Me.Anal_Q6.Text = "Query Analysis Code"
        '
        'Anal_Q1
        '
        Me.Anal_Q1.ClientMode = False
        Me.Anal_Q1.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q1.Location = New System.Drawing.Point(25, 211)
        Me.Anal_Q1.Name = "Anal_Q1"
        Me.Anal_Q1.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q1.TabIndex = 21
        Me.Anal_Q1.TabStop = True
        Me.Anal_Q1.Text = "Query Analysis Code"
        '
        'Anal_Q5
        '
        Me.Anal_Q5.ClientMode = False
        Me.Anal_Q5.LinkColor = System.Drawing.Color.Blue
        Me.Anal_Q5.Location = New System.Drawing.Point(24, 315)
        Me.Anal_Q5.Name = "Anal_Q5"
        Me.Anal_Q5.Size = New System.Drawing.Size(100, 23)
        Me.Anal_Q5.TabIndex = 21
        Me.Anal_Q5.TabStop = True
        Me.Anal_Q5.Text = "Query Analysis Code"
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Me.Anal_Q4
        Me.QueryLink6.LinkSourceCode = "Q4"
        Me.QueryLink6.LinkTextBox = Me.AnalQ4TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(313, 290)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink6.TabIndex = 20
        Me.QueryLink6.TabStop = False
        '
        'AnalQ4TextBox
        '
        Me.AnalQ4TextBox.AllowDrag = False
        Me.AnalQ4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ4TextBox.Location = New System.Drawing.Point(207, 289)
        Me.AnalQ4TextBox.Name = "AnalQ4TextBox"
        Me.AnalQ4TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ4TextBox.TabIndex = 8
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Me.Anal_Q8
        Me.QueryLink10.LinkSourceCode = "Q8"
        Me.QueryLink10.LinkTextBox = Me.AnalQ8TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(313, 394)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink10.TabIndex = 20
        Me.QueryLink10.TabStop = False
        '
        'AnalQ8TextBox
        '
        Me.AnalQ8TextBox.AllowDrag = False
        Me.AnalQ8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ8TextBox.Location = New System.Drawing.Point(207, 393)
        Me.AnalQ8TextBox.Name = "AnalQ8TextBox"
        Me.AnalQ8TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ8TextBox.TabIndex = 12
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Me.Anal_Q3
        Me.QueryLink5.LinkSourceCode = "Q3"
        Me.QueryLink5.LinkTextBox = Me.AnalQ3TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(313, 263)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink5.TabIndex = 20
        Me.QueryLink5.TabStop = False
        '
        'AnalQ3TextBox
        '
        Me.AnalQ3TextBox.AllowDrag = False
        Me.AnalQ3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ3TextBox.Location = New System.Drawing.Point(207, 263)
        Me.AnalQ3TextBox.Name = "AnalQ3TextBox"
        Me.AnalQ3TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ3TextBox.TabIndex = 7
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Me.Anal_Q7
        Me.QueryLink9.LinkSourceCode = "Q7"
        Me.QueryLink9.LinkTextBox = Me.AnalQ7TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(313, 368)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink9.TabIndex = 20
        Me.QueryLink9.TabStop = False
        '
        'AnalQ7TextBox
        '
        Me.AnalQ7TextBox.AllowDrag = False
        Me.AnalQ7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ7TextBox.Location = New System.Drawing.Point(207, 367)
        Me.AnalQ7TextBox.Name = "AnalQ7TextBox"
        Me.AnalQ7TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ7TextBox.TabIndex = 11
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Me.Anal_Q2
        Me.QueryLink4.LinkSourceCode = "Q2"
        Me.QueryLink4.LinkTextBox = Me.AnalQ2TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(313, 237)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink4.TabIndex = 20
        Me.QueryLink4.TabStop = False
        '
        'AnalQ2TextBox
        '
        Me.AnalQ2TextBox.AllowDrag = False
        Me.AnalQ2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ2TextBox.Location = New System.Drawing.Point(207, 237)
        Me.AnalQ2TextBox.Name = "AnalQ2TextBox"
        Me.AnalQ2TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ2TextBox.TabIndex = 6
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Me.Anal_Q6
        Me.QueryLink8.LinkSourceCode = "Q6"
        Me.QueryLink8.LinkTextBox = Me.AnalQ6TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(313, 342)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink8.TabIndex = 20
        Me.QueryLink8.TabStop = False
        '
        'AnalQ6TextBox
        '
        Me.AnalQ6TextBox.AllowDrag = False
        Me.AnalQ6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ6TextBox.Location = New System.Drawing.Point(207, 341)
        Me.AnalQ6TextBox.Name = "AnalQ6TextBox"
        Me.AnalQ6TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ6TextBox.TabIndex = 10
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Me.Anal_Q1
        Me.QueryLink3.LinkSourceCode = "Q1"
        Me.QueryLink3.LinkTextBox = Me.AnalQ1TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(313, 211)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink3.TabIndex = 20
        Me.QueryLink3.TabStop = False
        '
        'AnalQ1TextBox
        '
        Me.AnalQ1TextBox.AllowDrag = False
        Me.AnalQ1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ1TextBox.Location = New System.Drawing.Point(207, 211)
        Me.AnalQ1TextBox.Name = "AnalQ1TextBox"
        Me.AnalQ1TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ1TextBox.TabIndex = 5
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Me.Anal_Q5
        Me.QueryLink7.LinkSourceCode = "Q5"
        Me.QueryLink7.LinkTextBox = Me.AnalQ5TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(313, 316)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink7.TabIndex = 20
        Me.QueryLink7.TabStop = False
        '
        'AnalQ5TextBox
        '
        Me.AnalQ5TextBox.AllowDrag = False
        Me.AnalQ5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ5TextBox.Location = New System.Drawing.Point(207, 315)
        Me.AnalQ5TextBox.Name = "AnalQ5TextBox"
        Me.AnalQ5TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ5TextBox.TabIndex = 9
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "SHEMALIST"
        Me.QueryLink2.LinkTextBox = Me.AnalQ0TextBox
        Me.QueryLink2.Location = New System.Drawing.Point(313, 140)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = """Select Data Table"""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 20
        Me.QueryLink2.TabStop = False
        '
        'AnalQ0TextBox
        '
        Me.AnalQ0TextBox.AllowDrag = False
        Me.AnalQ0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "AnalQ0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalQ0TextBox.Location = New System.Drawing.Point(207, 140)
        Me.AnalQ0TextBox.Name = "AnalQ0TextBox"
        Me.AnalQ0TextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnalQ0TextBox.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.SplitContainer1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.SplitContainer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.None
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "KryptonSplitContainer1"
        Me.SplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Vertical
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SelectionList)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.KryptonSplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1073, 553)
        Me.SplitContainer1.SplitterDistance = 224
        Me.SplitContainer1.TabIndex = 1
        '
        'SelectionList
        '
        Me.SelectionList.AutoScroll = True
        Me.SelectionList.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(1, 0, 1, 0)
        Me.SelectionList.Controls.Add(Me.TreeView1)
        Me.SelectionList.CustomStyle = "HeaderedPanel"
        Me.SelectionList.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SelectionList.Location = New System.Drawing.Point(0, 0)
        Me.SelectionList.Name = "SelectionList"
        Me.SelectionList.Size = New System.Drawing.Size(207, 560)
        Me.SelectionList.TabIndex = 4
        Me.SelectionList.Text = "Heading"
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.TreeView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Margin = New Gizmox.WebGUI.Forms.Padding(3, 3, 3, 6)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(205, 558)
        Me.TreeView1.TabIndex = 0
        '
        'KryptonSplitContainer2
        '
        Me.KryptonSplitContainer2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KryptonSplitContainer2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.KryptonSplitContainer2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonSplitContainer2.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.None
        Me.KryptonSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        Me.KryptonSplitContainer2.Orientation = Gizmox.WebGUI.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.Filters)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.OutputItems)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(916, 560)
        Me.KryptonSplitContainer2.SplitterDistance = 191
        Me.KryptonSplitContainer2.TabIndex = 22
        '
        'Filters
        '
        Me.Filters.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(1, 0, 1, 1)
        Me.Filters.Controls.Add(Me.FiltersGrid)
        Me.Filters.CustomStyle = "HeaderedPanel"
        Me.Filters.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Filters.Location = New System.Drawing.Point(0, 0)
        Me.Filters.Name = "Filters"
        Me.Filters.Size = New System.Drawing.Size(916, 191)
        Me.Filters.TabIndex = 1
        Me.Filters.Text = "Heading"
        '
        'FiltersGrid
        '
        Me.FiltersGrid.AllowDrag = False
        Me.FiltersGrid.AllowDrop = True
        Me.FiltersGrid.AllowUserToAddRows = False
        Me.FiltersGrid.AutoGenerateColumns = False
        Me.FiltersGrid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.FiltersGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FiltersGrid.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.FiltersGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.txtDescription, Me.colFilterFrom, Me.colFilterTo})
        Me.FiltersGrid.DataSource = Me.FiltersBindingSource
        Me.FiltersGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FiltersGrid.EditMode = Gizmox.WebGUI.Forms.DataGridViewEditMode.EditOnF2
        Me.FiltersGrid.Location = New System.Drawing.Point(0, 0)
        Me.FiltersGrid.MultiSelect = False
        Me.FiltersGrid.Name = "FiltersGrid"
        Me.FiltersGrid.RowHeadersWidth = 25
        Me.FiltersGrid.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.FiltersGrid.RowTemplate.Height = 24
        Me.FiltersGrid.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FiltersGrid.Size = New System.Drawing.Size(914, 189)
        Me.FiltersGrid.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.DataPropertyName = "Description"
        Me.txtDescription.HeaderText = "Description"
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        '
        'colFilterFrom
        '
        Me.colFilterFrom.DataPropertyName = "FilterFrom"
        Me.colFilterFrom.HeaderText = "FilterFrom"
        Me.colFilterFrom.Name = "colFilterFrom"
        Me.colFilterFrom.Width = 300
        '
        'colFilterTo
        '
        Me.colFilterTo.DataPropertyName = "FilterTo"
        Me.colFilterTo.HeaderText = "FilterTo"
        Me.colFilterTo.Name = "colFilterTo"
        Me.colFilterTo.Width = 150
        '
        'FiltersBindingSource
        '
        Me.FiltersBindingSource.DataMember = "Filters"
        Me.FiltersBindingSource.DataSource = Me.QDBindingSource
        '
        'OutputItems
        '
        Me.OutputItems.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(1, 1, 1, 0)
        Me.OutputItems.Controls.Add(Me.OutputGrid)
        Me.OutputItems.CustomStyle = "HeaderedPanel"
        Me.OutputItems.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.OutputItems.Location = New System.Drawing.Point(0, 0)
        Me.OutputItems.Name = "OutputItems"
        Me.OutputItems.Size = New System.Drawing.Size(916, 365)
        Me.OutputItems.TabIndex = 5
        Me.OutputItems.Text = "Heading"
        '
        'OutputGrid
        '
        Me.OutputGrid.AllowDrag = False
        Me.OutputGrid.AllowDrop = True
        Me.OutputGrid.AllowUserToAddRows = False
        Me.OutputGrid.AutoGenerateColumns = False
        Me.OutputGrid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.OutputGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.OutputGrid.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.OutputGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.colDescription, Me.colAgregate, Me.colSort})
        Me.OutputGrid.DataSource = Me.SelectedBindingSource
        Me.OutputGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.OutputGrid.EditMode = Gizmox.WebGUI.Forms.DataGridViewEditMode.EditOnF2
        Me.OutputGrid.Location = New System.Drawing.Point(0, 0)
        Me.OutputGrid.MultiSelect = False
        Me.OutputGrid.Name = "OutputGrid"
        Me.OutputGrid.ReadOnly = True
        Me.OutputGrid.RowHeadersWidth = 25
        Me.OutputGrid.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.OutputGrid.RowTemplate.Height = 24
        Me.OutputGrid.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.OutputGrid.Size = New System.Drawing.Size(886, 367)
        Me.OutputGrid.TabIndex = 0
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        '
        'colAgregate
        '
        Me.colAgregate.DataPropertyName = "Agregate"
        Me.colAgregate.HeaderText = "Agregate"
        Me.colAgregate.Name = "colAgregate"
        Me.colAgregate.ReadOnly = True
        '
        'colSort
        '
        Me.colSort.DataPropertyName = "Sort"
        Me.colSort.HeaderText = "Sort"
        Me.colSort.Name = "colSort"
        Me.colSort.ReadOnly = True
        '
        'SelectedBindingSource
        '
        Me.SelectedBindingSource.DataMember = "Selected"
        Me.SelectedBindingSource.DataSource = Me.QDBindingSource
        '
        'sqlText
        '
        Me.sqlText.AllowDrag = False
        Me.sqlText.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "SQLText", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.sqlText.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.sqlText.Location = New System.Drawing.Point(0, 0)
        Me.sqlText.Multiline = True
        Me.sqlText.Name = "sqlText"
        Me.sqlText.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.sqlText.Size = New System.Drawing.Size(100, 20)
        Me.sqlText.TabIndex = 0
        '
        'QDNavigator
        '
        Me.QDNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.QDNavigator.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.QDNavigator.Controls.Add(Me.tabGeneral)
        Me.QDNavigator.Controls.Add(Me.tabQD)
        Me.QDNavigator.Controls.Add(Me.SQLQuery)
        Me.QDNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.QDNavigator.Location = New System.Drawing.Point(0, 0)
        Me.QDNavigator.Name = "QDNavigator"
        Me.QDNavigator.SelectedIndex = 1
        Me.QDNavigator.Size = New System.Drawing.Size(1135, 590)
        Me.QDNavigator.TabIndex = 1
        Me.QDNavigator.Text = "KryptonNavigator1"
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.QueryLink12)
        Me.tabGeneral.Controls.Add(Me.DAGKryptonTextBox)
        Me.tabGeneral.Controls.Add(Me.ShareCheckBox)
        Me.tabGeneral.Controls.Add(Me.key)
        Me.tabGeneral.Controls.Add(Me.QueryLink2)
        Me.tabGeneral.Controls.Add(Me.AnalQ3TextBox)
        Me.tabGeneral.Controls.Add(Me.Anal_Q4)
        Me.tabGeneral.Controls.Add(Me.AnalQ2TextBox)
        Me.tabGeneral.Controls.Add(Me.Anal_Q8)
        Me.tabGeneral.Controls.Add(Me.readonly2)
        Me.tabGeneral.Controls.Add(Me.QueryLink7)
        Me.tabGeneral.Controls.Add(Me.AnalQ0TextBox)
        Me.tabGeneral.Controls.Add(Me.QueryLink6)
        Me.tabGeneral.Controls.Add(Me.Anal_Q3)
        Me.tabGeneral.Controls.Add(Me.AnalQ8TextBox)
        Me.tabGeneral.Controls.Add(Me.QueryLink3)
        Me.tabGeneral.Controls.Add(Me.AnalQ1TextBox)
        Me.tabGeneral.Controls.Add(Me.Anal_Q7)
        Me.tabGeneral.Controls.Add(Me.QueryLink10)
        Me.tabGeneral.Controls.Add(Me.AnalQ7TextBox)
        Me.tabGeneral.Controls.Add(Me.DAGLabel)
        Me.tabGeneral.Controls.Add(Me.DATASOURCE)
        Me.tabGeneral.Controls.Add(Me.SHARE)
        Me.tabGeneral.Controls.Add(Me.QueryLink8)
        Me.tabGeneral.Controls.Add(Me.Anal_Q5)
        Me.tabGeneral.Controls.Add(Me.DescriptnTextBox)
        Me.tabGeneral.Controls.Add(Me.QueryLink5)
        Me.tabGeneral.Controls.Add(Me.Anal_Q2)
        Me.tabGeneral.Controls.Add(Me.AnalQ4TextBox)
        Me.tabGeneral.Controls.Add(Me.AnalQ6TextBox)
        Me.tabGeneral.Controls.Add(Me.Anal_Q1)
        Me.tabGeneral.Controls.Add(Me.QueryLink4)
        Me.tabGeneral.Controls.Add(Me.DESCRIPTN)
        Me.tabGeneral.Controls.Add(Me.labQDID)
        Me.tabGeneral.Controls.Add(Me.QueryLink9)
        Me.tabGeneral.Controls.Add(Me.Anal_Q6)
        Me.tabGeneral.Controls.Add(Me.AnalQ5TextBox)
        Me.tabGeneral.Controls.Add(Me.OWNER)
        Me.tabGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tabGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(1127, 565)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "DA"
        Me.QueryLink12.LinkTextBox = Me.DAGKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(691, 104)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 20)
        Me.QueryLink12.TabIndex = 1
        Me.QueryLink12.TabStop = False
        '
        'DAGKryptonTextBox
        '
        Me.DAGKryptonTextBox.AllowDrag = False
        Me.DAGKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDBindingSource, "DAG", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DAGKryptonTextBox.Location = New System.Drawing.Point(585, 104)
        Me.DAGKryptonTextBox.Name = "DAGKryptonTextBox"
        Me.DAGKryptonTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DAGKryptonTextBox.TabIndex = 3
        '
        'DAGLabel
        '
        Me.DAGLabel.Location = New System.Drawing.Point(409, 107)
        Me.DAGLabel.Name = "DAGLabel"
        Me.DAGLabel.Size = New System.Drawing.Size(100, 23)
        Me.DAGLabel.TabIndex = 8
        Me.DAGLabel.Text = "Data Access Group"
        '
        'DATASOURCE
        '
        Me.DATASOURCE.Location = New System.Drawing.Point(25, 143)
        Me.DATASOURCE.Name = "DATASOURCE"
        Me.DATASOURCE.Size = New System.Drawing.Size(100, 23)
        Me.DATASOURCE.TabIndex = 8
        Me.DATASOURCE.Text = "Data Source"
        '
        'tabQD
        '
        Me.tabQD.Controls.Add(Me.SplitContainer1)
        Me.tabQD.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabQD.Location = New System.Drawing.Point(0, 0)
        Me.tabQD.Name = "tabQD"
        Me.tabQD.Size = New System.Drawing.Size(1127, 565)
        Me.tabQD.TabIndex = 1
        Me.tabQD.Text = "Query Designer"
        '
        'SQLQuery
        '
        Me.SQLQuery.Controls.Add(Me.sqlText)
        Me.SQLQuery.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SQLQuery.Location = New System.Drawing.Point(0, 0)
        Me.SQLQuery.Name = "SQLQuery"
        Me.SQLQuery.Size = New System.Drawing.Size(1127, 564)
        Me.SQLQuery.TabIndex = 2
        Me.SQLQuery.Text = "SQL Query"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "FieldID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "FieldID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Code"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "FType"
        Me.DataGridViewTextBoxColumn3.HeaderText = "FType"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Description"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "SubFieldStart"
        Me.DataGridViewTextBoxColumn5.HeaderText = "SubFieldStart"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "SubFieldLen"
        Me.DataGridViewTextBoxColumn6.HeaderText = "SubFieldLen"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Expression"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Expression"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Sort"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Sort"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "OrderBy"
        Me.DataGridViewTextBoxColumn9.HeaderText = "OrderBy"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.AutoComplete = False
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "Agregate"
        Me.DataGridViewComboBoxColumn1.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.DropDownButton
        Me.DataGridViewComboBoxColumn1.DisplayStyleForCurrentCellOnly = True
        Me.DataGridViewComboBoxColumn1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.DataGridViewComboBoxColumn1.HeaderText = "Agregate"
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "IsFilter"
        Me.DataGridViewCheckBoxColumn1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.DataGridViewCheckBoxColumn1.HeaderText = "IsFilter"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "FilterFrom"
        Me.DataGridViewTextBoxColumn10.HeaderText = "FilterFrom"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "FilterTo"
        Me.DataGridViewTextBoxColumn11.HeaderText = "FilterTo"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "FilterFromDBValue"
        Me.DataGridViewTextBoxColumn12.HeaderText = "FilterFromDBValue"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "FilterToDBValue"
        Me.DataGridViewTextBoxColumn13.HeaderText = "FilterToDBValue"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "TreeCode"
        Me.DataGridViewTextBoxColumn14.HeaderText = "TreeCode"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "MyCode"
        Me.DataGridViewTextBoxColumn15.HeaderText = "MyCode"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "MyFamily"
        Me.DataGridViewTextBoxColumn16.HeaderText = "MyFamily"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'QDUI
        '
        Me.Size = New System.Drawing.Size(1137, 668)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.QDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly2.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.SelectionList.ResumeLayout(False)
        Me.Filters.ResumeLayout(False)
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OutputItems.ResumeLayout(False)
        CType(Me.OutputGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectedBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QDNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.QDNavigator.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabQD.ResumeLayout(False)
        Me.SQLQuery.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents TreeView1 As Gizmox.WebGUI.Forms.TreeView
    Friend WithEvents QDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents OwnerTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QdIdTextBox As Gizmox.WebGUI.Forms.TextBox

    Friend WithEvents Anal_Q4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Anal_Q5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink6 As QueryLink
    Friend WithEvents AnalQ4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As QueryLink
    Friend WithEvents QueryLink5 As QueryLink
    Friend WithEvents AnalQ3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink9 As QueryLink
    Friend WithEvents AnalQ7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As QueryLink
    Friend WithEvents AnalQ2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As QueryLink
    Friend WithEvents AnalQ6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As QueryLink
    Friend WithEvents AnalQ1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As QueryLink
    Friend WithEvents AnalQ5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents AnalQ0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalQ8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SHARE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OWNER As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DESCRIPTN As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labQDID As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FiltersBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SelectedBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SelectionList As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents OutputItems As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents Filters As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents KryptonSplitContainer2 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents sqlText As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents OutputGrid As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents FiltersGrid As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ShareCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QDNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabQD As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents SQLQuery As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents colDescription As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSort As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAGKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink12 As QueryLink
    Friend WithEvents DAGLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DATASOURCE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescription As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFilterFrom As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFilterTo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAgregate As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
