<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueryFilterDialog
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QueryFilterDialog))
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel
        Me.ActionBar1 = New velvatix.UI.ActionBar
        Me.FiltersGrid = New Gizmox.WebGUI.Forms.DataGridView
        Me.CodeColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DescriptionColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.FilterFromColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.FilterToColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.FiltersBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.QDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonPanel.SuspendLayout()
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.FiltersGrid)
        Me.KryptonPanel.Controls.Add(Me.ActionBar1)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(697, 324)
        Me.KryptonPanel.TabIndex = 0
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoSize = True
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String() {"Create", "Delete"}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(697, 40)
        Me.ActionBar1.SpecCmd1 = "btnOK"
        Me.ActionBar1.SpecCmd2 = "btnCancel"
        Me.ActionBar1.TabIndex = 1
        '
        'FiltersGrid
        '
        Me.FiltersGrid.AllowDrag = False
        Me.FiltersGrid.AllowUserToAddRows = False
        Me.FiltersGrid.AutoGenerateColumns = False
        Me.FiltersGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FiltersGrid.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FiltersGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.CodeColumn, Me.DescriptionColumn, Me.FilterFromColumn, Me.FilterToColumn})
        Me.FiltersGrid.DataSource = Me.FiltersBindingSource
        Me.FiltersGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FiltersGrid.Location = New System.Drawing.Point(0, 0)
        Me.FiltersGrid.MultiSelect = False
        Me.FiltersGrid.Name = "FiltersGrid"
        Me.FiltersGrid.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.FiltersGrid.RowTemplate.Height = 24
        Me.FiltersGrid.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FiltersGrid.Size = New System.Drawing.Size(697, 324)
        Me.FiltersGrid.TabIndex = 3
        '
        'CodeColumn
        '
        Me.CodeColumn.DataPropertyName = "Code"
        Me.CodeColumn.HeaderText = "Code"
        Me.CodeColumn.Name = "CodeColumn"
        Me.CodeColumn.ReadOnly = True
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.DataPropertyName = "Description"
        Me.DescriptionColumn.HeaderText = "Description"
        Me.DescriptionColumn.Name = "DescriptionColumn"
        Me.DescriptionColumn.ReadOnly = True
        Me.DescriptionColumn.Width = 290
        '
        'FilterFromColumn
        '
        Me.FilterFromColumn.DataPropertyName = "FilterFrom"
        Me.FilterFromColumn.HeaderText = "FilterFrom"
        Me.FilterFromColumn.Name = "FilterFromColumn"
        Me.FilterFromColumn.Width = 150
        '
        'FilterToColumn
        '
        Me.FilterToColumn.DataPropertyName = "FilterTo"
        Me.FilterToColumn.HeaderText = "FilterTo"
        Me.FilterToColumn.Name = "FilterToColumn"
        '
        'FiltersBindingSource
        '
        Me.FiltersBindingSource.DataMember = "Filters"
        Me.FiltersBindingSource.DataSource = Me.QDBindingSource
        '
        'QDBindingSource
        '
        Me.QDBindingSource.DataSource = GetType(velvatix.BO.SQLBuilder.QD)
        '
        'QueryFilterDialog
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.Size = New System.Drawing.Size(697, 324)
        Me.Text = "QueryFilterDialog"
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Protected WithEvents ActionBar1 As ActionBar
    Protected WithEvents FiltersGrid As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents CodeColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilterFromColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilterToColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FiltersBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents QDBindingSource As Gizmox.WebGUI.Forms.BindingSource

End Class
