Imports Gizmox.WebGUI.Forms
Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TMRSUI
    Inherits velvatix.UI.UIPart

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TMRSUI))
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.TMDListBox = New Gizmox.WebGUI.Forms.ListBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.labSelectTransferManager = New Gizmox.WebGUI.Forms.Label()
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
        Me.KryptonPanel1.Controls.Add(Me.TMDListBox)
        Me.KryptonPanel1.Controls.Add(Me.Panel1)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel1.DockPadding.All = 10
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 25)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.KryptonPanel1.Size = New System.Drawing.Size(977, 369)
        Me.KryptonPanel1.TabIndex = 0
        '
        'TMDListBox
        '
        Me.TMDListBox.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.TMDListBox.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TMDListBox.Location = New System.Drawing.Point(10, 54)
        Me.TMDListBox.Name = "TMDListBox"
        Me.TMDListBox.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
        Me.TMDListBox.Size = New System.Drawing.Size(800, 212)
        Me.TMDListBox.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labSelectTransferManager)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(957, 44)
        Me.Panel1.TabIndex = 2
        '
        'labSelectTransferManager
        '
        Me.labSelectTransferManager.CustomStyle = "stTitle"
        Me.labSelectTransferManager.Location = New System.Drawing.Point(10, 5)
        Me.labSelectTransferManager.Name = "lbSelectTransferManager"
        Me.labSelectTransferManager.Size = New System.Drawing.Size(267, 30)
        Me.labSelectTransferManager.TabIndex = 1
        Me.labSelectTransferManager.Text = "Select Transfer Manager"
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
        Me.FiltersGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FiltersGrid.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FiltersGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.MyCodeDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.FilterFromDataGridViewTextBoxColumn, Me.FilterToDataGridViewTextBoxColumn})
        Me.FiltersGrid.DataSource = Me.FiltersBindingSource
        Me.FiltersGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.FiltersGrid.Location = New System.Drawing.Point(0, 394)
        Me.FiltersGrid.Name = "FiltersGrid"
        Me.FiltersGrid.RowTemplate.Height = 24
        Me.FiltersGrid.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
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
        Me.DescriptionDataGridViewTextBoxColumn.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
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
        'TMRSUI
        '
        Me.Part.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Panel
    Friend WithEvents TMDListBox As ListBox
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents labSelectTransferManager As Label
    Protected WithEvents FiltersBindingSource As BindingSource
    Protected WithEvents FiltersGrid As DataGridView
    Friend WithEvents MyCodeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FilterFromDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents FilterToDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
End Class
End Namespace
