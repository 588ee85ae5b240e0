<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info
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
        Me.InfoPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.NaviPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.FooterPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.SuspendLayout()
        '
        'InfoPanel
        '
        Me.InfoPanel.AutoScroll = True
        Me.InfoPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.InfoPanel.Location = New System.Drawing.Point(90, 0)
        Me.InfoPanel.Name = "InfoPanel"
        Me.InfoPanel.Size = New System.Drawing.Size(926, 681)
        Me.InfoPanel.TabIndex = 0
        '
        'NaviPanel
        '
        Me.NaviPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.NaviPanel.Location = New System.Drawing.Point(1016, 0)
        Me.NaviPanel.Name = "NaviPanel"
        Me.NaviPanel.Size = New System.Drawing.Size(213, 681)
        Me.NaviPanel.TabIndex = 1
        '
        'FooterPanel
        '
        Me.FooterPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(0, 681)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(1229, 45)
        Me.FooterPanel.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(90, 681)
        Me.Panel1.TabIndex = 3
        '
        'Info
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.InfoPanel)
        Me.Controls.Add(Me.NaviPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FooterPanel)
        Me.Size = New System.Drawing.Size(1229, 726)
        Me.Text = "Info"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InfoPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents NaviPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FooterPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
End Class
