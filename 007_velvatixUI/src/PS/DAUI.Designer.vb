Imports System.ComponentModel
Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DAUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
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
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DagIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EiTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.DAG = New Gizmox.WebGUI.Forms.Label()
        Me.DESCRIPTN = New Gizmox.WebGUI.Forms.Label()
        Me.IE = New Gizmox.WebGUI.Forms.Label()
        Me.OgBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnRemove = New Gizmox.WebGUI.Forms.Button()
        Me.btnAdd = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonPanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonDataGridView1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.RoleIdDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.DABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        CType(Me.OgBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.KryptonDataGridView1)
        Me.WP.Controls.Add(Me.KryptonPanel2)
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Location = New System.Drawing.Point(0, 42)
        Me.WP.Size = New System.Drawing.Size(790, 493)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(792, 570)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DABindingSource
        '
        Me.DABindingSource.DataSource = GetType(velvatix.UsrMan.DA)
        '
        'DagIdTextBox
        '
        Me.DagIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DABindingSource, "DagId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagIdTextBox.Location = New System.Drawing.Point(16, 4)
        Me.DagIdTextBox.MaxLength = 5
        Me.DagIdTextBox.Name = "DagIdTextBox"
        Me.DagIdTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DagIdTextBox.TabIndex = 1
        '
        'EiTextBox
        '
        Me.EiTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DABindingSource, "Ei", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EiTextBox.Location = New System.Drawing.Point(237, 96)
        Me.EiTextBox.MaxLength = 1
        Me.EiTextBox.Name = "EiTextBox"
        Me.EiTextBox.Size = New System.Drawing.Size(48, 23)
        Me.EiTextBox.TabIndex = 3
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DABindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Location = New System.Drawing.Point(237, 69)
        Me.NameTextBox.MaxLength = 30
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(391, 23)
        Me.NameTextBox.TabIndex = 2
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.DagIdTextBox)
        Me.key.Location = New System.Drawing.Point(221, 29)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(391, 37)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(121, 7)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'DAG
        '
        Me.DAG.Location = New System.Drawing.Point(17, 36)
        Me.DAG.Name = "DAG"
        Me.DAG.Size = New System.Drawing.Size(81, 20)
        Me.DAG.TabIndex = 0
        Me.DAG.Text = "DAG Code"
        '
        'DESCRIPTN
        '
        Me.DESCRIPTN.Location = New System.Drawing.Point(17, 66)
        Me.DESCRIPTN.Name = "DESCRIPTN"
        Me.DESCRIPTN.Size = New System.Drawing.Size(119, 20)
        Me.DESCRIPTN.TabIndex = 0
        Me.DESCRIPTN.Text = "DAG Description"
        '
        'IE
        '
        Me.IE.Location = New System.Drawing.Point(17, 98)
        Me.IE.Name = "IE"
        Me.IE.Size = New System.Drawing.Size(130, 20)
        Me.IE.TabIndex = 0
        Me.IE.Text = "&Include or &Exclude"
        '
        'OgBindingSource
        '
        Me.OgBindingSource.AllowNew = True
        Me.OgBindingSource.DataMember = "Og"
        Me.OgBindingSource.DataSource = Me.DABindingSource
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(Me.IE)
        Me.Panel1.Controls.Add(Me.DAG)
        Me.Panel1.Controls.Add(Me.NameTextBox)
        Me.Panel1.Controls.Add(Me.DESCRIPTN)
        Me.Panel1.Controls.Add(Me.EiTextBox)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 148)
        Me.Panel1.TabIndex = 4
        '
        'btnRemove
        '
        Me.btnRemove.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnRemove.Location = New System.Drawing.Point(9, 59)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(160, 50)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnAdd.Location = New System.Drawing.Point(9, 9)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(160, 50)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.btnRemove)
        Me.KryptonPanel2.Controls.Add(Me.btnAdd)
        Me.KryptonPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.KryptonPanel2.DockPadding.All = 9
        Me.KryptonPanel2.Location = New System.Drawing.Point(612, 148)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Padding = New Gizmox.WebGUI.Forms.Padding(9)
        Me.KryptonPanel2.Size = New System.Drawing.Size(178, 345)
        Me.KryptonPanel2.TabIndex = 2
        '
        'KryptonDataGridView1
        '
        Me.KryptonDataGridView1.AllowUserToAddRows = False
        Me.KryptonDataGridView1.AllowUserToDeleteRows = False
        Me.KryptonDataGridView1.AutoGenerateColumns = False
        Me.KryptonDataGridView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.KryptonDataGridView1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.RoleIdDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn})
        Me.KryptonDataGridView1.DataSource = Me.OgBindingSource
        Me.KryptonDataGridView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonDataGridView1.Location = New System.Drawing.Point(0, 148)
        Me.KryptonDataGridView1.Name = "KryptonDataGridView1"
        Me.KryptonDataGridView1.ReadOnly = True
        Me.KryptonDataGridView1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.KryptonDataGridView1.Size = New System.Drawing.Size(612, 345)
        Me.KryptonDataGridView1.TabIndex = 3
        '
        'RoleIdDataGridViewTextBoxColumn
        '
        Me.RoleIdDataGridViewTextBoxColumn.DataPropertyName = "RoleId"
        Me.RoleIdDataGridViewTextBoxColumn.HeaderText = "RoleId"
        Me.RoleIdDataGridViewTextBoxColumn.Name = "RoleIdDataGridViewTextBoxColumn"
        Me.RoleIdDataGridViewTextBoxColumn.ReadOnly = True
        Me.RoleIdDataGridViewTextBoxColumn.Width = 200
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.Width = 300
        '
        'DAUI
        '
        Me.Size = New System.Drawing.Size(792, 570)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.DABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        CType(Me.OgBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.KryptonPanel2.ResumeLayout(False)
        CType(Me.KryptonDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DagIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EiTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DESCRIPTN As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents OgBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnRemove As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnAdd As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonDataGridView1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents RoleIdDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
