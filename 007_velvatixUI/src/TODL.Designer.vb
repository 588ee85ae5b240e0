<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TODL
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
        Me.BodyPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.FromTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConfirmPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.ExportButton = New Gizmox.WebGUI.Forms.Button()
        Me.CloseButton = New Gizmox.WebGUI.Forms.Button()
        Me.BodyPanel.SuspendLayout()
        Me.ConfirmPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.KryptonLabel2)
        Me.BodyPanel.Controls.Add(Me.KryptonLabel1)
        Me.BodyPanel.Controls.Add(Me.FromTextBox)
        Me.BodyPanel.Controls.Add(Me.ToTextBox)
        Me.BodyPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BodyPanel.Location = New System.Drawing.Point(0, 0)
        Me.BodyPanel.Name = "BodyPanel"
        Me.BodyPanel.Size = New System.Drawing.Size(589, 130)
        Me.BodyPanel.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(60, 40)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 19)
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Text = "To"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(60, 14)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 19)
        Me.KryptonLabel1.TabIndex = 4
        Me.KryptonLabel1.Text = "Code From"
        '
        'FromTextBox
        '
        Me.FromTextBox.Location = New System.Drawing.Point(190, 12)
        Me.FromTextBox.Name = "FromTextBox"
        Me.FromTextBox.Size = New System.Drawing.Size(277, 22)
        Me.FromTextBox.TabIndex = 2
        Me.FromTextBox.Text = "0"
        '
        'ToTextBox
        '
        Me.ToTextBox.Location = New System.Drawing.Point(190, 38)
        Me.ToTextBox.Name = "ToTextBox"
        Me.ToTextBox.Size = New System.Drawing.Size(277, 22)
        Me.ToTextBox.TabIndex = 3
        Me.ToTextBox.Text = "z"
        '
        'ConfirmPanel
        '
        Me.ConfirmPanel.Controls.Add(Me.ExportButton)
        Me.ConfirmPanel.Controls.Add(Me.CloseButton)
        Me.ConfirmPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.ConfirmPanel.Location = New System.Drawing.Point(0, 82)
        Me.ConfirmPanel.Name = "ConfirmPanel"
        Me.ConfirmPanel.Size = New System.Drawing.Size(589, 48)
        Me.ConfirmPanel.TabIndex = 1
        '
        'ExportButton
        '
        Me.ExportButton.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.ExportButton.Location = New System.Drawing.Point(277, 0)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(161, 48)
        Me.ExportButton.TabIndex = 4
        Me.ExportButton.Text = "Export"
        '
        'CloseButton
        '
        Me.CloseButton.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.CloseButton.Location = New System.Drawing.Point(438, 0)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(151, 48)
        Me.CloseButton.TabIndex = 5
        Me.CloseButton.Text = "Close"
        '
        'TODL
        '
        Me.Controls.Add(Me.ConfirmPanel)
        Me.Controls.Add(Me.BodyPanel)
        Me.Size = New System.Drawing.Size(589, 130)
        Me.Text = "Export to file"
        Me.BodyPanel.ResumeLayout(False)
        Me.ConfirmPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BodyPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ConfirmPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CloseButton As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ExportButton As Gizmox.WebGUI.Forms.Button
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToTextBox As Gizmox.WebGUI.Forms.TextBox

End Class
