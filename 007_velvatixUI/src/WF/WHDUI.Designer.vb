Namespace WF
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WHDUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WHDUI))
        Me.CodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.PbfCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WHDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.DagTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LinkDag = New velvatix.UI.QueryLink()
        Me.PbfCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.EntryLocationTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.EntryLocationLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.CompleteAction5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompleteAction4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompleteAction3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompleteAction2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompleteAction1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompleteLink1 = New velvatix.UI.QueryLink()
        Me.CompleteLink2 = New velvatix.UI.QueryLink()
        Me.CompleteLink3 = New velvatix.UI.QueryLink()
        Me.CompleteLink4 = New velvatix.UI.QueryLink()
        Me.CompleteLink5 = New velvatix.UI.QueryLink()
        Me.SubmitLink5 = New velvatix.UI.QueryLink()
        Me.SubmitAction5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitLink4 = New velvatix.UI.QueryLink()
        Me.SubmitAction4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitLink3 = New velvatix.UI.QueryLink()
        Me.SubmitAction3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitLink2 = New velvatix.UI.QueryLink()
        Me.SubmitAction2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitLink1 = New velvatix.UI.QueryLink()
        Me.SubmitAction1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Action1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Action2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Action3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Action4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Action5Label = New Gizmox.WebGUI.Forms.Label()
        Me.SubmitLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CompleteLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.CancelAction5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.CancelAction4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.CancelAction3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.CancelAction2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.CancelAction1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CancelLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WHDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CancelLabel2)
        Me.WP.Controls.Add(Me.CancelAction5TextBox)
        Me.WP.Controls.Add(Me.CancelAction4TextBox)
        Me.WP.Controls.Add(Me.CancelAction3TextBox)
        Me.WP.Controls.Add(Me.CancelAction2TextBox)
        Me.WP.Controls.Add(Me.CancelAction1TextBox)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.CompleteLabel3)
        Me.WP.Controls.Add(Me.SubmitLabel)
        Me.WP.Controls.Add(Me.Action5Label)
        Me.WP.Controls.Add(Me.SubmitAction5TextBox)
        Me.WP.Controls.Add(Me.Action4Label)
        Me.WP.Controls.Add(Me.SubmitAction4TextBox)
        Me.WP.Controls.Add(Me.Action3Label)
        Me.WP.Controls.Add(Me.SubmitAction3TextBox)
        Me.WP.Controls.Add(Me.Action2Label)
        Me.WP.Controls.Add(Me.SubmitAction2TextBox)
        Me.WP.Controls.Add(Me.Action1Label)
        Me.WP.Controls.Add(Me.SubmitAction1TextBox)
        Me.WP.Controls.Add(Me.SubmitLink1)
        Me.WP.Controls.Add(Me.SubmitLink2)
        Me.WP.Controls.Add(Me.SubmitLink3)
        Me.WP.Controls.Add(Me.SubmitLink4)
        Me.WP.Controls.Add(Me.SubmitLink5)
        Me.WP.Controls.Add(Me.CompleteLink5)
        Me.WP.Controls.Add(Me.CompleteLink4)
        Me.WP.Controls.Add(Me.CompleteLink3)
        Me.WP.Controls.Add(Me.CompleteLink2)
        Me.WP.Controls.Add(Me.CompleteLink1)
        Me.WP.Controls.Add(Me.CompleteAction1TextBox)
        Me.WP.Controls.Add(Me.CompleteAction2TextBox)
        Me.WP.Controls.Add(Me.CompleteAction3TextBox)
        Me.WP.Controls.Add(Me.CompleteAction4TextBox)
        Me.WP.Controls.Add(Me.CompleteAction5TextBox)
        Me.WP.Controls.Add(Me.EntryLocationLabel2)
        Me.WP.Controls.Add(Me.Label1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.EntryLocationTextBox1)
        Me.WP.Controls.Add(Me.PbfCodeTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.LinkDag)
        Me.WP.Controls.Add(Me.DagTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.PbfCodeLabel)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.DagLabel)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.CodeLabel)
        Me.WP.Size = New System.Drawing.Size(843, 607)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(843, 690)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CodeLabel
        '
        Me.CodeLabel.Location = New System.Drawing.Point(30, 28)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 19)
        Me.CodeLabel.TabIndex = 0
        Me.CodeLabel.Text = "Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(30, 65)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(60, 19)
        Me.DescriptnLabel.TabIndex = 2
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'SuspendLabel
        '
        Me.SuspendLabel.Location = New System.Drawing.Point(30, 93)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(99, 19)
        Me.SuspendLabel.TabIndex = 4
        Me.SuspendLabel.Text = "Suspend:"
        '
        'DagLabel
        '
        Me.DagLabel.Location = New System.Drawing.Point(30, 124)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(104, 19)
        Me.DagLabel.TabIndex = 2
        Me.DagLabel.Text = "Data Access Group"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(365, 124)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 2
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(437, 153)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Text = "..."
        '
        'PbfCodeLabel
        '
        Me.PbfCodeLabel.Location = New System.Drawing.Point(30, 150)
        Me.PbfCodeLabel.Name = "PbfCodeLabel"
        Me.PbfCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.PbfCodeLabel.TabIndex = 2
        Me.PbfCodeLabel.Text = "Form Code"
        '
        'CodeKryptonTextBox
        '
        Me.CodeKryptonTextBox.AllowDrag = False
        Me.CodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeKryptonTextBox.Location = New System.Drawing.Point(28, 19)
        Me.CodeKryptonTextBox.MaxLength = 15
        Me.CodeKryptonTextBox.Name = "CodeKryptonTextBox"
        Me.CodeKryptonTextBox.Size = New System.Drawing.Size(138, 22)
        Me.CodeKryptonTextBox.TabIndex = 1
        '
        'WHDBindingSource
        '
        Me.WHDBindingSource.DataSource = GetType(velvatix.BO.WF.WHD)
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(263, 65)
        Me.DescriptnKryptonTextBox.MaxLength = 50
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(511, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.AllowDrag = False
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(263, 93)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(50, 22)
        Me.SuspendKryptonTextBox.TabIndex = 2
        '
        'key
        '
        Me.key.Controls.Add(Me.CodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(235, 9)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(185, 53)
        Me.key.TabIndex = 0
        '
        'DagTextBox
        '
        Me.DagTextBox.AllowDrag = False
        Me.DagTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagTextBox.Location = New System.Drawing.Point(263, 121)
        Me.DagTextBox.MaxLength = 5
        Me.DagTextBox.Name = "DagTextBox"
        Me.DagTextBox.Size = New System.Drawing.Size(78, 22)
        Me.DagTextBox.TabIndex = 3
        '
        'LinkDag
        '
        Me.LinkDag.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.LinkDag.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LinkDag.BackColor = System.Drawing.Color.Transparent
        Me.LinkDag.DescriptionLabel = Me.KryptonLabel1
        Me.LinkDag.DescriptionTextBox = Nothing
        Me.LinkDag.Filters = Nothing
        Me.LinkDag.LinkLabel = Nothing
        Me.LinkDag.LinkSourceCode = "DA"
        Me.LinkDag.LinkTextBox = Me.DagTextBox
        Me.LinkDag.Location = New System.Drawing.Point(346, 121)
        Me.LinkDag.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.LinkDag.MaximumSize = New System.Drawing.Size(22, 22)
        Me.LinkDag.MinimumSize = New System.Drawing.Size(20, 20)
        Me.LinkDag.Name = "LinkDag"
        Me.LinkDag.Prompt = ""
        Me.LinkDag.Size = New System.Drawing.Size(22, 22)
        Me.LinkDag.TabIndex = 14
        Me.LinkDag.TabStop = False
        '
        'PbfCodeTextBox
        '
        Me.PbfCodeTextBox.AllowDrag = False
        Me.PbfCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "PbfCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PbfCodeTextBox.Location = New System.Drawing.Point(263, 150)
        Me.PbfCodeTextBox.MaxLength = 15
        Me.PbfCodeTextBox.Name = "PbfCodeTextBox"
        Me.PbfCodeTextBox.Size = New System.Drawing.Size(138, 22)
        Me.PbfCodeTextBox.TabIndex = 4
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
        Me.QueryLink1.LinkSourceCode = "PBF"
        Me.QueryLink1.LinkTextBox = Me.PbfCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(408, 150)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink1.TabIndex = 14
        Me.QueryLink1.TabStop = False
        '
        'EntryLocationTextBox1
        '
        Me.EntryLocationTextBox1.AllowDrag = False
        Me.EntryLocationTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "EntryLocation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EntryLocationTextBox1.Location = New System.Drawing.Point(263, 178)
        Me.EntryLocationTextBox1.MaxLength = 15
        Me.EntryLocationTextBox1.Name = "EntryLocationTextBox1"
        Me.EntryLocationTextBox1.Size = New System.Drawing.Size(138, 22)
        Me.EntryLocationTextBox1.TabIndex = 5
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.Label1
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.Filters = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "WLO"
        Me.QueryLink2.LinkTextBox = Me.EntryLocationTextBox1
        Me.QueryLink2.Location = New System.Drawing.Point(408, 178)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink2.TabIndex = 14
        Me.QueryLink2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(437, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "..."
        '
        'EntryLocationLabel2
        '
        Me.EntryLocationLabel2.Location = New System.Drawing.Point(30, 181)
        Me.EntryLocationLabel2.Name = "EntryLocationLabel2"
        Me.EntryLocationLabel2.Size = New System.Drawing.Size(119, 19)
        Me.EntryLocationLabel2.TabIndex = 2
        Me.EntryLocationLabel2.Text = "Entry location"
        '
        'CompleteAction5TextBox
        '
        Me.CompleteAction5TextBox.AllowDrag = False
        Me.CompleteAction5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CompleteAction5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompleteAction5TextBox.Location = New System.Drawing.Point(440, 362)
        Me.CompleteAction5TextBox.Name = "CompleteAction5TextBox"
        Me.CompleteAction5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CompleteAction5TextBox.TabIndex = 19
        '
        'CompleteAction4TextBox
        '
        Me.CompleteAction4TextBox.AllowDrag = False
        Me.CompleteAction4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CompleteAction4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompleteAction4TextBox.Location = New System.Drawing.Point(440, 336)
        Me.CompleteAction4TextBox.Name = "CompleteAction4TextBox"
        Me.CompleteAction4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CompleteAction4TextBox.TabIndex = 18
        '
        'CompleteAction3TextBox
        '
        Me.CompleteAction3TextBox.AllowDrag = False
        Me.CompleteAction3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CompleteAction3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompleteAction3TextBox.Location = New System.Drawing.Point(440, 309)
        Me.CompleteAction3TextBox.Name = "CompleteAction3TextBox"
        Me.CompleteAction3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CompleteAction3TextBox.TabIndex = 17
        '
        'CompleteAction2TextBox
        '
        Me.CompleteAction2TextBox.AllowDrag = False
        Me.CompleteAction2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CompleteAction2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompleteAction2TextBox.Location = New System.Drawing.Point(440, 282)
        Me.CompleteAction2TextBox.Name = "CompleteAction2TextBox"
        Me.CompleteAction2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CompleteAction2TextBox.TabIndex = 16
        '
        'CompleteAction1TextBox
        '
        Me.CompleteAction1TextBox.AllowDrag = False
        Me.CompleteAction1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CompleteAction1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CompleteAction1TextBox.Location = New System.Drawing.Point(440, 255)
        Me.CompleteAction1TextBox.Name = "CompleteAction1TextBox"
        Me.CompleteAction1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CompleteAction1TextBox.TabIndex = 15
        '
        'CompleteLink1
        '
        Me.CompleteLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.CompleteLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CompleteLink1.BackColor = System.Drawing.Color.Transparent
        Me.CompleteLink1.DescriptionTextBox = Nothing
        Me.CompleteLink1.Filters = Nothing
        Me.CompleteLink1.LinkLabel = Nothing
        Me.CompleteLink1.LinkSourceCode = "00"
        Me.CompleteLink1.LinkTextBox = Me.CompleteAction1TextBox
        Me.CompleteLink1.Location = New System.Drawing.Point(545, 255)
        Me.CompleteLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CompleteLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.CompleteLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompleteLink1.Name = "CompleteLink1"
        Me.CompleteLink1.Prompt = ""
        Me.CompleteLink1.Size = New System.Drawing.Size(22, 22)
        Me.CompleteLink1.TabIndex = 168
        '
        'CompleteLink2
        '
        Me.CompleteLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.CompleteLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CompleteLink2.BackColor = System.Drawing.Color.Transparent
        Me.CompleteLink2.DescriptionTextBox = Nothing
        Me.CompleteLink2.Filters = Nothing
        Me.CompleteLink2.LinkLabel = Nothing
        Me.CompleteLink2.LinkSourceCode = "00"
        Me.CompleteLink2.LinkTextBox = Me.CompleteAction2TextBox
        Me.CompleteLink2.Location = New System.Drawing.Point(545, 283)
        Me.CompleteLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CompleteLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.CompleteLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompleteLink2.Name = "CompleteLink2"
        Me.CompleteLink2.Prompt = ""
        Me.CompleteLink2.Size = New System.Drawing.Size(22, 22)
        Me.CompleteLink2.TabIndex = 168
        '
        'CompleteLink3
        '
        Me.CompleteLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.CompleteLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CompleteLink3.BackColor = System.Drawing.Color.Transparent
        Me.CompleteLink3.DescriptionTextBox = Nothing
        Me.CompleteLink3.Filters = Nothing
        Me.CompleteLink3.LinkLabel = Nothing
        Me.CompleteLink3.LinkSourceCode = "00"
        Me.CompleteLink3.LinkTextBox = Me.CompleteAction3TextBox
        Me.CompleteLink3.Location = New System.Drawing.Point(545, 309)
        Me.CompleteLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CompleteLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.CompleteLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompleteLink3.Name = "CompleteLink3"
        Me.CompleteLink3.Prompt = ""
        Me.CompleteLink3.Size = New System.Drawing.Size(22, 22)
        Me.CompleteLink3.TabIndex = 168
        '
        'CompleteLink4
        '
        Me.CompleteLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.CompleteLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CompleteLink4.BackColor = System.Drawing.Color.Transparent
        Me.CompleteLink4.DescriptionTextBox = Nothing
        Me.CompleteLink4.Filters = Nothing
        Me.CompleteLink4.LinkLabel = Nothing
        Me.CompleteLink4.LinkSourceCode = "00"
        Me.CompleteLink4.LinkTextBox = Me.CompleteAction4TextBox
        Me.CompleteLink4.Location = New System.Drawing.Point(545, 336)
        Me.CompleteLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CompleteLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.CompleteLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompleteLink4.Name = "CompleteLink4"
        Me.CompleteLink4.Prompt = ""
        Me.CompleteLink4.Size = New System.Drawing.Size(22, 22)
        Me.CompleteLink4.TabIndex = 168
        '
        'CompleteLink5
        '
        Me.CompleteLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.CompleteLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CompleteLink5.BackColor = System.Drawing.Color.Transparent
        Me.CompleteLink5.DescriptionTextBox = Nothing
        Me.CompleteLink5.Filters = Nothing
        Me.CompleteLink5.LinkLabel = Nothing
        Me.CompleteLink5.LinkSourceCode = "00"
        Me.CompleteLink5.LinkTextBox = Me.CompleteAction5TextBox
        Me.CompleteLink5.Location = New System.Drawing.Point(545, 362)
        Me.CompleteLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CompleteLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.CompleteLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompleteLink5.Name = "CompleteLink5"
        Me.CompleteLink5.Prompt = ""
        Me.CompleteLink5.Size = New System.Drawing.Size(22, 22)
        Me.CompleteLink5.TabIndex = 168
        '
        'SubmitLink5
        '
        Me.SubmitLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.SubmitLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SubmitLink5.BackColor = System.Drawing.Color.Transparent
        Me.SubmitLink5.DescriptionTextBox = Nothing
        Me.SubmitLink5.Filters = Nothing
        Me.SubmitLink5.LinkLabel = Nothing
        Me.SubmitLink5.LinkSourceCode = "00"
        Me.SubmitLink5.LinkTextBox = Me.SubmitAction5TextBox
        Me.SubmitLink5.Location = New System.Drawing.Point(368, 362)
        Me.SubmitLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SubmitLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.SubmitLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SubmitLink5.Name = "SubmitLink5"
        Me.SubmitLink5.Prompt = ""
        Me.SubmitLink5.Size = New System.Drawing.Size(22, 22)
        Me.SubmitLink5.TabIndex = 168
        '
        'SubmitAction5TextBox
        '
        Me.SubmitAction5TextBox.AllowDrag = False
        Me.SubmitAction5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "SubmitAction5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitAction5TextBox.Location = New System.Drawing.Point(263, 362)
        Me.SubmitAction5TextBox.Name = "SubmitAction5TextBox"
        Me.SubmitAction5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitAction5TextBox.TabIndex = 14
        '
        'SubmitLink4
        '
        Me.SubmitLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.SubmitLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SubmitLink4.BackColor = System.Drawing.Color.Transparent
        Me.SubmitLink4.DescriptionTextBox = Nothing
        Me.SubmitLink4.Filters = Nothing
        Me.SubmitLink4.LinkLabel = Nothing
        Me.SubmitLink4.LinkSourceCode = "00"
        Me.SubmitLink4.LinkTextBox = Me.SubmitAction4TextBox
        Me.SubmitLink4.Location = New System.Drawing.Point(368, 336)
        Me.SubmitLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SubmitLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.SubmitLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SubmitLink4.Name = "SubmitLink4"
        Me.SubmitLink4.Prompt = ""
        Me.SubmitLink4.Size = New System.Drawing.Size(22, 22)
        Me.SubmitLink4.TabIndex = 168
        '
        'SubmitAction4TextBox
        '
        Me.SubmitAction4TextBox.AllowDrag = False
        Me.SubmitAction4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "SubmitAction4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitAction4TextBox.Location = New System.Drawing.Point(263, 336)
        Me.SubmitAction4TextBox.Name = "SubmitAction4TextBox"
        Me.SubmitAction4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitAction4TextBox.TabIndex = 13
        '
        'SubmitLink3
        '
        Me.SubmitLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.SubmitLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SubmitLink3.BackColor = System.Drawing.Color.Transparent
        Me.SubmitLink3.DescriptionTextBox = Nothing
        Me.SubmitLink3.Filters = Nothing
        Me.SubmitLink3.LinkLabel = Nothing
        Me.SubmitLink3.LinkSourceCode = "00"
        Me.SubmitLink3.LinkTextBox = Me.SubmitAction3TextBox
        Me.SubmitLink3.Location = New System.Drawing.Point(368, 309)
        Me.SubmitLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SubmitLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.SubmitLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SubmitLink3.Name = "SubmitLink3"
        Me.SubmitLink3.Prompt = ""
        Me.SubmitLink3.Size = New System.Drawing.Size(22, 22)
        Me.SubmitLink3.TabIndex = 168
        '
        'SubmitAction3TextBox
        '
        Me.SubmitAction3TextBox.AllowDrag = False
        Me.SubmitAction3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "SubmitAction3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitAction3TextBox.Location = New System.Drawing.Point(263, 309)
        Me.SubmitAction3TextBox.Name = "SubmitAction3TextBox"
        Me.SubmitAction3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitAction3TextBox.TabIndex = 12
        '
        'SubmitLink2
        '
        Me.SubmitLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.SubmitLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SubmitLink2.BackColor = System.Drawing.Color.Transparent
        Me.SubmitLink2.DescriptionTextBox = Nothing
        Me.SubmitLink2.Filters = Nothing
        Me.SubmitLink2.LinkLabel = Nothing
        Me.SubmitLink2.LinkSourceCode = "00"
        Me.SubmitLink2.LinkTextBox = Me.SubmitAction2TextBox
        Me.SubmitLink2.Location = New System.Drawing.Point(368, 280)
        Me.SubmitLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SubmitLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.SubmitLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SubmitLink2.Name = "SubmitLink2"
        Me.SubmitLink2.Prompt = ""
        Me.SubmitLink2.Size = New System.Drawing.Size(22, 22)
        Me.SubmitLink2.TabIndex = 168
        '
        'SubmitAction2TextBox
        '
        Me.SubmitAction2TextBox.AllowDrag = False
        Me.SubmitAction2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "SubmitAction2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitAction2TextBox.Location = New System.Drawing.Point(263, 282)
        Me.SubmitAction2TextBox.Name = "SubmitAction2TextBox"
        Me.SubmitAction2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitAction2TextBox.TabIndex = 11
        '
        'SubmitLink1
        '
        Me.SubmitLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.SubmitLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SubmitLink1.BackColor = System.Drawing.Color.Transparent
        Me.SubmitLink1.DescriptionTextBox = Nothing
        Me.SubmitLink1.Filters = Nothing
        Me.SubmitLink1.LinkLabel = Nothing
        Me.SubmitLink1.LinkSourceCode = "00"
        Me.SubmitLink1.LinkTextBox = Me.SubmitAction1TextBox
        Me.SubmitLink1.Location = New System.Drawing.Point(368, 255)
        Me.SubmitLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.SubmitLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.SubmitLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SubmitLink1.Name = "SubmitLink1"
        Me.SubmitLink1.Prompt = ""
        Me.SubmitLink1.Size = New System.Drawing.Size(22, 22)
        Me.SubmitLink1.TabIndex = 168
        '
        'SubmitAction1TextBox
        '
        Me.SubmitAction1TextBox.AllowDrag = False
        Me.SubmitAction1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "SubmitAction1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitAction1TextBox.Location = New System.Drawing.Point(263, 255)
        Me.SubmitAction1TextBox.Name = "SubmitAction1TextBox"
        Me.SubmitAction1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitAction1TextBox.TabIndex = 10
        '
        'Action1Label
        '
        Me.Action1Label.Location = New System.Drawing.Point(40, 255)
        Me.Action1Label.Name = "Action1Label"
        Me.Action1Label.Size = New System.Drawing.Size(109, 19)
        Me.Action1Label.TabIndex = 171
        Me.Action1Label.Text = "Action1:"
        '
        'Action2Label
        '
        Me.Action2Label.Location = New System.Drawing.Point(40, 283)
        Me.Action2Label.Name = "Action2Label"
        Me.Action2Label.Size = New System.Drawing.Size(109, 19)
        Me.Action2Label.TabIndex = 173
        Me.Action2Label.Text = "Action2:"
        '
        'Action3Label
        '
        Me.Action3Label.Location = New System.Drawing.Point(40, 311)
        Me.Action3Label.Name = "Action3Label"
        Me.Action3Label.Size = New System.Drawing.Size(109, 19)
        Me.Action3Label.TabIndex = 174
        Me.Action3Label.Text = " Action3:"
        '
        'Action4Label
        '
        Me.Action4Label.Location = New System.Drawing.Point(40, 339)
        Me.Action4Label.Name = "Action4Label"
        Me.Action4Label.Size = New System.Drawing.Size(109, 19)
        Me.Action4Label.TabIndex = 175
        Me.Action4Label.Text = "Action4:"
        '
        'Action5Label
        '
        Me.Action5Label.Location = New System.Drawing.Point(40, 366)
        Me.Action5Label.Name = "Action5Label"
        Me.Action5Label.Size = New System.Drawing.Size(109, 19)
        Me.Action5Label.TabIndex = 176
        Me.Action5Label.Text = " Action5:"
        '
        'SubmitLabel
        '
        Me.SubmitLabel.Location = New System.Drawing.Point(260, 222)
        Me.SubmitLabel.Name = "SubmitLabel"
        Me.SubmitLabel.Size = New System.Drawing.Size(109, 19)
        Me.SubmitLabel.TabIndex = 171
        Me.SubmitLabel.Text = "Submit"
        '
        'CompleteLabel3
        '
        Me.CompleteLabel3.Location = New System.Drawing.Point(437, 222)
        Me.CompleteLabel3.Name = "CompleteLabel3"
        Me.CompleteLabel3.Size = New System.Drawing.Size(109, 19)
        Me.CompleteLabel3.TabIndex = 171
        Me.CompleteLabel3.Text = "Complete"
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
        Me.QueryLink3.LinkTextBox = Me.CancelAction5TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(727, 362)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink3.TabIndex = 168
        '
        'CancelAction5TextBox
        '
        Me.CancelAction5TextBox.AllowDrag = False
        Me.CancelAction5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CancelAction5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CancelAction5TextBox.Location = New System.Drawing.Point(620, 362)
        Me.CancelAction5TextBox.Name = "CancelAction5TextBox"
        Me.CancelAction5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CancelAction5TextBox.TabIndex = 24
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.Filters = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.CancelAction4TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(727, 336)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink4.TabIndex = 168
        '
        'CancelAction4TextBox
        '
        Me.CancelAction4TextBox.AllowDrag = False
        Me.CancelAction4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CancelAction4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CancelAction4TextBox.Location = New System.Drawing.Point(620, 336)
        Me.CancelAction4TextBox.Name = "CancelAction4TextBox"
        Me.CancelAction4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CancelAction4TextBox.TabIndex = 23
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.Filters = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.CancelAction3TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(727, 308)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink5.TabIndex = 168
        '
        'CancelAction3TextBox
        '
        Me.CancelAction3TextBox.AllowDrag = False
        Me.CancelAction3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CancelAction3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CancelAction3TextBox.Location = New System.Drawing.Point(620, 309)
        Me.CancelAction3TextBox.Name = "CancelAction3TextBox"
        Me.CancelAction3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CancelAction3TextBox.TabIndex = 22
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.Filters = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.CancelAction2TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(727, 280)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink6.TabIndex = 168
        '
        'CancelAction2TextBox
        '
        Me.CancelAction2TextBox.AllowDrag = False
        Me.CancelAction2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CancelAction2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CancelAction2TextBox.Location = New System.Drawing.Point(620, 282)
        Me.CancelAction2TextBox.Name = "CancelAction2TextBox"
        Me.CancelAction2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CancelAction2TextBox.TabIndex = 21
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.Filters = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.CancelAction1TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(727, 255)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink7.TabIndex = 168
        '
        'CancelAction1TextBox
        '
        Me.CancelAction1TextBox.AllowDrag = False
        Me.CancelAction1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WHDBindingSource, "CancelAction1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CancelAction1TextBox.Location = New System.Drawing.Point(620, 255)
        Me.CancelAction1TextBox.Name = "CancelAction1TextBox"
        Me.CancelAction1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.CancelAction1TextBox.TabIndex = 20
        '
        'CancelLabel2
        '
        Me.CancelLabel2.Location = New System.Drawing.Point(617, 222)
        Me.CancelLabel2.Name = "CancelLabel2"
        Me.CancelLabel2.Size = New System.Drawing.Size(109, 19)
        Me.CancelLabel2.TabIndex = 171
        Me.CancelLabel2.Text = "Cancel"
        '
        'WHDUI
        '
        Me.Size = New System.Drawing.Size(843, 690)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WHDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WHDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents SuspendKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DagTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LinkDag As velvatix.UI.QueryLink
    Friend WithEvents PbfCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PbfCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents EntryLocationLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents EntryLocationTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DagLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Action5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitAction5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Action4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitAction4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Action3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitAction3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Action2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitAction2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Action1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitAction1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubmitLink1 As velvatix.UI.QueryLink
    Friend WithEvents SubmitLink2 As velvatix.UI.QueryLink
    Friend WithEvents SubmitLink3 As velvatix.UI.QueryLink
    Friend WithEvents SubmitLink4 As velvatix.UI.QueryLink
    Friend WithEvents SubmitLink5 As velvatix.UI.QueryLink
    Friend WithEvents CompleteLink5 As velvatix.UI.QueryLink
    Friend WithEvents CompleteAction5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompleteLink4 As velvatix.UI.QueryLink
    Friend WithEvents CompleteAction4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompleteLink3 As velvatix.UI.QueryLink
    Friend WithEvents CompleteAction3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompleteLink2 As velvatix.UI.QueryLink
    Friend WithEvents CompleteAction2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompleteLink1 As velvatix.UI.QueryLink
    Friend WithEvents CompleteAction1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompleteLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubmitLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CancelAction5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CancelAction4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CancelAction3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CancelAction2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CancelAction1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents CancelLabel2 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
