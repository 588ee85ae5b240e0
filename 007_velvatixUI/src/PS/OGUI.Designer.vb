Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OGUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.RoleIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OGBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.RoleNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PassLenTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PasIntervalTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RoleId = New Gizmox.WebGUI.Forms.Label()
        Me.RoleName = New Gizmox.WebGUI.Forms.Label()
        Me.PassLen = New Gizmox.WebGUI.Forms.Label()
        Me.PassInterval = New Gizmox.WebGUI.Forms.Label()
        Me.DefaultDashboardKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefaultDashboardLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.DefaultEntityTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefaultEntityLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.OGBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Label1)
        Me.WP.Controls.Add(Me.DefaultEntityLabel1)
        Me.WP.Controls.Add(Me.DefaultEntityTextBox)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.DefaultDashboardLabel)
        Me.WP.Controls.Add(Me.DefaultDashboardKryptonTextBox)
        Me.WP.Controls.Add(Me.PassInterval)
        Me.WP.Controls.Add(Me.PassLen)
        Me.WP.Controls.Add(Me.RoleName)
        Me.WP.Controls.Add(Me.RoleId)
        Me.WP.Controls.Add(Me.PasIntervalTextBox)
        Me.WP.Controls.Add(Me.PassLenTextBox)
        Me.WP.Controls.Add(Me.RoleNameTextBox)
        Me.WP.Controls.Add(Me.key)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.RoleIdTextBox)
        Me.key.Location = New System.Drawing.Point(281, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(401, 53)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "OG"
        Me.QueryLink1.LinkTextBox = Me.RoleIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(128, 14)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(31, 23)
        Me.QueryLink1.TabIndex = 3
        Me.QueryLink1.TabStop = False
        '
        'RoleIdTextBox
        '
        Me.RoleIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "RoleId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RoleIdTextBox.Location = New System.Drawing.Point(25, 15)
        Me.RoleIdTextBox.MaxLength = 5
        Me.RoleIdTextBox.Name = "RoleIdTextBox"
        Me.RoleIdTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RoleIdTextBox.TabIndex = 0
        '
        'OGBindingSource
        '
        Me.OGBindingSource.DataSource = GetType(velvatix.UsrMan.OG)
        '
        'RoleNameTextBox
        '
        Me.RoleNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "RoleName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RoleNameTextBox.Location = New System.Drawing.Point(306, 66)
        Me.RoleNameTextBox.Name = "RoleNameTextBox"
        Me.RoleNameTextBox.Size = New System.Drawing.Size(376, 22)
        Me.RoleNameTextBox.TabIndex = 1
        '
        'PassLenTextBox
        '
        Me.PassLenTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "PassLen", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PassLenTextBox.Location = New System.Drawing.Point(306, 112)
        Me.PassLenTextBox.Name = "PassLenTextBox"
        Me.PassLenTextBox.Size = New System.Drawing.Size(44, 22)
        Me.PassLenTextBox.TabIndex = 2
        '
        'PasIntervalTextBox
        '
        Me.PasIntervalTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "PasInterval", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PasIntervalTextBox.Location = New System.Drawing.Point(306, 141)
        Me.PasIntervalTextBox.Name = "PasIntervalTextBox"
        Me.PasIntervalTextBox.Size = New System.Drawing.Size(44, 22)
        Me.PasIntervalTextBox.TabIndex = 3
        '
        'RoleId
        '
        Me.RoleId.AutoSize = True
        Me.RoleId.Location = New System.Drawing.Point(28, 25)
        Me.RoleId.Name = "RoleId"
        Me.RoleId.Size = New System.Drawing.Size(90, 19)
        Me.RoleId.TabIndex = 9
        Me.RoleId.Text = "Operator Group"
        '
        'RoleName
        '
        Me.RoleName.AutoSize = True
        Me.RoleName.Location = New System.Drawing.Point(28, 66)
        Me.RoleName.Name = "RoleName"
        Me.RoleName.Size = New System.Drawing.Size(90, 19)
        Me.RoleName.TabIndex = 9
        Me.RoleName.Text = "Operator Group"
        '
        'PassLen
        '
        Me.PassLen.AutoSize = True
        Me.PassLen.Location = New System.Drawing.Point(28, 112)
        Me.PassLen.Name = "PassLen"
        Me.PassLen.Size = New System.Drawing.Size(144, 19)
        Me.PassLen.TabIndex = 10
        Me.PassLen.Text = "Password Minimum lenght"
        '
        'PassInterval
        '
        Me.PassInterval.AutoSize = True
        Me.PassInterval.Location = New System.Drawing.Point(28, 141)
        Me.PassInterval.Name = "PassInterval"
        Me.PassInterval.Size = New System.Drawing.Size(117, 19)
        Me.PassInterval.TabIndex = 10
        Me.PassInterval.Text = "Password valid within"
        '
        'DefaultDashboardKryptonTextBox
        '
        Me.DefaultDashboardKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "DefaultDashboard", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefaultDashboardKryptonTextBox.Location = New System.Drawing.Point(306, 201)
        Me.DefaultDashboardKryptonTextBox.Name = "DefaultDashboardKryptonTextBox"
        Me.DefaultDashboardKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.DefaultDashboardKryptonTextBox.TabIndex = 11
        '
        'DefaultDashboardLabel
        '
        Me.DefaultDashboardLabel.AutoSize = True
        Me.DefaultDashboardLabel.Location = New System.Drawing.Point(28, 204)
        Me.DefaultDashboardLabel.Name = "DefaultDashboardLabel"
        Me.DefaultDashboardLabel.Size = New System.Drawing.Size(106, 19)
        Me.DefaultDashboardLabel.TabIndex = 23
        Me.DefaultDashboardLabel.Text = "Default Dashboard:"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DDB"
        Me.QueryLink2.LinkTextBox = Me.DefaultDashboardKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(447, 197)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Operator Group"
        Me.QueryLink2.Size = New System.Drawing.Size(31, 26)
        Me.QueryLink2.TabIndex = 25
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel3.Location = New System.Drawing.Point(485, 200)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 24
        Me.KryptonLabel3.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.Label1
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "DB"
        Me.QueryLink3.LinkTextBox = Me.DefaultEntityTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(447, 249)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 10
        Me.QueryLink3.TabStop = False
        '
        'DefaultEntityTextBox
        '
        Me.DefaultEntityTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OGBindingSource, "DefaultEntity", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefaultEntityTextBox.Location = New System.Drawing.Point(306, 249)
        Me.DefaultEntityTextBox.Name = "DefaultEntityTextBox"
        Me.DefaultEntityTextBox.Size = New System.Drawing.Size(134, 22)
        Me.DefaultEntityTextBox.TabIndex = 11
        '
        'DefaultEntityLabel1
        '
        Me.DefaultEntityLabel1.AutoSize = True
        Me.DefaultEntityLabel1.Location = New System.Drawing.Point(28, 256)
        Me.DefaultEntityLabel1.Name = "DefaultEntityLabel1"
        Me.DefaultEntityLabel1.Size = New System.Drawing.Size(106, 19)
        Me.DefaultEntityLabel1.TabIndex = 23
        Me.DefaultEntityLabel1.Text = "Default Entity:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.Label1.Location = New System.Drawing.Point(480, 252)
        Me.Label1.Name = "lbel1"
        Me.Label1.Size = New System.Drawing.Size(18, 19)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "..."
        '
        'OGUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.OGBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PassInterval As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PassLen As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RoleName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RoleId As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PasIntervalTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OGBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PassLenTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoleNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoleIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents DefaultDashboardKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefaultDashboardLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultEntityTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultEntityLabel1 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
