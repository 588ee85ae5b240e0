Imports Gizmox.WebGUI.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits Gizmox.WebGUI.Forms.Form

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
		Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
		Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel8 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel9 = New Gizmox.WebGUI.Forms.Panel()
		Me.Panel10 = New Gizmox.WebGUI.Forms.Panel()
		Me.Label1 = New Gizmox.WebGUI.Forms.Label()
		Me.LinkLabel1 = New Gizmox.WebGUI.Forms.LinkLabel()
		Me.PictureBox1 = New Gizmox.WebGUI.Forms.PictureBox()
		Me.FlowLayoutPanel1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel9.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'FlowLayoutPanel1
		'
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel7)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel8)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel9)
		Me.FlowLayoutPanel1.Controls.Add(Me.Panel10)
		Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
		Me.FlowLayoutPanel1.DockPadding.All = 10
		Me.FlowLayoutPanel1.FlowDirection = Gizmox.WebGUI.Forms.FlowDirection.TopDown
		Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
		Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
		Me.FlowLayoutPanel1.Padding = New Gizmox.WebGUI.Forms.Padding(10)
		Me.FlowLayoutPanel1.RightToLeft = Gizmox.WebGUI.Forms.RightToLeft.No
		Me.FlowLayoutPanel1.ScrollerType = Gizmox.WebGUI.Forms.ScrollerType.Normal
		Me.FlowLayoutPanel1.SelectedIndicator = True
		Me.FlowLayoutPanel1.Size = New System.Drawing.Size(517, 483)
		Me.FlowLayoutPanel1.TabIndex = 0
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.DockPadding.All = 6
		Me.Panel1.Location = New System.Drawing.Point(10, 10)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel1.Size = New System.Drawing.Size(100, 100)
		Me.Panel1.TabIndex = 0
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.PictureBox1)
		Me.Panel2.DockPadding.All = 6
		Me.Panel2.Location = New System.Drawing.Point(10, 110)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel2.Size = New System.Drawing.Size(100, 100)
		Me.Panel2.TabIndex = 0
		'
		'Panel3
		'
		Me.Panel3.DockPadding.All = 6
		Me.Panel3.Location = New System.Drawing.Point(10, 210)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel3.Size = New System.Drawing.Size(100, 100)
		Me.Panel3.TabIndex = 0
		'
		'Panel4
		'
		Me.Panel4.DockPadding.All = 6
		Me.Panel4.Location = New System.Drawing.Point(10, 310)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel4.Size = New System.Drawing.Size(100, 100)
		Me.Panel4.TabIndex = 0
		'
		'Panel5
		'
		Me.Panel5.DockPadding.All = 6
		Me.Panel5.Location = New System.Drawing.Point(110, 10)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel5.Size = New System.Drawing.Size(100, 100)
		Me.Panel5.TabIndex = 0
		'
		'Panel6
		'
		Me.Panel6.DockPadding.All = 6
		Me.Panel6.Location = New System.Drawing.Point(110, 110)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel6.Size = New System.Drawing.Size(100, 100)
		Me.Panel6.TabIndex = 0
		'
		'Panel7
		'
		Me.Panel7.DockPadding.All = 6
		Me.Panel7.Location = New System.Drawing.Point(110, 210)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel7.Size = New System.Drawing.Size(100, 100)
		Me.Panel7.TabIndex = 0
		'
		'Panel8
		'
		Me.Panel8.DockPadding.All = 6
		Me.Panel8.Location = New System.Drawing.Point(110, 310)
		Me.Panel8.Name = "Panel8"
		Me.Panel8.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel8.Size = New System.Drawing.Size(100, 100)
		Me.Panel8.TabIndex = 0
		'
		'Panel9
		'
		Me.Panel9.Controls.Add(Me.LinkLabel1)
		Me.Panel9.DockPadding.All = 6
		Me.Panel9.Location = New System.Drawing.Point(210, 10)
		Me.Panel9.Name = "Panel9"
		Me.Panel9.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel9.Size = New System.Drawing.Size(100, 100)
		Me.Panel9.TabIndex = 0
		'
		'Panel10
		'
		Me.Panel10.DockPadding.All = 6
		Me.Panel10.Location = New System.Drawing.Point(210, 110)
		Me.Panel10.Name = "Panel10"
		Me.Panel10.Padding = New Gizmox.WebGUI.Forms.Padding(6)
		Me.Panel10.Size = New System.Drawing.Size(100, 100)
		Me.Panel10.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
		Me.Label1.Location = New System.Drawing.Point(6, 6)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(38, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Label1"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LinkLabel1
		'
		Me.LinkLabel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
		Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
		Me.LinkLabel1.Location = New System.Drawing.Point(6, 6)
		Me.LinkLabel1.Name = "LinkLabel1"
		Me.LinkLabel1.Size = New System.Drawing.Size(56, 13)
		Me.LinkLabel1.TabIndex = 0
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.Text = "LinkLabel1"
		Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'PictureBox1
		'
		Me.PictureBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
		Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(88, 88)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Form1
		'
		Me.Controls.Add(Me.FlowLayoutPanel1)
		Me.Size = New System.Drawing.Size(517, 483)
		Me.Text = "Form1"
		Me.FlowLayoutPanel1.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.Panel9.ResumeLayout(False)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
	Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
	Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents PictureBox1 As Gizmox.WebGUI.Forms.PictureBox
	Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel8 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents Panel9 As Gizmox.WebGUI.Forms.Panel
	Friend WithEvents LinkLabel1 As Gizmox.WebGUI.Forms.LinkLabel
	Friend WithEvents Panel10 As Gizmox.WebGUI.Forms.Panel

End Class
