<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDlg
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
        Me.InputTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.InputLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(38, 46)
        Me.InputTextBox.Name = "InputTextBox"
        Me.InputTextBox.Size = New System.Drawing.Size(454, 27)
        Me.InputTextBox.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(378, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(114, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'InputLabel
        '
        Me.InputLabel.AutoSize = True
        Me.InputLabel.Location = New System.Drawing.Point(9, 15)
        Me.InputLabel.Name = "InputLabel"
        Me.InputLabel.Size = New System.Drawing.Size(38, 13)
        Me.InputLabel.TabIndex = 2
        Me.InputLabel.Text = "Label1"
        '
        'InputDlg
        '
        Me.Controls.Add(Me.InputLabel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.InputTextBox)
        Me.Size = New System.Drawing.Size(504, 141)
        Me.Text = "InputDlg"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Public WithEvents InputTextBox As Gizmox.WebGUI.Forms.TextBox
    Public WithEvents InputLabel As Gizmox.WebGUI.Forms.Label
End Class
