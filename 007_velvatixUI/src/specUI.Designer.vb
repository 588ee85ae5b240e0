<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CDUI
    Inherits UIPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DbIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkKeepAsDefault = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.labCurrentDatabase = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.QueryLink1)
        Me.Part.Controls.Add(Me.btnOK)
        Me.Part.Controls.Add(Me.labCurrentDatabase)
        Me.Part.Controls.Add(Me.chkKeepAsDefault)
        Me.Part.Controls.Add(Me.DbIdTextBox)
        Me.Part.TabIndex = 0
        '
        'DbIdTextBox
        '
        Me.DbIdTextBox.Location = New System.Drawing.Point(229, 78)
        Me.DbIdTextBox.Name = "DbIdTextBox"
        Me.DbIdTextBox.Size = New System.Drawing.Size(142, 30)
        Me.DbIdTextBox.TabIndex = 0
        '
        'chkKeepAsDefault
        '
        Me.chkKeepAsDefault.AutoSize = True
        Me.chkKeepAsDefault.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkKeepAsDefault.Location = New System.Drawing.Point(231, 125)
        Me.chkKeepAsDefault.Name = "chkKeepAsDefault"
        Me.chkKeepAsDefault.Size = New System.Drawing.Size(109, 17)
        Me.chkKeepAsDefault.TabIndex = 1
        Me.chkKeepAsDefault.Text = "Keep_As_Default"
        Me.chkKeepAsDefault.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(531, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(130, 40)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Change"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'labCurrentDatabase
        '
        Me.labCurrentDatabase.AutoSize = True
        Me.labCurrentDatabase.Location = New System.Drawing.Point(30, 81)
        Me.labCurrentDatabase.Name = "lbCurrentDatabase"
        Me.labCurrentDatabase.Size = New System.Drawing.Size(38, 13)
        Me.labCurrentDatabase.TabIndex = 3
        Me.labCurrentDatabase.Text = "Current_Database"
        '
        'QueryLink
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DB"
        Me.QueryLink1.LinkTextBox = Me.DbIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(378, 81)
        Me.QueryLink1.Name = "QueryLink"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 4
        '
        'CDUI
        '
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labCurrentDatabase As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkKeepAsDefault As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DbIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As QueryLink
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CPUI
    Inherits UIPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OLDPASS = New Gizmox.WebGUI.Forms.Label()
        Me.NEWPASS1 = New Gizmox.WebGUI.Forms.Label()
        Me.NEWPASS2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtOldPass = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNewPass = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNewPass2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnChangePassword = New Gizmox.WebGUI.Forms.Button()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.btnChangePassword)
        Me.Part.Controls.Add(Me.txtNewPass2)
        Me.Part.Controls.Add(Me.txtNewPass)
        Me.Part.Controls.Add(Me.txtOldPass)
        Me.Part.Controls.Add(Me.NEWPASS2)
        Me.Part.Controls.Add(Me.NEWPASS1)
        Me.Part.Controls.Add(Me.OLDPASS)
        Me.Part.Size = New System.Drawing.Size(448, 317)
        '
        'OLDPASS
        '
        Me.OLDPASS.Location = New System.Drawing.Point(33, 39)
        Me.OLDPASS.Name = "OLDPASS"
        Me.OLDPASS.Size = New System.Drawing.Size(120, 23)
        Me.OLDPASS.TabIndex = 0
        Me.OLDPASS.Text = "My old password"
        '
        'NEWPASS1
        '
        Me.NEWPASS1.Location = New System.Drawing.Point(33, 79)
        Me.NEWPASS1.Name = "NEWPASS1"
        Me.NEWPASS1.Size = New System.Drawing.Size(126, 23)
        Me.NEWPASS1.TabIndex = 1
        Me.NEWPASS1.Text = "My new password"
        '
        'NEWPASS2
        '
        Me.NEWPASS2.Location = New System.Drawing.Point(33, 121)
        Me.NEWPASS2.Name = "NEWPASS2"
        Me.NEWPASS2.Size = New System.Drawing.Size(161, 23)
        Me.NEWPASS2.TabIndex = 5
        Me.NEWPASS2.Text = "Re-enter new password"
        '
        'txtOldPass
        '
        Me.txtOldPass.AllowDrag = False
        Me.txtOldPass.Location = New System.Drawing.Point(260, 39)
        Me.txtOldPass.Name = "txtOldPass"
        Me.txtOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtOldPass.Size = New System.Drawing.Size(171, 26)
        Me.txtOldPass.TabIndex = 3
        Me.txtOldPass.UseSystemPasswordChar = True
        Me.txtOldPass.WordWrap = False
        '
        'txtNewPass
        '
        Me.txtNewPass.AllowDrag = False
        Me.txtNewPass.Location = New System.Drawing.Point(260, 79)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPass.Size = New System.Drawing.Size(171, 26)
        Me.txtNewPass.TabIndex = 4
        Me.txtNewPass.UseSystemPasswordChar = True
        Me.txtNewPass.WordWrap = False
        '
        'txtNewPass2
        '
        Me.txtNewPass2.AllowDrag = False
        Me.txtNewPass2.Location = New System.Drawing.Point(260, 118)
        Me.txtNewPass2.Name = "txtNewPass2"
        Me.txtNewPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPass2.Size = New System.Drawing.Size(171, 26)
        Me.txtNewPass2.TabIndex = 5
        Me.txtNewPass2.UseSystemPasswordChar = True
        Me.txtNewPass2.WordWrap = False
        '
        'btnChangePassword
        '
        Me.btnChangePassword.Location = New System.Drawing.Point(301, 175)
        Me.btnChangePassword.Name = "btnChangePassword"
        Me.btnChangePassword.Size = New System.Drawing.Size(130, 34)
        Me.btnChangePassword.TabIndex = 6
        Me.btnChangePassword.Text = "Change Password"
        '
        'CPUI
        '
        Me.Size = New System.Drawing.Size(448, 317)
        Me.Part.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChangePassword As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNewPass2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNewPass As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtOldPass As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NEWPASS2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NEWPASS1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OLDPASS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
