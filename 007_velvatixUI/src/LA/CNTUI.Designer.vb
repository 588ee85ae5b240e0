Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CNTUI
    Inherits velvatix.UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContactIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ContactTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.FirstNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MiddleNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LastNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TitleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DearNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.StreetLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TownCityLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CountryStateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ZipPostcodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CountryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HPhoneLabel = New Gizmox.WebGUI.Forms.Label()
        Me.HFaxLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MobileLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CompanyIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.JobTitleLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DepartmentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.OfficeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WPhoneLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WFaxLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WEmailLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lbLatLong = New Gizmox.WebGUI.Forms.Label()
        Me.ContactIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CNTBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.ContactTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FirstNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MiddleNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LastNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TitleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DearNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisplayNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lnkContactType = New velvatix.UI.QueryLink()
        Me.lbHome = New Gizmox.WebGUI.Forms.Label()
        Me.lbWork = New Gizmox.WebGUI.Forms.Label()
        Me.StreetKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TownCityKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StateCountryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ZipPostCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CountryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HPhoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.HFaxKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MobileKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CompanyIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.JobTitleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DepartmentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OfficeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WPhoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WFaxKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WEmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.ImKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CNTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ImKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.NotesLabel)
        Me.WP.Controls.Add(Me.NotesKryptonTextBox)
        Me.WP.Controls.Add(Me.WEmailLabel)
        Me.WP.Controls.Add(Me.WEmailKryptonTextBox)
        Me.WP.Controls.Add(Me.WFaxLabel)
        Me.WP.Controls.Add(Me.WFaxKryptonTextBox)
        Me.WP.Controls.Add(Me.WPhoneLabel)
        Me.WP.Controls.Add(Me.WPhoneKryptonTextBox)
        Me.WP.Controls.Add(Me.OfficeLabel)
        Me.WP.Controls.Add(Me.OfficeKryptonTextBox)
        Me.WP.Controls.Add(Me.DepartmentLabel)
        Me.WP.Controls.Add(Me.DepartmentKryptonTextBox)
        Me.WP.Controls.Add(Me.JobTitleLabel)
        Me.WP.Controls.Add(Me.JobTitleKryptonTextBox)
        Me.WP.Controls.Add(Me.CompanyIdLabel)
        Me.WP.Controls.Add(Me.CompanyIdKryptonTextBox)
        Me.WP.Controls.Add(Me.EmailLabel)
        Me.WP.Controls.Add(Me.EmailKryptonTextBox)
        Me.WP.Controls.Add(Me.MobileLabel)
        Me.WP.Controls.Add(Me.MobileKryptonTextBox)
        Me.WP.Controls.Add(Me.HFaxLabel)
        Me.WP.Controls.Add(Me.HFaxKryptonTextBox)
        Me.WP.Controls.Add(Me.HPhoneLabel)
        Me.WP.Controls.Add(Me.HPhoneKryptonTextBox)
        Me.WP.Controls.Add(Me.CountryLabel)
        Me.WP.Controls.Add(Me.CountryKryptonTextBox)
        Me.WP.Controls.Add(Me.ZipPostcodeLabel)
        Me.WP.Controls.Add(Me.ZipPostCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.CountryStateLabel)
        Me.WP.Controls.Add(Me.StateCountryKryptonTextBox)
        Me.WP.Controls.Add(Me.TownCityLabel)
        Me.WP.Controls.Add(Me.TownCityKryptonTextBox)
        Me.WP.Controls.Add(Me.StreetLabel)
        Me.WP.Controls.Add(Me.StreetKryptonTextBox)
        Me.WP.Controls.Add(Me.lbWork)
        Me.WP.Controls.Add(Me.lbHome)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.lnkContactType)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.DisplayNameKryptonTextBox)
        Me.WP.Controls.Add(Me.lbLatLong)
        Me.WP.Controls.Add(Me.DearNameLabel)
        Me.WP.Controls.Add(Me.DearNameKryptonTextBox)
        Me.WP.Controls.Add(Me.TitleLabel)
        Me.WP.Controls.Add(Me.TitleKryptonTextBox)
        Me.WP.Controls.Add(Me.LastNameLabel)
        Me.WP.Controls.Add(Me.LastNameKryptonTextBox)
        Me.WP.Controls.Add(Me.MiddleNameLabel)
        Me.WP.Controls.Add(Me.MiddleNameKryptonTextBox)
        Me.WP.Controls.Add(Me.FirstNameLabel)
        Me.WP.Controls.Add(Me.FirstNameKryptonTextBox)
        Me.WP.Controls.Add(Me.ContactTypeLabel)
        Me.WP.Controls.Add(Me.ContactTypeKryptonTextBox)
        Me.WP.Controls.Add(Me.ContactIdLabel)
        Me.WP.Size = New System.Drawing.Size(897, 595)
        Me.WP.Tag = "Exit"
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(899, 679)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ContactIdLabel
        '
        Me.ContactIdLabel.Location = New System.Drawing.Point(22, 22)
        Me.ContactIdLabel.Name = "ContactIdLabel"
        Me.ContactIdLabel.Size = New System.Drawing.Size(121, 20)
        Me.ContactIdLabel.TabIndex = 0
        Me.ContactIdLabel.Text = "Contact Id:"
        '
        'ContactTypeLabel
        '
        Me.ContactTypeLabel.Location = New System.Drawing.Point(22, 161)
        Me.ContactTypeLabel.Name = "ContactTypeLabel"
        Me.ContactTypeLabel.Size = New System.Drawing.Size(121, 20)
        Me.ContactTypeLabel.TabIndex = 2
        Me.ContactTypeLabel.Text = "Contact Type:"
        '
        'FirstNameLabel
        '
        Me.FirstNameLabel.Location = New System.Drawing.Point(146, 58)
        Me.FirstNameLabel.Name = "FirstNameLabel"
        Me.FirstNameLabel.Size = New System.Drawing.Size(197, 20)
        Me.FirstNameLabel.TabIndex = 4
        Me.FirstNameLabel.Text = "First Name:"
        '
        'MiddleNameLabel
        '
        Me.MiddleNameLabel.Location = New System.Drawing.Point(354, 58)
        Me.MiddleNameLabel.Name = "MiddleNameLabel"
        Me.MiddleNameLabel.Size = New System.Drawing.Size(216, 20)
        Me.MiddleNameLabel.TabIndex = 6
        Me.MiddleNameLabel.Text = "Middle Name:"
        '
        'LastNameLabel
        '
        Me.LastNameLabel.Location = New System.Drawing.Point(570, 58)
        Me.LastNameLabel.Name = "LastNameLabel"
        Me.LastNameLabel.Size = New System.Drawing.Size(170, 20)
        Me.LastNameLabel.TabIndex = 8
        Me.LastNameLabel.Text = "Last Name:"
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(22, 112)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(121, 20)
        Me.TitleLabel.TabIndex = 10
        Me.TitleLabel.Text = "Title:"
        '
        'DearNameLabel
        '
        Me.DearNameLabel.Location = New System.Drawing.Point(436, 112)
        Me.DearNameLabel.Name = "DearNameLabel"
        Me.DearNameLabel.Size = New System.Drawing.Size(131, 20)
        Me.DearNameLabel.TabIndex = 12
        Me.DearNameLabel.Text = "Dear Name:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(269, 166)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(136, 20)
        Me.KryptonLabel12.TabIndex = 34
        Me.KryptonLabel12.Text = "..."
        '
        'StreetLabel
        '
        Me.StreetLabel.Location = New System.Drawing.Point(22, 237)
        Me.StreetLabel.Name = "StreetLabel"
        Me.StreetLabel.Size = New System.Drawing.Size(121, 20)
        Me.StreetLabel.TabIndex = 37
        Me.StreetLabel.Text = "Street:"
        '
        'TownCityLabel
        '
        Me.TownCityLabel.Location = New System.Drawing.Point(22, 299)
        Me.TownCityLabel.Name = "TownCityLabel"
        Me.TownCityLabel.Size = New System.Drawing.Size(121, 20)
        Me.TownCityLabel.TabIndex = 38
        Me.TownCityLabel.Text = "Town City:"
        '
        'CountryStateLabel
        '
        Me.CountryStateLabel.Location = New System.Drawing.Point(22, 330)
        Me.CountryStateLabel.Name = "CountryStateLabel"
        Me.CountryStateLabel.Size = New System.Drawing.Size(121, 20)
        Me.CountryStateLabel.TabIndex = 39
        Me.CountryStateLabel.Text = "State Country:"
        '
        'ZipPostcodeLabel
        '
        Me.ZipPostcodeLabel.Location = New System.Drawing.Point(22, 361)
        Me.ZipPostcodeLabel.Name = "ZipPostcodeLabel"
        Me.ZipPostcodeLabel.Size = New System.Drawing.Size(121, 20)
        Me.ZipPostcodeLabel.TabIndex = 40
        Me.ZipPostcodeLabel.Text = "Zip Post Code:"
        '
        'CountryLabel
        '
        Me.CountryLabel.Location = New System.Drawing.Point(22, 392)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(121, 20)
        Me.CountryLabel.TabIndex = 41
        Me.CountryLabel.Text = "Country:"
        '
        'HPhoneLabel
        '
        Me.HPhoneLabel.Location = New System.Drawing.Point(22, 423)
        Me.HPhoneLabel.Name = "HPhoneLabel"
        Me.HPhoneLabel.Size = New System.Drawing.Size(121, 20)
        Me.HPhoneLabel.TabIndex = 42
        Me.HPhoneLabel.Text = "HPhone:"
        '
        'HFaxLabel
        '
        Me.HFaxLabel.Location = New System.Drawing.Point(22, 454)
        Me.HFaxLabel.Name = "HFaxLabel"
        Me.HFaxLabel.Size = New System.Drawing.Size(121, 20)
        Me.HFaxLabel.TabIndex = 43
        Me.HFaxLabel.Text = "HFax:"
        '
        'MobileLabel
        '
        Me.MobileLabel.Location = New System.Drawing.Point(22, 485)
        Me.MobileLabel.Name = "MobileLabel"
        Me.MobileLabel.Size = New System.Drawing.Size(121, 20)
        Me.MobileLabel.TabIndex = 44
        Me.MobileLabel.Text = "Mobile:"
        '
        'EmailLabel
        '
        Me.EmailLabel.Location = New System.Drawing.Point(22, 516)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(121, 20)
        Me.EmailLabel.TabIndex = 45
        Me.EmailLabel.Text = "Email:"
        '
        'CompanyIdLabel
        '
        Me.CompanyIdLabel.Location = New System.Drawing.Point(436, 236)
        Me.CompanyIdLabel.Name = "CompanyIdLabel"
        Me.CompanyIdLabel.Size = New System.Drawing.Size(131, 20)
        Me.CompanyIdLabel.TabIndex = 46
        Me.CompanyIdLabel.Text = "Company Id:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(697, 240)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(135, 20)
        Me.KryptonLabel1.TabIndex = 34
        Me.KryptonLabel1.Text = "..."
        '
        'JobTitleLabel
        '
        Me.JobTitleLabel.Location = New System.Drawing.Point(436, 267)
        Me.JobTitleLabel.Name = "JobTitleLabel"
        Me.JobTitleLabel.Size = New System.Drawing.Size(131, 20)
        Me.JobTitleLabel.TabIndex = 47
        Me.JobTitleLabel.Text = "Job Title:"
        '
        'DepartmentLabel
        '
        Me.DepartmentLabel.Location = New System.Drawing.Point(436, 298)
        Me.DepartmentLabel.Name = "DepartmentLabel"
        Me.DepartmentLabel.Size = New System.Drawing.Size(131, 20)
        Me.DepartmentLabel.TabIndex = 48
        Me.DepartmentLabel.Text = "Department:"
        '
        'OfficeLabel
        '
        Me.OfficeLabel.Location = New System.Drawing.Point(436, 329)
        Me.OfficeLabel.Name = "OfficeLabel"
        Me.OfficeLabel.Size = New System.Drawing.Size(131, 20)
        Me.OfficeLabel.TabIndex = 49
        Me.OfficeLabel.Text = "Office:"
        '
        'WPhoneLabel
        '
        Me.WPhoneLabel.Location = New System.Drawing.Point(436, 360)
        Me.WPhoneLabel.Name = "WPhoneLabel"
        Me.WPhoneLabel.Size = New System.Drawing.Size(131, 20)
        Me.WPhoneLabel.TabIndex = 50
        Me.WPhoneLabel.Text = "WPhone:"
        '
        'WFaxLabel
        '
        Me.WFaxLabel.Location = New System.Drawing.Point(436, 391)
        Me.WFaxLabel.Name = "WFaxLabel"
        Me.WFaxLabel.Size = New System.Drawing.Size(131, 20)
        Me.WFaxLabel.TabIndex = 51
        Me.WFaxLabel.Text = "WFax:"
        '
        'WEmailLabel
        '
        Me.WEmailLabel.Location = New System.Drawing.Point(436, 422)
        Me.WEmailLabel.Name = "WEmailLabel"
        Me.WEmailLabel.Size = New System.Drawing.Size(131, 20)
        Me.WEmailLabel.TabIndex = 53
        Me.WEmailLabel.Text = "WEmail:"
        '
        'NotesLabel
        '
        Me.NotesLabel.Location = New System.Drawing.Point(436, 453)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(131, 20)
        Me.NotesLabel.TabIndex = 55
        Me.NotesLabel.Text = "Notes:"
        '
        'lbLatLong
        '
        Me.lbLatLong.Location = New System.Drawing.Point(436, 161)
        Me.lbLatLong.Name = "lbLatLong"
        Me.lbLatLong.Size = New System.Drawing.Size(131, 20)
        Me.lbLatLong.TabIndex = 12
        Me.lbLatLong.Text = "Lat_Long"
        '
        'ContactIdKryptonTextBox
        '
        Me.ContactIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "ContactId", True))
        Me.ContactIdKryptonTextBox.Location = New System.Drawing.Point(17, 6)
        Me.ContactIdKryptonTextBox.MaxLength = 15
        Me.ContactIdKryptonTextBox.Name = "ContactIdKryptonTextBox"
        Me.ContactIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ContactIdKryptonTextBox.TabIndex = 1
        '
        'CNTBindingSource
        '
        Me.CNTBindingSource.DataSource = GetType(velvatix.BO.LA.CNT)
        '
        'ContactTypeKryptonTextBox
        '
        Me.ContactTypeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "ContactType", True))
        Me.ContactTypeKryptonTextBox.Location = New System.Drawing.Point(146, 161)
        Me.ContactTypeKryptonTextBox.MaxLength = 15
        Me.ContactTypeKryptonTextBox.Name = "ContactTypeKryptonTextBox"
        Me.ContactTypeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ContactTypeKryptonTextBox.TabIndex = 7
        '
        'FirstNameKryptonTextBox
        '
        Me.FirstNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "FirstName", True))
        Me.FirstNameKryptonTextBox.Location = New System.Drawing.Point(147, 81)
        Me.FirstNameKryptonTextBox.MaxLength = 20
        Me.FirstNameKryptonTextBox.Name = "FirstNameKryptonTextBox"
        Me.FirstNameKryptonTextBox.Size = New System.Drawing.Size(204, 23)
        Me.FirstNameKryptonTextBox.TabIndex = 2
        '
        'MiddleNameKryptonTextBox
        '
        Me.MiddleNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "MiddleName", True))
        Me.MiddleNameKryptonTextBox.Location = New System.Drawing.Point(357, 81)
        Me.MiddleNameKryptonTextBox.MaxLength = 20
        Me.MiddleNameKryptonTextBox.Name = "MiddleNameKryptonTextBox"
        Me.MiddleNameKryptonTextBox.Size = New System.Drawing.Size(210, 23)
        Me.MiddleNameKryptonTextBox.TabIndex = 3
        '
        'LastNameKryptonTextBox
        '
        Me.LastNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "LastName", True))
        Me.LastNameKryptonTextBox.Location = New System.Drawing.Point(573, 81)
        Me.LastNameKryptonTextBox.MaxLength = 20
        Me.LastNameKryptonTextBox.Name = "LastNameKryptonTextBox"
        Me.LastNameKryptonTextBox.Size = New System.Drawing.Size(167, 23)
        Me.LastNameKryptonTextBox.TabIndex = 4
        '
        'TitleKryptonTextBox
        '
        Me.TitleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Title", True))
        Me.TitleKryptonTextBox.Location = New System.Drawing.Point(147, 112)
        Me.TitleKryptonTextBox.Name = "TitleKryptonTextBox"
        Me.TitleKryptonTextBox.Size = New System.Drawing.Size(204, 23)
        Me.TitleKryptonTextBox.TabIndex = 5
        '
        'DearNameKryptonTextBox
        '
        Me.DearNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "DearName", True))
        Me.DearNameKryptonTextBox.Location = New System.Drawing.Point(573, 112)
        Me.DearNameKryptonTextBox.Name = "DearNameKryptonTextBox"
        Me.DearNameKryptonTextBox.Size = New System.Drawing.Size(167, 23)
        Me.DearNameKryptonTextBox.TabIndex = 6
        '
        'DisplayNameKryptonTextBox
        '
        Me.DisplayNameKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "DisplayName", True))
        Me.DisplayNameKryptonTextBox.Location = New System.Drawing.Point(292, 22)
        Me.DisplayNameKryptonTextBox.MaxLength = 50
        Me.DisplayNameKryptonTextBox.Name = "DisplayNameKryptonTextBox"
        Me.DisplayNameKryptonTextBox.Size = New System.Drawing.Size(448, 23)
        Me.DisplayNameKryptonTextBox.TabIndex = 1
        '
        'lnkContactType
        '
        Me.lnkContactType.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkContactType.BackColor = System.Drawing.Color.Transparent
        Me.lnkContactType.DescriptionLabel = Me.KryptonLabel12
        Me.lnkContactType.LinkLabel = Nothing
        Me.lnkContactType.LinkSourceCode = ""
        Me.lnkContactType.LinkTextBox = Me.ContactTypeKryptonTextBox
        Me.lnkContactType.Location = New System.Drawing.Point(248, 163)
        Me.lnkContactType.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkContactType.Name = "lnkContactType"
        Me.lnkContactType.Prompt = ""
        Me.lnkContactType.Size = New System.Drawing.Size(27, 23)
        Me.lnkContactType.TabIndex = 35
        '
        'lbHome
        '
        Me.lbHome.CustomStyle = "stTitle"
        Me.lbHome.Location = New System.Drawing.Point(12, 199)
        Me.lbHome.Name = "lbHome"
        Me.lbHome.Size = New System.Drawing.Size(393, 30)
        Me.lbHome.TabIndex = 36
        Me.lbHome.Text = "Home"
        '
        'lbWork
        '
        Me.lbWork.CustomStyle = "stTitle"
        Me.lbWork.Location = New System.Drawing.Point(428, 199)
        Me.lbWork.Name = "lbWork"
        Me.lbWork.Size = New System.Drawing.Size(404, 30)
        Me.lbWork.TabIndex = 36
        Me.lbWork.Text = "Work"
        '
        'StreetKryptonTextBox
        '
        Me.StreetKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Street", True))
        Me.StreetKryptonTextBox.Location = New System.Drawing.Point(146, 236)
        Me.StreetKryptonTextBox.Multiline = True
        Me.StreetKryptonTextBox.Name = "StreetKryptonTextBox"
        Me.StreetKryptonTextBox.Size = New System.Drawing.Size(259, 56)
        Me.StreetKryptonTextBox.TabIndex = 9
        '
        'TownCityKryptonTextBox
        '
        Me.TownCityKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "TownCity", True))
        Me.TownCityKryptonTextBox.Location = New System.Drawing.Point(146, 298)
        Me.TownCityKryptonTextBox.Name = "TownCityKryptonTextBox"
        Me.TownCityKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.TownCityKryptonTextBox.TabIndex = 10
        '
        'StateCountryKryptonTextBox
        '
        Me.StateCountryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "StateCountry", True))
        Me.StateCountryKryptonTextBox.Location = New System.Drawing.Point(146, 329)
        Me.StateCountryKryptonTextBox.Name = "StateCountryKryptonTextBox"
        Me.StateCountryKryptonTextBox.Size = New System.Drawing.Size(148, 23)
        Me.StateCountryKryptonTextBox.TabIndex = 11
        '
        'ZipPostCodeKryptonTextBox
        '
        Me.ZipPostCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "ZipPostCode", True))
        Me.ZipPostCodeKryptonTextBox.Location = New System.Drawing.Point(146, 360)
        Me.ZipPostCodeKryptonTextBox.Name = "ZipPostCodeKryptonTextBox"
        Me.ZipPostCodeKryptonTextBox.Size = New System.Drawing.Size(148, 23)
        Me.ZipPostCodeKryptonTextBox.TabIndex = 12
        '
        'CountryKryptonTextBox
        '
        Me.CountryKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Country", True))
        Me.CountryKryptonTextBox.Location = New System.Drawing.Point(146, 391)
        Me.CountryKryptonTextBox.Name = "CountryKryptonTextBox"
        Me.CountryKryptonTextBox.Size = New System.Drawing.Size(148, 23)
        Me.CountryKryptonTextBox.TabIndex = 13
        '
        'HPhoneKryptonTextBox
        '
        Me.HPhoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "HPhone", True))
        Me.HPhoneKryptonTextBox.Location = New System.Drawing.Point(146, 422)
        Me.HPhoneKryptonTextBox.Name = "HPhoneKryptonTextBox"
        Me.HPhoneKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.HPhoneKryptonTextBox.TabIndex = 14
        '
        'HFaxKryptonTextBox
        '
        Me.HFaxKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "HFax", True))
        Me.HFaxKryptonTextBox.Location = New System.Drawing.Point(146, 453)
        Me.HFaxKryptonTextBox.Name = "HFaxKryptonTextBox"
        Me.HFaxKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.HFaxKryptonTextBox.TabIndex = 15
        '
        'MobileKryptonTextBox
        '
        Me.MobileKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Mobile", True))
        Me.MobileKryptonTextBox.Location = New System.Drawing.Point(146, 484)
        Me.MobileKryptonTextBox.Name = "MobileKryptonTextBox"
        Me.MobileKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.MobileKryptonTextBox.TabIndex = 16
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Email", True))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(146, 515)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.EmailKryptonTextBox.TabIndex = 17
        '
        'CompanyIdKryptonTextBox
        '
        Me.CompanyIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "CompanyId", True))
        Me.CompanyIdKryptonTextBox.Location = New System.Drawing.Point(573, 236)
        Me.CompanyIdKryptonTextBox.Name = "CompanyIdKryptonTextBox"
        Me.CompanyIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CompanyIdKryptonTextBox.TabIndex = 18
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CL"
        Me.QueryLink1.LinkTextBox = Me.CompanyIdKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(675, 237)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 35
        '
        'JobTitleKryptonTextBox
        '
        Me.JobTitleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "JobTitle", True))
        Me.JobTitleKryptonTextBox.Location = New System.Drawing.Point(573, 267)
        Me.JobTitleKryptonTextBox.Name = "JobTitleKryptonTextBox"
        Me.JobTitleKryptonTextBox.Size = New System.Drawing.Size(167, 23)
        Me.JobTitleKryptonTextBox.TabIndex = 19
        '
        'DepartmentKryptonTextBox
        '
        Me.DepartmentKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Department", True))
        Me.DepartmentKryptonTextBox.Location = New System.Drawing.Point(573, 298)
        Me.DepartmentKryptonTextBox.Name = "DepartmentKryptonTextBox"
        Me.DepartmentKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.DepartmentKryptonTextBox.TabIndex = 20
        '
        'OfficeKryptonTextBox
        '
        Me.OfficeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Office", True))
        Me.OfficeKryptonTextBox.Location = New System.Drawing.Point(573, 329)
        Me.OfficeKryptonTextBox.Name = "OfficeKryptonTextBox"
        Me.OfficeKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.OfficeKryptonTextBox.TabIndex = 21
        '
        'WPhoneKryptonTextBox
        '
        Me.WPhoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "WPhone", True))
        Me.WPhoneKryptonTextBox.Location = New System.Drawing.Point(573, 360)
        Me.WPhoneKryptonTextBox.Name = "WPhoneKryptonTextBox"
        Me.WPhoneKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.WPhoneKryptonTextBox.TabIndex = 22
        '
        'WFaxKryptonTextBox
        '
        Me.WFaxKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "WFax", True))
        Me.WFaxKryptonTextBox.Location = New System.Drawing.Point(573, 391)
        Me.WFaxKryptonTextBox.Name = "WFaxKryptonTextBox"
        Me.WFaxKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.WFaxKryptonTextBox.TabIndex = 23
        '
        'WEmailKryptonTextBox
        '
        Me.WEmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "WEmail", True))
        Me.WEmailKryptonTextBox.Location = New System.Drawing.Point(573, 422)
        Me.WEmailKryptonTextBox.Name = "WEmailKryptonTextBox"
        Me.WEmailKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.WEmailKryptonTextBox.TabIndex = 24
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Notes", True))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(573, 453)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(259, 85)
        Me.NotesKryptonTextBox.TabIndex = 25
        '
        'key
        '
        Me.key.Controls.Add(Me.ContactIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(132, 16)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(141, 39)
        Me.key.TabIndex = 0
        '
        'ImKryptonTextBox
        '
        Me.ImKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNTBindingSource, "Im", True))
        Me.ImKryptonTextBox.Location = New System.Drawing.Point(573, 161)
        Me.ImKryptonTextBox.Name = "ImKryptonTextBox"
        Me.ImKryptonTextBox.Size = New System.Drawing.Size(259, 23)
        Me.ImKryptonTextBox.TabIndex = 8
        Me.ImKryptonTextBox.WordWrap = False
        '
        'CNTUI
        '
        Me.Size = New System.Drawing.Size(899, 679)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CNTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContactIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CNTBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ContactTypeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisplayNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DearNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TitleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LastNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MiddleNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FirstNameKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkContactType As velvatix.UI.QueryLink
    Friend WithEvents lbHome As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbWork As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StreetKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MobileKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HFaxKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents HPhoneKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CountryKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ZipPostCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StateCountryKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TownCityKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CompanyIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents NotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WEmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WFaxKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WPhoneKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OfficeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DepartmentKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JobTitleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ImKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NotesLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WEmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WFaxLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents WPhoneLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OfficeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DepartmentLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JobTitleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CompanyIdLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmailLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MobileLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HFaxLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents HPhoneLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CountryLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ZipPostcodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CountryStateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TownCityLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StreetLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLatLong As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DearNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TitleLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LastNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MiddleNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FirstNameLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactTypeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ContactIdLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
