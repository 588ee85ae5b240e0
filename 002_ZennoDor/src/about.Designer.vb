Imports Gizmox.WebGUI.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.Title = New Gizmox.WebGUI.Forms.Label
        Me.PictureBox1 = New Gizmox.WebGUI.Forms.PictureBox
        Me.lbVersion = New Gizmox.WebGUI.Forms.Label
        Me.lnkDeveloper = New Gizmox.WebGUI.Forms.LinkLabel
        Me.lbLisence = New Gizmox.WebGUI.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Times New Roman", 20.0!)
        Me.Title.ForeColor = System.Drawing.Color.Peru
        Me.Title.Location = New System.Drawing.Point(87, 28)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(38, 13)
        Me.Title.TabIndex = 0
        Me.Title.Text = "ZennoDor Application"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = New Gizmox.WebGUI.Common.Resources.IconResourceHandle(resources.GetString("PictureBox1.Image"))
        Me.PictureBox1.Location = New System.Drawing.Point(27, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lbVersion
        '
        Me.lbVersion.AutoSize = True
        Me.lbVersion.Location = New System.Drawing.Point(90, 117)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(38, 13)
        Me.lbVersion.TabIndex = 2
        Me.lbVersion.Text = "Version:"
        '
        'lnkDeveloper
        '
        Me.lnkDeveloper.AutoSize = True
        Me.lnkDeveloper.LinkColor = System.Drawing.Color.Blue
        Me.lnkDeveloper.Location = New System.Drawing.Point(90, 75)
        Me.lnkDeveloper.Name = "lnkDeveloper"
        Me.lnkDeveloper.Size = New System.Drawing.Size(56, 13)
        Me.lnkDeveloper.TabIndex = 3
        Me.lnkDeveloper.TabStop = True
        Me.lnkDeveloper.Text = "Powered by Vendor Software (c) 2007-2011"
        Me.lnkDeveloper.Url = "http://www.vendor.example"
        '
        'lbLisence
        '
        Me.lbLisence.AutoSize = True
        Me.lbLisence.Location = New System.Drawing.Point(90, 147)
        Me.lbLisence.Name = "lbLisence"
        Me.lbLisence.Size = New System.Drawing.Size(38, 13)
        Me.lbLisence.TabIndex = 2
        Me.lbLisence.Text = "Licensed to :"
        '
        'About
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbLisence)
        Me.Controls.Add(Me.lnkDeveloper)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Title)
        Me.Size = New System.Drawing.Size(593, 191)
        Me.Text = "About"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Title As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PictureBox1 As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lbVersion As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lnkDeveloper As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbLisence As Gizmox.WebGUI.Forms.Label
End Class
