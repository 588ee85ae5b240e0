<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransferInUI
    Inherits velvatix.UI.UIPart

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TransferInUI))
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.WP = New Gizmox.WebGUI.Forms.Panel()
        Me.DataGridView1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.Part.SuspendLayout()
        Me.WP.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.WP)
        Me.Part.Controls.Add(Me.ActionBar1)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Inherit
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar2"
        Me.ActionBar1.Size = New System.Drawing.Size(820, 42)
        Me.ActionBar1.TabIndex = 0
        '
        'WP
        '
        Me.WP.AutoScroll = True
        Me.WP.Controls.Add(Me.DataGridView1)
        Me.WP.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.WP.Location = New System.Drawing.Point(0, 43)
        Me.WP.Name = "WP"
        Me.WP.Size = New System.Drawing.Size(820, 491)
        Me.WP.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DataGridView1.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DataGridView1.ItemsPerPage = 30
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 35
        Me.DataGridView1.RowTemplate.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(820, 491)
        Me.DataGridView1.TabIndex = 0
        '
        'TransferInUI
        '
        Me.Part.ResumeLayout(False)
        Me.WP.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Public WithEvents WP As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DataGridView1 As Gizmox.WebGUI.Forms.DataGridView
End Class
