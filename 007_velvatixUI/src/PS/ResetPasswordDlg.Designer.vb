Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResetPasswordDlg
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.NEWPASS1 = New Gizmox.WebGUI.Forms.Label()
        Me.NEWPASS2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNewPass = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNewPass2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.SuspendLayout()
        '
        'NEWPASS1
        '
        Me.NEWPASS1.Location = New System.Drawing.Point(20, 20)
        Me.NEWPASS1.Name = "NEWPASS1"
        Me.NEWPASS1.Size = New System.Drawing.Size(160, 23)
        Me.NEWPASS1.Text = "New password"
        '
        'NEWPASS2
        '
        Me.NEWPASS2.Location = New System.Drawing.Point(20, 60)
        Me.NEWPASS2.Name = "NEWPASS2"
        Me.NEWPASS2.Size = New System.Drawing.Size(160, 23)
        Me.NEWPASS2.Text = "Re-enter new password"
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(190, 20)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPass.Size = New System.Drawing.Size(171, 26)
        Me.txtNewPass.TabIndex = 0
        '
        'txtNewPass2
        '
        Me.txtNewPass2.Location = New System.Drawing.Point(190, 60)
        Me.txtNewPass2.Name = "txtNewPass2"
        Me.txtNewPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPass2.Size = New System.Drawing.Size(171, 26)
        Me.txtNewPass2.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(110, 105)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 34)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(241, 105)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 34)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'ResetPasswordDlg
        '
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNewPass2)
        Me.Controls.Add(Me.txtNewPass)
        Me.Controls.Add(Me.NEWPASS2)
        Me.Controls.Add(Me.NEWPASS1)
        Me.Size = New System.Drawing.Size(390, 160)
        Me.Text = "Reset password"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NEWPASS1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NEWPASS2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNewPass As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNewPass2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
