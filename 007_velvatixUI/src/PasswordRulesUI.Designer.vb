<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordRulesUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim MustHaveLowerCaseLetterLabel As Gizmox.WebGUI.Forms.Label
        Dim MustHaveNumberLabel As Gizmox.WebGUI.Forms.Label
        Dim MustHaveSpecialSymbolLabel As Gizmox.WebGUI.Forms.Label
        Dim MustHaveUpperCaseLetterLabel As Gizmox.WebGUI.Forms.Label
        Dim ChangePasswordInTheFirstLoginLabel As Gizmox.WebGUI.Forms.Label
        Dim MaximumPasswordAgeLabel As Gizmox.WebGUI.Forms.Label
        Dim MinimumPasswordLengthLabel As Gizmox.WebGUI.Forms.Label
        Dim daysLabel As Gizmox.WebGUI.Forms.Label
        Dim DonotUseOldPasswordLabel As Gizmox.WebGUI.Forms.Label
        Me.PasswordRulesBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.MustHaveLowerCaseLetterCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.MustHaveNumberCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.MustHaveSpecialSymbolCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.MustHaveUpperCaseLetterCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ChangePasswordInTheFirstLoginCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.MaximumPasswordAgeTextEdit = New Gizmox.WebGUI.Forms.TextBox()
        Me.MinimumPasswordLengthTextEdit = New Gizmox.WebGUI.Forms.TextBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.DonotUseOldPasswordCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        MustHaveLowerCaseLetterLabel = New Gizmox.WebGUI.Forms.Label()
        MustHaveNumberLabel = New Gizmox.WebGUI.Forms.Label()
        MustHaveSpecialSymbolLabel = New Gizmox.WebGUI.Forms.Label()
        MustHaveUpperCaseLetterLabel = New Gizmox.WebGUI.Forms.Label()
        ChangePasswordInTheFirstLoginLabel = New Gizmox.WebGUI.Forms.Label()
        MaximumPasswordAgeLabel = New Gizmox.WebGUI.Forms.Label()
        MinimumPasswordLengthLabel = New Gizmox.WebGUI.Forms.Label()
        daysLabel = New Gizmox.WebGUI.Forms.Label()
        DonotUseOldPasswordLabel = New Gizmox.WebGUI.Forms.Label()
        CType(Me.PasswordRulesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(DonotUseOldPasswordLabel)
        Me.WP.Controls.Add(Me.DonotUseOldPasswordCheckBox)
        Me.WP.Controls.Add(MinimumPasswordLengthLabel)
        Me.WP.Controls.Add(Me.MinimumPasswordLengthTextEdit)
        Me.WP.Controls.Add(daysLabel)
        Me.WP.Controls.Add(MaximumPasswordAgeLabel)
        Me.WP.Controls.Add(Me.MaximumPasswordAgeTextEdit)
        Me.WP.Controls.Add(ChangePasswordInTheFirstLoginLabel)
        Me.WP.Controls.Add(Me.ChangePasswordInTheFirstLoginCheckBox)
        Me.WP.Controls.Add(MustHaveUpperCaseLetterLabel)
        Me.WP.Controls.Add(Me.MustHaveUpperCaseLetterCheckBox)
        Me.WP.Controls.Add(MustHaveSpecialSymbolLabel)
        Me.WP.Controls.Add(Me.MustHaveSpecialSymbolCheckBox)
        Me.WP.Controls.Add(MustHaveNumberLabel)
        Me.WP.Controls.Add(Me.MustHaveNumberCheckBox)
        Me.WP.Controls.Add(MustHaveLowerCaseLetterLabel)
        Me.WP.Controls.Add(Me.MustHaveLowerCaseLetterCheckBox)
        '
        'MustHaveLowerCaseLetterLabel
        '
        MustHaveLowerCaseLetterLabel.AutoSize = True
        MustHaveLowerCaseLetterLabel.BackColor = System.Drawing.Color.Transparent
        MustHaveLowerCaseLetterLabel.Location = New System.Drawing.Point(84, 189)
        MustHaveLowerCaseLetterLabel.Name = "MustHaveLowerCaseLetterLabel"
        MustHaveLowerCaseLetterLabel.Size = New System.Drawing.Size(151, 13)
        MustHaveLowerCaseLetterLabel.TabIndex = 0
        MustHaveLowerCaseLetterLabel.Text = "Must Have Lower Case Letter:"
        '
        'MustHaveNumberLabel
        '
        MustHaveNumberLabel.AutoSize = True
        MustHaveNumberLabel.BackColor = System.Drawing.Color.Transparent
        MustHaveNumberLabel.Location = New System.Drawing.Point(84, 219)
        MustHaveNumberLabel.Name = "MustHaveNumberLabel"
        MustHaveNumberLabel.Size = New System.Drawing.Size(102, 13)
        MustHaveNumberLabel.TabIndex = 2
        MustHaveNumberLabel.Text = "Must Have Number:"
        '
        'MustHaveSpecialSymbolLabel
        '
        MustHaveSpecialSymbolLabel.AutoSize = True
        MustHaveSpecialSymbolLabel.BackColor = System.Drawing.Color.Transparent
        MustHaveSpecialSymbolLabel.Location = New System.Drawing.Point(84, 249)
        MustHaveSpecialSymbolLabel.Name = "MustHaveSpecialSymbolLabel"
        MustHaveSpecialSymbolLabel.Size = New System.Drawing.Size(137, 13)
        MustHaveSpecialSymbolLabel.TabIndex = 4
        MustHaveSpecialSymbolLabel.Text = "Must Have Special Symbol:"
        '
        'MustHaveUpperCaseLetterLabel
        '
        MustHaveUpperCaseLetterLabel.AutoSize = True
        MustHaveUpperCaseLetterLabel.BackColor = System.Drawing.Color.Transparent
        MustHaveUpperCaseLetterLabel.Location = New System.Drawing.Point(84, 279)
        MustHaveUpperCaseLetterLabel.Name = "MustHaveUpperCaseLetterLabel"
        MustHaveUpperCaseLetterLabel.Size = New System.Drawing.Size(151, 13)
        MustHaveUpperCaseLetterLabel.TabIndex = 6
        MustHaveUpperCaseLetterLabel.Text = "Must Have Upper Case Letter:"
        '
        'ChangePasswordInTheFirstLoginLabel
        '
        ChangePasswordInTheFirstLoginLabel.AutoSize = True
        ChangePasswordInTheFirstLoginLabel.BackColor = System.Drawing.Color.Transparent
        ChangePasswordInTheFirstLoginLabel.Location = New System.Drawing.Point(84, 140)
        ChangePasswordInTheFirstLoginLabel.Name = "ChangePasswordInTheFirstLoginLabel"
        ChangePasswordInTheFirstLoginLabel.Size = New System.Drawing.Size(181, 13)
        ChangePasswordInTheFirstLoginLabel.TabIndex = 8
        ChangePasswordInTheFirstLoginLabel.Text = "Change Password In The First Login:"
        '
        'MaximumPasswordAgeLabel
        '
        MaximumPasswordAgeLabel.AutoSize = True
        MaximumPasswordAgeLabel.BackColor = System.Drawing.Color.Transparent
        MaximumPasswordAgeLabel.Location = New System.Drawing.Point(84, 89)
        MaximumPasswordAgeLabel.Name = "MaximumPasswordAgeLabel"
        MaximumPasswordAgeLabel.Size = New System.Drawing.Size(125, 13)
        MaximumPasswordAgeLabel.TabIndex = 10
        MaximumPasswordAgeLabel.Text = "Maximum Password Age:"
        '
        'MinimumPasswordLengthLabel
        '
        MinimumPasswordLengthLabel.AutoSize = True
        MinimumPasswordLengthLabel.BackColor = System.Drawing.Color.Transparent
        MinimumPasswordLengthLabel.Location = New System.Drawing.Point(84, 63)
        MinimumPasswordLengthLabel.Name = "MinimumPasswordLengthLabel"
        MinimumPasswordLengthLabel.Size = New System.Drawing.Size(136, 13)
        MinimumPasswordLengthLabel.TabIndex = 12
        MinimumPasswordLengthLabel.Text = "Minimum Password Length:"
        '
        'daysLabel
        '
        daysLabel.AutoSize = True
        daysLabel.BackColor = System.Drawing.Color.Transparent
        daysLabel.Location = New System.Drawing.Point(483, 89)
        daysLabel.Name = "days"
        daysLabel.Size = New System.Drawing.Size(29, 13)
        daysLabel.TabIndex = 10
        daysLabel.Text = "days"
        '
        'PasswordRulesBindingSource
        '
        Me.PasswordRulesBindingSource.DataSource = GetType(velvatix.UsrMan.PasswordRules)
        '
        'MustHaveLowerCaseLetterCheckBox
        '
        Me.MustHaveLowerCaseLetterCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.MustHaveLowerCaseLetterCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "MustHaveLowerCaseLetter", True))
        Me.MustHaveLowerCaseLetterCheckBox.Location = New System.Drawing.Point(377, 184)
        Me.MustHaveLowerCaseLetterCheckBox.Name = "MustHaveLowerCaseLetterCheckBox"
        Me.MustHaveLowerCaseLetterCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.MustHaveLowerCaseLetterCheckBox.TabIndex = 3
        Me.MustHaveLowerCaseLetterCheckBox.Text = "_"
        Me.MustHaveLowerCaseLetterCheckBox.UseVisualStyleBackColor = False
        '
        'MustHaveNumberCheckBox
        '
        Me.MustHaveNumberCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.MustHaveNumberCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "MustHaveNumber", True))
        Me.MustHaveNumberCheckBox.Location = New System.Drawing.Point(377, 214)
        Me.MustHaveNumberCheckBox.Name = "MustHaveNumberCheckBox"
        Me.MustHaveNumberCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.MustHaveNumberCheckBox.TabIndex = 4
        Me.MustHaveNumberCheckBox.Text = "_"
        Me.MustHaveNumberCheckBox.UseVisualStyleBackColor = False
        '
        'MustHaveSpecialSymbolCheckBox
        '
        Me.MustHaveSpecialSymbolCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.MustHaveSpecialSymbolCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "MustHaveSpecialSymbol", True))
        Me.MustHaveSpecialSymbolCheckBox.Location = New System.Drawing.Point(377, 244)
        Me.MustHaveSpecialSymbolCheckBox.Name = "MustHaveSpecialSymbolCheckBox"
        Me.MustHaveSpecialSymbolCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.MustHaveSpecialSymbolCheckBox.TabIndex = 5
        Me.MustHaveSpecialSymbolCheckBox.Text = "_"
        Me.MustHaveSpecialSymbolCheckBox.UseVisualStyleBackColor = False
        '
        'MustHaveUpperCaseLetterCheckBox
        '
        Me.MustHaveUpperCaseLetterCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.MustHaveUpperCaseLetterCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "MustHaveUpperCaseLetter", True))
        Me.MustHaveUpperCaseLetterCheckBox.Location = New System.Drawing.Point(377, 274)
        Me.MustHaveUpperCaseLetterCheckBox.Name = "MustHaveUpperCaseLetterCheckBox"
        Me.MustHaveUpperCaseLetterCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.MustHaveUpperCaseLetterCheckBox.TabIndex = 6
        Me.MustHaveUpperCaseLetterCheckBox.Text = "_"
        Me.MustHaveUpperCaseLetterCheckBox.UseVisualStyleBackColor = False
        '
        'ChangePasswordInTheFirstLoginCheckBox
        '
        Me.ChangePasswordInTheFirstLoginCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ChangePasswordInTheFirstLoginCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "ChangePasswordInTheFirstLogin", True))
        Me.ChangePasswordInTheFirstLoginCheckBox.Location = New System.Drawing.Point(377, 135)
        Me.ChangePasswordInTheFirstLoginCheckBox.Name = "ChangePasswordInTheFirstLoginCheckBox"
        Me.ChangePasswordInTheFirstLoginCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.ChangePasswordInTheFirstLoginCheckBox.TabIndex = 2
        Me.ChangePasswordInTheFirstLoginCheckBox.Text = "_"
        Me.ChangePasswordInTheFirstLoginCheckBox.UseVisualStyleBackColor = False
        '
        'MaximumPasswordAgeTextEdit
        '
        Me.MaximumPasswordAgeTextEdit.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PasswordRulesBindingSource, "MaximumPasswordAge", True))
        Me.MaximumPasswordAgeTextEdit.Location = New System.Drawing.Point(377, 86)
        Me.MaximumPasswordAgeTextEdit.MaxLength = 2
        Me.MaximumPasswordAgeTextEdit.Name = "MaximumPasswordAgeTextEdit"
        Me.MaximumPasswordAgeTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.MaximumPasswordAgeTextEdit.TabIndex = 1
        '
        'MinimumPasswordLengthTextEdit
        '
        Me.MinimumPasswordLengthTextEdit.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PasswordRulesBindingSource, "MinimumPasswordLength", True))
        Me.MinimumPasswordLengthTextEdit.Location = New System.Drawing.Point(377, 60)
        Me.MinimumPasswordLengthTextEdit.MaxLength = 2
        Me.MinimumPasswordLengthTextEdit.Name = "MinimumPasswordLengthTextEdit"
        Me.MinimumPasswordLengthTextEdit.Size = New System.Drawing.Size(100, 20)
        Me.MinimumPasswordLengthTextEdit.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.DataSource = Me.PasswordRulesBindingSource
        '
        'DonotUseOldPasswordLabel
        '
        DonotUseOldPasswordLabel.AutoSize = True
        DonotUseOldPasswordLabel.BackColor = System.Drawing.Color.Transparent
        DonotUseOldPasswordLabel.Location = New System.Drawing.Point(84, 322)
        DonotUseOldPasswordLabel.Name = "DonotUseOldPasswordLabel"
        DonotUseOldPasswordLabel.Size = New System.Drawing.Size(129, 13)
        DonotUseOldPasswordLabel.TabIndex = 15
        DonotUseOldPasswordLabel.Text = "Donot Use Old Password:"
        '
        'DonotUseOldPasswordCheckBox
        '
        Me.DonotUseOldPasswordCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.DonotUseOldPasswordCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PasswordRulesBindingSource, "DonotUseOldPassword", True))
        Me.DonotUseOldPasswordCheckBox.Location = New System.Drawing.Point(377, 317)
        Me.DonotUseOldPasswordCheckBox.Name = "DonotUseOldPasswordCheckBox"
        Me.DonotUseOldPasswordCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.DonotUseOldPasswordCheckBox.TabIndex = 16
        Me.DonotUseOldPasswordCheckBox.Text = "_"
        Me.DonotUseOldPasswordCheckBox.UseVisualStyleBackColor = False
        '
        'PasswordRulesUI
        '
        Me.Name = "PasswordRulesUI"
        CType(Me.PasswordRulesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MustHaveLowerCaseLetterCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PasswordRulesBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ChangePasswordInTheFirstLoginCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MustHaveUpperCaseLetterCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MustHaveSpecialSymbolCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MustHaveNumberCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DonotUseOldPasswordCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MaximumPasswordAgeTextEdit As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MinimumPasswordLengthTextEdit As Gizmox.WebGUI.Forms.TextBox
End Class
