Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UIQueryPart
    Inherits cmdUIPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Protected components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UIQueryPart))
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.Splitter = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.FiltersGrid = New Gizmox.WebGUI.Forms.DataGridView()
        Me.colFilterID = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colFilterDesc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colFilterFrom = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colFilterTo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FiltersBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.MyQueriesPanel = New Gizmox.WebGUI.Forms.HeaderedPanel()
        Me.UserQueriesGrid = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DescriptionDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DefaultRdCode = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.QdId = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.OwnerDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ShareDataGridViewCheckBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.mnuDeleteUserQuery = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuClearReportCode = New Gizmox.WebGUI.Forms.MenuItem()
        Me.QDInfoListBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyQueriesPanel.SuspendLayout()
        CType(Me.UserQueriesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QDInfoListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.Splitter)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Size = New System.Drawing.Size(834, 531)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String() {"Extract", "Report", "Excel", "Word", "Pdf", "|", "Create", "Delete"}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(832, 42)
        Me.ActionBar1.TabIndex = 1
        '
        'Splitter
        '
        Me.Splitter.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Splitter.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Splitter.Location = New System.Drawing.Point(0, 43)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Orientation = Gizmox.WebGUI.Forms.Orientation.Horizontal
        '
        'Splitter.Panel1
        '
        Me.Splitter.Panel1.Controls.Add(Me.FiltersGrid)
        '
        'Splitter.Panel2
        '
        Me.Splitter.Panel2.Controls.Add(Me.MyQueriesPanel)
        Me.Splitter.Size = New System.Drawing.Size(832, 487)
        Me.Splitter.SplitterDistance = 271
        Me.Splitter.TabIndex = 4
        '
        'FiltersGrid
        '
        Me.FiltersGrid.AutoGenerateColumns = False
        Me.FiltersGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.FiltersGrid.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.FiltersGrid.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FiltersGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.colFilterID, Me.colFilterDesc, Me.colFilterFrom, Me.colFilterTo})
        Me.FiltersGrid.DataSource = Me.FiltersBindingSource
        Me.FiltersGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FiltersGrid.Location = New System.Drawing.Point(0, 0)
        Me.FiltersGrid.Name = "FiltersGrid"
        Me.FiltersGrid.RowTemplate.Height = 26
        Me.FiltersGrid.Size = New System.Drawing.Size(832, 271)
        Me.FiltersGrid.TabIndex = 0
        '
        'colFilterID
        '
        Me.colFilterID.DataPropertyName = "MyCode"
        Me.colFilterID.DefaultCellStyle = DataGridViewCellStyle1
        Me.colFilterID.HeaderText = "MyCode"
        Me.colFilterID.Name = "colFilterID"
        Me.colFilterID.ReadOnly = True
        Me.colFilterID.Width = 150
        '
        'colFilterDesc
        '
        Me.colFilterDesc.DataPropertyName = "Description"
        Me.colFilterDesc.DefaultCellStyle = DataGridViewCellStyle2
        Me.colFilterDesc.HeaderText = "Description"
        Me.colFilterDesc.Name = "colFilterDesc"
        Me.colFilterDesc.ReadOnly = True
        Me.colFilterDesc.Width = 300
        '
        'colFilterFrom
        '
        Me.colFilterFrom.DataPropertyName = "FilterFrom"
        Me.colFilterFrom.DefaultCellStyle = DataGridViewCellStyle3
        Me.colFilterFrom.HeaderText = "FilterFrom"
        Me.colFilterFrom.Name = "colFilterFrom"
        Me.colFilterFrom.Width = 180
        '
        'colFilterTo
        '
        Me.colFilterTo.DataPropertyName = "FilterTo"
        Me.colFilterTo.DefaultCellStyle = DataGridViewCellStyle4
        Me.colFilterTo.HeaderText = "FilterTo"
        Me.colFilterTo.Name = "colFilterTo"
        Me.colFilterTo.Width = 150
        '
        'FiltersBindingSource
        '
        Me.FiltersBindingSource.AllowNew = False
        Me.FiltersBindingSource.DataSource = GetType(velvatix.BO.SQLBuilder.Field)
        '
        'MyQueriesPanel
        '
        Me.MyQueriesPanel.Controls.Add(Me.UserQueriesGrid)
        Me.MyQueriesPanel.CustomStyle = "HeaderedPanel"
        Me.MyQueriesPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MyQueriesPanel.Location = New System.Drawing.Point(0, 0)
        Me.MyQueriesPanel.Name = "MyQueriesPanel"
        Me.MyQueriesPanel.Size = New System.Drawing.Size(832, 212)
        Me.MyQueriesPanel.TabIndex = 2
        Me.MyQueriesPanel.Text = "My Queries"
        '
        'UserQueriesGrid
        '
        Me.UserQueriesGrid.AutoGenerateColumns = False
        Me.UserQueriesGrid.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.UserQueriesGrid.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.UserQueriesGrid.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UserQueriesGrid.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DescriptionDataGridViewTextBoxColumn, Me.DefaultRdCode, Me.QdId, Me.OwnerDataGridViewTextBoxColumn, Me.ShareDataGridViewCheckBoxColumn})
        Me.UserQueriesGrid.ContextMenu = Me.ContextMenu1
        Me.UserQueriesGrid.DataSource = Me.QDInfoListBindingSource
        Me.UserQueriesGrid.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.UserQueriesGrid.Location = New System.Drawing.Point(0, 0)
        Me.UserQueriesGrid.Name = "UserQueriesGrid"
        Me.UserQueriesGrid.RowTemplate.Height = 26
        Me.UserQueriesGrid.Size = New System.Drawing.Size(830, 210)
        Me.UserQueriesGrid.TabIndex = 1
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptionDataGridViewTextBoxColumn.Width = 400
        '
        'DefaultRdCode
        '
        Me.DefaultRdCode.DataPropertyName = "DefaultRdCode"
        Me.DefaultRdCode.DefaultCellStyle = DataGridViewCellStyle6
        Me.DefaultRdCode.Name = "DefaultRdCode"
        Me.DefaultRdCode.ReadOnly = True
        '
        'QdId
        '
        Me.QdId.DataPropertyName = "QdId"
        Me.QdId.DefaultCellStyle = DataGridViewCellStyle7
        Me.QdId.Name = "QdId"
        Me.QdId.ReadOnly = True
        '
        'OwnerDataGridViewTextBoxColumn
        '
        Me.OwnerDataGridViewTextBoxColumn.DataPropertyName = "Owner"
        Me.OwnerDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.OwnerDataGridViewTextBoxColumn.HeaderText = "Owner"
        Me.OwnerDataGridViewTextBoxColumn.Name = "OwnerDataGridViewTextBoxColumn"
        Me.OwnerDataGridViewTextBoxColumn.ReadOnly = True
        Me.OwnerDataGridViewTextBoxColumn.Width = 60
        '
        'ShareDataGridViewCheckBoxColumn
        '
        Me.ShareDataGridViewCheckBoxColumn.DataPropertyName = "Share"
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = False
        Me.ShareDataGridViewCheckBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.ShareDataGridViewCheckBoxColumn.HeaderText = "Share"
        Me.ShareDataGridViewCheckBoxColumn.Name = "ShareDataGridViewCheckBoxColumn"
        Me.ShareDataGridViewCheckBoxColumn.Width = 50
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.mnuDeleteUserQuery, Me.mnuClearReportCode})
        '
        'mnuDeleteUserQuery
        '
        Me.mnuDeleteUserQuery.Index = 0
        Me.mnuDeleteUserQuery.Text = "Delete"
        '
        'mnuClearReportCode
        '
        Me.mnuClearReportCode.Index = 1
        Me.mnuClearReportCode.Text = "Clear Report Code"
        '
        'QDInfoListBindingSource
        '
        Me.QDInfoListBindingSource.DataSource = GetType(velvatix.BO.SQLBuilder.QDInfoList)
        '
        'UIQueryPart
        '
        Me.Size = New System.Drawing.Size(834, 531)
        Me.Part.ResumeLayout(False)
        CType(Me.FiltersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyQueriesPanel.ResumeLayout(False)
        CType(Me.UserQueriesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QDInfoListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents Splitter As SplitContainer
    Friend WithEvents FiltersGrid As DataGridView
    Friend WithEvents UserQueriesGrid As DataGridView
    Friend WithEvents colFilterDesc As DataGridViewTextBoxColumn
    Friend WithEvents colFilterFrom As DataGridViewTextBoxColumn
    Friend WithEvents colFilterTo As DataGridViewTextBoxColumn
    Friend WithEvents FiltersBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OwnerDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShareDataGridViewCheckBoxColumn As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QDInfoListBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents MyQueriesPanel As Gizmox.WebGUI.Forms.HeaderedPanel
    Friend WithEvents colFilterID As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultRdCode As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenu1 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents mnuDeleteUserQuery As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuClearReportCode As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents QdId As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
