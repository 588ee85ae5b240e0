Imports velvatix.App
Namespace Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MAILUI
    Inherits velvatix.UI.UIGenPart

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Control Designer
    ' It can be modified using the Control Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HostLabel = New Gizmox.WebGUI.Forms.Label
        Me.PortLabel = New Gizmox.WebGUI.Forms.Label
        Me.UsingSSLLabel = New Gizmox.WebGUI.Forms.Label
        Me.UserNameLabel = New Gizmox.WebGUI.Forms.Label
        Me.PasswordLabel = New Gizmox.WebGUI.Forms.Label
        Me.AuthenticationRequiredLabel = New Gizmox.WebGUI.Forms.Label
        Me.PopServerLabel = New Gizmox.WebGUI.Forms.Label
        Me.PortLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.UsernameLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.PasswordLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.UseSSLLabel = New Gizmox.WebGUI.Forms.Label
        Me.SMTPLabel = New Gizmox.WebGUI.Forms.Label
        Me.POPLabel = New Gizmox.WebGUI.Forms.Label
        Me.SenderEmailLabel = New Gizmox.WebGUI.Forms.Label
        Me.CcEmailLabel = New Gizmox.WebGUI.Forms.Label
        Me.SMTPProxyBindingSource = New Gizmox.WebGUI.Forms.BindingSource
        Me.HostKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PortKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.UsingSSLKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.UserNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PasswordKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AuthenticationRequiredKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.Pop3MailClientBindingSource = New Gizmox.WebGUI.Forms.BindingSource
        Me.PopServerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PortKryptonTextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.UsernameKryptonTextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.PasswordKryptonTextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.UseSSLKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.SenderEmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CcEmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DomainTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DomainLabel = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.SMTPProxyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pop3MailClientBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DomainLabel)
        Me.WP.Controls.Add(Me.DomainTextBox)
        Me.WP.Controls.Add(Me.CcEmailLabel)
        Me.WP.Controls.Add(Me.CcEmailKryptonTextBox)
        Me.WP.Controls.Add(Me.SenderEmailLabel)
        Me.WP.Controls.Add(Me.SenderEmailKryptonTextBox)
        Me.WP.Controls.Add(Me.UseSSLKryptonCheckBox)
        Me.WP.Controls.Add(Me.PasswordKryptonTextBox1)
        Me.WP.Controls.Add(Me.UsernameKryptonTextBox1)
        Me.WP.Controls.Add(Me.PortKryptonTextBox1)
        Me.WP.Controls.Add(Me.PopServerKryptonTextBox)
        Me.WP.Controls.Add(Me.AuthenticationRequiredKryptonCheckBox)
        Me.WP.Controls.Add(Me.PasswordKryptonTextBox)
        Me.WP.Controls.Add(Me.UserNameKryptonTextBox)
        Me.WP.Controls.Add(Me.UsingSSLKryptonCheckBox)
        Me.WP.Controls.Add(Me.PortKryptonTextBox)
        Me.WP.Controls.Add(Me.HostKryptonTextBox)
        Me.WP.Controls.Add(Me.UseSSLLabel)
        Me.WP.Controls.Add(Me.PasswordLabel1)
        Me.WP.Controls.Add(Me.UsernameLabel1)
        Me.WP.Controls.Add(Me.PortLabel1)
        Me.WP.Controls.Add(Me.PopServerLabel)
        Me.WP.Controls.Add(Me.AuthenticationRequiredLabel)
        Me.WP.Controls.Add(Me.PasswordLabel)
        Me.WP.Controls.Add(Me.UserNameLabel)
        Me.WP.Controls.Add(Me.UsingSSLLabel)
        Me.WP.Controls.Add(Me.PortLabel)
        Me.WP.Controls.Add(Me.POPLabel)
        Me.WP.Controls.Add(Me.SMTPLabel)
        Me.WP.Controls.Add(Me.HostLabel)
        Me.WP.Size = New System.Drawing.Size(871, 557)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(873, 634)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'HostLabel
        '
        Me.HostLabel.AutoSize = True
        Me.HostLabel.Location = New System.Drawing.Point(28, 150)
        Me.HostLabel.Name = "HostLabel"
        Me.HostLabel.Size = New System.Drawing.Size(45, 20)
        Me.HostLabel.TabIndex = 0
        Me.HostLabel.Text = "Host:"
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.Location = New System.Drawing.Point(28, 179)
        Me.PortLabel.Name = "PortLabel"
        Me.PortLabel.Size = New System.Drawing.Size(194, 20)
        Me.PortLabel.TabIndex = 2
        Me.PortLabel.Text = "Port:"
        '
        'UsingSSLLabel
        '
        Me.UsingSSLLabel.AutoSize = True
        Me.UsingSSLLabel.Location = New System.Drawing.Point(28, 303)
        Me.UsingSSLLabel.Name = "UsingSSLLabel"
        Me.UsingSSLLabel.Size = New System.Drawing.Size(83, 20)
        Me.UsingSSLLabel.TabIndex = 4
        Me.UsingSSLLabel.Text = "Using SSL:"
        '
        'UserNameLabel
        '
        Me.UserNameLabel.AutoSize = True
        Me.UserNameLabel.Location = New System.Drawing.Point(28, 245)
        Me.UserNameLabel.Name = "UserNameLabel"
        Me.UserNameLabel.Size = New System.Drawing.Size(88, 20)
        Me.UserNameLabel.TabIndex = 6
        Me.UserNameLabel.Text = "User Name:"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(28, 274)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(78, 20)
        Me.PasswordLabel.TabIndex = 8
        Me.PasswordLabel.Text = "Password:"
        '
        'AuthenticationRequiredLabel
        '
        Me.AuthenticationRequiredLabel.AutoSize = True
        Me.AuthenticationRequiredLabel.Location = New System.Drawing.Point(28, 219)
        Me.AuthenticationRequiredLabel.Name = "AuthenticationRequiredLabel"
        Me.AuthenticationRequiredLabel.Size = New System.Drawing.Size(169, 20)
        Me.AuthenticationRequiredLabel.TabIndex = 10
        Me.AuthenticationRequiredLabel.Text = "Authentication Required:"
        '
        'PopServerLabel
        '
        Me.PopServerLabel.AutoSize = True
        Me.PopServerLabel.Location = New System.Drawing.Point(27, 378)
        Me.PopServerLabel.Name = "PopServerLabel"
        Me.PopServerLabel.Size = New System.Drawing.Size(87, 20)
        Me.PopServerLabel.TabIndex = 12
        Me.PopServerLabel.Text = "Pop Server:"
        '
        'PortLabel1
        '
        Me.PortLabel1.AutoSize = True
        Me.PortLabel1.Location = New System.Drawing.Point(27, 407)
        Me.PortLabel1.Name = "PortLabel1"
        Me.PortLabel1.Size = New System.Drawing.Size(202, 20)
        Me.PortLabel1.TabIndex = 14
        Me.PortLabel1.Text = "Port:"
        '
        'UsernameLabel1
        '
        Me.UsernameLabel1.AutoSize = True
        Me.UsernameLabel1.Location = New System.Drawing.Point(27, 456)
        Me.UsernameLabel1.Name = "UsernameLabel1"
        Me.UsernameLabel1.Size = New System.Drawing.Size(82, 20)
        Me.UsernameLabel1.TabIndex = 16
        Me.UsernameLabel1.Text = "Username:"
        '
        'PasswordLabel1
        '
        Me.PasswordLabel1.AutoSize = True
        Me.PasswordLabel1.Location = New System.Drawing.Point(27, 487)
        Me.PasswordLabel1.Name = "PasswordLabel1"
        Me.PasswordLabel1.Size = New System.Drawing.Size(78, 20)
        Me.PasswordLabel1.TabIndex = 18
        Me.PasswordLabel1.Text = "Password:"
        '
        'UseSSLLabel
        '
        Me.UseSSLLabel.AutoSize = True
        Me.UseSSLLabel.Location = New System.Drawing.Point(27, 516)
        Me.UseSSLLabel.Name = "UseSSLLabel"
        Me.UseSSLLabel.Size = New System.Drawing.Size(72, 20)
        Me.UseSSLLabel.TabIndex = 20
        Me.UseSSLLabel.Text = "Use SSL:"
        '
        'SMTPLabel
        '
        Me.SMTPLabel.AutoSize = True
        Me.SMTPLabel.CustomStyle = "stTitle"
        Me.SMTPLabel.Location = New System.Drawing.Point(28, 112)
        Me.SMTPLabel.Name = "SMTPLabel"
        Me.SMTPLabel.Size = New System.Drawing.Size(77, 30)
        Me.SMTPLabel.TabIndex = 0
        Me.SMTPLabel.Text = "SMTP"
        '
        'POPLabel
        '
        Me.POPLabel.AutoSize = True
        Me.POPLabel.CustomStyle = "stTitle"
        Me.POPLabel.Location = New System.Drawing.Point(28, 342)
        Me.POPLabel.Name = "POPLabel"
        Me.POPLabel.Size = New System.Drawing.Size(74, 30)
        Me.POPLabel.TabIndex = 0
        Me.POPLabel.Text = "POP3"
        '
        'SenderEmailLabel
        '
        Me.SenderEmailLabel.AutoSize = True
        Me.SenderEmailLabel.Location = New System.Drawing.Point(25, 21)
        Me.SenderEmailLabel.Name = "SenderEmailLabel"
        Me.SenderEmailLabel.Size = New System.Drawing.Size(102, 20)
        Me.SenderEmailLabel.TabIndex = 26
        Me.SenderEmailLabel.Text = "Sender Email:"
        '
        'CcEmailLabel
        '
        Me.CcEmailLabel.AutoSize = True
        Me.CcEmailLabel.Location = New System.Drawing.Point(25, 52)
        Me.CcEmailLabel.Name = "CcEmailLabel"
        Me.CcEmailLabel.Size = New System.Drawing.Size(73, 20)
        Me.CcEmailLabel.TabIndex = 28
        Me.CcEmailLabel.Text = "Cc Email:"
        '
        'SMTPProxyBindingSource
        '
        Me.SMTPProxyBindingSource.DataSource = GetType(velvatix.Helper.Mail.SMTPProxy)
        '
        'HostKryptonTextBox
        '
        Me.HostKryptonTextBox.AllowDrag = False
        Me.HostKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SMTPProxyBindingSource, "Host", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HostKryptonTextBox.Location = New System.Drawing.Point(342, 150)
        Me.HostKryptonTextBox.Name = "HostKryptonTextBox"
        Me.HostKryptonTextBox.Size = New System.Drawing.Size(386, 23)
        Me.HostKryptonTextBox.TabIndex = 3
        '
        'PortKryptonTextBox
        '
        Me.PortKryptonTextBox.AllowDrag = False
        Me.PortKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SMTPProxyBindingSource, "Port", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PortKryptonTextBox.Location = New System.Drawing.Point(342, 179)
        Me.PortKryptonTextBox.Name = "PortKryptonTextBox"
        Me.PortKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PortKryptonTextBox.TabIndex = 4
        '
        'UsingSSLKryptonCheckBox
        '
        Me.UsingSSLKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SMTPProxyBindingSource, "UsingSSL", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UsingSSLKryptonCheckBox.Location = New System.Drawing.Point(342, 303)
        Me.UsingSSLKryptonCheckBox.Name = "UsingSSLKryptonCheckBox"
        Me.UsingSSLKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.UsingSSLKryptonCheckBox.TabIndex = 8
        Me.UsingSSLKryptonCheckBox.Text = "_"
        '
        'UserNameKryptonTextBox
        '
        Me.UserNameKryptonTextBox.AllowDrag = False
        Me.UserNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SMTPProxyBindingSource, "UserName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UserNameKryptonTextBox.Location = New System.Drawing.Point(342, 245)
        Me.UserNameKryptonTextBox.MaxLength = 100
        Me.UserNameKryptonTextBox.Name = "UserNameKryptonTextBox"
        Me.UserNameKryptonTextBox.Size = New System.Drawing.Size(386, 23)
        Me.UserNameKryptonTextBox.TabIndex = 6
        '
        'PasswordKryptonTextBox
        '
        Me.PasswordKryptonTextBox.AllowDrag = False
        Me.PasswordKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SMTPProxyBindingSource, "Password", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PasswordKryptonTextBox.Location = New System.Drawing.Point(342, 274)
        Me.PasswordKryptonTextBox.MaxLength = 200
        Me.PasswordKryptonTextBox.Name = "PasswordKryptonTextBox"
        Me.PasswordKryptonTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.PasswordKryptonTextBox.Size = New System.Drawing.Size(386, 23)
        Me.PasswordKryptonTextBox.TabIndex = 7
        Me.PasswordKryptonTextBox.UseSystemPasswordChar = True
        '
        'AuthenticationRequiredKryptonCheckBox
        '
        Me.AuthenticationRequiredKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.SMTPProxyBindingSource, "AuthenticationRequired", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AuthenticationRequiredKryptonCheckBox.Location = New System.Drawing.Point(342, 219)
        Me.AuthenticationRequiredKryptonCheckBox.Name = "AuthenticationRequiredKryptonCheckBox"
        Me.AuthenticationRequiredKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.AuthenticationRequiredKryptonCheckBox.TabIndex = 5
        Me.AuthenticationRequiredKryptonCheckBox.Text = "_"
        '
        'Pop3MailClientBindingSource
        '
        Me.Pop3MailClientBindingSource.DataSource = GetType(velvatix.Helper.Mail.Pop3MailClient)
        '
        'PopServerKryptonTextBox
        '
        Me.PopServerKryptonTextBox.AllowDrag = False
        Me.PopServerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.Pop3MailClientBindingSource, "PopServer", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PopServerKryptonTextBox.Location = New System.Drawing.Point(342, 375)
        Me.PopServerKryptonTextBox.Name = "PopServerKryptonTextBox"
        Me.PopServerKryptonTextBox.Size = New System.Drawing.Size(386, 23)
        Me.PopServerKryptonTextBox.TabIndex = 9
        '
        'PortKryptonTextBox1
        '
        Me.PortKryptonTextBox1.AllowDrag = False
        Me.PortKryptonTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.Pop3MailClientBindingSource, "Port", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PortKryptonTextBox1.Location = New System.Drawing.Point(342, 404)
        Me.PortKryptonTextBox1.Name = "PortKryptonTextBox1"
        Me.PortKryptonTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.PortKryptonTextBox1.TabIndex = 10
        '
        'UsernameKryptonTextBox1
        '
        Me.UsernameKryptonTextBox1.AllowDrag = False
        Me.UsernameKryptonTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.Pop3MailClientBindingSource, "Username", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UsernameKryptonTextBox1.Location = New System.Drawing.Point(342, 453)
        Me.UsernameKryptonTextBox1.MaxLength = 100
        Me.UsernameKryptonTextBox1.Name = "UsernameKryptonTextBox1"
        Me.UsernameKryptonTextBox1.Size = New System.Drawing.Size(386, 23)
        Me.UsernameKryptonTextBox1.TabIndex = 11
        '
        'PasswordKryptonTextBox1
        '
        Me.PasswordKryptonTextBox1.AllowDrag = False
        Me.PasswordKryptonTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.Pop3MailClientBindingSource, "Password", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PasswordKryptonTextBox1.Location = New System.Drawing.Point(342, 484)
        Me.PasswordKryptonTextBox1.MaxLength = 200
        Me.PasswordKryptonTextBox1.Name = "PasswordKryptonTextBox1"
        Me.PasswordKryptonTextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.PasswordKryptonTextBox1.Size = New System.Drawing.Size(386, 23)
        Me.PasswordKryptonTextBox1.TabIndex = 12
        Me.PasswordKryptonTextBox1.UseSystemPasswordChar = True
        '
        'UseSSLKryptonCheckBox
        '
        Me.UseSSLKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.Pop3MailClientBindingSource, "UseSSL", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UseSSLKryptonCheckBox.Location = New System.Drawing.Point(342, 513)
        Me.UseSSLKryptonCheckBox.Name = "UseSSLKryptonCheckBox"
        Me.UseSSLKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.UseSSLKryptonCheckBox.TabIndex = 13
        Me.UseSSLKryptonCheckBox.Text = "_"
        '
        'SenderEmailKryptonTextBox
        '
        Me.SenderEmailKryptonTextBox.AllowDrag = False
        Me.SenderEmailKryptonTextBox.Location = New System.Drawing.Point(248, 18)
        Me.SenderEmailKryptonTextBox.Name = "SenderEmailKryptonTextBox"
        Me.SenderEmailKryptonTextBox.Size = New System.Drawing.Size(610, 23)
        Me.SenderEmailKryptonTextBox.TabIndex = 0
        '
        'CcEmailKryptonTextBox
        '
        Me.CcEmailKryptonTextBox.AllowDrag = False
        Me.CcEmailKryptonTextBox.Location = New System.Drawing.Point(248, 49)
        Me.CcEmailKryptonTextBox.Name = "CcEmailKryptonTextBox"
        Me.CcEmailKryptonTextBox.Size = New System.Drawing.Size(610, 23)
        Me.CcEmailKryptonTextBox.TabIndex = 1
        '
        'DomainTextBox
        '
        Me.DomainTextBox.AllowDrag = False
        Me.DomainTextBox.Location = New System.Drawing.Point(342, 78)
        Me.DomainTextBox.Name = "DomainTextBox"
        Me.DomainTextBox.Size = New System.Drawing.Size(386, 23)
        Me.DomainTextBox.TabIndex = 2
        '
        'DomainLabel
        '
        Me.DomainLabel.AutoSize = True
        Me.DomainLabel.Location = New System.Drawing.Point(25, 81)
        Me.DomainLabel.Name = "DomainLabel"
        Me.DomainLabel.Size = New System.Drawing.Size(73, 20)
        Me.DomainLabel.TabIndex = 28
        Me.DomainLabel.Text = "Domain: "
        '
        'MAILUI
        '
        Me.Size = New System.Drawing.Size(873, 634)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.SMTPProxyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pop3MailClientBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HostKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SMTPProxyBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents AuthenticationRequiredKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PasswordKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UserNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UsingSSLKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PortKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UseSSLKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Pop3MailClientBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PasswordKryptonTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UsernameKryptonTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PortKryptonTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PopServerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SenderEmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CcEmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CcEmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SenderEmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UseSSLLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PasswordLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UsernameLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PortLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PopServerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AuthenticationRequiredLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PasswordLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UserNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UsingSSLLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PortLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents POPLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SMTPLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HostLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DomainLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DomainTextBox As Gizmox.WebGUI.Forms.TextBox

End Class
End Namespace
