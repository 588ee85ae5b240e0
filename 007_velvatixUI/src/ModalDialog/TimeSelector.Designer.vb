Namespace ModalDialog
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeSelector
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.MinListBox = New Gizmox.WebGUI.Forms.ListBox()
        Me.HourListBox = New Gizmox.WebGUI.Forms.ListBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.KryptonLabel2)
        Me.Panel1.Controls.Add(Me.KryptonLabel1)
        Me.Panel1.Controls.Add(Me.MinListBox)
        Me.Panel1.Controls.Add(Me.HourListBox)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(205, 369)
        Me.Panel1.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(122, 12)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(49, 20)
        Me.KryptonLabel2.TabIndex = 1
        Me.KryptonLabel2.Text = "Minute"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(19, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Text = "Hour"
        '
        'MinListBox
        '
        Me.MinListBox.FormattingEnabled = True
        Me.MinListBox.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.MinListBox.Location = New System.Drawing.Point(122, 40)
        Me.MinListBox.Name = "MinListBox"
        Me.MinListBox.Size = New System.Drawing.Size(60, 316)
        Me.MinListBox.TabIndex = 1
        '
        'HourListBox
        '
        Me.HourListBox.FormattingEnabled = True
        Me.HourListBox.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.HourListBox.Location = New System.Drawing.Point(21, 40)
        Me.HourListBox.Name = "HourListBox"
        Me.HourListBox.Size = New System.Drawing.Size(68, 316)
        Me.HourListBox.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.btnOK.Location = New System.Drawing.Point(0, 369)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(205, 42)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'TimeSelector
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOK)
        Me.Size = New System.Drawing.Size(205, 411)
        Me.Text = "TimeSelector"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MinListBox As Gizmox.WebGUI.Forms.ListBox
    Friend WithEvents HourListBox As Gizmox.WebGUI.Forms.ListBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
