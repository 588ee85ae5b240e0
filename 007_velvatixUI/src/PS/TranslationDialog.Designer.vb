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
    Me.Translation5TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Language5Label = New Gizmox.WebGUI.Forms.Label()
    Me.Translation4TextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.Language4Label3 = New Gizmox.WebGUI.Forms.Label()
    Me.RussianTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.RussianLabel2 = New Gizmox.WebGUI.Forms.Label()
    Me.VietnameseTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.VietnameseLabel1 = New Gizmox.WebGUI.Forms.Label()
    Me.EnglishTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.EnglishLabel = New Gizmox.WebGUI.Forms.Label()
    Me.OriginalLabel = New Gizmox.WebGUI.Forms.Label()
    Me.OrgTextBox = New Gizmox.WebGUI.Forms.TextBox()
    Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
    Me.btnOK = New Gizmox.WebGUI.Forms.Button()
    Me.KryptonPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'KryptonPanel1
    '
    Me.KryptonPanel1.Controls.Add(Me.Translation5TextBox)
    Me.KryptonPanel1.Controls.Add(Me.Language5Label)
    Me.KryptonPanel1.Controls.Add(Me.Translation4TextBox)
    Me.KryptonPanel1.Controls.Add(Me.Language4Label3)
    Me.KryptonPanel1.Controls.Add(Me.RussianTextBox)
    Me.KryptonPanel1.Controls.Add(Me.RussianLabel2)
    Me.KryptonPanel1.Controls.Add(Me.VietnameseTextBox)
    Me.KryptonPanel1.Controls.Add(Me.VietnameseLabel1)
    Me.KryptonPanel1.Controls.Add(Me.EnglishTextBox)
    Me.KryptonPanel1.Controls.Add(Me.EnglishLabel)
    Me.KryptonPanel1.Controls.Add(Me.OriginalLabel)
    Me.KryptonPanel1.Controls.Add(Me.OrgTextBox)
    Me.KryptonPanel1.Controls.Add(Me.btnCancel)
    Me.KryptonPanel1.Controls.Add(Me.btnOK)
    Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
    Me.KryptonPanel1.Name = "KryptonPanel1"
    Me.KryptonPanel1.Size = New System.Drawing.Size(626, 241)
    Me.KryptonPanel1.TabIndex = 0
    '
    'Translation5TextBox
    '
    Me.Translation5TextBox.AllowDrag = False
    Me.Translation5TextBox.Location = New System.Drawing.Point(115, 152)
    Me.Translation5TextBox.Name = "Translation5TextBox"
    Me.Translation5TextBox.Size = New System.Drawing.Size(499, 22)
    Me.Translation5TextBox.TabIndex = 7
    '
    'Language5Label
    '
    Me.Language5Label.AutoSize = True
    Me.Language5Label.Location = New System.Drawing.Point(13, 152)
    Me.Language5Label.Name = "Language5Label"
    Me.Language5Label.Size = New System.Drawing.Size(74, 20)
    Me.Language5Label.TabIndex = 5
    Me.Language5Label.Text = "Language 5"
    '
    'Translation4TextBox
    '
    Me.Translation4TextBox.AllowDrag = False
    Me.Translation4TextBox.Location = New System.Drawing.Point(115, 124)
    Me.Translation4TextBox.Name = "Translation4TextBox"
    Me.Translation4TextBox.Size = New System.Drawing.Size(499, 22)
    Me.Translation4TextBox.TabIndex = 7
    '
    'Language4Label3
    '
    Me.Language4Label3.AutoSize = True
    Me.Language4Label3.Location = New System.Drawing.Point(13, 124)
    Me.Language4Label3.Name = "Language4Label3"
    Me.Language4Label3.Size = New System.Drawing.Size(74, 20)
    Me.Language4Label3.TabIndex = 5
    Me.Language4Label3.Text = "Language 4"
    '
    'RussianTextBox
    '
    Me.RussianTextBox.AllowDrag = False
    Me.RussianTextBox.Location = New System.Drawing.Point(115, 96)
    Me.RussianTextBox.Name = "RussianTextBox"
    Me.RussianTextBox.Size = New System.Drawing.Size(499, 22)
    Me.RussianTextBox.TabIndex = 7
    '
    'RussianLabel2
    '
    Me.RussianLabel2.AutoSize = True
    Me.RussianLabel2.Location = New System.Drawing.Point(13, 96)
    Me.RussianLabel2.Name = "RussianLabel2"
    Me.RussianLabel2.Size = New System.Drawing.Size(52, 20)
    Me.RussianLabel2.TabIndex = 5
    Me.RussianLabel2.Text = "Russian"
    '
    'VietnameseTextBox
    '
    Me.VietnameseTextBox.AllowDrag = False
    Me.VietnameseTextBox.Location = New System.Drawing.Point(115, 68)
    Me.VietnameseTextBox.Name = "VietnameseTextBox"
    Me.VietnameseTextBox.Size = New System.Drawing.Size(499, 22)
    Me.VietnameseTextBox.TabIndex = 7
    '
    'VietnameseLabel1
    '
    Me.VietnameseLabel1.AutoSize = True
    Me.VietnameseLabel1.Location = New System.Drawing.Point(13, 68)
    Me.VietnameseLabel1.Name = "VietnameseLabel1"
    Me.VietnameseLabel1.Size = New System.Drawing.Size(74, 20)
    Me.VietnameseLabel1.TabIndex = 5
    Me.VietnameseLabel1.Text = "Vietnamese"
    '
    'EnglishTextBox
    '
    Me.EnglishTextBox.AllowDrag = False
    Me.EnglishTextBox.Location = New System.Drawing.Point(115, 42)
    Me.EnglishTextBox.Name = "TransTextBox"
    Me.EnglishTextBox.Size = New System.Drawing.Size(499, 22)
    Me.EnglishTextBox.TabIndex = 7
    '
    'EnglishLabel
    '
    Me.EnglishLabel.AutoSize = True
    Me.EnglishLabel.Location = New System.Drawing.Point(13, 42)
    Me.EnglishLabel.Name = "EnglishLabel"
    Me.EnglishLabel.Size = New System.Drawing.Size(49, 20)
    Me.EnglishLabel.TabIndex = 5
    Me.EnglishLabel.Text = "English"
    '
    'OriginalLabel
    '
    Me.OriginalLabel.AutoSize = True
    Me.OriginalLabel.Location = New System.Drawing.Point(12, 14)
    Me.OriginalLabel.Name = "OriginalLabel"
    Me.OriginalLabel.Size = New System.Drawing.Size(80, 20)
    Me.OriginalLabel.TabIndex = 4
    Me.OriginalLabel.Text = "Original Text"
    '
    'OrgTextBox
    '
    Me.OrgTextBox.AllowDrag = False
    Me.OrgTextBox.Location = New System.Drawing.Point(115, 14)
    Me.OrgTextBox.MaxLength = 50
    Me.OrgTextBox.Name = "OrgTextBox"
    Me.OrgTextBox.Size = New System.Drawing.Size(499, 22)
    Me.OrgTextBox.TabIndex = 6
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(524, 198)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(90, 31)
    Me.btnCancel.TabIndex = 3
    Me.btnCancel.Text = "Cancel"
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(419, 198)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(90, 31)
    Me.btnOK.TabIndex = 2
    Me.btnOK.Text = "OK"
    '
    'TranslationDialog
    '
    Me.AcceptButton = Me.btnOK
    Me.CancelButton = Me.btnCancel
    Me.Controls.Add(Me.KryptonPanel1)
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Sizable
    Me.Size = New System.Drawing.Size(626, 241)
    Me.Text = "Translation"
    Me.KryptonPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
  Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
  Friend WithEvents EnglishTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents EnglishLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents OriginalLabel As Gizmox.WebGUI.Forms.Label
  Friend WithEvents OrgTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Translation5TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Language5Label As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Translation4TextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Language4Label3 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents RussianTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents RussianLabel2 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents VietnameseTextBox As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents VietnameseLabel1 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
