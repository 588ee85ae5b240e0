Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITVUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CddCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.InterviewerLabel = New Gizmox.WebGUI.Forms.Label
        Me.IvDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.IvTimeLabel = New Gizmox.WebGUI.Forms.Label
        Me.IvPlaceLabel = New Gizmox.WebGUI.Forms.Label
        Me.IvTypeLabel = New Gizmox.WebGUI.Forms.Label
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label
        Me.SummaryLabel = New Gizmox.WebGUI.Forms.Label
        Me.RateLabel = New Gizmox.WebGUI.Forms.Label
        Me.LineNoLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.IvStatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.ApplyToLabel = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label
        Me.ITVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.CddCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.InterviewerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IvDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IvTimeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IvPlaceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IvTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SummaryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.RateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LineNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.IvStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel
        Me.CalendarLink1 = New velvatix.UI.CalendarLink
        Me.CalendarLink2 = New velvatix.UI.CalendarLink
        Me.CalendarLink3 = New velvatix.UI.CalendarLink
        Me.CalendarLink4 = New velvatix.UI.CalendarLink
        Me.CalendarLink5 = New velvatix.UI.CalendarLink
        Me.cddlink = New velvatix.UI.QueryLink
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel
        Me.ApplyToKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ITVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly2.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ApplyToKryptonTextBox)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.cddlink)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.CalendarLink4)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink5)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.Value4KryptonTextBox)
        Me.WP.Controls.Add(Me.Value3KryptonTextBox)
        Me.WP.Controls.Add(Me.Value2KryptonTextBox)
        Me.WP.Controls.Add(Me.Value1KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc4Label)
        Me.WP.Controls.Add(Me.ExtDesc4KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc3Label)
        Me.WP.Controls.Add(Me.ExtDesc3KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc2Label)
        Me.WP.Controls.Add(Me.ExtDesc2KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDesc1Label)
        Me.WP.Controls.Add(Me.ExtDesc1KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate4KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate3KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate2KryptonTextBox)
        Me.WP.Controls.Add(Me.ExtDate1KryptonTextBox)
        Me.WP.Controls.Add(Me.IvStatusLabel)
        Me.WP.Controls.Add(Me.LineNoLabel1)
        Me.WP.Controls.Add(Me.RateLabel)
        Me.WP.Controls.Add(Me.RateKryptonTextBox)
        Me.WP.Controls.Add(Me.SummaryLabel)
        Me.WP.Controls.Add(Me.SummaryKryptonTextBox)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.IvTypeLabel)
        Me.WP.Controls.Add(Me.IvTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.IvPlaceLabel)
        Me.WP.Controls.Add(Me.IvPlaceKryptonTextBox)
        Me.WP.Controls.Add(Me.IvTimeLabel)
        Me.WP.Controls.Add(Me.IvTimeKryptonTextBox)
        Me.WP.Controls.Add(Me.IvDateLabel)
        Me.WP.Controls.Add(Me.IvDateKryptonTextBox)
        Me.WP.Controls.Add(Me.InterviewerLabel)
        Me.WP.Controls.Add(Me.InterviewerKryptonTextBox)
        Me.WP.Controls.Add(Me.ApplyToLabel)
        Me.WP.Controls.Add(Me.CddCodeLabel)
        Me.WP.Controls.Add(Me.CddCodeKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(977, 532)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(979, 610)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CddCodeLabel
        '
        Me.CddCodeLabel.Location = New System.Drawing.Point(12, 58)
        Me.CddCodeLabel.Name = "CddCodeLabel"
        Me.CddCodeLabel.Size = New System.Drawing.Size(150, 19)
        Me.CddCodeLabel.TabIndex = 2
        Me.CddCodeLabel.Text = "Cdd Code:"
        '
        'InterviewerLabel
        '
        Me.InterviewerLabel.Location = New System.Drawing.Point(12, 120)
        Me.InterviewerLabel.Name = "InterviewerLabel"
        Me.InterviewerLabel.Size = New System.Drawing.Size(150, 19)
        Me.InterviewerLabel.TabIndex = 4
        Me.InterviewerLabel.Text = "Interviewer:"
        '
        'IvDateLabel
        '
        Me.IvDateLabel.Location = New System.Drawing.Point(12, 165)
        Me.IvDateLabel.Name = "IvDateLabel"
        Me.IvDateLabel.Size = New System.Drawing.Size(150, 19)
        Me.IvDateLabel.TabIndex = 6
        Me.IvDateLabel.Text = "Iv Date:"
        '
        'IvTimeLabel
        '
        Me.IvTimeLabel.Location = New System.Drawing.Point(358, 165)
        Me.IvTimeLabel.Name = "IvTimeLabel"
        Me.IvTimeLabel.Size = New System.Drawing.Size(112, 19)
        Me.IvTimeLabel.TabIndex = 8
        Me.IvTimeLabel.Text = "Iv Time:"
        '
        'IvPlaceLabel
        '
        Me.IvPlaceLabel.Location = New System.Drawing.Point(12, 193)
        Me.IvPlaceLabel.Name = "IvPlaceLabel"
        Me.IvPlaceLabel.Size = New System.Drawing.Size(150, 19)
        Me.IvPlaceLabel.TabIndex = 10
        Me.IvPlaceLabel.Text = "Iv Place:"
        '
        'IvTypeLabel
        '
        Me.IvTypeLabel.Location = New System.Drawing.Point(601, 22)
        Me.IvTypeLabel.Name = "IvTypeLabel"
        Me.IvTypeLabel.Size = New System.Drawing.Size(93, 19)
        Me.IvTypeLabel.TabIndex = 12
        Me.IvTypeLabel.Text = "Iv Type:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(12, 221)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(150, 19)
        Me.NotesLabel.TabIndex = 14
        Me.NotesLabel.Text = "Notes:"
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Location = New System.Drawing.Point(12, 279)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(150, 19)
        Me.SummaryLabel.TabIndex = 16
        Me.SummaryLabel.Text = "Summary:"
        '
        'RateLabel
        '
        Me.RateLabel.Location = New System.Drawing.Point(12, 350)
        Me.RateLabel.Name = "RateLabel"
        Me.RateLabel.Size = New System.Drawing.Size(150, 19)
        Me.RateLabel.TabIndex = 18
        Me.RateLabel.Text = "Rate:"
        '
        'LineNoLabel1
        '
        Me.LineNoLabel1.Location = New System.Drawing.Point(12, 22)
        Me.LineNoLabel1.Name = "LineNoLabel1"
        Me.LineNoLabel1.Size = New System.Drawing.Size(150, 19)
        Me.LineNoLabel1.TabIndex = 19
        Me.LineNoLabel1.Text = "Line No:"
        '
        'IvStatusLabel
        '
        Me.IvStatusLabel.Location = New System.Drawing.Point(601, 61)
        Me.IvStatusLabel.Name = "IvStatusLabel"
        Me.IvStatusLabel.Size = New System.Drawing.Size(93, 19)
        Me.IvStatusLabel.TabIndex = 20
        Me.IvStatusLabel.Text = "Iv Status:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(362, 61)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(221, 19)
        Me.KryptonLabel10.TabIndex = 203
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(362, 119)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(453, 19)
        Me.KryptonLabel1.TabIndex = 203
        Me.KryptonLabel1.Text = "..."
        '
        'ApplyToLabel
        '
        Me.ApplyToLabel.Location = New System.Drawing.Point(12, 86)
        Me.ApplyToLabel.Name = "ApplyToLabel"
        Me.ApplyToLabel.Size = New System.Drawing.Size(150, 19)
        Me.ApplyToLabel.TabIndex = 2
        Me.ApplyToLabel.Text = "Apply To:"
        '
        'ExtDesc1Label
        '
        Me.ExtDesc1Label.Location = New System.Drawing.Point(12, 405)
        Me.ExtDesc1Label.Name = "ExtDesc1Label"
        Me.ExtDesc1Label.Size = New System.Drawing.Size(150, 19)
        Me.ExtDesc1Label.TabIndex = 30
        Me.ExtDesc1Label.Text = "Ext Desc1:"
        '
        'ExtDesc2Label
        '
        Me.ExtDesc2Label.Location = New System.Drawing.Point(12, 433)
        Me.ExtDesc2Label.Name = "ExtDesc2Label"
        Me.ExtDesc2Label.Size = New System.Drawing.Size(150, 19)
        Me.ExtDesc2Label.TabIndex = 32
        Me.ExtDesc2Label.Text = "Ext Desc2:"
        '
        'ExtDesc3Label
        '
        Me.ExtDesc3Label.Location = New System.Drawing.Point(12, 461)
        Me.ExtDesc3Label.Name = "ExtDesc3Label"
        Me.ExtDesc3Label.Size = New System.Drawing.Size(150, 19)
        Me.ExtDesc3Label.TabIndex = 34
        Me.ExtDesc3Label.Text = "Ext Desc3:"
        '
        'ExtDesc4Label
        '
        Me.ExtDesc4Label.Location = New System.Drawing.Point(12, 489)
        Me.ExtDesc4Label.Name = "ExtDesc4Label"
        Me.ExtDesc4Label.Size = New System.Drawing.Size(150, 19)
        Me.ExtDesc4Label.TabIndex = 36
        Me.ExtDesc4Label.Text = "Ext Desc4:"
        '
        'ITVBindingSource
        '
        Me.ITVBindingSource.DataSource = GetType(velvatix.BO.HR.ITV)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ITVBindingSource, True)
        '
        'CddCodeKryptonTextBox
        '
        Me.CddCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "CddCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CddCodeKryptonTextBox.Location = New System.Drawing.Point(180, 58)
        Me.CddCodeKryptonTextBox.Name = "CddCodeKryptonTextBox"
        Me.CddCodeKryptonTextBox.Size = New System.Drawing.Size(153, 22)
        Me.CddCodeKryptonTextBox.TabIndex = 2
        '
        'InterviewerKryptonTextBox
        '
        Me.InterviewerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Interviewer", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InterviewerKryptonTextBox.Location = New System.Drawing.Point(180, 117)
        Me.InterviewerKryptonTextBox.Name = "InterviewerKryptonTextBox"
        Me.InterviewerKryptonTextBox.Size = New System.Drawing.Size(153, 22)
        Me.InterviewerKryptonTextBox.TabIndex = 4
        '
        'IvDateKryptonTextBox
        '
        Me.IvDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "IvDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IvDateKryptonTextBox.Location = New System.Drawing.Point(180, 165)
        Me.IvDateKryptonTextBox.Name = "IvDateKryptonTextBox"
        Me.IvDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IvDateKryptonTextBox.TabIndex = 5
        Me.IvDateKryptonTextBox.Tag = ""
        '
        'IvTimeKryptonTextBox
        '
        Me.IvTimeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "IvTime", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IvTimeKryptonTextBox.Location = New System.Drawing.Point(473, 165)
        Me.IvTimeKryptonTextBox.Name = "IvTimeKryptonTextBox"
        Me.IvTimeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IvTimeKryptonTextBox.TabIndex = 6
        '
        'IvPlaceKryptonTextBox
        '
        Me.IvPlaceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "IvPlace", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IvPlaceKryptonTextBox.Location = New System.Drawing.Point(180, 193)
        Me.IvPlaceKryptonTextBox.Name = "IvPlaceKryptonTextBox"
        Me.IvPlaceKryptonTextBox.Size = New System.Drawing.Size(637, 22)
        Me.IvPlaceKryptonTextBox.TabIndex = 7
        '
        'IvTypeKryptonTextBox
        '
        Me.IvTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "IvType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IvTypeKryptonTextBox.Location = New System.Drawing.Point(717, 22)
        Me.IvTypeKryptonTextBox.Name = "IvTypeKryptonTextBox"
        Me.IvTypeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IvTypeKryptonTextBox.TabIndex = 1
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(180, 221)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(637, 22)
        Me.NotesKryptonTextBox.TabIndex = 8
        '
        'SummaryKryptonTextBox
        '
        Me.SummaryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Summary", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SummaryKryptonTextBox.Location = New System.Drawing.Point(180, 269)
        Me.SummaryKryptonTextBox.Multiline = True
        Me.SummaryKryptonTextBox.Name = "SummaryKryptonTextBox"
        Me.SummaryKryptonTextBox.Size = New System.Drawing.Size(637, 75)
        Me.SummaryKryptonTextBox.TabIndex = 9
        '
        'RateKryptonTextBox
        '
        Me.RateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Rate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RateKryptonTextBox.Location = New System.Drawing.Point(178, 350)
        Me.RateKryptonTextBox.Name = "RateKryptonTextBox"
        Me.RateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RateKryptonTextBox.TabIndex = 10
        '
        'LineNoKryptonTextBox
        '
        Me.LineNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoKryptonTextBox.Location = New System.Drawing.Point(15, 11)
        Me.LineNoKryptonTextBox.Name = "LineNoKryptonTextBox"
        Me.LineNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LineNoKryptonTextBox.TabIndex = 0
        '
        'IvStatusKryptonTextBox
        '
        Me.IvStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "IvStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IvStatusKryptonTextBox.Location = New System.Drawing.Point(11, 9)
        Me.IvStatusKryptonTextBox.Name = "IvStatusKryptonTextBox"
        Me.IvStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IvStatusKryptonTextBox.TabIndex = 6
        '
        'ExtDate1KryptonTextBox
        '
        Me.ExtDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDate1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate1KryptonTextBox.Location = New System.Drawing.Point(715, 405)
        Me.ExtDate1KryptonTextBox.Name = "ExtDate1KryptonTextBox"
        Me.ExtDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate1KryptonTextBox.TabIndex = 12
        Me.ExtDate1KryptonTextBox.Tag = ""
        '
        'ExtDate2KryptonTextBox
        '
        Me.ExtDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDate2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate2KryptonTextBox.Location = New System.Drawing.Point(715, 433)
        Me.ExtDate2KryptonTextBox.Name = "ExtDate2KryptonTextBox"
        Me.ExtDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate2KryptonTextBox.TabIndex = 15
        Me.ExtDate2KryptonTextBox.Tag = ""
        '
        'ExtDate3KryptonTextBox
        '
        Me.ExtDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDate3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate3KryptonTextBox.Location = New System.Drawing.Point(715, 461)
        Me.ExtDate3KryptonTextBox.Name = "ExtDate3KryptonTextBox"
        Me.ExtDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate3KryptonTextBox.TabIndex = 18
        Me.ExtDate3KryptonTextBox.Tag = ""
        '
        'ExtDate4KryptonTextBox
        '
        Me.ExtDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDate4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDate4KryptonTextBox.Location = New System.Drawing.Point(715, 489)
        Me.ExtDate4KryptonTextBox.Name = "ExtDate4KryptonTextBox"
        Me.ExtDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ExtDate4KryptonTextBox.TabIndex = 21
        Me.ExtDate4KryptonTextBox.Tag = ""
        '
        'ExtDesc1KryptonTextBox
        '
        Me.ExtDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDesc1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc1KryptonTextBox.Location = New System.Drawing.Point(178, 405)
        Me.ExtDesc1KryptonTextBox.MaxLength = 100
        Me.ExtDesc1KryptonTextBox.Name = "ExtDesc1KryptonTextBox"
        Me.ExtDesc1KryptonTextBox.Size = New System.Drawing.Size(531, 22)
        Me.ExtDesc1KryptonTextBox.TabIndex = 11
        '
        'ExtDesc2KryptonTextBox
        '
        Me.ExtDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDesc2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc2KryptonTextBox.Location = New System.Drawing.Point(178, 433)
        Me.ExtDesc2KryptonTextBox.MaxLength = 100
        Me.ExtDesc2KryptonTextBox.Name = "ExtDesc2KryptonTextBox"
        Me.ExtDesc2KryptonTextBox.Size = New System.Drawing.Size(531, 22)
        Me.ExtDesc2KryptonTextBox.TabIndex = 14
        '
        'ExtDesc3KryptonTextBox
        '
        Me.ExtDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDesc3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc3KryptonTextBox.Location = New System.Drawing.Point(178, 461)
        Me.ExtDesc3KryptonTextBox.MaxLength = 100
        Me.ExtDesc3KryptonTextBox.Name = "ExtDesc3KryptonTextBox"
        Me.ExtDesc3KryptonTextBox.Size = New System.Drawing.Size(531, 22)
        Me.ExtDesc3KryptonTextBox.TabIndex = 17
        '
        'ExtDesc4KryptonTextBox
        '
        Me.ExtDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ExtDesc4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc4KryptonTextBox.Location = New System.Drawing.Point(178, 489)
        Me.ExtDesc4KryptonTextBox.MaxLength = 100
        Me.ExtDesc4KryptonTextBox.Name = "ExtDesc4KryptonTextBox"
        Me.ExtDesc4KryptonTextBox.Size = New System.Drawing.Size(531, 22)
        Me.ExtDesc4KryptonTextBox.TabIndex = 20
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(844, 405)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value1KryptonTextBox.TabIndex = 13
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(844, 433)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value2KryptonTextBox.TabIndex = 16
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(844, 461)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value3KryptonTextBox.TabIndex = 19
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(844, 489)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Value4KryptonTextBox.TabIndex = 22
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.LineNoKryptonTextBox)
        Me.readonly2.Location = New System.Drawing.Point(165, 11)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(126, 44)
        Me.readonly2.TabIndex = 0
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ExtDate1KryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(815, 405)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 202
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ExtDate2KryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(815, 433)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 202
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ExtDate3KryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(815, 461)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 202
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ExtDate4KryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(815, 489)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 202
        Me.CalendarLink4.TabStop = False
        '
        'CalendarLink5
        '
        Me.CalendarLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink5.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink5.DateTextBox = Me.IvDateKryptonTextBox
        Me.CalendarLink5.LinkLabel = Nothing
        Me.CalendarLink5.Location = New System.Drawing.Point(280, 165)
        Me.CalendarLink5.Name = "CalendarLink5"
        Me.CalendarLink5.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink5.TabIndex = 202
        Me.CalendarLink5.TabStop = False
        '
        'cddlink
        '
        Me.cddlink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.cddlink.BackColor = System.Drawing.Color.Transparent
        Me.cddlink.DescriptionLabel = Me.KryptonLabel10
        Me.cddlink.LinkLabel = Nothing
        Me.cddlink.LinkSourceCode = "00"
        Me.cddlink.LinkTextBox = Me.CddCodeKryptonTextBox
        Me.cddlink.Location = New System.Drawing.Point(340, 58)
        Me.cddlink.Name = "cddlink"
        Me.cddlink.Prompt = ""
        Me.cddlink.Size = New System.Drawing.Size(27, 23)
        Me.cddlink.TabIndex = 204
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.InterviewerKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(340, 116)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 204
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.IvStatusKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(706, 52)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(132, 36)
        Me.readonly1.TabIndex = 205
        '
        'ApplyToKryptonTextBox
        '
        Me.ApplyToKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ITVBindingSource, "ApplyTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyToKryptonTextBox.Location = New System.Drawing.Point(180, 86)
        Me.ApplyToKryptonTextBox.Name = "ApplyToKryptonTextBox"
        Me.ApplyToKryptonTextBox.Size = New System.Drawing.Size(393, 22)
        Me.ApplyToKryptonTextBox.TabIndex = 3
        '
        'ITVUI
        '
        Me.Size = New System.Drawing.Size(979, 610)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ITVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly2.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ITVBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ExtDate4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDate1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IvStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SummaryKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IvTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IvPlaceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IvTimeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IvDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InterviewerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CddCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDesc1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink5 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents cddlink As velvatix.UI.QueryLink
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ExtDesc4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApplyToKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvStatusLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SummaryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvPlaceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvTimeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IvDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InterviewerLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApplyToLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CddCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh

End Class
End Namespace
