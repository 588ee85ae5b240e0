<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnalyserUI
    Inherits velvatix.UI.UIPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the W*G Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the W*G Designer
    'It can be modified using the W*G Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(velvatix.UI.AnalyserUI))
        Me.ActionBar1 = New velvatix.UI.ActionBar()
        Me.SplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.TreeView1 = New Gizmox.WebGUI.Forms.TreeView()
        Me.GridEx1 = New Gizmox.WebGUI.Forms.ListView()
        Me.SearchTextBox1 = New Gizmox.WebGUI.Forms.SearchTextBox()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.SplitContainer1)
        Me.Part.Controls.Add(Me.ActionBar1)
        '
        'ActionBar1
        '
        Me.ActionBar1.AutoSize = true
        Me.ActionBar1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ActionBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ActionBar1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(CType(0,Short))
        Me.ActionBar1.Cmds = New String(-1) {}
        Me.ActionBar1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ActionBar1.Location = New System.Drawing.Point(0, 0)
        Me.ActionBar1.Name = "ActionBar1"
        Me.ActionBar1.Size = New System.Drawing.Size(820, 0)
        Me.ActionBar1.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.SplitContainer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Vertical
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 3, 0, 3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GridEx1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SearchTextBox1)
        Me.SplitContainer1.Panel2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 3, 0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(820, 533)
        Me.SplitContainer1.SplitterDistance = 161
        Me.SplitContainer1.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = true
        Me.TreeView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(3, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(158, 527)
        Me.TreeView1.TabIndex = 0
        '
        'GridEx1
        '
        Me.GridEx1.AllowColumnReorder = true
        Me.GridEx1.AllowDrop = true
        Me.GridEx1.AutoGenerateColumns = true
        Me.GridEx1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.GridEx1.DataMember = Nothing
        Me.GridEx1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GridEx1.GridLines = true
        Me.GridEx1.ItemsPerPage = 20
        Me.GridEx1.Location = New System.Drawing.Point(0, 27)
        Me.GridEx1.Name = "GridEx1"
        Me.GridEx1.ShowItemToolTips = true
        Me.GridEx1.Size = New System.Drawing.Size(655, 506)
        Me.GridEx1.TabIndex = 1
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.CustomStyle = "STB"
        Me.SearchTextBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.SearchTextBox1.Location = New System.Drawing.Point(0, 3)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(655, 24)
        Me.SearchTextBox1.TabIndex = 0
        '
        'AnalyserUI
        '
        Me.Part.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ActionBar1 As velvatix.UI.ActionBar
    Friend WithEvents SplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents TreeView1 As Gizmox.WebGUI.Forms.TreeView
    Friend WithEvents SearchTextBox1 As Gizmox.WebGUI.Forms.SearchTextBox
    Friend WithEvents GridEx1 As Gizmox.WebGUI.Forms.ListView
End Class
