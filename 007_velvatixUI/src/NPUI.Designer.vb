<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NPUI
    Inherits velvatix.UI.UIPart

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
		Me.TextNP = New Gizmox.WebGUI.Forms.TextBox()
		Me.TextCP = New Gizmox.WebGUI.Forms.TextBox()
		Me.labNP = New Gizmox.WebGUI.Forms.Label()
		Me.btnNP = New Gizmox.WebGUI.Forms.Button()
		Me.labCurrentPeriod = New Gizmox.WebGUI.Forms.Label()
		Me.Warning = New Gizmox.WebGUI.Forms.Label()
		Me.TextWarning = New Gizmox.WebGUI.Forms.RichTextBox()
		Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
		Me.Part.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Part
		'
		Me.Part.Controls.Add(Me.TextWarning)
		Me.Part.Controls.Add(Me.Panel1)
		Me.Part.DockPadding.All = 10
		Me.Part.Padding = New Gizmox.WebGUI.Forms.Padding(10)
		'
		'TextNP
		'
		Me.TextNP.Location = New System.Drawing.Point(317, 108)
		Me.TextNP.Name = "TextNP"
		Me.TextNP.Size = New System.Drawing.Size(100, 26)
		Me.TextNP.TabIndex = 0
		'
		'TextCP
		'
		Me.TextCP.Location = New System.Drawing.Point(317, 47)
		Me.TextCP.Name = "TextCP"
		Me.TextCP.ReadOnly = True
		Me.TextCP.Size = New System.Drawing.Size(100, 26)
		Me.TextCP.TabIndex = 0
		'
		'labNP
		'
		Me.labNP.Location = New System.Drawing.Point(122, 111)
		Me.labNP.Name = "lbNP"
		Me.labNP.Size = New System.Drawing.Size(85, 23)
		Me.labNP.TabIndex = 1
		Me.labNP.Text = "New Period"
		'
		'btnNP
		'
		Me.btnNP.AutoSize = True
		Me.btnNP.Location = New System.Drawing.Point(477, 108)
		Me.btnNP.Name = "btnNP"
		Me.btnNP.Size = New System.Drawing.Size(135, 30)
		Me.btnNP.TabIndex = 2
		Me.btnNP.Text = "Change Period"
		'
		'labCurrentPeriod
		'
		Me.labCurrentPeriod.Location = New System.Drawing.Point(122, 47)
		Me.labCurrentPeriod.Name = "lbCurrentPeriod"
		Me.labCurrentPeriod.Size = New System.Drawing.Size(85, 23)
		Me.labCurrentPeriod.TabIndex = 1
		Me.labCurrentPeriod.Text = "Current Period"
		'
		'Warning
		'
		Me.Warning.CustomStyle = "stTitle"
		Me.Warning.Location = New System.Drawing.Point(20, 163)
		Me.Warning.Name = "Warning"
		Me.Warning.Size = New System.Drawing.Size(103, 21)
		Me.Warning.TabIndex = 3
		Me.Warning.Text = "Warning"
		'
		'TextWarning
		'
		Me.TextWarning.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
		Me.TextWarning.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
		Me.TextWarning.Location = New System.Drawing.Point(10, 205)
		Me.TextWarning.Name = "TextWarning"
		Me.TextWarning.Size = New System.Drawing.Size(800, 318)
		Me.TextWarning.TabIndex = 0
		Me.TextWarning.TabStop = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Warning)
		Me.Panel1.Controls.Add(Me.labCurrentPeriod)
		Me.Panel1.Controls.Add(Me.btnNP)
		Me.Panel1.Controls.Add(Me.labNP)
		Me.Panel1.Controls.Add(Me.TextCP)
		Me.Panel1.Controls.Add(Me.TextNP)
		Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
		Me.Panel1.Location = New System.Drawing.Point(10, 10)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(800, 195)
		Me.Panel1.TabIndex = 4
		'
		'NPUI
		'
		Me.Part.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents TextNP As Gizmox.WebGUI.Forms.TextBox
	Friend WithEvents TextWarning As Gizmox.WebGUI.Forms.RichTextBox
	Friend WithEvents Warning As Gizmox.WebGUI.Forms.Label
	Friend WithEvents labCurrentPeriod As Gizmox.WebGUI.Forms.Label
	Friend WithEvents btnNP As Gizmox.WebGUI.Forms.Button
	Friend WithEvents labNP As Gizmox.WebGUI.Forms.Label
	Friend WithEvents TextCP As Gizmox.WebGUI.Forms.TextBox
	Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
