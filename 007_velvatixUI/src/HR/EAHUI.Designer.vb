Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EAHUI
    Inherits UIGenPart

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ApprStatusLabel = New Gizmox.WebGUI.Forms.Label
        Me.AppraisalNoLabel = New Gizmox.WebGUI.Forms.Label
        Me.AppraisalDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.PerformanceReviewCycleLabel = New Gizmox.WebGUI.Forms.Label
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label
        Me.SuperiorLabel = New Gizmox.WebGUI.Forms.Label
        Me.SuperiorPositionLabel = New Gizmox.WebGUI.Forms.Label
        Me.SuperiorWloIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.WloIdLabel = New Gizmox.WebGUI.Forms.Label
        Me.YearInPositionLabel = New Gizmox.WebGUI.Forms.Label
        Me.AppraisalNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EAHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AppraisalDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.PerformanceReviewCycleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SuperiorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SuperiorPositionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.SuperiorWloIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.WloIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.YearInPositionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.TdateLink = New velvatix.UI.CalendarLink
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label
        Me.T9Link = New velvatix.UI.QueryLink
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink3 = New velvatix.UI.QueryLink
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink4 = New velvatix.UI.QueryLink
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label
        Me.AppraisalTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.AppraisalTypeLabel = New Gizmox.WebGUI.Forms.Label
        Me.ApprStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.DueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CalendarLink1 = New velvatix.UI.CalendarLink
        Me.DueDateLabel = New Gizmox.WebGUI.Forms.Label
        Me.UserDataKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.lbDescriptn = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EAHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.UserDataKryptonTextBox)
        Me.WP.Controls.Add(Me.DueDateKryptonTextBox)
        Me.WP.Controls.Add(Me.ApprStatusLabel)
        Me.WP.Controls.Add(Me.ApprStatusKryptonTextBox)
        Me.WP.Controls.Add(Me.AppraisalTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.T9Link)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.TdateLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.YearInPositionLabel)
        Me.WP.Controls.Add(Me.YearInPositionKryptonTextBox)
        Me.WP.Controls.Add(Me.WloIdLabel)
        Me.WP.Controls.Add(Me.WloIdKryptonTextBox)
        Me.WP.Controls.Add(Me.lbDescriptn)
        Me.WP.Controls.Add(Me.SuperiorWloIdLabel)
        Me.WP.Controls.Add(Me.SuperiorWloIdKryptonTextBox)
        Me.WP.Controls.Add(Me.SuperiorPositionLabel)
        Me.WP.Controls.Add(Me.SuperiorPositionKryptonTextBox)
        Me.WP.Controls.Add(Me.SuperiorLabel)
        Me.WP.Controls.Add(Me.SuperiorKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.PerformanceReviewCycleLabel)
        Me.WP.Controls.Add(Me.PerformanceReviewCycleKryptonTextBox)
        Me.WP.Controls.Add(Me.AppraisalTypeLabel)
        Me.WP.Controls.Add(Me.DueDateLabel)
        Me.WP.Controls.Add(Me.AppraisalDateLabel)
        Me.WP.Controls.Add(Me.AppraisalDateKryptonTextBox)
        Me.WP.Size = New System.Drawing.Size(820, 484)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(822, 561)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ApprStatusLabel
        '
        Me.ApprStatusLabel.AutoSize = True
        Me.ApprStatusLabel.Location = New System.Drawing.Point(19, 62)
        Me.ApprStatusLabel.Name = "ApprStatusLabel"
        Me.ApprStatusLabel.Size = New System.Drawing.Size(71, 19)
        Me.ApprStatusLabel.TabIndex = 120
        Me.ApprStatusLabel.Text = "Appr Status:"
        '
        'AppraisalNoLabel
        '
        Me.AppraisalNoLabel.AutoSize = True
        Me.AppraisalNoLabel.Location = New System.Drawing.Point(17, 10)
        Me.AppraisalNoLabel.Name = "AppraisalNoLabel"
        Me.AppraisalNoLabel.Size = New System.Drawing.Size(77, 19)
        Me.AppraisalNoLabel.TabIndex = 0
        Me.AppraisalNoLabel.Text = "Appraisal No:"
        '
        'AppraisalDateLabel
        '
        Me.AppraisalDateLabel.AutoSize = True
        Me.AppraisalDateLabel.Location = New System.Drawing.Point(17, 260)
        Me.AppraisalDateLabel.Name = "AppraisalDateLabel"
        Me.AppraisalDateLabel.Size = New System.Drawing.Size(86, 19)
        Me.AppraisalDateLabel.TabIndex = 2
        Me.AppraisalDateLabel.Text = "Appraisal Date:"
        '
        'PerformanceReviewCycleLabel
        '
        Me.PerformanceReviewCycleLabel.AutoSize = True
        Me.PerformanceReviewCycleLabel.Location = New System.Drawing.Point(17, 288)
        Me.PerformanceReviewCycleLabel.Name = "PerformanceReviewCycleLabel"
        Me.PerformanceReviewCycleLabel.Size = New System.Drawing.Size(144, 19)
        Me.PerformanceReviewCycleLabel.TabIndex = 4
        Me.PerformanceReviewCycleLabel.Text = "Performance Review Cycle:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.AutoSize = True
        Me.EmplCodeLabel.Location = New System.Drawing.Point(17, 103)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 6
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'SuperiorLabel
        '
        Me.SuperiorLabel.AutoSize = True
        Me.SuperiorLabel.Location = New System.Drawing.Point(19, 349)
        Me.SuperiorLabel.Name = "SuperiorLabel"
        Me.SuperiorLabel.Size = New System.Drawing.Size(55, 19)
        Me.SuperiorLabel.TabIndex = 8
        Me.SuperiorLabel.Text = "Superior:"
        '
        'SuperiorPositionLabel
        '
        Me.SuperiorPositionLabel.AutoSize = True
        Me.SuperiorPositionLabel.Location = New System.Drawing.Point(17, 380)
        Me.SuperiorPositionLabel.Name = "SuperiorPositionLabel"
        Me.SuperiorPositionLabel.Size = New System.Drawing.Size(98, 19)
        Me.SuperiorPositionLabel.TabIndex = 10
        Me.SuperiorPositionLabel.Text = "Superior Position:"
        '
        'SuperiorWloIdLabel
        '
        Me.SuperiorWloIdLabel.AutoSize = True
        Me.SuperiorWloIdLabel.Location = New System.Drawing.Point(17, 405)
        Me.SuperiorWloIdLabel.Name = "SuperiorWloIdLabel"
        Me.SuperiorWloIdLabel.Size = New System.Drawing.Size(91, 19)
        Me.SuperiorWloIdLabel.TabIndex = 12
        Me.SuperiorWloIdLabel.Text = "Superior Wlo Id:"
        '
        'WloIdLabel
        '
        Me.WloIdLabel.AutoSize = True
        Me.WloIdLabel.Location = New System.Drawing.Point(17, 131)
        Me.WloIdLabel.Name = "WloIdLabel"
        Me.WloIdLabel.Size = New System.Drawing.Size(45, 19)
        Me.WloIdLabel.TabIndex = 14
        Me.WloIdLabel.Text = "Wlo Id:"
        '
        'YearInPositionLabel
        '
        Me.YearInPositionLabel.AutoSize = True
        Me.YearInPositionLabel.Location = New System.Drawing.Point(17, 159)
        Me.YearInPositionLabel.Name = "YearInPositionLabel"
        Me.YearInPositionLabel.Size = New System.Drawing.Size(90, 19)
        Me.YearInPositionLabel.TabIndex = 16
        Me.YearInPositionLabel.Text = "Year In Position:"
        '
        'AppraisalNoKryptonTextBox
        '
        Me.AppraisalNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "AppraisalNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AppraisalNoKryptonTextBox.Location = New System.Drawing.Point(246, 10)
        Me.AppraisalNoKryptonTextBox.Name = "AppraisalNoKryptonTextBox"
        Me.AppraisalNoKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AppraisalNoKryptonTextBox.TabIndex = 0
        '
        'EAHBindingSource
        '
        Me.EAHBindingSource.DataSource = GetType(velvatix.BO.HR.EAH)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EAHBindingSource, True)
        '
        'AppraisalDateKryptonTextBox
        '
        Me.AppraisalDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "AppraisalDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AppraisalDateKryptonTextBox.Location = New System.Drawing.Point(246, 257)
        Me.AppraisalDateKryptonTextBox.Name = "AppraisalDateKryptonTextBox"
        Me.AppraisalDateKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AppraisalDateKryptonTextBox.TabIndex = 6
        Me.AppraisalDateKryptonTextBox.Tag = ""
        '
        'PerformanceReviewCycleKryptonTextBox
        '
        Me.PerformanceReviewCycleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "PerformanceReviewCycle", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PerformanceReviewCycleKryptonTextBox.Location = New System.Drawing.Point(246, 285)
        Me.PerformanceReviewCycleKryptonTextBox.Name = "PerformanceReviewCycleKryptonTextBox"
        Me.PerformanceReviewCycleKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.PerformanceReviewCycleKryptonTextBox.TabIndex = 8
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(246, 103)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 2
        '
        'SuperiorKryptonTextBox
        '
        Me.SuperiorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "Superior", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuperiorKryptonTextBox.Location = New System.Drawing.Point(246, 349)
        Me.SuperiorKryptonTextBox.Name = "SuperiorKryptonTextBox"
        Me.SuperiorKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.SuperiorKryptonTextBox.TabIndex = 9
        '
        'SuperiorPositionKryptonTextBox
        '
        Me.SuperiorPositionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "SuperiorPosition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuperiorPositionKryptonTextBox.Location = New System.Drawing.Point(246, 377)
        Me.SuperiorPositionKryptonTextBox.Name = "SuperiorPositionKryptonTextBox"
        Me.SuperiorPositionKryptonTextBox.Size = New System.Drawing.Size(460, 22)
        Me.SuperiorPositionKryptonTextBox.TabIndex = 10
        '
        'SuperiorWloIdKryptonTextBox
        '
        Me.SuperiorWloIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "SuperiorWloId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SuperiorWloIdKryptonTextBox.Location = New System.Drawing.Point(246, 405)
        Me.SuperiorWloIdKryptonTextBox.Name = "SuperiorWloIdKryptonTextBox"
        Me.SuperiorWloIdKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.SuperiorWloIdKryptonTextBox.TabIndex = 11
        '
        'WloIdKryptonTextBox
        '
        Me.WloIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "WloId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WloIdKryptonTextBox.Location = New System.Drawing.Point(246, 131)
        Me.WloIdKryptonTextBox.Name = "WloIdKryptonTextBox"
        Me.WloIdKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.WloIdKryptonTextBox.TabIndex = 3
        '
        'YearInPositionKryptonTextBox
        '
        Me.YearInPositionKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "YearInPosition", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.YearInPositionKryptonTextBox.Location = New System.Drawing.Point(246, 159)
        Me.YearInPositionKryptonTextBox.Name = "YearInPositionKryptonTextBox"
        Me.YearInPositionKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.YearInPositionKryptonTextBox.TabIndex = 4
        '
        'key
        '
        Me.key.Controls.Add(Me.AppraisalNoLabel)
        Me.key.Controls.Add(Me.AppraisalNoKryptonTextBox)
        Me.key.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.key.Location = New System.Drawing.Point(0, 0)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(820, 42)
        Me.key.TabIndex = 0
        '
        'TdateLink
        '
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.AppraisalDateKryptonTextBox
        Me.TdateLink.LinkLabel = Nothing
        Me.TdateLink.Location = New System.Drawing.Point(380, 257)
        Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(22, 22)
        Me.TdateLink.TabIndex = 117
        Me.TdateLink.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "Period"
        Me.QueryLink2.LinkTextBox = Me.PerformanceReviewCycleKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(384, 285)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Period"
        Me.QueryLink2.Size = New System.Drawing.Size(22, 26)
        Me.QueryLink2.TabIndex = 118
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(405, 135)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 120
        Me.KryptonLabel10.Text = "..."
        '
        'T9Link
        '
        Me.T9Link.AutoSize = True
        Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T9Link.BackColor = System.Drawing.Color.Transparent
        Me.T9Link.DescriptionLabel = Me.KryptonLabel10
        Me.T9Link.LinkLabel = Nothing
        Me.T9Link.LinkSourceCode = "WLO"
        Me.T9Link.LinkTextBox = Me.WloIdKryptonTextBox
        Me.T9Link.Location = New System.Drawing.Point(380, 131)
        Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T9Link.Name = "T9Link"
        Me.T9Link.Prompt = "Select Analysis Code"
        Me.T9Link.Size = New System.Drawing.Size(29, 26)
        Me.T9Link.TabIndex = 119
        Me.T9Link.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.SuperiorKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(384, 349)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Analysis Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink1.TabIndex = 119
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(405, 352)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 120
        Me.KryptonLabel1.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "WLO"
        Me.QueryLink3.LinkTextBox = Me.SuperiorWloIdKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(384, 405)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Analysis Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 119
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(405, 408)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 120
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "EMP"
        Me.QueryLink4.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(381, 102)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Analysis Code"
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 119
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(405, 106)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 120
        Me.KryptonLabel3.Text = "..."
        '
        'AppraisalTypeKryptonTextBox
        '
        Me.AppraisalTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "AppraisalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AppraisalTypeKryptonTextBox.Location = New System.Drawing.Point(246, 229)
        Me.AppraisalTypeKryptonTextBox.MaxLength = 5
        Me.AppraisalTypeKryptonTextBox.Name = "AppraisalTypeKryptonTextBox"
        Me.AppraisalTypeKryptonTextBox.Size = New System.Drawing.Size(69, 22)
        Me.AppraisalTypeKryptonTextBox.TabIndex = 5
        '
        'AppraisalTypeLabel
        '
        Me.AppraisalTypeLabel.AutoSize = True
        Me.AppraisalTypeLabel.Location = New System.Drawing.Point(17, 233)
        Me.AppraisalTypeLabel.Name = "AppraisalTypeLabel"
        Me.AppraisalTypeLabel.Size = New System.Drawing.Size(86, 19)
        Me.AppraisalTypeLabel.TabIndex = 2
        Me.AppraisalTypeLabel.Text = "Appraisal Type:"
        '
        'ApprStatusKryptonTextBox
        '
        Me.ApprStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "ApprStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprStatusKryptonTextBox.Location = New System.Drawing.Point(246, 62)
        Me.ApprStatusKryptonTextBox.MaxLength = 10
        Me.ApprStatusKryptonTextBox.Name = "ApprStatusKryptonTextBox"
        Me.ApprStatusKryptonTextBox.Size = New System.Drawing.Size(106, 22)
        Me.ApprStatusKryptonTextBox.TabIndex = 1
        '
        'BindingSourceRefresh1
        '
        '
        'DueDateKryptonTextBox
        '
        Me.DueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateKryptonTextBox.Location = New System.Drawing.Point(606, 257)
        Me.DueDateKryptonTextBox.Name = "DueDateKryptonTextBox"
        Me.DueDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DueDateKryptonTextBox.TabIndex = 7
        Me.DueDateKryptonTextBox.Tag = ""
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DueDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(706, 257)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 117
        Me.CalendarLink1.TabStop = False
        '
        'DueDateLabel
        '
        Me.DueDateLabel.AutoSize = True
        Me.DueDateLabel.Location = New System.Drawing.Point(457, 260)
        Me.DueDateLabel.Name = "DueDateLabel"
        Me.DueDateLabel.Size = New System.Drawing.Size(59, 19)
        Me.DueDateLabel.TabIndex = 2
        Me.DueDateLabel.Text = "Due Date:"
        '
        'UserDataKryptonTextBox
        '
        Me.UserDataKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EAHBindingSource, "UserData", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UserDataKryptonTextBox.Location = New System.Drawing.Point(246, 453)
        Me.UserDataKryptonTextBox.Name = "UserDataKryptonTextBox"
        Me.UserDataKryptonTextBox.Size = New System.Drawing.Size(460, 22)
        Me.UserDataKryptonTextBox.TabIndex = 121
        '
        'lbDescriptn
        '
        Me.lbDescriptn.AutoSize = True
        Me.lbDescriptn.Location = New System.Drawing.Point(17, 453)
        Me.lbDescriptn.Name = "lbDescriptn"
        Me.lbDescriptn.Size = New System.Drawing.Size(58, 19)
        Me.lbDescriptn.TabIndex = 12
        Me.lbDescriptn.Text = "Descriptn"
        '
        'EAHUI
        '
        Me.Size = New System.Drawing.Size(822, 561)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EAHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AppraisalNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EAHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents YearInPositionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WloIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuperiorWloIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuperiorPositionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuperiorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PerformanceReviewCycleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AppraisalDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents T9Link As velvatix.UI.QueryLink
    Friend WithEvents AppraisalTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AppraisalNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents YearInPositionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WloIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuperiorWloIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuperiorPositionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SuperiorLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PerformanceReviewCycleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AppraisalTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AppraisalDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents DueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents DueDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UserDataKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDescriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprStatusLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
