Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CNUI
    Inherits velvatix.UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        ' Required by the Windows Form Designer
        components = New System.ComponentModel.Container
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CNBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.ConvNameTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CurrUnitNameTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.CurrNameTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DayLimitTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DecPlacesTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.GainAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LossAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LossAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NetAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.GainAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.NetAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DebitAcTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label
        Me.ConvName = New Gizmox.WebGUI.Forms.Label
        Me.CurrUnitName = New Gizmox.WebGUI.Forms.Label
        Me.CurrName = New Gizmox.WebGUI.Forms.Label
        Me.UseDaily = New Gizmox.WebGUI.Forms.Label
        Me.DecPlaces = New Gizmox.WebGUI.Forms.Label
        Me.DayLimit = New Gizmox.WebGUI.Forms.Label
        Me.NRAccounts = New Gizmox.WebGUI.Forms.Label
        Me.RAccounts = New Gizmox.WebGUI.Forms.Label
        Me.ConvOptions = New Gizmox.WebGUI.Forms.Label
        Me.DebitAc = New Gizmox.WebGUI.Forms.Label
        Me.NGLink = New velvatix.UI.QueryLink
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        Me.Gain1 = New Gizmox.WebGUI.Forms.Label
        Me.Loss1 = New Gizmox.WebGUI.Forms.Label
        Me.Net1 = New Gizmox.WebGUI.Forms.Label
        Me.NLLink = New velvatix.UI.QueryLink
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        Me.NNLink = New velvatix.UI.QueryLink
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label
        Me.Gain2 = New Gizmox.WebGUI.Forms.Label
        Me.Loss2 = New Gizmox.WebGUI.Forms.Label
        Me.Net2 = New Gizmox.WebGUI.Forms.Label
        Me.RGLink = New velvatix.UI.QueryLink
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label
        Me.RLLink = New velvatix.UI.QueryLink
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label
        Me.RNLink = New velvatix.UI.QueryLink
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.UseDailyCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        CType(Me.CNBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.Net2)
        Me.WP.Controls.Add(Me.Net1)
        Me.WP.Controls.Add(Me.Loss2)
        Me.WP.Controls.Add(Me.Loss1)
        Me.WP.Controls.Add(Me.Gain2)
        Me.WP.Controls.Add(Me.Gain1)
        Me.WP.Controls.Add(Me.RNLink)
        Me.WP.Controls.Add(Me.NNLink)
        Me.WP.Controls.Add(Me.RLLink)
        Me.WP.Controls.Add(Me.NLLink)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.RGLink)
        Me.WP.Controls.Add(Me.NGLink)
        Me.WP.Controls.Add(Me.UseDailyCheckBox)
        Me.WP.Controls.Add(Me.DebitAc)
        Me.WP.Controls.Add(Me.ConvOptions)
        Me.WP.Controls.Add(Me.RAccounts)
        Me.WP.Controls.Add(Me.NRAccounts)
        Me.WP.Controls.Add(Me.DayLimit)
        Me.WP.Controls.Add(Me.UseDaily)
        Me.WP.Controls.Add(Me.DecPlaces)
        Me.WP.Controls.Add(Me.CurrUnitName)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.CurrName)
        Me.WP.Controls.Add(Me.ConvName)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.DebitAcTextBox)
        Me.WP.Controls.Add(Me.NetAcctRealTextBox)
        Me.WP.Controls.Add(Me.GainAcctRealTextBox)
        Me.WP.Controls.Add(Me.NetAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.LossAcctRealTextBox)
        Me.WP.Controls.Add(Me.LossAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.GainAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.DecPlacesTextBox)
        Me.WP.Controls.Add(Me.DayLimitTextBox)
        Me.WP.Controls.Add(Me.CurrNameTextBox)
        Me.WP.Controls.Add(Me.CurrUnitNameTextBox)
        Me.WP.Controls.Add(Me.ConvNameTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(908, 457)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(910, 535)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Controls.Add(Me.CodeTextBox)
        Me.key.Controls.Add(Me.QueryLink2)
        Me.key.Location = New System.Drawing.Point(192, 16)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(285, 46)
        Me.key.TabIndex = 0
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(39, 7)
        Me.CodeTextBox.MaxLength = 3
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CodeTextBox.TabIndex = 1
        '
        'CNBindingSource
        '
        Me.CNBindingSource.AllowNew = True
        Me.CNBindingSource.DataSource = GetType(velvatix.BO.LA.CN)
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CN"
        Me.QueryLink2.LinkTextBox = Me.CodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(141, 9)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Debit  Account"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink2.TabIndex = 53
        Me.QueryLink2.TabStop = False
        '
        'ConvNameTextBox
        '
        Me.ConvNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "ConvName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvNameTextBox.Location = New System.Drawing.Point(231, 68)
        Me.ConvNameTextBox.MaxLength = 25
        Me.ConvNameTextBox.Name = "ConvNameTextBox"
        Me.ConvNameTextBox.Size = New System.Drawing.Size(246, 23)
        Me.ConvNameTextBox.TabIndex = 2
        '
        'CurrUnitNameTextBox
        '
        Me.CurrUnitNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "CurrUnitName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CurrUnitNameTextBox.Location = New System.Drawing.Point(192, 201)
        Me.CurrUnitNameTextBox.MaxLength = 15
        Me.CurrUnitNameTextBox.Name = "CurrUnitNameTextBox"
        Me.CurrUnitNameTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CurrUnitNameTextBox.TabIndex = 4
        '
        'CurrNameTextBox
        '
        Me.CurrNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "CurrName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CurrNameTextBox.Location = New System.Drawing.Point(192, 170)
        Me.CurrNameTextBox.MaxLength = 15
        Me.CurrNameTextBox.Name = "CurrNameTextBox"
        Me.CurrNameTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CurrNameTextBox.TabIndex = 3
        '
        'DayLimitTextBox
        '
        Me.DayLimitTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "DayLimit", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DayLimitTextBox.Location = New System.Drawing.Point(681, 201)
        Me.DayLimitTextBox.MaxLength = 3
        Me.DayLimitTextBox.Name = "DayLimitTextBox"
        Me.DayLimitTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DayLimitTextBox.TabIndex = 7
        '
        'DecPlacesTextBox
        '
        Me.DecPlacesTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "DecPlaces", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DecPlacesTextBox.Location = New System.Drawing.Point(192, 231)
        Me.DecPlacesTextBox.MaxLength = 1
        Me.DecPlacesTextBox.Name = "DecPlacesTextBox"
        Me.DecPlacesTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DecPlacesTextBox.TabIndex = 5
        '
        'GainAcctNonRealTextBox
        '
        Me.GainAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "GainAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GainAcctNonRealTextBox.Location = New System.Drawing.Point(192, 313)
        Me.GainAcctNonRealTextBox.MaxLength = 10
        Me.GainAcctNonRealTextBox.Name = "GainAcctNonRealTextBox"
        Me.GainAcctNonRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GainAcctNonRealTextBox.TabIndex = 9
        '
        'LossAcctNonRealTextBox
        '
        Me.LossAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "LossAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LossAcctNonRealTextBox.Location = New System.Drawing.Point(192, 346)
        Me.LossAcctNonRealTextBox.MaxLength = 10
        Me.LossAcctNonRealTextBox.Name = "LossAcctNonRealTextBox"
        Me.LossAcctNonRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LossAcctNonRealTextBox.TabIndex = 10
        '
        'LossAcctRealTextBox
        '
        Me.LossAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "LossAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LossAcctRealTextBox.Location = New System.Drawing.Point(681, 346)
        Me.LossAcctRealTextBox.MaxLength = 10
        Me.LossAcctRealTextBox.Name = "LossAcctRealTextBox"
        Me.LossAcctRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LossAcctRealTextBox.TabIndex = 13
        '
        'NetAcctNonRealTextBox
        '
        Me.NetAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "NetAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NetAcctNonRealTextBox.Location = New System.Drawing.Point(192, 377)
        Me.NetAcctNonRealTextBox.MaxLength = 10
        Me.NetAcctNonRealTextBox.Name = "NetAcctNonRealTextBox"
        Me.NetAcctNonRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.NetAcctNonRealTextBox.TabIndex = 11
        '
        'GainAcctRealTextBox
        '
        Me.GainAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "GainAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GainAcctRealTextBox.Location = New System.Drawing.Point(681, 313)
        Me.GainAcctRealTextBox.MaxLength = 10
        Me.GainAcctRealTextBox.Name = "GainAcctRealTextBox"
        Me.GainAcctRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.GainAcctRealTextBox.TabIndex = 12
        '
        'NetAcctRealTextBox
        '
        Me.NetAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "NetAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NetAcctRealTextBox.Location = New System.Drawing.Point(681, 377)
        Me.NetAcctRealTextBox.MaxLength = 10
        Me.NetAcctRealTextBox.Name = "NetAcctRealTextBox"
        Me.NetAcctRealTextBox.Size = New System.Drawing.Size(100, 23)
        Me.NetAcctRealTextBox.TabIndex = 14
        '
        'DebitAcTextBox
        '
        Me.DebitAcTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CNBindingSource, "DebitAc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DebitAcTextBox.Location = New System.Drawing.Point(681, 231)
        Me.DebitAcTextBox.MaxLength = 10
        Me.DebitAcTextBox.Name = "DebitAcTextBox"
        Me.DebitAcTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DebitAcTextBox.TabIndex = 8
        '
        'ConvCode
        '
        Me.ConvCode.Location = New System.Drawing.Point(22, 23)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(122, 20)
        Me.ConvCode.TabIndex = 0
        Me.ConvCode.Text = "Conversion Code"
        '
        'ConvName
        '
        Me.ConvName.Location = New System.Drawing.Point(22, 68)
        Me.ConvName.Name = "ConvName"
        Me.ConvName.Size = New System.Drawing.Size(126, 20)
        Me.ConvName.TabIndex = 26
        Me.ConvName.Text = "Conversion Name"
        '
        'CurrUnitName
        '
        Me.CurrUnitName.Location = New System.Drawing.Point(18, 206)
        Me.CurrUnitName.Name = "CurrUnitName"
        Me.CurrUnitName.Size = New System.Drawing.Size(66, 20)
        Me.CurrUnitName.TabIndex = 28
        Me.CurrUnitName.Text = "Sub Unit"
        '
        'CurrName
        '
        Me.CurrName.Location = New System.Drawing.Point(18, 176)
        Me.CurrName.Name = "CurrName"
        Me.CurrName.Size = New System.Drawing.Size(37, 20)
        Me.CurrName.TabIndex = 27
        Me.CurrName.Text = "Unit"
        '
        'UseDaily
        '
        Me.UseDaily.Location = New System.Drawing.Point(513, 176)
        Me.UseDaily.Name = "UseDaily"
        Me.UseDaily.Size = New System.Drawing.Size(102, 20)
        Me.UseDaily.TabIndex = 30
        Me.UseDaily.Text = "Use Daily rate"
        '
        'DecPlaces
        '
        Me.DecPlaces.Location = New System.Drawing.Point(18, 235)
        Me.DecPlaces.Name = "DecPlaces"
        Me.DecPlaces.Size = New System.Drawing.Size(103, 20)
        Me.DecPlaces.TabIndex = 29
        Me.DecPlaces.Text = "Decimal Place"
        '
        'DayLimit
        '
        Me.DayLimit.Location = New System.Drawing.Point(513, 203)
        Me.DayLimit.Name = "DayLimit"
        Me.DayLimit.Size = New System.Drawing.Size(71, 20)
        Me.DayLimit.TabIndex = 31
        Me.DayLimit.Text = "Day Limit"
        '
        'NRAccounts
        '
        Me.NRAccounts.CustomStyle = "stTitle"
        Me.NRAccounts.Location = New System.Drawing.Point(18, 276)
        Me.NRAccounts.Name = "NRAccounts"
        Me.NRAccounts.Size = New System.Drawing.Size(253, 30)
        Me.NRAccounts.TabIndex = 32
        Me.NRAccounts.Text = "Non Realised Accounts"
        '
        'RAccounts
        '
        Me.RAccounts.CustomStyle = "stTitle"
        Me.RAccounts.Location = New System.Drawing.Point(513, 276)
        Me.RAccounts.Name = "RAccounts"
        Me.RAccounts.Size = New System.Drawing.Size(204, 30)
        Me.RAccounts.TabIndex = 33
        Me.RAccounts.Text = "Realised Accounts"
        '
        'ConvOptions
        '
        Me.ConvOptions.CustomStyle = "stTitle"
        Me.ConvOptions.Location = New System.Drawing.Point(18, 134)
        Me.ConvOptions.Name = "ConvOptions"
        Me.ConvOptions.Size = New System.Drawing.Size(216, 30)
        Me.ConvOptions.TabIndex = 36
        Me.ConvOptions.Text = "Conversion Options"
        '
        'DebitAc
        '
        Me.DebitAc.Location = New System.Drawing.Point(513, 232)
        Me.DebitAc.Name = "DebitAc"
        Me.DebitAc.Size = New System.Drawing.Size(101, 20)
        Me.DebitAc.TabIndex = 44
        Me.DebitAc.Text = "Debit Account"
        '
        'NGLink
        '
        Me.NGLink.AutoSize = True
        Me.NGLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NGLink.BackColor = System.Drawing.Color.Transparent
        Me.NGLink.DescriptionLabel = Me.KryptonLabel1
        Me.NGLink.LinkLabel = Nothing
        Me.NGLink.LinkSourceCode = "CA"
        Me.NGLink.LinkTextBox = Me.GainAcctNonRealTextBox
        Me.NGLink.Location = New System.Drawing.Point(294, 316)
        Me.NGLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NGLink.Name = "NGLink"
        Me.NGLink.Prompt = "Gain Non Realised Account"
        Me.NGLink.Size = New System.Drawing.Size(29, 20)
        Me.NGLink.TabIndex = 53
        Me.NGLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(330, 319)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel1.TabIndex = 27
        Me.KryptonLabel1.Text = "..."
        '
        'Gain1
        '
        Me.Gain1.Location = New System.Drawing.Point(22, 317)
        Me.Gain1.Name = "Gain1"
        Me.Gain1.Size = New System.Drawing.Size(152, 20)
        Me.Gain1.TabIndex = 54
        Me.Gain1.Text = "Gain"
        '
        'Loss1
        '
        Me.Loss1.Location = New System.Drawing.Point(22, 351)
        Me.Loss1.Name = "Loss1"
        Me.Loss1.Size = New System.Drawing.Size(152, 20)
        Me.Loss1.TabIndex = 54
        Me.Loss1.Text = "Loss"
        '
        'Net1
        '
        Me.Net1.Location = New System.Drawing.Point(22, 382)
        Me.Net1.Name = "Net1"
        Me.Net1.Size = New System.Drawing.Size(152, 20)
        Me.Net1.TabIndex = 54
        Me.Net1.Text = "Net"
        '
        'NLLink
        '
        Me.NLLink.AutoSize = True
        Me.NLLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NLLink.BackColor = System.Drawing.Color.Transparent
        Me.NLLink.DescriptionLabel = Me.KryptonLabel2
        Me.NLLink.LinkLabel = Nothing
        Me.NLLink.LinkSourceCode = "CA"
        Me.NLLink.LinkTextBox = Me.LossAcctNonRealTextBox
        Me.NLLink.Location = New System.Drawing.Point(294, 347)
        Me.NLLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NLLink.Name = "NLLink"
        Me.NLLink.Prompt = "Loss Non Realised Account"
        Me.NLLink.Size = New System.Drawing.Size(29, 20)
        Me.NLLink.TabIndex = 53
        Me.NLLink.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(330, 351)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel2.TabIndex = 27
        Me.KryptonLabel2.Text = "..."
        '
        'NNLink
        '
        Me.NNLink.AutoSize = True
        Me.NNLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NNLink.BackColor = System.Drawing.Color.Transparent
        Me.NNLink.DescriptionLabel = Me.KryptonLabel3
        Me.NNLink.LinkLabel = Nothing
        Me.NNLink.LinkSourceCode = "CA"
        Me.NNLink.LinkTextBox = Me.NetAcctNonRealTextBox
        Me.NNLink.Location = New System.Drawing.Point(294, 377)
        Me.NNLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NNLink.Name = "NNLink"
        Me.NNLink.Prompt = "Net Realised Account"
        Me.NNLink.Size = New System.Drawing.Size(29, 20)
        Me.NNLink.TabIndex = 53
        Me.NNLink.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(330, 379)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel3.TabIndex = 27
        Me.KryptonLabel3.Text = "..."
        '
        'Gain2
        '
        Me.Gain2.Location = New System.Drawing.Point(513, 314)
        Me.Gain2.Name = "Gain2"
        Me.Gain2.Size = New System.Drawing.Size(165, 20)
        Me.Gain2.TabIndex = 54
        Me.Gain2.Text = "Gain"
        '
        'Loss2
        '
        Me.Loss2.Location = New System.Drawing.Point(513, 348)
        Me.Loss2.Name = "Loss2"
        Me.Loss2.Size = New System.Drawing.Size(165, 20)
        Me.Loss2.TabIndex = 54
        Me.Loss2.Text = "Loss"
        '
        'Net2
        '
        Me.Net2.Location = New System.Drawing.Point(513, 379)
        Me.Net2.Name = "Net2"
        Me.Net2.Size = New System.Drawing.Size(165, 20)
        Me.Net2.TabIndex = 54
        Me.Net2.Text = "Net"
        '
        'RGLink
        '
        Me.RGLink.AutoSize = True
        Me.RGLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RGLink.BackColor = System.Drawing.Color.Transparent
        Me.RGLink.DescriptionLabel = Me.KryptonLabel4
        Me.RGLink.LinkLabel = Nothing
        Me.RGLink.LinkSourceCode = "CA"
        Me.RGLink.LinkTextBox = Me.GainAcctRealTextBox
        Me.RGLink.Location = New System.Drawing.Point(783, 314)
        Me.RGLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RGLink.Name = "RGLink"
        Me.RGLink.Prompt = "Gain Realised Account"
        Me.RGLink.Size = New System.Drawing.Size(29, 20)
        Me.RGLink.TabIndex = 53
        Me.RGLink.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(819, 316)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel4.TabIndex = 27
        Me.KryptonLabel4.Text = "..."
        '
        'RLLink
        '
        Me.RLLink.AutoSize = True
        Me.RLLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RLLink.BackColor = System.Drawing.Color.Transparent
        Me.RLLink.DescriptionLabel = Me.KryptonLabel5
        Me.RLLink.LinkLabel = Nothing
        Me.RLLink.LinkSourceCode = "CA"
        Me.RLLink.LinkTextBox = Me.LossAcctRealTextBox
        Me.RLLink.Location = New System.Drawing.Point(783, 345)
        Me.RLLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RLLink.Name = "RLLink"
        Me.RLLink.Prompt = "Loss  Realised Account"
        Me.RLLink.Size = New System.Drawing.Size(29, 20)
        Me.RLLink.TabIndex = 53
        Me.RLLink.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(819, 348)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel5.TabIndex = 27
        Me.KryptonLabel5.Text = "..."
        '
        'RNLink
        '
        Me.RNLink.AutoSize = True
        Me.RNLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RNLink.BackColor = System.Drawing.Color.Transparent
        Me.RNLink.DescriptionLabel = Me.KryptonLabel6
        Me.RNLink.LinkLabel = Nothing
        Me.RNLink.LinkSourceCode = "CA"
        Me.RNLink.LinkTextBox = Me.NetAcctRealTextBox
        Me.RNLink.Location = New System.Drawing.Point(783, 375)
        Me.RNLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RNLink.Name = "RNLink"
        Me.RNLink.Prompt = "Net Realised Account"
        Me.RNLink.Size = New System.Drawing.Size(29, 20)
        Me.RNLink.TabIndex = 53
        Me.RNLink.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(819, 377)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 27
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.DebitAcTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(783, 231)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Debit  Account"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 53
        Me.QueryLink1.TabStop = False
        '
        'UseDailyCheckBox
        '
        Me.UseDailyCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.UseDailyCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.CNBindingSource, "UseDaily", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UseDailyCheckBox.Location = New System.Drawing.Point(681, 172)
        Me.UseDailyCheckBox.Name = "UseDailyCheckBox"
        Me.UseDailyCheckBox.Size = New System.Drawing.Size(30, 24)
        Me.UseDailyCheckBox.TabIndex = 6
        '
        'CNUI
        '
        Me.Size = New System.Drawing.Size(910, 535)
        CType(Me.CNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CNBindingSource As Gizmox.WebGUI.Forms.BindingSource

    Friend WithEvents ConvNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DecPlacesTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DayLimitTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CurrNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CurrUnitNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NetAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GainAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NetAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LossAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LossAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GainAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DebitAcTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DayLimit As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UseDaily As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DecPlaces As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CurrUnitName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CurrName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvOptions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NRAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DebitAc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Net1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Loss1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Gain1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NGLink As QueryLink
    Friend WithEvents NNLink As QueryLink
    Friend WithEvents NLLink As QueryLink
    Friend WithEvents Net2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Loss2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Gain2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RNLink As QueryLink
    Friend WithEvents RLLink As QueryLink
    Friend WithEvents RGLink As QueryLink
    Friend WithEvents QueryLink1 As QueryLink
    Friend WithEvents QueryLink2 As QueryLink
    Friend WithEvents UseDailyCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label

#End Region

End Class

End Namespace
