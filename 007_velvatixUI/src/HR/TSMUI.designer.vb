Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TSMUI
    Inherits velvatix.UI.cmdUIPart

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TSMUI))
        Me.TSMsBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.mnuTSM = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnAdd = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnDelete = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnTSHQ = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnDetails = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem1 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnPrint = New Gizmox.WebGUI.Forms.MenuItem()
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.TSMNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navTimeSheet = New Gizmox.WebGUI.Forms.TabPage()
        Me.DGV1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DescriptnDataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D01DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D02DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D03DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D04DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D05DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D06DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D07DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D08DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D09DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D10DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D11DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D12DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D13DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D14DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D15DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D16DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D17DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D18DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D19DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D20DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D21DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D22DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D23DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D24DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D25DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D26DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D27DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D28DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D29DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D30DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.D31DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ClientStorage1 = New Gizmox.WebGUI.Forms.Client.ClientStorage()
        Me.Part.SuspendLayout()
        CType(Me.TSMsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ConfirmPanel.SuspendLayout()
        CType(Me.TSMNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMNavigator.SuspendLayout()
        Me.navTimeSheet.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.TSMNavigator)
        Me.Part.Controls.Add(Me.ActionBar1)
        Me.Part.Controls.Add(Me.ConfirmPanel)
        Me.Part.Size = New System.Drawing.Size(979, 713)
        '
        'TSMsBindingSource
        '
        Me.TSMsBindingSource.DataSource = GetType(velvatix.BO.HR.TSMs)
        '
        'mnuTSM
        '
        Me.mnuTSM.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnAdd, Me.cmnDelete, Me.cmnTSHQ, Me.cmnDetails, Me.MenuItem1, Me.cmnPrint})
        '
        'cmnAdd
        '
        Me.cmnAdd.Index = 0
        Me.cmnAdd.Text = "Add"
        '
        'cmnDelete
        '
        Me.cmnDelete.Index = 1
        Me.cmnDelete.Text = "Delete"
        '
        'cmnTSHQ
        '
        Me.cmnTSHQ.Index = 2
        Me.cmnTSHQ.Text = "TimeSheet Inquiry"
        '
        'cmnDetails
        '
        Me.cmnDetails.Index = 3
        Me.cmnDetails.Text = "Details"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'cmnPrint
        '
        Me.cmnPrint.Index = 5
        Me.cmnPrint.Text = "Print Form"
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.DockPadding.Bottom = 2
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 2)
        Me.ActionBar1.Size = New System.Drawing.Size(977, 40)
        Me.ActionBar1.SpecCmd1 = "btnPrint"
        Me.ActionBar1.SpecCmd2 = "btnRefresh"
        Me.ActionBar1.SpecCmd3 = "btnNoFilter"
        Me.ActionBar1.TabIndex = 4
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 683)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(977, 28)
        Me.ConfirmPanel.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(782, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(877, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'TSMNavigator
        '
        Me.TSMNavigator.Controls.Add(Me.navTimeSheet)
        Me.TSMNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TSMNavigator.Location = New System.Drawing.Point(0, 40)
        Me.TSMNavigator.Name = "TSMNavigator"
        Me.TSMNavigator.SelectedIndex = 0
        Me.TSMNavigator.Size = New System.Drawing.Size(977, 643)
        Me.TSMNavigator.TabIndex = 0
        Me.TSMNavigator.Text = "KryptonNavigator1"
        '
        'navTimeSheet
        '
        Me.navTimeSheet.Controls.Add(Me.DGV1)
        Me.navTimeSheet.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navTimeSheet.Location = New System.Drawing.Point(0, 0)
        Me.navTimeSheet.Name = "navTimeSheet"
        Me.navTimeSheet.Size = New System.Drawing.Size(971, 619)
        Me.navTimeSheet.TabIndex = 0
        Me.navTimeSheet.Text = "TimeSheet"
        '
        'DGV1
        '
        Me.DGV1.AutoGenerateColumns = False
        Me.DGV1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGV1.ColumnHeadersHeight = 40
        Me.DGV1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DescriptnDataGridViewTextBoxColumn, Me.D01DataGridViewTextBoxColumn, Me.D02DataGridViewTextBoxColumn, Me.D03DataGridViewTextBoxColumn, Me.D04DataGridViewTextBoxColumn, Me.D05DataGridViewTextBoxColumn, Me.D06DataGridViewTextBoxColumn, Me.D07DataGridViewTextBoxColumn, Me.D08DataGridViewTextBoxColumn, Me.D09DataGridViewTextBoxColumn, Me.D10DataGridViewTextBoxColumn, Me.D11DataGridViewTextBoxColumn, Me.D12DataGridViewTextBoxColumn, Me.D13DataGridViewTextBoxColumn, Me.D14DataGridViewTextBoxColumn, Me.D15DataGridViewTextBoxColumn, Me.D16DataGridViewTextBoxColumn, Me.D17DataGridViewTextBoxColumn, Me.D18DataGridViewTextBoxColumn, Me.D19DataGridViewTextBoxColumn, Me.D20DataGridViewTextBoxColumn, Me.D21DataGridViewTextBoxColumn, Me.D22DataGridViewTextBoxColumn, Me.D23DataGridViewTextBoxColumn, Me.D24DataGridViewTextBoxColumn, Me.D25DataGridViewTextBoxColumn, Me.D26DataGridViewTextBoxColumn, Me.D27DataGridViewTextBoxColumn, Me.D28DataGridViewTextBoxColumn, Me.D29DataGridViewTextBoxColumn, Me.D30DataGridViewTextBoxColumn, Me.D31DataGridViewTextBoxColumn})
        Me.DGV1.ContextMenu = Me.mnuTSM
        Me.DGV1.DataSource = Me.TSMsBindingSource
        Me.DGV1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGV1.ItemsPerPage = 50
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersWidth = 30
        Me.DGV1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(969, 617)
        Me.DGV1.TabIndex = 0
        Me.DGV1.VirtualBlockSize = 50
        '
        'DescriptnDataGridViewTextBoxColumn
        '
        Me.DescriptnDataGridViewTextBoxColumn.DataPropertyName = "Descriptn"
        Me.DescriptnDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.DescriptnDataGridViewTextBoxColumn.HeaderText = "Descriptn"
        Me.DescriptnDataGridViewTextBoxColumn.Name = "DescriptnDataGridViewTextBoxColumn"
        Me.DescriptnDataGridViewTextBoxColumn.ReadOnly = True
        Me.DescriptnDataGridViewTextBoxColumn.Width = 200
        '
        'D01DataGridViewTextBoxColumn
        '
        Me.D01DataGridViewTextBoxColumn.DataPropertyName = "D01"
        Me.D01DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.D01DataGridViewTextBoxColumn.HeaderText = "D01"
        Me.D01DataGridViewTextBoxColumn.Name = "D01DataGridViewTextBoxColumn"
        Me.D01DataGridViewTextBoxColumn.Width = 30
        '
        'D02DataGridViewTextBoxColumn
        '
        Me.D02DataGridViewTextBoxColumn.DataPropertyName = "D02"
        Me.D02DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.D02DataGridViewTextBoxColumn.HeaderText = "D02"
        Me.D02DataGridViewTextBoxColumn.Name = "D02DataGridViewTextBoxColumn"
        Me.D02DataGridViewTextBoxColumn.Width = 30
        '
        'D03DataGridViewTextBoxColumn
        '
        Me.D03DataGridViewTextBoxColumn.DataPropertyName = "D03"
        Me.D03DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.D03DataGridViewTextBoxColumn.HeaderText = "D03"
        Me.D03DataGridViewTextBoxColumn.Name = "D03DataGridViewTextBoxColumn"
        Me.D03DataGridViewTextBoxColumn.Width = 30
        '
        'D04DataGridViewTextBoxColumn
        '
        Me.D04DataGridViewTextBoxColumn.DataPropertyName = "D04"
        Me.D04DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.D04DataGridViewTextBoxColumn.HeaderText = "D04"
        Me.D04DataGridViewTextBoxColumn.Name = "D04DataGridViewTextBoxColumn"
        Me.D04DataGridViewTextBoxColumn.Width = 30
        '
        'D05DataGridViewTextBoxColumn
        '
        Me.D05DataGridViewTextBoxColumn.DataPropertyName = "D05"
        Me.D05DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.D05DataGridViewTextBoxColumn.HeaderText = "D05"
        Me.D05DataGridViewTextBoxColumn.Name = "D05DataGridViewTextBoxColumn"
        Me.D05DataGridViewTextBoxColumn.Width = 30
        '
        'D06DataGridViewTextBoxColumn
        '
        Me.D06DataGridViewTextBoxColumn.DataPropertyName = "D06"
        Me.D06DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.D06DataGridViewTextBoxColumn.HeaderText = "D06"
        Me.D06DataGridViewTextBoxColumn.Name = "D06DataGridViewTextBoxColumn"
        Me.D06DataGridViewTextBoxColumn.Width = 30
        '
        'D07DataGridViewTextBoxColumn
        '
        Me.D07DataGridViewTextBoxColumn.DataPropertyName = "D07"
        Me.D07DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.D07DataGridViewTextBoxColumn.HeaderText = "D07"
        Me.D07DataGridViewTextBoxColumn.Name = "D07DataGridViewTextBoxColumn"
        Me.D07DataGridViewTextBoxColumn.Width = 30
        '
        'D08DataGridViewTextBoxColumn
        '
        Me.D08DataGridViewTextBoxColumn.DataPropertyName = "D08"
        Me.D08DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.D08DataGridViewTextBoxColumn.HeaderText = "D08"
        Me.D08DataGridViewTextBoxColumn.Name = "D08DataGridViewTextBoxColumn"
        Me.D08DataGridViewTextBoxColumn.Width = 30
        '
        'D09DataGridViewTextBoxColumn
        '
        Me.D09DataGridViewTextBoxColumn.DataPropertyName = "D09"
        Me.D09DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.D09DataGridViewTextBoxColumn.HeaderText = "D09"
        Me.D09DataGridViewTextBoxColumn.Name = "D09DataGridViewTextBoxColumn"
        Me.D09DataGridViewTextBoxColumn.Width = 30
        '
        'D10DataGridViewTextBoxColumn
        '
        Me.D10DataGridViewTextBoxColumn.DataPropertyName = "D10"
        Me.D10DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.D10DataGridViewTextBoxColumn.HeaderText = "D10"
        Me.D10DataGridViewTextBoxColumn.Name = "D10DataGridViewTextBoxColumn"
        Me.D10DataGridViewTextBoxColumn.Width = 30
        '
        'D11DataGridViewTextBoxColumn
        '
        Me.D11DataGridViewTextBoxColumn.DataPropertyName = "D11"
        Me.D11DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.D11DataGridViewTextBoxColumn.HeaderText = "D11"
        Me.D11DataGridViewTextBoxColumn.Name = "D11DataGridViewTextBoxColumn"
        Me.D11DataGridViewTextBoxColumn.Width = 30
        '
        'D12DataGridViewTextBoxColumn
        '
        Me.D12DataGridViewTextBoxColumn.DataPropertyName = "D12"
        Me.D12DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.D12DataGridViewTextBoxColumn.HeaderText = "D12"
        Me.D12DataGridViewTextBoxColumn.Name = "D12DataGridViewTextBoxColumn"
        Me.D12DataGridViewTextBoxColumn.Width = 30
        '
        'D13DataGridViewTextBoxColumn
        '
        Me.D13DataGridViewTextBoxColumn.DataPropertyName = "D13"
        Me.D13DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.D13DataGridViewTextBoxColumn.HeaderText = "D13"
        Me.D13DataGridViewTextBoxColumn.Name = "D13DataGridViewTextBoxColumn"
        Me.D13DataGridViewTextBoxColumn.Width = 30
        '
        'D14DataGridViewTextBoxColumn
        '
        Me.D14DataGridViewTextBoxColumn.DataPropertyName = "D14"
        Me.D14DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.D14DataGridViewTextBoxColumn.HeaderText = "D14"
        Me.D14DataGridViewTextBoxColumn.Name = "D14DataGridViewTextBoxColumn"
        '
        'D15DataGridViewTextBoxColumn
        '
        Me.D15DataGridViewTextBoxColumn.DataPropertyName = "D15"
        Me.D15DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle21
        Me.D15DataGridViewTextBoxColumn.HeaderText = "D15"
        Me.D15DataGridViewTextBoxColumn.Name = "D15DataGridViewTextBoxColumn"
        '
        'D16DataGridViewTextBoxColumn
        '
        Me.D16DataGridViewTextBoxColumn.DataPropertyName = "D16"
        Me.D16DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle22
        Me.D16DataGridViewTextBoxColumn.HeaderText = "D16"
        Me.D16DataGridViewTextBoxColumn.Name = "D16DataGridViewTextBoxColumn"
        '
        'D17DataGridViewTextBoxColumn
        '
        Me.D17DataGridViewTextBoxColumn.DataPropertyName = "D17"
        Me.D17DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle23
        Me.D17DataGridViewTextBoxColumn.HeaderText = "D17"
        Me.D17DataGridViewTextBoxColumn.Name = "D17DataGridViewTextBoxColumn"
        '
        'D18DataGridViewTextBoxColumn
        '
        Me.D18DataGridViewTextBoxColumn.DataPropertyName = "D18"
        Me.D18DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle24
        Me.D18DataGridViewTextBoxColumn.HeaderText = "D18"
        Me.D18DataGridViewTextBoxColumn.Name = "D18DataGridViewTextBoxColumn"
        '
        'D19DataGridViewTextBoxColumn
        '
        Me.D19DataGridViewTextBoxColumn.DataPropertyName = "D19"
        Me.D19DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.D19DataGridViewTextBoxColumn.HeaderText = "D19"
        Me.D19DataGridViewTextBoxColumn.Name = "D19DataGridViewTextBoxColumn"
        '
        'D20DataGridViewTextBoxColumn
        '
        Me.D20DataGridViewTextBoxColumn.DataPropertyName = "D20"
        Me.D20DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle25
        Me.D20DataGridViewTextBoxColumn.HeaderText = "D20"
        Me.D20DataGridViewTextBoxColumn.Name = "D20DataGridViewTextBoxColumn"
        '
        'D21DataGridViewTextBoxColumn
        '
        Me.D21DataGridViewTextBoxColumn.DataPropertyName = "D21"
        Me.D21DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.D21DataGridViewTextBoxColumn.HeaderText = "D21"
        Me.D21DataGridViewTextBoxColumn.Name = "D21DataGridViewTextBoxColumn"
        '
        'D22DataGridViewTextBoxColumn
        '
        Me.D22DataGridViewTextBoxColumn.DataPropertyName = "D22"
        Me.D22DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.D22DataGridViewTextBoxColumn.HeaderText = "D22"
        Me.D22DataGridViewTextBoxColumn.Name = "D22DataGridViewTextBoxColumn"
        '
        'D23DataGridViewTextBoxColumn
        '
        Me.D23DataGridViewTextBoxColumn.DataPropertyName = "D23"
        Me.D23DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.D23DataGridViewTextBoxColumn.HeaderText = "D23"
        Me.D23DataGridViewTextBoxColumn.Name = "D23DataGridViewTextBoxColumn"
        '
        'D24DataGridViewTextBoxColumn
        '
        Me.D24DataGridViewTextBoxColumn.DataPropertyName = "D24"
        Me.D24DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.D24DataGridViewTextBoxColumn.HeaderText = "D24"
        Me.D24DataGridViewTextBoxColumn.Name = "D24DataGridViewTextBoxColumn"
        '
        'D25DataGridViewTextBoxColumn
        '
        Me.D25DataGridViewTextBoxColumn.DataPropertyName = "D25"
        Me.D25DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle26
        Me.D25DataGridViewTextBoxColumn.HeaderText = "D25"
        Me.D25DataGridViewTextBoxColumn.Name = "D25DataGridViewTextBoxColumn"
        '
        'D26DataGridViewTextBoxColumn
        '
        Me.D26DataGridViewTextBoxColumn.DataPropertyName = "D26"
        Me.D26DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle27
        Me.D26DataGridViewTextBoxColumn.HeaderText = "D26"
        Me.D26DataGridViewTextBoxColumn.Name = "D26DataGridViewTextBoxColumn"
        '
        'D27DataGridViewTextBoxColumn
        '
        Me.D27DataGridViewTextBoxColumn.DataPropertyName = "D27"
        Me.D27DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle28
        Me.D27DataGridViewTextBoxColumn.HeaderText = "D27"
        Me.D27DataGridViewTextBoxColumn.Name = "D27DataGridViewTextBoxColumn"
        '
        'D28DataGridViewTextBoxColumn
        '
        Me.D28DataGridViewTextBoxColumn.DataPropertyName = "D28"
        Me.D28DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle29
        Me.D28DataGridViewTextBoxColumn.HeaderText = "D28"
        Me.D28DataGridViewTextBoxColumn.Name = "D28DataGridViewTextBoxColumn"
        '
        'D29DataGridViewTextBoxColumn
        '
        Me.D29DataGridViewTextBoxColumn.DataPropertyName = "D29"
        Me.D29DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle30
        Me.D29DataGridViewTextBoxColumn.HeaderText = "D29"
        Me.D29DataGridViewTextBoxColumn.Name = "D29DataGridViewTextBoxColumn"
        '
        'D30DataGridViewTextBoxColumn
        '
        Me.D30DataGridViewTextBoxColumn.DataPropertyName = "D30"
        Me.D30DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle31
        Me.D30DataGridViewTextBoxColumn.HeaderText = "D30"
        Me.D30DataGridViewTextBoxColumn.Name = "D30DataGridViewTextBoxColumn"
        '
        'D31DataGridViewTextBoxColumn
        '
        Me.D31DataGridViewTextBoxColumn.DataPropertyName = "D31"
        Me.D31DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle32
        Me.D31DataGridViewTextBoxColumn.HeaderText = "D31"
        Me.D31DataGridViewTextBoxColumn.Name = "D31DataGridViewTextBoxColumn"
        '
        'ClientStorage1
        '
        Me.ClientStorage1.Description = ""
        Me.ClientStorage1.MajorVersion = CType(1US, UShort)
        Me.ClientStorage1.MinorVersion = CType(0US, UShort)
        '
        'TSMUI
        '
        Me.Size = New System.Drawing.Size(979, 713)
        Me.Part.ResumeLayout(False)
        CType(Me.TSMsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ConfirmPanel.ResumeLayout(False)
        CType(Me.TSMNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMNavigator.ResumeLayout(False)
        Me.navTimeSheet.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TSMsBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Public WithEvents ActionBar1 As velvatix.UI.ActionBar
    Private WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents mnuTSM As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnAdd As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDelete As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnTSHQ As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnDetails As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnPrint As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem1 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents TSMNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navTimeSheet As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents DGV1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DescriptnDataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D01DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D02DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D03DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D04DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D05DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D06DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D07DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D08DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D09DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D10DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D11DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D12DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D13DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D14DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D15DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D16DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D17DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D18DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D19DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D20DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D21DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D22DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D23DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D24DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D25DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D26DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D27DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D28DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D29DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D30DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D31DataGridViewTextBoxColumn As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClientStorage1 As Gizmox.WebGUI.Forms.Client.ClientStorage

End Class
End Namespace
