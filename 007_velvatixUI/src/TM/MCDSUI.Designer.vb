Imports Gizmox.WebGUI.Forms


Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class MCDSUI
        Inherits velvatix.UI.UIPart

        'NOTE: The following procedure is required by the Windows Form Designer
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MCDSUI))
            Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
            Me.MCDListBox = New Gizmox.WebGUI.Forms.ListBox()
            Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
            Me.labSelectMCD = New Gizmox.WebGUI.Forms.Label()
            Me.ActionBar1 = New velvatix.UI.ActionBar()
            Me.FiltersBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
            Me.FiltersGrid = New Gizmox.WebGUI.Forms.DataGridView()
            Me.MyCodeDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
            Me.DescriptionDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
            Me.FilterFromDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
            Me.FilterToDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
            Me.Part.SuspendLayout()
            Me.KryptonPanel1.SuspendLayout()
            Me.Panel1.SuspendLayout()
            CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Part
            '
            Me.Part.Controls.Add(Me.KryptonPanel1)
            Me.Part.Controls.Add(Me.FiltersGrid)
            Me.Part.Controls.Add(Me.ActionBar1)
            '
            'KryptonPanel1
            '
            Me.KryptonPanel1.Controls.Add(Me.MCDListBox)
            Me.KryptonPanel1.Controls.Add(Me.Panel1)
            Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
            Me.KryptonPanel1.DockPadding.All = 10
            Me.KryptonPanel1.Location = New System.Drawing.Point(0, 25)
            Me.KryptonPanel1.Name = "KryptonPanel1"
            Me.KryptonPanel1.Padding = New Gizmox.WebGUI.Forms.Padding(10)
            Me.KryptonPanel1.Size = New System.Drawing.Size(977, 369)
            Me.KryptonPanel1.TabIndex = 0
            '
            'MCDListBox
            '
            Me.MCDListBox.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
            Me.MCDListBox.Location = New System.Drawing.Point(10, 45)
            Me.MCDListBox.Name = "MCDListBox"
            Me.MCDListBox.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
            Me.MCDListBox.Size = New System.Drawing.Size(800, 225)
            Me.MCDListBox.TabIndex = 0
            '
            'Panel1
            '
            Me.Panel1.Controls.Add(Me.labSelectMCD)
            Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
            Me.Panel1.Location = New System.Drawing.Point(10, 10)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(800, 35)
            Me.Panel1.TabIndex = 2
            '
            'labSelectMCD
            '
            Me.labSelectMCD.CustomStyle = "stTitle"
            Me.labSelectMCD.Location = New System.Drawing.Point(3, 3)
            Me.labSelectMCD.Name = "lbSelectMCD"
            Me.labSelectMCD.Size = New System.Drawing.Size(199, 30)
            Me.labSelectMCD.TabIndex = 1
            Me.labSelectMCD.Text = "Select Mail Profile"
            '
            'ActionBar1
            '
            Me.ActionBar1.AutoSize = True
            Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
            Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
            Me.ActionBar1.Cmds = New String() {"Extract", "Report", "Excel", "|", "Create", "Delete"}
            Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
            Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
            Me.ActionBar1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.ActionBar1.Name = "ActionBar1"
            Me.ActionBar1.Size = New System.Drawing.Size(977, 25)
            Me.ActionBar1.SpecCmd1 = "SaveQD"
            Me.ActionBar1.SpecCmd2 = "Reset"
            Me.ActionBar1.TabIndex = 1
            '
            'FiltersBindingSource
            '
            Me.FiltersBindingSource.DataSource = GetType(velvatix.BO.SQLBuilder.Field)
            '
            'FiltersGrid
            '
            Me.FiltersGrid.AutoGenerateColumns = False
            Me.FiltersGrid.BackgroundColor = System.Drawing.Color.White
            Me.FiltersGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            Me.FiltersGrid.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.FiltersGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.MyCodeDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.FilterFromDataGridViewTextBoxColumn, Me.FilterToDataGridViewTextBoxColumn})
            Me.FiltersGrid.DataSource = Me.FiltersBindingSource
            Me.FiltersGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
            Me.FiltersGrid.Location = New System.Drawing.Point(0, 394)
            Me.FiltersGrid.Name = "FiltersGrid"
            Me.FiltersGrid.RowTemplate.Height = 24
            Me.FiltersGrid.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.FiltersGrid.Size = New System.Drawing.Size(977, 252)
            Me.FiltersGrid.TabIndex = 3
            '
            'MyCodeDataGridViewTextBoxColumn
            '
            Me.MyCodeDataGridViewTextBoxColumn.DataPropertyName = "MyCode"
            Me.MyCodeDataGridViewTextBoxColumn.HeaderText = "MyCode"
            Me.MyCodeDataGridViewTextBoxColumn.Name = "MyCodeDataGridViewTextBoxColumn"
            Me.MyCodeDataGridViewTextBoxColumn.ReadOnly = True
            '
            'DescriptionDataGridViewTextBoxColumn
            '
            Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
            Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
            Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
            Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
            '
            'FilterFromDataGridViewTextBoxColumn
            '
            Me.FilterFromDataGridViewTextBoxColumn.DataPropertyName = "FilterFrom"
            Me.FilterFromDataGridViewTextBoxColumn.HeaderText = "FilterFrom"
            Me.FilterFromDataGridViewTextBoxColumn.Name = "FilterFromDataGridViewTextBoxColumn"
            Me.FilterFromDataGridViewTextBoxColumn.Width = 250
            '
            'FilterToDataGridViewTextBoxColumn
            '
            Me.FilterToDataGridViewTextBoxColumn.DataPropertyName = "FilterTo"
            Me.FilterToDataGridViewTextBoxColumn.HeaderText = "FilterTo"
            Me.FilterToDataGridViewTextBoxColumn.Name = "FilterToDataGridViewTextBoxColumn"
            Me.FilterToDataGridViewTextBoxColumn.Width = 150
            '
            'MCDSUI
            '
            Me.Part.ResumeLayout(False)
            Me.KryptonPanel1.ResumeLayout(False)
            Me.Panel1.ResumeLayout(False)
            CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
        Friend WithEvents MCDListBox As Gizmox.WebGUI.Forms.ListBox
        Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
        Friend WithEvents labSelectMCD As Gizmox.WebGUI.Forms.Label
        Protected WithEvents FiltersBindingSource As Gizmox.WebGUI.Forms.BindingSource
        Protected WithEvents FiltersGrid As Gizmox.WebGUI.Forms.DataGridView
        Friend WithEvents MyCodeDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Friend WithEvents DescriptionDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Friend WithEvents FilterFromDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Friend WithEvents FilterToDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    End Class
End Namespace
