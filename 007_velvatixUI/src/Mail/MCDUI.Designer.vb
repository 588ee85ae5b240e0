Namespace Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MCDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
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
        Me.CodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QdIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TargetTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DataAccessGroupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.SourceListLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.P1Label = New Gizmox.WebGUI.Forms.Label()
        Me.P2Label = New Gizmox.WebGUI.Forms.Label()
        Me.P3Label = New Gizmox.WebGUI.Forms.Label()
        Me.P4Label = New Gizmox.WebGUI.Forms.Label()
        Me.P5Label = New Gizmox.WebGUI.Forms.Label()
        Me.P6Label = New Gizmox.WebGUI.Forms.Label()
        Me.P7Label = New Gizmox.WebGUI.Forms.Label()
        Me.P8Label = New Gizmox.WebGUI.Forms.Label()
        Me.P9Label = New Gizmox.WebGUI.Forms.Label()
        Me.P10Label = New Gizmox.WebGUI.Forms.Label()
        Me.ColumnsRoleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AttachmentTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OutputFolderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NoApprovalLabel = New Gizmox.WebGUI.Forms.Label()
        Me.P11Label = New Gizmox.WebGUI.Forms.Label()
        Me.P12Label = New Gizmox.WebGUI.Forms.Label()
        Me.P13Label = New Gizmox.WebGUI.Forms.Label()
        Me.P14Label = New Gizmox.WebGUI.Forms.Label()
        Me.P15Label = New Gizmox.WebGUI.Forms.Label()
        Me.P16Label = New Gizmox.WebGUI.Forms.Label()
        Me.P17Label = New Gizmox.WebGUI.Forms.Label()
        Me.P18Label = New Gizmox.WebGUI.Forms.Label()
        Me.P19Label = New Gizmox.WebGUI.Forms.Label()
        Me.P20Label = New Gizmox.WebGUI.Forms.Label()
        Me.KeyColsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MCDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QdIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TargetKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataAccessGroupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KeyColsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.AttachmentTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.OutputFolderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.NoApprovalKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.P11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.P20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.QueryLink18 = New velvatix.UI.QueryLink()
        Me.QueryLink19 = New velvatix.UI.QueryLink()
        Me.QueryLink20 = New velvatix.UI.QueryLink()
        Me.QueryLink21 = New velvatix.UI.QueryLink()
        Me.QueryLink22 = New velvatix.UI.QueryLink()
        Me.QueryLink23 = New velvatix.UI.QueryLink()
        Me.QueryLink24 = New velvatix.UI.QueryLink()
        Me.QueryLink25 = New velvatix.UI.QueryLink()
        Me.SuspendTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendLabel = New Gizmox.WebGUI.Forms.Label()
        Me.btnDesign = New Gizmox.WebGUI.Forms.Button()
        Me.DataRangeTextBox2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataRangeLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.MCDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.AttachmentTypeKryptonTextBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.DataRangeLabel1)
        Me.WP.Controls.Add(Me.DataRangeTextBox2)
        Me.WP.Controls.Add(Me.btnDesign)
        Me.WP.Controls.Add(Me.SuspendLabel)
        Me.WP.Controls.Add(Me.SuspendTextBox)
        Me.WP.Controls.Add(Me.P20Label)
        Me.WP.Controls.Add(Me.P20KryptonTextBox)
        Me.WP.Controls.Add(Me.P19Label)
        Me.WP.Controls.Add(Me.P19KryptonTextBox)
        Me.WP.Controls.Add(Me.P18Label)
        Me.WP.Controls.Add(Me.P18KryptonTextBox)
        Me.WP.Controls.Add(Me.P17Label)
        Me.WP.Controls.Add(Me.P17KryptonTextBox)
        Me.WP.Controls.Add(Me.P16Label)
        Me.WP.Controls.Add(Me.P16KryptonTextBox)
        Me.WP.Controls.Add(Me.P15Label)
        Me.WP.Controls.Add(Me.P15KryptonTextBox)
        Me.WP.Controls.Add(Me.P14Label)
        Me.WP.Controls.Add(Me.P14KryptonTextBox)
        Me.WP.Controls.Add(Me.P13Label)
        Me.WP.Controls.Add(Me.P13KryptonTextBox)
        Me.WP.Controls.Add(Me.P12Label)
        Me.WP.Controls.Add(Me.P12KryptonTextBox)
        Me.WP.Controls.Add(Me.P11Label)
        Me.WP.Controls.Add(Me.P11KryptonTextBox)
        Me.WP.Controls.Add(Me.NoApprovalKryptonCheckBox)
        Me.WP.Controls.Add(Me.OutputFolderLabel)
        Me.WP.Controls.Add(Me.OutputFolderKryptonTextBox)
        Me.WP.Controls.Add(Me.AttachmentTypeLabel)
        Me.WP.Controls.Add(Me.AttachmentTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.P10Label)
        Me.WP.Controls.Add(Me.P10KryptonTextBox)
        Me.WP.Controls.Add(Me.P9Label)
        Me.WP.Controls.Add(Me.P9KryptonTextBox)
        Me.WP.Controls.Add(Me.P8Label)
        Me.WP.Controls.Add(Me.P8KryptonTextBox)
        Me.WP.Controls.Add(Me.P7Label)
        Me.WP.Controls.Add(Me.P7KryptonTextBox)
        Me.WP.Controls.Add(Me.P6Label)
        Me.WP.Controls.Add(Me.P6KryptonTextBox)
        Me.WP.Controls.Add(Me.P5Label)
        Me.WP.Controls.Add(Me.P5KryptonTextBox)
        Me.WP.Controls.Add(Me.P4Label)
        Me.WP.Controls.Add(Me.P4KryptonTextBox)
        Me.WP.Controls.Add(Me.P3Label)
        Me.WP.Controls.Add(Me.P3KryptonTextBox)
        Me.WP.Controls.Add(Me.P2Label)
        Me.WP.Controls.Add(Me.P2KryptonTextBox)
        Me.WP.Controls.Add(Me.P1Label)
        Me.WP.Controls.Add(Me.P1KryptonTextBox)
        Me.WP.Controls.Add(Me.EmailLabel)
        Me.WP.Controls.Add(Me.EmailKryptonTextBox)
        Me.WP.Controls.Add(Me.KeyColsLabel)
        Me.WP.Controls.Add(Me.KeyColsKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink25)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.QueryLink24)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.QueryLink23)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink22)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink21)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink20)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink19)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink18)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink17)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink16)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink15)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.DataAccessGroupKryptonTextBox)
        Me.WP.Controls.Add(Me.TargetKryptonTextBox)
        Me.WP.Controls.Add(Me.TemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QdIdTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.ColumnsRoleLabel)
        Me.WP.Controls.Add(Me.SourceListLabel)
        Me.WP.Controls.Add(Me.NoApprovalLabel)
        Me.WP.Controls.Add(Me.DataAccessGroupLabel)
        Me.WP.Controls.Add(Me.TargetTypeLabel)
        Me.WP.Controls.Add(Me.TemplateLabel)
        Me.WP.Controls.Add(Me.QdIdLabel)
        Me.WP.Controls.Add(Me.CodeLabel)
        Me.WP.Size = New System.Drawing.Size(943, 584)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(945, 661)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CodeLabel
        '
        Me.CodeLabel.Location = New System.Drawing.Point(33, 17)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 19)
        Me.CodeLabel.TabIndex = 0
        Me.CodeLabel.Text = "Code:"
        '
        'QdIdLabel
        '
        Me.QdIdLabel.Location = New System.Drawing.Point(29, 148)
        Me.QdIdLabel.Name = "QdIdLabel"
        Me.QdIdLabel.Size = New System.Drawing.Size(41, 19)
        Me.QdIdLabel.TabIndex = 3
        Me.QdIdLabel.Text = "Qd Id:"
        '
        'TemplateLabel
        '
        Me.TemplateLabel.Location = New System.Drawing.Point(29, 185)
        Me.TemplateLabel.Name = "TemplateLabel"
        Me.TemplateLabel.Size = New System.Drawing.Size(59, 19)
        Me.TemplateLabel.TabIndex = 5
        Me.TemplateLabel.Text = "Template:"
        '
        'TargetTypeLabel
        '
        Me.TargetTypeLabel.Location = New System.Drawing.Point(465, 53)
        Me.TargetTypeLabel.Name = "TargetTypeLabel"
        Me.TargetTypeLabel.Size = New System.Drawing.Size(153, 19)
        Me.TargetTypeLabel.TabIndex = 7
        Me.TargetTypeLabel.Text = "Target:"
        '
        'DataAccessGroupLabel
        '
        Me.DataAccessGroupLabel.Location = New System.Drawing.Point(33, 54)
        Me.DataAccessGroupLabel.Name = "DataAccessGroupLabel"
        Me.DataAccessGroupLabel.Size = New System.Drawing.Size(107, 19)
        Me.DataAccessGroupLabel.TabIndex = 9
        Me.DataAccessGroupLabel.Text = "Data Access Group:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(421, 145)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.Text = "..."
        '
        'SourceListLabel
        '
        Me.SourceListLabel.CustomStyle = "stTitle"
        Me.SourceListLabel.Location = New System.Drawing.Point(24, 117)
        Me.SourceListLabel.Name = "SourceListLabel"
        Me.SourceListLabel.Size = New System.Drawing.Size(101, 27)
        Me.SourceListLabel.TabIndex = 9
        Me.SourceListLabel.Text = "Source List"
        '
        'EmailLabel
        '
        Me.EmailLabel.Location = New System.Drawing.Point(33, 278)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(39, 19)
        Me.EmailLabel.TabIndex = 35
        Me.EmailLabel.Text = "Email:"
        '
        'P1Label
        '
        Me.P1Label.Location = New System.Drawing.Point(33, 306)
        Me.P1Label.Name = "P1Label"
        Me.P1Label.Size = New System.Drawing.Size(25, 19)
        Me.P1Label.TabIndex = 36
        Me.P1Label.Text = "P1:"
        '
        'P2Label
        '
        Me.P2Label.Location = New System.Drawing.Point(33, 334)
        Me.P2Label.Name = "P2Label"
        Me.P2Label.Size = New System.Drawing.Size(25, 19)
        Me.P2Label.TabIndex = 37
        Me.P2Label.Text = "P2:"
        '
        'P3Label
        '
        Me.P3Label.Location = New System.Drawing.Point(33, 362)
        Me.P3Label.Name = "P3Label"
        Me.P3Label.Size = New System.Drawing.Size(25, 19)
        Me.P3Label.TabIndex = 38
        Me.P3Label.Text = "P3:"
        '
        'P4Label
        '
        Me.P4Label.Location = New System.Drawing.Point(33, 390)
        Me.P4Label.Name = "P4Label"
        Me.P4Label.Size = New System.Drawing.Size(25, 19)
        Me.P4Label.TabIndex = 39
        Me.P4Label.Text = "P4:"
        '
        'P5Label
        '
        Me.P5Label.Location = New System.Drawing.Point(33, 418)
        Me.P5Label.Name = "P5Label"
        Me.P5Label.Size = New System.Drawing.Size(25, 19)
        Me.P5Label.TabIndex = 40
        Me.P5Label.Text = "P5:"
        '
        'P6Label
        '
        Me.P6Label.Location = New System.Drawing.Point(33, 446)
        Me.P6Label.Name = "P6Label"
        Me.P6Label.Size = New System.Drawing.Size(25, 19)
        Me.P6Label.TabIndex = 41
        Me.P6Label.Text = "P6:"
        '
        'P7Label
        '
        Me.P7Label.Location = New System.Drawing.Point(33, 474)
        Me.P7Label.Name = "P7Label"
        Me.P7Label.Size = New System.Drawing.Size(25, 19)
        Me.P7Label.TabIndex = 42
        Me.P7Label.Text = "P7:"
        '
        'P8Label
        '
        Me.P8Label.Location = New System.Drawing.Point(33, 502)
        Me.P8Label.Name = "P8Label"
        Me.P8Label.Size = New System.Drawing.Size(25, 19)
        Me.P8Label.TabIndex = 43
        Me.P8Label.Text = "P8:"
        '
        'P9Label
        '
        Me.P9Label.Location = New System.Drawing.Point(33, 530)
        Me.P9Label.Name = "P9Label"
        Me.P9Label.Size = New System.Drawing.Size(25, 19)
        Me.P9Label.TabIndex = 44
        Me.P9Label.Text = "P9:"
        '
        'P10Label
        '
        Me.P10Label.Location = New System.Drawing.Point(33, 558)
        Me.P10Label.Name = "P10Label"
        Me.P10Label.Size = New System.Drawing.Size(31, 19)
        Me.P10Label.TabIndex = 45
        Me.P10Label.Text = "P10:"
        '
        'ColumnsRoleLabel
        '
        Me.ColumnsRoleLabel.CustomStyle = "stTitle"
        Me.ColumnsRoleLabel.Location = New System.Drawing.Point(24, 249)
        Me.ColumnsRoleLabel.Name = "ColumnsRoleLabel"
        Me.ColumnsRoleLabel.Size = New System.Drawing.Size(125, 27)
        Me.ColumnsRoleLabel.TabIndex = 9
        Me.ColumnsRoleLabel.Text = "Columns Role"
        '
        'AttachmentTypeLabel
        '
        Me.AttachmentTypeLabel.Location = New System.Drawing.Point(465, 82)
        Me.AttachmentTypeLabel.Name = "AttachmentTypeLabel"
        Me.AttachmentTypeLabel.Size = New System.Drawing.Size(140, 19)
        Me.AttachmentTypeLabel.TabIndex = 54
        Me.AttachmentTypeLabel.Text = "Attachment Type:"
        '
        'OutputFolderLabel
        '
        Me.OutputFolderLabel.Location = New System.Drawing.Point(29, 216)
        Me.OutputFolderLabel.Name = "OutputFolderLabel"
        Me.OutputFolderLabel.Size = New System.Drawing.Size(83, 19)
        Me.OutputFolderLabel.TabIndex = 56
        Me.OutputFolderLabel.Text = "Output Folder:"
        '
        'NoApprovalLabel
        '
        Me.NoApprovalLabel.Location = New System.Drawing.Point(33, 82)
        Me.NoApprovalLabel.Name = "NoApprovalLabel"
        Me.NoApprovalLabel.Size = New System.Drawing.Size(70, 19)
        Me.NoApprovalLabel.TabIndex = 9
        Me.NoApprovalLabel.Text = "NoApproval"
        '
        'P11Label
        '
        Me.P11Label.Location = New System.Drawing.Point(558, 306)
        Me.P11Label.Name = "P11Label"
        Me.P11Label.Size = New System.Drawing.Size(31, 19)
        Me.P11Label.TabIndex = 62
        Me.P11Label.Text = "P11:"
        '
        'P12Label
        '
        Me.P12Label.Location = New System.Drawing.Point(558, 334)
        Me.P12Label.Name = "P12Label"
        Me.P12Label.Size = New System.Drawing.Size(31, 19)
        Me.P12Label.TabIndex = 64
        Me.P12Label.Text = "P12:"
        '
        'P13Label
        '
        Me.P13Label.Location = New System.Drawing.Point(558, 362)
        Me.P13Label.Name = "P13Label"
        Me.P13Label.Size = New System.Drawing.Size(31, 19)
        Me.P13Label.TabIndex = 66
        Me.P13Label.Text = "P13:"
        '
        'P14Label
        '
        Me.P14Label.Location = New System.Drawing.Point(558, 390)
        Me.P14Label.Name = "P14Label"
        Me.P14Label.Size = New System.Drawing.Size(31, 19)
        Me.P14Label.TabIndex = 68
        Me.P14Label.Text = "P14:"
        '
        'P15Label
        '
        Me.P15Label.Location = New System.Drawing.Point(558, 418)
        Me.P15Label.Name = "P15Label"
        Me.P15Label.Size = New System.Drawing.Size(31, 19)
        Me.P15Label.TabIndex = 70
        Me.P15Label.Text = "P15:"
        '
        'P16Label
        '
        Me.P16Label.Location = New System.Drawing.Point(558, 446)
        Me.P16Label.Name = "P16Label"
        Me.P16Label.Size = New System.Drawing.Size(31, 19)
        Me.P16Label.TabIndex = 72
        Me.P16Label.Text = "P16:"
        '
        'P17Label
        '
        Me.P17Label.Location = New System.Drawing.Point(558, 474)
        Me.P17Label.Name = "P17Label"
        Me.P17Label.Size = New System.Drawing.Size(31, 19)
        Me.P17Label.TabIndex = 74
        Me.P17Label.Text = "P17:"
        '
        'P18Label
        '
        Me.P18Label.Location = New System.Drawing.Point(558, 502)
        Me.P18Label.Name = "P18Label"
        Me.P18Label.Size = New System.Drawing.Size(31, 19)
        Me.P18Label.TabIndex = 76
        Me.P18Label.Text = "P18:"
        '
        'P19Label
        '
        Me.P19Label.Location = New System.Drawing.Point(558, 530)
        Me.P19Label.Name = "P19Label"
        Me.P19Label.Size = New System.Drawing.Size(31, 19)
        Me.P19Label.TabIndex = 78
        Me.P19Label.Text = "P19:"
        '
        'P20Label
        '
        Me.P20Label.Location = New System.Drawing.Point(558, 558)
        Me.P20Label.Name = "P20Label"
        Me.P20Label.Size = New System.Drawing.Size(31, 19)
        Me.P20Label.TabIndex = 80
        Me.P20Label.Text = "P20:"
        '
        'KeyColsLabel
        '
        Me.KeyColsLabel.Location = New System.Drawing.Point(558, 275)
        Me.KeyColsLabel.Name = "KeyColsLabel"
        Me.KeyColsLabel.Size = New System.Drawing.Size(73, 19)
        Me.KeyColsLabel.TabIndex = 34
        Me.KeyColsLabel.Text = "Key Column:"
        '
        'MCDBindingSource
        '
        Me.MCDBindingSource.DataSource = GetType(velvatix.BO.Mail.MCD)
        '
        'CodeKryptonTextBox
        '
        Me.CodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeKryptonTextBox.Location = New System.Drawing.Point(22, 10)
        Me.CodeKryptonTextBox.MaxLength = 15
        Me.CodeKryptonTextBox.Name = "CodeKryptonTextBox"
        Me.CodeKryptonTextBox.Size = New System.Drawing.Size(135, 22)
        Me.CodeKryptonTextBox.TabIndex = 0
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(408, 16)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(449, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'QdIdTextBox
        '
        Me.QdIdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "QdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QdIdTextBox.Location = New System.Drawing.Point(255, 145)
        Me.QdIdTextBox.Name = "QdIdTextBox"
        Me.QdIdTextBox.Size = New System.Drawing.Size(135, 22)
        Me.QdIdTextBox.TabIndex = 7
        '
        'TemplateKryptonTextBox
        '
        Me.TemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Template", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TemplateKryptonTextBox.Location = New System.Drawing.Point(255, 182)
        Me.TemplateKryptonTextBox.Name = "TemplateKryptonTextBox"
        Me.TemplateKryptonTextBox.Size = New System.Drawing.Size(303, 22)
        Me.TemplateKryptonTextBox.TabIndex = 9
        '
        'TargetKryptonTextBox
        '
        Me.TargetKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TargetKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Target", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TargetKryptonTextBox.Location = New System.Drawing.Point(745, 53)
        Me.TargetKryptonTextBox.MaxLength = 1
        Me.TargetKryptonTextBox.Name = "TargetKryptonTextBox"
        Me.TargetKryptonTextBox.Size = New System.Drawing.Size(50, 22)
        Me.TargetKryptonTextBox.TabIndex = 4
        '
        'DataAccessGroupKryptonTextBox
        '
        Me.DataAccessGroupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "DataAccessGroup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DataAccessGroupKryptonTextBox.Location = New System.Drawing.Point(255, 53)
        Me.DataAccessGroupKryptonTextBox.MaxLength = 5
        Me.DataAccessGroupKryptonTextBox.Name = "DataAccessGroupKryptonTextBox"
        Me.DataAccessGroupKryptonTextBox.Size = New System.Drawing.Size(75, 22)
        Me.DataAccessGroupKryptonTextBox.TabIndex = 2
        '
        'key
        '
        Me.key.Controls.Add(Me.CodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(233, 7)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(169, 42)
        Me.key.TabIndex = 0
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "QD"
        Me.QueryLink1.LinkTextBox = Me.QdIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(397, 142)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Query Code"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink1.TabIndex = 33
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DA"
        Me.QueryLink2.LinkTextBox = Me.DataAccessGroupKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(333, 53)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select DAG"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 33
        Me.QueryLink2.TabStop = False
        '
        'KeyColsKryptonTextBox
        '
        Me.KeyColsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "KeyCols", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.KeyColsKryptonTextBox.Location = New System.Drawing.Point(695, 274)
        Me.KeyColsKryptonTextBox.Name = "KeyColsKryptonTextBox"
        Me.KeyColsKryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.KeyColsKryptonTextBox.TabIndex = 22
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Email", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(255, 275)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.EmailKryptonTextBox.TabIndex = 11
        '
        'P1KryptonTextBox
        '
        Me.P1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P1KryptonTextBox.Location = New System.Drawing.Point(255, 303)
        Me.P1KryptonTextBox.Name = "P1KryptonTextBox"
        Me.P1KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P1KryptonTextBox.TabIndex = 12
        '
        'P2KryptonTextBox
        '
        Me.P2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P2KryptonTextBox.Location = New System.Drawing.Point(255, 331)
        Me.P2KryptonTextBox.Name = "P2KryptonTextBox"
        Me.P2KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P2KryptonTextBox.TabIndex = 13
        '
        'P3KryptonTextBox
        '
        Me.P3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P3KryptonTextBox.Location = New System.Drawing.Point(255, 359)
        Me.P3KryptonTextBox.Name = "P3KryptonTextBox"
        Me.P3KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P3KryptonTextBox.TabIndex = 14
        '
        'P4KryptonTextBox
        '
        Me.P4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P4KryptonTextBox.Location = New System.Drawing.Point(255, 387)
        Me.P4KryptonTextBox.Name = "P4KryptonTextBox"
        Me.P4KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P4KryptonTextBox.TabIndex = 15
        '
        'P5KryptonTextBox
        '
        Me.P5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P5KryptonTextBox.Location = New System.Drawing.Point(255, 415)
        Me.P5KryptonTextBox.Name = "P5KryptonTextBox"
        Me.P5KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P5KryptonTextBox.TabIndex = 16
        '
        'P6KryptonTextBox
        '
        Me.P6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P6KryptonTextBox.Location = New System.Drawing.Point(255, 443)
        Me.P6KryptonTextBox.Name = "P6KryptonTextBox"
        Me.P6KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P6KryptonTextBox.TabIndex = 17
        '
        'P7KryptonTextBox
        '
        Me.P7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P7KryptonTextBox.Location = New System.Drawing.Point(255, 471)
        Me.P7KryptonTextBox.Name = "P7KryptonTextBox"
        Me.P7KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P7KryptonTextBox.TabIndex = 18
        '
        'P8KryptonTextBox
        '
        Me.P8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P8KryptonTextBox.Location = New System.Drawing.Point(255, 499)
        Me.P8KryptonTextBox.Name = "P8KryptonTextBox"
        Me.P8KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P8KryptonTextBox.TabIndex = 19
        '
        'P9KryptonTextBox
        '
        Me.P9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P9KryptonTextBox.Location = New System.Drawing.Point(255, 527)
        Me.P9KryptonTextBox.Name = "P9KryptonTextBox"
        Me.P9KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P9KryptonTextBox.TabIndex = 20
        '
        'P10KryptonTextBox
        '
        Me.P10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P10KryptonTextBox.Location = New System.Drawing.Point(255, 555)
        Me.P10KryptonTextBox.Name = "P10KryptonTextBox"
        Me.P10KryptonTextBox.Size = New System.Drawing.Size(232, 22)
        Me.P10KryptonTextBox.TabIndex = 21
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "00"
        Me.QueryLink3.LinkTextBox = Me.EmailKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(495, 274)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Mapping Field"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 33
        Me.QueryLink3.TabStop = False
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "00"
        Me.QueryLink4.LinkTextBox = Me.KeyColsKryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(895, 275)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Mapping Field"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 33
        Me.QueryLink4.TabStop = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "00"
        Me.QueryLink5.LinkTextBox = Me.P1KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(495, 302)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Mapping Field"
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 33
        Me.QueryLink5.TabStop = False
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "00"
        Me.QueryLink6.LinkTextBox = Me.P2KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(495, 330)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Mapping Field"
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 33
        Me.QueryLink6.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "00"
        Me.QueryLink7.LinkTextBox = Me.P3KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(495, 358)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Mapping Field"
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 33
        Me.QueryLink7.TabStop = False
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "00"
        Me.QueryLink8.LinkTextBox = Me.P4KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(495, 386)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Mapping Field"
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 33
        Me.QueryLink8.TabStop = False
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "00"
        Me.QueryLink9.LinkTextBox = Me.P5KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(495, 414)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = "Select Mapping Field"
        Me.QueryLink9.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink9.TabIndex = 33
        Me.QueryLink9.TabStop = False
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "00"
        Me.QueryLink10.LinkTextBox = Me.P6KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(495, 442)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = "Select Mapping Field"
        Me.QueryLink10.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink10.TabIndex = 33
        Me.QueryLink10.TabStop = False
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "00"
        Me.QueryLink11.LinkTextBox = Me.P7KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(495, 470)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = "Select Mapping Field"
        Me.QueryLink11.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink11.TabIndex = 33
        Me.QueryLink11.TabStop = False
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoSize = True
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "00"
        Me.QueryLink12.LinkTextBox = Me.P8KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(495, 498)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = "Select Mapping Field"
        Me.QueryLink12.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink12.TabIndex = 33
        Me.QueryLink12.TabStop = False
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoSize = True
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "00"
        Me.QueryLink13.LinkTextBox = Me.P9KryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(495, 526)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = "Select Mapping Field"
        Me.QueryLink13.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink13.TabIndex = 33
        Me.QueryLink13.TabStop = False
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoSize = True
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "00"
        Me.QueryLink14.LinkTextBox = Me.P10KryptonTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(495, 554)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = "Select Mapping Field"
        Me.QueryLink14.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink14.TabIndex = 33
        Me.QueryLink14.TabStop = False
        '
        'AttachmentTypeKryptonTextBox
        '
        Me.AttachmentTypeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AttachmentTypeKryptonTextBox.Controls.Add(Me.TextBox1)
        Me.AttachmentTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "AttachmentType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AttachmentTypeKryptonTextBox.Location = New System.Drawing.Point(745, 82)
        Me.AttachmentTypeKryptonTextBox.MaxLength = 1
        Me.AttachmentTypeKryptonTextBox.Name = "AttachmentTypeKryptonTextBox"
        Me.AttachmentTypeKryptonTextBox.Size = New System.Drawing.Size(50, 22)
        Me.AttachmentTypeKryptonTextBox.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "AttachmentType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.TextBox1.Location = New System.Drawing.Point(745, 82)
        Me.TextBox1.MaxLength = 1
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 22)
        Me.TextBox1.TabIndex = 5
        '
        'OutputFolderKryptonTextBox
        '
        Me.OutputFolderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "OutputFolder", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OutputFolderKryptonTextBox.Location = New System.Drawing.Point(255, 211)
        Me.OutputFolderKryptonTextBox.MaxLength = 200
        Me.OutputFolderKryptonTextBox.Name = "OutputFolderKryptonTextBox"
        Me.OutputFolderKryptonTextBox.Size = New System.Drawing.Size(540, 22)
        Me.OutputFolderKryptonTextBox.TabIndex = 10
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoSize = True
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "MCT"
        Me.QueryLink15.LinkTextBox = Me.TemplateKryptonTextBox
        Me.QueryLink15.Location = New System.Drawing.Point(565, 178)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink15"
        Me.QueryLink15.Prompt = "Select Query Code"
        Me.QueryLink15.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink15.TabIndex = 33
        Me.QueryLink15.TabStop = False
        '
        'NoApprovalKryptonCheckBox
        '
        Me.NoApprovalKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.NoApprovalKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.MCDBindingSource, "NoApproval", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NoApprovalKryptonCheckBox.Location = New System.Drawing.Point(255, 81)
        Me.NoApprovalKryptonCheckBox.Name = "NoApprovalKryptonCheckBox"
        Me.NoApprovalKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.NoApprovalKryptonCheckBox.TabIndex = 3
        Me.NoApprovalKryptonCheckBox.Text = "_"
        '
        'P11KryptonTextBox
        '
        Me.P11KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P11", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P11KryptonTextBox.Location = New System.Drawing.Point(695, 303)
        Me.P11KryptonTextBox.Name = "P11KryptonTextBox"
        Me.P11KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P11KryptonTextBox.TabIndex = 23
        '
        'P12KryptonTextBox
        '
        Me.P12KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P12", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P12KryptonTextBox.Location = New System.Drawing.Point(695, 331)
        Me.P12KryptonTextBox.Name = "P12KryptonTextBox"
        Me.P12KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P12KryptonTextBox.TabIndex = 24
        '
        'P13KryptonTextBox
        '
        Me.P13KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P13", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P13KryptonTextBox.Location = New System.Drawing.Point(695, 359)
        Me.P13KryptonTextBox.Name = "P13KryptonTextBox"
        Me.P13KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P13KryptonTextBox.TabIndex = 25
        '
        'P14KryptonTextBox
        '
        Me.P14KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P14", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P14KryptonTextBox.Location = New System.Drawing.Point(695, 387)
        Me.P14KryptonTextBox.Name = "P14KryptonTextBox"
        Me.P14KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P14KryptonTextBox.TabIndex = 26
        '
        'P15KryptonTextBox
        '
        Me.P15KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P15", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P15KryptonTextBox.Location = New System.Drawing.Point(695, 415)
        Me.P15KryptonTextBox.Name = "P15KryptonTextBox"
        Me.P15KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P15KryptonTextBox.TabIndex = 27
        '
        'P16KryptonTextBox
        '
        Me.P16KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P16", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P16KryptonTextBox.Location = New System.Drawing.Point(695, 443)
        Me.P16KryptonTextBox.Name = "P16KryptonTextBox"
        Me.P16KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P16KryptonTextBox.TabIndex = 28
        '
        'P17KryptonTextBox
        '
        Me.P17KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P17", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P17KryptonTextBox.Location = New System.Drawing.Point(695, 471)
        Me.P17KryptonTextBox.Name = "P17KryptonTextBox"
        Me.P17KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P17KryptonTextBox.TabIndex = 29
        '
        'P18KryptonTextBox
        '
        Me.P18KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P18", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P18KryptonTextBox.Location = New System.Drawing.Point(695, 499)
        Me.P18KryptonTextBox.Name = "P18KryptonTextBox"
        Me.P18KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P18KryptonTextBox.TabIndex = 30
        '
        'P19KryptonTextBox
        '
        Me.P19KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P19", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P19KryptonTextBox.Location = New System.Drawing.Point(695, 527)
        Me.P19KryptonTextBox.Name = "P19KryptonTextBox"
        Me.P19KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P19KryptonTextBox.TabIndex = 31
        '
        'P20KryptonTextBox
        '
        Me.P20KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "P20", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.P20KryptonTextBox.Location = New System.Drawing.Point(695, 555)
        Me.P20KryptonTextBox.Name = "P20KryptonTextBox"
        Me.P20KryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.P20KryptonTextBox.TabIndex = 32
        '
        'QueryLink16
        '
        Me.QueryLink16.AutoSize = True
        Me.QueryLink16.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink16.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink16.DescriptionLabel = Nothing
        Me.QueryLink16.LinkLabel = Nothing
        Me.QueryLink16.LinkSourceCode = "00"
        Me.QueryLink16.LinkTextBox = Me.P11KryptonTextBox
        Me.QueryLink16.Location = New System.Drawing.Point(895, 302)
        Me.QueryLink16.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink16.Name = "QueryLink16"
        Me.QueryLink16.Prompt = "Select Mapping Field"
        Me.QueryLink16.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink16.TabIndex = 33
        Me.QueryLink16.TabStop = False
        '
        'QueryLink17
        '
        Me.QueryLink17.AutoSize = True
        Me.QueryLink17.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink17.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink17.DescriptionLabel = Nothing
        Me.QueryLink17.LinkLabel = Nothing
        Me.QueryLink17.LinkSourceCode = "00"
        Me.QueryLink17.LinkTextBox = Me.P12KryptonTextBox
        Me.QueryLink17.Location = New System.Drawing.Point(895, 330)
        Me.QueryLink17.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink17.Name = "QueryLink17"
        Me.QueryLink17.Prompt = "Select Mapping Field"
        Me.QueryLink17.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink17.TabIndex = 33
        Me.QueryLink17.TabStop = False
        '
        'QueryLink18
        '
        Me.QueryLink18.AutoSize = True
        Me.QueryLink18.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink18.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink18.DescriptionLabel = Nothing
        Me.QueryLink18.LinkLabel = Nothing
        Me.QueryLink18.LinkSourceCode = "00"
        Me.QueryLink18.LinkTextBox = Me.P13KryptonTextBox
        Me.QueryLink18.Location = New System.Drawing.Point(895, 358)
        Me.QueryLink18.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink18.Name = "QueryLink18"
        Me.QueryLink18.Prompt = "Select Mapping Field"
        Me.QueryLink18.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink18.TabIndex = 33
        Me.QueryLink18.TabStop = False
        '
        'QueryLink19
        '
        Me.QueryLink19.AutoSize = True
        Me.QueryLink19.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink19.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink19.DescriptionLabel = Nothing
        Me.QueryLink19.LinkLabel = Nothing
        Me.QueryLink19.LinkSourceCode = "00"
        Me.QueryLink19.LinkTextBox = Me.P14KryptonTextBox
        Me.QueryLink19.Location = New System.Drawing.Point(895, 386)
        Me.QueryLink19.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink19.Name = "QueryLink19"
        Me.QueryLink19.Prompt = "Select Mapping Field"
        Me.QueryLink19.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink19.TabIndex = 33
        Me.QueryLink19.TabStop = False
        '
        'QueryLink20
        '
        Me.QueryLink20.AutoSize = True
        Me.QueryLink20.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink20.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink20.DescriptionLabel = Nothing
        Me.QueryLink20.LinkLabel = Nothing
        Me.QueryLink20.LinkSourceCode = "00"
        Me.QueryLink20.LinkTextBox = Me.P15KryptonTextBox
        Me.QueryLink20.Location = New System.Drawing.Point(895, 414)
        Me.QueryLink20.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink20.Name = "QueryLink20"
        Me.QueryLink20.Prompt = "Select Mapping Field"
        Me.QueryLink20.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink20.TabIndex = 33
        Me.QueryLink20.TabStop = False
        '
        'QueryLink21
        '
        Me.QueryLink21.AutoSize = True
        Me.QueryLink21.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink21.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink21.DescriptionLabel = Nothing
        Me.QueryLink21.LinkLabel = Nothing
        Me.QueryLink21.LinkSourceCode = "00"
        Me.QueryLink21.LinkTextBox = Me.P16KryptonTextBox
        Me.QueryLink21.Location = New System.Drawing.Point(895, 442)
        Me.QueryLink21.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink21.Name = "QueryLink21"
        Me.QueryLink21.Prompt = "Select Mapping Field"
        Me.QueryLink21.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink21.TabIndex = 33
        Me.QueryLink21.TabStop = False
        '
        'QueryLink22
        '
        Me.QueryLink22.AutoSize = True
        Me.QueryLink22.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink22.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink22.DescriptionLabel = Nothing
        Me.QueryLink22.LinkLabel = Nothing
        Me.QueryLink22.LinkSourceCode = "00"
        Me.QueryLink22.LinkTextBox = Me.P17KryptonTextBox
        Me.QueryLink22.Location = New System.Drawing.Point(895, 470)
        Me.QueryLink22.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink22.Name = "QueryLink22"
        Me.QueryLink22.Prompt = "Select Mapping Field"
        Me.QueryLink22.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink22.TabIndex = 33
        Me.QueryLink22.TabStop = False
        '
        'QueryLink23
        '
        Me.QueryLink23.AutoSize = True
        Me.QueryLink23.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink23.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink23.DescriptionLabel = Nothing
        Me.QueryLink23.LinkLabel = Nothing
        Me.QueryLink23.LinkSourceCode = "00"
        Me.QueryLink23.LinkTextBox = Me.P18KryptonTextBox
        Me.QueryLink23.Location = New System.Drawing.Point(895, 498)
        Me.QueryLink23.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink23.Name = "QueryLink23"
        Me.QueryLink23.Prompt = "Select Mapping Field"
        Me.QueryLink23.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink23.TabIndex = 33
        Me.QueryLink23.TabStop = False
        '
        'QueryLink24
        '
        Me.QueryLink24.AutoSize = True
        Me.QueryLink24.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink24.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink24.DescriptionLabel = Nothing
        Me.QueryLink24.LinkLabel = Nothing
        Me.QueryLink24.LinkSourceCode = "00"
        Me.QueryLink24.LinkTextBox = Me.P19KryptonTextBox
        Me.QueryLink24.Location = New System.Drawing.Point(895, 526)
        Me.QueryLink24.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink24.Name = "QueryLink24"
        Me.QueryLink24.Prompt = "Select Mapping Field"
        Me.QueryLink24.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink24.TabIndex = 33
        Me.QueryLink24.TabStop = False
        '
        'QueryLink25
        '
        Me.QueryLink25.AutoSize = True
        Me.QueryLink25.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink25.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink25.DescriptionLabel = Nothing
        Me.QueryLink25.LinkLabel = Nothing
        Me.QueryLink25.LinkSourceCode = "00"
        Me.QueryLink25.LinkTextBox = Me.P20KryptonTextBox
        Me.QueryLink25.Location = New System.Drawing.Point(896, 554)
        Me.QueryLink25.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink25.Name = "QueryLink25"
        Me.QueryLink25.Prompt = "Select Mapping Field"
        Me.QueryLink25.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink25.TabIndex = 33
        Me.QueryLink25.TabStop = False
        '
        'SuspendTextBox
        '
        Me.SuspendTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "Suspend", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuspendTextBox.Location = New System.Drawing.Point(745, 110)
        Me.SuspendTextBox.MaxLength = 1
        Me.SuspendTextBox.Name = "SuspendTextBox"
        Me.SuspendTextBox.Size = New System.Drawing.Size(50, 22)
        Me.SuspendTextBox.TabIndex = 6
        '
        'SuspendLabel
        '
        Me.SuspendLabel.Location = New System.Drawing.Point(465, 113)
        Me.SuspendLabel.Name = "SuspendLabel"
        Me.SuspendLabel.Size = New System.Drawing.Size(140, 19)
        Me.SuspendLabel.TabIndex = 54
        Me.SuspendLabel.Text = "Suspend"
        '
        'btnDesign
        '
        Me.btnDesign.Location = New System.Drawing.Point(695, 174)
        Me.btnDesign.Name = "btnDesign"
        Me.btnDesign.Size = New System.Drawing.Size(100, 31)
        Me.btnDesign.TabIndex = 81
        Me.btnDesign.Text = "Design"
        Me.btnDesign.UseVisualStyleBackColor = True
        '
        'DataRangeTextBox2
        '
        Me.DataRangeTextBox2.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MCDBindingSource, "DataRange", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DataRangeTextBox2.Location = New System.Drawing.Point(695, 146)
        Me.DataRangeTextBox2.Name = "DataRangeTextBox2"
        Me.DataRangeTextBox2.Size = New System.Drawing.Size(193, 22)
        Me.DataRangeTextBox2.TabIndex = 8
        '
        'DataRangeLabel1
        '
        Me.DataRangeLabel1.Location = New System.Drawing.Point(558, 145)
        Me.DataRangeLabel1.Name = "DataRangeLabel1"
        Me.DataRangeLabel1.Size = New System.Drawing.Size(73, 19)
        Me.DataRangeLabel1.TabIndex = 34
        Me.DataRangeLabel1.Text = "Data Range"
        '
        'MCDUI
        '
        Me.Location = New System.Drawing.Point(0, -117)
        Me.Size = New System.Drawing.Size(945, 661)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.MCDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.AttachmentTypeKryptonTextBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MCDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DataAccessGroupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TargetKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QdIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents P10KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KeyColsKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KeyColsLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OutputFolderKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AttachmentTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents P20KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P19KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P18KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P17KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P16KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P15KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P14KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P13KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P12KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents P11KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NoApprovalKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink25 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink24 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink23 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink22 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink21 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink20 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink19 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink18 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink17 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink16 As velvatix.UI.QueryLink
    Friend WithEvents P20Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P19Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P18Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P17Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P16Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P15Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P14Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P13Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P12Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P11Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OutputFolderLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AttachmentTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P10Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents P1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ColumnsRoleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SourceListLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NoApprovalLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataAccessGroupLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TargetTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TemplateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QdIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuspendTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnDesign As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DataRangeLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataRangeTextBox2 As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
