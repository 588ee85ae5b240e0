Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HRQUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.Container

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HRQBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ReqIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WloIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WrkLocationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqReason1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqReason2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqReason3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReqReason4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AgeFromKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AgeToKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GenderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EducationKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExperienceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SkillKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LangKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ItKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtReq1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtReq2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtReq3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtReq4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubmitByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Dim ReqIdLabel As Gizmox.WebGUI.Forms.Label
        Dim ReqNoLabel As Gizmox.WebGUI.Forms.Label
        Dim ReqDateLabel As Gizmox.WebGUI.Forms.Label
        Dim WloIdLabel As Gizmox.WebGUI.Forms.Label
        Dim WrkLocationLabel As Gizmox.WebGUI.Forms.Label
        Dim QtyLabel As Gizmox.WebGUI.Forms.Label
        Dim ReqReason1Label As Gizmox.WebGUI.Forms.Label
        Dim ReqReason2Label As Gizmox.WebGUI.Forms.Label
        Dim ReqReason3Label As Gizmox.WebGUI.Forms.Label
        Dim ReqReason4Label As Gizmox.WebGUI.Forms.Label
        Dim AgeFromLabel As Gizmox.WebGUI.Forms.Label
        Dim AgeToLabel As Gizmox.WebGUI.Forms.Label
        Dim GenderLabel As Gizmox.WebGUI.Forms.Label
        Dim EducationLabel As Gizmox.WebGUI.Forms.Label
        Dim ExperienceLabel As Gizmox.WebGUI.Forms.Label
        Dim SkillLabel As Gizmox.WebGUI.Forms.Label
        Dim LangLabel As Gizmox.WebGUI.Forms.Label
        Dim ItLabel As Gizmox.WebGUI.Forms.Label
        Dim DueDateLabel As Gizmox.WebGUI.Forms.Label
        Dim ExtReq1Label As Gizmox.WebGUI.Forms.Label
        Dim ExtReq2Label As Gizmox.WebGUI.Forms.Label
        Dim ExtReq3Label As Gizmox.WebGUI.Forms.Label
        Dim ExtReq4Label As Gizmox.WebGUI.Forms.Label
        Dim SubmitByLabel As Gizmox.WebGUI.Forms.Label
        Dim ApprDateLabel As Gizmox.WebGUI.Forms.Label
        ReqIdLabel = New Gizmox.WebGUI.Forms.Label()
        ReqNoLabel = New Gizmox.WebGUI.Forms.Label()
        ReqDateLabel = New Gizmox.WebGUI.Forms.Label()
        WloIdLabel = New Gizmox.WebGUI.Forms.Label()
        WrkLocationLabel = New Gizmox.WebGUI.Forms.Label()
        QtyLabel = New Gizmox.WebGUI.Forms.Label()
        ReqReason1Label = New Gizmox.WebGUI.Forms.Label()
        ReqReason2Label = New Gizmox.WebGUI.Forms.Label()
        ReqReason3Label = New Gizmox.WebGUI.Forms.Label()
        ReqReason4Label = New Gizmox.WebGUI.Forms.Label()
        AgeFromLabel = New Gizmox.WebGUI.Forms.Label()
        AgeToLabel = New Gizmox.WebGUI.Forms.Label()
        GenderLabel = New Gizmox.WebGUI.Forms.Label()
        EducationLabel = New Gizmox.WebGUI.Forms.Label()
        ExperienceLabel = New Gizmox.WebGUI.Forms.Label()
        SkillLabel = New Gizmox.WebGUI.Forms.Label()
        LangLabel = New Gizmox.WebGUI.Forms.Label()
        ItLabel = New Gizmox.WebGUI.Forms.Label()
        DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        ExtReq1Label = New Gizmox.WebGUI.Forms.Label()
        ExtReq2Label = New Gizmox.WebGUI.Forms.Label()
        ExtReq3Label = New Gizmox.WebGUI.Forms.Label()
        ExtReq4Label = New Gizmox.WebGUI.Forms.Label()
        SubmitByLabel = New Gizmox.WebGUI.Forms.Label()
        ApprDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.HRQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(ApprDateLabel)
        Me.WP.Controls.Add(Me.ApprDateKryptonTextBox)
        Me.WP.Controls.Add(SubmitByLabel)
        Me.WP.Controls.Add(Me.SubmitByKryptonTextBox)
        Me.WP.Controls.Add(ExtReq4Label)
        Me.WP.Controls.Add(Me.ExtReq4KryptonTextBox)
        Me.WP.Controls.Add(ExtReq3Label)
        Me.WP.Controls.Add(Me.ExtReq3KryptonTextBox)
        Me.WP.Controls.Add(ExtReq2Label)
        Me.WP.Controls.Add(Me.ExtReq2KryptonTextBox)
        Me.WP.Controls.Add(ExtReq1Label)
        Me.WP.Controls.Add(Me.ExtReq1KryptonTextBox)
        Me.WP.Controls.Add(DueDateLabel)
        Me.WP.Controls.Add(Me.DueDateKryptonTextBox)
        Me.WP.Controls.Add(ItLabel)
        Me.WP.Controls.Add(Me.ItKryptonTextBox)
        Me.WP.Controls.Add(LangLabel)
        Me.WP.Controls.Add(Me.LangKryptonTextBox)
        Me.WP.Controls.Add(SkillLabel)
        Me.WP.Controls.Add(Me.SkillKryptonTextBox)
        Me.WP.Controls.Add(ExperienceLabel)
        Me.WP.Controls.Add(Me.ExperienceKryptonTextBox)
        Me.WP.Controls.Add(EducationLabel)
        Me.WP.Controls.Add(Me.EducationKryptonTextBox)
        Me.WP.Controls.Add(GenderLabel)
        Me.WP.Controls.Add(Me.GenderKryptonTextBox)
        Me.WP.Controls.Add(AgeToLabel)
        Me.WP.Controls.Add(Me.AgeToKryptonTextBox)
        Me.WP.Controls.Add(AgeFromLabel)
        Me.WP.Controls.Add(Me.AgeFromKryptonTextBox)
        Me.WP.Controls.Add(ReqReason4Label)
        Me.WP.Controls.Add(Me.ReqReason4KryptonTextBox)
        Me.WP.Controls.Add(ReqReason3Label)
        Me.WP.Controls.Add(Me.ReqReason3KryptonTextBox)
        Me.WP.Controls.Add(ReqReason2Label)
        Me.WP.Controls.Add(Me.ReqReason2KryptonTextBox)
        Me.WP.Controls.Add(ReqReason1Label)
        Me.WP.Controls.Add(Me.ReqReason1KryptonTextBox)
        Me.WP.Controls.Add(QtyLabel)
        Me.WP.Controls.Add(Me.QtyKryptonTextBox)
        Me.WP.Controls.Add(WrkLocationLabel)
        Me.WP.Controls.Add(Me.WrkLocationKryptonTextBox)
        Me.WP.Controls.Add(WloIdLabel)
        Me.WP.Controls.Add(Me.WloIdKryptonTextBox)
        Me.WP.Controls.Add(ReqDateLabel)
        Me.WP.Controls.Add(Me.ReqDateKryptonTextBox)
        Me.WP.Controls.Add(ReqNoLabel)
        Me.WP.Controls.Add(Me.ReqNoKryptonTextBox)
        Me.WP.Controls.Add(ReqIdLabel)
        Me.WP.Size = New System.Drawing.Size(887, 642)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(889, 728)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ReqIdLabel
        '
        ReqIdLabel.Location = New System.Drawing.Point(597, 24)
        ReqIdLabel.Name = "ReqIdLabel"
        ReqIdLabel.Size = New System.Drawing.Size(45, 19)
        ReqIdLabel.TabIndex = 0
        ReqIdLabel.Text = "Req Id:"
        '
        'ReqNoLabel
        '
        ReqNoLabel.Location = New System.Drawing.Point(16, 14)
        ReqNoLabel.Name = "ReqNoLabel"
        ReqNoLabel.Size = New System.Drawing.Size(50, 19)
        ReqNoLabel.TabIndex = 2
        ReqNoLabel.Text = "Req No:"
        '
        'ReqDateLabel
        '
        ReqDateLabel.Location = New System.Drawing.Point(16, 58)
        ReqDateLabel.Name = "ReqDateLabel"
        ReqDateLabel.Size = New System.Drawing.Size(59, 19)
        ReqDateLabel.TabIndex = 4
        ReqDateLabel.Text = "Req Date:"
        '
        'WloIdLabel
        '
        WloIdLabel.Location = New System.Drawing.Point(16, 125)
        WloIdLabel.Name = "WloIdLabel"
        WloIdLabel.Size = New System.Drawing.Size(45, 19)
        WloIdLabel.TabIndex = 6
        WloIdLabel.Text = "Wlo Id:"
        '
        'WrkLocationLabel
        '
        WrkLocationLabel.Location = New System.Drawing.Point(347, 115)
        WrkLocationLabel.Name = "WrkLocationLabel"
        WrkLocationLabel.Size = New System.Drawing.Size(78, 19)
        WrkLocationLabel.TabIndex = 8
        WrkLocationLabel.Text = "Wrk Location:"
        '
        'QtyLabel
        '
        QtyLabel.Location = New System.Drawing.Point(16, 153)
        QtyLabel.Name = "QtyLabel"
        QtyLabel.Size = New System.Drawing.Size(30, 19)
        QtyLabel.TabIndex = 10
        QtyLabel.Text = "Qty:"
        '
        'ReqReason1Label
        '
        ReqReason1Label.Location = New System.Drawing.Point(16, 190)
        ReqReason1Label.Name = "ReqReason1Label"
        ReqReason1Label.Size = New System.Drawing.Size(78, 19)
        ReqReason1Label.TabIndex = 12
        ReqReason1Label.Text = "Req Reason1:"
        '
        'ReqReason2Label
        '
        ReqReason2Label.Location = New System.Drawing.Point(16, 218)
        ReqReason2Label.Name = "ReqReason2Label"
        ReqReason2Label.Size = New System.Drawing.Size(78, 19)
        ReqReason2Label.TabIndex = 14
        ReqReason2Label.Text = "Req Reason2:"
        '
        'ReqReason3Label
        '
        ReqReason3Label.Location = New System.Drawing.Point(16, 246)
        ReqReason3Label.Name = "ReqReason3Label"
        ReqReason3Label.Size = New System.Drawing.Size(78, 19)
        ReqReason3Label.TabIndex = 16
        ReqReason3Label.Text = "Req Reason3:"
        '
        'ReqReason4Label
        '
        ReqReason4Label.Location = New System.Drawing.Point(16, 274)
        ReqReason4Label.Name = "ReqReason4Label"
        ReqReason4Label.Size = New System.Drawing.Size(78, 19)
        ReqReason4Label.TabIndex = 18
        ReqReason4Label.Text = "Req Reason4:"
        '
        'AgeFromLabel
        '
        AgeFromLabel.Location = New System.Drawing.Point(17, 317)
        AgeFromLabel.Name = "AgeFromLabel"
        AgeFromLabel.Size = New System.Drawing.Size(61, 19)
        AgeFromLabel.TabIndex = 20
        AgeFromLabel.Text = "Age From:"
        '
        'AgeToLabel
        '
        AgeToLabel.Location = New System.Drawing.Point(391, 317)
        AgeToLabel.Name = "AgeToLabel"
        AgeToLabel.Size = New System.Drawing.Size(48, 19)
        AgeToLabel.TabIndex = 22
        AgeToLabel.Text = "Age To:"
        '
        'GenderLabel
        '
        GenderLabel.Location = New System.Drawing.Point(17, 345)
        GenderLabel.Name = "GenderLabel"
        GenderLabel.Size = New System.Drawing.Size(49, 19)
        GenderLabel.TabIndex = 24
        GenderLabel.Text = "Gender:"
        '
        'EducationLabel
        '
        EducationLabel.Location = New System.Drawing.Point(17, 373)
        EducationLabel.Name = "EducationLabel"
        EducationLabel.Size = New System.Drawing.Size(62, 19)
        EducationLabel.TabIndex = 26
        EducationLabel.Text = "Education:"
        '
        'ExperienceLabel
        '
        ExperienceLabel.Location = New System.Drawing.Point(17, 401)
        ExperienceLabel.Name = "ExperienceLabel"
        ExperienceLabel.Size = New System.Drawing.Size(66, 19)
        ExperienceLabel.TabIndex = 28
        ExperienceLabel.Text = "Experience:"
        '
        'SkillLabel
        '
        SkillLabel.Location = New System.Drawing.Point(17, 429)
        SkillLabel.Name = "SkillLabel"
        SkillLabel.Size = New System.Drawing.Size(33, 19)
        SkillLabel.TabIndex = 30
        SkillLabel.Text = "Skill:"
        '
        'LangLabel
        '
        LangLabel.Location = New System.Drawing.Point(17, 457)
        LangLabel.Name = "LangLabel"
        LangLabel.Size = New System.Drawing.Size(37, 19)
        LangLabel.TabIndex = 32
        LangLabel.Text = "Lang:"
        '
        'ItLabel
        '
        ItLabel.Location = New System.Drawing.Point(17, 485)
        ItLabel.Name = "ItLabel"
        ItLabel.Size = New System.Drawing.Size(19, 19)
        ItLabel.TabIndex = 34
        ItLabel.Text = "It:"
        '
        'DueDateLabel
        '
        DueDateLabel.Location = New System.Drawing.Point(348, 58)
        DueDateLabel.Name = "DueDateLabel"
        DueDateLabel.Size = New System.Drawing.Size(59, 19)
        DueDateLabel.TabIndex = 36
        DueDateLabel.Text = "Due Date:"
        '
        'ExtReq1Label
        '
        ExtReq1Label.Location = New System.Drawing.Point(17, 515)
        ExtReq1Label.Name = "ExtReq1Label"
        ExtReq1Label.Size = New System.Drawing.Size(56, 19)
        ExtReq1Label.TabIndex = 38
        ExtReq1Label.Text = "Ext Req1:"
        '
        'ExtReq2Label
        '
        ExtReq2Label.Location = New System.Drawing.Point(17, 543)
        ExtReq2Label.Name = "ExtReq2Label"
        ExtReq2Label.Size = New System.Drawing.Size(56, 19)
        ExtReq2Label.TabIndex = 40
        ExtReq2Label.Text = "Ext Req2:"
        '
        'ExtReq3Label
        '
        ExtReq3Label.Location = New System.Drawing.Point(17, 571)
        ExtReq3Label.Name = "ExtReq3Label"
        ExtReq3Label.Size = New System.Drawing.Size(56, 19)
        ExtReq3Label.TabIndex = 42
        ExtReq3Label.Text = "Ext Req3:"
        '
        'ExtReq4Label
        '
        ExtReq4Label.Location = New System.Drawing.Point(17, 599)
        ExtReq4Label.Name = "ExtReq4Label"
        ExtReq4Label.Size = New System.Drawing.Size(56, 19)
        ExtReq4Label.TabIndex = 44
        ExtReq4Label.Text = "Ext Req4:"
        '
        'SubmitByLabel
        '
        SubmitByLabel.Location = New System.Drawing.Point(16, 86)
        SubmitByLabel.Name = "SubmitByLabel"
        SubmitByLabel.Size = New System.Drawing.Size(63, 19)
        SubmitByLabel.TabIndex = 46
        SubmitByLabel.Text = "Submit By:"
        '
        'ApprDateLabel
        '
        ApprDateLabel.Location = New System.Drawing.Point(597, 58)
        ApprDateLabel.Name = "ApprDateLabel"
        ApprDateLabel.Size = New System.Drawing.Size(64, 19)
        ApprDateLabel.TabIndex = 48
        ApprDateLabel.Text = "Appr Date:"
        '
        'HRQBindingSource
        '
        Me.HRQBindingSource.DataSource = GetType(velvatix.BO.HR.HRQ)
        '
        'ReqIdKryptonTextBox
        '
        Me.ReqIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqIdKryptonTextBox.Location = New System.Drawing.Point(24, 10)
        Me.ReqIdKryptonTextBox.Name = "ReqIdKryptonTextBox"
        Me.ReqIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReqIdKryptonTextBox.TabIndex = 1
        '
        'ReqNoKryptonTextBox
        '
        Me.ReqNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqNoKryptonTextBox.Location = New System.Drawing.Point(190, 14)
        Me.ReqNoKryptonTextBox.Name = "ReqNoKryptonTextBox"
        Me.ReqNoKryptonTextBox.Size = New System.Drawing.Size(139, 26)
        Me.ReqNoKryptonTextBox.TabIndex = 1
        '
        'ReqDateKryptonTextBox
        '
        Me.ReqDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqDateKryptonTextBox.Location = New System.Drawing.Point(190, 58)
        Me.ReqDateKryptonTextBox.Name = "ReqDateKryptonTextBox"
        Me.ReqDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReqDateKryptonTextBox.TabIndex = 2
        '
        'WloIdKryptonTextBox
        '
        Me.WloIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "WloId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WloIdKryptonTextBox.Location = New System.Drawing.Point(190, 125)
        Me.WloIdKryptonTextBox.Name = "WloIdKryptonTextBox"
        Me.WloIdKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WloIdKryptonTextBox.TabIndex = 6
        '
        'WrkLocationKryptonTextBox
        '
        Me.WrkLocationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "WrkLocation", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WrkLocationKryptonTextBox.Location = New System.Drawing.Point(464, 115)
        Me.WrkLocationKryptonTextBox.Name = "WrkLocationKryptonTextBox"
        Me.WrkLocationKryptonTextBox.Size = New System.Drawing.Size(380, 22)
        Me.WrkLocationKryptonTextBox.TabIndex = 7
        '
        'QtyKryptonTextBox
        '
        Me.QtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Qty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QtyKryptonTextBox.Location = New System.Drawing.Point(190, 153)
        Me.QtyKryptonTextBox.Name = "QtyKryptonTextBox"
        Me.QtyKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.QtyKryptonTextBox.TabIndex = 8
        '
        'ReqReason1KryptonTextBox
        '
        Me.ReqReason1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqReason1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqReason1KryptonTextBox.Location = New System.Drawing.Point(190, 190)
        Me.ReqReason1KryptonTextBox.Name = "ReqReason1KryptonTextBox"
        Me.ReqReason1KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ReqReason1KryptonTextBox.TabIndex = 9
        '
        'ReqReason2KryptonTextBox
        '
        Me.ReqReason2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqReason2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqReason2KryptonTextBox.Location = New System.Drawing.Point(190, 218)
        Me.ReqReason2KryptonTextBox.Name = "ReqReason2KryptonTextBox"
        Me.ReqReason2KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ReqReason2KryptonTextBox.TabIndex = 10
        '
        'ReqReason3KryptonTextBox
        '
        Me.ReqReason3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqReason3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqReason3KryptonTextBox.Location = New System.Drawing.Point(190, 246)
        Me.ReqReason3KryptonTextBox.Name = "ReqReason3KryptonTextBox"
        Me.ReqReason3KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ReqReason3KryptonTextBox.TabIndex = 11
        '
        'ReqReason4KryptonTextBox
        '
        Me.ReqReason4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ReqReason4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReqReason4KryptonTextBox.Location = New System.Drawing.Point(190, 274)
        Me.ReqReason4KryptonTextBox.Name = "ReqReason4KryptonTextBox"
        Me.ReqReason4KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ReqReason4KryptonTextBox.TabIndex = 12
        '
        'AgeFromKryptonTextBox
        '
        Me.AgeFromKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "AgeFrom", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AgeFromKryptonTextBox.Location = New System.Drawing.Point(190, 317)
        Me.AgeFromKryptonTextBox.Name = "AgeFromKryptonTextBox"
        Me.AgeFromKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AgeFromKryptonTextBox.TabIndex = 13
        '
        'AgeToKryptonTextBox
        '
        Me.AgeToKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "AgeTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AgeToKryptonTextBox.Location = New System.Drawing.Point(465, 317)
        Me.AgeToKryptonTextBox.Name = "AgeToKryptonTextBox"
        Me.AgeToKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AgeToKryptonTextBox.TabIndex = 14
        '
        'GenderKryptonTextBox
        '
        Me.GenderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Gender", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GenderKryptonTextBox.Location = New System.Drawing.Point(190, 345)
        Me.GenderKryptonTextBox.Name = "GenderKryptonTextBox"
        Me.GenderKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GenderKryptonTextBox.TabIndex = 15
        '
        'EducationKryptonTextBox
        '
        Me.EducationKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Education", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EducationKryptonTextBox.Location = New System.Drawing.Point(190, 373)
        Me.EducationKryptonTextBox.Name = "EducationKryptonTextBox"
        Me.EducationKryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.EducationKryptonTextBox.TabIndex = 16
        '
        'ExperienceKryptonTextBox
        '
        Me.ExperienceKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Experience", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExperienceKryptonTextBox.Location = New System.Drawing.Point(190, 401)
        Me.ExperienceKryptonTextBox.Name = "ExperienceKryptonTextBox"
        Me.ExperienceKryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ExperienceKryptonTextBox.TabIndex = 17
        '
        'SkillKryptonTextBox
        '
        Me.SkillKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Skill", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SkillKryptonTextBox.Location = New System.Drawing.Point(190, 429)
        Me.SkillKryptonTextBox.Name = "SkillKryptonTextBox"
        Me.SkillKryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.SkillKryptonTextBox.TabIndex = 18
        '
        'LangKryptonTextBox
        '
        Me.LangKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "Lang", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LangKryptonTextBox.Location = New System.Drawing.Point(190, 457)
        Me.LangKryptonTextBox.Name = "LangKryptonTextBox"
        Me.LangKryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.LangKryptonTextBox.TabIndex = 19
        '
        'ItKryptonTextBox
        '
        Me.ItKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "It", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ItKryptonTextBox.Location = New System.Drawing.Point(190, 485)
        Me.ItKryptonTextBox.Name = "ItKryptonTextBox"
        Me.ItKryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ItKryptonTextBox.TabIndex = 20
        '
        'DueDateKryptonTextBox
        '
        Me.DueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateKryptonTextBox.Location = New System.Drawing.Point(465, 58)
        Me.DueDateKryptonTextBox.Name = "DueDateKryptonTextBox"
        Me.DueDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DueDateKryptonTextBox.TabIndex = 3
        '
        'ExtReq1KryptonTextBox
        '
        Me.ExtReq1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ExtReq1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtReq1KryptonTextBox.Location = New System.Drawing.Point(190, 515)
        Me.ExtReq1KryptonTextBox.Name = "ExtReq1KryptonTextBox"
        Me.ExtReq1KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ExtReq1KryptonTextBox.TabIndex = 21
        '
        'ExtReq2KryptonTextBox
        '
        Me.ExtReq2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ExtReq2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtReq2KryptonTextBox.Location = New System.Drawing.Point(190, 543)
        Me.ExtReq2KryptonTextBox.Name = "ExtReq2KryptonTextBox"
        Me.ExtReq2KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ExtReq2KryptonTextBox.TabIndex = 22
        '
        'ExtReq3KryptonTextBox
        '
        Me.ExtReq3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ExtReq3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtReq3KryptonTextBox.Location = New System.Drawing.Point(190, 571)
        Me.ExtReq3KryptonTextBox.Name = "ExtReq3KryptonTextBox"
        Me.ExtReq3KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ExtReq3KryptonTextBox.TabIndex = 23
        '
        'ExtReq4KryptonTextBox
        '
        Me.ExtReq4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ExtReq4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtReq4KryptonTextBox.Location = New System.Drawing.Point(190, 599)
        Me.ExtReq4KryptonTextBox.Name = "ExtReq4KryptonTextBox"
        Me.ExtReq4KryptonTextBox.Size = New System.Drawing.Size(654, 22)
        Me.ExtReq4KryptonTextBox.TabIndex = 24
        '
        'SubmitByKryptonTextBox
        '
        Me.SubmitByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "SubmitBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubmitByKryptonTextBox.Location = New System.Drawing.Point(190, 86)
        Me.SubmitByKryptonTextBox.Name = "SubmitByKryptonTextBox"
        Me.SubmitByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SubmitByKryptonTextBox.TabIndex = 5
        '
        'ApprDateKryptonTextBox
        '
        Me.ApprDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.HRQBindingSource, "ApprDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprDateKryptonTextBox.Location = New System.Drawing.Point(740, 58)
        Me.ApprDateKryptonTextBox.Name = "ApprDateKryptonTextBox"
        Me.ApprDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprDateKryptonTextBox.TabIndex = 4
        '
        'key
        '
        Me.key.Controls.Add(Me.ReqIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(716, 14)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(157, 40)
        Me.key.TabIndex = 0
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.DueDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(572, 58)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 202
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.ApprDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(851, 58)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 202
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.ReqDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(297, 58)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 202
        Me.CalendarLink3.TabStop = False
        '
        'HRQUI
        '
        Me.Size = New System.Drawing.Size(889, 728)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.HRQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AgeFromKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HRQBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ReqReason4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqReason3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqReason2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqReason1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QtyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WrkLocationKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WloIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReqIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubmitByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtReq4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtReq3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtReq2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtReq1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ItKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LangKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SkillKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExperienceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EducationKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GenderKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AgeToKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
End Class
End Namespace
