Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CDDUI
    Inherits velvatix.UI.UIGenPart

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CddCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim ApplyToLabel As Gizmox.WebGUI.Forms.Label
        Dim AgentLabel As Gizmox.WebGUI.Forms.Label
        Dim DagLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel10 As Gizmox.WebGUI.Forms.Label
        Dim ImLabel As Gizmox.WebGUI.Forms.Label
        Dim EmailLabel As Gizmox.WebGUI.Forms.Label
        Dim CellPhoneLabel As Gizmox.WebGUI.Forms.Label
        Dim HomeTelLabel As Gizmox.WebGUI.Forms.Label
        Dim PassportNoLabel As Gizmox.WebGUI.Forms.Label
        Dim IdCardNoLabel As Gizmox.WebGUI.Forms.Label
        Dim GenderLabel As Gizmox.WebGUI.Forms.Label
        Dim MaritalStatusLabel As Gizmox.WebGUI.Forms.Label
        Dim EthnicLabel As Gizmox.WebGUI.Forms.Label
        Dim NationalityLabel As Gizmox.WebGUI.Forms.Label
        Dim DobLabel As Gizmox.WebGUI.Forms.Label
        Dim CurrentAddrLabel As Gizmox.WebGUI.Forms.Label
        Dim PermanentAddrLabel As Gizmox.WebGUI.Forms.Label
        Dim CityLabel1 As Gizmox.WebGUI.Forms.Label
        Dim CityLabel As Gizmox.WebGUI.Forms.Label
        Dim HiredLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel12 As Gizmox.WebGUI.Forms.Label
        Dim EmplCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim CandidateInfoLabel As Gizmox.WebGUI.Forms.Label
        Dim EmployeeInfoLabel As Gizmox.WebGUI.Forms.Label
        Dim NcCdd0Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd1Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd2Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd3Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd4Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd5Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd6Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd7Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd8Label As Gizmox.WebGUI.Forms.Label
        Dim NcCdd9Label As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel1 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel2 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel3 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel4 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel5 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel6 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel7 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel8 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel9 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel11 As Gizmox.WebGUI.Forms.Label
        Dim TagsLabel As Gizmox.WebGUI.Forms.Label
        Dim ApplyPeriodLabel As Gizmox.WebGUI.Forms.Label
        Dim ApplyDateLabel As Gizmox.WebGUI.Forms.Label
        Dim AvailableDateLabel As Gizmox.WebGUI.Forms.Label
        Dim NotesLabel As Gizmox.WebGUI.Forms.Label
        Dim lbCddName As Gizmox.WebGUI.Forms.Label
        Me.CDDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CddCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CddNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApplyToKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AgentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.DobKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ImKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CurrentCityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CurrentAddrKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CellPhoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PermanentCityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PermanentAddrKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HomeTelKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PassportNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GenderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IdCardNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaritalStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EthnicKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NationalityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.HiredKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AvailableDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApplyDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApplyPeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
        Me.TagsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.NcCdd9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.NcCdd8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.NcCdd7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.NcCdd6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.NcCdd5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.NcCdd4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.NcCdd3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.NcCdd2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.NcCdd1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.NcCdd0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.cddNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.LastNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MidNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FirstNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        CddCodeLabel = New Gizmox.WebGUI.Forms.Label()
        ApplyToLabel = New Gizmox.WebGUI.Forms.Label()
        AgentLabel = New Gizmox.WebGUI.Forms.Label()
        DagLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        ImLabel = New Gizmox.WebGUI.Forms.Label()
        EmailLabel = New Gizmox.WebGUI.Forms.Label()
        CellPhoneLabel = New Gizmox.WebGUI.Forms.Label()
        HomeTelLabel = New Gizmox.WebGUI.Forms.Label()
        PassportNoLabel = New Gizmox.WebGUI.Forms.Label()
        IdCardNoLabel = New Gizmox.WebGUI.Forms.Label()
        GenderLabel = New Gizmox.WebGUI.Forms.Label()
        MaritalStatusLabel = New Gizmox.WebGUI.Forms.Label()
        EthnicLabel = New Gizmox.WebGUI.Forms.Label()
        NationalityLabel = New Gizmox.WebGUI.Forms.Label()
        DobLabel = New Gizmox.WebGUI.Forms.Label()
        CurrentAddrLabel = New Gizmox.WebGUI.Forms.Label()
        PermanentAddrLabel = New Gizmox.WebGUI.Forms.Label()
        CityLabel1 = New Gizmox.WebGUI.Forms.Label()
        CityLabel = New Gizmox.WebGUI.Forms.Label()
        HiredLabel = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        CandidateInfoLabel = New Gizmox.WebGUI.Forms.Label()
        EmployeeInfoLabel = New Gizmox.WebGUI.Forms.Label()
        NcCdd0Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd1Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd2Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd3Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd4Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd5Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd6Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd7Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd8Label = New Gizmox.WebGUI.Forms.Label()
        NcCdd9Label = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        TagsLabel = New Gizmox.WebGUI.Forms.Label()
        ApplyPeriodLabel = New Gizmox.WebGUI.Forms.Label()
        ApplyDateLabel = New Gizmox.WebGUI.Forms.Label()
        AvailableDateLabel = New Gizmox.WebGUI.Forms.Label()
        NotesLabel = New Gizmox.WebGUI.Forms.Label()
        lbCddName = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CDDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navAnalysis.SuspendLayout()
        Me.cddNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        '
        'WP.Panel
        '
        Me.WP.Controls.Add(Me.cddNavigator)
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Size = New System.Drawing.Size(928, 583)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        '
        'Part.Panel
        '
        Me.Part.Size = New System.Drawing.Size(930, 669)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CddCodeLabel
        '
        CddCodeLabel.Location = New System.Drawing.Point(4, 14)
        CddCodeLabel.Name = "CddCodeLabel"
        CddCodeLabel.Size = New System.Drawing.Size(62, 19)
        CddCodeLabel.TabIndex = 0
        CddCodeLabel.Text = "Cdd Code:"
        '
        'ApplyToLabel
        '
        ApplyToLabel.Location = New System.Drawing.Point(13, 40)
        ApplyToLabel.Name = "ApplyToLabel"
        ApplyToLabel.Size = New System.Drawing.Size(57, 19)
        ApplyToLabel.TabIndex = 3
        ApplyToLabel.Text = "Apply To:"
        '
        'AgentLabel
        '
        AgentLabel.Location = New System.Drawing.Point(13, 12)
        AgentLabel.Name = "AgentLabel"
        AgentLabel.Size = New System.Drawing.Size(43, 19)
        AgentLabel.TabIndex = 5
        AgentLabel.Text = "Agent:"
        '
        'DagLabel
        '
        DagLabel.Location = New System.Drawing.Point(620, 9)
        DagLabel.Name = "DagLabel"
        DagLabel.Size = New System.Drawing.Size(33, 19)
        DagLabel.TabIndex = 9
        DagLabel.Text = "Dag:"
        '
        'KryptonLabel10
        '
        KryptonLabel10.Location = New System.Drawing.Point(873, 11)
        KryptonLabel10.Name = "KryptonLabel10"
        KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        KryptonLabel10.TabIndex = 160
        KryptonLabel10.Text = "..."
        '
        'ImLabel
        '
        ImLabel.Location = New System.Drawing.Point(443, 289)
        ImLabel.Name = "ImLabel"
        ImLabel.Size = New System.Drawing.Size(25, 19)
        ImLabel.TabIndex = 196
        ImLabel.Text = "Im:"
        '
        'EmailLabel
        '
        EmailLabel.Location = New System.Drawing.Point(443, 260)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(39, 19)
        EmailLabel.TabIndex = 195
        EmailLabel.Text = "Email:"
        '
        'CellPhoneLabel
        '
        CellPhoneLabel.Location = New System.Drawing.Point(443, 229)
        CellPhoneLabel.Name = "CellPhoneLabel"
        CellPhoneLabel.Size = New System.Drawing.Size(66, 19)
        CellPhoneLabel.TabIndex = 192
        CellPhoneLabel.Text = "Cell Phone:"
        '
        'HomeTelLabel
        '
        HomeTelLabel.Location = New System.Drawing.Point(443, 198)
        HomeTelLabel.Name = "HomeTelLabel"
        HomeTelLabel.Size = New System.Drawing.Size(61, 19)
        HomeTelLabel.TabIndex = 186
        HomeTelLabel.Text = "Home Tel:"
        '
        'PassportNoLabel
        '
        PassportNoLabel.Location = New System.Drawing.Point(443, 348)
        PassportNoLabel.Name = "PassportNoLabel"
        PassportNoLabel.Size = New System.Drawing.Size(74, 19)
        PassportNoLabel.TabIndex = 184
        PassportNoLabel.Text = "Passport No:"
        '
        'IdCardNoLabel
        '
        IdCardNoLabel.Location = New System.Drawing.Point(13, 351)
        IdCardNoLabel.Name = "IdCardNoLabel"
        IdCardNoLabel.Size = New System.Drawing.Size(67, 19)
        IdCardNoLabel.TabIndex = 178
        IdCardNoLabel.Text = "Id Card No:"
        '
        'GenderLabel
        '
        GenderLabel.Location = New System.Drawing.Point(13, 202)
        GenderLabel.Name = "GenderLabel"
        GenderLabel.Size = New System.Drawing.Size(49, 19)
        GenderLabel.TabIndex = 180
        GenderLabel.Text = "Gender:"
        '
        'MaritalStatusLabel
        '
        MaritalStatusLabel.Location = New System.Drawing.Point(13, 233)
        MaritalStatusLabel.Name = "MaritalStatusLabel"
        MaritalStatusLabel.Size = New System.Drawing.Size(81, 19)
        MaritalStatusLabel.TabIndex = 175
        MaritalStatusLabel.Text = "Marital Status:"
        '
        'EthnicLabel
        '
        EthnicLabel.Location = New System.Drawing.Point(13, 298)
        EthnicLabel.Name = "EthnicLabel"
        EthnicLabel.Size = New System.Drawing.Size(43, 19)
        EthnicLabel.TabIndex = 173
        EthnicLabel.Text = "Ethnic:"
        '
        'NationalityLabel
        '
        NationalityLabel.Location = New System.Drawing.Point(13, 326)
        NationalityLabel.Name = "NationalityLabel"
        NationalityLabel.Size = New System.Drawing.Size(67, 19)
        NationalityLabel.TabIndex = 169
        NationalityLabel.Text = "Nationality:"
        '
        'DobLabel
        '
        DobLabel.Location = New System.Drawing.Point(13, 264)
        DobLabel.Name = "DobLabel"
        DobLabel.Size = New System.Drawing.Size(34, 19)
        DobLabel.TabIndex = 164
        DobLabel.Text = "Dob:"
        '
        'CurrentAddrLabel
        '
        CurrentAddrLabel.Location = New System.Drawing.Point(13, 422)
        CurrentAddrLabel.Name = "CurrentAddrLabel"
        CurrentAddrLabel.Size = New System.Drawing.Size(78, 19)
        CurrentAddrLabel.TabIndex = 193
        CurrentAddrLabel.Text = "Current Addr:"
        '
        'PermanentAddrLabel
        '
        PermanentAddrLabel.Location = New System.Drawing.Point(13, 391)
        PermanentAddrLabel.Name = "PermanentAddrLabel"
        PermanentAddrLabel.Size = New System.Drawing.Size(95, 19)
        PermanentAddrLabel.TabIndex = 189
        PermanentAddrLabel.Text = "Permanent Addr:"
        '
        'CityLabel1
        '
        CityLabel1.Location = New System.Drawing.Point(690, 419)
        CityLabel1.Name = "CityLabel1"
        CityLabel1.Size = New System.Drawing.Size(32, 19)
        CityLabel1.TabIndex = 194
        CityLabel1.Text = "City:"
        '
        'CityLabel
        '
        CityLabel.Location = New System.Drawing.Point(690, 388)
        CityLabel.Name = "CityLabel"
        CityLabel.Size = New System.Drawing.Size(32, 19)
        CityLabel.TabIndex = 191
        CityLabel.Text = "City:"
        '
        'HiredLabel
        '
        HiredLabel.Location = New System.Drawing.Point(620, 134)
        HiredLabel.Name = "HiredLabel"
        HiredLabel.Size = New System.Drawing.Size(40, 19)
        HiredLabel.TabIndex = 9
        HiredLabel.Text = "Hired:"
        '
        'KryptonLabel12
        '
        KryptonLabel12.Location = New System.Drawing.Point(330, 138)
        KryptonLabel12.Name = "KryptonLabel12"
        KryptonLabel12.Size = New System.Drawing.Size(275, 20)
        KryptonLabel12.TabIndex = 203
        KryptonLabel12.Text = "..."
        '
        'EmplCodeLabel
        '
        EmplCodeLabel.Location = New System.Drawing.Point(13, 138)
        EmplCodeLabel.Name = "EmplCodeLabel"
        EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        EmplCodeLabel.TabIndex = 205
        EmplCodeLabel.Text = "Empl Code:"
        '
        'CandidateInfoLabel
        '
        CandidateInfoLabel.CustomStyle = "stTitle"
        CandidateInfoLabel.Location = New System.Drawing.Point(13, 163)
        CandidateInfoLabel.Name = "CandidateInfoLabel"
        CandidateInfoLabel.Size = New System.Drawing.Size(134, 27)
        CandidateInfoLabel.TabIndex = 205
        CandidateInfoLabel.Text = "Candidate Info"
        '
        'EmployeeInfoLabel
        '
        EmployeeInfoLabel.CustomStyle = "stTitle"
        EmployeeInfoLabel.Location = New System.Drawing.Point(13, 99)
        EmployeeInfoLabel.Name = "EmployeeInfoLabel"
        EmployeeInfoLabel.Size = New System.Drawing.Size(131, 27)
        EmployeeInfoLabel.TabIndex = 205
        EmployeeInfoLabel.Text = "Employee Info"
        '
        'NcCdd0Label
        '
        NcCdd0Label.Location = New System.Drawing.Point(25, 68)
        NcCdd0Label.Name = "NcCdd0Label"
        NcCdd0Label.Size = New System.Drawing.Size(56, 19)
        NcCdd0Label.TabIndex = 0
        NcCdd0Label.Text = "Nc Cdd0:"
        '
        'NcCdd1Label
        '
        NcCdd1Label.Location = New System.Drawing.Point(25, 96)
        NcCdd1Label.Name = "NcCdd1Label"
        NcCdd1Label.Size = New System.Drawing.Size(56, 19)
        NcCdd1Label.TabIndex = 2
        NcCdd1Label.Text = "Nc Cdd1:"
        '
        'NcCdd2Label
        '
        NcCdd2Label.Location = New System.Drawing.Point(25, 124)
        NcCdd2Label.Name = "NcCdd2Label"
        NcCdd2Label.Size = New System.Drawing.Size(56, 19)
        NcCdd2Label.TabIndex = 4
        NcCdd2Label.Text = "Nc Cdd2:"
        '
        'NcCdd3Label
        '
        NcCdd3Label.Location = New System.Drawing.Point(25, 152)
        NcCdd3Label.Name = "NcCdd3Label"
        NcCdd3Label.Size = New System.Drawing.Size(56, 19)
        NcCdd3Label.TabIndex = 6
        NcCdd3Label.Text = "Nc Cdd3:"
        '
        'NcCdd4Label
        '
        NcCdd4Label.Location = New System.Drawing.Point(25, 180)
        NcCdd4Label.Name = "NcCdd4Label"
        NcCdd4Label.Size = New System.Drawing.Size(56, 19)
        NcCdd4Label.TabIndex = 8
        NcCdd4Label.Text = "Nc Cdd4:"
        '
        'NcCdd5Label
        '
        NcCdd5Label.Location = New System.Drawing.Point(25, 208)
        NcCdd5Label.Name = "NcCdd5Label"
        NcCdd5Label.Size = New System.Drawing.Size(56, 19)
        NcCdd5Label.TabIndex = 10
        NcCdd5Label.Text = "Nc Cdd5:"
        '
        'NcCdd6Label
        '
        NcCdd6Label.Location = New System.Drawing.Point(25, 236)
        NcCdd6Label.Name = "NcCdd6Label"
        NcCdd6Label.Size = New System.Drawing.Size(56, 19)
        NcCdd6Label.TabIndex = 12
        NcCdd6Label.Text = "Nc Cdd6:"
        '
        'NcCdd7Label
        '
        NcCdd7Label.Location = New System.Drawing.Point(25, 264)
        NcCdd7Label.Name = "NcCdd7Label"
        NcCdd7Label.Size = New System.Drawing.Size(56, 19)
        NcCdd7Label.TabIndex = 14
        NcCdd7Label.Text = "Nc Cdd7:"
        '
        'NcCdd8Label
        '
        NcCdd8Label.Location = New System.Drawing.Point(25, 292)
        NcCdd8Label.Name = "NcCdd8Label"
        NcCdd8Label.Size = New System.Drawing.Size(56, 19)
        NcCdd8Label.TabIndex = 16
        NcCdd8Label.Text = "Nc Cdd8:"
        '
        'NcCdd9Label
        '
        NcCdd9Label.Location = New System.Drawing.Point(25, 320)
        NcCdd9Label.Name = "NcCdd9Label"
        NcCdd9Label.Size = New System.Drawing.Size(56, 19)
        NcCdd9Label.TabIndex = 18
        NcCdd9Label.Text = "Nc Cdd9:"
        '
        'KryptonLabel1
        '
        KryptonLabel1.Location = New System.Drawing.Point(494, 71)
        KryptonLabel1.Name = "KryptonLabel1"
        KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        KryptonLabel1.TabIndex = 205
        KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        KryptonLabel2.Location = New System.Drawing.Point(494, 99)
        KryptonLabel2.Name = "KryptonLabel2"
        KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        KryptonLabel2.TabIndex = 205
        KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        KryptonLabel3.Location = New System.Drawing.Point(494, 127)
        KryptonLabel3.Name = "KryptonLabel3"
        KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        KryptonLabel3.TabIndex = 205
        KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        KryptonLabel4.Location = New System.Drawing.Point(494, 155)
        KryptonLabel4.Name = "KryptonLabel4"
        KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        KryptonLabel4.TabIndex = 205
        KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        KryptonLabel5.Location = New System.Drawing.Point(494, 181)
        KryptonLabel5.Name = "KryptonLabel5"
        KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        KryptonLabel5.TabIndex = 205
        KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        KryptonLabel6.Location = New System.Drawing.Point(494, 210)
        KryptonLabel6.Name = "KryptonLabel6"
        KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        KryptonLabel6.TabIndex = 205
        KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        KryptonLabel7.Location = New System.Drawing.Point(494, 238)
        KryptonLabel7.Name = "KryptonLabel7"
        KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        KryptonLabel7.TabIndex = 205
        KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        KryptonLabel8.Location = New System.Drawing.Point(494, 267)
        KryptonLabel8.Name = "KryptonLabel8"
        KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        KryptonLabel8.TabIndex = 205
        KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        KryptonLabel9.Location = New System.Drawing.Point(494, 295)
        KryptonLabel9.Name = "KryptonLabel9"
        KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        KryptonLabel9.TabIndex = 205
        KryptonLabel9.Text = "..."
        '
        'KryptonLabel11
        '
        KryptonLabel11.Location = New System.Drawing.Point(494, 322)
        KryptonLabel11.Name = "KryptonLabel11"
        KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        KryptonLabel11.TabIndex = 205
        KryptonLabel11.Text = "..."
        '
        'TagsLabel
        '
        TagsLabel.Location = New System.Drawing.Point(29, 25)
        TagsLabel.Name = "TagsLabel"
        TagsLabel.Size = New System.Drawing.Size(36, 19)
        TagsLabel.TabIndex = 209
        TagsLabel.Text = "Tags:"
        '
        'ApplyPeriodLabel
        '
        ApplyPeriodLabel.Location = New System.Drawing.Point(13, 70)
        ApplyPeriodLabel.Name = "ApplyPeriodLabel"
        ApplyPeriodLabel.Size = New System.Drawing.Size(77, 19)
        ApplyPeriodLabel.TabIndex = 205
        ApplyPeriodLabel.Text = "Apply Period:"
        '
        'ApplyDateLabel
        '
        ApplyDateLabel.Location = New System.Drawing.Point(354, 67)
        ApplyDateLabel.Name = "ApplyDateLabel"
        ApplyDateLabel.Size = New System.Drawing.Size(68, 19)
        ApplyDateLabel.TabIndex = 206
        ApplyDateLabel.Text = "Apply Date:"
        '
        'AvailableDateLabel
        '
        AvailableDateLabel.Location = New System.Drawing.Point(620, 64)
        AvailableDateLabel.Name = "AvailableDateLabel"
        AvailableDateLabel.Size = New System.Drawing.Size(84, 19)
        AvailableDateLabel.TabIndex = 207
        AvailableDateLabel.Text = "Available Date:"
        '
        'NotesLabel
        '
        NotesLabel.Location = New System.Drawing.Point(13, 451)
        NotesLabel.Name = "NotesLabel"
        NotesLabel.Size = New System.Drawing.Size(42, 19)
        NotesLabel.TabIndex = 212
        NotesLabel.Text = "Notes:"
        '
        'lbCddName
        '
        lbCddName.Location = New System.Drawing.Point(5, 48)
        lbCddName.Name = "lbCddName"
        lbCddName.Size = New System.Drawing.Size(66, 19)
        lbCddName.TabIndex = 0
        lbCddName.Text = "Cdd Name:"
        '
        'CDDBindingSource
        '
        Me.CDDBindingSource.DataSource = GetType(velvatix.BO.HR.CDD)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.CDDBindingSource, True)
        '
        'CddCodeKryptonTextBox
        '
        Me.CddCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "CddCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.CddCodeKryptonTextBox.Location = New System.Drawing.Point(41, 7)
        Me.CddCodeKryptonTextBox.Name = "CddCodeKryptonTextBox"
        Me.CddCodeKryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.CddCodeKryptonTextBox.TabIndex = 0
        '
        'CddNameKryptonTextBox
        '
        Me.CddNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "CddName", True))
        Me.CddNameKryptonTextBox.Location = New System.Drawing.Point(166, 48)
        Me.CddNameKryptonTextBox.Name = "CddNameKryptonTextBox"
        Me.CddNameKryptonTextBox.Size = New System.Drawing.Size(533, 22)
        Me.CddNameKryptonTextBox.TabIndex = 4
        '
        'ApplyToKryptonTextBox
        '
        Me.ApplyToKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "ApplyTo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyToKryptonTextBox.Location = New System.Drawing.Point(165, 36)
        Me.ApplyToKryptonTextBox.Name = "ApplyToKryptonTextBox"
        Me.ApplyToKryptonTextBox.Size = New System.Drawing.Size(409, 22)
        Me.ApplyToKryptonTextBox.TabIndex = 7
        '
        'AgentKryptonTextBox
        '
        Me.AgentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Agent", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AgentKryptonTextBox.Location = New System.Drawing.Point(165, 8)
        Me.AgentKryptonTextBox.Name = "AgentKryptonTextBox"
        Me.AgentKryptonTextBox.Size = New System.Drawing.Size(409, 22)
        Me.AgentKryptonTextBox.TabIndex = 5
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(750, 9)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagKryptonTextBox.TabIndex = 6
        '
        'key
        '
        Me.key.Controls.Add(Me.CddCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(125, 4)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(199, 38)
        Me.key.TabIndex = 0
        '
        'QueryLink11
        '
        Me.QueryLink11.AllowDrop = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = KryptonLabel10
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "DA"
        Me.QueryLink11.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(851, 8)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 161
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AllowDrop = True
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DobKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(269, 261)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 201
        Me.CalendarLink1.TabStop = False
        '
        'DobKryptonTextBox
        '
        Me.DobKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Dob", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DobKryptonTextBox.Location = New System.Drawing.Point(169, 261)
        Me.DobKryptonTextBox.Name = "DobKryptonTextBox"
        Me.DobKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DobKryptonTextBox.TabIndex = 15
        Me.DobKryptonTextBox.Tag = ""
        '
        'ImKryptonTextBox
        '
        Me.ImKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Im", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ImKryptonTextBox.Location = New System.Drawing.Point(653, 290)
        Me.ImKryptonTextBox.Name = "ImKryptonTextBox"
        Me.ImKryptonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.ImKryptonTextBox.TabIndex = 22
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Email", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(653, 261)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.EmailKryptonTextBox.TabIndex = 21
        '
        'CurrentCityKryptonTextBox
        '
        Me.CurrentCityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "CurrentCity", True))
        Me.CurrentCityKryptonTextBox.Location = New System.Drawing.Point(789, 416)
        Me.CurrentCityKryptonTextBox.Name = "CurrentCityKryptonTextBox"
        Me.CurrentCityKryptonTextBox.Size = New System.Drawing.Size(111, 22)
        Me.CurrentCityKryptonTextBox.TabIndex = 27
        '
        'CurrentAddrKryptonTextBox
        '
        Me.CurrentAddrKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "CurrentAddr", True))
        Me.CurrentAddrKryptonTextBox.Location = New System.Drawing.Point(169, 416)
        Me.CurrentAddrKryptonTextBox.Name = "CurrentAddrKryptonTextBox"
        Me.CurrentAddrKryptonTextBox.Size = New System.Drawing.Size(482, 22)
        Me.CurrentAddrKryptonTextBox.TabIndex = 26
        '
        'CellPhoneKryptonTextBox
        '
        Me.CellPhoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "CellPhone", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CellPhoneKryptonTextBox.Location = New System.Drawing.Point(653, 230)
        Me.CellPhoneKryptonTextBox.Name = "CellPhoneKryptonTextBox"
        Me.CellPhoneKryptonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.CellPhoneKryptonTextBox.TabIndex = 20
        '
        'PermanentCityKryptonTextBox
        '
        Me.PermanentCityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "PermanentCity", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PermanentCityKryptonTextBox.Location = New System.Drawing.Point(789, 385)
        Me.PermanentCityKryptonTextBox.Name = "PermanentCityKryptonTextBox"
        Me.PermanentCityKryptonTextBox.Size = New System.Drawing.Size(111, 22)
        Me.PermanentCityKryptonTextBox.TabIndex = 25
        '
        'PermanentAddrKryptonTextBox
        '
        Me.PermanentAddrKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "PermanentAddr", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PermanentAddrKryptonTextBox.Location = New System.Drawing.Point(169, 385)
        Me.PermanentAddrKryptonTextBox.Name = "PermanentAddrKryptonTextBox"
        Me.PermanentAddrKryptonTextBox.Size = New System.Drawing.Size(482, 22)
        Me.PermanentAddrKryptonTextBox.TabIndex = 24
        '
        'HomeTelKryptonTextBox
        '
        Me.HomeTelKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "HomeTel", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HomeTelKryptonTextBox.Location = New System.Drawing.Point(653, 199)
        Me.HomeTelKryptonTextBox.Name = "HomeTelKryptonTextBox"
        Me.HomeTelKryptonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.HomeTelKryptonTextBox.TabIndex = 19
        '
        'PassportNoKryptonTextBox
        '
        Me.PassportNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "PassportNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PassportNoKryptonTextBox.Location = New System.Drawing.Point(653, 345)
        Me.PassportNoKryptonTextBox.Name = "PassportNoKryptonTextBox"
        Me.PassportNoKryptonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.PassportNoKryptonTextBox.TabIndex = 23
        '
        'GenderKryptonTextBox
        '
        Me.GenderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Gender", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GenderKryptonTextBox.Location = New System.Drawing.Point(169, 199)
        Me.GenderKryptonTextBox.Name = "GenderKryptonTextBox"
        Me.GenderKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GenderKryptonTextBox.TabIndex = 13
        '
        'IdCardNoKryptonTextBox
        '
        Me.IdCardNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "IdCardNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IdCardNoKryptonTextBox.Location = New System.Drawing.Point(169, 348)
        Me.IdCardNoKryptonTextBox.Name = "IdCardNoKryptonTextBox"
        Me.IdCardNoKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.IdCardNoKryptonTextBox.TabIndex = 18
        '
        'MaritalStatusKryptonTextBox
        '
        Me.MaritalStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "MaritalStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaritalStatusKryptonTextBox.Location = New System.Drawing.Point(169, 230)
        Me.MaritalStatusKryptonTextBox.Name = "MaritalStatusKryptonTextBox"
        Me.MaritalStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaritalStatusKryptonTextBox.TabIndex = 14
        '
        'EthnicKryptonTextBox
        '
        Me.EthnicKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Ethnic", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EthnicKryptonTextBox.Location = New System.Drawing.Point(169, 292)
        Me.EthnicKryptonTextBox.Name = "EthnicKryptonTextBox"
        Me.EthnicKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.EthnicKryptonTextBox.TabIndex = 16
        '
        'NationalityKryptonTextBox
        '
        Me.NationalityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Nationality", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NationalityKryptonTextBox.Location = New System.Drawing.Point(169, 320)
        Me.NationalityKryptonTextBox.Name = "NationalityKryptonTextBox"
        Me.NationalityKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.NationalityKryptonTextBox.TabIndex = 17
        '
        'BindingSourceRefresh1
        '
        '
        'HiredKryptonCheckBox
        '
        Me.HiredKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.HiredKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CDDBindingSource, "Hired", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HiredKryptonCheckBox.Location = New System.Drawing.Point(754, 134)
        Me.HiredKryptonCheckBox.Name = "HiredKryptonCheckBox"
        Me.HiredKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.HiredKryptonCheckBox.TabIndex = 12
        Me.HiredKryptonCheckBox.Text = "_"
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(169, 134)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(131, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 11
        '
        'QueryLink7
        '
        Me.QueryLink7.AllowDrop = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = KryptonLabel12
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(303, 135)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 204
        '
        'navGeneral
        '
        Me.navGeneral.Controls.Add(NotesLabel)
        Me.navGeneral.Controls.Add(Me.NotesKryptonTextBox)
        Me.navGeneral.Controls.Add(AvailableDateLabel)
        Me.navGeneral.Controls.Add(Me.AvailableDateKryptonTextBox)
        Me.navGeneral.Controls.Add(ApplyDateLabel)
        Me.navGeneral.Controls.Add(Me.ApplyDateKryptonTextBox)
        Me.navGeneral.Controls.Add(ApplyPeriodLabel)
        Me.navGeneral.Controls.Add(Me.ApplyPeriodKryptonTextBox)
        Me.navGeneral.Controls.Add(AgentLabel)
        Me.navGeneral.Controls.Add(CandidateInfoLabel)
        Me.navGeneral.Controls.Add(Me.CalendarLink3)
        Me.navGeneral.Controls.Add(Me.CalendarLink2)
        Me.navGeneral.Controls.Add(Me.CalendarLink1)
        Me.navGeneral.Controls.Add(Me.ApplyToKryptonTextBox)
        Me.navGeneral.Controls.Add(EmployeeInfoLabel)
        Me.navGeneral.Controls.Add(Me.ImKryptonTextBox)
        Me.navGeneral.Controls.Add(ApplyToLabel)
        Me.navGeneral.Controls.Add(Me.EmailKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CurrentCityKryptonTextBox)
        Me.navGeneral.Controls.Add(EmplCodeLabel)
        Me.navGeneral.Controls.Add(Me.CurrentAddrKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CellPhoneKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.QueryLink7)
        Me.navGeneral.Controls.Add(Me.PermanentCityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DagKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PermanentAddrKryptonTextBox)
        Me.navGeneral.Controls.Add(KryptonLabel12)
        Me.navGeneral.Controls.Add(Me.HomeTelKryptonTextBox)
        Me.navGeneral.Controls.Add(DagLabel)
        Me.navGeneral.Controls.Add(Me.PassportNoKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.GenderKryptonTextBox)
        Me.navGeneral.Controls.Add(HiredLabel)
        Me.navGeneral.Controls.Add(Me.IdCardNoKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.HiredKryptonCheckBox)
        Me.navGeneral.Controls.Add(Me.MaritalStatusKryptonTextBox)
        Me.navGeneral.Controls.Add(KryptonLabel10)
        Me.navGeneral.Controls.Add(Me.EthnicKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.QueryLink13)
        Me.navGeneral.Controls.Add(Me.QueryLink11)
        Me.navGeneral.Controls.Add(Me.NationalityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DobKryptonTextBox)
        Me.navGeneral.Controls.Add(ImLabel)
        Me.navGeneral.Controls.Add(EmailLabel)
        Me.navGeneral.Controls.Add(GenderLabel)
        Me.navGeneral.Controls.Add(CellPhoneLabel)
        Me.navGeneral.Controls.Add(CityLabel)
        Me.navGeneral.Controls.Add(HomeTelLabel)
        Me.navGeneral.Controls.Add(CityLabel1)
        Me.navGeneral.Controls.Add(PassportNoLabel)
        Me.navGeneral.Controls.Add(PermanentAddrLabel)
        Me.navGeneral.Controls.Add(IdCardNoLabel)
        Me.navGeneral.Controls.Add(CurrentAddrLabel)
        Me.navGeneral.Controls.Add(DobLabel)
        Me.navGeneral.Controls.Add(MaritalStatusLabel)
        Me.navGeneral.Controls.Add(NationalityLabel)
        Me.navGeneral.Controls.Add(EthnicLabel)
        Me.navGeneral.Controls.Add(Me.AgentKryptonTextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(920, 490)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(169, 444)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(731, 22)
        Me.NotesKryptonTextBox.TabIndex = 28
        '
        'AvailableDateKryptonTextBox
        '
        Me.AvailableDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "AvailableDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AvailableDateKryptonTextBox.Location = New System.Drawing.Point(750, 64)
        Me.AvailableDateKryptonTextBox.Name = "AvailableDateKryptonTextBox"
        Me.AvailableDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AvailableDateKryptonTextBox.TabIndex = 10
        Me.AvailableDateKryptonTextBox.Tag = ""
        '
        'ApplyDateKryptonTextBox
        '
        Me.ApplyDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "ApplyDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyDateKryptonTextBox.Location = New System.Drawing.Point(474, 64)
        Me.ApplyDateKryptonTextBox.Name = "ApplyDateKryptonTextBox"
        Me.ApplyDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApplyDateKryptonTextBox.TabIndex = 9
        Me.ApplyDateKryptonTextBox.Tag = ""
        '
        'ApplyPeriodKryptonTextBox
        '
        Me.ApplyPeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "ApplyPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApplyPeriodKryptonTextBox.Location = New System.Drawing.Point(165, 64)
        Me.ApplyPeriodKryptonTextBox.Name = "ApplyPeriodKryptonTextBox"
        Me.ApplyPeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApplyPeriodKryptonTextBox.TabIndex = 8
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AllowDrop = True
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.AvailableDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(850, 64)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 201
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AllowDrop = True
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.ApplyDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(574, 64)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 201
        Me.CalendarLink2.TabStop = False
        '
        'QueryLink13
        '
        Me.QueryLink13.AllowDrop = True
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "Period"
        Me.QueryLink13.LinkTextBox = Me.ApplyPeriodKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(269, 63)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink13.TabIndex = 161
        '
        'navAnalysis
        '
        Me.navAnalysis.Controls.Add(Me.TagsKryptonTextBox)
        Me.navAnalysis.Controls.Add(TagsLabel)
        Me.navAnalysis.Controls.Add(Me.QueryLink12)
        Me.navAnalysis.Controls.Add(KryptonLabel11)
        Me.navAnalysis.Controls.Add(Me.QueryLink10)
        Me.navAnalysis.Controls.Add(KryptonLabel9)
        Me.navAnalysis.Controls.Add(Me.QueryLink9)
        Me.navAnalysis.Controls.Add(KryptonLabel8)
        Me.navAnalysis.Controls.Add(Me.QueryLink8)
        Me.navAnalysis.Controls.Add(KryptonLabel7)
        Me.navAnalysis.Controls.Add(Me.QueryLink6)
        Me.navAnalysis.Controls.Add(KryptonLabel6)
        Me.navAnalysis.Controls.Add(Me.QueryLink5)
        Me.navAnalysis.Controls.Add(KryptonLabel5)
        Me.navAnalysis.Controls.Add(Me.QueryLink4)
        Me.navAnalysis.Controls.Add(KryptonLabel4)
        Me.navAnalysis.Controls.Add(Me.QueryLink3)
        Me.navAnalysis.Controls.Add(KryptonLabel3)
        Me.navAnalysis.Controls.Add(Me.QueryLink2)
        Me.navAnalysis.Controls.Add(KryptonLabel2)
        Me.navAnalysis.Controls.Add(Me.QueryLink1)
        Me.navAnalysis.Controls.Add(KryptonLabel1)
        Me.navAnalysis.Controls.Add(NcCdd9Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd9KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd8Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd8KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd7Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd7KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd6Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd6KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd5Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd5KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd4Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd4KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd3Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd3KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd2Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd2KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd1Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd1KryptonTextBox)
        Me.navAnalysis.Controls.Add(NcCdd0Label)
        Me.navAnalysis.Controls.Add(Me.NcCdd0KryptonTextBox)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(920, 481)
        Me.navAnalysis.TabIndex = 1
        Me.navAnalysis.Text = "Analysis"
        '
        'TagsKryptonTextBox
        '
        Me.TagsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "Tags", True))
        Me.TagsKryptonTextBox.Location = New System.Drawing.Point(165, 22)
        Me.TagsKryptonTextBox.Name = "TagsKryptonTextBox"
        Me.TagsKryptonTextBox.Size = New System.Drawing.Size(735, 22)
        Me.TagsKryptonTextBox.TabIndex = 0
        '
        'QueryLink12
        '
        Me.QueryLink12.AllowDrop = True
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = KryptonLabel11
        Me.QueryLink12.LinkLabel = NcCdd9Label
        Me.QueryLink12.LinkSourceCode = ""
        Me.QueryLink12.LinkTextBox = Me.NcCdd9KryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(467, 319)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink12.TabIndex = 206
        '
        'NcCdd9KryptonTextBox
        '
        Me.NcCdd9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd9", True))
        Me.NcCdd9KryptonTextBox.Location = New System.Drawing.Point(311, 320)
        Me.NcCdd9KryptonTextBox.Name = "NcCdd9KryptonTextBox"
        Me.NcCdd9KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd9KryptonTextBox.TabIndex = 10
        '
        'QueryLink10
        '
        Me.QueryLink10.AllowDrop = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = KryptonLabel9
        Me.QueryLink10.LinkLabel = NcCdd8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.NcCdd8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(467, 292)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 206
        '
        'NcCdd8KryptonTextBox
        '
        Me.NcCdd8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd8", True))
        Me.NcCdd8KryptonTextBox.Location = New System.Drawing.Point(311, 292)
        Me.NcCdd8KryptonTextBox.Name = "NcCdd8KryptonTextBox"
        Me.NcCdd8KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd8KryptonTextBox.TabIndex = 9
        '
        'QueryLink9
        '
        Me.QueryLink9.AllowDrop = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = KryptonLabel8
        Me.QueryLink9.LinkLabel = NcCdd7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.NcCdd7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(467, 264)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 206
        '
        'NcCdd7KryptonTextBox
        '
        Me.NcCdd7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd7", True))
        Me.NcCdd7KryptonTextBox.Location = New System.Drawing.Point(311, 264)
        Me.NcCdd7KryptonTextBox.Name = "NcCdd7KryptonTextBox"
        Me.NcCdd7KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd7KryptonTextBox.TabIndex = 8
        '
        'QueryLink8
        '
        Me.QueryLink8.AllowDrop = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = KryptonLabel7
        Me.QueryLink8.LinkLabel = NcCdd6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.NcCdd6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(467, 235)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 206
        '
        'NcCdd6KryptonTextBox
        '
        Me.NcCdd6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd6", True))
        Me.NcCdd6KryptonTextBox.Location = New System.Drawing.Point(311, 236)
        Me.NcCdd6KryptonTextBox.Name = "NcCdd6KryptonTextBox"
        Me.NcCdd6KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd6KryptonTextBox.TabIndex = 7
        '
        'QueryLink6
        '
        Me.QueryLink6.AllowDrop = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = KryptonLabel6
        Me.QueryLink6.LinkLabel = NcCdd5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.NcCdd5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(467, 207)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 206
        '
        'NcCdd5KryptonTextBox
        '
        Me.NcCdd5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd5", True))
        Me.NcCdd5KryptonTextBox.Location = New System.Drawing.Point(311, 208)
        Me.NcCdd5KryptonTextBox.Name = "NcCdd5KryptonTextBox"
        Me.NcCdd5KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd5KryptonTextBox.TabIndex = 6
        '
        'QueryLink5
        '
        Me.QueryLink5.AllowDrop = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = KryptonLabel5
        Me.QueryLink5.LinkLabel = NcCdd4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.NcCdd4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(467, 178)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 206
        '
        'NcCdd4KryptonTextBox
        '
        Me.NcCdd4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd4", True))
        Me.NcCdd4KryptonTextBox.Location = New System.Drawing.Point(311, 180)
        Me.NcCdd4KryptonTextBox.Name = "NcCdd4KryptonTextBox"
        Me.NcCdd4KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd4KryptonTextBox.TabIndex = 5
        '
        'QueryLink4
        '
        Me.QueryLink4.AllowDrop = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = KryptonLabel4
        Me.QueryLink4.LinkLabel = NcCdd3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.NcCdd3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(467, 152)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 206
        '
        'NcCdd3KryptonTextBox
        '
        Me.NcCdd3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd3", True))
        Me.NcCdd3KryptonTextBox.Location = New System.Drawing.Point(311, 152)
        Me.NcCdd3KryptonTextBox.Name = "NcCdd3KryptonTextBox"
        Me.NcCdd3KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd3KryptonTextBox.TabIndex = 4
        '
        'QueryLink3
        '
        Me.QueryLink3.AllowDrop = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = KryptonLabel3
        Me.QueryLink3.LinkLabel = NcCdd2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.NcCdd2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(467, 124)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 206
        '
        'NcCdd2KryptonTextBox
        '
        Me.NcCdd2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd2", True))
        Me.NcCdd2KryptonTextBox.Location = New System.Drawing.Point(311, 124)
        Me.NcCdd2KryptonTextBox.Name = "NcCdd2KryptonTextBox"
        Me.NcCdd2KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd2KryptonTextBox.TabIndex = 3
        '
        'QueryLink2
        '
        Me.QueryLink2.AllowDrop = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = KryptonLabel2
        Me.QueryLink2.LinkLabel = NcCdd1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.NcCdd1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(467, 96)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 206
        '
        'NcCdd1KryptonTextBox
        '
        Me.NcCdd1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd1", True))
        Me.NcCdd1KryptonTextBox.Location = New System.Drawing.Point(311, 96)
        Me.NcCdd1KryptonTextBox.Name = "NcCdd1KryptonTextBox"
        Me.NcCdd1KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd1KryptonTextBox.TabIndex = 2
        '
        'QueryLink1
        '
        Me.QueryLink1.AllowDrop = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = KryptonLabel1
        Me.QueryLink1.LinkLabel = NcCdd0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.NcCdd0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(467, 68)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 206
        '
        'NcCdd0KryptonTextBox
        '
        Me.NcCdd0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "NcCdd0", True))
        Me.NcCdd0KryptonTextBox.Location = New System.Drawing.Point(311, 68)
        Me.NcCdd0KryptonTextBox.Name = "NcCdd0KryptonTextBox"
        Me.NcCdd0KryptonTextBox.Size = New System.Drawing.Size(149, 22)
        Me.NcCdd0KryptonTextBox.TabIndex = 1
        '
        'cddNavigator
        '
        Me.cddNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.cddNavigator.Controls.Add(Me.navGeneral)
        Me.cddNavigator.Controls.Add(Me.navAnalysis)
        Me.cddNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.cddNavigator.Location = New System.Drawing.Point(0, 76)
        Me.cddNavigator.Name = "cddNavigator"
        Me.cddNavigator.SelectedIndex = 0
        Me.cddNavigator.Size = New System.Drawing.Size(928, 507)
        Me.cddNavigator.TabIndex = 1
        Me.cddNavigator.Text = "KryptonNavigator1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LastNameKryptonTextBox)
        Me.Panel1.Controls.Add(Me.MidNameKryptonTextBox)
        Me.Panel1.Controls.Add(Me.FirstNameKryptonTextBox)
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(Me.CddNameKryptonTextBox)
        Me.Panel1.Controls.Add(lbCddName)
        Me.Panel1.Controls.Add(CddCodeLabel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 76)
        Me.Panel1.TabIndex = 0
        '
        'LastNameKryptonTextBox
        '
        Me.LastNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "LastName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LastNameKryptonTextBox.Location = New System.Drawing.Point(705, 11)
        Me.LastNameKryptonTextBox.Name = "LastNameKryptonTextBox"
        Me.LastNameKryptonTextBox.Size = New System.Drawing.Size(196, 22)
        Me.LastNameKryptonTextBox.TabIndex = 3
        '
        'MidNameKryptonTextBox
        '
        Me.MidNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "MidName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MidNameKryptonTextBox.Location = New System.Drawing.Point(521, 11)
        Me.MidNameKryptonTextBox.Name = "MidNameKryptonTextBox"
        Me.MidNameKryptonTextBox.Size = New System.Drawing.Size(178, 22)
        Me.MidNameKryptonTextBox.TabIndex = 2
        '
        'FirstNameKryptonTextBox
        '
        Me.FirstNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CDDBindingSource, "FirstName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FirstNameKryptonTextBox.Location = New System.Drawing.Point(345, 11)
        Me.FirstNameKryptonTextBox.Name = "FirstNameKryptonTextBox"
        Me.FirstNameKryptonTextBox.Size = New System.Drawing.Size(170, 22)
        Me.FirstNameKryptonTextBox.TabIndex = 1
        '
        'CDDUI
        '
        Me.Size = New System.Drawing.Size(930, 669)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CDDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.cddNavigator.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CddCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CDDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DagKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AgentKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApplyToKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CddNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents DobKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ImKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CurrentCityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CurrentAddrKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CellPhoneKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PermanentCityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PermanentAddrKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HomeTelKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PassportNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GenderKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents IdCardNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaritalStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EthnicKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NationalityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents HiredKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents cddNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navAnalysis As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents NcCdd9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NcCdd0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents AvailableDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApplyDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApplyPeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TagsKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents LastNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MidNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FirstNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
