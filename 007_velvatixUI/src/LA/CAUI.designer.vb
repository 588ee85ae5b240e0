Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CAUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DefBankCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DiscountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DiscDaysLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Discount2Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.TaxCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SDDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CALink = New velvatix.UI.QueryLink()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AccntNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BalnceOpnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalA9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DataAccessGroupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommentsTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCode = New Gizmox.WebGUI.Forms.Label()
        Me.LookUp = New Gizmox.WebGUI.Forms.Label()
        Me.STATUS = New Gizmox.WebGUI.Forms.Label()
        Me.BalnceOpn = New Gizmox.WebGUI.Forms.Label()
        Me.AccntType = New Gizmox.WebGUI.Forms.Label()
        Me.COMMENTS = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCntrl = New Gizmox.WebGUI.Forms.Label()
        Me.DAG = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label()
        Me.EnterAnal = New Gizmox.WebGUI.Forms.Label()
        Me.A0Link = New Gizmox.WebGUI.Forms.Label()
        Me.A1Link = New Gizmox.WebGUI.Forms.Label()
        Me.A2Link = New Gizmox.WebGUI.Forms.Label()
        Me.A4Link = New Gizmox.WebGUI.Forms.Label()
        Me.A3Link = New Gizmox.WebGUI.Forms.Label()
        Me.A9Link = New Gizmox.WebGUI.Forms.Label()
        Me.A8Link = New Gizmox.WebGUI.Forms.Label()
        Me.A7Link = New Gizmox.WebGUI.Forms.Label()
        Me.A6Link = New Gizmox.WebGUI.Forms.Label()
        Me.A5Link = New Gizmox.WebGUI.Forms.Label()
        Me.lbLastTrans = New Gizmox.WebGUI.Forms.Label()
        Me.TransPres = New Gizmox.WebGUI.Forms.Label()
        Me.AccntOptions = New Gizmox.WebGUI.Forms.Label()
        Me.AnalOptions = New Gizmox.WebGUI.Forms.Label()
        Me.A0LookUp = New velvatix.UI.QueryLink()
        Me.labA0 = New Gizmox.WebGUI.Forms.Label()
        Me.A1LookUp = New velvatix.UI.QueryLink()
        Me.labA1 = New Gizmox.WebGUI.Forms.Label()
        Me.A2LookUp = New velvatix.UI.QueryLink()
        Me.labA2 = New Gizmox.WebGUI.Forms.Label()
        Me.A3LookUp = New velvatix.UI.QueryLink()
        Me.labA3 = New Gizmox.WebGUI.Forms.Label()
        Me.A4LookUp = New velvatix.UI.QueryLink()
        Me.labA4 = New Gizmox.WebGUI.Forms.Label()
        Me.A5LookUp = New velvatix.UI.QueryLink()
        Me.labA5 = New Gizmox.WebGUI.Forms.Label()
        Me.A6LookUp = New velvatix.UI.QueryLink()
        Me.labA6 = New Gizmox.WebGUI.Forms.Label()
        Me.A7LookUp = New velvatix.UI.QueryLink()
        Me.labA7 = New Gizmox.WebGUI.Forms.Label()
        Me.A8LookUp = New velvatix.UI.QueryLink()
        Me.labA8 = New Gizmox.WebGUI.Forms.Label()
        Me.A9LookUp = New velvatix.UI.QueryLink()
        Me.labA9 = New Gizmox.WebGUI.Forms.Label()
        Me.ConvLookUp = New velvatix.UI.QueryLink()
        Me.DALookUp = New velvatix.UI.QueryLink()
        Me.txtADDCODE = New Gizmox.WebGUI.Forms.Label()
        Me.AddCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymntTrmTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymntDayTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymntTrm = New Gizmox.WebGUI.Forms.Label()
        Me.PaymntDay = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.AddCode = New Gizmox.WebGUI.Forms.Label()
        Me.AddressPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.TaxCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DiscDays2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Discount2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DiscDaysKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DiscountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymentTermLink = New velvatix.UI.QueryLink()
        Me.DefBankCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.chkConvCntrl = New Gizmox.WebGUI.Forms.CheckBox()
        Me.EsrTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.ATLink = New velvatix.UI.QueryLink()
        Me.RequiredT0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RequiredT9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lab_1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.CABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddressPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.RequiredT9KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT8KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT7KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT6KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT5KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT4KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT3KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT2KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT1KryptonTextBox)
        Me.WP.Controls.Add(Me.RequiredT0KryptonTextBox)
        Me.WP.Controls.Add(Me.AnalA0TextBox)
        Me.WP.Controls.Add(Me.AnalA1TextBox)
        Me.WP.Controls.Add(Me.AnalA2TextBox)
        Me.WP.Controls.Add(Me.AnalA3TextBox)
        Me.WP.Controls.Add(Me.AnalA9TextBox)
        Me.WP.Controls.Add(Me.AnalA4TextBox)
        Me.WP.Controls.Add(Me.AnalA5TextBox)
        Me.WP.Controls.Add(Me.AnalA7TextBox)
        Me.WP.Controls.Add(Me.AnalA6TextBox)
        Me.WP.Controls.Add(Me.AnalA8TextBox)
        Me.WP.Controls.Add(Me.ATLink)
        Me.WP.Controls.Add(Me.SuspendTextBox)
        Me.WP.Controls.Add(Me.BalnceOpnTextBox)
        Me.WP.Controls.Add(Me.AccntTypeTextBox)
        Me.WP.Controls.Add(Me.EsrTemplateKryptonTextBox)
        Me.WP.Controls.Add(Me.chkConvCntrl)
        Me.WP.Controls.Add(Me.DefBankCodeTextBox)
        Me.WP.Controls.Add(Me.ConvCodeTextBox)
        Me.WP.Controls.Add(Me.DataAccessGroupTextBox)
        Me.WP.Controls.Add(Me.labA9)
        Me.WP.Controls.Add(Me.labA5)
        Me.WP.Controls.Add(Me.labA7)
        Me.WP.Controls.Add(Me.labA3)
        Me.WP.Controls.Add(Me.labA1)
        Me.WP.Controls.Add(Me.labA8)
        Me.WP.Controls.Add(Me.labA4)
        Me.WP.Controls.Add(Me.labA6)
        Me.WP.Controls.Add(Me.labA2)
        Me.WP.Controls.Add(Me.labA0)
        Me.WP.Controls.Add(Me.SDDLabel)
        Me.WP.Controls.Add(Me.DefBankCodeLabel)
        Me.WP.Controls.Add(Me.A5LookUp)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.DALookUp)
        Me.WP.Controls.Add(Me.ConvLookUp)
        Me.WP.Controls.Add(Me.A9LookUp)
        Me.WP.Controls.Add(Me.A4LookUp)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.A8LookUp)
        Me.WP.Controls.Add(Me.A3LookUp)
        Me.WP.Controls.Add(Me.A7LookUp)
        Me.WP.Controls.Add(Me.A2LookUp)
        Me.WP.Controls.Add(Me.A6LookUp)
        Me.WP.Controls.Add(Me.A1LookUp)
        Me.WP.Controls.Add(Me.A0LookUp)
        Me.WP.Controls.Add(Me.TransPres)
        Me.WP.Controls.Add(Me.lbLastTrans)
        Me.WP.Controls.Add(Me.A9Link)
        Me.WP.Controls.Add(Me.A8Link)
        Me.WP.Controls.Add(Me.A7Link)
        Me.WP.Controls.Add(Me.A6Link)
        Me.WP.Controls.Add(Me.A5Link)
        Me.WP.Controls.Add(Me.A4Link)
        Me.WP.Controls.Add(Me.A3Link)
        Me.WP.Controls.Add(Me.A2Link)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.EnterAnal)
        Me.WP.Controls.Add(Me.A1Link)
        Me.WP.Controls.Add(Me.A0Link)
        Me.WP.Controls.Add(Me.COMMENTS)
        Me.WP.Controls.Add(Me.DAG)
        Me.WP.Controls.Add(Me.ConvCntrl)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.lab_1)
        Me.WP.Controls.Add(Me.LookUp)
        Me.WP.Controls.Add(Me.STATUS)
        Me.WP.Controls.Add(Me.BalnceOpn)
        Me.WP.Controls.Add(Me.AccntType)
        Me.WP.Controls.Add(Me.AccntCode)
        Me.WP.Controls.Add(Me.CommentsTextBox)
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.AccntNameTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.AccntOptions)
        Me.WP.Controls.Add(Me.AnalOptions)
        Me.WP.Controls.Add(Me.AddressPanel)
        Me.WP.Size = New System.Drawing.Size(897, 623)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(899, 700)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DefBankCodeLabel
        '
        Me.DefBankCodeLabel.Location = New System.Drawing.Point(476, 167)
        Me.DefBankCodeLabel.Name = "DefBankCodeLabel"
        Me.DefBankCodeLabel.Size = New System.Drawing.Size(197, 19)
        Me.DefBankCodeLabel.TabIndex = 78
        Me.DefBankCodeLabel.Text = "Def Bank Code:"
        '
        'DiscountLabel
        '
        Me.DiscountLabel.Location = New System.Drawing.Point(18, 211)
        Me.DiscountLabel.Name = "DiscountLabel"
        Me.DiscountLabel.Size = New System.Drawing.Size(176, 19)
        Me.DiscountLabel.TabIndex = 77
        Me.DiscountLabel.Text = "Discount:"
        '
        'DiscDaysLabel
        '
        Me.DiscDaysLabel.Location = New System.Drawing.Point(308, 183)
        Me.DiscDaysLabel.Name = "DiscDaysLabel"
        Me.DiscDaysLabel.Size = New System.Drawing.Size(90, 19)
        Me.DiscDaysLabel.TabIndex = 78
        Me.DiscDaysLabel.Text = "Disc Days:"
        '
        'Discount2Label
        '
        Me.Discount2Label.Location = New System.Drawing.Point(17, 240)
        Me.Discount2Label.Name = "Discount2Label"
        Me.Discount2Label.Size = New System.Drawing.Size(176, 19)
        Me.Discount2Label.TabIndex = 79
        Me.Discount2Label.Text = "Discount2:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(202, 183)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(19, 19)
        Me.KryptonLabel1.TabIndex = 5
        Me.KryptonLabel1.Text = "%"
        '
        'TaxCodeLabel
        '
        Me.TaxCodeLabel.Location = New System.Drawing.Point(18, 78)
        Me.TaxCodeLabel.Name = "TaxCodeLabel"
        Me.TaxCodeLabel.Size = New System.Drawing.Size(176, 19)
        Me.TaxCodeLabel.TabIndex = 79
        Me.TaxCodeLabel.Text = "Tax Code:"
        '
        'SDDLabel
        '
        Me.SDDLabel.Location = New System.Drawing.Point(476, 228)
        Me.SDDLabel.Name = "SDDLabel"
        Me.SDDLabel.Size = New System.Drawing.Size(197, 19)
        Me.SDDLabel.TabIndex = 78
        Me.SDDLabel.Text = "Esr Template:"
        '
        'key
        '
        Me.key.Controls.Add(Me.CALink)
        Me.key.Controls.Add(Me.AccntCodeTextBox)
        Me.key.Location = New System.Drawing.Point(149, 9)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(157, 29)
        Me.key.TabIndex = 0
        '
        'CALink
        '
        Me.CALink.AutoSize = True
        Me.CALink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CALink.BackColor = System.Drawing.Color.Transparent
        Me.CALink.DescriptionLabel = Nothing
        Me.CALink.LinkLabel = Nothing
        Me.CALink.LinkSourceCode = "CA"
        Me.CALink.LinkTextBox = Me.AccntCodeTextBox
        Me.CALink.Location = New System.Drawing.Point(125, 2)
        Me.CALink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CALink.Name = "CALink"
        Me.CALink.Prompt = "Select Account Code"
        Me.CALink.Size = New System.Drawing.Size(29, 26)
        Me.CALink.TabIndex = 2
        Me.CALink.TabStop = False
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AccntCode", True))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(22, 3)
        Me.AccntCodeTextBox.MaxLength = 10
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AccntCodeTextBox.TabIndex = 0
        '
        'CABindingSource
        '
        Me.CABindingSource.AllowNew = True
        Me.CABindingSource.DataSource = GetType(velvatix.BO.LA.CA)
        '
        'AccntNameTextBox
        '
        Me.AccntNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AccntName", True))
        Me.AccntNameTextBox.Location = New System.Drawing.Point(310, 12)
        Me.AccntNameTextBox.MaxLength = 30
        Me.AccntNameTextBox.Name = "AccntNameTextBox"
        Me.AccntNameTextBox.Size = New System.Drawing.Size(551, 22)
        Me.AccntNameTextBox.TabIndex = 1
        '
        'AccntTypeTextBox
        '
        Me.AccntTypeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AccntTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AccntType", True))
        Me.AccntTypeTextBox.Location = New System.Drawing.Point(311, 114)
        Me.AccntTypeTextBox.MaxLength = 1
        Me.AccntTypeTextBox.Name = "AccntTypeTextBox"
        Me.AccntTypeTextBox.Size = New System.Drawing.Size(25, 22)
        Me.AccntTypeTextBox.TabIndex = 4
        '
        'BalnceOpnTextBox
        '
        Me.BalnceOpnTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.BalnceOpnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "BalnceOpn", True))
        Me.BalnceOpnTextBox.Location = New System.Drawing.Point(311, 143)
        Me.BalnceOpnTextBox.MaxLength = 1
        Me.BalnceOpnTextBox.Name = "BalnceOpnTextBox"
        Me.BalnceOpnTextBox.Size = New System.Drawing.Size(25, 22)
        Me.BalnceOpnTextBox.TabIndex = 5
        '
        'AnalA0TextBox
        '
        Me.AnalA0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA0", True))
        Me.AnalA0TextBox.Location = New System.Drawing.Point(186, 315)
        Me.AnalA0TextBox.MaxLength = 15
        Me.AnalA0TextBox.Name = "AnalA0TextBox"
        Me.AnalA0TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA0TextBox.TabIndex = 22
        '
        'AnalA1TextBox
        '
        Me.AnalA1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA1", True))
        Me.AnalA1TextBox.Location = New System.Drawing.Point(186, 344)
        Me.AnalA1TextBox.MaxLength = 15
        Me.AnalA1TextBox.Name = "AnalA1TextBox"
        Me.AnalA1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA1TextBox.TabIndex = 23
        '
        'AnalA2TextBox
        '
        Me.AnalA2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA2", True))
        Me.AnalA2TextBox.Location = New System.Drawing.Point(186, 373)
        Me.AnalA2TextBox.MaxLength = 15
        Me.AnalA2TextBox.Name = "AnalA2TextBox"
        Me.AnalA2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA2TextBox.TabIndex = 24
        '
        'AnalA3TextBox
        '
        Me.AnalA3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA3", True))
        Me.AnalA3TextBox.Location = New System.Drawing.Point(186, 402)
        Me.AnalA3TextBox.MaxLength = 15
        Me.AnalA3TextBox.Name = "AnalA3TextBox"
        Me.AnalA3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA3TextBox.TabIndex = 25
        '
        'AnalA4TextBox
        '
        Me.AnalA4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA4", True))
        Me.AnalA4TextBox.Location = New System.Drawing.Point(186, 431)
        Me.AnalA4TextBox.MaxLength = 15
        Me.AnalA4TextBox.Name = "AnalA4TextBox"
        Me.AnalA4TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA4TextBox.TabIndex = 26
        '
        'AnalA5TextBox
        '
        Me.AnalA5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA5", True))
        Me.AnalA5TextBox.Location = New System.Drawing.Point(186, 460)
        Me.AnalA5TextBox.MaxLength = 15
        Me.AnalA5TextBox.Name = "AnalA5TextBox"
        Me.AnalA5TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA5TextBox.TabIndex = 27
        '
        'AnalA6TextBox
        '
        Me.AnalA6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA6", True))
        Me.AnalA6TextBox.Location = New System.Drawing.Point(186, 489)
        Me.AnalA6TextBox.MaxLength = 15
        Me.AnalA6TextBox.Name = "AnalA6TextBox"
        Me.AnalA6TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA6TextBox.TabIndex = 28
        '
        'AnalA7TextBox
        '
        Me.AnalA7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA7", True))
        Me.AnalA7TextBox.Location = New System.Drawing.Point(186, 518)
        Me.AnalA7TextBox.MaxLength = 15
        Me.AnalA7TextBox.Name = "AnalA7TextBox"
        Me.AnalA7TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA7TextBox.TabIndex = 29
        '
        'AnalA8TextBox
        '
        Me.AnalA8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA8", True))
        Me.AnalA8TextBox.Location = New System.Drawing.Point(186, 547)
        Me.AnalA8TextBox.MaxLength = 15
        Me.AnalA8TextBox.Name = "AnalA8TextBox"
        Me.AnalA8TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA8TextBox.TabIndex = 30
        '
        'AnalA9TextBox
        '
        Me.AnalA9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AnalA9", True))
        Me.AnalA9TextBox.Location = New System.Drawing.Point(186, 576)
        Me.AnalA9TextBox.MaxLength = 15
        Me.AnalA9TextBox.Name = "AnalA9TextBox"
        Me.AnalA9TextBox.Size = New System.Drawing.Size(100, 22)
        Me.AnalA9TextBox.TabIndex = 31
        '
        'DataAccessGroupTextBox
        '
        Me.DataAccessGroupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "DataAccessGroup", True))
        Me.DataAccessGroupTextBox.Location = New System.Drawing.Point(689, 193)
        Me.DataAccessGroupTextBox.MaxLength = 5
        Me.DataAccessGroupTextBox.Name = "DataAccessGroupTextBox"
        Me.DataAccessGroupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DataAccessGroupTextBox.TabIndex = 10
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "ConvCode", True))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(689, 135)
        Me.ConvCodeTextBox.MaxLength = 3
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeTextBox.TabIndex = 8
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "Lookup", True))
        Me.LookupTextBox.Location = New System.Drawing.Point(171, 43)
        Me.LookupTextBox.MaxLength = 10
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupTextBox.TabIndex = 2
        '
        'CommentsTextBox
        '
        Me.CommentsTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "Comments", True))
        Me.CommentsTextBox.Location = New System.Drawing.Point(399, 43)
        Me.CommentsTextBox.MaxLength = 20
        Me.CommentsTextBox.Name = "CommentsTextBox"
        Me.CommentsTextBox.Size = New System.Drawing.Size(462, 22)
        Me.CommentsTextBox.TabIndex = 3
        '
        'SuspendTextBox
        '
        Me.SuspendTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SuspendTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "Suspend", True))
        Me.SuspendTextBox.Location = New System.Drawing.Point(311, 172)
        Me.SuspendTextBox.MaxLength = 1
        Me.SuspendTextBox.Name = "SuspendTextBox"
        Me.SuspendTextBox.Size = New System.Drawing.Size(25, 22)
        Me.SuspendTextBox.TabIndex = 6
        '
        'AccntCode
        '
        Me.AccntCode.Location = New System.Drawing.Point(12, 15)
        Me.AccntCode.Name = "AccntCode"
        Me.AccntCode.Size = New System.Drawing.Size(130, 19)
        Me.AccntCode.TabIndex = 45
        Me.AccntCode.Text = "Account Code"
        '
        'LookUp
        '
        Me.LookUp.Location = New System.Drawing.Point(12, 43)
        Me.LookUp.Name = "LookUp"
        Me.LookUp.Size = New System.Drawing.Size(130, 19)
        Me.LookUp.TabIndex = 47
        Me.LookUp.Text = "Look up"
        '
        'STATUS
        '
        Me.STATUS.Location = New System.Drawing.Point(12, 172)
        Me.STATUS.Name = "STATUS"
        Me.STATUS.Size = New System.Drawing.Size(130, 19)
        Me.STATUS.TabIndex = 50
        Me.STATUS.Text = "Status"
        '
        'BalnceOpn
        '
        Me.BalnceOpn.Location = New System.Drawing.Point(12, 143)
        Me.BalnceOpn.Name = "BalnceOpn"
        Me.BalnceOpn.Size = New System.Drawing.Size(130, 19)
        Me.BalnceOpn.TabIndex = 49
        Me.BalnceOpn.Text = "Balance Option"
        '
        'AccntType
        '
        Me.AccntType.Location = New System.Drawing.Point(12, 114)
        Me.AccntType.Name = "AccntType"
        Me.AccntType.Size = New System.Drawing.Size(130, 19)
        Me.AccntType.TabIndex = 48
        Me.AccntType.Text = "Account Type"
        '
        'COMMENTS
        '
        Me.COMMENTS.Location = New System.Drawing.Point(287, 46)
        Me.COMMENTS.Name = "COMMENTS"
        Me.COMMENTS.Size = New System.Drawing.Size(64, 19)
        Me.COMMENTS.TabIndex = 51
        Me.COMMENTS.Text = "Comments"
        '
        'ConvCntrl
        '
        Me.ConvCntrl.Location = New System.Drawing.Point(476, 112)
        Me.ConvCntrl.Name = "ConvCntrl"
        Me.ConvCntrl.Size = New System.Drawing.Size(197, 19)
        Me.ConvCntrl.TabIndex = 52
        Me.ConvCntrl.Text = "Conversion Control"
        '
        'DAG
        '
        Me.DAG.Location = New System.Drawing.Point(476, 196)
        Me.DAG.Name = "DAG"
        Me.DAG.Size = New System.Drawing.Size(197, 19)
        Me.DAG.TabIndex = 54
        Me.DAG.Text = "Data Access Group"
        '
        'ConvCode
        '
        Me.ConvCode.Location = New System.Drawing.Point(476, 138)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(197, 19)
        Me.ConvCode.TabIndex = 53
        Me.ConvCode.Text = "Conv. Code"
        '
        'EnterAnal
        '
        Me.EnterAnal.Location = New System.Drawing.Point(13, 260)
        Me.EnterAnal.Name = "EnterAnal"
        Me.EnterAnal.Size = New System.Drawing.Size(130, 19)
        Me.EnterAnal.TabIndex = 57
        Me.EnterAnal.Text = "T-Analysis required"
        '
        'A0Link
        '
        Me.A0Link.Location = New System.Drawing.Point(19, 315)
        Me.A0Link.Name = "A0Link"
        Me.A0Link.Size = New System.Drawing.Size(155, 22)
        Me.A0Link.TabIndex = 0
        Me.A0Link.Text = "A0"
        '
        'A1Link
        '
        Me.A1Link.Location = New System.Drawing.Point(19, 344)
        Me.A1Link.Name = "A1Link"
        Me.A1Link.Size = New System.Drawing.Size(155, 22)
        Me.A1Link.TabIndex = 0
        Me.A1Link.Text = "A1"
        '
        'A2Link
        '
        Me.A2Link.Location = New System.Drawing.Point(19, 373)
        Me.A2Link.Name = "A2Link"
        Me.A2Link.Size = New System.Drawing.Size(155, 22)
        Me.A2Link.TabIndex = 0
        Me.A2Link.Text = "A2"
        '
        'A4Link
        '
        Me.A4Link.Location = New System.Drawing.Point(19, 431)
        Me.A4Link.Name = "A4Link"
        Me.A4Link.Size = New System.Drawing.Size(155, 22)
        Me.A4Link.TabIndex = 0
        Me.A4Link.Text = "A4"
        '
        'A3Link
        '
        Me.A3Link.Location = New System.Drawing.Point(19, 402)
        Me.A3Link.Name = "A3Link"
        Me.A3Link.Size = New System.Drawing.Size(155, 22)
        Me.A3Link.TabIndex = 0
        Me.A3Link.Text = "A3"
        '
        'A9Link
        '
        Me.A9Link.Location = New System.Drawing.Point(19, 579)
        Me.A9Link.Name = "A9Link"
        Me.A9Link.Size = New System.Drawing.Size(155, 22)
        Me.A9Link.TabIndex = 0
        Me.A9Link.Text = "A9"
        '
        'A8Link
        '
        Me.A8Link.Location = New System.Drawing.Point(19, 550)
        Me.A8Link.Name = "A8Link"
        Me.A8Link.Size = New System.Drawing.Size(155, 22)
        Me.A8Link.TabIndex = 0
        Me.A8Link.Text = "A8"
        '
        'A7Link
        '
        Me.A7Link.Location = New System.Drawing.Point(19, 521)
        Me.A7Link.Name = "A7Link"
        Me.A7Link.Size = New System.Drawing.Size(155, 22)
        Me.A7Link.TabIndex = 0
        Me.A7Link.Text = "A7"
        '
        'A6Link
        '
        Me.A6Link.Location = New System.Drawing.Point(19, 492)
        Me.A6Link.Name = "A6Link"
        Me.A6Link.Size = New System.Drawing.Size(155, 22)
        Me.A6Link.TabIndex = 0
        Me.A6Link.Text = "A6"
        '
        'A5Link
        '
        Me.A5Link.Location = New System.Drawing.Point(19, 460)
        Me.A5Link.Name = "A5Link"
        Me.A5Link.Size = New System.Drawing.Size(155, 22)
        Me.A5Link.TabIndex = 64
        Me.A5Link.Text = "A5"
        '
        'lbLastTrans
        '
        Me.lbLastTrans.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "LastTrans", True))
        Me.lbLastTrans.Location = New System.Drawing.Point(698, 77)
        Me.lbLastTrans.Name = "lbLastTrans"
        Me.lbLastTrans.Size = New System.Drawing.Size(193, 19)
        Me.lbLastTrans.TabIndex = 69
        Me.lbLastTrans.Text = "Last Transaction Date"
        '
        'TransPres
        '
        Me.TransPres.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "TransPres", True))
        Me.TransPres.Location = New System.Drawing.Point(469, 78)
        Me.TransPres.Name = "TransPres"
        Me.TransPres.Size = New System.Drawing.Size(197, 19)
        Me.TransPres.TabIndex = 70
        Me.TransPres.Text = "Transaction Present"
        '
        'AccntOptions
        '
        Me.AccntOptions.CustomStyle = "stTitle"
        Me.AccntOptions.Location = New System.Drawing.Point(12, 73)
        Me.AccntOptions.Name = "AccntOptions"
        Me.AccntOptions.Size = New System.Drawing.Size(345, 27)
        Me.AccntOptions.TabIndex = 0
        Me.AccntOptions.Text = "Account Options"
        '
        'AnalOptions
        '
        Me.AnalOptions.CustomStyle = "stTitle"
        Me.AnalOptions.Location = New System.Drawing.Point(12, 215)
        Me.AnalOptions.Name = "AnalOptions"
        Me.AnalOptions.Size = New System.Drawing.Size(429, 27)
        Me.AnalOptions.TabIndex = 71
        Me.AnalOptions.Text = "Analysis Options"
        '
        'A0LookUp
        '
        Me.A0LookUp.AutoSize = True
        Me.A0LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A0LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A0LookUp.DescriptionLabel = Me.labA0
        Me.A0LookUp.LinkLabel = Me.A0Link
        Me.A0LookUp.LinkSourceCode = "A0"
        Me.A0LookUp.LinkTextBox = Me.AnalA0TextBox
        Me.A0LookUp.Location = New System.Drawing.Point(287, 315)
        Me.A0LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A0LookUp.Name = "A0LookUp"
        Me.A0LookUp.Prompt = "Select A- Analysis Code"
        Me.A0LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A0LookUp.TabIndex = 72
        Me.A0LookUp.TabStop = False
        '
        'labA0
        '
        Me.labA0.Location = New System.Drawing.Point(316, 315)
        Me.labA0.Name = "lbA0"
        Me.labA0.Size = New System.Drawing.Size(151, 25)
        Me.labA0.TabIndex = 79
        Me.labA0.Text = "..."
        '
        'A1LookUp
        '
        Me.A1LookUp.AutoSize = True
        Me.A1LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A1LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A1LookUp.DescriptionLabel = Me.labA1
        Me.A1LookUp.LinkLabel = Me.A1Link
        Me.A1LookUp.LinkSourceCode = "A1"
        Me.A1LookUp.LinkTextBox = Me.AnalA1TextBox
        Me.A1LookUp.Location = New System.Drawing.Point(287, 344)
        Me.A1LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A1LookUp.Name = "A1LookUp"
        Me.A1LookUp.Prompt = "Select A- Analysis Code"
        Me.A1LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A1LookUp.TabIndex = 72
        Me.A1LookUp.TabStop = False
        '
        'labA1
        '
        Me.labA1.Location = New System.Drawing.Point(316, 344)
        Me.labA1.Name = "lbA1"
        Me.labA1.Size = New System.Drawing.Size(151, 25)
        Me.labA1.TabIndex = 79
        Me.labA1.Text = "..."
        '
        'A2LookUp
        '
        Me.A2LookUp.AutoSize = True
        Me.A2LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A2LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A2LookUp.DescriptionLabel = Me.labA2
        Me.A2LookUp.LinkLabel = Me.A2Link
        Me.A2LookUp.LinkSourceCode = "A2"
        Me.A2LookUp.LinkTextBox = Me.AnalA2TextBox
        Me.A2LookUp.Location = New System.Drawing.Point(287, 373)
        Me.A2LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A2LookUp.Name = "A2LookUp"
        Me.A2LookUp.Prompt = "Select A- Analysis Code"
        Me.A2LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A2LookUp.TabIndex = 72
        Me.A2LookUp.TabStop = False
        '
        'labA2
        '
        Me.labA2.Location = New System.Drawing.Point(316, 373)
        Me.labA2.Name = "lbA2"
        Me.labA2.Size = New System.Drawing.Size(151, 25)
        Me.labA2.TabIndex = 79
        Me.labA2.Text = "..."
        '
        'A3LookUp
        '
        Me.A3LookUp.AutoSize = True
        Me.A3LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A3LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A3LookUp.DescriptionLabel = Me.labA3
        Me.A3LookUp.LinkLabel = Me.A3Link
        Me.A3LookUp.LinkSourceCode = "A3"
        Me.A3LookUp.LinkTextBox = Me.AnalA3TextBox
        Me.A3LookUp.Location = New System.Drawing.Point(287, 402)
        Me.A3LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A3LookUp.Name = "A3LookUp"
        Me.A3LookUp.Prompt = "Select A- Analysis Code"
        Me.A3LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A3LookUp.TabIndex = 72
        Me.A3LookUp.TabStop = False
        '
        'labA3
        '
        Me.labA3.Location = New System.Drawing.Point(316, 402)
        Me.labA3.Name = "lbA3"
        Me.labA3.Size = New System.Drawing.Size(151, 25)
        Me.labA3.TabIndex = 79
        Me.labA3.Text = "..."
        '
        'A4LookUp
        '
        Me.A4LookUp.AutoSize = True
        Me.A4LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A4LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A4LookUp.DescriptionLabel = Me.labA4
        Me.A4LookUp.LinkLabel = Me.A4Link
        Me.A4LookUp.LinkSourceCode = "A4"
        Me.A4LookUp.LinkTextBox = Me.AnalA4TextBox
        Me.A4LookUp.Location = New System.Drawing.Point(287, 431)
        Me.A4LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A4LookUp.Name = "A4LookUp"
        Me.A4LookUp.Prompt = "Select A- Analysis Code"
        Me.A4LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A4LookUp.TabIndex = 72
        Me.A4LookUp.TabStop = False
        '
        'labA4
        '
        Me.labA4.Location = New System.Drawing.Point(316, 432)
        Me.labA4.Name = "lbA4"
        Me.labA4.Size = New System.Drawing.Size(151, 25)
        Me.labA4.TabIndex = 79
        Me.labA4.Text = "..."
        '
        'A5LookUp
        '
        Me.A5LookUp.AutoSize = True
        Me.A5LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A5LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A5LookUp.DescriptionLabel = Me.labA5
        Me.A5LookUp.LinkLabel = Me.A5Link
        Me.A5LookUp.LinkSourceCode = "A5"
        Me.A5LookUp.LinkTextBox = Me.AnalA5TextBox
        Me.A5LookUp.Location = New System.Drawing.Point(287, 460)
        Me.A5LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A5LookUp.Name = "A5LookUp"
        Me.A5LookUp.Prompt = "Select A- Analysis Code"
        Me.A5LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A5LookUp.TabIndex = 72
        Me.A5LookUp.TabStop = False
        '
        'labA5
        '
        Me.labA5.Location = New System.Drawing.Point(316, 461)
        Me.labA5.Name = "lbA5"
        Me.labA5.Size = New System.Drawing.Size(151, 25)
        Me.labA5.TabIndex = 79
        Me.labA5.Text = "..."
        '
        'A6LookUp
        '
        Me.A6LookUp.AutoSize = True
        Me.A6LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A6LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A6LookUp.DescriptionLabel = Me.labA6
        Me.A6LookUp.LinkLabel = Me.A6Link
        Me.A6LookUp.LinkSourceCode = "A6"
        Me.A6LookUp.LinkTextBox = Me.AnalA6TextBox
        Me.A6LookUp.Location = New System.Drawing.Point(287, 489)
        Me.A6LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A6LookUp.Name = "A6LookUp"
        Me.A6LookUp.Prompt = "Select A- Analysis Code"
        Me.A6LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A6LookUp.TabIndex = 72
        Me.A6LookUp.TabStop = False
        '
        'labA6
        '
        Me.labA6.Location = New System.Drawing.Point(316, 489)
        Me.labA6.Name = "lbA6"
        Me.labA6.Size = New System.Drawing.Size(151, 25)
        Me.labA6.TabIndex = 79
        Me.labA6.Text = "..."
        '
        'A7LookUp
        '
        Me.A7LookUp.AutoSize = True
        Me.A7LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A7LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A7LookUp.DescriptionLabel = Me.labA7
        Me.A7LookUp.LinkLabel = Me.A7Link
        Me.A7LookUp.LinkSourceCode = "A7"
        Me.A7LookUp.LinkTextBox = Me.AnalA7TextBox
        Me.A7LookUp.Location = New System.Drawing.Point(287, 518)
        Me.A7LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A7LookUp.Name = "A7LookUp"
        Me.A7LookUp.Prompt = "Select A- Analysis Code"
        Me.A7LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A7LookUp.TabIndex = 72
        Me.A7LookUp.TabStop = False
        '
        'labA7
        '
        Me.labA7.Location = New System.Drawing.Point(316, 518)
        Me.labA7.Name = "lbA7"
        Me.labA7.Size = New System.Drawing.Size(151, 25)
        Me.labA7.TabIndex = 79
        Me.labA7.Text = "..."
        '
        'A8LookUp
        '
        Me.A8LookUp.AutoSize = True
        Me.A8LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A8LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A8LookUp.DescriptionLabel = Me.labA8
        Me.A8LookUp.LinkLabel = Me.A8Link
        Me.A8LookUp.LinkSourceCode = "A8"
        Me.A8LookUp.LinkTextBox = Me.AnalA8TextBox
        Me.A8LookUp.Location = New System.Drawing.Point(287, 547)
        Me.A8LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A8LookUp.Name = "A8LookUp"
        Me.A8LookUp.Prompt = "Select A- Analysis Code"
        Me.A8LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A8LookUp.TabIndex = 72
        Me.A8LookUp.TabStop = False
        '
        'labA8
        '
        Me.labA8.Location = New System.Drawing.Point(316, 548)
        Me.labA8.Name = "lbA8"
        Me.labA8.Size = New System.Drawing.Size(151, 25)
        Me.labA8.TabIndex = 79
        Me.labA8.Text = "..."
        '
        'A9LookUp
        '
        Me.A9LookUp.AutoSize = True
        Me.A9LookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.A9LookUp.BackColor = System.Drawing.Color.Transparent
        Me.A9LookUp.DescriptionLabel = Me.labA9
        Me.A9LookUp.LinkLabel = Me.A9Link
        Me.A9LookUp.LinkSourceCode = "A9"
        Me.A9LookUp.LinkTextBox = Me.AnalA9TextBox
        Me.A9LookUp.Location = New System.Drawing.Point(287, 577)
        Me.A9LookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.A9LookUp.Name = "A9LookUp"
        Me.A9LookUp.Prompt = "Select A- Analysis Code"
        Me.A9LookUp.Size = New System.Drawing.Size(23, 26)
        Me.A9LookUp.TabIndex = 72
        Me.A9LookUp.TabStop = False
        '
        'labA9
        '
        Me.labA9.Location = New System.Drawing.Point(316, 577)
        Me.labA9.Name = "lbA9"
        Me.labA9.Size = New System.Drawing.Size(151, 25)
        Me.labA9.TabIndex = 79
        Me.labA9.Text = "..."
        '
        'ConvLookUp
        '
        Me.ConvLookUp.AutoSize = True
        Me.ConvLookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ConvLookUp.BackColor = System.Drawing.Color.Transparent
        Me.ConvLookUp.DescriptionLabel = Nothing
        Me.ConvLookUp.LinkLabel = Nothing
        Me.ConvLookUp.LinkSourceCode = "CN"
        Me.ConvLookUp.LinkTextBox = Me.ConvCodeTextBox
        Me.ConvLookUp.Location = New System.Drawing.Point(799, 134)
        Me.ConvLookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ConvLookUp.Name = "ConvLookUp"
        Me.ConvLookUp.Prompt = "Select Conversion Code"
        Me.ConvLookUp.Size = New System.Drawing.Size(29, 26)
        Me.ConvLookUp.TabIndex = 73
        Me.ConvLookUp.TabStop = False
        '
        'DALookUp
        '
        Me.DALookUp.AutoSize = True
        Me.DALookUp.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DALookUp.BackColor = System.Drawing.Color.Transparent
        Me.DALookUp.DescriptionLabel = Nothing
        Me.DALookUp.LinkLabel = Nothing
        Me.DALookUp.LinkSourceCode = "DA"
        Me.DALookUp.LinkTextBox = Me.DataAccessGroupTextBox
        Me.DALookUp.Location = New System.Drawing.Point(799, 193)
        Me.DALookUp.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DALookUp.Name = "DALookUp"
        Me.DALookUp.Prompt = "Select Conversion Code"
        Me.DALookUp.Size = New System.Drawing.Size(29, 26)
        Me.DALookUp.TabIndex = 73
        Me.DALookUp.TabStop = False
        '
        'txtADDCODE
        '
        Me.txtADDCODE.CustomStyle = "stTitle"
        Me.txtADDCODE.Location = New System.Drawing.Point(12, 4)
        Me.txtADDCODE.Name = "txtADDCODE"
        Me.txtADDCODE.Size = New System.Drawing.Size(370, 27)
        Me.txtADDCODE.TabIndex = 71
        Me.txtADDCODE.Text = "Address"
        '
        'AddCodeTextBox
        '
        Me.AddCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "AddCode", True))
        Me.AddCodeTextBox.Location = New System.Drawing.Point(202, 46)
        Me.AddCodeTextBox.Name = "AddCodeTextBox"
        Me.AddCodeTextBox.Size = New System.Drawing.Size(133, 22)
        Me.AddCodeTextBox.TabIndex = 0
        '
        'PaymntTrmTextBox
        '
        Me.PaymntTrmTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "PaymntTrm", True))
        Me.PaymntTrmTextBox.Location = New System.Drawing.Point(234, 120)
        Me.PaymntTrmTextBox.Name = "PaymntTrmTextBox"
        Me.PaymntTrmTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PaymntTrmTextBox.TabIndex = 2
        '
        'PaymntDayTextBox
        '
        Me.PaymntDayTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "PaymntDay", True))
        Me.PaymntDayTextBox.Location = New System.Drawing.Point(234, 149)
        Me.PaymntDayTextBox.Name = "PaymntDayTextBox"
        Me.PaymntDayTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PaymntDayTextBox.TabIndex = 3
        '
        'PaymntTrm
        '
        Me.PaymntTrm.Location = New System.Drawing.Point(18, 120)
        Me.PaymntTrm.Name = "PaymntTrm"
        Me.PaymntTrm.Size = New System.Drawing.Size(176, 19)
        Me.PaymntTrm.TabIndex = 53
        Me.PaymntTrm.Text = "Payment Terms"
        '
        'PaymntDay
        '
        Me.PaymntDay.Location = New System.Drawing.Point(18, 149)
        Me.PaymntDay.Name = "PaymntDay"
        Me.PaymntDay.Size = New System.Drawing.Size(176, 19)
        Me.PaymntDay.TabIndex = 54
        Me.PaymntDay.Text = "Payment Day"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Me.AddCode
        Me.QueryLink1.LinkSourceCode = "NA"
        Me.QueryLink1.LinkTextBox = Me.AddCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(341, 42)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Conversion Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink1.TabIndex = 73
        Me.QueryLink1.TabStop = False
        '
        'AddCode
        '
        Me.AddCode.Location = New System.Drawing.Point(18, 46)
        Me.AddCode.Name = "AddCode"
        Me.AddCode.Size = New System.Drawing.Size(176, 19)
        Me.AddCode.TabIndex = 77
        Me.AddCode.Text = "Address Code"
        '
        'AddressPanel
        '
        Me.AddressPanel.Controls.Add(Me.TaxCodeLabel)
        Me.AddressPanel.Controls.Add(Me.TaxCodeKryptonTextBox)
        Me.AddressPanel.Controls.Add(Me.DiscDays2KryptonTextBox)
        Me.AddressPanel.Controls.Add(Me.Discount2Label)
        Me.AddressPanel.Controls.Add(Me.Discount2KryptonTextBox)
        Me.AddressPanel.Controls.Add(Me.KryptonLabel1)
        Me.AddressPanel.Controls.Add(Me.DiscDaysLabel)
        Me.AddressPanel.Controls.Add(Me.DiscDaysKryptonTextBox)
        Me.AddressPanel.Controls.Add(Me.DiscountLabel)
        Me.AddressPanel.Controls.Add(Me.DiscountKryptonTextBox)
        Me.AddressPanel.Controls.Add(Me.AddCode)
        Me.AddressPanel.Controls.Add(Me.PaymntDayTextBox)
        Me.AddressPanel.Controls.Add(Me.PaymntTrmTextBox)
        Me.AddressPanel.Controls.Add(Me.AddCodeTextBox)
        Me.AddressPanel.Controls.Add(Me.PaymentTermLink)
        Me.AddressPanel.Controls.Add(Me.QueryLink1)
        Me.AddressPanel.Controls.Add(Me.PaymntDay)
        Me.AddressPanel.Controls.Add(Me.PaymntTrm)
        Me.AddressPanel.Controls.Add(Me.txtADDCODE)
        Me.AddressPanel.Location = New System.Drawing.Point(479, 318)
        Me.AddressPanel.Name = "AddressPanel"
        Me.AddressPanel.Size = New System.Drawing.Size(412, 285)
        Me.AddressPanel.TabIndex = 32
        '
        'TaxCodeKryptonTextBox
        '
        Me.TaxCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "TaxCode", True))
        Me.TaxCodeKryptonTextBox.Location = New System.Drawing.Point(202, 75)
        Me.TaxCodeKryptonTextBox.MaxLength = 20
        Me.TaxCodeKryptonTextBox.Name = "TaxCodeKryptonTextBox"
        Me.TaxCodeKryptonTextBox.Size = New System.Drawing.Size(133, 22)
        Me.TaxCodeKryptonTextBox.TabIndex = 1
        '
        'DiscDays2KryptonTextBox
        '
        Me.DiscDays2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "DiscDays2", True))
        Me.DiscDays2KryptonTextBox.Location = New System.Drawing.Point(311, 237)
        Me.DiscDays2KryptonTextBox.Name = "DiscDays2KryptonTextBox"
        Me.DiscDays2KryptonTextBox.Size = New System.Drawing.Size(59, 22)
        Me.DiscDays2KryptonTextBox.TabIndex = 9
        '
        'Discount2KryptonTextBox
        '
        Me.Discount2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "Discount2", True))
        Me.Discount2KryptonTextBox.Location = New System.Drawing.Point(202, 237)
        Me.Discount2KryptonTextBox.Name = "Discount2KryptonTextBox"
        Me.Discount2KryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.Discount2KryptonTextBox.TabIndex = 8
        '
        'DiscDaysKryptonTextBox
        '
        Me.DiscDaysKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "DiscDays", True))
        Me.DiscDaysKryptonTextBox.Location = New System.Drawing.Point(311, 208)
        Me.DiscDaysKryptonTextBox.Name = "DiscDaysKryptonTextBox"
        Me.DiscDaysKryptonTextBox.Size = New System.Drawing.Size(59, 22)
        Me.DiscDaysKryptonTextBox.TabIndex = 7
        '
        'DiscountKryptonTextBox
        '
        Me.DiscountKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "Discount", True))
        Me.DiscountKryptonTextBox.Location = New System.Drawing.Point(202, 208)
        Me.DiscountKryptonTextBox.Name = "DiscountKryptonTextBox"
        Me.DiscountKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DiscountKryptonTextBox.TabIndex = 6
        '
        'PaymentTermLink
        '
        Me.PaymentTermLink.AutoSize = True
        Me.PaymentTermLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PaymentTermLink.BackColor = System.Drawing.Color.Transparent
        Me.PaymentTermLink.DescriptionLabel = Nothing
        Me.PaymentTermLink.LinkLabel = Nothing
        Me.PaymentTermLink.LinkSourceCode = "PaymentTerms"
        Me.PaymentTermLink.LinkTextBox = Me.PaymntTrmTextBox
        Me.PaymentTermLink.Location = New System.Drawing.Point(343, 120)
        Me.PaymentTermLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PaymentTermLink.Name = "PaymentTermLink"
        Me.PaymentTermLink.Prompt = "Select Conversion Code"
        Me.PaymentTermLink.Size = New System.Drawing.Size(29, 26)
        Me.PaymentTermLink.TabIndex = 73
        Me.PaymentTermLink.TabStop = False
        '
        'DefBankCodeTextBox
        '
        Me.DefBankCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "DefBankCode", True))
        Me.DefBankCodeTextBox.Location = New System.Drawing.Point(689, 164)
        Me.DefBankCodeTextBox.Name = "DefBankCodeTextBox"
        Me.DefBankCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DefBankCodeTextBox.TabIndex = 9
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "BK"
        Me.QueryLink2.LinkTextBox = Me.DefBankCodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(799, 160)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Conversion Code"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 73
        Me.QueryLink2.TabStop = False
        '
        'chkConvCntrl
        '
        Me.chkConvCntrl.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkConvCntrl.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.CABindingSource, "ConvCntrl", True))
        Me.chkConvCntrl.Location = New System.Drawing.Point(688, 109)
        Me.chkConvCntrl.Name = "chkConvCntrl"
        Me.chkConvCntrl.Size = New System.Drawing.Size(28, 19)
        Me.chkConvCntrl.TabIndex = 7
        Me.chkConvCntrl.Text = "_"
        '
        'EsrTemplateKryptonTextBox
        '
        Me.EsrTemplateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "EsrTemplate", True))
        Me.EsrTemplateKryptonTextBox.Location = New System.Drawing.Point(689, 225)
        Me.EsrTemplateKryptonTextBox.Name = "EsrTemplateKryptonTextBox"
        Me.EsrTemplateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.EsrTemplateKryptonTextBox.TabIndex = 11
        Me.EsrTemplateKryptonTextBox.WordWrap = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "SDD"
        Me.QueryLink3.LinkTextBox = Me.EsrTemplateKryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(799, 225)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Conversion Code"
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 73
        Me.QueryLink3.TabStop = False
        '
        'ATLink
        '
        Me.ATLink.AutoSize = True
        Me.ATLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ATLink.BackColor = System.Drawing.Color.Transparent
        Me.ATLink.DescriptionLabel = Nothing
        Me.ATLink.LinkLabel = Nothing
        Me.ATLink.LinkSourceCode = "CA"
        Me.ATLink.LinkTextBox = Me.AccntTypeTextBox
        Me.ATLink.Location = New System.Drawing.Point(342, 114)
        Me.ATLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ATLink.Name = "ATLink"
        Me.ATLink.Prompt = "Select Account Code"
        Me.ATLink.Size = New System.Drawing.Size(29, 22)
        Me.ATLink.TabIndex = 2
        Me.ATLink.TabStop = False
        '
        'RequiredT0KryptonTextBox
        '
        Me.RequiredT0KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT0", True))
        Me.RequiredT0KryptonTextBox.Location = New System.Drawing.Point(186, 286)
        Me.RequiredT0KryptonTextBox.MaxLength = 1
        Me.RequiredT0KryptonTextBox.Name = "RequiredT0KryptonTextBox"
        Me.RequiredT0KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT0KryptonTextBox.TabIndex = 12
        '
        'RequiredT1KryptonTextBox
        '
        Me.RequiredT1KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT1", True))
        Me.RequiredT1KryptonTextBox.Location = New System.Drawing.Point(216, 286)
        Me.RequiredT1KryptonTextBox.MaxLength = 1
        Me.RequiredT1KryptonTextBox.Name = "RequiredT1KryptonTextBox"
        Me.RequiredT1KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT1KryptonTextBox.TabIndex = 13
        '
        'RequiredT2KryptonTextBox
        '
        Me.RequiredT2KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT2", True))
        Me.RequiredT2KryptonTextBox.Location = New System.Drawing.Point(246, 286)
        Me.RequiredT2KryptonTextBox.MaxLength = 1
        Me.RequiredT2KryptonTextBox.Name = "RequiredT2KryptonTextBox"
        Me.RequiredT2KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT2KryptonTextBox.TabIndex = 14
        '
        'RequiredT3KryptonTextBox
        '
        Me.RequiredT3KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT3", True))
        Me.RequiredT3KryptonTextBox.Location = New System.Drawing.Point(276, 286)
        Me.RequiredT3KryptonTextBox.MaxLength = 1
        Me.RequiredT3KryptonTextBox.Name = "RequiredT3KryptonTextBox"
        Me.RequiredT3KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT3KryptonTextBox.TabIndex = 15
        '
        'RequiredT4KryptonTextBox
        '
        Me.RequiredT4KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT4", True))
        Me.RequiredT4KryptonTextBox.Location = New System.Drawing.Point(306, 286)
        Me.RequiredT4KryptonTextBox.MaxLength = 1
        Me.RequiredT4KryptonTextBox.Name = "RequiredT4KryptonTextBox"
        Me.RequiredT4KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT4KryptonTextBox.TabIndex = 16
        '
        'RequiredT5KryptonTextBox
        '
        Me.RequiredT5KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT5", True))
        Me.RequiredT5KryptonTextBox.Location = New System.Drawing.Point(336, 286)
        Me.RequiredT5KryptonTextBox.MaxLength = 1
        Me.RequiredT5KryptonTextBox.Name = "RequiredT5KryptonTextBox"
        Me.RequiredT5KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT5KryptonTextBox.TabIndex = 17
        '
        'RequiredT6KryptonTextBox
        '
        Me.RequiredT6KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT6", True))
        Me.RequiredT6KryptonTextBox.Location = New System.Drawing.Point(366, 286)
        Me.RequiredT6KryptonTextBox.MaxLength = 1
        Me.RequiredT6KryptonTextBox.Name = "RequiredT6KryptonTextBox"
        Me.RequiredT6KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT6KryptonTextBox.TabIndex = 18
        '
        'RequiredT7KryptonTextBox
        '
        Me.RequiredT7KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT7", True))
        Me.RequiredT7KryptonTextBox.Location = New System.Drawing.Point(396, 286)
        Me.RequiredT7KryptonTextBox.MaxLength = 1
        Me.RequiredT7KryptonTextBox.Name = "RequiredT7KryptonTextBox"
        Me.RequiredT7KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT7KryptonTextBox.TabIndex = 19
        '
        'RequiredT8KryptonTextBox
        '
        Me.RequiredT8KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT8", True))
        Me.RequiredT8KryptonTextBox.Location = New System.Drawing.Point(426, 286)
        Me.RequiredT8KryptonTextBox.MaxLength = 1
        Me.RequiredT8KryptonTextBox.Name = "RequiredT8KryptonTextBox"
        Me.RequiredT8KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT8KryptonTextBox.TabIndex = 20
        '
        'RequiredT9KryptonTextBox
        '
        Me.RequiredT9KryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RequiredT9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CABindingSource, "RequiredT9", True))
        Me.RequiredT9KryptonTextBox.Location = New System.Drawing.Point(456, 286)
        Me.RequiredT9KryptonTextBox.MaxLength = 1
        Me.RequiredT9KryptonTextBox.Name = "RequiredT9KryptonTextBox"
        Me.RequiredT9KryptonTextBox.Size = New System.Drawing.Size(25, 22)
        Me.RequiredT9KryptonTextBox.TabIndex = 21
        '
        'lab_1
        '
        Me.lab_1.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.lab_1.Location = New System.Drawing.Point(213, 260)
        Me.lab_1.Name = "lab_1"
        Me.lab_1.Size = New System.Drawing.Size(22, 19)
        Me.lab_1.TabIndex = 47
        Me.lab_1.Text = "T1"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel2.Location = New System.Drawing.Point(243, 260)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel2.TabIndex = 47
        Me.KryptonLabel2.Text = "T2"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel3.Location = New System.Drawing.Point(273, 260)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel3.TabIndex = 47
        Me.KryptonLabel3.Text = "T3"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel4.Location = New System.Drawing.Point(303, 260)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel4.TabIndex = 47
        Me.KryptonLabel4.Text = "T4"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel5.Location = New System.Drawing.Point(333, 260)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel5.TabIndex = 47
        Me.KryptonLabel5.Text = "T5"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel6.Location = New System.Drawing.Point(363, 260)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel6.TabIndex = 47
        Me.KryptonLabel6.Text = "T6"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel7.Location = New System.Drawing.Point(393, 260)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel7.TabIndex = 47
        Me.KryptonLabel7.Text = "T7"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel8.Location = New System.Drawing.Point(423, 260)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel8.TabIndex = 47
        Me.KryptonLabel8.Text = "T8"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel9.Location = New System.Drawing.Point(453, 260)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel9.TabIndex = 47
        Me.KryptonLabel9.Text = "T9"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel10.Location = New System.Drawing.Point(183, 260)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel10.TabIndex = 47
        Me.KryptonLabel10.Text = "T0"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.KryptonLabel11.Location = New System.Drawing.Point(72, 289)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(90, 19)
        Me.KryptonLabel11.TabIndex = 57
        Me.KryptonLabel11.Text = "(Y/N/Blank)"
        Me.KryptonLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CAUI
        '
        Me.AutoSize = True
        Me.Location = New System.Drawing.Point(0, -307)
        Me.Size = New System.Drawing.Size(899, 700)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.CABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddressPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BalnceOpnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalA0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DataAccessGroupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommentsTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SuspendTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents STATUS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BalnceOpn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LookUp As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAG As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCntrl As Gizmox.WebGUI.Forms.Label
    Friend WithEvents COMMENTS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EnterAnal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A0Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A9Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A8Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A7Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A6Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A5Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A4Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A3Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A2Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents A1Link As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLastTrans As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransPres As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntOptions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalOptions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CALink As velvatix.UI.QueryLink
    Friend WithEvents A0LookUp As velvatix.UI.QueryLink
    Friend WithEvents A4LookUp As velvatix.UI.QueryLink
    Friend WithEvents A3LookUp As velvatix.UI.QueryLink
    Friend WithEvents A2LookUp As velvatix.UI.QueryLink
    Friend WithEvents A1LookUp As velvatix.UI.QueryLink
    Friend WithEvents A9LookUp As velvatix.UI.QueryLink
    Friend WithEvents A8LookUp As velvatix.UI.QueryLink
    Friend WithEvents A7LookUp As velvatix.UI.QueryLink
    Friend WithEvents A6LookUp As velvatix.UI.QueryLink
    Friend WithEvents A5LookUp As velvatix.UI.QueryLink
    Friend WithEvents ConvLookUp As velvatix.UI.QueryLink
    Friend WithEvents DALookUp As velvatix.UI.QueryLink
    Friend WithEvents AddCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymntDayTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaymntTrmTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AddCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents PaymntDay As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymntTrm As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtADDCODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AddressPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkConvCntrl As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DefBankCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents PaymentTermLink As velvatix.UI.QueryLink
    Friend WithEvents DiscountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DiscDays2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Discount2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DiscDaysKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TaxCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EsrTemplateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents ATLink As velvatix.UI.QueryLink
    Friend WithEvents labA1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labA2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RequiredT0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RequiredT1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lab_1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SDDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefBankCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TaxCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Discount2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DiscDaysLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DiscountLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
