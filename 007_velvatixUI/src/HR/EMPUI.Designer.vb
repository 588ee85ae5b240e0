Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EMPUI
    Inherits velvatix.UI.UIGenPart


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EMPUI))
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OtherNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DobLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PobLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NationalityLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EthnicLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MaritalStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IdCardNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GenderLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PassportNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HomeTelLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PermanentAddrLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CityLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CellPhoneLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CurrentAddrLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CityLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ImLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WwwLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalE9Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmergencyContactLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HobbyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.DataAccessGroupLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.lbSuspend = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc6Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc7Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc8Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDesc9Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDate0Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpPeriod0Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpPeriod1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpPeriod2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpPeriod3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpPeriod4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpNote1Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpNote2Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpNote3Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpNote4Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmpNote5Label = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.FirstNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MidNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LastNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OtherNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DobKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PobKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NationalityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EthnicKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaritalStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IdCardNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GenderKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PassportNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HomeTelKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PermanentAddrKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PermanentCityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CellPhoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CurrentAddrKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CurrentCityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ImKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WwwKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalE9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmergencyContactKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HobbyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.DataAccessGroupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.navExtendedInfo = New Gizmox.WebGUI.Forms.TabPage()
        Me.PeriodLink4 = New velvatix.UI.QueryLink()
        Me.EmpPeriod4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLink3 = New velvatix.UI.QueryLink()
        Me.EmpPeriod3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLink2 = New velvatix.UI.QueryLink()
        Me.EmpPeriod2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLink1 = New velvatix.UI.QueryLink()
        Me.EmpPeriod1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLink0 = New velvatix.UI.QueryLink()
        Me.EmpPeriod0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPLink4 = New velvatix.UI.CalendarLink()
        Me.EmpDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPLink3 = New velvatix.UI.CalendarLink()
        Me.EmpDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPLink2 = New velvatix.UI.CalendarLink()
        Me.EmpDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPLink1 = New velvatix.UI.CalendarLink()
        Me.EmpDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMPLink0 = New velvatix.UI.CalendarLink()
        Me.EmpDate0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpNote5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpNote4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpNote3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpNote2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpNote1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmpDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.EMPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.EMPNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navExtendedInfo.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.EMPNavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(980, 649)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(982, 735)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.CustomStyle = "stTitle"
        Me.EmplCodeLabel.Location = New System.Drawing.Point(16, 16)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeLabel.TabIndex = 0
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'OtherNameLabel
        '
        Me.OtherNameLabel.Location = New System.Drawing.Point(12, 51)
        Me.OtherNameLabel.Name = "OtherNameLabel"
        Me.OtherNameLabel.Size = New System.Drawing.Size(100, 23)
        Me.OtherNameLabel.TabIndex = 8
        Me.OtherNameLabel.Text = "Other Name:"
        '
        'DobLabel
        '
        Me.DobLabel.Location = New System.Drawing.Point(12, 142)
        Me.DobLabel.Name = "DobLabel"
        Me.DobLabel.Size = New System.Drawing.Size(100, 23)
        Me.DobLabel.TabIndex = 9
        Me.DobLabel.Text = "Dob:"
        '
        'PobLabel
        '
        Me.PobLabel.Location = New System.Drawing.Point(12, 173)
        Me.PobLabel.Name = "PobLabel"
        Me.PobLabel.Size = New System.Drawing.Size(100, 23)
        Me.PobLabel.TabIndex = 10
        Me.PobLabel.Text = "Pob:"
        '
        'NationalityLabel
        '
        Me.NationalityLabel.Location = New System.Drawing.Point(12, 238)
        Me.NationalityLabel.Name = "NationalityLabel"
        Me.NationalityLabel.Size = New System.Drawing.Size(100, 23)
        Me.NationalityLabel.TabIndex = 12
        Me.NationalityLabel.Text = "Nationality:"
        '
        'EthnicLabel
        '
        Me.EthnicLabel.Location = New System.Drawing.Point(12, 207)
        Me.EthnicLabel.Name = "EthnicLabel"
        Me.EthnicLabel.Size = New System.Drawing.Size(100, 23)
        Me.EthnicLabel.TabIndex = 14
        Me.EthnicLabel.Text = "Ethnic:"
        '
        'MaritalStatusLabel
        '
        Me.MaritalStatusLabel.Location = New System.Drawing.Point(12, 111)
        Me.MaritalStatusLabel.Name = "MaritalStatusLabel"
        Me.MaritalStatusLabel.Size = New System.Drawing.Size(100, 23)
        Me.MaritalStatusLabel.TabIndex = 16
        Me.MaritalStatusLabel.Text = "Marital Status:"
        '
        'IdCardNoLabel
        '
        Me.IdCardNoLabel.Location = New System.Drawing.Point(12, 267)
        Me.IdCardNoLabel.Name = "IdCardNoLabel"
        Me.IdCardNoLabel.Size = New System.Drawing.Size(100, 23)
        Me.IdCardNoLabel.TabIndex = 18
        Me.IdCardNoLabel.Text = "Id Card No:"
        '
        'GenderLabel
        '
        Me.GenderLabel.Location = New System.Drawing.Point(12, 80)
        Me.GenderLabel.Name = "GenderLabel"
        Me.GenderLabel.Size = New System.Drawing.Size(100, 23)
        Me.GenderLabel.TabIndex = 20
        Me.GenderLabel.Text = "Gender:"
        '
        'PassportNoLabel
        '
        Me.PassportNoLabel.Location = New System.Drawing.Point(12, 301)
        Me.PassportNoLabel.Name = "PassportNoLabel"
        Me.PassportNoLabel.Size = New System.Drawing.Size(100, 23)
        Me.PassportNoLabel.TabIndex = 22
        Me.PassportNoLabel.Text = "Passport No:"
        '
        'HomeTelLabel
        '
        Me.HomeTelLabel.Location = New System.Drawing.Point(433, 79)
        Me.HomeTelLabel.Name = "HomeTelLabel"
        Me.HomeTelLabel.Size = New System.Drawing.Size(100, 23)
        Me.HomeTelLabel.TabIndex = 24
        Me.HomeTelLabel.Text = "Home Tel:"
        '
        'PermanentAddrLabel
        '
        Me.PermanentAddrLabel.Location = New System.Drawing.Point(12, 342)
        Me.PermanentAddrLabel.Name = "PermanentAddrLabel"
        Me.PermanentAddrLabel.Size = New System.Drawing.Size(100, 23)
        Me.PermanentAddrLabel.TabIndex = 26
        Me.PermanentAddrLabel.Text = "Permanent Addr:"
        '
        'CityLabel
        '
        Me.CityLabel.Location = New System.Drawing.Point(670, 342)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(100, 23)
        Me.CityLabel.TabIndex = 28
        Me.CityLabel.Text = "City:"
        '
        'CellPhoneLabel
        '
        Me.CellPhoneLabel.Location = New System.Drawing.Point(433, 110)
        Me.CellPhoneLabel.Name = "CellPhoneLabel"
        Me.CellPhoneLabel.Size = New System.Drawing.Size(100, 23)
        Me.CellPhoneLabel.TabIndex = 30
        Me.CellPhoneLabel.Text = "Cell Phone:"
        '
        'CurrentAddrLabel
        '
        Me.CurrentAddrLabel.Location = New System.Drawing.Point(12, 373)
        Me.CurrentAddrLabel.Name = "CurrentAddrLabel"
        Me.CurrentAddrLabel.Size = New System.Drawing.Size(100, 23)
        Me.CurrentAddrLabel.TabIndex = 32
        Me.CurrentAddrLabel.Text = "Current Addr:"
        '
        'CityLabel1
        '
        Me.CityLabel1.Location = New System.Drawing.Point(670, 373)
        Me.CityLabel1.Name = "CityLabel1"
        Me.CityLabel1.Size = New System.Drawing.Size(100, 23)
        Me.CityLabel1.TabIndex = 34
        Me.CityLabel1.Text = "City:"
        '
        'EmailLabel
        '
        Me.EmailLabel.Location = New System.Drawing.Point(433, 141)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(100, 23)
        Me.EmailLabel.TabIndex = 36
        Me.EmailLabel.Text = "Email:"
        '
        'ImLabel
        '
        Me.ImLabel.Location = New System.Drawing.Point(433, 170)
        Me.ImLabel.Name = "ImLabel"
        Me.ImLabel.Size = New System.Drawing.Size(100, 23)
        Me.ImLabel.TabIndex = 38
        Me.ImLabel.Text = "Im:"
        '
        'WwwLabel
        '
        Me.WwwLabel.Location = New System.Drawing.Point(433, 201)
        Me.WwwLabel.Name = "WwwLabel"
        Me.WwwLabel.Size = New System.Drawing.Size(100, 23)
        Me.WwwLabel.TabIndex = 40
        Me.WwwLabel.Text = "Www:"
        '
        'AnalE0Label
        '
        Me.AnalE0Label.Location = New System.Drawing.Point(12, 412)
        Me.AnalE0Label.Name = "AnalE0Label"
        Me.AnalE0Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE0Label.TabIndex = 41
        Me.AnalE0Label.Text = "Anal E0:"
        '
        'AnalE1Label
        '
        Me.AnalE1Label.Location = New System.Drawing.Point(12, 443)
        Me.AnalE1Label.Name = "AnalE1Label"
        Me.AnalE1Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE1Label.TabIndex = 43
        Me.AnalE1Label.Text = "Anal E1:"
        '
        'AnalE2Label
        '
        Me.AnalE2Label.Location = New System.Drawing.Point(12, 474)
        Me.AnalE2Label.Name = "AnalE2Label"
        Me.AnalE2Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE2Label.TabIndex = 45
        Me.AnalE2Label.Text = "Anal E2:"
        '
        'AnalE3Label
        '
        Me.AnalE3Label.Location = New System.Drawing.Point(12, 505)
        Me.AnalE3Label.Name = "AnalE3Label"
        Me.AnalE3Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE3Label.TabIndex = 47
        Me.AnalE3Label.Text = "Anal E3:"
        '
        'AnalE4Label
        '
        Me.AnalE4Label.Location = New System.Drawing.Point(12, 536)
        Me.AnalE4Label.Name = "AnalE4Label"
        Me.AnalE4Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE4Label.TabIndex = 49
        Me.AnalE4Label.Text = "Anal E4:"
        '
        'AnalE5Label
        '
        Me.AnalE5Label.Location = New System.Drawing.Point(526, 412)
        Me.AnalE5Label.Name = "AnalE5Label"
        Me.AnalE5Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE5Label.TabIndex = 51
        Me.AnalE5Label.Text = "Anal E5:"
        '
        'AnalE6Label
        '
        Me.AnalE6Label.Location = New System.Drawing.Point(526, 443)
        Me.AnalE6Label.Name = "AnalE6Label"
        Me.AnalE6Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE6Label.TabIndex = 53
        Me.AnalE6Label.Text = "Anal E6:"
        '
        'AnalE7Label
        '
        Me.AnalE7Label.Location = New System.Drawing.Point(526, 474)
        Me.AnalE7Label.Name = "AnalE7Label"
        Me.AnalE7Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE7Label.TabIndex = 55
        Me.AnalE7Label.Text = "Anal E7:"
        '
        'AnalE8Label
        '
        Me.AnalE8Label.Location = New System.Drawing.Point(526, 505)
        Me.AnalE8Label.Name = "AnalE8Label"
        Me.AnalE8Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE8Label.TabIndex = 57
        Me.AnalE8Label.Text = "Anal E8:"
        '
        'AnalE9Label
        '
        Me.AnalE9Label.Location = New System.Drawing.Point(526, 536)
        Me.AnalE9Label.Name = "AnalE9Label"
        Me.AnalE9Label.Size = New System.Drawing.Size(100, 23)
        Me.AnalE9Label.TabIndex = 59
        Me.AnalE9Label.Text = "Anal E9:"
        '
        'EmergencyContactLabel
        '
        Me.EmergencyContactLabel.Location = New System.Drawing.Point(433, 49)
        Me.EmergencyContactLabel.Name = "EmergencyContactLabel"
        Me.EmergencyContactLabel.Size = New System.Drawing.Size(100, 23)
        Me.EmergencyContactLabel.TabIndex = 61
        Me.EmergencyContactLabel.Text = "Emergency Contact:"
        '
        'HobbyLabel
        '
        Me.HobbyLabel.Location = New System.Drawing.Point(433, 263)
        Me.HobbyLabel.Name = "HobbyLabel"
        Me.HobbyLabel.Size = New System.Drawing.Size(100, 23)
        Me.HobbyLabel.TabIndex = 63
        Me.HobbyLabel.Text = "Hobby:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(433, 234)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(100, 23)
        Me.NotesLabel.TabIndex = 65
        Me.NotesLabel.Text = "Notes:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(798, 415)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel12.TabIndex = 158
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(798, 446)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel1.TabIndex = 158
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(798, 477)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel2.TabIndex = 158
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(798, 508)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel3.TabIndex = 158
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(798, 539)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel4.TabIndex = 158
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(321, 415)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel5.TabIndex = 158
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(321, 446)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel6.TabIndex = 158
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(321, 477)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel7.TabIndex = 158
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(321, 508)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel8.TabIndex = 158
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(321, 539)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel9.TabIndex = 158
        Me.KryptonLabel9.Text = "..."
        '
        'DataAccessGroupLabel
        '
        Me.DataAccessGroupLabel.Location = New System.Drawing.Point(433, 10)
        Me.DataAccessGroupLabel.Name = "DataAccessGroupLabel"
        Me.DataAccessGroupLabel.Size = New System.Drawing.Size(100, 23)
        Me.DataAccessGroupLabel.TabIndex = 160
        Me.DataAccessGroupLabel.Text = "Data Access Group:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(774, 10)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(100, 23)
        Me.KryptonLabel10.TabIndex = 158
        Me.KryptonLabel10.Text = "..."
        '
        'lbSuspend
        '
        Me.lbSuspend.Location = New System.Drawing.Point(12, 10)
        Me.lbSuspend.Name = "lbSuspend"
        Me.lbSuspend.Size = New System.Drawing.Size(100, 23)
        Me.lbSuspend.TabIndex = 61
        Me.lbSuspend.Text = "Suspend:"
        '
        'EmpDesc0Label
        '
        Me.EmpDesc0Label.Location = New System.Drawing.Point(24, 42)
        Me.EmpDesc0Label.Name = "EmpDesc0Label"
        Me.EmpDesc0Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc0Label.TabIndex = 0
        Me.EmpDesc0Label.Text = "Emp Desc0:"
        '
        'EmpDesc1Label
        '
        Me.EmpDesc1Label.Location = New System.Drawing.Point(24, 70)
        Me.EmpDesc1Label.Name = "EmpDesc1Label"
        Me.EmpDesc1Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc1Label.TabIndex = 2
        Me.EmpDesc1Label.Text = "Emp Desc1:"
        '
        'EmpDesc2Label
        '
        Me.EmpDesc2Label.Location = New System.Drawing.Point(24, 98)
        Me.EmpDesc2Label.Name = "EmpDesc2Label"
        Me.EmpDesc2Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc2Label.TabIndex = 4
        Me.EmpDesc2Label.Text = "Emp Desc2:"
        '
        'EmpDesc3Label
        '
        Me.EmpDesc3Label.Location = New System.Drawing.Point(24, 126)
        Me.EmpDesc3Label.Name = "EmpDesc3Label"
        Me.EmpDesc3Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc3Label.TabIndex = 6
        Me.EmpDesc3Label.Text = "Emp Desc3:"
        '
        'EmpDesc4Label
        '
        Me.EmpDesc4Label.Location = New System.Drawing.Point(24, 154)
        Me.EmpDesc4Label.Name = "EmpDesc4Label"
        Me.EmpDesc4Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc4Label.TabIndex = 8
        Me.EmpDesc4Label.Text = "Emp Desc4:"
        '
        'EmpDesc5Label
        '
        Me.EmpDesc5Label.Location = New System.Drawing.Point(24, 182)
        Me.EmpDesc5Label.Name = "EmpDesc5Label"
        Me.EmpDesc5Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc5Label.TabIndex = 10
        Me.EmpDesc5Label.Text = "Emp Desc5:"
        '
        'EmpDesc6Label
        '
        Me.EmpDesc6Label.Location = New System.Drawing.Point(24, 210)
        Me.EmpDesc6Label.Name = "EmpDesc6Label"
        Me.EmpDesc6Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc6Label.TabIndex = 12
        Me.EmpDesc6Label.Text = "Emp Desc6:"
        '
        'EmpDesc7Label
        '
        Me.EmpDesc7Label.Location = New System.Drawing.Point(24, 238)
        Me.EmpDesc7Label.Name = "EmpDesc7Label"
        Me.EmpDesc7Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc7Label.TabIndex = 14
        Me.EmpDesc7Label.Text = "Emp Desc7:"
        '
        'EmpDesc8Label
        '
        Me.EmpDesc8Label.Location = New System.Drawing.Point(24, 266)
        Me.EmpDesc8Label.Name = "EmpDesc8Label"
        Me.EmpDesc8Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc8Label.TabIndex = 16
        Me.EmpDesc8Label.Text = "Emp Desc8:"
        '
        'EmpDesc9Label
        '
        Me.EmpDesc9Label.Location = New System.Drawing.Point(24, 294)
        Me.EmpDesc9Label.Name = "EmpDesc9Label"
        Me.EmpDesc9Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDesc9Label.TabIndex = 18
        Me.EmpDesc9Label.Text = "Emp Desc9:"
        '
        'EmpDate0Label
        '
        Me.EmpDate0Label.Location = New System.Drawing.Point(681, 42)
        Me.EmpDate0Label.Name = "EmpDate0Label"
        Me.EmpDate0Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDate0Label.TabIndex = 20
        Me.EmpDate0Label.Text = "Emp Date0:"
        '
        'EmpDate1Label
        '
        Me.EmpDate1Label.Location = New System.Drawing.Point(681, 70)
        Me.EmpDate1Label.Name = "EmpDate1Label"
        Me.EmpDate1Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDate1Label.TabIndex = 22
        Me.EmpDate1Label.Text = "Emp Date1:"
        '
        'EmpDate2Label
        '
        Me.EmpDate2Label.Location = New System.Drawing.Point(681, 98)
        Me.EmpDate2Label.Name = "EmpDate2Label"
        Me.EmpDate2Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDate2Label.TabIndex = 24
        Me.EmpDate2Label.Text = "Emp Date2:"
        '
        'EmpDate3Label
        '
        Me.EmpDate3Label.Location = New System.Drawing.Point(681, 126)
        Me.EmpDate3Label.Name = "EmpDate3Label"
        Me.EmpDate3Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDate3Label.TabIndex = 26
        Me.EmpDate3Label.Text = "Emp Date3:"
        '
        'EmpDate4Label
        '
        Me.EmpDate4Label.Location = New System.Drawing.Point(681, 154)
        Me.EmpDate4Label.Name = "EmpDate4Label"
        Me.EmpDate4Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpDate4Label.TabIndex = 28
        Me.EmpDate4Label.Text = "Emp Date4:"
        '
        'EmpPeriod0Label
        '
        Me.EmpPeriod0Label.Location = New System.Drawing.Point(681, 182)
        Me.EmpPeriod0Label.Name = "EmpPeriod0Label"
        Me.EmpPeriod0Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpPeriod0Label.TabIndex = 30
        Me.EmpPeriod0Label.Text = "Emp Period0:"
        '
        'EmpPeriod1Label
        '
        Me.EmpPeriod1Label.Location = New System.Drawing.Point(681, 210)
        Me.EmpPeriod1Label.Name = "EmpPeriod1Label"
        Me.EmpPeriod1Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpPeriod1Label.TabIndex = 32
        Me.EmpPeriod1Label.Text = "Emp Period1:"
        '
        'EmpPeriod2Label
        '
        Me.EmpPeriod2Label.Location = New System.Drawing.Point(681, 238)
        Me.EmpPeriod2Label.Name = "EmpPeriod2Label"
        Me.EmpPeriod2Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpPeriod2Label.TabIndex = 34
        Me.EmpPeriod2Label.Text = "Emp Period2:"
        '
        'EmpPeriod3Label
        '
        Me.EmpPeriod3Label.Location = New System.Drawing.Point(681, 266)
        Me.EmpPeriod3Label.Name = "EmpPeriod3Label"
        Me.EmpPeriod3Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpPeriod3Label.TabIndex = 36
        Me.EmpPeriod3Label.Text = "Emp Period3:"
        '
        'EmpPeriod4Label
        '
        Me.EmpPeriod4Label.Location = New System.Drawing.Point(681, 294)
        Me.EmpPeriod4Label.Name = "EmpPeriod4Label"
        Me.EmpPeriod4Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpPeriod4Label.TabIndex = 38
        Me.EmpPeriod4Label.Text = "Emp Period4:"
        '
        'EmpNote1Label
        '
        Me.EmpNote1Label.Location = New System.Drawing.Point(26, 348)
        Me.EmpNote1Label.Name = "EmpNote1Label"
        Me.EmpNote1Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpNote1Label.TabIndex = 40
        Me.EmpNote1Label.Text = "Emp Note1:"
        '
        'EmpNote2Label
        '
        Me.EmpNote2Label.Location = New System.Drawing.Point(26, 376)
        Me.EmpNote2Label.Name = "EmpNote2Label"
        Me.EmpNote2Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpNote2Label.TabIndex = 42
        Me.EmpNote2Label.Text = "Emp Note2:"
        '
        'EmpNote3Label
        '
        Me.EmpNote3Label.Location = New System.Drawing.Point(26, 404)
        Me.EmpNote3Label.Name = "EmpNote3Label"
        Me.EmpNote3Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpNote3Label.TabIndex = 44
        Me.EmpNote3Label.Text = "Emp Note3:"
        '
        'EmpNote4Label
        '
        Me.EmpNote4Label.Location = New System.Drawing.Point(26, 432)
        Me.EmpNote4Label.Name = "EmpNote4Label"
        Me.EmpNote4Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpNote4Label.TabIndex = 46
        Me.EmpNote4Label.Text = "Emp Note4:"
        '
        'EmpNote5Label
        '
        Me.EmpNote5Label.Location = New System.Drawing.Point(26, 460)
        Me.EmpNote5Label.Name = "EmpNote5Label"
        Me.EmpNote5Label.Size = New System.Drawing.Size(100, 23)
        Me.EmpNote5Label.TabIndex = 48
        Me.EmpNote5Label.Text = "Emp Note5:"
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation, CType(resources.GetObject("EmplCodeKryptonTextBox.DataBindings"), Object)))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(25, 11)
        Me.EmplCodeKryptonTextBox.MaxLength = 15
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(133, 22)
        Me.EmplCodeKryptonTextBox.TabIndex = 0
        '
        'EMPBindingSource
        '
        Me.EMPBindingSource.DataSource = GetType(velvatix.BO.HR.EMP)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.EMPBindingSource, True)
        '
        'FirstNameKryptonTextBox
        '
        Me.FirstNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "FirstName", True))
        Me.FirstNameKryptonTextBox.Location = New System.Drawing.Point(345, 16)
        Me.FirstNameKryptonTextBox.Name = "FirstNameKryptonTextBox"
        Me.FirstNameKryptonTextBox.Size = New System.Drawing.Size(170, 22)
        Me.FirstNameKryptonTextBox.TabIndex = 1
        '
        'MidNameKryptonTextBox
        '
        Me.MidNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "MidName", True))
        Me.MidNameKryptonTextBox.Location = New System.Drawing.Point(521, 16)
        Me.MidNameKryptonTextBox.Name = "MidNameKryptonTextBox"
        Me.MidNameKryptonTextBox.Size = New System.Drawing.Size(193, 22)
        Me.MidNameKryptonTextBox.TabIndex = 2
        '
        'LastNameKryptonTextBox
        '
        Me.LastNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "LastName", True))
        Me.LastNameKryptonTextBox.Location = New System.Drawing.Point(720, 16)
        Me.LastNameKryptonTextBox.Name = "LastNameKryptonTextBox"
        Me.LastNameKryptonTextBox.Size = New System.Drawing.Size(196, 22)
        Me.LastNameKryptonTextBox.TabIndex = 3
        '
        'OtherNameKryptonTextBox
        '
        Me.OtherNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "OtherName", True))
        Me.OtherNameKryptonTextBox.Location = New System.Drawing.Point(164, 49)
        Me.OtherNameKryptonTextBox.Name = "OtherNameKryptonTextBox"
        Me.OtherNameKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.OtherNameKryptonTextBox.TabIndex = 6
        '
        'DobKryptonTextBox
        '
        Me.DobKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Dob", True))
        Me.DobKryptonTextBox.Location = New System.Drawing.Point(164, 142)
        Me.DobKryptonTextBox.Name = "DobKryptonTextBox"
        Me.DobKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DobKryptonTextBox.TabIndex = 9
        Me.DobKryptonTextBox.Tag = ""
        '
        'PobKryptonTextBox
        '
        Me.PobKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Pob", True))
        Me.PobKryptonTextBox.Location = New System.Drawing.Point(164, 173)
        Me.PobKryptonTextBox.Name = "PobKryptonTextBox"
        Me.PobKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PobKryptonTextBox.TabIndex = 10
        '
        'NationalityKryptonTextBox
        '
        Me.NationalityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Nationality", True))
        Me.NationalityKryptonTextBox.Location = New System.Drawing.Point(164, 235)
        Me.NationalityKryptonTextBox.Name = "NationalityKryptonTextBox"
        Me.NationalityKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.NationalityKryptonTextBox.TabIndex = 12
        '
        'EthnicKryptonTextBox
        '
        Me.EthnicKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Ethnic", True))
        Me.EthnicKryptonTextBox.Location = New System.Drawing.Point(164, 204)
        Me.EthnicKryptonTextBox.Name = "EthnicKryptonTextBox"
        Me.EthnicKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.EthnicKryptonTextBox.TabIndex = 11
        '
        'MaritalStatusKryptonTextBox
        '
        Me.MaritalStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "MaritalStatus", True))
        Me.MaritalStatusKryptonTextBox.Location = New System.Drawing.Point(164, 111)
        Me.MaritalStatusKryptonTextBox.Name = "MaritalStatusKryptonTextBox"
        Me.MaritalStatusKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaritalStatusKryptonTextBox.TabIndex = 8
        '
        'IdCardNoKryptonTextBox
        '
        Me.IdCardNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "IdCardNo", True))
        Me.IdCardNoKryptonTextBox.Location = New System.Drawing.Point(165, 267)
        Me.IdCardNoKryptonTextBox.Name = "IdCardNoKryptonTextBox"
        Me.IdCardNoKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.IdCardNoKryptonTextBox.TabIndex = 13
        '
        'GenderKryptonTextBox
        '
        Me.GenderKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Gender", True))
        Me.GenderKryptonTextBox.Location = New System.Drawing.Point(164, 80)
        Me.GenderKryptonTextBox.Name = "GenderKryptonTextBox"
        Me.GenderKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GenderKryptonTextBox.TabIndex = 7
        '
        'PassportNoKryptonTextBox
        '
        Me.PassportNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "PassportNo", True))
        Me.PassportNoKryptonTextBox.Location = New System.Drawing.Point(165, 299)
        Me.PassportNoKryptonTextBox.Name = "PassportNoKryptonTextBox"
        Me.PassportNoKryptonTextBox.Size = New System.Drawing.Size(242, 22)
        Me.PassportNoKryptonTextBox.TabIndex = 14
        '
        'HomeTelKryptonTextBox
        '
        Me.HomeTelKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "HomeTel", True))
        Me.HomeTelKryptonTextBox.Location = New System.Drawing.Point(643, 80)
        Me.HomeTelKryptonTextBox.Name = "HomeTelKryptonTextBox"
        Me.HomeTelKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.HomeTelKryptonTextBox.TabIndex = 16
        '
        'PermanentAddrKryptonTextBox
        '
        Me.PermanentAddrKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "PermanentAddr", True))
        Me.PermanentAddrKryptonTextBox.Location = New System.Drawing.Point(164, 339)
        Me.PermanentAddrKryptonTextBox.Name = "PermanentAddrKryptonTextBox"
        Me.PermanentAddrKryptonTextBox.Size = New System.Drawing.Size(482, 22)
        Me.PermanentAddrKryptonTextBox.TabIndex = 23
        '
        'PermanentCityKryptonTextBox
        '
        Me.PermanentCityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "PermanentCity", True))
        Me.PermanentCityKryptonTextBox.Location = New System.Drawing.Point(780, 339)
        Me.PermanentCityKryptonTextBox.Name = "PermanentCityKryptonTextBox"
        Me.PermanentCityKryptonTextBox.Size = New System.Drawing.Size(183, 22)
        Me.PermanentCityKryptonTextBox.TabIndex = 24
        '
        'CellPhoneKryptonTextBox
        '
        Me.CellPhoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "CellPhone", True))
        Me.CellPhoneKryptonTextBox.Location = New System.Drawing.Point(643, 111)
        Me.CellPhoneKryptonTextBox.Name = "CellPhoneKryptonTextBox"
        Me.CellPhoneKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.CellPhoneKryptonTextBox.TabIndex = 17
        '
        'CurrentAddrKryptonTextBox
        '
        Me.CurrentAddrKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "CurrentAddr", True))
        Me.CurrentAddrKryptonTextBox.Location = New System.Drawing.Point(164, 370)
        Me.CurrentAddrKryptonTextBox.Name = "CurrentAddrKryptonTextBox"
        Me.CurrentAddrKryptonTextBox.Size = New System.Drawing.Size(482, 22)
        Me.CurrentAddrKryptonTextBox.TabIndex = 25
        '
        'CurrentCityKryptonTextBox
        '
        Me.CurrentCityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "CurrentCity", True))
        Me.CurrentCityKryptonTextBox.Location = New System.Drawing.Point(780, 370)
        Me.CurrentCityKryptonTextBox.Name = "CurrentCityKryptonTextBox"
        Me.CurrentCityKryptonTextBox.Size = New System.Drawing.Size(183, 22)
        Me.CurrentCityKryptonTextBox.TabIndex = 26
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Email", True))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(643, 142)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.EmailKryptonTextBox.TabIndex = 18
        '
        'ImKryptonTextBox
        '
        Me.ImKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Im", True))
        Me.ImKryptonTextBox.Location = New System.Drawing.Point(643, 171)
        Me.ImKryptonTextBox.Name = "ImKryptonTextBox"
        Me.ImKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.ImKryptonTextBox.TabIndex = 19
        '
        'WwwKryptonTextBox
        '
        Me.WwwKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Www", True))
        Me.WwwKryptonTextBox.Location = New System.Drawing.Point(643, 202)
        Me.WwwKryptonTextBox.Name = "WwwKryptonTextBox"
        Me.WwwKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.WwwKryptonTextBox.TabIndex = 20
        '
        'AnalE0KryptonTextBox
        '
        Me.AnalE0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE0", True))
        Me.AnalE0KryptonTextBox.Location = New System.Drawing.Point(165, 412)
        Me.AnalE0KryptonTextBox.MaxLength = 15
        Me.AnalE0KryptonTextBox.Name = "AnalE0KryptonTextBox"
        Me.AnalE0KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AnalE0KryptonTextBox.TabIndex = 27
        '
        'AnalE1KryptonTextBox
        '
        Me.AnalE1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE1", True))
        Me.AnalE1KryptonTextBox.Location = New System.Drawing.Point(165, 443)
        Me.AnalE1KryptonTextBox.MaxLength = 15
        Me.AnalE1KryptonTextBox.Name = "AnalE1KryptonTextBox"
        Me.AnalE1KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AnalE1KryptonTextBox.TabIndex = 28
        '
        'AnalE2KryptonTextBox
        '
        Me.AnalE2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE2", True))
        Me.AnalE2KryptonTextBox.Location = New System.Drawing.Point(165, 474)
        Me.AnalE2KryptonTextBox.MaxLength = 15
        Me.AnalE2KryptonTextBox.Name = "AnalE2KryptonTextBox"
        Me.AnalE2KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AnalE2KryptonTextBox.TabIndex = 29
        '
        'AnalE3KryptonTextBox
        '
        Me.AnalE3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE3", True))
        Me.AnalE3KryptonTextBox.Location = New System.Drawing.Point(165, 505)
        Me.AnalE3KryptonTextBox.MaxLength = 15
        Me.AnalE3KryptonTextBox.Name = "AnalE3KryptonTextBox"
        Me.AnalE3KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AnalE3KryptonTextBox.TabIndex = 30
        '
        'AnalE4KryptonTextBox
        '
        Me.AnalE4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE4", True))
        Me.AnalE4KryptonTextBox.Location = New System.Drawing.Point(165, 536)
        Me.AnalE4KryptonTextBox.MaxLength = 15
        Me.AnalE4KryptonTextBox.Name = "AnalE4KryptonTextBox"
        Me.AnalE4KryptonTextBox.Size = New System.Drawing.Size(134, 22)
        Me.AnalE4KryptonTextBox.TabIndex = 31
        '
        'AnalE5KryptonTextBox
        '
        Me.AnalE5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE5", True))
        Me.AnalE5KryptonTextBox.Location = New System.Drawing.Point(641, 412)
        Me.AnalE5KryptonTextBox.MaxLength = 15
        Me.AnalE5KryptonTextBox.Name = "AnalE5KryptonTextBox"
        Me.AnalE5KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalE5KryptonTextBox.TabIndex = 32
        '
        'AnalE6KryptonTextBox
        '
        Me.AnalE6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE6", True))
        Me.AnalE6KryptonTextBox.Location = New System.Drawing.Point(641, 443)
        Me.AnalE6KryptonTextBox.MaxLength = 15
        Me.AnalE6KryptonTextBox.Name = "AnalE6KryptonTextBox"
        Me.AnalE6KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalE6KryptonTextBox.TabIndex = 33
        '
        'AnalE7KryptonTextBox
        '
        Me.AnalE7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE7", True))
        Me.AnalE7KryptonTextBox.Location = New System.Drawing.Point(641, 474)
        Me.AnalE7KryptonTextBox.MaxLength = 15
        Me.AnalE7KryptonTextBox.Name = "AnalE7KryptonTextBox"
        Me.AnalE7KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalE7KryptonTextBox.TabIndex = 34
        '
        'AnalE8KryptonTextBox
        '
        Me.AnalE8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE8", True))
        Me.AnalE8KryptonTextBox.Location = New System.Drawing.Point(641, 505)
        Me.AnalE8KryptonTextBox.MaxLength = 15
        Me.AnalE8KryptonTextBox.Name = "AnalE8KryptonTextBox"
        Me.AnalE8KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalE8KryptonTextBox.TabIndex = 35
        '
        'AnalE9KryptonTextBox
        '
        Me.AnalE9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "AnalE9", True))
        Me.AnalE9KryptonTextBox.Location = New System.Drawing.Point(641, 536)
        Me.AnalE9KryptonTextBox.MaxLength = 15
        Me.AnalE9KryptonTextBox.Name = "AnalE9KryptonTextBox"
        Me.AnalE9KryptonTextBox.Size = New System.Drawing.Size(129, 22)
        Me.AnalE9KryptonTextBox.TabIndex = 36
        '
        'EmergencyContactKryptonTextBox
        '
        Me.EmergencyContactKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmergencyContact", True))
        Me.EmergencyContactKryptonTextBox.Location = New System.Drawing.Point(643, 49)
        Me.EmergencyContactKryptonTextBox.MaxLength = 200
        Me.EmergencyContactKryptonTextBox.Name = "EmergencyContactKryptonTextBox"
        Me.EmergencyContactKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.EmergencyContactKryptonTextBox.TabIndex = 15
        '
        'HobbyKryptonTextBox
        '
        Me.HobbyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Hobby", True))
        Me.HobbyKryptonTextBox.Location = New System.Drawing.Point(643, 260)
        Me.HobbyKryptonTextBox.Name = "HobbyKryptonTextBox"
        Me.HobbyKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.HobbyKryptonTextBox.TabIndex = 22
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Notes", True))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(643, 231)
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(320, 22)
        Me.NotesKryptonTextBox.TabIndex = 21
        '
        'key
        '
        Me.key.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(155, 6)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(161, 43)
        Me.key.TabIndex = 0
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Me.AnalE5Label
        Me.QueryLink7.LinkSourceCode = "E5"
        Me.QueryLink7.LinkTextBox = Me.AnalE5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(777, 412)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 159
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Me.AnalE6Label
        Me.QueryLink1.LinkSourceCode = "E6"
        Me.QueryLink1.LinkTextBox = Me.AnalE6KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(777, 443)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 159
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.LinkLabel = Me.AnalE7Label
        Me.QueryLink2.LinkSourceCode = "E7"
        Me.QueryLink2.LinkTextBox = Me.AnalE7KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(777, 474)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 159
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.LinkLabel = Me.AnalE8Label
        Me.QueryLink3.LinkSourceCode = "E8"
        Me.QueryLink3.LinkTextBox = Me.AnalE8KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(777, 505)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 159
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.LinkLabel = Me.AnalE9Label
        Me.QueryLink4.LinkSourceCode = "E9"
        Me.QueryLink4.LinkTextBox = Me.AnalE9KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(777, 536)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 159
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.LinkLabel = Me.AnalE0Label
        Me.QueryLink5.LinkSourceCode = "E0"
        Me.QueryLink5.LinkTextBox = Me.AnalE0KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(299, 412)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 159
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.LinkLabel = Me.AnalE1Label
        Me.QueryLink6.LinkSourceCode = "E1"
        Me.QueryLink6.LinkTextBox = Me.AnalE1KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(299, 443)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 159
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.LinkLabel = Me.AnalE2Label
        Me.QueryLink8.LinkSourceCode = "E2"
        Me.QueryLink8.LinkTextBox = Me.AnalE2KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(299, 474)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 159
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.LinkLabel = Me.AnalE3Label
        Me.QueryLink9.LinkSourceCode = "E3"
        Me.QueryLink9.LinkTextBox = Me.AnalE3KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(299, 505)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 159
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.LinkLabel = Me.AnalE4Label
        Me.QueryLink10.LinkSourceCode = "E4"
        Me.QueryLink10.LinkTextBox = Me.AnalE4KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(299, 536)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 159
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.DobKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(264, 142)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 160
        Me.CalendarLink1.TabStop = False
        '
        'BindingSourceRefresh1
        '
        '
        'DataAccessGroupTextBox
        '
        Me.DataAccessGroupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "DataAccessGroup", True))
        Me.DataAccessGroupTextBox.Location = New System.Drawing.Point(643, 6)
        Me.DataAccessGroupTextBox.Name = "DataAccessGroupTextBox"
        Me.DataAccessGroupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DataAccessGroupTextBox.TabIndex = 5
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "DA"
        Me.QueryLink11.LinkTextBox = Me.DataAccessGroupTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(747, 7)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 159
        '
        'SuspendKryptonTextBox
        '
        Me.SuspendKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "Suspend", True))
        Me.SuspendKryptonTextBox.Location = New System.Drawing.Point(215, 6)
        Me.SuspendKryptonTextBox.MaxLength = 1
        Me.SuspendKryptonTextBox.Name = "SuspendKryptonTextBox"
        Me.SuspendKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.SuspendKryptonTextBox.TabIndex = 4
        '
        'EMPNavigator
        '
        Me.EMPNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.EMPNavigator.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.EMPNavigator.Controls.Add(Me.navGeneral)
        Me.EMPNavigator.Controls.Add(Me.navExtendedInfo)
        Me.EMPNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.EMPNavigator.Location = New System.Drawing.Point(0, 52)
        Me.EMPNavigator.Name = "EMPNavigator"
        Me.EMPNavigator.SelectedIndex = 0
        Me.EMPNavigator.Size = New System.Drawing.Size(980, 606)
        Me.EMPNavigator.TabIndex = 1
        Me.EMPNavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.AutoScroll = True
        Me.navGeneral.BackColor = System.Drawing.Color.Transparent
        Me.navGeneral.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.navGeneral.Controls.Add(Me.CityLabel)
        Me.navGeneral.Controls.Add(Me.SuspendKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CityLabel1)
        Me.navGeneral.Controls.Add(Me.DataAccessGroupLabel)
        Me.navGeneral.Controls.Add(Me.AnalE5Label)
        Me.navGeneral.Controls.Add(Me.DataAccessGroupTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE6Label)
        Me.navGeneral.Controls.Add(Me.CalendarLink1)
        Me.navGeneral.Controls.Add(Me.AnalE7Label)
        Me.navGeneral.Controls.Add(Me.QueryLink10)
        Me.navGeneral.Controls.Add(Me.AnalE8Label)
        Me.navGeneral.Controls.Add(Me.QueryLink4)
        Me.navGeneral.Controls.Add(Me.AnalE9Label)
        Me.navGeneral.Controls.Add(Me.KryptonLabel9)
        Me.navGeneral.Controls.Add(Me.AnalE0Label)
        Me.navGeneral.Controls.Add(Me.KryptonLabel4)
        Me.navGeneral.Controls.Add(Me.AnalE1Label)
        Me.navGeneral.Controls.Add(Me.QueryLink9)
        Me.navGeneral.Controls.Add(Me.AnalE2Label)
        Me.navGeneral.Controls.Add(Me.QueryLink3)
        Me.navGeneral.Controls.Add(Me.AnalE3Label)
        Me.navGeneral.Controls.Add(Me.KryptonLabel8)
        Me.navGeneral.Controls.Add(Me.AnalE4Label)
        Me.navGeneral.Controls.Add(Me.KryptonLabel3)
        Me.navGeneral.Controls.Add(Me.PermanentAddrLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink8)
        Me.navGeneral.Controls.Add(Me.CurrentAddrLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink2)
        Me.navGeneral.Controls.Add(Me.HobbyLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel7)
        Me.navGeneral.Controls.Add(Me.NotesLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel2)
        Me.navGeneral.Controls.Add(Me.QueryLink6)
        Me.navGeneral.Controls.Add(Me.OtherNameLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink1)
        Me.navGeneral.Controls.Add(Me.DobLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel6)
        Me.navGeneral.Controls.Add(Me.PobLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navGeneral.Controls.Add(Me.NationalityLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink5)
        Me.navGeneral.Controls.Add(Me.EthnicLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel5)
        Me.navGeneral.Controls.Add(Me.MaritalStatusLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink11)
        Me.navGeneral.Controls.Add(Me.GenderLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel10)
        Me.navGeneral.Controls.Add(Me.IdCardNoLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink7)
        Me.navGeneral.Controls.Add(Me.PassportNoLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel12)
        Me.navGeneral.Controls.Add(Me.HomeTelLabel)
        Me.navGeneral.Controls.Add(Me.CellPhoneLabel)
        Me.navGeneral.Controls.Add(Me.EmailLabel)
        Me.navGeneral.Controls.Add(Me.ImLabel)
        Me.navGeneral.Controls.Add(Me.WwwLabel)
        Me.navGeneral.Controls.Add(Me.NotesKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.EmergencyContactLabel)
        Me.navGeneral.Controls.Add(Me.HobbyKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.lbSuspend)
        Me.navGeneral.Controls.Add(Me.EmergencyContactKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE9KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE8KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE7KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.OtherNameKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE6KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.DobKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE5KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PobKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE4KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.NationalityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE3KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.EthnicKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE2KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.MaritalStatusKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE1KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.IdCardNoKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AnalE0KryptonTextBox)
        Me.navGeneral.Controls.Add(Me.GenderKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.WwwKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PassportNoKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ImKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.HomeTelKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.EmailKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PermanentAddrKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CurrentCityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PermanentCityKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CurrentAddrKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CellPhoneKryptonTextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(972, 580)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'navExtendedInfo
        '
        Me.navExtendedInfo.AutoScroll = True
        Me.navExtendedInfo.BackColor = System.Drawing.Color.Transparent
        Me.navExtendedInfo.Controls.Add(Me.PeriodLink4)
        Me.navExtendedInfo.Controls.Add(Me.PeriodLink3)
        Me.navExtendedInfo.Controls.Add(Me.PeriodLink2)
        Me.navExtendedInfo.Controls.Add(Me.PeriodLink1)
        Me.navExtendedInfo.Controls.Add(Me.PeriodLink0)
        Me.navExtendedInfo.Controls.Add(Me.EMPLink4)
        Me.navExtendedInfo.Controls.Add(Me.EMPLink3)
        Me.navExtendedInfo.Controls.Add(Me.EMPLink2)
        Me.navExtendedInfo.Controls.Add(Me.EMPLink1)
        Me.navExtendedInfo.Controls.Add(Me.EMPLink0)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote5Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote5KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote4Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote3Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote2Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote1Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpNote1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod4Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod3Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod2Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod1Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod0Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpPeriod0KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate4Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate3Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate2Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate1Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate0Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDate0KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc9Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc9KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc8Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc8KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc7Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc7KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc6Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc6KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc5Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc5KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc4Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc4KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc3Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc3KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc2Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc2KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc1Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc1KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc0Label)
        Me.navExtendedInfo.Controls.Add(Me.EmpDesc0KryptonTextBox)
        Me.navExtendedInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtendedInfo.Location = New System.Drawing.Point(0, 0)
        Me.navExtendedInfo.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtendedInfo.Name = "navExtendedInfo"
        Me.navExtendedInfo.Size = New System.Drawing.Size(972, 580)
        Me.navExtendedInfo.TabIndex = 1
        Me.navExtendedInfo.Text = "Extended Info"
        '
        'PeriodLink4
        '
        Me.PeriodLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.PeriodLink4.BackColor = System.Drawing.Color.Transparent
        Me.PeriodLink4.DescriptionLabel = Nothing
        Me.PeriodLink4.LinkLabel = Nothing
        Me.PeriodLink4.LinkSourceCode = "Period"
        Me.PeriodLink4.LinkTextBox = Me.EmpPeriod4KryptonTextBox
        Me.PeriodLink4.Location = New System.Drawing.Point(931, 292)
        Me.PeriodLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodLink4.Name = "PeriodLink4"
        Me.PeriodLink4.Prompt = ""
        Me.PeriodLink4.Size = New System.Drawing.Size(27, 23)
        Me.PeriodLink4.TabIndex = 179
        '
        'EmpPeriod4KryptonTextBox
        '
        Me.EmpPeriod4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpPeriod4", True))
        Me.EmpPeriod4KryptonTextBox.Location = New System.Drawing.Point(824, 294)
        Me.EmpPeriod4KryptonTextBox.Name = "EmpPeriod4KryptonTextBox"
        Me.EmpPeriod4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpPeriod4KryptonTextBox.TabIndex = 19
        '
        'PeriodLink3
        '
        Me.PeriodLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.PeriodLink3.BackColor = System.Drawing.Color.Transparent
        Me.PeriodLink3.DescriptionLabel = Nothing
        Me.PeriodLink3.LinkLabel = Nothing
        Me.PeriodLink3.LinkSourceCode = "Period"
        Me.PeriodLink3.LinkTextBox = Me.EmpPeriod3KryptonTextBox
        Me.PeriodLink3.Location = New System.Drawing.Point(931, 265)
        Me.PeriodLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodLink3.Name = "PeriodLink3"
        Me.PeriodLink3.Prompt = ""
        Me.PeriodLink3.Size = New System.Drawing.Size(27, 23)
        Me.PeriodLink3.TabIndex = 180
        '
        'EmpPeriod3KryptonTextBox
        '
        Me.EmpPeriod3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpPeriod3", True))
        Me.EmpPeriod3KryptonTextBox.Location = New System.Drawing.Point(824, 266)
        Me.EmpPeriod3KryptonTextBox.Name = "EmpPeriod3KryptonTextBox"
        Me.EmpPeriod3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpPeriod3KryptonTextBox.TabIndex = 18
        '
        'PeriodLink2
        '
        Me.PeriodLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.PeriodLink2.BackColor = System.Drawing.Color.Transparent
        Me.PeriodLink2.DescriptionLabel = Nothing
        Me.PeriodLink2.LinkLabel = Nothing
        Me.PeriodLink2.LinkSourceCode = "Period"
        Me.PeriodLink2.LinkTextBox = Me.EmpPeriod2KryptonTextBox
        Me.PeriodLink2.Location = New System.Drawing.Point(931, 236)
        Me.PeriodLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodLink2.Name = "PeriodLink2"
        Me.PeriodLink2.Prompt = ""
        Me.PeriodLink2.Size = New System.Drawing.Size(27, 23)
        Me.PeriodLink2.TabIndex = 178
        '
        'EmpPeriod2KryptonTextBox
        '
        Me.EmpPeriod2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpPeriod2", True))
        Me.EmpPeriod2KryptonTextBox.Location = New System.Drawing.Point(824, 238)
        Me.EmpPeriod2KryptonTextBox.Name = "EmpPeriod2KryptonTextBox"
        Me.EmpPeriod2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpPeriod2KryptonTextBox.TabIndex = 17
        '
        'PeriodLink1
        '
        Me.PeriodLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.PeriodLink1.BackColor = System.Drawing.Color.Transparent
        Me.PeriodLink1.DescriptionLabel = Nothing
        Me.PeriodLink1.LinkLabel = Nothing
        Me.PeriodLink1.LinkSourceCode = "Period"
        Me.PeriodLink1.LinkTextBox = Me.EmpPeriod1KryptonTextBox
        Me.PeriodLink1.Location = New System.Drawing.Point(931, 208)
        Me.PeriodLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodLink1.Name = "PeriodLink1"
        Me.PeriodLink1.Prompt = ""
        Me.PeriodLink1.Size = New System.Drawing.Size(27, 23)
        Me.PeriodLink1.TabIndex = 176
        '
        'EmpPeriod1KryptonTextBox
        '
        Me.EmpPeriod1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpPeriod1", True))
        Me.EmpPeriod1KryptonTextBox.Location = New System.Drawing.Point(824, 210)
        Me.EmpPeriod1KryptonTextBox.Name = "EmpPeriod1KryptonTextBox"
        Me.EmpPeriod1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpPeriod1KryptonTextBox.TabIndex = 16
        '
        'PeriodLink0
        '
        Me.PeriodLink0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.PeriodLink0.BackColor = System.Drawing.Color.Transparent
        Me.PeriodLink0.DescriptionLabel = Nothing
        Me.PeriodLink0.LinkLabel = Nothing
        Me.PeriodLink0.LinkSourceCode = "Period"
        Me.PeriodLink0.LinkTextBox = Me.EmpPeriod0KryptonTextBox
        Me.PeriodLink0.Location = New System.Drawing.Point(931, 181)
        Me.PeriodLink0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PeriodLink0.Name = "PeriodLink0"
        Me.PeriodLink0.Prompt = ""
        Me.PeriodLink0.Size = New System.Drawing.Size(27, 23)
        Me.PeriodLink0.TabIndex = 177
        '
        'EmpPeriod0KryptonTextBox
        '
        Me.EmpPeriod0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpPeriod0", True))
        Me.EmpPeriod0KryptonTextBox.Location = New System.Drawing.Point(824, 182)
        Me.EmpPeriod0KryptonTextBox.Name = "EmpPeriod0KryptonTextBox"
        Me.EmpPeriod0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpPeriod0KryptonTextBox.TabIndex = 15
        '
        'EMPLink4
        '
        Me.EMPLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.EMPLink4.BackColor = System.Drawing.Color.Transparent
        Me.EMPLink4.DateTextBox = Me.EmpDate4KryptonTextBox
        Me.EMPLink4.LinkLabel = Nothing
        Me.EMPLink4.Location = New System.Drawing.Point(924, 154)
        Me.EMPLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EMPLink4.Name = "EMPLink4"
        Me.EMPLink4.Size = New System.Drawing.Size(22, 22)
        Me.EMPLink4.TabIndex = 161
        Me.EMPLink4.TabStop = False
        '
        'EmpDate4KryptonTextBox
        '
        Me.EmpDate4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDate4", True))
        Me.EmpDate4KryptonTextBox.Location = New System.Drawing.Point(824, 154)
        Me.EmpDate4KryptonTextBox.Name = "EmpDate4KryptonTextBox"
        Me.EmpDate4KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpDate4KryptonTextBox.TabIndex = 14
        Me.EmpDate4KryptonTextBox.Tag = ""
        '
        'EMPLink3
        '
        Me.EMPLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.EMPLink3.BackColor = System.Drawing.Color.Transparent
        Me.EMPLink3.DateTextBox = Me.EmpDate3KryptonTextBox
        Me.EMPLink3.LinkLabel = Nothing
        Me.EMPLink3.Location = New System.Drawing.Point(924, 126)
        Me.EMPLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EMPLink3.Name = "EMPLink3"
        Me.EMPLink3.Size = New System.Drawing.Size(22, 22)
        Me.EMPLink3.TabIndex = 161
        Me.EMPLink3.TabStop = False
        '
        'EmpDate3KryptonTextBox
        '
        Me.EmpDate3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDate3", True))
        Me.EmpDate3KryptonTextBox.Location = New System.Drawing.Point(824, 126)
        Me.EmpDate3KryptonTextBox.Name = "EmpDate3KryptonTextBox"
        Me.EmpDate3KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpDate3KryptonTextBox.TabIndex = 13
        Me.EmpDate3KryptonTextBox.Tag = ""
        '
        'EMPLink2
        '
        Me.EMPLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.EMPLink2.BackColor = System.Drawing.Color.Transparent
        Me.EMPLink2.DateTextBox = Me.EmpDate2KryptonTextBox
        Me.EMPLink2.LinkLabel = Nothing
        Me.EMPLink2.Location = New System.Drawing.Point(924, 98)
        Me.EMPLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EMPLink2.Name = "EMPLink2"
        Me.EMPLink2.Size = New System.Drawing.Size(22, 22)
        Me.EMPLink2.TabIndex = 161
        Me.EMPLink2.TabStop = False
        '
        'EmpDate2KryptonTextBox
        '
        Me.EmpDate2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDate2", True))
        Me.EmpDate2KryptonTextBox.Location = New System.Drawing.Point(824, 98)
        Me.EmpDate2KryptonTextBox.Name = "EmpDate2KryptonTextBox"
        Me.EmpDate2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpDate2KryptonTextBox.TabIndex = 12
        Me.EmpDate2KryptonTextBox.Tag = ""
        '
        'EMPLink1
        '
        Me.EMPLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.EMPLink1.BackColor = System.Drawing.Color.Transparent
        Me.EMPLink1.DateTextBox = Me.EmpDate1KryptonTextBox
        Me.EMPLink1.LinkLabel = Nothing
        Me.EMPLink1.Location = New System.Drawing.Point(924, 70)
        Me.EMPLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EMPLink1.Name = "EMPLink1"
        Me.EMPLink1.Size = New System.Drawing.Size(22, 22)
        Me.EMPLink1.TabIndex = 161
        Me.EMPLink1.TabStop = False
        '
        'EmpDate1KryptonTextBox
        '
        Me.EmpDate1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDate1", True))
        Me.EmpDate1KryptonTextBox.Location = New System.Drawing.Point(824, 70)
        Me.EmpDate1KryptonTextBox.Name = "EmpDate1KryptonTextBox"
        Me.EmpDate1KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpDate1KryptonTextBox.TabIndex = 11
        Me.EmpDate1KryptonTextBox.Tag = ""
        '
        'EMPLink0
        '
        Me.EMPLink0.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.EMPLink0.BackColor = System.Drawing.Color.Transparent
        Me.EMPLink0.DateTextBox = Me.EmpDate0KryptonTextBox
        Me.EMPLink0.LinkLabel = Nothing
        Me.EMPLink0.Location = New System.Drawing.Point(924, 42)
        Me.EMPLink0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EMPLink0.Name = "EMPLink0"
        Me.EMPLink0.Size = New System.Drawing.Size(22, 22)
        Me.EMPLink0.TabIndex = 161
        Me.EMPLink0.TabStop = False
        '
        'EmpDate0KryptonTextBox
        '
        Me.EmpDate0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDate0", True))
        Me.EmpDate0KryptonTextBox.Location = New System.Drawing.Point(824, 42)
        Me.EmpDate0KryptonTextBox.Name = "EmpDate0KryptonTextBox"
        Me.EmpDate0KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EmpDate0KryptonTextBox.TabIndex = 10
        Me.EmpDate0KryptonTextBox.Tag = ""
        '
        'EmpNote5KryptonTextBox
        '
        Me.EmpNote5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpNote5", True))
        Me.EmpNote5KryptonTextBox.Location = New System.Drawing.Point(177, 460)
        Me.EmpNote5KryptonTextBox.Name = "EmpNote5KryptonTextBox"
        Me.EmpNote5KryptonTextBox.Size = New System.Drawing.Size(747, 22)
        Me.EmpNote5KryptonTextBox.TabIndex = 24
        '
        'EmpNote4KryptonTextBox
        '
        Me.EmpNote4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpNote4", True))
        Me.EmpNote4KryptonTextBox.Location = New System.Drawing.Point(177, 432)
        Me.EmpNote4KryptonTextBox.Name = "EmpNote4KryptonTextBox"
        Me.EmpNote4KryptonTextBox.Size = New System.Drawing.Size(747, 22)
        Me.EmpNote4KryptonTextBox.TabIndex = 23
        '
        'EmpNote3KryptonTextBox
        '
        Me.EmpNote3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpNote3", True))
        Me.EmpNote3KryptonTextBox.Location = New System.Drawing.Point(177, 404)
        Me.EmpNote3KryptonTextBox.Name = "EmpNote3KryptonTextBox"
        Me.EmpNote3KryptonTextBox.Size = New System.Drawing.Size(747, 22)
        Me.EmpNote3KryptonTextBox.TabIndex = 22
        '
        'EmpNote2KryptonTextBox
        '
        Me.EmpNote2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpNote2", True))
        Me.EmpNote2KryptonTextBox.Location = New System.Drawing.Point(177, 376)
        Me.EmpNote2KryptonTextBox.Name = "EmpNote2KryptonTextBox"
        Me.EmpNote2KryptonTextBox.Size = New System.Drawing.Size(747, 22)
        Me.EmpNote2KryptonTextBox.TabIndex = 21
        '
        'EmpNote1KryptonTextBox
        '
        Me.EmpNote1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpNote1", True))
        Me.EmpNote1KryptonTextBox.Location = New System.Drawing.Point(177, 348)
        Me.EmpNote1KryptonTextBox.Name = "EmpNote1KryptonTextBox"
        Me.EmpNote1KryptonTextBox.Size = New System.Drawing.Size(747, 22)
        Me.EmpNote1KryptonTextBox.TabIndex = 20
        '
        'EmpDesc9KryptonTextBox
        '
        Me.EmpDesc9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc9", True))
        Me.EmpDesc9KryptonTextBox.Location = New System.Drawing.Point(177, 294)
        Me.EmpDesc9KryptonTextBox.Name = "EmpDesc9KryptonTextBox"
        Me.EmpDesc9KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc9KryptonTextBox.TabIndex = 9
        '
        'EmpDesc8KryptonTextBox
        '
        Me.EmpDesc8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc8", True))
        Me.EmpDesc8KryptonTextBox.Location = New System.Drawing.Point(177, 266)
        Me.EmpDesc8KryptonTextBox.Name = "EmpDesc8KryptonTextBox"
        Me.EmpDesc8KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc8KryptonTextBox.TabIndex = 8
        '
        'EmpDesc7KryptonTextBox
        '
        Me.EmpDesc7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc7", True))
        Me.EmpDesc7KryptonTextBox.Location = New System.Drawing.Point(177, 238)
        Me.EmpDesc7KryptonTextBox.Name = "EmpDesc7KryptonTextBox"
        Me.EmpDesc7KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc7KryptonTextBox.TabIndex = 7
        '
        'EmpDesc6KryptonTextBox
        '
        Me.EmpDesc6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc6", True))
        Me.EmpDesc6KryptonTextBox.Location = New System.Drawing.Point(177, 210)
        Me.EmpDesc6KryptonTextBox.Name = "EmpDesc6KryptonTextBox"
        Me.EmpDesc6KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc6KryptonTextBox.TabIndex = 6
        '
        'EmpDesc5KryptonTextBox
        '
        Me.EmpDesc5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc5", True))
        Me.EmpDesc5KryptonTextBox.Location = New System.Drawing.Point(177, 182)
        Me.EmpDesc5KryptonTextBox.Name = "EmpDesc5KryptonTextBox"
        Me.EmpDesc5KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc5KryptonTextBox.TabIndex = 5
        '
        'EmpDesc4KryptonTextBox
        '
        Me.EmpDesc4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc4", True))
        Me.EmpDesc4KryptonTextBox.Location = New System.Drawing.Point(177, 154)
        Me.EmpDesc4KryptonTextBox.Name = "EmpDesc4KryptonTextBox"
        Me.EmpDesc4KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc4KryptonTextBox.TabIndex = 4
        '
        'EmpDesc3KryptonTextBox
        '
        Me.EmpDesc3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc3", True))
        Me.EmpDesc3KryptonTextBox.Location = New System.Drawing.Point(177, 126)
        Me.EmpDesc3KryptonTextBox.Name = "EmpDesc3KryptonTextBox"
        Me.EmpDesc3KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc3KryptonTextBox.TabIndex = 3
        '
        'EmpDesc2KryptonTextBox
        '
        Me.EmpDesc2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc2", True))
        Me.EmpDesc2KryptonTextBox.Location = New System.Drawing.Point(177, 98)
        Me.EmpDesc2KryptonTextBox.Name = "EmpDesc2KryptonTextBox"
        Me.EmpDesc2KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc2KryptonTextBox.TabIndex = 2
        '
        'EmpDesc1KryptonTextBox
        '
        Me.EmpDesc1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc1", True))
        Me.EmpDesc1KryptonTextBox.Location = New System.Drawing.Point(177, 70)
        Me.EmpDesc1KryptonTextBox.Name = "EmpDesc1KryptonTextBox"
        Me.EmpDesc1KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc1KryptonTextBox.TabIndex = 1
        '
        'EmpDesc0KryptonTextBox
        '
        Me.EmpDesc0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.EMPBindingSource, "EmpDesc0", True))
        Me.EmpDesc0KryptonTextBox.Location = New System.Drawing.Point(177, 42)
        Me.EmpDesc0KryptonTextBox.Name = "EmpDesc0KryptonTextBox"
        Me.EmpDesc0KryptonTextBox.Size = New System.Drawing.Size(422, 22)
        Me.EmpDesc0KryptonTextBox.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.EmplCodeLabel)
        Me.KryptonPanel1.Controls.Add(Me.LastNameKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.MidNameKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.FirstNameKryptonTextBox)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(980, 52)
        Me.KryptonPanel1.TabIndex = 0
        '
        'EMPUI
        '
        Me.Size = New System.Drawing.Size(982, 735)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.EMPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.EMPNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navExtendedInfo.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
