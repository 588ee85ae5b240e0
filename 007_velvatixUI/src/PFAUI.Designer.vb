<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PFAUI
    Inherits UIGenPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PbfCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ButtonCmdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VisibleInLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PermissionIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.ActionCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.Flag1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Flag2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Flag3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Flag4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Flag5Label = New Gizmox.WebGUI.Forms.Label()
        Me.PbfCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PFABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ButtonCmdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VisibleInTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PermissionIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.ActionCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.Flag1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Flag5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConfirmationTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.confirmationLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.FollowUpActionLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.FollowUpActionTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PFABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.FollowUpActionTextBox1)
        Me.WP.Controls.Add(Me.FollowUpActionLabel1)
        Me.WP.Controls.Add(Me.confirmationLabel1)
        Me.WP.Controls.Add(Me.ConfirmationTextBox1)
        Me.WP.Controls.Add(Me.Flag5Label)
        Me.WP.Controls.Add(Me.Flag5KryptonTextBox)
        Me.WP.Controls.Add(Me.Flag4Label)
        Me.WP.Controls.Add(Me.Flag4KryptonTextBox)
        Me.WP.Controls.Add(Me.Flag3Label)
        Me.WP.Controls.Add(Me.Flag3KryptonTextBox)
        Me.WP.Controls.Add(Me.Flag2Label)
        Me.WP.Controls.Add(Me.Flag2KryptonTextBox)
        Me.WP.Controls.Add(Me.Flag1Label)
        Me.WP.Controls.Add(Me.Flag1KryptonTextBox)
        Me.WP.Controls.Add(Me.ActionCodeLabel)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.ButtonCmdKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DagKryptonTextBox)
        Me.WP.Controls.Add(Me.PermissionIdLabel)
        Me.WP.Controls.Add(Me.PermissionIdKryptonTextBox)
        Me.WP.Controls.Add(Me.VisibleInLabel)
        Me.WP.Controls.Add(Me.VisibleInTextBox)
        Me.WP.Controls.Add(Me.ButtonCmdLabel)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.PbfCodeLabel)
        Me.WP.Size = New System.Drawing.Size(796, 553)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(798, 630)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'PbfCodeLabel
        '
        Me.PbfCodeLabel.Location = New System.Drawing.Point(27, 26)
        Me.PbfCodeLabel.Name = "PbfCodeLabel"
        Me.PbfCodeLabel.Size = New System.Drawing.Size(59, 19)
        Me.PbfCodeLabel.TabIndex = 0
        Me.PbfCodeLabel.Text = "Pbf Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(27, 87)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.Location = New System.Drawing.Point(27, 202)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(117, 19)
        Me.SuspendLabel.TabIndex = 4
        Me.SuspendLabel.Text = "Suspend:"
        '
        'ButtonCmdLabel
        '
        Me.ButtonCmdLabel.Location = New System.Drawing.Point(27, 125)
        Me.ButtonCmdLabel.Name = "ButtonCmdLabel"
        Me.ButtonCmdLabel.Size = New System.Drawing.Size(150, 19)
        Me.ButtonCmdLabel.TabIndex = 6
        Me.ButtonCmdLabel.Text = "Button Cmd:"
        '
        'VisibleInLabel
        '
        Me.VisibleInLabel.Location = New System.Drawing.Point(27, 156)
        Me.VisibleInLabel.Name = "VisibleInLabel"
        Me.VisibleInLabel.Size = New System.Drawing.Size(204, 19)
        Me.VisibleInLabel.TabIndex = 8
        Me.VisibleInLabel.Text = "Visible In:"
        '
        'PermissionIdLabel
        '
        Me.PermissionIdLabel.Location = New System.Drawing.Point(27, 230)
        Me.PermissionIdLabel.Name = "PermissionIdLabel"
        Me.PermissionIdLabel.Size = New System.Drawing.Size(80, 19)
        Me.PermissionIdLabel.TabIndex = 10
        Me.PermissionIdLabel.Text = "Permission Id:"
        '
        'DagLabel
        '
        Me.DagLabel.Location = New System.Drawing.Point(27, 258)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(33, 19)
        Me.DagLabel.TabIndex = 12
        Me.DagLabel.Text = "Dag:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(335, 264)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 20
        Me.KryptonLabel2.Text = "..."
        '
        'ActionCodeLabel
        '
        Me.ActionCodeLabel.Location = New System.Drawing.Point(27, 51)
        Me.ActionCodeLabel.Name = "ActionCodeLabel"
        Me.ActionCodeLabel.Size = New System.Drawing.Size(74, 19)
        Me.ActionCodeLabel.TabIndex = 21
        Me.ActionCodeLabel.Text = "Action Code:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(151, 6)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 20
        Me.KryptonLabel1.Text = "..."
        '
        'Flag1Label
        '
        Me.Flag1Label.Location = New System.Drawing.Point(29, 337)
        Me.Flag1Label.Name = "Flag1Label"
        Me.Flag1Label.Size = New System.Drawing.Size(39, 19)
        Me.Flag1Label.TabIndex = 21
        Me.Flag1Label.Text = "Flag1:"
        '
        'Flag2Label
        '
        Me.Flag2Label.Location = New System.Drawing.Point(29, 365)
        Me.Flag2Label.Name = "Flag2Label"
        Me.Flag2Label.Size = New System.Drawing.Size(39, 19)
        Me.Flag2Label.TabIndex = 22
        Me.Flag2Label.Text = "Flag2:"
        '
        'Flag3Label
        '
        Me.Flag3Label.Location = New System.Drawing.Point(29, 393)
        Me.Flag3Label.Name = "Flag3Label"
        Me.Flag3Label.Size = New System.Drawing.Size(39, 19)
        Me.Flag3Label.TabIndex = 23
        Me.Flag3Label.Text = "Flag3:"
        '
        'Flag4Label
        '
        Me.Flag4Label.Location = New System.Drawing.Point(29, 421)
        Me.Flag4Label.Name = "Flag4Label"
        Me.Flag4Label.Size = New System.Drawing.Size(39, 19)
        Me.Flag4Label.TabIndex = 24
        Me.Flag4Label.Text = "Flag4:"
        '
        'Flag5Label
        '
        Me.Flag5Label.Location = New System.Drawing.Point(29, 449)
        Me.Flag5Label.Name = "Flag5Label"
        Me.Flag5Label.Size = New System.Drawing.Size(39, 19)
        Me.Flag5Label.TabIndex = 25
        Me.Flag5Label.Text = "Flag5:"
        '
        'PbfCodeKryptonTextBox
        '
        Me.PbfCodeKryptonTextBox.AllowDrag = False
        Me.PbfCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "PbfCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PbfCodeKryptonTextBox.Location = New System.Drawing.Point(20, 3)
        Me.PbfCodeKryptonTextBox.Name = "PbfCodeKryptonTextBox"
        Me.PbfCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PbfCodeKryptonTextBox.TabIndex = 0
        '
        'PFABindingSource
        '
        Me.PFABindingSource.DataSource = GetType(velvatix.BO.PFA)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(204, 90)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(504, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.AllowDrag = False
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(250, 205)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.SuspendKryptonTextBox.TabIndex = 4
        '
        'ButtonCmdKryptonTextBox
        '
        Me.ButtonCmdKryptonTextBox.AllowDrag = False
        Me.ButtonCmdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "ButtonCmd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ButtonCmdKryptonTextBox.Location = New System.Drawing.Point(204, 125)
        Me.ButtonCmdKryptonTextBox.Name = "ButtonCmdKryptonTextBox"
        Me.ButtonCmdKryptonTextBox.Size = New System.Drawing.Size(504, 22)
        Me.ButtonCmdKryptonTextBox.TabIndex = 2
        '
        'VisibleInTextBox
        '
        Me.VisibleInTextBox.AllowDrag = False
        Me.VisibleInTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.VisibleInTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "VisibleIn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VisibleInTextBox.Location = New System.Drawing.Point(250, 153)
        Me.VisibleInTextBox.MaxLength = 1
        Me.VisibleInTextBox.Name = "VisibleInTextBox"
        Me.VisibleInTextBox.Size = New System.Drawing.Size(54, 22)
        Me.VisibleInTextBox.TabIndex = 3
        '
        'PermissionIdKryptonTextBox
        '
        Me.PermissionIdKryptonTextBox.AllowDrag = False
        Me.PermissionIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "PermissionId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PermissionIdKryptonTextBox.Location = New System.Drawing.Point(204, 233)
        Me.PermissionIdKryptonTextBox.MaxLength = 50
        Me.PermissionIdKryptonTextBox.Name = "PermissionIdKryptonTextBox"
        Me.PermissionIdKryptonTextBox.Size = New System.Drawing.Size(348, 22)
        Me.PermissionIdKryptonTextBox.TabIndex = 5
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.AllowDrag = False
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(204, 261)
        Me.DagKryptonTextBox.MaxLength = 5
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 6
        '
        'key
        '
        Me.key.Controls.Add(Me.PbfCodeKryptonTextBox)
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Controls.Add(Me.ActionCodeKryptonTextBox)
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Location = New System.Drawing.Point(184, 20)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(491, 64)
        Me.key.TabIndex = 0
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.Filters = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "PBF"
        Me.QueryLink2.LinkTextBox = Me.PbfCodeKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(127, 3)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink2.TabIndex = 21
        Me.QueryLink2.TabStop = False
        '
        'ActionCodeKryptonTextBox
        '
        Me.ActionCodeKryptonTextBox.AllowDrag = False
        Me.ActionCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "ActionCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ActionCodeKryptonTextBox.Location = New System.Drawing.Point(20, 31)
        Me.ActionCodeKryptonTextBox.Name = "ActionCodeKryptonTextBox"
        Me.ActionCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ActionCodeKryptonTextBox.TabIndex = 1
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.Filters = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DA"
        Me.QueryLink1.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(311, 261)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 21
        Me.QueryLink1.TabStop = False
        '
        'Flag1KryptonTextBox
        '
        Me.Flag1KryptonTextBox.AllowDrag = False
        Me.Flag1KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Flag1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Flag1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag1KryptonTextBox.Location = New System.Drawing.Point(250, 337)
        Me.Flag1KryptonTextBox.MaxLength = 1
        Me.Flag1KryptonTextBox.Name = "Flag1KryptonTextBox"
        Me.Flag1KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.Flag1KryptonTextBox.TabIndex = 22
        '
        'Flag2KryptonTextBox
        '
        Me.Flag2KryptonTextBox.AllowDrag = False
        Me.Flag2KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Flag2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Flag2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag2KryptonTextBox.Location = New System.Drawing.Point(250, 365)
        Me.Flag2KryptonTextBox.MaxLength = 1
        Me.Flag2KryptonTextBox.Name = "Flag2KryptonTextBox"
        Me.Flag2KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.Flag2KryptonTextBox.TabIndex = 23
        '
        'Flag3KryptonTextBox
        '
        Me.Flag3KryptonTextBox.AllowDrag = False
        Me.Flag3KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Flag3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Flag3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag3KryptonTextBox.Location = New System.Drawing.Point(250, 393)
        Me.Flag3KryptonTextBox.MaxLength = 1
        Me.Flag3KryptonTextBox.Name = "Flag3KryptonTextBox"
        Me.Flag3KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.Flag3KryptonTextBox.TabIndex = 24
        '
        'Flag4KryptonTextBox
        '
        Me.Flag4KryptonTextBox.AllowDrag = False
        Me.Flag4KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Flag4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Flag4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag4KryptonTextBox.Location = New System.Drawing.Point(250, 421)
        Me.Flag4KryptonTextBox.MaxLength = 1
        Me.Flag4KryptonTextBox.Name = "Flag4KryptonTextBox"
        Me.Flag4KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.Flag4KryptonTextBox.TabIndex = 25
        '
        'Flag5KryptonTextBox
        '
        Me.Flag5KryptonTextBox.AllowDrag = False
        Me.Flag5KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.Flag5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Flag5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Flag5KryptonTextBox.Location = New System.Drawing.Point(250, 449)
        Me.Flag5KryptonTextBox.MaxLength = 1
        Me.Flag5KryptonTextBox.Name = "Flag5KryptonTextBox"
        Me.Flag5KryptonTextBox.Size = New System.Drawing.Size(54, 22)
        Me.Flag5KryptonTextBox.TabIndex = 26
        '
        'ConfirmationTextBox1
        '
        Me.ConfirmationTextBox1.AllowDrag = False
        Me.ConfirmationTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "Confirmation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConfirmationTextBox1.Location = New System.Drawing.Point(204, 309)
        Me.ConfirmationTextBox1.MaxLength = 50
        Me.ConfirmationTextBox1.Name = "ConfirmationTextBox1"
        Me.ConfirmationTextBox1.Size = New System.Drawing.Size(348, 22)
        Me.ConfirmationTextBox1.TabIndex = 8
        '
        'confirmationLabel1
        '
        Me.confirmationLabel1.Location = New System.Drawing.Point(29, 309)
        Me.confirmationLabel1.Name = "confirmationLabel1"
        Me.confirmationLabel1.Size = New System.Drawing.Size(148, 19)
        Me.confirmationLabel1.TabIndex = 12
        Me.confirmationLabel1.Text = "Confirmation"
        '
        'FollowUpActionLabel1
        '
        Me.FollowUpActionLabel1.Location = New System.Drawing.Point(29, 496)
        Me.FollowUpActionLabel1.Name = "FollowUpActionLabel1"
        Me.FollowUpActionLabel1.Size = New System.Drawing.Size(148, 19)
        Me.FollowUpActionLabel1.TabIndex = 21
        Me.FollowUpActionLabel1.Text = "Follow up Action:"
        '
        'FollowUpActionTextBox1
        '
        Me.FollowUpActionTextBox1.AllowDrag = False
        Me.FollowUpActionTextBox1.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.FollowUpActionTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PFABindingSource, "FollowUpAction", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FollowUpActionTextBox1.Location = New System.Drawing.Point(204, 496)
        Me.FollowUpActionTextBox1.MaxLength = 1
        Me.FollowUpActionTextBox1.Name = "FollowUpActionTextBox1"
        Me.FollowUpActionTextBox1.Size = New System.Drawing.Size(100, 22)
        Me.FollowUpActionTextBox1.TabIndex = 22
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.Filters = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.FollowUpActionTextBox1
        Me.QueryLink3.Location = New System.Drawing.Point(311, 496)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink3.TabIndex = 21
        Me.QueryLink3.TabStop = False
        '
        'PFAUI
        '
        Me.Size = New System.Drawing.Size(798, 630)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.PFABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PFABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PermissionIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VisibleInTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ButtonCmdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PbfCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ActionCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents Flag5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents confirmationLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConfirmationTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Flag5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Flag1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ActionCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PermissionIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VisibleInLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ButtonCmdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PbfCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents FollowUpActionTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FollowUpActionLabel1 As Gizmox.WebGUI.Forms.Label
End Class
