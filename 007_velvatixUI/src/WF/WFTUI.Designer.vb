Namespace WF
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WFTUI
    Inherits UIGenPart

    'Component overrides dispose to clean up the component list.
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
        Me.TaskIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WfCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TaskDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.TaskStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WfStepLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TimingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ProcessingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.WorkflowItemLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WFTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.TaskIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WfCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WfStepKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TaskDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProcessedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ProcessedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TaskStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.CalendarLink5 = New velvatix.UI.CalendarLink()
        Me.CalendarLink6 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WorkflowItemKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.WFTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.WorkflowItemKryptonTextBox)
        Me.WP.Controls.Add(Me.CalendarLink6)
        Me.WP.Controls.Add(Me.CalendarLink4)
        Me.WP.Controls.Add(Me.CalendarLink5)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.ExtDate4Label)
        Me.WP.Controls.Add(Me.ExtDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate3Label)
        Me.WP.Controls.Add(Me.ExtDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate2Label)
        Me.WP.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate1Label)
        Me.WP.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.DueDateLabel)
        Me.WP.Controls.Add(Me.DueDateKryptonTextBox)
        Me.WP.Controls.Add(Me.TaskDateLabel)
        Me.WP.Controls.Add(Me.TaskDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ProcessingLabel)
        Me.WP.Controls.Add(Me.TimingLabel)
        Me.WP.Controls.Add(Me.WorkflowItemLabel)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.WfStepKryptonTextBox)
        Me.WP.Controls.Add(Me.WfStepLabel)
        Me.WP.Controls.Add(Me.WfCodeLabel)
        Me.WP.Controls.Add(Me.WfCodeKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(876, 540)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(878, 617)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'TaskIdLabel
        '
        Me.TaskIdLabel.AutoSize = True
        Me.TaskIdLabel.Location = New System.Drawing.Point(19, 16)
        Me.TaskIdLabel.Name = "TaskIdLabel"
        Me.TaskIdLabel.Size = New System.Drawing.Size(59, 23)
        Me.TaskIdLabel.TabIndex = 0
        Me.TaskIdLabel.Text = "Task Id:"
        '
        'WfCodeLabel
        '
        Me.WfCodeLabel.AutoSize = True
        Me.WfCodeLabel.Location = New System.Drawing.Point(19, 72)
        Me.WfCodeLabel.Name = "WfCodeLabel"
        Me.WfCodeLabel.Size = New System.Drawing.Size(70, 23)
        Me.WfCodeLabel.TabIndex = 2
        Me.WfCodeLabel.Text = "Wf Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.AutoSize = True
        Me.DescriptnLabel.Location = New System.Drawing.Point(19, 133)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(75, 23)
        Me.DescriptnLabel.TabIndex = 5
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'TaskDateLabel
        '
        Me.TaskDateLabel.AutoSize = True
        Me.TaskDateLabel.Location = New System.Drawing.Point(19, 272)
        Me.TaskDateLabel.Name = "TaskDateLabel"
        Me.TaskDateLabel.Size = New System.Drawing.Size(76, 23)
        Me.TaskDateLabel.TabIndex = 7
        Me.TaskDateLabel.Text = "Task Date:"
        '
        'ProcessedByLabel
        '
        Me.ProcessedByLabel.AutoSize = True
        Me.ProcessedByLabel.Location = New System.Drawing.Point(16, 13)
        Me.ProcessedByLabel.Name = "ProcessedByLabel"
        Me.ProcessedByLabel.Size = New System.Drawing.Size(97, 23)
        Me.ProcessedByLabel.TabIndex = 9
        Me.ProcessedByLabel.Text = "Processed By:"
        '
        'ProcessedDateLabel
        '
        Me.ProcessedDateLabel.AutoSize = True
        Me.ProcessedDateLabel.Location = New System.Drawing.Point(507, 10)
        Me.ProcessedDateLabel.Name = "ProcessedDateLabel"
        Me.ProcessedDateLabel.Size = New System.Drawing.Size(112, 23)
        Me.ProcessedDateLabel.TabIndex = 11
        Me.ProcessedDateLabel.Text = "Processed Date:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(16, 45)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(52, 23)
        Me.NotesLabel.TabIndex = 13
        Me.NotesLabel.Text = "Notes:"
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Location = New System.Drawing.Point(19, 306)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(74, 23)
        Me.DueDateLabel.TabIndex = 15
        Me.DueDateLabel.Text = "Due Date:"
        '
        'ExtDate1Label
        '
        Me.ExtDate1Label.AutoSize = True
        Me.ExtDate1Label.Location = New System.Drawing.Point(510, 273)
        Me.ExtDate1Label.Name = "ExtDate1Label"
        Me.ExtDate1Label.Size = New System.Drawing.Size(75, 23)
        Me.ExtDate1Label.TabIndex = 17
        Me.ExtDate1Label.Text = "Ext Date1:"
        '
        'ExtDate2Label
        '
        Me.ExtDate2Label.AutoSize = True
        Me.ExtDate2Label.Location = New System.Drawing.Point(510, 306)
        Me.ExtDate2Label.Name = "ExtDate2Label"
        Me.ExtDate2Label.Size = New System.Drawing.Size(75, 23)
        Me.ExtDate2Label.TabIndex = 19
        Me.ExtDate2Label.Text = "Ext Date2:"
        '
        'ExtDate3Label
        '
        Me.ExtDate3Label.AutoSize = True
        Me.ExtDate3Label.Location = New System.Drawing.Point(510, 339)
        Me.ExtDate3Label.Name = "ExtDate3Label"
        Me.ExtDate3Label.Size = New System.Drawing.Size(75, 23)
        Me.ExtDate3Label.TabIndex = 21
        Me.ExtDate3Label.Text = "Ext Date3:"
        '
        'ExtDate4Label
        '
        Me.ExtDate4Label.AutoSize = True
        Me.ExtDate4Label.Location = New System.Drawing.Point(510, 372)
        Me.ExtDate4Label.Name = "ExtDate4Label"
        Me.ExtDate4Label.Size = New System.Drawing.Size(75, 23)
        Me.ExtDate4Label.TabIndex = 23
        Me.ExtDate4Label.Text = "Ext Date4:"
        '
        'TaskStatusLabel
        '
        Me.TaskStatusLabel.AutoSize = True
        Me.TaskStatusLabel.Location = New System.Drawing.Point(510, 16)
        Me.TaskStatusLabel.Name = "TaskStatusLabel"
        Me.TaskStatusLabel.Size = New System.Drawing.Size(85, 23)
        Me.TaskStatusLabel.TabIndex = 25
        Me.TaskStatusLabel.Text = "Task Status:"
        '
        'WfStepLabel
        '
        Me.WfStepLabel.AutoSize = True
        Me.WfStepLabel.Location = New System.Drawing.Point(19, 104)
        Me.WfStepLabel.Name = "WfStepLabel"
        Me.WfStepLabel.Size = New System.Drawing.Size(43, 23)
        Me.WfStepLabel.TabIndex = 2
        Me.WfStepLabel.Text = "Step:"
        '
        'TimingLabel
        '
        Me.TimingLabel.AutoSize = True
        Me.TimingLabel.CustomStyle = "stTitle"
        Me.TimingLabel.Location = New System.Drawing.Point(19, 223)
        Me.TimingLabel.Name = "TimingLabel"
        Me.TimingLabel.Size = New System.Drawing.Size(93, 34)
        Me.TimingLabel.TabIndex = 5
        Me.TimingLabel.Text = "Timing:"
        '
        'ProcessingLabel
        '
        Me.ProcessingLabel.AutoSize = True
        Me.ProcessingLabel.CustomStyle = "stTitle"
        Me.ProcessingLabel.Location = New System.Drawing.Point(19, 398)
        Me.ProcessingLabel.Name = "ProcessingLabel"
        Me.ProcessingLabel.Size = New System.Drawing.Size(131, 34)
        Me.ProcessingLabel.TabIndex = 5
        Me.ProcessingLabel.Text = "Processing:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(314, 66)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(493, 26)
        Me.KryptonLabel12.TabIndex = 168
        Me.KryptonLabel12.Text = "..."
        '
        'WorkflowItemLabel
        '
        Me.WorkflowItemLabel.AutoSize = True
        Me.WorkflowItemLabel.Location = New System.Drawing.Point(20, 178)
        Me.WorkflowItemLabel.Name = "WorkflowItemLabel"
        Me.WorkflowItemLabel.Size = New System.Drawing.Size(108, 23)
        Me.WorkflowItemLabel.TabIndex = 5
        Me.WorkflowItemLabel.Text = "Workflow Item:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(314, 98)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(514, 29)
        Me.KryptonLabel1.TabIndex = 170
        Me.KryptonLabel1.Text = "..."
        '
        'WFTBindingSource
        '
        Me.WFTBindingSource.DataSource = GetType(velvatix.BO.WF.WFT)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.WFTBindingSource, True)
        '
        'TaskIdKryptonTextBox
        '
        Me.TaskIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "TaskId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaskIdKryptonTextBox.Location = New System.Drawing.Point(156, 16)
        Me.TaskIdKryptonTextBox.Name = "TaskIdKryptonTextBox"
        Me.TaskIdKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.TaskIdKryptonTextBox.TabIndex = 0
        '
        'WfCodeKryptonTextBox
        '
        Me.WfCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "WfCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WfCodeKryptonTextBox.Location = New System.Drawing.Point(156, 69)
        Me.WfCodeKryptonTextBox.Name = "WfCodeKryptonTextBox"
        Me.WfCodeKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.WfCodeKryptonTextBox.TabIndex = 1
        '
        'WfStepKryptonTextBox
        '
        Me.WfStepKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "WfStep", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WfStepKryptonTextBox.Location = New System.Drawing.Point(156, 101)
        Me.WfStepKryptonTextBox.Name = "WfStepKryptonTextBox"
        Me.WfStepKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.WfStepKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(156, 133)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(666, 26)
        Me.DescriptnKryptonTextBox.TabIndex = 3
        '
        'TaskDateKryptonTextBox
        '
        Me.TaskDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "TaskDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaskDateKryptonTextBox.Location = New System.Drawing.Point(157, 269)
        Me.TaskDateKryptonTextBox.Name = "TaskDateKryptonTextBox"
        Me.TaskDateKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.TaskDateKryptonTextBox.TabIndex = 5
        Me.TaskDateKryptonTextBox.Tag = ""
        '
        'ProcessedByKryptonTextBox
        '
        Me.ProcessedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ProcessedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProcessedByKryptonTextBox.Location = New System.Drawing.Point(153, 10)
        Me.ProcessedByKryptonTextBox.Name = "ProcessedByKryptonTextBox"
        Me.ProcessedByKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.ProcessedByKryptonTextBox.TabIndex = 0
        '
        'ProcessedDateKryptonTextBox
        '
        Me.ProcessedDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ProcessedDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ProcessedDateKryptonTextBox.Location = New System.Drawing.Point(719, 9)
        Me.ProcessedDateKryptonTextBox.Name = "ProcessedDateKryptonTextBox"
        Me.ProcessedDateKryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.ProcessedDateKryptonTextBox.TabIndex = 1
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(153, 41)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(666, 26)
        Me.NotesKryptonTextBox.TabIndex = 2
        '
        'DueDateKryptonTextBox
        '
        Me.DueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateKryptonTextBox.Location = New System.Drawing.Point(157, 302)
        Me.DueDateKryptonTextBox.Name = "DueDateKryptonTextBox"
        Me.DueDateKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.DueDateKryptonTextBox.TabIndex = 6
        Me.DueDateKryptonTextBox.Tag = ""
        '
        'ExtDate1KryptonTextBox
        '
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(722, 270)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.ExtDate1KryptonTextBox.TabIndex = 7
        Me.ExtDate1KryptonTextBox.Tag = ""
        '
        'ExtDate2KryptonTextBox
        '
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(722, 303)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.ExtDate2KryptonTextBox.TabIndex = 8
        Me.ExtDate2KryptonTextBox.Tag = ""
        '
        'ExtDate3KryptonTextBox
        '
        Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(722, 336)
        Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
        Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.ExtDate3KryptonTextBox.TabIndex = 9
        Me.ExtDate3KryptonTextBox.Tag = ""
        '
        'ExtDate4KryptonTextBox
        '
        Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(722, 369)
        Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
        Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.ExtDate4KryptonTextBox.TabIndex = 10
        Me.ExtDate4KryptonTextBox.Tag = ""
        '
        'TaskStatusKryptonTextBox
        '
        Me.TaskStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "TaskStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaskStatusKryptonTextBox.Location = New System.Drawing.Point(722, 16)
        Me.TaskStatusKryptonTextBox.Name = "TaskStatusKryptonTextBox"
        Me.TaskStatusKryptonTextBox.Size = New System.Drawing.Size(100, 26)
        Me.TaskStatusKryptonTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.TaskStatusLabel)
        Me.key.Controls.Add(Me.TaskStatusKryptonTextBox)
        Me.key.Controls.Add(Me.TaskIdLabel)
        Me.key.Controls.Add(Me.TaskIdKryptonTextBox)
        Me.key.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.key.Location = New System.Drawing.Point(0, 0)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(876, 53)
        Me.key.TabIndex = 0
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.NotesLabel)
        Me.readonly1.Controls.Add(Me.NotesKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ProcessedDateLabel)
        Me.readonly1.Controls.Add(Me.ProcessedDateKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ProcessedByLabel)
        Me.readonly1.Controls.Add(Me.ProcessedByKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(3, 443)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(853, 78)
        Me.readonly1.TabIndex = 11
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "WHD"
        Me.QueryLink7.LinkTextBox = Me.WfCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(280, 69)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 169
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "00"
        Me.QueryLink1.LinkTextBox = Me.WfStepKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(280, 104)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 171
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.TaskDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(274, 269)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 172
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.DueDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(274, 302)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 173
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExtDate1KryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(822, 270)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 173
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ExtDate2KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(822, 303)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 173
        Me.CalendarLink4.TabStop = False
        '
        'CalendarLink5
        '
        Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.ExtDate3KryptonTextBox
        Me.CalendarLink5.LinkLabel = Nothing
        Me.CalendarLink5.Location = New System.Drawing.Point(822, 336)
        Me.CalendarLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 173
        Me.CalendarLink5.TabStop = False
        '
        'CalendarLink6
        '
        Me.CalendarLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink6.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink6.DateTextBox = Me.ExtDate4KryptonTextBox
        Me.CalendarLink6.LinkLabel = Nothing
        Me.CalendarLink6.Location = New System.Drawing.Point(822, 369)
        Me.CalendarLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink6.Name = "CalendarLink6"
        Me.CalendarLink6.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink6.TabIndex = 173
        Me.CalendarLink6.TabStop = False
        '
        'WorkflowItemKryptonTextBox
        '
        Me.WorkflowItemKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.WFTBindingSource, "WorkflowItem", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WorkflowItemKryptonTextBox.Location = New System.Drawing.Point(156, 178)
        Me.WorkflowItemKryptonTextBox.Name = "WorkflowItemKryptonTextBox"
        Me.WorkflowItemKryptonTextBox.Size = New System.Drawing.Size(117, 26)
        Me.WorkflowItemKryptonTextBox.TabIndex = 4
        '
        'WFTUI
        '
        Me.Size = New System.Drawing.Size(878, 617)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.WFTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TaskIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WFTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents WfCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WfStepKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TaskStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ProcessedDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ProcessedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TaskDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink7 As QueryLink
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents CalendarLink6 As CalendarLink
    Friend WithEvents CalendarLink4 As CalendarLink
    Friend WithEvents CalendarLink5 As CalendarLink
    Friend WithEvents CalendarLink3 As CalendarLink
    Friend WithEvents CalendarLink2 As CalendarLink
    Friend WithEvents CalendarLink1 As CalendarLink
    Friend WithEvents BindingSourceRefresh1 As Global.velvatix.UI.BindingSourceRefresh
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkflowItemKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProcessedDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProcessedByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TaskStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TaskIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDate1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TaskDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ProcessingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TimingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WorkflowItemLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WfStepLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WfCodeLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
