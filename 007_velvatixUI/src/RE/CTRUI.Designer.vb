Namespace RE
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CTRUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Web Form
    'Può essere modificata in Progettazione Web Form.  Non modificarla
    'nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContractIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ClientIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SignedByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StartDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EndDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotifyDaysLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnnualRevDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ContrTemplateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PaymtTermsLabel = New Gizmox.WebGUI.Forms.Label()
        Me.NotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.PropertyIdLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.AmountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.ContrDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO0Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO1Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO2Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO3Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO4Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO5Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO6Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO7Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO8Label = New Gizmox.WebGUI.Forms.Label()
        Me.AnalO9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        Me.TaxRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel18 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc01Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc02Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc03Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc04Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc05Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc06Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc07Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc08Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc09Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc10Label = New Gizmox.WebGUI.Forms.Label()
        Me.ContractIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CTRBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.TitleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ClientIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SignedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StartDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EndDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotifyDaysKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnnualRevDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContrTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymtTermsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc01KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc02KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc03KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc04KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc05KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc06KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc07KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc08KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc09KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New Csla.Windows.BindingSourceRefresh(Me.components)
        Me.lnkClient = New velvatix.UI.QueryLink()
        Me.lnkEmpl = New velvatix.UI.QueryLink()
        Me.lnkSignedBy = New velvatix.UI.QueryLink()
        Me.lnkCTRTemplate = New velvatix.UI.QueryLink()
        Me.lnkPaymntTerm = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CTRNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TaxRateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContrDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PropertyIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.lnkPRO = New velvatix.UI.QueryLink()
        Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.AnalO9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.AnalO8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.AnalO7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.AnalO6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.AnalO5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.AnalO4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.AnalO3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.AnalO2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.AnalO1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.AnalO0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.navExtendedInfo = New Gizmox.WebGUI.Forms.TabPage()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CTRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.CTRNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navAnalysis.SuspendLayout()
        Me.navExtendedInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CTRNavigator)
        Me.WP.Controls.Add(Me.Panel1)
        Me.WP.Size = New System.Drawing.Size(891, 604)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(893, 688)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ContractIdLabel
        '
        Me.ContractIdLabel.Location = New System.Drawing.Point(25, 19)
        Me.ContractIdLabel.Name = "ContractIdLabel"
        Me.ContractIdLabel.Size = New System.Drawing.Size(86, 20)
        Me.ContractIdLabel.TabIndex = 0
        Me.ContractIdLabel.Text = "Contract Id:"
        '
        'ClientIdLabel
        '
        Me.ClientIdLabel.AutoSize = True
        Me.ClientIdLabel.Location = New System.Drawing.Point(23, 17)
        Me.ClientIdLabel.Name = "ClientIdLabel"
        Me.ClientIdLabel.Size = New System.Drawing.Size(68, 20)
        Me.ClientIdLabel.TabIndex = 3
        Me.ClientIdLabel.Text = "Client Id:"
        '
        'EmplIdLabel
        '
        Me.EmplIdLabel.AutoSize = True
        Me.EmplIdLabel.Location = New System.Drawing.Point(23, 258)
        Me.EmplIdLabel.Name = "EmplIdLabel"
        Me.EmplIdLabel.Size = New System.Drawing.Size(64, 20)
        Me.EmplIdLabel.TabIndex = 5
        Me.EmplIdLabel.Text = "Empl Id:"
        '
        'SignedByLabel
        '
        Me.SignedByLabel.AutoSize = True
        Me.SignedByLabel.Location = New System.Drawing.Point(23, 287)
        Me.SignedByLabel.Name = "SignedByLabel"
        Me.SignedByLabel.Size = New System.Drawing.Size(81, 20)
        Me.SignedByLabel.TabIndex = 7
        Me.SignedByLabel.Text = "Signed By:"
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = True
        Me.StartDateLabel.Location = New System.Drawing.Point(23, 362)
        Me.StartDateLabel.Name = "StartDateLabel"
        Me.StartDateLabel.Size = New System.Drawing.Size(80, 20)
        Me.StartDateLabel.TabIndex = 9
        Me.StartDateLabel.Text = "Start Date:"
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = True
        Me.EndDateLabel.Location = New System.Drawing.Point(23, 391)
        Me.EndDateLabel.Name = "EndDateLabel"
        Me.EndDateLabel.Size = New System.Drawing.Size(75, 20)
        Me.EndDateLabel.TabIndex = 11
        Me.EndDateLabel.Text = "End Date:"
        '
        'NotifyDaysLabel
        '
        Me.NotifyDaysLabel.AutoSize = True
        Me.NotifyDaysLabel.Location = New System.Drawing.Point(505, 388)
        Me.NotifyDaysLabel.Name = "NotifyDaysLabel"
        Me.NotifyDaysLabel.Size = New System.Drawing.Size(89, 20)
        Me.NotifyDaysLabel.TabIndex = 13
        Me.NotifyDaysLabel.Text = "Notify Days:"
        '
        'AnnualRevDateLabel
        '
        Me.AnnualRevDateLabel.AutoSize = True
        Me.AnnualRevDateLabel.Location = New System.Drawing.Point(505, 359)
        Me.AnnualRevDateLabel.Name = "AnnualRevDateLabel"
        Me.AnnualRevDateLabel.Size = New System.Drawing.Size(124, 20)
        Me.AnnualRevDateLabel.TabIndex = 10
        Me.AnnualRevDateLabel.Text = "Annual Rev Date:"
        '
        'ContrTemplateLabel
        '
        Me.ContrTemplateLabel.AutoSize = True
        Me.ContrTemplateLabel.Location = New System.Drawing.Point(23, 58)
        Me.ContrTemplateLabel.Name = "ContrTemplateLabel"
        Me.ContrTemplateLabel.Size = New System.Drawing.Size(114, 20)
        Me.ContrTemplateLabel.TabIndex = 17
        Me.ContrTemplateLabel.Text = "Contr Template:"
        '
        'PaymtTermsLabel
        '
        Me.PaymtTermsLabel.AutoSize = True
        Me.PaymtTermsLabel.Location = New System.Drawing.Point(23, 189)
        Me.PaymtTermsLabel.Name = "PaymtTermsLabel"
        Me.PaymtTermsLabel.Size = New System.Drawing.Size(101, 20)
        Me.PaymtTermsLabel.TabIndex = 21
        Me.PaymtTermsLabel.Text = "Paymt Terms:"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(24, 32)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(53, 20)
        Me.NotesLabel.TabIndex = 23
        Me.NotesLabel.Text = "Notes:"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(325, 21)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(167, 20)
        Me.KryptonLabel4.TabIndex = 45
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(327, 261)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel13.TabIndex = 47
        Me.KryptonLabel13.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(330, 290)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 47
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(325, 61)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel2.TabIndex = 47
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(323, 193)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel3.TabIndex = 47
        Me.KryptonLabel3.Text = "..."
        '
        'PropertyIdLabel
        '
        Me.PropertyIdLabel.AutoSize = True
        Me.PropertyIdLabel.Location = New System.Drawing.Point(505, 17)
        Me.PropertyIdLabel.Name = "PropertyIdLabel"
        Me.PropertyIdLabel.Size = New System.Drawing.Size(86, 20)
        Me.PropertyIdLabel.TabIndex = 49
        Me.PropertyIdLabel.Text = "Property Id:"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(794, 17)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 45
        Me.KryptonLabel6.Text = "..."
        '
        'AmountLabel
        '
        Me.AmountLabel.AutoSize = True
        Me.AmountLabel.Location = New System.Drawing.Point(23, 113)
        Me.AmountLabel.Name = "AmountLabel"
        Me.AmountLabel.Size = New System.Drawing.Size(65, 20)
        Me.AmountLabel.TabIndex = 49
        Me.AmountLabel.Text = "Amount:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(505, 111)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(87, 20)
        Me.ConvCodeLabel.TabIndex = 49
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(794, 114)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 45
        Me.KryptonLabel7.Text = "..."
        '
        'ContrDateLabel
        '
        Me.ContrDateLabel.AutoSize = True
        Me.ContrDateLabel.Location = New System.Drawing.Point(23, 331)
        Me.ContrDateLabel.Name = "ContrDateLabel"
        Me.ContrDateLabel.Size = New System.Drawing.Size(85, 20)
        Me.ContrDateLabel.TabIndex = 51
        Me.ContrDateLabel.Text = "Contr Date:"
        '
        'AnalO0Label
        '
        Me.AnalO0Label.AutoSize = True
        Me.AnalO0Label.Location = New System.Drawing.Point(47, 47)
        Me.AnalO0Label.Name = "AnalO0Label"
        Me.AnalO0Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO0Label.TabIndex = 0
        Me.AnalO0Label.Text = "Anal O0:"
        '
        'AnalO1Label
        '
        Me.AnalO1Label.AutoSize = True
        Me.AnalO1Label.Location = New System.Drawing.Point(47, 78)
        Me.AnalO1Label.Name = "AnalO1Label"
        Me.AnalO1Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO1Label.TabIndex = 2
        Me.AnalO1Label.Text = "Anal O1:"
        '
        'AnalO2Label
        '
        Me.AnalO2Label.AutoSize = True
        Me.AnalO2Label.Location = New System.Drawing.Point(47, 109)
        Me.AnalO2Label.Name = "AnalO2Label"
        Me.AnalO2Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO2Label.TabIndex = 4
        Me.AnalO2Label.Text = "Anal O2:"
        '
        'AnalO3Label
        '
        Me.AnalO3Label.AutoSize = True
        Me.AnalO3Label.Location = New System.Drawing.Point(47, 140)
        Me.AnalO3Label.Name = "AnalO3Label"
        Me.AnalO3Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO3Label.TabIndex = 6
        Me.AnalO3Label.Text = "Anal O3:"
        '
        'AnalO4Label
        '
        Me.AnalO4Label.AutoSize = True
        Me.AnalO4Label.Location = New System.Drawing.Point(47, 171)
        Me.AnalO4Label.Name = "AnalO4Label"
        Me.AnalO4Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO4Label.TabIndex = 8
        Me.AnalO4Label.Text = "Anal O4:"
        '
        'AnalO5Label
        '
        Me.AnalO5Label.AutoSize = True
        Me.AnalO5Label.Location = New System.Drawing.Point(47, 202)
        Me.AnalO5Label.Name = "AnalO5Label"
        Me.AnalO5Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO5Label.TabIndex = 10
        Me.AnalO5Label.Text = "Anal O5:"
        '
        'AnalO6Label
        '
        Me.AnalO6Label.AutoSize = True
        Me.AnalO6Label.Location = New System.Drawing.Point(47, 233)
        Me.AnalO6Label.Name = "AnalO6Label"
        Me.AnalO6Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO6Label.TabIndex = 12
        Me.AnalO6Label.Text = "Anal O6:"
        '
        'AnalO7Label
        '
        Me.AnalO7Label.AutoSize = True
        Me.AnalO7Label.Location = New System.Drawing.Point(47, 264)
        Me.AnalO7Label.Name = "AnalO7Label"
        Me.AnalO7Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO7Label.TabIndex = 14
        Me.AnalO7Label.Text = "Anal O7:"
        '
        'AnalO8Label
        '
        Me.AnalO8Label.AutoSize = True
        Me.AnalO8Label.Location = New System.Drawing.Point(47, 295)
        Me.AnalO8Label.Name = "AnalO8Label"
        Me.AnalO8Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO8Label.TabIndex = 16
        Me.AnalO8Label.Text = "Anal O8:"
        '
        'AnalO9Label
        '
        Me.AnalO9Label.AutoSize = True
        Me.AnalO9Label.Location = New System.Drawing.Point(47, 326)
        Me.AnalO9Label.Name = "AnalO9Label"
        Me.AnalO9Label.Size = New System.Drawing.Size(67, 20)
        Me.AnalO9Label.TabIndex = 18
        Me.AnalO9Label.Text = "Anal O9:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(372, 50)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel5.TabIndex = 49
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(372, 81)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 49
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(372, 112)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 49
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(372, 143)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 49
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(372, 174)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 49
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(372, 205)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 49
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(372, 236)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel14.TabIndex = 49
        Me.KryptonLabel14.Text = "..."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(372, 267)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel15.TabIndex = 49
        Me.KryptonLabel15.Text = "..."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(372, 298)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel16.TabIndex = 49
        Me.KryptonLabel16.Text = "..."
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(372, 329)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel17.TabIndex = 49
        Me.KryptonLabel17.Text = "..."
        '
        'TaxRateLabel
        '
        Me.TaxRateLabel.AutoSize = True
        Me.TaxRateLabel.Location = New System.Drawing.Point(23, 145)
        Me.TaxRateLabel.Name = "TaxRateLabel"
        Me.TaxRateLabel.Size = New System.Drawing.Size(102, 20)
        Me.TaxRateLabel.TabIndex = 51
        Me.TaxRateLabel.Text = "Tax Rate:"
        '
        'DagLabel
        '
        Me.DagLabel.AutoSize = True
        Me.DagLabel.Location = New System.Drawing.Point(505, 61)
        Me.DagLabel.Name = "DagLabel"
        Me.DagLabel.Size = New System.Drawing.Size(42, 20)
        Me.DagLabel.TabIndex = 51
        Me.DagLabel.Text = "Dag:"
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(796, 62)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel18.TabIndex = 45
        Me.KryptonLabel18.Text = "..."
        '
        'ExtDesc01Label
        '
        Me.ExtDesc01Label.AutoSize = True
        Me.ExtDesc01Label.Location = New System.Drawing.Point(24, 101)
        Me.ExtDesc01Label.Name = "ExtDesc01Label"
        Me.ExtDesc01Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc01Label.TabIndex = 25
        Me.ExtDesc01Label.Text = "Ext Desc01:"
        '
        'ExtDesc02Label
        '
        Me.ExtDesc02Label.AutoSize = True
        Me.ExtDesc02Label.Location = New System.Drawing.Point(24, 132)
        Me.ExtDesc02Label.Name = "ExtDesc02Label"
        Me.ExtDesc02Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc02Label.TabIndex = 27
        Me.ExtDesc02Label.Text = "Ext Desc02:"
        '
        'ExtDesc03Label
        '
        Me.ExtDesc03Label.AutoSize = True
        Me.ExtDesc03Label.Location = New System.Drawing.Point(24, 163)
        Me.ExtDesc03Label.Name = "ExtDesc03Label"
        Me.ExtDesc03Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc03Label.TabIndex = 29
        Me.ExtDesc03Label.Text = "Ext Desc03:"
        '
        'ExtDesc04Label
        '
        Me.ExtDesc04Label.AutoSize = True
        Me.ExtDesc04Label.Location = New System.Drawing.Point(24, 194)
        Me.ExtDesc04Label.Name = "ExtDesc04Label"
        Me.ExtDesc04Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc04Label.TabIndex = 31
        Me.ExtDesc04Label.Text = "Ext Desc04:"
        '
        'ExtDesc05Label
        '
        Me.ExtDesc05Label.AutoSize = True
        Me.ExtDesc05Label.Location = New System.Drawing.Point(24, 225)
        Me.ExtDesc05Label.Name = "ExtDesc05Label"
        Me.ExtDesc05Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc05Label.TabIndex = 33
        Me.ExtDesc05Label.Text = "Ext Desc05:"
        '
        'ExtDesc06Label
        '
        Me.ExtDesc06Label.AutoSize = True
        Me.ExtDesc06Label.Location = New System.Drawing.Point(24, 256)
        Me.ExtDesc06Label.Name = "ExtDesc06Label"
        Me.ExtDesc06Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc06Label.TabIndex = 35
        Me.ExtDesc06Label.Text = "Ext Desc06:"
        '
        'ExtDesc07Label
        '
        Me.ExtDesc07Label.AutoSize = True
        Me.ExtDesc07Label.Location = New System.Drawing.Point(24, 287)
        Me.ExtDesc07Label.Name = "ExtDesc07Label"
        Me.ExtDesc07Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc07Label.TabIndex = 37
        Me.ExtDesc07Label.Text = "Ext Desc07:"
        '
        'ExtDesc08Label
        '
        Me.ExtDesc08Label.AutoSize = True
        Me.ExtDesc08Label.Location = New System.Drawing.Point(24, 318)
        Me.ExtDesc08Label.Name = "ExtDesc08Label"
        Me.ExtDesc08Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc08Label.TabIndex = 39
        Me.ExtDesc08Label.Text = "Ext Desc08:"
        '
        'ExtDesc09Label
        '
        Me.ExtDesc09Label.AutoSize = True
        Me.ExtDesc09Label.Location = New System.Drawing.Point(24, 349)
        Me.ExtDesc09Label.Name = "ExtDesc09Label"
        Me.ExtDesc09Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc09Label.TabIndex = 41
        Me.ExtDesc09Label.Text = "Ext Desc09:"
        '
        'ExtDesc10Label
        '
        Me.ExtDesc10Label.Location = New System.Drawing.Point(24, 380)
        Me.ExtDesc10Label.Name = "ExtDesc10Label"
        Me.ExtDesc10Label.Size = New System.Drawing.Size(89, 20)
        Me.ExtDesc10Label.TabIndex = 43
        Me.ExtDesc10Label.Text = "Ext Desc10:"
        '
        'ContractIdKryptonTextBox
        '
        Me.ContractIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ContractId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.ContractIdKryptonTextBox.Location = New System.Drawing.Point(29, 7)
        Me.ContractIdKryptonTextBox.Name = "ContractIdKryptonTextBox"
        Me.ContractIdKryptonTextBox.Size = New System.Drawing.Size(122, 23)
        Me.ContractIdKryptonTextBox.TabIndex = 0
        '
        'CTRBindingSource
        '
        Me.CTRBindingSource.DataSource = GetType(velvatix.BO.RE.CTR)
        '
        'key
        '
        Me.key.Controls.Add(Me.ContractIdKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(171, 12)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(154, 40)
        Me.key.TabIndex = 0
        '
        'TitleKryptonTextBox
        '
        Me.TitleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "Title", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TitleKryptonTextBox.Location = New System.Drawing.Point(340, 19)
        Me.TitleKryptonTextBox.Name = "TitleKryptonTextBox"
        Me.TitleKryptonTextBox.Size = New System.Drawing.Size(459, 23)
        Me.TitleKryptonTextBox.TabIndex = 1
        '
        'ClientIdKryptonTextBox
        '
        Me.ClientIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ClientId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ClientIdKryptonTextBox.Location = New System.Drawing.Point(201, 17)
        Me.ClientIdKryptonTextBox.MaxLength = 15
        Me.ClientIdKryptonTextBox.Name = "ClientIdKryptonTextBox"
        Me.ClientIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ClientIdKryptonTextBox.TabIndex = 0
        '
        'EmplIdKryptonTextBox
        '
        Me.EmplIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "EmplId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplIdKryptonTextBox.Location = New System.Drawing.Point(201, 258)
        Me.EmplIdKryptonTextBox.MaxLength = 15
        Me.EmplIdKryptonTextBox.Name = "EmplIdKryptonTextBox"
        Me.EmplIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EmplIdKryptonTextBox.TabIndex = 8
        '
        'SignedByKryptonTextBox
        '
        Me.SignedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "SignedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SignedByKryptonTextBox.Location = New System.Drawing.Point(201, 287)
        Me.SignedByKryptonTextBox.MaxLength = 15
        Me.SignedByKryptonTextBox.Name = "SignedByKryptonTextBox"
        Me.SignedByKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SignedByKryptonTextBox.TabIndex = 9
        '
        'StartDateKryptonTextBox
        '
        Me.StartDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "StartDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StartDateKryptonTextBox.Location = New System.Drawing.Point(201, 362)
        Me.StartDateKryptonTextBox.Name = "StartDateKryptonTextBox"
        Me.StartDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.StartDateKryptonTextBox.TabIndex = 11
        Me.StartDateKryptonTextBox.Tag = ""
        '
        'EndDateKryptonTextBox
        '
        Me.EndDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "EndDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EndDateKryptonTextBox.Location = New System.Drawing.Point(201, 391)
        Me.EndDateKryptonTextBox.Name = "EndDateKryptonTextBox"
        Me.EndDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EndDateKryptonTextBox.TabIndex = 12
        Me.EndDateKryptonTextBox.Tag = ""
        '
        'NotifyDaysKryptonTextBox
        '
        Me.NotifyDaysKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "NotifyDays", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotifyDaysKryptonTextBox.Location = New System.Drawing.Point(667, 388)
        Me.NotifyDaysKryptonTextBox.MaxLength = 3
        Me.NotifyDaysKryptonTextBox.Name = "NotifyDaysKryptonTextBox"
        Me.NotifyDaysKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.NotifyDaysKryptonTextBox.TabIndex = 14
        '
        'AnnualRevDateKryptonTextBox
        '
        Me.AnnualRevDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnnualRevDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnnualRevDateKryptonTextBox.Location = New System.Drawing.Point(667, 359)
        Me.AnnualRevDateKryptonTextBox.Name = "AnnualRevDateKryptonTextBox"
        Me.AnnualRevDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnnualRevDateKryptonTextBox.TabIndex = 13
        Me.AnnualRevDateKryptonTextBox.Tag = ""
        '
        'ContrTemplateKryptonTextBox
        '
        Me.ContrTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ContrTemplate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContrTemplateKryptonTextBox.Location = New System.Drawing.Point(201, 58)
        Me.ContrTemplateKryptonTextBox.MaxLength = 15
        Me.ContrTemplateKryptonTextBox.Name = "ContrTemplateKryptonTextBox"
        Me.ContrTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ContrTemplateKryptonTextBox.TabIndex = 1
        '
        'PaymtTermsKryptonTextBox
        '
        Me.PaymtTermsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "PaymtTerms", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaymtTermsKryptonTextBox.Location = New System.Drawing.Point(199, 189)
        Me.PaymtTermsKryptonTextBox.Name = "PaymtTermsKryptonTextBox"
        Me.PaymtTermsKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PaymtTermsKryptonTextBox.TabIndex = 7
        '
        'NotesKryptonTextBox
        '
        Me.NotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "Notes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NotesKryptonTextBox.Location = New System.Drawing.Point(199, 32)
        Me.NotesKryptonTextBox.Multiline = True
        Me.NotesKryptonTextBox.Name = "NotesKryptonTextBox"
        Me.NotesKryptonTextBox.Size = New System.Drawing.Size(599, 63)
        Me.NotesKryptonTextBox.TabIndex = 0
        '
        'ExtDesc01KryptonTextBox
        '
        Me.ExtDesc01KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc01", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc01KryptonTextBox.Location = New System.Drawing.Point(199, 101)
        Me.ExtDesc01KryptonTextBox.Name = "ExtDesc01KryptonTextBox"
        Me.ExtDesc01KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc01KryptonTextBox.TabIndex = 1
        '
        'ExtDesc02KryptonTextBox
        '
        Me.ExtDesc02KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc02", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc02KryptonTextBox.Location = New System.Drawing.Point(199, 132)
        Me.ExtDesc02KryptonTextBox.Name = "ExtDesc02KryptonTextBox"
        Me.ExtDesc02KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc02KryptonTextBox.TabIndex = 2
        '
        'ExtDesc03KryptonTextBox
        '
        Me.ExtDesc03KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc03", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc03KryptonTextBox.Location = New System.Drawing.Point(199, 163)
        Me.ExtDesc03KryptonTextBox.Name = "ExtDesc03KryptonTextBox"
        Me.ExtDesc03KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc03KryptonTextBox.TabIndex = 3
        '
        'ExtDesc04KryptonTextBox
        '
        Me.ExtDesc04KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc04", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc04KryptonTextBox.Location = New System.Drawing.Point(199, 194)
        Me.ExtDesc04KryptonTextBox.Name = "ExtDesc04KryptonTextBox"
        Me.ExtDesc04KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc04KryptonTextBox.TabIndex = 4
        '
        'ExtDesc05KryptonTextBox
        '
        Me.ExtDesc05KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc05", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc05KryptonTextBox.Location = New System.Drawing.Point(199, 225)
        Me.ExtDesc05KryptonTextBox.Name = "ExtDesc05KryptonTextBox"
        Me.ExtDesc05KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc05KryptonTextBox.TabIndex = 5
        '
        'ExtDesc06KryptonTextBox
        '
        Me.ExtDesc06KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc06", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc06KryptonTextBox.Location = New System.Drawing.Point(199, 256)
        Me.ExtDesc06KryptonTextBox.Name = "ExtDesc06KryptonTextBox"
        Me.ExtDesc06KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc06KryptonTextBox.TabIndex = 6
        '
        'ExtDesc07KryptonTextBox
        '
        Me.ExtDesc07KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc07", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc07KryptonTextBox.Location = New System.Drawing.Point(199, 287)
        Me.ExtDesc07KryptonTextBox.Name = "ExtDesc07KryptonTextBox"
        Me.ExtDesc07KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc07KryptonTextBox.TabIndex = 7
        '
        'ExtDesc08KryptonTextBox
        '
        Me.ExtDesc08KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc08", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc08KryptonTextBox.Location = New System.Drawing.Point(199, 318)
        Me.ExtDesc08KryptonTextBox.Name = "ExtDesc08KryptonTextBox"
        Me.ExtDesc08KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc08KryptonTextBox.TabIndex = 8
        '
        'ExtDesc09KryptonTextBox
        '
        Me.ExtDesc09KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc09", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc09KryptonTextBox.Location = New System.Drawing.Point(199, 349)
        Me.ExtDesc09KryptonTextBox.Name = "ExtDesc09KryptonTextBox"
        Me.ExtDesc09KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc09KryptonTextBox.TabIndex = 9
        '
        'ExtDesc10KryptonTextBox
        '
        Me.ExtDesc10KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ExtDesc10", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc10KryptonTextBox.Location = New System.Drawing.Point(199, 380)
        Me.ExtDesc10KryptonTextBox.Name = "ExtDesc10KryptonTextBox"
        Me.ExtDesc10KryptonTextBox.Size = New System.Drawing.Size(599, 23)
        Me.ExtDesc10KryptonTextBox.TabIndex = 10
        '
        'BindingSourceRefresh1
        '
        '
        'lnkClient
        '
        Me.lnkClient.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkClient.BackColor = System.Drawing.Color.Transparent
        Me.lnkClient.DescriptionLabel = Me.KryptonLabel4
        Me.lnkClient.LinkLabel = Nothing
        Me.lnkClient.LinkSourceCode = "CL"
        Me.lnkClient.LinkTextBox = Me.ClientIdKryptonTextBox
        Me.lnkClient.Location = New System.Drawing.Point(301, 18)
        Me.lnkClient.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Prompt = ""
        Me.lnkClient.Size = New System.Drawing.Size(27, 23)
        Me.lnkClient.TabIndex = 46
        '
        'lnkEmpl
        '
        Me.lnkEmpl.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkEmpl.BackColor = System.Drawing.Color.Transparent
        Me.lnkEmpl.DescriptionLabel = Me.KryptonLabel13
        Me.lnkEmpl.LinkLabel = Nothing
        Me.lnkEmpl.LinkSourceCode = "EMP"
        Me.lnkEmpl.LinkTextBox = Me.EmplIdKryptonTextBox
        Me.lnkEmpl.Location = New System.Drawing.Point(303, 258)
        Me.lnkEmpl.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkEmpl.Name = "lnkEmpl"
        Me.lnkEmpl.Prompt = ""
        Me.lnkEmpl.Size = New System.Drawing.Size(27, 23)
        Me.lnkEmpl.TabIndex = 48
        '
        'lnkSignedBy
        '
        Me.lnkSignedBy.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkSignedBy.BackColor = System.Drawing.Color.Transparent
        Me.lnkSignedBy.DescriptionLabel = Me.KryptonLabel1
        Me.lnkSignedBy.LinkLabel = Nothing
        Me.lnkSignedBy.LinkSourceCode = "OD"
        Me.lnkSignedBy.LinkTextBox = Me.SignedByKryptonTextBox
        Me.lnkSignedBy.Location = New System.Drawing.Point(303, 287)
        Me.lnkSignedBy.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkSignedBy.Name = "lnkSignedBy"
        Me.lnkSignedBy.Prompt = ""
        Me.lnkSignedBy.Size = New System.Drawing.Size(27, 23)
        Me.lnkSignedBy.TabIndex = 48
        '
        'lnkCTRTemplate
        '
        Me.lnkCTRTemplate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkCTRTemplate.BackColor = System.Drawing.Color.Transparent
        Me.lnkCTRTemplate.DescriptionLabel = Me.KryptonLabel2
        Me.lnkCTRTemplate.LinkLabel = Nothing
        Me.lnkCTRTemplate.LinkSourceCode = "RD"
        Me.lnkCTRTemplate.LinkTextBox = Me.ContrTemplateKryptonTextBox
        Me.lnkCTRTemplate.Location = New System.Drawing.Point(301, 58)
        Me.lnkCTRTemplate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkCTRTemplate.Name = "lnkCTRTemplate"
        Me.lnkCTRTemplate.Prompt = ""
        Me.lnkCTRTemplate.Size = New System.Drawing.Size(27, 23)
        Me.lnkCTRTemplate.TabIndex = 48
        '
        'lnkPaymntTerm
        '
        Me.lnkPaymntTerm.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkPaymntTerm.BackColor = System.Drawing.Color.Transparent
        Me.lnkPaymntTerm.DescriptionLabel = Me.KryptonLabel3
        Me.lnkPaymntTerm.LinkLabel = Nothing
        Me.lnkPaymntTerm.LinkSourceCode = "PTD"
        Me.lnkPaymntTerm.LinkTextBox = Me.PaymtTermsKryptonTextBox
        Me.lnkPaymntTerm.Location = New System.Drawing.Point(301, 190)
        Me.lnkPaymntTerm.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkPaymntTerm.Name = "lnkPaymntTerm"
        Me.lnkPaymntTerm.Prompt = ""
        Me.lnkPaymntTerm.Size = New System.Drawing.Size(27, 23)
        Me.lnkPaymntTerm.TabIndex = 48
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.StartDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(301, 362)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 49
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.EndDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(301, 391)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 49
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.AnnualRevDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(767, 359)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 49
        Me.CalendarLink3.TabStop = False
        '
        'CTRNavigator
        '
        Me.CTRNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.CTRNavigator.Controls.Add(Me.navGeneral)
        Me.CTRNavigator.Controls.Add(Me.navAnalysis)
        Me.CTRNavigator.Controls.Add(Me.navExtendedInfo)
        Me.CTRNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.CTRNavigator.Location = New System.Drawing.Point(0, 62)
        Me.CTRNavigator.Name = "CTRNavigator"
        Me.CTRNavigator.SelectedIndex = 0
        Me.CTRNavigator.Size = New System.Drawing.Size(891, 542)
        Me.CTRNavigator.TabIndex = 1
        Me.CTRNavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.Controls.Add(Me.DagLabel)
        Me.navGeneral.Controls.Add(Me.DagKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.TaxRateLabel)
        Me.navGeneral.Controls.Add(Me.TaxRateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ContrDateLabel)
        Me.navGeneral.Controls.Add(Me.ContrDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ConvCodeLabel)
        Me.navGeneral.Controls.Add(Me.ConvCodeKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.AmountLabel)
        Me.navGeneral.Controls.Add(Me.AmountKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.PropertyIdLabel)
        Me.navGeneral.Controls.Add(Me.PropertyIdKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.ClientIdLabel)
        Me.navGeneral.Controls.Add(Me.CalendarLink3)
        Me.navGeneral.Controls.Add(Me.ClientIdKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CalendarLink2)
        Me.navGeneral.Controls.Add(Me.EmplIdKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.CalendarLink4)
        Me.navGeneral.Controls.Add(Me.CalendarLink1)
        Me.navGeneral.Controls.Add(Me.EmplIdLabel)
        Me.navGeneral.Controls.Add(Me.SignedByKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.SignedByLabel)
        Me.navGeneral.Controls.Add(Me.lnkPaymntTerm)
        Me.navGeneral.Controls.Add(Me.StartDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel3)
        Me.navGeneral.Controls.Add(Me.StartDateLabel)
        Me.navGeneral.Controls.Add(Me.lnkCTRTemplate)
        Me.navGeneral.Controls.Add(Me.EndDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel2)
        Me.navGeneral.Controls.Add(Me.EndDateLabel)
        Me.navGeneral.Controls.Add(Me.lnkSignedBy)
        Me.navGeneral.Controls.Add(Me.NotifyDaysKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navGeneral.Controls.Add(Me.NotifyDaysLabel)
        Me.navGeneral.Controls.Add(Me.lnkEmpl)
        Me.navGeneral.Controls.Add(Me.AnnualRevDateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel13)
        Me.navGeneral.Controls.Add(Me.AnnualRevDateLabel)
        Me.navGeneral.Controls.Add(Me.QueryLink12)
        Me.navGeneral.Controls.Add(Me.QueryLink1)
        Me.navGeneral.Controls.Add(Me.lnkPRO)
        Me.navGeneral.Controls.Add(Me.KryptonLabel18)
        Me.navGeneral.Controls.Add(Me.lnkClient)
        Me.navGeneral.Controls.Add(Me.KryptonLabel7)
        Me.navGeneral.Controls.Add(Me.ContrTemplateKryptonTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel6)
        Me.navGeneral.Controls.Add(Me.KryptonLabel4)
        Me.navGeneral.Controls.Add(Me.ContrTemplateLabel)
        Me.navGeneral.Controls.Add(Me.PaymtTermsLabel)
        Me.navGeneral.Controls.Add(Me.PaymtTermsKryptonTextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(883, 523)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'DagKryptonTextBox
        '
        Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "Dag", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DagKryptonTextBox.Location = New System.Drawing.Point(668, 61)
        Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
        Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DagKryptonTextBox.TabIndex = 3
        '
        'TaxRateKryptonTextBox
        '
        Me.TaxRateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "TaxRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaxRateKryptonTextBox.Location = New System.Drawing.Point(199, 142)
        Me.TaxRateKryptonTextBox.Name = "TaxRateKryptonTextBox"
        Me.TaxRateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TaxRateKryptonTextBox.TabIndex = 6
        '
        'ContrDateKryptonTextBox
        '
        Me.ContrDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ContrDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContrDateKryptonTextBox.Location = New System.Drawing.Point(201, 331)
        Me.ContrDateKryptonTextBox.Name = "ContrDateKryptonTextBox"
        Me.ContrDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ContrDateKryptonTextBox.TabIndex = 10
        Me.ContrDateKryptonTextBox.Tag = ""
        '
        'ConvCodeKryptonTextBox
        '
        Me.ConvCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeKryptonTextBox.Location = New System.Drawing.Point(667, 111)
        Me.ConvCodeKryptonTextBox.MaxLength = 5
        Me.ConvCodeKryptonTextBox.Name = "ConvCodeKryptonTextBox"
        Me.ConvCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ConvCodeKryptonTextBox.TabIndex = 5
        '
        'AmountKryptonTextBox
        '
        Me.AmountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountKryptonTextBox.Location = New System.Drawing.Point(199, 113)
        Me.AmountKryptonTextBox.Name = "AmountKryptonTextBox"
        Me.AmountKryptonTextBox.Size = New System.Drawing.Size(152, 23)
        Me.AmountKryptonTextBox.TabIndex = 4
        '
        'PropertyIdKryptonTextBox
        '
        Me.PropertyIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "PropertyId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PropertyIdKryptonTextBox.Location = New System.Drawing.Point(667, 14)
        Me.PropertyIdKryptonTextBox.MaxLength = 15
        Me.PropertyIdKryptonTextBox.Name = "PropertyIdKryptonTextBox"
        Me.PropertyIdKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PropertyIdKryptonTextBox.TabIndex = 2
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.ContrDateKryptonTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(301, 331)
        Me.CalendarLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink4.TabIndex = 49
        Me.CalendarLink4.TabStop = False
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Me.KryptonLabel18
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "DA"
        Me.QueryLink12.LinkTextBox = Me.DagKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(769, 59)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink12.TabIndex = 46
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CN"
        Me.QueryLink1.LinkTextBox = Me.ConvCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(767, 111)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 46
        '
        'lnkPRO
        '
        Me.lnkPRO.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.lnkPRO.BackColor = System.Drawing.Color.Transparent
        Me.lnkPRO.DescriptionLabel = Me.KryptonLabel6
        Me.lnkPRO.LinkLabel = Nothing
        Me.lnkPRO.LinkSourceCode = "PRO"
        Me.lnkPRO.LinkTextBox = Me.PropertyIdKryptonTextBox
        Me.lnkPRO.Location = New System.Drawing.Point(767, 14)
        Me.lnkPRO.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkPRO.Name = "lnkPRO"
        Me.lnkPRO.Prompt = ""
        Me.lnkPRO.Size = New System.Drawing.Size(27, 23)
        Me.lnkPRO.TabIndex = 46
        '
        'navAnalysis
        '
        Me.navAnalysis.Controls.Add(Me.QueryLink11)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel17)
        Me.navAnalysis.Controls.Add(Me.QueryLink10)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel16)
        Me.navAnalysis.Controls.Add(Me.QueryLink9)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel15)
        Me.navAnalysis.Controls.Add(Me.QueryLink8)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel14)
        Me.navAnalysis.Controls.Add(Me.QueryLink7)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel12)
        Me.navAnalysis.Controls.Add(Me.QueryLink6)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel11)
        Me.navAnalysis.Controls.Add(Me.QueryLink5)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel10)
        Me.navAnalysis.Controls.Add(Me.QueryLink4)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel9)
        Me.navAnalysis.Controls.Add(Me.QueryLink3)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel8)
        Me.navAnalysis.Controls.Add(Me.QueryLink2)
        Me.navAnalysis.Controls.Add(Me.KryptonLabel5)
        Me.navAnalysis.Controls.Add(Me.AnalO9Label)
        Me.navAnalysis.Controls.Add(Me.AnalO9KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO8Label)
        Me.navAnalysis.Controls.Add(Me.AnalO8KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO7Label)
        Me.navAnalysis.Controls.Add(Me.AnalO7KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO6Label)
        Me.navAnalysis.Controls.Add(Me.AnalO6KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO5Label)
        Me.navAnalysis.Controls.Add(Me.AnalO5KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO4Label)
        Me.navAnalysis.Controls.Add(Me.AnalO4KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO3Label)
        Me.navAnalysis.Controls.Add(Me.AnalO3KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO2Label)
        Me.navAnalysis.Controls.Add(Me.AnalO2KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO1Label)
        Me.navAnalysis.Controls.Add(Me.AnalO1KryptonTextBox)
        Me.navAnalysis.Controls.Add(Me.AnalO0Label)
        Me.navAnalysis.Controls.Add(Me.AnalO0KryptonTextBox)
        Me.navAnalysis.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.navAnalysis.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navAnalysis.Name = "navAnalysis"
        Me.navAnalysis.Size = New System.Drawing.Size(883, 523)
        Me.navAnalysis.TabIndex = 1
        Me.navAnalysis.Text = "Analysis"
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel17
        Me.QueryLink11.LinkLabel = Me.AnalO9Label
        Me.QueryLink11.LinkSourceCode = "O9"
        Me.QueryLink11.LinkTextBox = Me.AnalO9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(345, 326)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 50
        '
        'AnalO9KryptonTextBox
        '
        Me.AnalO9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO9KryptonTextBox.Location = New System.Drawing.Point(243, 326)
        Me.AnalO9KryptonTextBox.Name = "AnalO9KryptonTextBox"
        Me.AnalO9KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO9KryptonTextBox.TabIndex = 9
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel16
        Me.QueryLink10.LinkLabel = Me.AnalO8Label
        Me.QueryLink10.LinkSourceCode = "O8"
        Me.QueryLink10.LinkTextBox = Me.AnalO8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(345, 295)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 50
        '
        'AnalO8KryptonTextBox
        '
        Me.AnalO8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO8KryptonTextBox.Location = New System.Drawing.Point(243, 295)
        Me.AnalO8KryptonTextBox.Name = "AnalO8KryptonTextBox"
        Me.AnalO8KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO8KryptonTextBox.TabIndex = 8
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel15
        Me.QueryLink9.LinkLabel = Me.AnalO7Label
        Me.QueryLink9.LinkSourceCode = "O7"
        Me.QueryLink9.LinkTextBox = Me.AnalO7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(345, 264)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 50
        '
        'AnalO7KryptonTextBox
        '
        Me.AnalO7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO7KryptonTextBox.Location = New System.Drawing.Point(243, 264)
        Me.AnalO7KryptonTextBox.Name = "AnalO7KryptonTextBox"
        Me.AnalO7KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO7KryptonTextBox.TabIndex = 7
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel14
        Me.QueryLink8.LinkLabel = Me.AnalO6Label
        Me.QueryLink8.LinkSourceCode = "O6"
        Me.QueryLink8.LinkTextBox = Me.AnalO6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(345, 233)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 50
        '
        'AnalO6KryptonTextBox
        '
        Me.AnalO6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO6KryptonTextBox.Location = New System.Drawing.Point(243, 233)
        Me.AnalO6KryptonTextBox.Name = "AnalO6KryptonTextBox"
        Me.AnalO6KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO6KryptonTextBox.TabIndex = 6
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.LinkLabel = Me.AnalO5Label
        Me.QueryLink7.LinkSourceCode = "O5"
        Me.QueryLink7.LinkTextBox = Me.AnalO5KryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(345, 202)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 50
        '
        'AnalO5KryptonTextBox
        '
        Me.AnalO5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO5KryptonTextBox.Location = New System.Drawing.Point(243, 202)
        Me.AnalO5KryptonTextBox.Name = "AnalO5KryptonTextBox"
        Me.AnalO5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO5KryptonTextBox.TabIndex = 5
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink6.LinkLabel = Me.AnalO4Label
        Me.QueryLink6.LinkSourceCode = "O4"
        Me.QueryLink6.LinkTextBox = Me.AnalO4KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(345, 171)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 50
        '
        'AnalO4KryptonTextBox
        '
        Me.AnalO4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO4KryptonTextBox.Location = New System.Drawing.Point(243, 171)
        Me.AnalO4KryptonTextBox.Name = "AnalO4KryptonTextBox"
        Me.AnalO4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO4KryptonTextBox.TabIndex = 4
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink5.LinkLabel = Me.AnalO3Label
        Me.QueryLink5.LinkSourceCode = "O3"
        Me.QueryLink5.LinkTextBox = Me.AnalO3KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(345, 140)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 50
        '
        'AnalO3KryptonTextBox
        '
        Me.AnalO3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO3KryptonTextBox.Location = New System.Drawing.Point(243, 140)
        Me.AnalO3KryptonTextBox.Name = "AnalO3KryptonTextBox"
        Me.AnalO3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO3KryptonTextBox.TabIndex = 3
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink4.LinkLabel = Me.AnalO2Label
        Me.QueryLink4.LinkSourceCode = "O2"
        Me.QueryLink4.LinkTextBox = Me.AnalO2KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(345, 109)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 50
        '
        'AnalO2KryptonTextBox
        '
        Me.AnalO2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO2KryptonTextBox.Location = New System.Drawing.Point(243, 109)
        Me.AnalO2KryptonTextBox.Name = "AnalO2KryptonTextBox"
        Me.AnalO2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO2KryptonTextBox.TabIndex = 2
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink3.LinkLabel = Me.AnalO1Label
        Me.QueryLink3.LinkSourceCode = "O1"
        Me.QueryLink3.LinkTextBox = Me.AnalO1KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(345, 78)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 50
        '
        'AnalO1KryptonTextBox
        '
        Me.AnalO1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO1KryptonTextBox.Location = New System.Drawing.Point(243, 78)
        Me.AnalO1KryptonTextBox.Name = "AnalO1KryptonTextBox"
        Me.AnalO1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO1KryptonTextBox.TabIndex = 1
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.Disable
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.AnalO0Label
        Me.QueryLink2.LinkSourceCode = "O0"
        Me.QueryLink2.LinkTextBox = Me.AnalO0KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(345, 47)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 50
        '
        'AnalO0KryptonTextBox
        '
        Me.AnalO0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CTRBindingSource, "AnalO0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalO0KryptonTextBox.Location = New System.Drawing.Point(243, 47)
        Me.AnalO0KryptonTextBox.Name = "AnalO0KryptonTextBox"
        Me.AnalO0KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalO0KryptonTextBox.TabIndex = 0
        '
        'navExtendedInfo
        '
        Me.navExtendedInfo.Controls.Add(Me.NotesLabel)
        Me.navExtendedInfo.Controls.Add(Me.NotesKryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc01KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc01Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc02KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc02Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc03KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc03Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc04KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc04Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc05KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc05Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc06KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc06Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc07KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc07Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc10Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc08KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc10KryptonTextBox)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc08Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc09Label)
        Me.navExtendedInfo.Controls.Add(Me.ExtDesc09KryptonTextBox)
        Me.navExtendedInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtendedInfo.Location = New System.Drawing.Point(0, 0)
        Me.navExtendedInfo.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExtendedInfo.Name = "navExtendedInfo"
        Me.navExtendedInfo.Size = New System.Drawing.Size(883, 523)
        Me.navExtendedInfo.TabIndex = 2
        Me.navExtendedInfo.Text = "Extended Information"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TitleKryptonTextBox)
        Me.Panel1.Controls.Add(Me.key)
        Me.Panel1.Controls.Add(Me.ContractIdLabel)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(891, 62)
        Me.Panel1.TabIndex = 0
        '
        'CTRUI
        '
        Me.Size = New System.Drawing.Size(893, 688)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CTRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.CTRNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navAnalysis.ResumeLayout(False)
        Me.navExtendedInfo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
