Namespace PS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OPUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OPUI))
        Me.OPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DefaultPermission = New Gizmox.WebGUI.Forms.Label()
        Me.DefaultPermissionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DTB = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.RoleId = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.DtbTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.RoleIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GridEX1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.OPDListBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonSplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.CmsGridEx1 = New velvatix.UI.cmsDataGridView(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.OPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OPDListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.KryptonSplitContainer1)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'OPBindingSource
        '
        Me.OPBindingSource.DataSource = GetType(velvatix.UsrMan.OP)
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonPanel1.Controls.Add(Me.DefaultPermission)
        Me.KryptonPanel1.Controls.Add(Me.DefaultPermissionTextBox)
        Me.KryptonPanel1.Controls.Add(Me.DTB)
        Me.KryptonPanel1.Controls.Add(Me.RoleId)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(974, 118)
        Me.KryptonPanel1.TabIndex = 0
        '
        'DefaultPermission
        '
        Me.DefaultPermission.Location = New System.Drawing.Point(29, 87)
        Me.DefaultPermission.Name = "DefaultPermission"
        Me.DefaultPermission.Size = New System.Drawing.Size(128, 19)
        Me.DefaultPermission.TabIndex = 5
        Me.DefaultPermission.Text = "Default Permision"
        '
        'DefaultPermissionTextBox
        '
        Me.DefaultPermissionTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DefaultPermissionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OPBindingSource, "DefaultPermission", True))
        Me.DefaultPermissionTextBox.Location = New System.Drawing.Point(322, 84)
        Me.DefaultPermissionTextBox.MaxLength = 1
        Me.DefaultPermissionTextBox.Name = "DefaultPermissionTextBox"
        Me.DefaultPermissionTextBox.Size = New System.Drawing.Size(35, 22)
        Me.DefaultPermissionTextBox.TabIndex = 4
        '
        'DTB
        '
        Me.DTB.ClientMode = False
        Me.DTB.LinkColor = System.Drawing.Color.Blue
        Me.DTB.Location = New System.Drawing.Point(29, 42)
        Me.DTB.Name = "DTB"
        Me.DTB.Size = New System.Drawing.Size(57, 19)
        Me.DTB.TabIndex = 1
        Me.DTB.TabStop = True
        Me.DTB.Text = "Database"
        '
        'RoleId
        '
        Me.RoleId.ClientMode = False
        Me.RoleId.LinkColor = System.Drawing.Color.Blue
        Me.RoleId.Location = New System.Drawing.Point(29, 13)
        Me.RoleId.Name = "RoleId"
        Me.RoleId.Size = New System.Drawing.Size(90, 19)
        Me.RoleId.TabIndex = 1
        Me.RoleId.TabStop = True
        Me.RoleId.Text = "Operator Group"
        '
        'key
        '
        Me.key.Controls.Add(Me.KryptonLabel2)
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.RoleIdTextBox)
        Me.key.Controls.Add(Me.DtbTextBox)
        Me.key.Location = New System.Drawing.Point(282, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(495, 72)
        Me.key.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(116, 42)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.DTB
        Me.QueryLink2.LinkSourceCode = "DB"
        Me.QueryLink2.LinkTextBox = Me.DtbTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(80, 36)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(29, 25)
        Me.QueryLink2.TabIndex = 4
        Me.QueryLink2.TabStop = False
        '
        'DtbTextBox
        '
        Me.DtbTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OPBindingSource, "Dtb", True))
        Me.DtbTextBox.Location = New System.Drawing.Point(21, 37)
        Me.DtbTextBox.MaxLength = 3
        Me.DtbTextBox.Name = "DtbTextBox"
        Me.DtbTextBox.Size = New System.Drawing.Size(54, 22)
        Me.DtbTextBox.TabIndex = 3
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(117, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 5
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.RoleId
        Me.QueryLink1.LinkSourceCode = "OG"
        Me.QueryLink1.LinkTextBox = Me.RoleIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(81, 7)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink1.TabIndex = 4
        Me.QueryLink1.TabStop = False
        '
        'RoleIdTextBox
        '
        Me.RoleIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.OPBindingSource, "RoleId", True))
        Me.RoleIdTextBox.Location = New System.Drawing.Point(21, 7)
        Me.RoleIdTextBox.MaxLength = 5
        Me.RoleIdTextBox.Name = "RoleIdTextBox"
        Me.RoleIdTextBox.Size = New System.Drawing.Size(54, 22)
        Me.RoleIdTextBox.TabIndex = 1
        '
        'GridEX1
        '
        Me.GridEX1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.GridEX1.DataSource = Me.OPDListBindingSource
        Me.GridEX1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(820, 336)
        Me.GridEX1.TabIndex = 1
        '
        'OPDListBindingSource
        '
        Me.OPDListBindingSource.DataMember = "OPDList"
        Me.OPDListBindingSource.DataSource = Me.OPBindingSource
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KryptonSplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.KryptonSplitContainer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonSplitContainer1.FixedPanel = Gizmox.WebGUI.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = Gizmox.WebGUI.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonPanel1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.GridEX1)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(974, 618)
        Me.KryptonSplitContainer1.SplitterDistance = 118
        Me.KryptonSplitContainer1.TabIndex = 6
        '
        'CmsGridEx1
        '
        Me.CmsGridEx1.TargetDGV = Me.GridEX1
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.OPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OPDListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents RoleId As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DtbTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoleIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DTB As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents OPDListBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents GridEX1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DefaultPermission As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultPermissionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonSplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmsGridEx1 As velvatix.UI.cmsDataGridView
End Class
End Namespace
