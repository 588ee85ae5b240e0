Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QDAUI
    Inherits UIGenPart

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New Container
        Dim SchemaIdLabel As Gizmox.WebGUI.Forms.Label
        Dim LookUpLabel As Gizmox.WebGUI.Forms.Label
        Dim AliveLabel As Gizmox.WebGUI.Forms.Label
        Dim DefaultConnLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel1 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel2 As Gizmox.WebGUI.Forms.Label
        Dim DagLabel As Gizmox.WebGUI.Forms.Label
        Me.SchemaIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.QDABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LookUpKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SchemaStatusKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.nav = New Gizmox.WebGUI.Forms.TabControl()
        Me.navSelectionsGrid = New Gizmox.WebGUI.Forms.TabPage()
        Me.GridSelections = New Gizmox.WebGUI.Forms.DataGridView()
        Me.NodeDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.NameDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TypeComboColumn = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.QDAFieldsBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonPanel2 = New Gizmox.WebGUI.Forms.Panel
        Me.btnAddLink = New Gizmox.WebGUI.Forms.Button
        Me.btnAdd = New Gizmox.WebGUI.Forms.Button
        Me.navSelections = New Gizmox.WebGUI.Forms.TabPage()
        Me.FieldTextKryptonRichTextBox = New Gizmox.WebGUI.Forms.RichTextBox
        Me.navSourceGrid = New Gizmox.WebGUI.Forms.TabPage()
        Me.gridSource = New Gizmox.WebGUI.Forms.DataGridView()
        Me.FromCodeDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.LookupDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.QDASourcesBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonPanel3 = New Gizmox.WebGUI.Forms.Panel
        Me.btnSelectTable = New Gizmox.WebGUI.Forms.Button
        Me.btnTest = New Gizmox.WebGUI.Forms.Button
        Me.btsInsert = New Gizmox.WebGUI.Forms.Button
        Me.navSource = New Gizmox.WebGUI.Forms.TabPage()
        Me.FromTextKryptonRichTextBox = New Gizmox.WebGUI.Forms.RichTextBox
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.lnkConn = New velvatix.UI.QueryLink
        Me.DefaultConnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.btnSelectUserTable = New Gizmox.WebGUI.Forms.Button
        Me.btnSelectView = New Gizmox.WebGUI.Forms.Button
        SchemaIdLabel = New Gizmox.WebGUI.Forms.Label
        LookUpLabel = New Gizmox.WebGUI.Forms.Label
        AliveLabel = New Gizmox.WebGUI.Forms.Label
        DefaultConnLabel = New Gizmox.WebGUI.Forms.Label
        KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        DagLabel = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.QDABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.nav.SuspendLayout()
        Me.navSelectionsGrid.SuspendLayout()
        CType(Me.GridSelections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QDAFieldsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        Me.navSelections.SuspendLayout()
        Me.navSourceGrid.SuspendLayout()
        CType(Me.gridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QDASourcesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        Me.navSource.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.nav)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(958, 644)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(960, 728)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'SchemaIdLabel
        '
        SchemaIdLabel.Location = New System.Drawing.Point(27, 15)
        SchemaIdLabel.Name = "SchemaIdLabel"
        SchemaIdLabel.Size = New System.Drawing.Size(84, 20)
        SchemaIdLabel.TabIndex = 0
        SchemaIdLabel.Text = "Schema Id:"
        '
        'LookUpLabel
        '
        LookUpLabel.Location = New System.Drawing.Point(27, 54)
        LookUpLabel.Name = "LookUpLabel"
        LookUpLabel.Size = New System.Drawing.Size(69, 20)
        LookUpLabel.TabIndex = 2
        LookUpLabel.Text = "Look Up:"
        '
        'AliveLabel
        '
        AliveLabel.Location = New System.Drawing.Point(636, 54)
        AliveLabel.Name = "AliveLabel"
        AliveLabel.Size = New System.Drawing.Size(43, 20)
        AliveLabel.TabIndex = 3
        AliveLabel.Text = "Alive"
        '
        'DefaultConnLabel
        '
        DefaultConnLabel.Location = New System.Drawing.Point(27, 88)
        DefaultConnLabel.Name = "DefaultConnLabel"
        DefaultConnLabel.Size = New System.Drawing.Size(99, 20)
        DefaultConnLabel.TabIndex = 7
        DefaultConnLabel.Text = "Default Conn:"
        '
        'KryptonLabel1
        '
        KryptonLabel1.Location = New System.Drawing.Point(501, 85)
        KryptonLabel1.Name = "KryptonLabel1"
        KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        KryptonLabel1.TabIndex = 7
        KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        KryptonLabel2.Location = New System.Drawing.Point(390, 115)
        KryptonLabel2.Name = "KryptonLabel2"
        KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        KryptonLabel2.TabIndex = 7
        KryptonLabel2.Text = "..."
        '
        'DagLabel
        '
        DagLabel.Location = New System.Drawing.Point(27, 115)
        DagLabel.Name = "DagLabel"
        DagLabel.Size = New System.Drawing.Size(42, 20)
        DagLabel.TabIndex = 7
        DagLabel.Text = "DAG"
        '
        'SchemaIdKryptonTextBox
        '
        Me.SchemaIdKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SchemaIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "SchemaId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SchemaIdKryptonTextBox.Location = New System.Drawing.Point(21, 7)
        Me.SchemaIdKryptonTextBox.MaxLength = 15
        Me.SchemaIdKryptonTextBox.Name = "SchemaIdKryptonTextBox"
        Me.SchemaIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SchemaIdKryptonTextBox.TabIndex = 0
        '
        'QDABindingSource
        '
        Me.QDABindingSource.DataSource = GetType(BO.SQLBuilder.QDA)
        '
        'LookUpKryptonTextBox
        '
        Me.LookUpKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "LookUp", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookUpKryptonTextBox.Location = New System.Drawing.Point(255, 54)
        Me.LookUpKryptonTextBox.Name = "LookUpKryptonTextBox"
        Me.LookUpKryptonTextBox.Size = New System.Drawing.Size(212, 23)
        Me.LookUpKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(364, 15)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(482, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'SchemaStatusKryptonCheckBox
        '
        Me.SchemaStatusKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.SchemaStatusKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.QDABindingSource, "SchemaStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SchemaStatusKryptonCheckBox.Location = New System.Drawing.Point(814, 54)
        Me.SchemaStatusKryptonCheckBox.Name = "SchemaStatusKryptonCheckBox"
        Me.SchemaStatusKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.SchemaStatusKryptonCheckBox.TabIndex = 4
        Me.SchemaStatusKryptonCheckBox.Text = "_"
        '
        'nav
        '
        Me.nav.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.nav.Controls.Add(Me.navSelectionsGrid)
        Me.nav.Controls.Add(Me.navSelections)
        Me.nav.Controls.Add(Me.navSourceGrid)
        Me.nav.Controls.Add(Me.navSource)
        Me.nav.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.nav.Location = New System.Drawing.Point(0, 154)
        Me.nav.Name = "nav"
        Me.nav.SelectedIndex = 2
        Me.nav.Size = New System.Drawing.Size(958, 490)
        Me.nav.TabIndex = 7
        Me.nav.Text = "KryptonNavigator1"
        '
        'navSelectionsGrid
        '
        Me.navSelectionsGrid.Controls.Add(Me.GridSelections)
        Me.navSelectionsGrid.Controls.Add(Me.KryptonPanel2)
        Me.navSelectionsGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navSelectionsGrid.Location = New System.Drawing.Point(0, 0)
        Me.navSelectionsGrid.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSelectionsGrid.Name = "navSelectionsGrid"
        Me.navSelectionsGrid.Size = New System.Drawing.Size(950, 471)
        Me.navSelectionsGrid.TabIndex = 0
        Me.navSelectionsGrid.Text = "Selections"
        '
        'GridSelections
        '
        Me.GridSelections.AutoGenerateColumns = False
        Me.GridSelections.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.GridSelections.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.GridSelections.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSelections.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.NodeDataGridViewTextBoxColumn, Me.NameDataGridViewTextBoxColumn, Me.TypeComboColumn})
        Me.GridSelections.DataSource = Me.QDAFieldsBindingSource
        Me.GridSelections.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridSelections.Location = New System.Drawing.Point(0, 31)
        Me.GridSelections.Name = "GridSelections"
        Me.GridSelections.RowHeadersWidth = 25
        Me.GridSelections.RowTemplate.Height = 24
        Me.GridSelections.Size = New System.Drawing.Size(950, 440)
        Me.GridSelections.TabIndex = 0
        '
        'NodeDataGridViewTextBoxColumn
        '
        Me.NodeDataGridViewTextBoxColumn.DataPropertyName = "Node"
        Me.NodeDataGridViewTextBoxColumn.HeaderText = "Node"
        Me.NodeDataGridViewTextBoxColumn.Name = "NodeDataGridViewTextBoxColumn"
        Me.NodeDataGridViewTextBoxColumn.Width = 200
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        '
        'TypeComboColumn
        '
        Me.TypeComboColumn.AutoComplete = False
        Me.TypeComboColumn.DataPropertyName = "Type"
        Me.TypeComboColumn.DisplayStyle = Gizmox.WebGUI.Forms.DataGridViewComboBoxDisplayStyle.DropDownButton
        Me.TypeComboColumn.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.TypeComboColumn.HeaderText = "Type"
        Me.TypeComboColumn.Items.AddRange(New Object() {"", "uni", "N", "N1", "S", "SD", "SDN", "SP", "SPN", "Date", "Guid"})
        Me.TypeComboColumn.MinimumWidth = 100
        Me.TypeComboColumn.Name = "TypeComboColumn"
        Me.TypeComboColumn.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.TypeComboColumn.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.TypeComboColumn.Width = 150
        '
        'QDAFieldsBindingSource
        '
        Me.QDAFieldsBindingSource.DataSource = GetType(BO.SQLBuilder.QDAFields)
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.btnAddLink)
        Me.KryptonPanel2.Controls.Add(Me.btnAdd)
        Me.KryptonPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(956, 31)
        Me.KryptonPanel2.TabIndex = 3
        '
        'btnAddLink
        '
        Me.btnAddLink.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnAddLink.Location = New System.Drawing.Point(110, 0)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(110, 31)
        Me.btnAddLink.TabIndex = 1
        Me.btnAddLink.Text = "Add Link"
        '
        'btnAdd
        '
        Me.btnAdd.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnAdd.Location = New System.Drawing.Point(0, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(110, 31)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'navSelections
        '
        Me.navSelections.Controls.Add(Me.FieldTextKryptonRichTextBox)
        Me.navSelections.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navSelections.Location = New System.Drawing.Point(0, 0)
        Me.navSelections.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSelections.Name = "navSelections"
        Me.navSelections.Size = New System.Drawing.Size(956, 458)
        Me.navSelections.TabIndex = 1
        Me.navSelections.Text = "navSelections"
        '
        'FieldTextKryptonRichTextBox
        '
        Me.FieldTextKryptonRichTextBox.AcceptsTab = True
        Me.FieldTextKryptonRichTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or (Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right)), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.FieldTextKryptonRichTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "FieldText", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FieldTextKryptonRichTextBox.Location = New System.Drawing.Point(14, 12)
        Me.FieldTextKryptonRichTextBox.Name = "FieldTextKryptonRichTextBox"
        Me.FieldTextKryptonRichTextBox.Size = New System.Drawing.Size(929, 432)
        Me.FieldTextKryptonRichTextBox.TabIndex = 0
        '
        'navSourceGrid
        '
        Me.navSourceGrid.Controls.Add(Me.gridSource)
        Me.navSourceGrid.Controls.Add(Me.KryptonPanel3)
        Me.navSourceGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navSourceGrid.Location = New System.Drawing.Point(0, 0)
        Me.navSourceGrid.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSourceGrid.Name = "navSourceGrid"
        Me.navSourceGrid.Size = New System.Drawing.Size(950, 471)
        Me.navSourceGrid.TabIndex = 2
        Me.navSourceGrid.Text = "Source"
        '
        'gridSource
        '
        Me.gridSource.AllowUserToAddRows = False
        Me.gridSource.AutoGenerateColumns = False
        Me.gridSource.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.gridSource.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.gridSource.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSource.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.FromCodeDataGridViewTextBoxColumn, Me.LookupDataGridViewTextBoxColumn})
        Me.gridSource.DataSource = Me.QDASourcesBindingSource
        Me.gridSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.gridSource.Location = New System.Drawing.Point(0, 31)
        Me.gridSource.Name = "gridSource"
        Me.gridSource.RowHeadersWidth = 25
        Me.gridSource.RowTemplate.Height = 50
        Me.gridSource.RowTemplate.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.gridSource.Size = New System.Drawing.Size(956, 427)
        Me.gridSource.TabIndex = 0
        '
        'FromCodeDataGridViewTextBoxColumn
        '
        Me.FromCodeDataGridViewTextBoxColumn.DataPropertyName = "FromCode"
        Me.FromCodeDataGridViewTextBoxColumn.HeaderText = "FromCode"
        Me.FromCodeDataGridViewTextBoxColumn.Name = "FromCodeDataGridViewTextBoxColumn"
        Me.FromCodeDataGridViewTextBoxColumn.Width = 200
        '
        'LookupDataGridViewTextBoxColumn
        '
        Me.LookupDataGridViewTextBoxColumn.DataPropertyName = "Lookup"
        Me.LookupDataGridViewTextBoxColumn.HeaderText = "Lookup"
        Me.LookupDataGridViewTextBoxColumn.Name = "LookupDataGridViewTextBoxColumn"
        '
        'QDASourcesBindingSource
        '
        Me.QDASourcesBindingSource.DataSource = GetType(BO.SQLBuilder.QDASources)
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.btnSelectTable)
        Me.KryptonPanel3.Controls.Add(Me.btnSelectView)
        Me.KryptonPanel3.Controls.Add(Me.btnSelectUserTable)
        Me.KryptonPanel3.Controls.Add(Me.btnTest)
        Me.KryptonPanel3.Controls.Add(Me.btsInsert)
        Me.KryptonPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(956, 31)
        Me.KryptonPanel3.TabIndex = 2
        '
        'btnSelectTable
        '
        Me.btnSelectTable.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnSelectTable.Location = New System.Drawing.Point(564, 0)
        Me.btnSelectTable.Name = "btsNewTable"
        Me.btnSelectTable.Size = New System.Drawing.Size(89, 31)
        Me.btnSelectTable.TabIndex = 3
        Me.btnSelectTable.Text = "New Table"
        '
        'btnTest
        '
        Me.btnTest.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnTest.Location = New System.Drawing.Point(831, 0)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(119, 31)
        Me.btnTest.TabIndex = 3
        Me.btnTest.Text = "Test"
        '
        'btsInsert
        '
        Me.btsInsert.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btsInsert.Location = New System.Drawing.Point(0, 0)
        Me.btsInsert.Name = "btsInsert"
        Me.btsInsert.Size = New System.Drawing.Size(110, 31)
        Me.btsInsert.TabIndex = 0
        Me.btsInsert.Text = "Insert"
        '
        'navSource
        '
        Me.navSource.Controls.Add(Me.FromTextKryptonRichTextBox)
        Me.navSource.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navSource.Location = New System.Drawing.Point(0, 0)
        Me.navSource.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSource.Name = "navSource"
        Me.navSource.Size = New System.Drawing.Size(950, 464)
        Me.navSource.TabIndex = 3
        Me.navSource.Text = "Source"
        '
        'FromTextKryptonRichTextBox
        '
        Me.FromTextKryptonRichTextBox.AcceptsTab = True
        Me.FromTextKryptonRichTextBox.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or (Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right)), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.FromTextKryptonRichTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "FromText", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromTextKryptonRichTextBox.Location = New System.Drawing.Point(14, 12)
        Me.FromTextKryptonRichTextBox.Name = "FromTextKryptonRichTextBox"
        Me.FromTextKryptonRichTextBox.Size = New System.Drawing.Size(930, 434)
        Me.FromTextKryptonRichTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.SchemaStatusKryptonCheckBox)
        Me.KryptonPanel1.Controls.Add(Me.DagKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel1.Controls.Add(KryptonLabel2)
        Me.KryptonPanel1.Controls.Add(Me.lnkConn)
        Me.KryptonPanel1.Controls.Add(KryptonLabel1)
        Me.KryptonPanel1.Controls.Add(DagLabel)
        Me.KryptonPanel1.Controls.Add(DefaultConnLabel)
        Me.KryptonPanel1.Controls.Add(Me.DefaultConnKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(LookUpLabel)
        Me.KryptonPanel1.Controls.Add(Me.LookUpKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(SchemaIdLabel)
        Me.KryptonPanel1.Controls.Add(AliveLabel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(958, 154)
        Me.KryptonPanel1.TabIndex = 0
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(255, 112)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DagKryptonTextBox.TabIndex = 6
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = KryptonLabel2
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(361, 115)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 20)
        Me.QueryLink1.TabIndex = 21
        Me.QueryLink1.TabStop = False
        '
        'lnkConn
        '
        Me.lnkConn.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkConn.BackColor = System.Drawing.Color.Transparent
        Me.lnkConn.DescriptionLabel = KryptonLabel1
        Me.lnkConn.LinkLabel = Nothing
        Me.lnkConn.LinkSourceCode = "00"
        Me.lnkConn.LinkTextBox = Me.DefaultConnKryptonTextBox
        Me.lnkConn.Location = New System.Drawing.Point(472, 85)
        Me.lnkConn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkConn.Name = "lnkConn"
        Me.lnkConn.Prompt = ""
        Me.lnkConn.Size = New System.Drawing.Size(27, 20)
        Me.lnkConn.TabIndex = 21
        Me.lnkConn.TabStop = False
        '
        'DefaultConnKryptonTextBox
        '
        Me.DefaultConnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.QDABindingSource, "DefaultConn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefaultConnKryptonTextBox.Location = New System.Drawing.Point(255, 83)
        Me.DefaultConnKryptonTextBox.Name = "DefaultConnKryptonTextBox"
        Me.DefaultConnKryptonTextBox.Size = New System.Drawing.Size(212, 23)
        Me.DefaultConnKryptonTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.SchemaIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(234, 8)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(124, 40)
        Me.key.TabIndex = 0
        '
        'btnSelectUserTable
        '
        Me.btnSelectUserTable.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnSelectUserTable.Location = New System.Drawing.Point(742, 0)
        Me.btnSelectUserTable.Name = "btnSelectUserTable"
        Me.btnSelectUserTable.Size = New System.Drawing.Size(89, 31)
        Me.btnSelectUserTable.TabIndex = 3
        Me.btnSelectUserTable.Text = "User Table"
        '
        'btnSelectView
        '
        Me.btnSelectView.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnSelectView.Location = New System.Drawing.Point(653, 0)
        Me.btnSelectView.Name = "btnSelectView"
        Me.btnSelectView.Size = New System.Drawing.Size(89, 31)
        Me.btnSelectView.TabIndex = 3
        Me.btnSelectView.Text = "New View"
        '
        'QDAUI
        '
        Me.Size = New System.Drawing.Size(960, 728)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.QDABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nav.ResumeLayout(False)
        Me.navSelectionsGrid.ResumeLayout(False)
        CType(Me.GridSelections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QDAFieldsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.navSelections.ResumeLayout(False)
        Me.navSourceGrid.ResumeLayout(False)
        CType(Me.gridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QDASourcesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.navSource.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents QDABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SchemaStatusKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookUpKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SchemaIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents nav As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navSelections As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navSource As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents FieldTextKryptonRichTextBox As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents FromTextKryptonRichTextBox As Gizmox.WebGUI.Forms.RichTextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DefaultConnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkConn As velvatix.UI.QueryLink
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents navSelectionsGrid As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navSourceGrid As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents GridSelections As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents gridSource As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents QDAFieldsBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents KryptonPanel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QDASourcesBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents FromCodeDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LookupDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnTest As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btsInsert As Gizmox.WebGUI.Forms.Button
    Friend WithEvents NodeDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeComboColumn As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents KryptonPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnAdd As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnAddLink As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnSelectTable As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnSelectView As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnSelectUserTable As Gizmox.WebGUI.Forms.Button

End Class
