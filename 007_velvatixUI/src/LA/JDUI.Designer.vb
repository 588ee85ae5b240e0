Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Forms Designer
    'It can be modified using the Web Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ExtendedDescTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CreateWithoutPauseLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.JDLink = New velvatix.UI.QueryLink()
        Me.JournalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.JournalNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JournalPresetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.T9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionPerLineTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SequenceCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TRANS_ANAL_ENTRY = New Gizmox.WebGUI.Forms.Label()
        Me.OPTIONAL_ENTRY = New Gizmox.WebGUI.Forms.Label()
        Me.BEHAVIORS = New Gizmox.WebGUI.Forms.Label()
        Me.JOURNAL_TYPE = New Gizmox.WebGUI.Forms.Label()
        Me.JOURNAL_NAME = New Gizmox.WebGUI.Forms.Label()
        Me.JOURNAL_PRESET = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T0 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T1 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T2 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T5 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T4 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T3 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T8 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T7 = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T6 = New Gizmox.WebGUI.Forms.Label()
        Me.DueDateEntry = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptionPerLine = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_T9 = New Gizmox.WebGUI.Forms.Label()
        Me.Conversion = New Gizmox.WebGUI.Forms.Label()
        Me.AssetEntry = New Gizmox.WebGUI.Forms.Label()
        Me.AutoReverse = New Gizmox.WebGUI.Forms.Label()
        Me.SequenceCode = New Gizmox.WebGUI.Forms.Label()
        Me.UniqueReference = New Gizmox.WebGUI.Forms.Label()
        Me.DAG = New Gizmox.WebGUI.Forms.Label()
        Me.NDLink0 = New velvatix.UI.QueryLink()
        Me.NDLink1 = New velvatix.UI.QueryLink()
        Me.NDLink2 = New velvatix.UI.QueryLink()
        Me.NDLink3 = New velvatix.UI.QueryLink()
        Me.NDLink4 = New velvatix.UI.QueryLink()
        Me.NDLink6 = New velvatix.UI.QueryLink()
        Me.NDLink5 = New velvatix.UI.QueryLink()
        Me.NDLink7 = New velvatix.UI.QueryLink()
        Me.NDLink8 = New velvatix.UI.QueryLink()
        Me.NDLink9 = New velvatix.UI.QueryLink()
        Me.ConversionCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DueDateEntryCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AssetEntryCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.UniqueReferenceCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AutoReverseCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DagTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.ReportDefinitionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrintFormat = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.ExtendedDescTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.CreateWithoutPauseKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TrefSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TrefSequenceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.SuppressJournalEntryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuppressJournalEntryCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuppressJournalImportLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuppressJournalImportCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuppressAccountAllocationLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SuppressAccountAllocationCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.JDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CreateWithoutPauseKryptonCheckBox)
        Me.WP.Controls.Add(Me.ExtendedDescTemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.ReportDefinitionTextBox)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.DagTextBox)
        Me.WP.Controls.Add(Me.AutoReverseCheckBox)
        Me.WP.Controls.Add(Me.UniqueReferenceCheckBox)
        Me.WP.Controls.Add(Me.SuppressAccountAllocationCheckBox)
        Me.WP.Controls.Add(Me.SuppressJournalImportCheckBox)
        Me.WP.Controls.Add(Me.SuppressJournalEntryCheckBox)
        Me.WP.Controls.Add(Me.AssetEntryCheckBox)
        Me.WP.Controls.Add(Me.DueDateEntryCheckBox)
        Me.WP.Controls.Add(Me.ConversionCheckBox)
        Me.WP.Controls.Add(Me.NDLink9)
        Me.WP.Controls.Add(Me.NDLink7)
        Me.WP.Controls.Add(Me.NDLink3)
        Me.WP.Controls.Add(Me.NDLink5)
        Me.WP.Controls.Add(Me.NDLink1)
        Me.WP.Controls.Add(Me.NDLink8)
        Me.WP.Controls.Add(Me.NDLink6)
        Me.WP.Controls.Add(Me.NDLink4)
        Me.WP.Controls.Add(Me.NDLink2)
        Me.WP.Controls.Add(Me.NDLink0)
        Me.WP.Controls.Add(Me.ANAL_T9)
        Me.WP.Controls.Add(Me.ANAL_T8)
        Me.WP.Controls.Add(Me.ANAL_T7)
        Me.WP.Controls.Add(Me.ANAL_T6)
        Me.WP.Controls.Add(Me.ANAL_T5)
        Me.WP.Controls.Add(Me.ANAL_T4)
        Me.WP.Controls.Add(Me.ANAL_T3)
        Me.WP.Controls.Add(Me.ANAL_T2)
        Me.WP.Controls.Add(Me.ANAL_T1)
        Me.WP.Controls.Add(Me.ANAL_T0)
        Me.WP.Controls.Add(Me.BEHAVIORS)
        Me.WP.Controls.Add(Me.OPTIONAL_ENTRY)
        Me.WP.Controls.Add(Me.JOURNAL_PRESET)
        Me.WP.Controls.Add(Me.JOURNAL_NAME)
        Me.WP.Controls.Add(Me.JOURNAL_TYPE)
        Me.WP.Controls.Add(Me.TRANS_ANAL_ENTRY)
        Me.WP.Controls.Add(Me.TrefSequenceTextBox)
        Me.WP.Controls.Add(Me.SequenceCodeTextBox)
        Me.WP.Controls.Add(Me.DescriptionPerLineTextBox)
        Me.WP.Controls.Add(Me.T9TextBox)
        Me.WP.Controls.Add(Me.T8TextBox)
        Me.WP.Controls.Add(Me.T7TextBox)
        Me.WP.Controls.Add(Me.T6TextBox)
        Me.WP.Controls.Add(Me.T5TextBox)
        Me.WP.Controls.Add(Me.T4TextBox)
        Me.WP.Controls.Add(Me.T3TextBox)
        Me.WP.Controls.Add(Me.T2TextBox)
        Me.WP.Controls.Add(Me.T1TextBox)
        Me.WP.Controls.Add(Me.T0TextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.JournalNameTextBox)
        Me.WP.Controls.Add(Me.JournalPresetCodeTextBox)
        Me.WP.Controls.Add(Me.CreateWithoutPauseLabel)
        Me.WP.Controls.Add(Me.ExtendedDescTemplateLabel)
        Me.WP.Controls.Add(Me.PrintFormat)
        Me.WP.Controls.Add(Me.DAG)
        Me.WP.Controls.Add(Me.AutoReverse)
        Me.WP.Controls.Add(Me.SuppressAccountAllocationLabel)
        Me.WP.Controls.Add(Me.TrefSequenceLabel)
        Me.WP.Controls.Add(Me.SuppressJournalImportLabel)
        Me.WP.Controls.Add(Me.SequenceCode)
        Me.WP.Controls.Add(Me.SuppressJournalEntryLabel)
        Me.WP.Controls.Add(Me.UniqueReference)
        Me.WP.Controls.Add(Me.AssetEntry)
        Me.WP.Controls.Add(Me.Conversion)
        Me.WP.Controls.Add(Me.DueDateEntry)
        Me.WP.Controls.Add(Me.DescriptionPerLine)
        Me.WP.Size = New System.Drawing.Size(1062, 567)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(1062, 600)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ExtendedDescTemplateLabel
        '
        Me.ExtendedDescTemplateLabel.Location = New System.Drawing.Point(25, 505)
        Me.ExtendedDescTemplateLabel.Name = "ExtendedDescTemplateLabel"
        Me.ExtendedDescTemplateLabel.Size = New System.Drawing.Size(177, 20)
        Me.ExtendedDescTemplateLabel.TabIndex = 65
        Me.ExtendedDescTemplateLabel.Text = "Extended Desc Template:"
        '
        'CreateWithoutPauseLabel
        '
        Me.CreateWithoutPauseLabel.Location = New System.Drawing.Point(447, 419)
        Me.CreateWithoutPauseLabel.Name = "CreateWithoutPauseLabel"
        Me.CreateWithoutPauseLabel.Size = New System.Drawing.Size(156, 20)
        Me.CreateWithoutPauseLabel.TabIndex = 68
        Me.CreateWithoutPauseLabel.Text = "Create Without Pause:"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(205, 127)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.JDLink)
        Me.key.Controls.Add(Me.JournalTypeTextBox)
        Me.key.Location = New System.Drawing.Point(233, 25)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(424, 28)
        Me.key.TabIndex = 0
        '
        'JDLink
        '
        Me.JDLink.AutoSize = True
        Me.JDLink.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.JDLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.JDLink.BackColor = System.Drawing.Color.Transparent
        Me.JDLink.DescriptionLabel = Nothing
        Me.JDLink.DescriptionTextBox = Nothing
        Me.JDLink.Filters = Nothing
        Me.JDLink.LinkLabel = Nothing
        Me.JDLink.LinkSourceCode = "JD"
        Me.JDLink.LinkTextBox = Me.JournalTypeTextBox
        Me.JDLink.Location = New System.Drawing.Point(144, 1)
        Me.JDLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.JDLink.MaximumSize = New System.Drawing.Size(22, 22)
        Me.JDLink.MinimumSize = New System.Drawing.Size(20, 20)
        Me.JDLink.Name = "JDLink"
        Me.JDLink.Prompt = "Select Journal Type"
        Me.JDLink.Size = New System.Drawing.Size(22, 22)
        Me.JDLink.TabIndex = 2
        Me.JDLink.TabStop = False
        '
        'JournalTypeTextBox
        '
        Me.JournalTypeTextBox.AllowDrag = False
        Me.JournalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "JournalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JournalTypeTextBox.Location = New System.Drawing.Point(42, 2)
        Me.JournalTypeTextBox.MaxLength = 5
        Me.JournalTypeTextBox.Name = "JournalTypeTextBox"
        Me.JournalTypeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.JournalTypeTextBox.TabIndex = 0
        '
        'JDBindingSource
        '
        Me.JDBindingSource.DataSource = GetType(velvatix.BO.LA.JD)
        '
        'JournalNameTextBox
        '
        Me.JournalNameTextBox.AllowDrag = False
        Me.JournalNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "JournalName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JournalNameTextBox.Location = New System.Drawing.Point(275, 57)
        Me.JournalNameTextBox.MaxLength = 25
        Me.JournalNameTextBox.Name = "JournalNameTextBox"
        Me.JournalNameTextBox.Size = New System.Drawing.Size(522, 23)
        Me.JournalNameTextBox.TabIndex = 1
        '
        'JournalPresetCodeTextBox
        '
        Me.JournalPresetCodeTextBox.AllowDrag = False
        Me.JournalPresetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "JournalPresetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JournalPresetCodeTextBox.Location = New System.Drawing.Point(275, 84)
        Me.JournalPresetCodeTextBox.MaxLength = 5
        Me.JournalPresetCodeTextBox.Name = "JournalPresetCodeTextBox"
        Me.JournalPresetCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.JournalPresetCodeTextBox.TabIndex = 2
        '
        'T0TextBox
        '
        Me.T0TextBox.AllowDrag = False
        Me.T0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T0TextBox.Location = New System.Drawing.Point(276, 162)
        Me.T0TextBox.MaxLength = 2
        Me.T0TextBox.Name = "T0TextBox"
        Me.T0TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T0TextBox.TabIndex = 3
        '
        'T1TextBox
        '
        Me.T1TextBox.AllowDrag = False
        Me.T1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T1TextBox.Location = New System.Drawing.Point(276, 190)
        Me.T1TextBox.MaxLength = 2
        Me.T1TextBox.Name = "T1TextBox"
        Me.T1TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T1TextBox.TabIndex = 4
        '
        'T2TextBox
        '
        Me.T2TextBox.AllowDrag = False
        Me.T2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T2TextBox.Location = New System.Drawing.Point(276, 218)
        Me.T2TextBox.MaxLength = 2
        Me.T2TextBox.Name = "T2TextBox"
        Me.T2TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T2TextBox.TabIndex = 5
        '
        'T3TextBox
        '
        Me.T3TextBox.AllowDrag = False
        Me.T3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T3TextBox.Location = New System.Drawing.Point(276, 246)
        Me.T3TextBox.MaxLength = 2
        Me.T3TextBox.Name = "T3TextBox"
        Me.T3TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T3TextBox.TabIndex = 6
        '
        'T4TextBox
        '
        Me.T4TextBox.AllowDrag = False
        Me.T4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T4TextBox.Location = New System.Drawing.Point(276, 274)
        Me.T4TextBox.MaxLength = 2
        Me.T4TextBox.Name = "T4TextBox"
        Me.T4TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T4TextBox.TabIndex = 7
        '
        'T5TextBox
        '
        Me.T5TextBox.AllowDrag = False
        Me.T5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T5TextBox.Location = New System.Drawing.Point(276, 302)
        Me.T5TextBox.MaxLength = 2
        Me.T5TextBox.Name = "T5TextBox"
        Me.T5TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T5TextBox.TabIndex = 8
        '
        'T6TextBox
        '
        Me.T6TextBox.AllowDrag = False
        Me.T6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T6TextBox.Location = New System.Drawing.Point(276, 330)
        Me.T6TextBox.MaxLength = 2
        Me.T6TextBox.Name = "T6TextBox"
        Me.T6TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T6TextBox.TabIndex = 9
        '
        'T7TextBox
        '
        Me.T7TextBox.AllowDrag = False
        Me.T7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T7TextBox.Location = New System.Drawing.Point(276, 358)
        Me.T7TextBox.MaxLength = 2
        Me.T7TextBox.Name = "T7TextBox"
        Me.T7TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T7TextBox.TabIndex = 10
        '
        'T8TextBox
        '
        Me.T8TextBox.AllowDrag = False
        Me.T8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T8TextBox.Location = New System.Drawing.Point(276, 386)
        Me.T8TextBox.MaxLength = 2
        Me.T8TextBox.Name = "T8TextBox"
        Me.T8TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T8TextBox.TabIndex = 11
        '
        'T9TextBox
        '
        Me.T9TextBox.AllowDrag = False
        Me.T9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "T9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.T9TextBox.Location = New System.Drawing.Point(276, 414)
        Me.T9TextBox.MaxLength = 2
        Me.T9TextBox.Name = "T9TextBox"
        Me.T9TextBox.Size = New System.Drawing.Size(35, 23)
        Me.T9TextBox.TabIndex = 12
        '
        'DescriptionPerLineTextBox
        '
        Me.DescriptionPerLineTextBox.AllowDrag = False
        Me.DescriptionPerLineTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "DescriptionPerLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionPerLineTextBox.Location = New System.Drawing.Point(698, 162)
        Me.DescriptionPerLineTextBox.MaxLength = 1
        Me.DescriptionPerLineTextBox.Name = "DescriptionPerLineTextBox"
        Me.DescriptionPerLineTextBox.Size = New System.Drawing.Size(35, 23)
        Me.DescriptionPerLineTextBox.TabIndex = 15
        '
        'SequenceCodeTextBox
        '
        Me.SequenceCodeTextBox.AllowDrag = False
        Me.SequenceCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "SequenceCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SequenceCodeTextBox.Location = New System.Drawing.Point(698, 495)
        Me.SequenceCodeTextBox.MaxLength = 5
        Me.SequenceCodeTextBox.Name = "SequenceCodeTextBox"
        Me.SequenceCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SequenceCodeTextBox.TabIndex = 26
        '
        'TRANS_ANAL_ENTRY
        '
        Me.TRANS_ANAL_ENTRY.CustomStyle = "stTitle"
        Me.TRANS_ANAL_ENTRY.Location = New System.Drawing.Point(20, 122)
        Me.TRANS_ANAL_ENTRY.Name = "TRANS_ANAL_ENTRY"
        Me.TRANS_ANAL_ENTRY.Size = New System.Drawing.Size(287, 30)
        Me.TRANS_ANAL_ENTRY.TabIndex = 0
        Me.TRANS_ANAL_ENTRY.Text = "Transaction Analysis Entry"
        '
        'OPTIONAL_ENTRY
        '
        Me.OPTIONAL_ENTRY.CustomStyle = "stTitle"
        Me.OPTIONAL_ENTRY.Location = New System.Drawing.Point(439, 122)
        Me.OPTIONAL_ENTRY.Name = "OPTIONAL_ENTRY"
        Me.OPTIONAL_ENTRY.Size = New System.Drawing.Size(215, 30)
        Me.OPTIONAL_ENTRY.TabIndex = 47
        Me.OPTIONAL_ENTRY.Text = "Optional Data Entry"
        '
        'BEHAVIORS
        '
        Me.BEHAVIORS.CustomStyle = "stTitle"
        Me.BEHAVIORS.Location = New System.Drawing.Point(439, 358)
        Me.BEHAVIORS.Name = "BEHAVIORS"
        Me.BEHAVIORS.Size = New System.Drawing.Size(116, 30)
        Me.BEHAVIORS.TabIndex = 0
        Me.BEHAVIORS.Text = "Behaviors"
        '
        'JOURNAL_TYPE
        '
        Me.JOURNAL_TYPE.Location = New System.Drawing.Point(29, 25)
        Me.JOURNAL_TYPE.Name = "JOURNAL_TYPE"
        Me.JOURNAL_TYPE.Size = New System.Drawing.Size(94, 20)
        Me.JOURNAL_TYPE.TabIndex = 0
        Me.JOURNAL_TYPE.Text = "Journal Type"
        '
        'JOURNAL_NAME
        '
        Me.JOURNAL_NAME.Location = New System.Drawing.Point(29, 56)
        Me.JOURNAL_NAME.Name = "JOURNAL_NAME"
        Me.JOURNAL_NAME.Size = New System.Drawing.Size(101, 20)
        Me.JOURNAL_NAME.TabIndex = 0
        Me.JOURNAL_NAME.Text = "Journal Name"
        '
        'JOURNAL_PRESET
        '
        Me.JOURNAL_PRESET.Location = New System.Drawing.Point(29, 87)
        Me.JOURNAL_PRESET.Name = "JOURNAL_PRESET"
        Me.JOURNAL_PRESET.Size = New System.Drawing.Size(104, 20)
        Me.JOURNAL_PRESET.TabIndex = 0
        Me.JOURNAL_PRESET.Text = "Journal Preset"
        '
        'ANAL_T0
        '
        Me.ANAL_T0.Location = New System.Drawing.Point(25, 159)
        Me.ANAL_T0.Name = "ANAL_T0"
        Me.ANAL_T0.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T0.TabIndex = 0
        Me.ANAL_T0.Text = "Analysis Category 1"
        '
        'ANAL_T1
        '
        Me.ANAL_T1.Location = New System.Drawing.Point(27, 190)
        Me.ANAL_T1.Name = "ANAL_T1"
        Me.ANAL_T1.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T1.TabIndex = 0
        Me.ANAL_T1.Text = "Analysis Category 2"
        '
        'ANAL_T2
        '
        Me.ANAL_T2.Location = New System.Drawing.Point(27, 218)
        Me.ANAL_T2.Name = "ANAL_T2"
        Me.ANAL_T2.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T2.TabIndex = 0
        Me.ANAL_T2.Text = "Analysis Category 3"
        '
        'ANAL_T5
        '
        Me.ANAL_T5.Location = New System.Drawing.Point(27, 302)
        Me.ANAL_T5.Name = "ANAL_T5"
        Me.ANAL_T5.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T5.TabIndex = 0
        Me.ANAL_T5.Text = "Analysis Category 6"
        '
        'ANAL_T4
        '
        Me.ANAL_T4.Location = New System.Drawing.Point(27, 274)
        Me.ANAL_T4.Name = "ANAL_T4"
        Me.ANAL_T4.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T4.TabIndex = 0
        Me.ANAL_T4.Text = "Analysis Category 5"
        '
        'ANAL_T3
        '
        Me.ANAL_T3.Location = New System.Drawing.Point(27, 246)
        Me.ANAL_T3.Name = "ANAL_T3"
        Me.ANAL_T3.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T3.TabIndex = 0
        Me.ANAL_T3.Text = "Analysis Category 4"
        '
        'ANAL_T8
        '
        Me.ANAL_T8.Location = New System.Drawing.Point(27, 386)
        Me.ANAL_T8.Name = "ANAL_T8"
        Me.ANAL_T8.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T8.TabIndex = 0
        Me.ANAL_T8.Text = "Analysis Category 9"
        '
        'ANAL_T7
        '
        Me.ANAL_T7.Location = New System.Drawing.Point(27, 358)
        Me.ANAL_T7.Name = "ANAL_T7"
        Me.ANAL_T7.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T7.TabIndex = 0
        Me.ANAL_T7.Text = "Analysis Category 8"
        '
        'ANAL_T6
        '
        Me.ANAL_T6.Location = New System.Drawing.Point(27, 330)
        Me.ANAL_T6.Name = "ANAL_T6"
        Me.ANAL_T6.Size = New System.Drawing.Size(139, 20)
        Me.ANAL_T6.TabIndex = 0
        Me.ANAL_T6.Text = "Analysis Category 7"
        '
        'DueDateEntry
        '
        Me.DueDateEntry.Location = New System.Drawing.Point(447, 190)
        Me.DueDateEntry.Name = "DueDateEntry"
        Me.DueDateEntry.Size = New System.Drawing.Size(109, 20)
        Me.DueDateEntry.TabIndex = 0
        Me.DueDateEntry.Text = "Due Date Entry"
        '
        'DescriptionPerLine
        '
        Me.DescriptionPerLine.Location = New System.Drawing.Point(447, 162)
        Me.DescriptionPerLine.Name = "DescriptionPerLine"
        Me.DescriptionPerLine.Size = New System.Drawing.Size(141, 20)
        Me.DescriptionPerLine.TabIndex = 0
        Me.DescriptionPerLine.Text = "Description Per Line"
        '
        'ANAL_T9
        '
        Me.ANAL_T9.Location = New System.Drawing.Point(27, 414)
        Me.ANAL_T9.Name = "ANAL_T9"
        Me.ANAL_T9.Size = New System.Drawing.Size(147, 20)
        Me.ANAL_T9.TabIndex = 0
        Me.ANAL_T9.Text = "Analysis Category 10"
        '
        'Conversion
        '
        Me.Conversion.Location = New System.Drawing.Point(447, 218)
        Me.Conversion.Name = "Conversion"
        Me.Conversion.Size = New System.Drawing.Size(84, 20)
        Me.Conversion.TabIndex = 0
        Me.Conversion.Text = "Conversion"
        '
        'AssetEntry
        '
        Me.AssetEntry.Location = New System.Drawing.Point(447, 246)
        Me.AssetEntry.Name = "AssetEntry"
        Me.AssetEntry.Size = New System.Drawing.Size(123, 20)
        Me.AssetEntry.TabIndex = 0
        Me.AssetEntry.Text = "Asset Code Entry"
        '
        'AutoReverse
        '
        Me.AutoReverse.Location = New System.Drawing.Point(447, 444)
        Me.AutoReverse.Name = "AutoReverse"
        Me.AutoReverse.Size = New System.Drawing.Size(98, 20)
        Me.AutoReverse.TabIndex = 0
        Me.AutoReverse.Text = "Auto Reverse"
        '
        'SequenceCode
        '
        Me.SequenceCode.Location = New System.Drawing.Point(447, 500)
        Me.SequenceCode.Name = "SequenceCode"
        Me.SequenceCode.Size = New System.Drawing.Size(114, 20)
        Me.SequenceCode.TabIndex = 0
        Me.SequenceCode.Text = "Sequence Code"
        '
        'UniqueReference
        '
        Me.UniqueReference.Location = New System.Drawing.Point(447, 394)
        Me.UniqueReference.Name = "UniqueReference"
        Me.UniqueReference.Size = New System.Drawing.Size(127, 20)
        Me.UniqueReference.TabIndex = 0
        Me.UniqueReference.Text = "Unique Reference"
        '
        'DAG
        '
        Me.DAG.Location = New System.Drawing.Point(447, 533)
        Me.DAG.Name = "DAG"
        Me.DAG.Size = New System.Drawing.Size(136, 20)
        Me.DAG.TabIndex = 0
        Me.DAG.Text = "Data Access Group"
        '
        'NDLink0
        '
        Me.NDLink0.AutoSize = True
        Me.NDLink0.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink0.BackColor = System.Drawing.Color.Transparent
        Me.NDLink0.DescriptionLabel = Nothing
        Me.NDLink0.DescriptionTextBox = Nothing
        Me.NDLink0.Filters = Nothing
        Me.NDLink0.LinkLabel = Nothing
        Me.NDLink0.LinkSourceCode = "NDT"
        Me.NDLink0.LinkTextBox = Me.T0TextBox
        Me.NDLink0.Location = New System.Drawing.Point(312, 162)
        Me.NDLink0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink0.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink0.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink0.Name = "NDLink0"
        Me.NDLink0.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink0.Size = New System.Drawing.Size(22, 22)
        Me.NDLink0.TabIndex = 3
        Me.NDLink0.TabStop = False
        '
        'NDLink1
        '
        Me.NDLink1.AutoSize = True
        Me.NDLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink1.BackColor = System.Drawing.Color.Transparent
        Me.NDLink1.DescriptionLabel = Nothing
        Me.NDLink1.DescriptionTextBox = Nothing
        Me.NDLink1.Filters = Nothing
        Me.NDLink1.LinkLabel = Nothing
        Me.NDLink1.LinkSourceCode = "NDT"
        Me.NDLink1.LinkTextBox = Me.T1TextBox
        Me.NDLink1.Location = New System.Drawing.Point(312, 190)
        Me.NDLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink1.Name = "NDLink1"
        Me.NDLink1.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink1.Size = New System.Drawing.Size(22, 22)
        Me.NDLink1.TabIndex = 4
        Me.NDLink1.TabStop = False
        '
        'NDLink2
        '
        Me.NDLink2.AutoSize = True
        Me.NDLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink2.BackColor = System.Drawing.Color.Transparent
        Me.NDLink2.DescriptionLabel = Nothing
        Me.NDLink2.DescriptionTextBox = Nothing
        Me.NDLink2.Filters = Nothing
        Me.NDLink2.LinkLabel = Nothing
        Me.NDLink2.LinkSourceCode = "NDT"
        Me.NDLink2.LinkTextBox = Me.T2TextBox
        Me.NDLink2.Location = New System.Drawing.Point(312, 218)
        Me.NDLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink2.Name = "NDLink2"
        Me.NDLink2.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink2.Size = New System.Drawing.Size(22, 22)
        Me.NDLink2.TabIndex = 5
        Me.NDLink2.TabStop = False
        '
        'NDLink3
        '
        Me.NDLink3.AutoSize = True
        Me.NDLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink3.BackColor = System.Drawing.Color.Transparent
        Me.NDLink3.DescriptionLabel = Nothing
        Me.NDLink3.DescriptionTextBox = Nothing
        Me.NDLink3.Filters = Nothing
        Me.NDLink3.LinkLabel = Nothing
        Me.NDLink3.LinkSourceCode = "NDT"
        Me.NDLink3.LinkTextBox = Me.T3TextBox
        Me.NDLink3.Location = New System.Drawing.Point(312, 246)
        Me.NDLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink3.Name = "NDLink3"
        Me.NDLink3.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink3.Size = New System.Drawing.Size(22, 22)
        Me.NDLink3.TabIndex = 65
        Me.NDLink3.TabStop = False
        '
        'NDLink4
        '
        Me.NDLink4.AutoSize = True
        Me.NDLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink4.BackColor = System.Drawing.Color.Transparent
        Me.NDLink4.DescriptionLabel = Nothing
        Me.NDLink4.DescriptionTextBox = Nothing
        Me.NDLink4.Filters = Nothing
        Me.NDLink4.LinkLabel = Nothing
        Me.NDLink4.LinkSourceCode = "NDT"
        Me.NDLink4.LinkTextBox = Me.T4TextBox
        Me.NDLink4.Location = New System.Drawing.Point(312, 274)
        Me.NDLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink4.Name = "NDLink4"
        Me.NDLink4.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink4.Size = New System.Drawing.Size(22, 22)
        Me.NDLink4.TabIndex = 65
        Me.NDLink4.TabStop = False
        '
        'NDLink6
        '
        Me.NDLink6.AutoSize = True
        Me.NDLink6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink6.BackColor = System.Drawing.Color.Transparent
        Me.NDLink6.DescriptionLabel = Nothing
        Me.NDLink6.DescriptionTextBox = Nothing
        Me.NDLink6.Filters = Nothing
        Me.NDLink6.LinkLabel = Nothing
        Me.NDLink6.LinkSourceCode = "NDT"
        Me.NDLink6.LinkTextBox = Me.T6TextBox
        Me.NDLink6.Location = New System.Drawing.Point(312, 330)
        Me.NDLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink6.Name = "NDLink6"
        Me.NDLink6.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink6.Size = New System.Drawing.Size(22, 22)
        Me.NDLink6.TabIndex = 65
        Me.NDLink6.TabStop = False
        '
        'NDLink5
        '
        Me.NDLink5.AutoSize = True
        Me.NDLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink5.BackColor = System.Drawing.Color.Transparent
        Me.NDLink5.DescriptionLabel = Nothing
        Me.NDLink5.DescriptionTextBox = Nothing
        Me.NDLink5.Filters = Nothing
        Me.NDLink5.LinkLabel = Nothing
        Me.NDLink5.LinkSourceCode = "NDT"
        Me.NDLink5.LinkTextBox = Me.T5TextBox
        Me.NDLink5.Location = New System.Drawing.Point(312, 302)
        Me.NDLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink5.Name = "NDLink5"
        Me.NDLink5.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink5.Size = New System.Drawing.Size(22, 22)
        Me.NDLink5.TabIndex = 65
        Me.NDLink5.TabStop = False
        '
        'NDLink7
        '
        Me.NDLink7.AutoSize = True
        Me.NDLink7.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink7.BackColor = System.Drawing.Color.Transparent
        Me.NDLink7.DescriptionLabel = Nothing
        Me.NDLink7.DescriptionTextBox = Nothing
        Me.NDLink7.Filters = Nothing
        Me.NDLink7.LinkLabel = Nothing
        Me.NDLink7.LinkSourceCode = "NDT"
        Me.NDLink7.LinkTextBox = Me.T7TextBox
        Me.NDLink7.Location = New System.Drawing.Point(312, 358)
        Me.NDLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink7.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink7.Name = "NDLink7"
        Me.NDLink7.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink7.Size = New System.Drawing.Size(22, 22)
        Me.NDLink7.TabIndex = 65
        Me.NDLink7.TabStop = False
        '
        'NDLink8
        '
        Me.NDLink8.AutoSize = True
        Me.NDLink8.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink8.BackColor = System.Drawing.Color.Transparent
        Me.NDLink8.DescriptionLabel = Nothing
        Me.NDLink8.DescriptionTextBox = Nothing
        Me.NDLink8.Filters = Nothing
        Me.NDLink8.LinkLabel = Nothing
        Me.NDLink8.LinkSourceCode = "NDT"
        Me.NDLink8.LinkTextBox = Me.T8TextBox
        Me.NDLink8.Location = New System.Drawing.Point(312, 386)
        Me.NDLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink8.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink8.Name = "NDLink8"
        Me.NDLink8.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink8.Size = New System.Drawing.Size(22, 22)
        Me.NDLink8.TabIndex = 65
        Me.NDLink8.TabStop = False
        '
        'NDLink9
        '
        Me.NDLink9.AutoSize = True
        Me.NDLink9.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.NDLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NDLink9.BackColor = System.Drawing.Color.Transparent
        Me.NDLink9.DescriptionLabel = Nothing
        Me.NDLink9.DescriptionTextBox = Nothing
        Me.NDLink9.Filters = Nothing
        Me.NDLink9.LinkLabel = Nothing
        Me.NDLink9.LinkSourceCode = "NDT"
        Me.NDLink9.LinkTextBox = Me.T9TextBox
        Me.NDLink9.Location = New System.Drawing.Point(312, 414)
        Me.NDLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NDLink9.MaximumSize = New System.Drawing.Size(22, 22)
        Me.NDLink9.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NDLink9.Name = "NDLink9"
        Me.NDLink9.Prompt = "Select Analysis Category attached to this Journal Type"
        Me.NDLink9.Size = New System.Drawing.Size(22, 22)
        Me.NDLink9.TabIndex = 65
        Me.NDLink9.TabStop = False
        '
        'ConversionCheckBox
        '
        Me.ConversionCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "Conversion", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConversionCheckBox.Location = New System.Drawing.Point(698, 218)
        Me.ConversionCheckBox.Name = "ConversionCheckBox"
        Me.ConversionCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.ConversionCheckBox.TabIndex = 17
        Me.ConversionCheckBox.Text = "_"
        '
        'DueDateEntryCheckBox
        '
        Me.DueDateEntryCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "DueDateEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateEntryCheckBox.Location = New System.Drawing.Point(698, 192)
        Me.DueDateEntryCheckBox.Name = "DueDateEntryCheckBox"
        Me.DueDateEntryCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.DueDateEntryCheckBox.TabIndex = 16
        Me.DueDateEntryCheckBox.Text = "_"
        '
        'AssetEntryCheckBox
        '
        Me.AssetEntryCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "AssetEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetEntryCheckBox.Location = New System.Drawing.Point(698, 244)
        Me.AssetEntryCheckBox.Name = "AssetEntryCheckBox"
        Me.AssetEntryCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.AssetEntryCheckBox.TabIndex = 18
        Me.AssetEntryCheckBox.Text = "_"
        '
        'UniqueReferenceCheckBox
        '
        Me.UniqueReferenceCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "UniqueReference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UniqueReferenceCheckBox.Location = New System.Drawing.Point(698, 392)
        Me.UniqueReferenceCheckBox.Name = "UniqueReferenceCheckBox"
        Me.UniqueReferenceCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.UniqueReferenceCheckBox.TabIndex = 22
        Me.UniqueReferenceCheckBox.Text = "_"
        '
        'AutoReverseCheckBox
        '
        Me.AutoReverseCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "AutoReverse", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AutoReverseCheckBox.Location = New System.Drawing.Point(698, 442)
        Me.AutoReverseCheckBox.Name = "AutoReverseCheckBox"
        Me.AutoReverseCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.AutoReverseCheckBox.TabIndex = 24
        Me.AutoReverseCheckBox.Text = "_"
        '
        'DagTextBox
        '
        Me.DagTextBox.AllowDrag = False
        Me.DagTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagTextBox.Location = New System.Drawing.Point(698, 528)
        Me.DagTextBox.Name = "DagTextBox"
        Me.DagTextBox.Size = New System.Drawing.Size(60, 23)
        Me.DagTextBox.TabIndex = 27
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.Filters = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "JP"
        Me.QueryLink1.LinkTextBox = Me.JournalPresetCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(377, 86)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Journal Type"
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 2
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.Filters = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "DA"
        Me.QueryLink2.LinkTextBox = Me.DagTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(760, 529)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Journal Type"
        Me.QueryLink2.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink2.TabIndex = 2
        Me.QueryLink2.TabStop = False
        '
        'ReportDefinitionTextBox
        '
        Me.ReportDefinitionTextBox.AllowDrag = False
        Me.ReportDefinitionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "ReportDefinition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportDefinitionTextBox.Location = New System.Drawing.Point(276, 472)
        Me.ReportDefinitionTextBox.Name = "ReportDefinitionTextBox"
        Me.ReportDefinitionTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ReportDefinitionTextBox.TabIndex = 13
        '
        'PrintFormat
        '
        Me.PrintFormat.Location = New System.Drawing.Point(25, 477)
        Me.PrintFormat.Name = "PrintFormat"
        Me.PrintFormat.Size = New System.Drawing.Size(160, 20)
        Me.PrintFormat.TabIndex = 0
        Me.PrintFormat.Text = "Print Document Format"
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.Filters = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "RD"
        Me.QueryLink3.LinkTextBox = Me.ReportDefinitionTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(378, 474)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Report Code"
        Me.QueryLink3.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink3.TabIndex = 2
        Me.QueryLink3.TabStop = False
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.Filters = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "SN"
        Me.QueryLink4.LinkTextBox = Me.SequenceCodeTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(800, 495)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Report Code"
        Me.QueryLink4.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink4.TabIndex = 2
        Me.QueryLink4.TabStop = False
        '
        'ExtendedDescTemplateKryptonTextBox
        '
        Me.ExtendedDescTemplateKryptonTextBox.AllowDrag = False
        Me.ExtendedDescTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "ExtendedDescTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtendedDescTemplateKryptonTextBox.Location = New System.Drawing.Point(276, 500)
        Me.ExtendedDescTemplateKryptonTextBox.Name = "ExtendedDescTemplateKryptonTextBox"
        Me.ExtendedDescTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ExtendedDescTemplateKryptonTextBox.TabIndex = 14
        Me.ExtendedDescTemplateKryptonTextBox.WordWrap = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.Filters = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "SDD"
        Me.QueryLink5.LinkTextBox = Me.ExtendedDescTemplateKryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(378, 502)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Standard Description Template"
        Me.QueryLink5.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink5.TabIndex = 2
        Me.QueryLink5.TabStop = False
        '
        'CreateWithoutPauseKryptonCheckBox
        '
        Me.CreateWithoutPauseKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "CreateWithoutPause", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CreateWithoutPauseKryptonCheckBox.Location = New System.Drawing.Point(698, 417)
        Me.CreateWithoutPauseKryptonCheckBox.Name = "CreateWithoutPauseKryptonCheckBox"
        Me.CreateWithoutPauseKryptonCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.CreateWithoutPauseKryptonCheckBox.TabIndex = 23
        Me.CreateWithoutPauseKryptonCheckBox.Text = "_"
        '
        'TrefSequenceTextBox
        '
        Me.TrefSequenceTextBox.AllowDrag = False
        Me.TrefSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JDBindingSource, "TrefSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TrefSequenceTextBox.Location = New System.Drawing.Point(698, 466)
        Me.TrefSequenceTextBox.MaxLength = 5
        Me.TrefSequenceTextBox.Name = "TrefSequenceTextBox"
        Me.TrefSequenceTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TrefSequenceTextBox.TabIndex = 25
        '
        'TrefSequenceLabel
        '
        Me.TrefSequenceLabel.Location = New System.Drawing.Point(447, 471)
        Me.TrefSequenceLabel.Name = "TrefSequenceLabel"
        Me.TrefSequenceLabel.Size = New System.Drawing.Size(106, 20)
        Me.TrefSequenceLabel.TabIndex = 0
        Me.TrefSequenceLabel.Text = "Tref Sequence"
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoSizeMode = Gizmox.WebGUI.Forms.AutoSizeMode.GrowAndShrink
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.Filters = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "SN"
        Me.QueryLink6.LinkTextBox = Me.TrefSequenceTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(800, 466)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.MaximumSize = New System.Drawing.Size(22, 22)
        Me.QueryLink6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Report Code"
        Me.QueryLink6.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink6.TabIndex = 2
        Me.QueryLink6.TabStop = False
        '
        'SuppressJournalEntryLabel
        '
        Me.SuppressJournalEntryLabel.Location = New System.Drawing.Point(447, 272)
        Me.SuppressJournalEntryLabel.Name = "SuppressJournalEntryLabel"
        Me.SuppressJournalEntryLabel.Size = New System.Drawing.Size(93, 20)
        Me.SuppressJournalEntryLabel.TabIndex = 0
        Me.SuppressJournalEntryLabel.Text = "Suppress JE"
        '
        'SuppressJournalEntryCheckBox
        '
        Me.SuppressJournalEntryCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "SuppressJournalEntry", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppressJournalEntryCheckBox.Location = New System.Drawing.Point(698, 270)
        Me.SuppressJournalEntryCheckBox.Name = "SuppressJournalEntryCheckBox"
        Me.SuppressJournalEntryCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.SuppressJournalEntryCheckBox.TabIndex = 19
        Me.SuppressJournalEntryCheckBox.Text = "_"
        '
        'SuppressJournalImportLabel
        '
        Me.SuppressJournalImportLabel.Location = New System.Drawing.Point(447, 298)
        Me.SuppressJournalImportLabel.Name = "SuppressJournalImportLabel"
        Me.SuppressJournalImportLabel.Size = New System.Drawing.Size(87, 20)
        Me.SuppressJournalImportLabel.TabIndex = 0
        Me.SuppressJournalImportLabel.Text = "Suppress JI"
        '
        'SuppressJournalImportCheckBox
        '
        Me.SuppressJournalImportCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "SuppressJournalImport", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppressJournalImportCheckBox.Location = New System.Drawing.Point(698, 296)
        Me.SuppressJournalImportCheckBox.Name = "SuppressJournalImportCheckBox"
        Me.SuppressJournalImportCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.SuppressJournalImportCheckBox.TabIndex = 20
        Me.SuppressJournalImportCheckBox.Text = "_"
        '
        'SuppressAccountAllocationLabel
        '
        Me.SuppressAccountAllocationLabel.Location = New System.Drawing.Point(447, 324)
        Me.SuppressAccountAllocationLabel.Name = "SuppressAccountAllocationLabel"
        Me.SuppressAccountAllocationLabel.Size = New System.Drawing.Size(95, 20)
        Me.SuppressAccountAllocationLabel.TabIndex = 0
        Me.SuppressAccountAllocationLabel.Text = "Suppress AA"
        '
        'SuppressAccountAllocationCheckBox
        '
        Me.SuppressAccountAllocationCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JDBindingSource, "SuppressAccountAllocation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuppressAccountAllocationCheckBox.Location = New System.Drawing.Point(698, 322)
        Me.SuppressAccountAllocationCheckBox.Name = "SuppressAccountAllocationCheckBox"
        Me.SuppressAccountAllocationCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.SuppressAccountAllocationCheckBox.TabIndex = 21
        Me.SuppressAccountAllocationCheckBox.Text = "_"
        '
        'JDUI
        '
        Me.Location = New System.Drawing.Point(0, -101)
        Me.Size = New System.Drawing.Size(1062, 600)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.JDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents JournalTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JournalPresetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JournalNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents T0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptionPerLineTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TRANS_ANAL_ENTRY As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SequenceCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JOURNAL_PRESET As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JOURNAL_NAME As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JOURNAL_TYPE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BEHAVIORS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OPTIONAL_ENTRY As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDateEntry As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptionPerLine As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_T2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetEntry As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Conversion As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AutoReverse As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SequenceCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UniqueReference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JDLink As velvatix.UI.QueryLink
    Friend WithEvents NDLink1 As velvatix.UI.QueryLink
    Friend WithEvents NDLink0 As velvatix.UI.QueryLink
    Friend WithEvents NDLink9 As velvatix.UI.QueryLink
    Friend WithEvents NDLink7 As velvatix.UI.QueryLink
    Friend WithEvents NDLink3 As velvatix.UI.QueryLink
    Friend WithEvents NDLink5 As velvatix.UI.QueryLink
    Friend WithEvents NDLink8 As velvatix.UI.QueryLink
    Friend WithEvents NDLink6 As velvatix.UI.QueryLink
    Friend WithEvents NDLink4 As velvatix.UI.QueryLink
    Friend WithEvents NDLink2 As velvatix.UI.QueryLink
    Friend WithEvents JDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DagTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AutoReverseCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents UniqueReferenceCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AssetEntryCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DueDateEntryCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ConversionCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ReportDefinitionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents PrintFormat As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents ExtendedDescTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents CreateWithoutPauseKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents TrefSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TrefSequenceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuppressJournalEntryCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents SuppressJournalEntryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuppressJournalImportCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents SuppressJournalImportLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuppressAccountAllocationCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents SuppressAccountAllocationLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CreateWithoutPauseLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtendedDescTemplateLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
