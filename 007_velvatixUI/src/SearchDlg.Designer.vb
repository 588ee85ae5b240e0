<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchDlg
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
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn1 = New Gizmox.WebGUI.Forms.Label
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.TextBox2 = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn2 = New Gizmox.WebGUI.Forms.Label
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn3 = New Gizmox.WebGUI.Forms.Label
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel
        Me.TextBox4 = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn4 = New Gizmox.WebGUI.Forms.Label
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn5 = New Gizmox.WebGUI.Forms.Label
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel
        Me.btnOK = New Gizmox.WebGUI.Forms.Button
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button
        Me.KryptonPanel.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.FlowLayoutPanel1)
        Me.KryptonPanel.Controls.Add(Me.ConfirmPanel)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(576, 206)
        Me.KryptonPanel.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(576, 175)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.lbDescriptn1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(554, 33)
        Me.Panel1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(240, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(266, 22)
        Me.TextBox1.TabIndex = 7
        '
        'lbDescriptn1
        '
        Me.lbDescriptn1.AutoSize = True
        Me.lbDescriptn1.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn1.Name = "lbDescriptn1"
        Me.lbDescriptn1.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn1.TabIndex = 8
        Me.lbDescriptn1.Text = "Description"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.lbDescriptn2)
        Me.Panel2.Location = New System.Drawing.Point(3, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(554, 33)
        Me.Panel2.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(240, 5)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(266, 22)
        Me.TextBox2.TabIndex = 7
        '
        'lbDescriptn2
        '
        Me.lbDescriptn2.AutoSize = True
        Me.lbDescriptn2.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn2.Name = "lbDescriptn2"
        Me.lbDescriptn2.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn2.TabIndex = 8
        Me.lbDescriptn2.Text = "Description"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.lbDescriptn3)
        Me.Panel3.Location = New System.Drawing.Point(3, 81)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(554, 33)
        Me.Panel3.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(240, 5)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(266, 22)
        Me.TextBox3.TabIndex = 7
        '
        'lbDescriptn3
        '
        Me.lbDescriptn3.AutoSize = True
        Me.lbDescriptn3.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn3.Name = "lbDescriptn3"
        Me.lbDescriptn3.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn3.TabIndex = 8
        Me.lbDescriptn3.Text = "Description"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TextBox4)
        Me.Panel4.Controls.Add(Me.lbDescriptn4)
        Me.Panel4.Location = New System.Drawing.Point(3, 120)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(554, 33)
        Me.Panel4.TabIndex = 3
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(240, 5)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(266, 22)
        Me.TextBox4.TabIndex = 7
        '
        'lbDescriptn4
        '
        Me.lbDescriptn4.AutoSize = True
        Me.lbDescriptn4.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn4.Name = "lbDescriptn4"
        Me.lbDescriptn4.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn4.TabIndex = 8
        Me.lbDescriptn4.Text = "Description"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBox5)
        Me.Panel5.Controls.Add(Me.lbDescriptn5)
        Me.Panel5.Location = New System.Drawing.Point(3, 159)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(554, 33)
        Me.Panel5.TabIndex = 4
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(240, 5)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(266, 22)
        Me.TextBox5.TabIndex = 7
        '
        'lbDescriptn5
        '
        Me.lbDescriptn5.AutoSize = True
        Me.lbDescriptn5.Location = New System.Drawing.Point(20, 8)
        Me.lbDescriptn5.Name = "lbDescriptn5"
        Me.lbDescriptn5.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn5.TabIndex = 8
        Me.lbDescriptn5.Text = "Description"
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.AutoScroll = True
        Me.ConfirmPanel.Controls.Add(Me.btnOK)
        Me.ConfirmPanel.Controls.Add(Me.btnCancel)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 175)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(576, 31)
        Me.ConfirmPanel.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(242, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(244, 31)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&Search"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(486, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 31)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'SearchDlg
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Fixed3D
        Me.Size = New System.Drawing.Size(576, 206)
        Me.Text = "Search For"
        Me.KryptonPanel.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ConfirmPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TextBox4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn5 As Gizmox.WebGUI.Forms.Label
End Class
