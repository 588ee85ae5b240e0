Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ELCUI
    Inherits velvatix.UI.UIGenPart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.CtrNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CtrTypeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IssuedDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpiryDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CtrStatusLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BaseSalaryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ElcNotesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BeneficiaryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BankAccLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BankNameLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.EffectiveDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc8Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc7Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc6Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.NcElc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue39Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue38Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue37Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue36Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue35Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue34Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue33Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue32Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue31Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue30Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue29Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue28Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue27Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue26Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue25Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue24Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue23Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue22Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue21Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcPeriod5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcPeriod4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcPeriod3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcPeriod2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcPeriod1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcDate4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcDate3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcDate2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcDate1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcDate0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue20Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue19Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue18Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue17Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue16Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue15Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue14Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue13Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue12Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue11Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue10Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue09Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue08Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue07Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue06Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue05Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue04Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue03Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue02Label = New Gizmox.WebGUI.Forms.Label()
        Me.ElcValue01Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value9Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc1Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc2Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc3Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc6Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc7Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc8Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc9Label = New Gizmox.WebGUI.Forms.Label()
        Me.ELCBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.CtrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrTypeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.IssuedDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpiryDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CtrStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseSalaryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BeneficiaryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BankAccKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BankNameKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.EffectiveDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.VersionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ELCNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.navExtInfo = New Gizmox.WebGUI.Forms.TabPage()
        Me.NcElc2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.NcElc9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.NcElc8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.NcElc7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.NcElc6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.NcElc5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.NcElc4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.NcElc3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.NcElc1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.NcElc0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.ElcPeriod5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.ElcPeriod4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.ElcPeriod3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.ElcPeriod2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.ElcPeriod1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink5 = New velvatix.UI.CalendarLink()
        Me.ElcDate4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.ElcDate3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink6 = New velvatix.UI.CalendarLink()
        Me.ElcDate2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink7 = New velvatix.UI.CalendarLink()
        Me.ElcDate1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CalendarLink8 = New velvatix.UI.CalendarLink()
        Me.ElcDate0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue39KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue38KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue37KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue36KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue35KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue34KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue33KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue32KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue31KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue30KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue29KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue28KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue27KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue26KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue25KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue24KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue23KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue22KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue21KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue20KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue19KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue18KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue17KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue16KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue15KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue14KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue13KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue12KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue11KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue10KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue09KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue08KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue07KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue06KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue05KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue04KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue03KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue02KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ElcValue01KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.SuspendKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ELCBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.ELCNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navExtInfo.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ELCNavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(982, 678)
        Me.WP.TabIndex = 0
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(984, 764)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CtrNoLabel
        '
        Me.CtrNoLabel.Location = New System.Drawing.Point(13, 13)
        Me.CtrNoLabel.Name = "CtrNoLabel"
        Me.CtrNoLabel.Size = New System.Drawing.Size(46, 19)
        Me.CtrNoLabel.TabIndex = 0
        Me.CtrNoLabel.Text = "Ctr No:"
        '
        'CtrTypeLabel
        '
        Me.CtrTypeLabel.Location = New System.Drawing.Point(565, 13)
        Me.CtrTypeLabel.Name = "CtrTypeLabel"
        Me.CtrTypeLabel.Size = New System.Drawing.Size(55, 19)
        Me.CtrTypeLabel.TabIndex = 2
        Me.CtrTypeLabel.Text = "Ctr Type:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(14, 47)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.EmplCodeLabel.TabIndex = 4
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'IssuedDateLabel
        '
        Me.IssuedDateLabel.Location = New System.Drawing.Point(10, 19)
        Me.IssuedDateLabel.Name = "IssuedDateLabel"
        Me.IssuedDateLabel.Size = New System.Drawing.Size(71, 19)
        Me.IssuedDateLabel.TabIndex = 6
        Me.IssuedDateLabel.Text = "Issued Date:"
        '
        'ExpiryDateLabel
        '
        Me.ExpiryDateLabel.Location = New System.Drawing.Point(564, 19)
        Me.ExpiryDateLabel.Name = "ExpiryDateLabel"
        Me.ExpiryDateLabel.Size = New System.Drawing.Size(69, 19)
        Me.ExpiryDateLabel.TabIndex = 8
        Me.ExpiryDateLabel.Text = "Expiry Date:"
        '
        'CtrStatusLabel
        '
        Me.CtrStatusLabel.Location = New System.Drawing.Point(565, 44)
        Me.CtrStatusLabel.Name = "CtrStatusLabel"
        Me.CtrStatusLabel.Size = New System.Drawing.Size(61, 19)
        Me.CtrStatusLabel.TabIndex = 10
        Me.CtrStatusLabel.Text = "Ctr Status:"
        '
        'BaseSalaryLabel
        '
        Me.BaseSalaryLabel.Location = New System.Drawing.Point(564, 65)
        Me.BaseSalaryLabel.Name = "BaseSalaryLabel"
        Me.BaseSalaryLabel.Size = New System.Drawing.Size(68, 19)
        Me.BaseSalaryLabel.TabIndex = 12
        Me.BaseSalaryLabel.Text = "Base Salary:"
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.Location = New System.Drawing.Point(564, 96)
        Me.ConvCodeLabel.Name = "ConvCodeLabel"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(67, 19)
        Me.ConvCodeLabel.TabIndex = 14
        Me.ConvCodeLabel.Text = "Conv Code:"
        '
        'ElcNotesLabel
        '
        Me.ElcNotesLabel.Location = New System.Drawing.Point(10, 162)
        Me.ElcNotesLabel.Name = "ElcNotesLabel"
        Me.ElcNotesLabel.Size = New System.Drawing.Size(42, 19)
        Me.ElcNotesLabel.TabIndex = 16
        Me.ElcNotesLabel.Text = "Notes:"
        '
        'BeneficiaryLabel
        '
        Me.BeneficiaryLabel.Location = New System.Drawing.Point(10, 65)
        Me.BeneficiaryLabel.Name = "BeneficiaryLabel"
        Me.BeneficiaryLabel.Size = New System.Drawing.Size(67, 19)
        Me.BeneficiaryLabel.TabIndex = 58
        Me.BeneficiaryLabel.Text = "Beneficiary:"
        '
        'BankAccLabel
        '
        Me.BankAccLabel.Location = New System.Drawing.Point(10, 96)
        Me.BankAccLabel.Name = "BankAccLabel"
        Me.BankAccLabel.Size = New System.Drawing.Size(58, 19)
        Me.BankAccLabel.TabIndex = 60
        Me.BankAccLabel.Text = "Bank Acc:"
        '
        'BankNameLabel
        '
        Me.BankNameLabel.Location = New System.Drawing.Point(10, 127)
        Me.BankNameLabel.Name = "BankNameLabel"
        Me.BankNameLabel.Size = New System.Drawing.Size(70, 19)
        Me.BankNameLabel.TabIndex = 62
        Me.BankNameLabel.Text = "Bank Name:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(296, 47)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(231, 20)
        Me.KryptonLabel12.TabIndex = 173
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(871, 99)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 173
        Me.KryptonLabel1.Text = "..."
        '
        'EffectiveDateLabel
        '
        Me.EffectiveDateLabel.Location = New System.Drawing.Point(316, 19)
        Me.EffectiveDateLabel.Name = "EffectiveDateLabel"
        Me.EffectiveDateLabel.Size = New System.Drawing.Size(79, 19)
        Me.EffectiveDateLabel.TabIndex = 6
        Me.EffectiveDateLabel.Text = "Effective Date"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(774, 427)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel11.TabIndex = 363
        Me.KryptonLabel11.Text = "..."
        '
        'NcElc9Label
        '
        Me.NcElc9Label.Location = New System.Drawing.Point(490, 426)
        Me.NcElc9Label.Name = "NcElc9Label"
        Me.NcElc9Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc9Label.TabIndex = 325
        Me.NcElc9Label.Text = "Nc Elc9:"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(774, 400)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 362
        Me.KryptonLabel9.Text = "..."
        '
        'NcElc8Label
        '
        Me.NcElc8Label.Location = New System.Drawing.Point(490, 398)
        Me.NcElc8Label.Name = "NcElc8Label"
        Me.NcElc8Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc8Label.TabIndex = 324
        Me.NcElc8Label.Text = "Nc Elc8:"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(774, 372)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel8.TabIndex = 365
        Me.KryptonLabel8.Text = "..."
        '
        'NcElc7Label
        '
        Me.NcElc7Label.Location = New System.Drawing.Point(490, 370)
        Me.NcElc7Label.Name = "NcElc7Label"
        Me.NcElc7Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc7Label.TabIndex = 323
        Me.NcElc7Label.Text = "Nc Elc7:"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(774, 344)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel7.TabIndex = 358
        Me.KryptonLabel7.Text = "..."
        '
        'NcElc6Label
        '
        Me.NcElc6Label.Location = New System.Drawing.Point(490, 342)
        Me.NcElc6Label.Name = "NcElc6Label"
        Me.NcElc6Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc6Label.TabIndex = 322
        Me.NcElc6Label.Text = "Nc Elc6:"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(774, 316)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 364
        Me.KryptonLabel6.Text = "..."
        '
        'NcElc5Label
        '
        Me.NcElc5Label.Location = New System.Drawing.Point(490, 314)
        Me.NcElc5Label.Name = "NcElc5Label"
        Me.NcElc5Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc5Label.TabIndex = 321
        Me.NcElc5Label.Text = "Nc Elc5:"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(774, 288)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 356
        Me.KryptonLabel5.Text = "..."
        '
        'NcElc4Label
        '
        Me.NcElc4Label.Location = New System.Drawing.Point(490, 286)
        Me.NcElc4Label.Name = "NcElc4Label"
        Me.NcElc4Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc4Label.TabIndex = 320
        Me.NcElc4Label.Text = "Nc Elc4:"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(774, 260)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 361
        Me.KryptonLabel4.Text = "..."
        '
        'NcElc3Label
        '
        Me.NcElc3Label.Location = New System.Drawing.Point(490, 258)
        Me.NcElc3Label.Name = "NcElc3Label"
        Me.NcElc3Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc3Label.TabIndex = 319
        Me.NcElc3Label.Text = "Nc Elc3:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(774, 232)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 360
        Me.KryptonLabel3.Text = "..."
        '
        'NcElc2Label
        '
        Me.NcElc2Label.Location = New System.Drawing.Point(490, 233)
        Me.NcElc2Label.Name = "NcElc2Label"
        Me.NcElc2Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc2Label.TabIndex = 317
        Me.NcElc2Label.Text = "Nc Elc2:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(774, 204)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 359
        Me.KryptonLabel2.Text = "..."
        '
        'NcElc1Label
        '
        Me.NcElc1Label.Location = New System.Drawing.Point(490, 202)
        Me.NcElc1Label.Name = "NcElc1Label"
        Me.NcElc1Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc1Label.TabIndex = 318
        Me.NcElc1Label.Text = "Nc Elc1:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(774, 177)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel10.TabIndex = 357
        Me.KryptonLabel10.Text = "..."
        '
        'NcElc0Label
        '
        Me.NcElc0Label.Location = New System.Drawing.Point(490, 174)
        Me.NcElc0Label.Name = "NcElc0Label"
        Me.NcElc0Label.Size = New System.Drawing.Size(49, 19)
        Me.NcElc0Label.TabIndex = 316
        Me.NcElc0Label.Text = "Nc Elc0:"
        '
        'ElcValue39Label
        '
        Me.ElcValue39Label.Location = New System.Drawing.Point(258, 538)
        Me.ElcValue39Label.Name = "ElcValue39Label"
        Me.ElcValue39Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue39Label.TabIndex = 344
        Me.ElcValue39Label.Text = "Elc Value39:"
        '
        'ElcValue38Label
        '
        Me.ElcValue38Label.Location = New System.Drawing.Point(258, 510)
        Me.ElcValue38Label.Name = "ElcValue38Label"
        Me.ElcValue38Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue38Label.TabIndex = 343
        Me.ElcValue38Label.Text = "Elc Value38:"
        '
        'ElcValue37Label
        '
        Me.ElcValue37Label.Location = New System.Drawing.Point(258, 482)
        Me.ElcValue37Label.Name = "ElcValue37Label"
        Me.ElcValue37Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue37Label.TabIndex = 342
        Me.ElcValue37Label.Text = "Elc Value37:"
        '
        'ElcValue36Label
        '
        Me.ElcValue36Label.Location = New System.Drawing.Point(258, 454)
        Me.ElcValue36Label.Name = "ElcValue36Label"
        Me.ElcValue36Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue36Label.TabIndex = 341
        Me.ElcValue36Label.Text = "Elc Value36:"
        '
        'ElcValue35Label
        '
        Me.ElcValue35Label.Location = New System.Drawing.Point(258, 426)
        Me.ElcValue35Label.Name = "ElcValue35Label"
        Me.ElcValue35Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue35Label.TabIndex = 340
        Me.ElcValue35Label.Text = "Elc Value35:"
        '
        'ElcValue34Label
        '
        Me.ElcValue34Label.Location = New System.Drawing.Point(258, 398)
        Me.ElcValue34Label.Name = "ElcValue34Label"
        Me.ElcValue34Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue34Label.TabIndex = 339
        Me.ElcValue34Label.Text = "Elc Value34:"
        '
        'ElcValue33Label
        '
        Me.ElcValue33Label.Location = New System.Drawing.Point(258, 370)
        Me.ElcValue33Label.Name = "ElcValue33Label"
        Me.ElcValue33Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue33Label.TabIndex = 338
        Me.ElcValue33Label.Text = "Elc Value33:"
        '
        'ElcValue32Label
        '
        Me.ElcValue32Label.Location = New System.Drawing.Point(258, 342)
        Me.ElcValue32Label.Name = "ElcValue32Label"
        Me.ElcValue32Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue32Label.TabIndex = 337
        Me.ElcValue32Label.Text = "Elc Value32:"
        '
        'ElcValue31Label
        '
        Me.ElcValue31Label.Location = New System.Drawing.Point(258, 314)
        Me.ElcValue31Label.Name = "ElcValue31Label"
        Me.ElcValue31Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue31Label.TabIndex = 336
        Me.ElcValue31Label.Text = "Elc Value31:"
        '
        'ElcValue30Label
        '
        Me.ElcValue30Label.Location = New System.Drawing.Point(258, 286)
        Me.ElcValue30Label.Name = "ElcValue30Label"
        Me.ElcValue30Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue30Label.TabIndex = 335
        Me.ElcValue30Label.Text = "Elc Value30:"
        '
        'ElcValue29Label
        '
        Me.ElcValue29Label.Location = New System.Drawing.Point(258, 258)
        Me.ElcValue29Label.Name = "ElcValue29Label"
        Me.ElcValue29Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue29Label.TabIndex = 334
        Me.ElcValue29Label.Text = "Elc Value29:"
        '
        'ElcValue28Label
        '
        Me.ElcValue28Label.Location = New System.Drawing.Point(258, 230)
        Me.ElcValue28Label.Name = "ElcValue28Label"
        Me.ElcValue28Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue28Label.TabIndex = 333
        Me.ElcValue28Label.Text = "Elc Value28:"
        '
        'ElcValue27Label
        '
        Me.ElcValue27Label.Location = New System.Drawing.Point(258, 202)
        Me.ElcValue27Label.Name = "ElcValue27Label"
        Me.ElcValue27Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue27Label.TabIndex = 332
        Me.ElcValue27Label.Text = "Elc Value27:"
        '
        'ElcValue26Label
        '
        Me.ElcValue26Label.Location = New System.Drawing.Point(258, 174)
        Me.ElcValue26Label.Name = "ElcValue26Label"
        Me.ElcValue26Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue26Label.TabIndex = 331
        Me.ElcValue26Label.Text = "Elc Value26:"
        '
        'ElcValue25Label
        '
        Me.ElcValue25Label.Location = New System.Drawing.Point(258, 146)
        Me.ElcValue25Label.Name = "ElcValue25Label"
        Me.ElcValue25Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue25Label.TabIndex = 330
        Me.ElcValue25Label.Text = "Elc Value25:"
        '
        'ElcValue24Label
        '
        Me.ElcValue24Label.Location = New System.Drawing.Point(258, 118)
        Me.ElcValue24Label.Name = "ElcValue24Label"
        Me.ElcValue24Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue24Label.TabIndex = 329
        Me.ElcValue24Label.Text = "Elc Value24:"
        '
        'ElcValue23Label
        '
        Me.ElcValue23Label.Location = New System.Drawing.Point(258, 90)
        Me.ElcValue23Label.Name = "ElcValue23Label"
        Me.ElcValue23Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue23Label.TabIndex = 328
        Me.ElcValue23Label.Text = "Elc Value23:"
        '
        'ElcValue22Label
        '
        Me.ElcValue22Label.Location = New System.Drawing.Point(258, 62)
        Me.ElcValue22Label.Name = "ElcValue22Label"
        Me.ElcValue22Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue22Label.TabIndex = 327
        Me.ElcValue22Label.Text = "Elc Value22:"
        '
        'ElcValue21Label
        '
        Me.ElcValue21Label.Location = New System.Drawing.Point(258, 34)
        Me.ElcValue21Label.Name = "ElcValue21Label"
        Me.ElcValue21Label.Size = New System.Drawing.Size(70, 19)
        Me.ElcValue21Label.TabIndex = 326
        Me.ElcValue21Label.Text = "Elc Value21:"
        '
        'ElcPeriod5Label
        '
        Me.ElcPeriod5Label.Location = New System.Drawing.Point(769, 118)
        Me.ElcPeriod5Label.Name = "ElcPeriod5Label"
        Me.ElcPeriod5Label.Size = New System.Drawing.Size(68, 19)
        Me.ElcPeriod5Label.TabIndex = 315
        Me.ElcPeriod5Label.Text = "Elc Period5:"
        '
        'ElcPeriod4Label
        '
        Me.ElcPeriod4Label.Location = New System.Drawing.Point(769, 90)
        Me.ElcPeriod4Label.Name = "ElcPeriod4Label"
        Me.ElcPeriod4Label.Size = New System.Drawing.Size(68, 19)
        Me.ElcPeriod4Label.TabIndex = 313
        Me.ElcPeriod4Label.Text = "Elc Period4:"
        '
        'ElcPeriod3Label
        '
        Me.ElcPeriod3Label.Location = New System.Drawing.Point(769, 62)
        Me.ElcPeriod3Label.Name = "ElcPeriod3Label"
        Me.ElcPeriod3Label.Size = New System.Drawing.Size(68, 19)
        Me.ElcPeriod3Label.TabIndex = 310
        Me.ElcPeriod3Label.Text = "Elc Period3:"
        '
        'ElcPeriod2Label
        '
        Me.ElcPeriod2Label.Location = New System.Drawing.Point(769, 34)
        Me.ElcPeriod2Label.Name = "ElcPeriod2Label"
        Me.ElcPeriod2Label.Size = New System.Drawing.Size(68, 19)
        Me.ElcPeriod2Label.TabIndex = 306
        Me.ElcPeriod2Label.Text = "Elc Period2:"
        '
        'ElcPeriod1Label
        '
        Me.ElcPeriod1Label.Location = New System.Drawing.Point(769, 6)
        Me.ElcPeriod1Label.Name = "ElcPeriod1Label"
        Me.ElcPeriod1Label.Size = New System.Drawing.Size(68, 19)
        Me.ElcPeriod1Label.TabIndex = 304
        Me.ElcPeriod1Label.Text = "Elc Period1:"
        '
        'ElcDate4Label
        '
        Me.ElcDate4Label.Location = New System.Drawing.Point(490, 118)
        Me.ElcDate4Label.Name = "ElcDate4Label"
        Me.ElcDate4Label.Size = New System.Drawing.Size(59, 19)
        Me.ElcDate4Label.TabIndex = 301
        Me.ElcDate4Label.Text = "Elc Date4:"
        '
        'ElcDate3Label
        '
        Me.ElcDate3Label.Location = New System.Drawing.Point(490, 90)
        Me.ElcDate3Label.Name = "ElcDate3Label"
        Me.ElcDate3Label.Size = New System.Drawing.Size(59, 19)
        Me.ElcDate3Label.TabIndex = 298
        Me.ElcDate3Label.Text = "Elc Date3:"
        '
        'ElcDate2Label
        '
        Me.ElcDate2Label.Location = New System.Drawing.Point(490, 62)
        Me.ElcDate2Label.Name = "ElcDate2Label"
        Me.ElcDate2Label.Size = New System.Drawing.Size(59, 19)
        Me.ElcDate2Label.TabIndex = 295
        Me.ElcDate2Label.Text = "Elc Date2:"
        '
        'ElcDate1Label
        '
        Me.ElcDate1Label.Location = New System.Drawing.Point(490, 34)
        Me.ElcDate1Label.Name = "ElcDate1Label"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
