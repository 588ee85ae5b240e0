<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApprovalDlg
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

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label
        Me.NotesTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button
        Me.btnOK = New Gizmox.WebGUI.Forms.Button
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.NotesLabel)
        Me.KryptonPanel1.Controls.Add(Me.NotesTextBox)
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(760, 145)
        Me.KryptonPanel1.TabIndex = 0
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(24, 13)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(49, 20)
        Me.NotesLabel.TabIndex = 5
        Me.NotesLabel.Text = "Notes"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Location = New System.Drawing.Point(126, 13)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "ReasonKryptonTextBox"
        Me.NotesTextBox.Size = New System.Drawing.Size(621, 58)
        Me.NotesTextBox.TabIndex = 1
        Me.NotesTextBox.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(615, 89)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(132, 43)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(463, 89)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(127, 43)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'ApprovalDlg
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(760, 145)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "ApprovalDlg"
        Me.Text = "GetUserInput"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents NotesTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
End Class
