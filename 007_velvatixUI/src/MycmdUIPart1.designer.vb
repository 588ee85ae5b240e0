<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MycmdUIPart1
    Inherits Global.velvatix.UI.UIPart

    'Control overrides dispose to clean up component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.TrackBar1 = New Gizmox.WebGUI.Forms.TrackBar()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.DateTimePicker1 = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.ProgressBar1 = New Gizmox.WebGUI.Forms.ProgressBar()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Part.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.Label1)
        Me.Part.Controls.Add(Me.ProgressBar1)
        Me.Part.Controls.Add(Me.DateTimePicker1)
        Me.Part.Controls.Add(Me.TextBox1)
        Me.Part.Controls.Add(Me.TrackBar1)
        Me.Part.Controls.Add(Me.Button1)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(463, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(60, 124)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(175, 29)
        Me.TrackBar1.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(60, 187)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(281, 94)
        Me.TextBox1.TabIndex = 4
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy-MM"
        Me.DateTimePicker1.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(433, 141)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(245, 21)
        Me.DateTimePicker1.TabIndex = 5
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(61, 47)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(238, 33)
        Me.ProgressBar1.TabIndex = 6
        Me.ProgressBar1.Value = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Label1"
        '
        'MycmdUIPart1
        '
        Me.Part.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TrackBar1 As Gizmox.WebGUI.Forms.TrackBar
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DateTimePicker1 As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProgressBar1 As Gizmox.WebGUI.Forms.ProgressBar
End Class
