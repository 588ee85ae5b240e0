<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
   Partial Public Class ValueSelector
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.SearchTextBox1 = New Gizmox.WebGUI.Forms.SearchTextBox()
        Me.btnCreate = New Gizmox.WebGUI.Forms.Button()
        Me.btsRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView()
        Me.btnSelectAll = New Gizmox.WebGUI.Forms.Button()
        Me.CmsListView1 = New velvatix.UI.cmsListView(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.Controls.Add(Me.SearchTextBox1)
        Me.Panel1.Controls.Add(Me.btsRefresh)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnCreate)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.DockPadding.Bottom = 3
        Me.Panel1.DockPadding.Left = 2
        Me.Panel1.DockPadding.Right = 5
        Me.Panel1.DockPadding.Top = 3
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(2, 3, 5, 3)
        Me.Panel1.Size = New System.Drawing.Size(888, 34)
        Me.Panel1.TabIndex = 1
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.CustomStyle = "STB"
        Me.SearchTextBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SearchTextBox1.Location = New System.Drawing.Point(40, 3)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(557, 28)
        Me.SearchTextBox1.TabIndex = 8
        '
        'btnCreate
        '
        Me.btnCreate.CustomStyle = "F"
        Me.btnCreate.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnCreate.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreate.Location = New System.Drawing.Point(2, 3)
        Me.btnCreate.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(38, 28)
        Me.btnCreate.TabIndex = 7
        '
        'btsRefresh
        '
        Me.btsRefresh.CustomStyle = "F"
        Me.btsRefresh.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btsRefresh.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btsRefresh.Location = New System.Drawing.Point(597, 3)
        Me.btsRefresh.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.btsRefresh.Name = "btsRefresh"
        Me.btsRefresh.Size = New System.Drawing.Size(38, 28)
        Me.btsRefresh.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(722, 3)
        Me.btnOK.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 28)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(809, 3)
        Me.btnCancel.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.AllowDrop = True
        Me.ListView1.AutoGenerateColumns = True
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.Location = New System.Drawing.Point(0, 34)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = False
        Me.ListView1.Size = New System.Drawing.Size(888, 462)
        Me.ListView1.TabIndex = 2
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnSelectAll.Location = New System.Drawing.Point(635, 3)
        Me.btnSelectAll.Margin = New Gizmox.WebGUI.Forms.Padding(1)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(87, 28)
        Me.btnSelectAll.TabIndex = 7
        Me.btnSelectAll.Text = "Select All"
        '
        'CmsListView1
        '
        Me.CmsListView1.TargetList = Nothing
        '
        'ValueSelector
        '
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(888, 496)
        Me.Text = "Selector"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView
    Friend WithEvents btsRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents SearchTextBox1 As Gizmox.WebGUI.Forms.SearchTextBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmsListView1 As velvatix.UI.cmsListView
    Friend WithEvents btnCreate As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnSelectAll As Gizmox.WebGUI.Forms.Button
End Class
