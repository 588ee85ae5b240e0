Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TranslationDialog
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
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.TransTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TranslatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OriginalLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OrgTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.TransTextBox)
        Me.KryptonPanel1.Controls.Add(Me.TranslatedLabel)
        Me.KryptonPanel1.Controls.Add(Me.OriginalLabel)
        Me.KryptonPanel1.Controls.Add(Me.OrgTextBox)
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(626, 128)
        Me.KryptonPanel1.TabIndex = 0
        '
        'TransTextBox
        '
        Me.TransTextBox.Location = New System.Drawing.Point(115, 46)
        Me.TransTextBox.Name = "TransTextBox"
        Me.TransTextBox.Size = New System.Drawing.Size(499, 22)
        Me.TransTextBox.TabIndex = 7
        '
        'TranslatedLabel
        '
        Me.TranslatedLabel.Location = New System.Drawing.Point(13, 46)
        Me.TranslatedLabel.Name = "TranslatedLabel"
        Me.TranslatedLabel.Size = New System.Drawing.Size(62, 19)
        Me.TranslatedLabel.TabIndex = 5
        Me.TranslatedLabel.Text = "Translated"
        '
        'OriginalLabel
        '
        Me.OriginalLabel.Location = New System.Drawing.Point(12, 14)
        Me.OriginalLabel.Name = "OriginalLabel"
        Me.OriginalLabel.Size = New System.Drawing.Size(74, 19)
        Me.OriginalLabel.TabIndex = 4
        Me.OriginalLabel.Text = "Original Text"
        '
        'OrgTextBox
        '
        Me.OrgTextBox.Location = New System.Drawing.Point(115, 14)
        Me.OrgTextBox.MaxLength = 50
        Me.OrgTextBox.Name = "OrgTextBox"
        Me.OrgTextBox.Size = New System.Drawing.Size(499, 22)
        Me.OrgTextBox.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(524, 85)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 31)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(419, 85)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 31)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'GetVocabulary
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Name = "GetVocabulary"
        Me.Size = New System.Drawing.Size(626, 128)
        Me.Text = "Translation"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TransTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TranslatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OriginalLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrgTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
