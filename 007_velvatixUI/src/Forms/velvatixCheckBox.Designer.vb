Namespace Forms
Partial Class velvatixCheckBox
    Inherits Gizmox.WebGUI.Forms.UserControl

    Friend WithEvents CheckBox1 As Gizmox.WebGUI.Forms.CheckBox

    Private Sub InitializeComponent()
        Me.CheckBox1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(142, 26)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Yes/No"
        '
        'velvatixCheckBox
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CheckBox1)
        Me.Size = New System.Drawing.Size(142, 26)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
