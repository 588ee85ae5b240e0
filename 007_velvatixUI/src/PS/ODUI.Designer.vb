Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ODUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LDAPUserIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DefaultDashboardLabel = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.UserIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ODBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.UserLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrintDrvTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RoleIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WorkDrvTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ODNAME = New Gizmox.WebGUI.Forms.Label()
        Me.ROLEID = New Gizmox.WebGUI.Forms.Label()
        Me.PRINTDRV = New Gizmox.WebGUI.Forms.Label()
        Me.TRANSDRV = New Gizmox.WebGUI.Forms.Label()
        Me.WORKDRV = New Gizmox.WebGUI.Forms.Label()
        Me.TransDrvTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OPLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.LDAPUserIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefaultDashboardKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.LangTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.LanguageLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.chkIsWebUser = New Gizmox.WebGUI.Forms.CheckBox()
        Me.labWebUser = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.ODBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.labWebUser)
        Me.WP.Controls.Add(Me.chkIsWebUser)
        Me.WP.Controls.Add(Me.LanguageLabel1)
        Me.WP.Controls.Add(Me.LangTextBox1)
        Me.WP.Controls.Add(Me.DefaultDashboardLabel)
        Me.WP.Controls.Add(Me.DefaultDashboardKryptonTextBox)
        Me.WP.Controls.Add(Me.LDAPUserIdLabel)
        Me.WP.Controls.Add(Me.LDAPUserIdKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.EmailKryptonTextBox)
        Me.WP.Controls.Add(Me.UserLabel)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.OPLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.PrintDrvTextBox)
        Me.WP.Controls.Add(Me.TransDrvTextBox)
        Me.WP.Controls.Add(Me.WORKDRV)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmailLabel)
        Me.WP.Controls.Add(Me.TRANSDRV)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.PRINTDRV)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.ROLEID)
        Me.WP.Controls.Add(Me.ODNAME)
        Me.WP.Controls.Add(Me.WorkDrvTextBox)
        Me.WP.Controls.Add(Me.RoleIdTextBox)
        Me.WP.Controls.Add(Me.NameTextBox)
        Me.WP.Size = New System.Drawing.Size(980, 621)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(982, 703)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LDAPUserIdLabel
        '
        Me.LDAPUserIdLabel.AutoSize = True
        Me.LDAPUserIdLabel.Location = New System.Drawing.Point(29, 393)
        Me.LDAPUserIdLabel.Name = "LDAPUserIdLabel"
        Me.LDAPUserIdLabel.Size = New System.Drawing.Size(72, 13)
        Me.LDAPUserIdLabel.TabIndex = 20
        Me.LDAPUserIdLabel.Text = "LDAPUser Id:"
        '
        'DefaultDashboardLabel
        '
        Me.DefaultDashboardLabel.AutoSize = True
        Me.DefaultDashboardLabel.Location = New System.Drawing.Point(29, 421)
        Me.DefaultDashboardLabel.Name = "DefaultDashboardLabel"
        Me.DefaultDashboardLabel.Size = New System.Drawing.Size(99, 13)
        Me.DefaultDashboardLabel.TabIndex = 22
        Me.DefaultDashboardLabel.Text = "Default Dashboard:"
        '
        'key
        '
        Me.key.Controls.Add(Me.UserIdTextBox)
        Me.key.Location = New System.Drawing.Point(306, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(143, 61)
        Me.key.TabIndex = 0
        '
        'UserIdTextBox
        '
        Me.UserIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "UserId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UserIdTextBox.Location = New System.Drawing.Point(19, 17)
        Me.UserIdTextBox.MaxLength = 3
        Me.UserIdTextBox.Name = "UserIdTextBox"
        Me.UserIdTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UserIdTextBox.TabIndex = 0
        '
        'ODBindingSource
        '
        Me.ODBindingSource.DataSource = GetType(velvatix.UsrMan.OD)
        '
        'UserLabel
        '
        Me.UserLabel.AutoSize = True
        Me.UserLabel.Location = New System.Drawing.Point(31, 27)
        Me.UserLabel.Name = "UserLabel"
        Me.UserLabel.Size = New System.Drawing.Size(62, 19)
        Me.UserLabel.TabIndex = 0
        Me.UserLabel.Text = "User Code"
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Location = New System.Drawing.Point(325, 74)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(310, 22)
        Me.NameTextBox.TabIndex = 1
        '
        'PrintDrvTextBox
        '
        Me.PrintDrvTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "PrintDrv", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrintDrvTextBox.Location = New System.Drawing.Point(325, 267)
        Me.PrintDrvTextBox.MaxLength = 50
        Me.PrintDrvTextBox.Name = "PrintDrvTextBox"
        Me.PrintDrvTextBox.Size = New System.Drawing.Size(310, 22)
        Me.PrintDrvTextBox.TabIndex = 5
        '
        'RoleIdTextBox
        '
        Me.RoleIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "RoleId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RoleIdTextBox.Location = New System.Drawing.Point(325, 205)
        Me.RoleIdTextBox.MaxLength = 5
        Me.RoleIdTextBox.Name = "RoleIdTextBox"
        Me.RoleIdTextBox.Size = New System.Drawing.Size(101, 22)
        Me.RoleIdTextBox.TabIndex = 4
        '
        'WorkDrvTextBox
        '
        Me.WorkDrvTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "WorkDrv", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkDrvTextBox.Location = New System.Drawing.Point(325, 325)
        Me.WorkDrvTextBox.MaxLength = 50
        Me.WorkDrvTextBox.Name = "WorkDrvTextBox"
        Me.WorkDrvTextBox.Size = New System.Drawing.Size(310, 22)
        Me.WorkDrvTextBox.TabIndex = 7
        '
        'ODNAME
        '
        Me.ODNAME.AutoSize = True
        Me.ODNAME.Location = New System.Drawing.Point(31, 79)
        Me.ODNAME.Name = "ODNAME"
        Me.ODNAME.Size = New System.Drawing.Size(66, 19)
        Me.ODNAME.TabIndex = 0
        Me.ODNAME.Text = "User Name"
        '
        'ROLEID
        '
        Me.ROLEID.AutoSize = True
        Me.ROLEID.Location = New System.Drawing.Point(32, 210)
        Me.ROLEID.Name = "ROLEID"
        Me.ROLEID.Size = New System.Drawing.Size(67, 19)
        Me.ROLEID.TabIndex = 0
        Me.ROLEID.Text = "User Group"
        '
        'PRINTDRV
        '
        Me.PRINTDRV.AutoSize = True
        Me.PRINTDRV.Location = New System.Drawing.Point(32, 272)
        Me.PRINTDRV.Name = "PRINTDRV"
        Me.PRINTDRV.Size = New System.Drawing.Size(82, 19)
        Me.PRINTDRV.TabIndex = 0
        Me.PRINTDRV.Text = "Print Directory"
        '
        'TRANSDRV
        '
        Me.TRANSDRV.AutoSize = True
        Me.TRANSDRV.Location = New System.Drawing.Point(32, 301)
        Me.TRANSDRV.Name = "TRANSDRV"
        Me.TRANSDRV.Size = New System.Drawing.Size(99, 19)
        Me.TRANSDRV.TabIndex = 0
        Me.TRANSDRV.Text = "Transfer Directory"
        '
        'WORKDRV
        '
        Me.WORKDRV.AutoSize = True
        Me.WORKDRV.Location = New System.Drawing.Point(32, 330)
        Me.WORKDRV.Name = "WORKDRV"
        Me.WORKDRV.Size = New System.Drawing.Size(102, 19)
        Me.WORKDRV.TabIndex = 0
        Me.WORKDRV.Text = "Working Directory"
        '
        'TransDrvTextBox
        '
        Me.TransDrvTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "TransDrv", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDrvTextBox.Location = New System.Drawing.Point(325, 296)
        Me.TransDrvTextBox.Name = "TransDrvTextBox"
        Me.TransDrvTextBox.Size = New System.Drawing.Size(310, 22)
        Me.TransDrvTextBox.TabIndex = 6
        '
        'OPLink
        '
        Me.OPLink.AutoSize = True
        Me.OPLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.OPLink.BackColor = System.Drawing.Color.Transparent
        Me.OPLink.DescriptionLabel = Me.KryptonLabel1
        Me.OPLink.DescriptionTextBox = Nothing
        Me.OPLink.LinkLabel = Nothing
        Me.OPLink.LinkSourceCode = "OG"
        Me.OPLink.LinkTextBox = Me.RoleIdTextBox
        Me.OPLink.Location = New System.Drawing.Point(428, 207)
        Me.OPLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.OPLink.Name = "OPLink"
        Me.OPLink.Prompt = "Select Operator Group"
        Me.OPLink.Size = New System.Drawing.Size(31, 26)
        Me.OPLink.TabIndex = 8
        Me.OPLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(455, 209)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "..."
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Location = New System.Drawing.Point(32, 111)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(37, 19)
        Me.EmailLabel.TabIndex = 0
        Me.EmailLabel.Text = "Email"
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "Email", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(325, 106)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(309, 22)
        Me.EmailKryptonTextBox.TabIndex = 2
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(325, 138)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(148, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 3
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.AutoSize = True
        Me.EmplCodeLabel.Location = New System.Drawing.Point(32, 141)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(88, 19)
        Me.EmplCodeLabel.TabIndex = 0
        Me.EmplCodeLabel.Text = "Employee Code"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel2.Location = New System.Drawing.Point(507, 141)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(480, 139)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Operator Group"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 25)
        Me.QueryLink1.TabIndex = 8
        Me.QueryLink1.TabStop = False
        '
        'LDAPUserIdKryptonTextBox
        '
        Me.LDAPUserIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "LDAPUserId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LDAPUserIdKryptonTextBox.Location = New System.Drawing.Point(325, 393)
        Me.LDAPUserIdKryptonTextBox.Name = "LDAPUserIdKryptonTextBox"
        Me.LDAPUserIdKryptonTextBox.Size = New System.Drawing.Size(310, 22)
        Me.LDAPUserIdKryptonTextBox.TabIndex = 21
        '
        'DefaultDashboardKryptonTextBox
        '
        Me.DefaultDashboardKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "DefaultDashboard", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefaultDashboardKryptonTextBox.Location = New System.Drawing.Point(325, 421)
        Me.DefaultDashboardKryptonTextBox.Name = "DefaultDashboardKryptonTextBox"
        Me.DefaultDashboardKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DefaultDashboardKryptonTextBox.TabIndex = 23
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel3.Location = New System.Drawing.Point(466, 424)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 0
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DDB"
        Me.QueryLink2.LinkTextBox = Me.DefaultDashboardKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(428, 421)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Operator Group"
        Me.QueryLink2.Size = New System.Drawing.Size(31, 26)
        Me.QueryLink2.TabIndex = 8
        Me.QueryLink2.TabStop = False
        '
        'LangTextBox1
        '
        Me.LangTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ODBindingSource, "Lang", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LangTextBox1.Location = New System.Drawing.Point(324, 479)
        Me.LangTextBox1.MaxLength = 2
        Me.LangTextBox1.Name = "LangTextBox1"
        Me.LangTextBox1.Size = New System.Drawing.Size(101, 22)
        Me.LangTextBox1.TabIndex = 24
        '
        'LanguageLabel1
        '
        Me.LanguageLabel1.AutoSize = True
        Me.LanguageLabel1.Location = New System.Drawing.Point(32, 488)
        Me.LanguageLabel1.Name = "LanguageLabel1"
        Me.LanguageLabel1.Size = New System.Drawing.Size(99, 13)
        Me.LanguageLabel1.TabIndex = 22
        Me.LanguageLabel1.Text = "Language:"
        '
        'chkIsWebUser
        '
        Me.chkIsWebUser.AutoSize = True
        Me.chkIsWebUser.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkIsWebUser.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.ODBindingSource, "IsWebUser", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.chkIsWebUser.Location = New System.Drawing.Point(669, 27)
        Me.chkIsWebUser.Name = "chkIsWebUser"
        Me.chkIsWebUser.Size = New System.Drawing.Size(32, 17)
        Me.chkIsWebUser.TabIndex = 25
        Me.chkIsWebUser.Text = "_"
        Me.chkIsWebUser.UseVisualStyleBackColor = True
        '
        'labWebUser
        '
        Me.labWebUser.AutoSize = True
        Me.labWebUser.Location = New System.Drawing.Point(547, 26)
        Me.labWebUser.Name = "lbWebUser"
        Me.labWebUser.Size = New System.Drawing.Size(62, 19)
        Me.labWebUser.TabIndex = 0
        Me.labWebUser.Text = "Is Web User"
        '
        'ODUI
        '
        Me.Size = New System.Drawing.Size(982, 703)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.ODBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents UserIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ODBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PrintDrvTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WorkDrvTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoleIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WORKDRV As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TRANSDRV As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PRINTDRV As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ROLEID As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ODNAME As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDrvTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OPLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UserLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultDashboardKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LDAPUserIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultDashboardLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LDAPUserIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LanguageLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LangTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkIsWebUser As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labWebUser As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
