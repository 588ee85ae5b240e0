Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CVUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Gizmox Form Designer
    'It can be modified using the Gizmox Form Designer.  
    'Do not modify it using Visual Basic.
    'Any attempt to modify it along the line of code in Visual Basic will most likely 
    'cause compilation exceptions or errors.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.AcToLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel03 = New Gizmox.WebGUI.Forms.Label()
        Me.ToAcctTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CVBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AcFromLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel02 = New Gizmox.WebGUI.Forms.Label()
        Me.FromAcctTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CVLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel01 = New Gizmox.WebGUI.Forms.Label()
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OperatorTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Net2 = New Gizmox.WebGUI.Forms.Label()
        Me.Loss2 = New Gizmox.WebGUI.Forms.Label()
        Me.Gain2 = New Gizmox.WebGUI.Forms.Label()
        Me.Net1 = New Gizmox.WebGUI.Forms.Label()
        Me.Loss1 = New Gizmox.WebGUI.Forms.Label()
        Me.Gain1 = New Gizmox.WebGUI.Forms.Label()
        Me.RAccounts = New Gizmox.WebGUI.Forms.Label()
        Me.NRAccounts = New Gizmox.WebGUI.Forms.Label()
        Me.NetAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GainAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NetAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LossAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LossAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GainAcctNonRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RateHeader = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRate = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label()
        Me.Period = New Gizmox.WebGUI.Forms.Label()
        Me.FromAcct = New Gizmox.WebGUI.Forms.Label()
        Me.ToAcct = New Gizmox.WebGUI.Forms.Label()
        Me.NGLink = New velvatix.UI.QueryLink()
        Me.NLLink = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.NetLink = New velvatix.UI.QueryLink()
        Me.labDescription = New Gizmox.WebGUI.Forms.Label()
        Me.OperatorTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReportingRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReportingRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.CVBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.NetLink)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.NLLink)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.NGLink)
        Me.WP.Controls.Add(Me.ToAcct)
        Me.WP.Controls.Add(Me.FromAcct)
        Me.WP.Controls.Add(Me.Period)
        Me.WP.Controls.Add(Me.labDescription)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.ReportingRateLabel)
        Me.WP.Controls.Add(Me.ConvRate)
        Me.WP.Controls.Add(Me.RateHeader)
        Me.WP.Controls.Add(Me.Net2)
        Me.WP.Controls.Add(Me.Loss2)
        Me.WP.Controls.Add(Me.Gain2)
        Me.WP.Controls.Add(Me.Net1)
        Me.WP.Controls.Add(Me.Loss1)
        Me.WP.Controls.Add(Me.Gain1)
        Me.WP.Controls.Add(Me.RAccounts)
        Me.WP.Controls.Add(Me.NRAccounts)
        Me.WP.Controls.Add(Me.NetAcctRealTextBox)
        Me.WP.Controls.Add(Me.GainAcctRealTextBox)
        Me.WP.Controls.Add(Me.NetAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.LossAcctRealTextBox)
        Me.WP.Controls.Add(Me.LossAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.GainAcctNonRealTextBox)
        Me.WP.Controls.Add(Me.ReportingRateTextBox)
        Me.WP.Controls.Add(Me.RateTextBox)
        Me.WP.Controls.Add(Me.OperatorTextBox)
        Me.WP.Controls.Add(Me.NameTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(820, 494)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(822, 572)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Controls.Add(Me.AcToLink)
        Me.key.Controls.Add(Me.AcFromLink)
        Me.key.Controls.Add(Me.CVLink)
        Me.key.Controls.Add(Me.CodeTextBox)
        Me.key.Controls.Add(Me.PeriodTextBox)
        Me.key.Controls.Add(Me.FromAcctTextBox)
        Me.key.Controls.Add(Me.ToAcctTextBox)
        Me.key.Controls.Add(Me.KryptonLabel03)
        Me.key.Controls.Add(Me.KryptonLabel01)
        Me.key.Controls.Add(Me.KryptonLabel02)
        Me.key.Location = New System.Drawing.Point(182, 16)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(584, 141)
        Me.key.TabIndex = 0
        '
        'AcToLink
        '
        Me.AcToLink.AutoSize = True
        Me.AcToLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.AcToLink.BackColor = System.Drawing.Color.Transparent
        Me.AcToLink.DescriptionLabel = Me.KryptonLabel03
        Me.AcToLink.LinkLabel = Nothing
        Me.AcToLink.LinkSourceCode = "CA"
        Me.AcToLink.LinkTextBox = Me.ToAcctTextBox
        Me.AcToLink.Location = New System.Drawing.Point(139, 112)
        Me.AcToLink.Name = "AcToLink"
        Me.AcToLink.Prompt = ""
        Me.AcToLink.Size = New System.Drawing.Size(22, 22)
        Me.AcToLink.TabIndex = 77
        Me.AcToLink.TabStop = False
        '
        'KryptonLabel03
        '
        Me.KryptonLabel03.Location = New System.Drawing.Point(167, 115)
        Me.KryptonLabel03.Name = "KryptonLabel03"
        Me.KryptonLabel03.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel03.TabIndex = 78
        Me.KryptonLabel03.Text = "..."
        '
        'ToAcctTextBox
        '
        Me.ToAcctTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "ToAcct", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAcctTextBox.Location = New System.Drawing.Point(36, 112)
        Me.ToAcctTextBox.MaxLength = 10
        Me.ToAcctTextBox.Name = "ToAcctTextBox"
        Me.ToAcctTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToAcctTextBox.TabIndex = 3
        '
        'CVBindingSource
        '
        Me.CVBindingSource.AllowNew = True
        Me.CVBindingSource.DataSource = GetType(velvatix.BO.LA.CV)
        '
        'AcFromLink
        '
        Me.AcFromLink.AutoSize = True
        Me.AcFromLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.AcFromLink.BackColor = System.Drawing.Color.Transparent
        Me.AcFromLink.DescriptionLabel = Me.KryptonLabel02
        Me.AcFromLink.LinkLabel = Nothing
        Me.AcFromLink.LinkSourceCode = "CA"
        Me.AcFromLink.LinkTextBox = Me.FromAcctTextBox
        Me.AcFromLink.Location = New System.Drawing.Point(139, 86)
        Me.AcFromLink.Name = "AcFromLink"
        Me.AcFromLink.Prompt = ""
        Me.AcFromLink.Size = New System.Drawing.Size(22, 22)
        Me.AcFromLink.TabIndex = 76
        Me.AcFromLink.TabStop = False
        '
        'KryptonLabel02
        '
        Me.KryptonLabel02.Location = New System.Drawing.Point(167, 89)
        Me.KryptonLabel02.Name = "KryptonLabel02"
        Me.KryptonLabel02.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel02.TabIndex = 78
        Me.KryptonLabel02.Text = "..."
        '
        'FromAcctTextBox
        '
        Me.FromAcctTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "FromAcct", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromAcctTextBox.Location = New System.Drawing.Point(36, 86)
        Me.FromAcctTextBox.MaxLength = 10
        Me.FromAcctTextBox.Name = "FromAcctTextBox"
        Me.FromAcctTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromAcctTextBox.TabIndex = 2
        '
        'CVLink
        '
        Me.CVLink.AutoSize = True
        Me.CVLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CVLink.BackColor = System.Drawing.Color.Transparent
        Me.CVLink.DescriptionLabel = Me.KryptonLabel01
        Me.CVLink.LinkLabel = Nothing
        Me.CVLink.LinkSourceCode = "CN"
        Me.CVLink.LinkTextBox = Me.CodeTextBox
        Me.CVLink.Location = New System.Drawing.Point(139, 20)
        Me.CVLink.Name = "CVLink"
        Me.CVLink.Prompt = ""
        Me.CVLink.Size = New System.Drawing.Size(22, 22)
        Me.CVLink.TabIndex = 75
        Me.CVLink.TabStop = False
        '
        'KryptonLabel01
        '
        Me.KryptonLabel01.Location = New System.Drawing.Point(167, 20)
        Me.KryptonLabel01.Name = "KryptonLabel01"
        Me.KryptonLabel01.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel01.TabIndex = 78
        Me.KryptonLabel01.Text = "..."
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(36, 17)
        Me.CodeTextBox.MaxLength = 3
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CodeTextBox.TabIndex = 0
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(36, 60)
        Me.PeriodTextBox.MaxLength = 10
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PeriodTextBox.TabIndex = 1
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Location = New System.Drawing.Point(218, 180)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(357, 22)
        Me.NameTextBox.TabIndex = 1
        '
        'OperatorTextBox
        '
        Me.OperatorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Operator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OperatorTextBox.Location = New System.Drawing.Point(222, 255)
        Me.OperatorTextBox.Name = "OperatorTextBox"
        Me.OperatorTextBox.Size = New System.Drawing.Size(32, 22)
        Me.OperatorTextBox.TabIndex = 2
        '
        'RateTextBox
        '
        Me.RateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Rate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RateTextBox.Location = New System.Drawing.Point(280, 255)
        Me.RateTextBox.Name = "RateTextBox"
        Me.RateTextBox.Size = New System.Drawing.Size(295, 22)
        Me.RateTextBox.TabIndex = 3
        Me.RateTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Net2
        '
        Me.Net2.Location = New System.Drawing.Point(473, 465)
        Me.Net2.Name = "Net2"
        Me.Net2.Size = New System.Drawing.Size(28, 19)
        Me.Net2.TabIndex = 67
        Me.Net2.Text = "Net"
        '
        'Loss2
        '
        Me.Loss2.Location = New System.Drawing.Point(473, 440)
        Me.Loss2.Name = "Loss2"
        Me.Loss2.Size = New System.Drawing.Size(32, 19)
        Me.Loss2.TabIndex = 66
        Me.Loss2.Text = "Loss"
        '
        'Gain2
        '
        Me.Gain2.Location = New System.Drawing.Point(473, 415)
        Me.Gain2.Name = "Gain2"
        Me.Gain2.Size = New System.Drawing.Size(33, 19)
        Me.Gain2.TabIndex = 65
        Me.Gain2.Text = "Gain"
        '
        'Net1
        '
        Me.Net1.Location = New System.Drawing.Point(42, 465)
        Me.Net1.Name = "Net1"
        Me.Net1.Size = New System.Drawing.Size(28, 19)
        Me.Net1.TabIndex = 64
        Me.Net1.Text = "Net"
        '
        'Loss1
        '
        Me.Loss1.Location = New System.Drawing.Point(42, 440)
        Me.Loss1.Name = "Loss1"
        Me.Loss1.Size = New System.Drawing.Size(32, 19)
        Me.Loss1.TabIndex = 63
        Me.Loss1.Text = "Loss"
        '
        'Gain1
        '
        Me.Gain1.Location = New System.Drawing.Point(42, 415)
        Me.Gain1.Name = "Gain1"
        Me.Gain1.Size = New System.Drawing.Size(33, 19)
        Me.Gain1.TabIndex = 62
        Me.Gain1.Text = "Gain"
        '
        'RAccounts
        '
        Me.RAccounts.CustomStyle = "stTitle"
        Me.RAccounts.Location = New System.Drawing.Point(456, 381)
        Me.RAccounts.Name = "RAccounts"
        Me.RAccounts.Size = New System.Drawing.Size(161, 27)
        Me.RAccounts.TabIndex = 59
        Me.RAccounts.Text = "Realised Accounts"
        '
        'NRAccounts
        '
        Me.NRAccounts.CustomStyle = "stTitle"
        Me.NRAccounts.Location = New System.Drawing.Point(31, 381)
        Me.NRAccounts.Name = "NRAccounts"
        Me.NRAccounts.Size = New System.Drawing.Size(201, 27)
        Me.NRAccounts.TabIndex = 58
        Me.NRAccounts.Text = "Non Realised Accounts"
        '
        'NetAcctRealTextBox
        '
        Me.NetAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "NetAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NetAcctRealTextBox.Location = New System.Drawing.Point(620, 464)
        Me.NetAcctRealTextBox.MaxLength = 10
        Me.NetAcctRealTextBox.Name = "NetAcctRealTextBox"
        Me.NetAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NetAcctRealTextBox.TabIndex = 11
        '
        'GainAcctRealTextBox
        '
        Me.GainAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "GainAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GainAcctRealTextBox.Location = New System.Drawing.Point(620, 412)
        Me.GainAcctRealTextBox.MaxLength = 10
        Me.GainAcctRealTextBox.Name = "GainAcctRealTextBox"
        Me.GainAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GainAcctRealTextBox.TabIndex = 9
        '
        'NetAcctNonRealTextBox
        '
        Me.NetAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "NetAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NetAcctNonRealTextBox.Location = New System.Drawing.Point(230, 464)
        Me.NetAcctNonRealTextBox.MaxLength = 10
        Me.NetAcctNonRealTextBox.Name = "NetAcctNonRealTextBox"
        Me.NetAcctNonRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NetAcctNonRealTextBox.TabIndex = 8
        '
        'LossAcctRealTextBox
        '
        Me.LossAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "LossAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LossAcctRealTextBox.Location = New System.Drawing.Point(620, 438)
        Me.LossAcctRealTextBox.MaxLength = 10
        Me.LossAcctRealTextBox.Name = "LossAcctRealTextBox"
        Me.LossAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LossAcctRealTextBox.TabIndex = 10
        '
        'LossAcctNonRealTextBox
        '
        Me.LossAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "LossAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LossAcctNonRealTextBox.Location = New System.Drawing.Point(230, 438)
        Me.LossAcctNonRealTextBox.MaxLength = 10
        Me.LossAcctNonRealTextBox.Name = "LossAcctNonRealTextBox"
        Me.LossAcctNonRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LossAcctNonRealTextBox.TabIndex = 7
        '
        'GainAcctNonRealTextBox
        '
        Me.GainAcctNonRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "GainAcctNonReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GainAcctNonRealTextBox.Location = New System.Drawing.Point(230, 412)
        Me.GainAcctNonRealTextBox.MaxLength = 10
        Me.GainAcctNonRealTextBox.Name = "GainAcctNonRealTextBox"
        Me.GainAcctNonRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GainAcctNonRealTextBox.TabIndex = 6
        '
        'RateHeader
        '
        Me.RateHeader.CustomStyle = "stTitle"
        Me.RateHeader.Location = New System.Drawing.Point(25, 222)
        Me.RateHeader.Name = "RateHeader"
        Me.RateHeader.Size = New System.Drawing.Size(49, 27)
        Me.RateHeader.TabIndex = 75
        Me.RateHeader.Text = "Rate"
        '
        'ConvRate
        '
        Me.ConvRate.Location = New System.Drawing.Point(30, 255)
        Me.ConvRate.Name = "ConvRate"
        Me.ConvRate.Size = New System.Drawing.Size(70, 19)
        Me.ConvRate.TabIndex = 77
        Me.ConvRate.Text = "Rate"
        '
        'ConvCode
        '
        Me.ConvCode.Location = New System.Drawing.Point(27, 37)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(95, 19)
        Me.ConvCode.TabIndex = 78
        Me.ConvCode.Text = "Conversion Code"
        '
        'Period
        '
        Me.Period.Location = New System.Drawing.Point(30, 76)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(42, 19)
        Me.Period.TabIndex = 79
        Me.Period.Text = "Period"
        '
        'FromAcct
        '
        Me.FromAcct.Location = New System.Drawing.Point(30, 102)
        Me.FromAcct.Name = "FromAcct"
        Me.FromAcct.Size = New System.Drawing.Size(80, 19)
        Me.FromAcct.TabIndex = 80
        Me.FromAcct.Text = "Account From"
        '
        'ToAcct
        '
        Me.ToAcct.Location = New System.Drawing.Point(31, 128)
        Me.ToAcct.Name = "ToAcct"
        Me.ToAcct.Size = New System.Drawing.Size(23, 19)
        Me.ToAcct.TabIndex = 81
        Me.ToAcct.Text = "To "
        '
        'NGLink
        '
        Me.NGLink.AutoSize = True
        Me.NGLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NGLink.BackColor = System.Drawing.Color.Transparent
        Me.NGLink.DescriptionLabel = Nothing
        Me.NGLink.LinkLabel = Nothing
        Me.NGLink.LinkSourceCode = "CA"
        Me.NGLink.LinkTextBox = Me.GainAcctNonRealTextBox
        Me.NGLink.Location = New System.Drawing.Point(332, 412)
        Me.NGLink.Name = "NGLink"
        Me.NGLink.Prompt = ""
        Me.NGLink.Size = New System.Drawing.Size(24, 22)
        Me.NGLink.TabIndex = 82
        Me.NGLink.TabStop = False
        '
        'NLLink
        '
        Me.NLLink.AutoSize = True
        Me.NLLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NLLink.BackColor = System.Drawing.Color.Transparent
        Me.NLLink.DescriptionLabel = Nothing
        Me.NLLink.LinkLabel = Nothing
        Me.NLLink.LinkSourceCode = "CA"
        Me.NLLink.LinkTextBox = Me.LossAcctNonRealTextBox
        Me.NLLink.Location = New System.Drawing.Point(332, 437)
        Me.NLLink.Name = "NLLink"
        Me.NLLink.Prompt = ""
        Me.NLLink.Size = New System.Drawing.Size(24, 22)
        Me.NLLink.TabIndex = 82
        Me.NLLink.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.NetAcctNonRealTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(332, 464)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(24, 22)
        Me.QueryLink1.TabIndex = 82
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CA"
        Me.QueryLink2.LinkTextBox = Me.GainAcctRealTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(720, 412)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(24, 22)
        Me.QueryLink2.TabIndex = 82
        Me.QueryLink2.TabStop = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "CA"
        Me.QueryLink3.LinkTextBox = Me.LossAcctRealTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(720, 437)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(24, 22)
        Me.QueryLink3.TabIndex = 82
        Me.QueryLink3.TabStop = False
        '
        'NetLink
        '
        Me.NetLink.AutoSize = True
        Me.NetLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NetLink.BackColor = System.Drawing.Color.Transparent
        Me.NetLink.DescriptionLabel = Nothing
        Me.NetLink.LinkLabel = Nothing
        Me.NetLink.LinkSourceCode = "CA"
        Me.NetLink.LinkTextBox = Me.NetAcctRealTextBox
        Me.NetLink.Location = New System.Drawing.Point(720, 464)
        Me.NetLink.Name = "NetLink"
        Me.NetLink.Prompt = ""
        Me.NetLink.Size = New System.Drawing.Size(24, 22)
        Me.NetLink.TabIndex = 82
        Me.NetLink.TabStop = False
        '
        'labDescription
        '
        Me.labDescription.Location = New System.Drawing.Point(30, 183)
        Me.labDescription.Name = "lbDescription"
        Me.labDescription.Size = New System.Drawing.Size(67, 19)
        Me.labDescription.TabIndex = 78
        Me.labDescription.Text = "Description"
        '
        'OperatorTextBox1
        '
        Me.OperatorTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "Operator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OperatorTextBox1.Location = New System.Drawing.Point(13, 18)
        Me.OperatorTextBox1.Name = "OperatorTextBox1"
        Me.OperatorTextBox1.Size = New System.Drawing.Size(32, 22)
        Me.OperatorTextBox1.TabIndex = 4
        '
        'ReportingRateTextBox
        '
        Me.ReportingRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CVBindingSource, "ReportingRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReportingRateTextBox.Location = New System.Drawing.Point(280, 314)
        Me.ReportingRateTextBox.Name = "ReportingRateTextBox"
        Me.ReportingRateTextBox.Size = New System.Drawing.Size(295, 22)
        Me.ReportingRateTextBox.TabIndex = 5
        Me.ReportingRateTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'ReportingRateLabel
        '
        Me.ReportingRateLabel.Location = New System.Drawing.Point(30, 317)
        Me.ReportingRateLabel.Name = "ReportingRateLabel"
        Me.ReportingRateLabel.Size = New System.Drawing.Size(85, 19)
        Me.ReportingRateLabel.TabIndex = 77
        Me.ReportingRateLabel.Text = "Reporting Rate"
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.OperatorTextBox1)
        Me.readonly1.Location = New System.Drawing.Point(209, 296)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(54, 60)
        Me.readonly1.TabIndex = 83
        '
        'CVUI
        '
        Me.Size = New System.Drawing.Size(822, 572)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.CVBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CVBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAcctTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromAcctTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OperatorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Net2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Loss2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Gain2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Net1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Loss1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Gain1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NRAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NetAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GainAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NetAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LossAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LossAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GainAcctNonRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAcct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromAcct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Period As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RateHeader As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CVLink As velvatix.UI.QueryLink
    Friend WithEvents NGLink As velvatix.UI.QueryLink
    Friend WithEvents AcToLink As velvatix.UI.QueryLink
    Friend WithEvents AcFromLink As velvatix.UI.QueryLink
    Friend WithEvents NetLink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents NLLink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents labDescription As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel03 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel02 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel01 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OperatorTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ReportingRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportingRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
End Class
End Namespace
