Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LIUI
    Inherits velvatix.UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LiCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Interface_FromLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UpdatedLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LIBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LiCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookUpTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UpdatedTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonPanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.ListView1 = New Gizmox.WebGUI.Forms.ListView()
        Me.CmsListView1 = New velvatix.UI.cmsListView(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.KryptonPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WorkPanel
        '
        Me.WP.Controls.Add(Me.KryptonPanel2)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.TabIndex = 0
        '
        'NAPart
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LiCodeLabel
        '
        Me.LiCodeLabel.Location = New System.Drawing.Point(23, 44)
        Me.LiCodeLabel.Name = "LiCodeLabel"
        Me.LiCodeLabel.Size = New System.Drawing.Size(50, 19)
        Me.LiCodeLabel.TabIndex = 0
        Me.LiCodeLabel.Text = "Li Code:"
        '
        'Interface_FromLabel
        '
        Me.Interface_FromLabel.Location = New System.Drawing.Point(23, 87)
        Me.Interface_FromLabel.Name = "Interface_FromLabel"
        Me.Interface_FromLabel.Size = New System.Drawing.Size(83, 19)
        Me.Interface_FromLabel.TabIndex = 2
        Me.Interface_FromLabel.Text = "Interface From"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(23, 129)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 4
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'UpdatedLabel
        '
        Me.UpdatedLabel.Location = New System.Drawing.Point(3, 15)
        Me.UpdatedLabel.Name = "UpdatedLabel"
        Me.UpdatedLabel.Size = New System.Drawing.Size(56, 19)
        Me.UpdatedLabel.TabIndex = 6
        Me.UpdatedLabel.Text = "Updated:"
        '
        'LIBindingSource
        '
        Me.LIBindingSource.DataSource = GetType(velvatix.BO.LA.LI)
        '
        'LiCodeTextBox
        '
        Me.LiCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.LiCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LIBindingSource, "LiCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LiCodeTextBox.Location = New System.Drawing.Point(42, 13)
        Me.LiCodeTextBox.MaxLength = 5
        Me.LiCodeTextBox.Name = "LiCodeTextBox"
        Me.LiCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LiCodeTextBox.TabIndex = 1
        '
        'LookUpTextBox
        '
        Me.LookUpTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LIBindingSource, "LookUp", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookUpTextBox.Location = New System.Drawing.Point(240, 78)
        Me.LookUpTextBox.Name = "LookUpTextBox"
        Me.LookUpTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookUpTextBox.TabIndex = 2
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LIBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(240, 123)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(450, 22)
        Me.DescriptnTextBox.TabIndex = 3
        '
        'UpdatedTextBox
        '
        Me.UpdatedTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LIBindingSource, "Updated", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UpdatedTextBox.Location = New System.Drawing.Point(87, 12)
        Me.UpdatedTextBox.Name = "UpdatedTextBox"
        Me.UpdatedTextBox.Size = New System.Drawing.Size(100, 22)
        Me.UpdatedTextBox.TabIndex = 7
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.LiCodeTextBox)
        Me.key.Location = New System.Drawing.Point(198, 23)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(284, 40)
        Me.key.TabIndex = 1
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "LI"
        Me.QueryLink1.LinkTextBox = Me.LiCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(148, 13)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.UpdatedTextBox)
        Me.readonly1.Controls.Add(Me.UpdatedLabel)
        Me.readonly1.Location = New System.Drawing.Point(612, 23)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(190, 39)
        Me.readonly1.TabIndex = 9
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.readonly1)
        Me.KryptonPanel1.Controls.Add(Me.LiCodeLabel)
        Me.KryptonPanel1.Controls.Add(Me.LookUpTextBox)
        Me.KryptonPanel1.Controls.Add(Me.DescriptnLabel)
        Me.KryptonPanel1.Controls.Add(Me.Interface_FromLabel)
        Me.KryptonPanel1.Controls.Add(Me.DescriptnTextBox)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(958, 184)
        Me.KryptonPanel1.TabIndex = 10
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "LIMODULE"
        Me.QueryLink2.LinkTextBox = Me.LookUpTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(346, 78)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 2
        Me.QueryLink2.TabStop = False
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.ListView1)
        Me.KryptonPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 184)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(820, 273)
        Me.KryptonPanel2.TabIndex = 11
        '
        'ListView1
        '
        Me.ListView1.AutoGenerateColumns = True
        Me.ListView1.DataMember = Nothing
        Me.ListView1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListView1.ItemsPerPage = 20
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = False
        Me.ListView1.Size = New System.Drawing.Size(820, 273)
        Me.ListView1.TabIndex = 0
        '
        'CmsListView1
        '
        Me.CmsListView1.TargetList = Nothing
        '
        'LIUI
        '
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LiCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LIBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents UpdatedTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookUpTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As Global.velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As Global.velvatix.UI.QueryLink
    Friend WithEvents UpdatedLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LiCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Interface_FromLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ListView1 As Gizmox.WebGUI.Forms.ListView

    Friend WithEvents CmsListView1 As velvatix.UI.cmsListView
End Class
End Namespace
