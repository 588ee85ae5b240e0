Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GDUI
    Inherits velvatix.UI.UIPart

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtPaymentAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.GPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.txtGainAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLossAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.DebitAcc = New Gizmox.WebGUI.Forms.Label()
        Me.GainAcc = New Gizmox.WebGUI.Forms.Label()
        Me.LossAcc = New Gizmox.WebGUI.Forms.Label()
        Me.Treference = New Gizmox.WebGUI.Forms.Label()
        Me.TreferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDate = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GDCODE = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.AnalConsolidation = New Gizmox.WebGUI.Forms.Label()
        Me.DebitInfo = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.TDate = New velvatix.UI.CalendarLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.lbT0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.lbT9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.ForexDifferenceKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.commitpanel = New Gizmox.WebGUI.Forms.Panel()
        Me.btnGenerate = New Gizmox.WebGUI.Forms.Button()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.T9Link = New velvatix.UI.QueryLink()
        Me.T4Link = New velvatix.UI.QueryLink()
        Me.T8Link = New velvatix.UI.QueryLink()
        Me.T3Link = New velvatix.UI.QueryLink()
        Me.T7Link = New velvatix.UI.QueryLink()
        Me.T2Link = New velvatix.UI.QueryLink()
        Me.T6Link = New velvatix.UI.QueryLink()
        Me.T1Link = New velvatix.UI.QueryLink()
        Me.T5Link = New velvatix.UI.QueryLink()
        Me.T0Link = New velvatix.UI.QueryLink()
        Me.lnkLossAcc = New velvatix.UI.QueryLink()
        Me.lnkGainAcc = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.lnkPaymentAcc = New velvatix.UI.QueryLink()
        Me.SingleDebitKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AmountDifferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountTextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceivedAmountLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.DifferenceLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDesc0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDesc0Label = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.GPNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.navExtDesc = New Gizmox.WebGUI.Forms.TabPage()
        Me.ExtDescriptn6Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn5Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn4Label = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn3Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn2Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.ExtDescriptn1Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExtDescriptn1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.GPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.commitpanel.SuspendLayout()
        Me.GPNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navExtDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.AutoSize = True
        Me.Part.Controls.Add(Me.GPNavigator)
        Me.Part.Controls.Add(Me.commitpanel)
        Me.Part.Size = New System.Drawing.Size(950, 654)
        '
        'txtPaymentAcc
        '
        Me.txtPaymentAcc.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "PaymentAccnt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtPaymentAcc.Location = New System.Drawing.Point(180, 85)
        Me.txtPaymentAcc.MaxLength = 10
        Me.txtPaymentAcc.Name = "txtPaymentAcc"
        Me.txtPaymentAcc.Size = New System.Drawing.Size(110, 23)
        Me.txtPaymentAcc.TabIndex = 1
        '
        'GPBindingSource
        '
        Me.GPBindingSource.DataSource = GetType(velvatix.BO.LA.GP)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.GPBindingSource, True)
        '
        'txtGainAcc
        '
        Me.txtGainAcc.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "GainAccount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtGainAcc.Location = New System.Drawing.Point(684, 69)
        Me.txtGainAcc.Name = "txtGainAcc"
        Me.txtGainAcc.Size = New System.Drawing.Size(100, 23)
        Me.txtGainAcc.TabIndex = 10
        '
        'txtLossAcc
        '
        Me.txtLossAcc.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "LossAccount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtLossAcc.Location = New System.Drawing.Point(684, 98)
        Me.txtLossAcc.Multiline = True
        Me.txtLossAcc.Name = "txtLossAcc"
        Me.txtLossAcc.Size = New System.Drawing.Size(100, 23)
        Me.txtLossAcc.TabIndex = 11
        '
        'DebitAcc
        '
        Me.DebitAcc.AutoSize = True
        Me.DebitAcc.Location = New System.Drawing.Point(21, 86)
        Me.DebitAcc.Name = "DebitAcc"
        Me.DebitAcc.Size = New System.Drawing.Size(74, 13)
        Me.DebitAcc.TabIndex = 2
        Me.DebitAcc.Text = "Debit Account"
        '
        'GainAcc
        '
        Me.GainAcc.AutoSize = True
        Me.GainAcc.Location = New System.Drawing.Point(539, 69)
        Me.GainAcc.Name = "GainAcc"
        Me.GainAcc.Size = New System.Drawing.Size(106, 13)
        Me.GainAcc.TabIndex = 2
        Me.GainAcc.Text = "FOREX Gain Account"
        '
        'LossAcc
        '
        Me.LossAcc.AutoSize = True
        Me.LossAcc.Location = New System.Drawing.Point(539, 98)
        Me.LossAcc.Name = "LossAcc"
        Me.LossAcc.Size = New System.Drawing.Size(106, 13)
        Me.LossAcc.TabIndex = 2
        Me.LossAcc.Text = "FOREX Loss Account"
        '
        'Treference
        '
        Me.Treference.AutoSize = True
        Me.Treference.Location = New System.Drawing.Point(21, 262)
        Me.Treference.Name = "Treference"
        Me.Treference.Size = New System.Drawing.Size(116, 13)
        Me.Treference.TabIndex = 2
        Me.Treference.Text = "Transaction Reference"
        '
        'TreferenceTextBox
        '
        Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceTextBox.Location = New System.Drawing.Point(180, 260)
        Me.TreferenceTextBox.MaxLength = 10
        Me.TreferenceTextBox.Name = "TreferenceTextBox"
        Me.TreferenceTextBox.Size = New System.Drawing.Size(110, 23)
        Me.TreferenceTextBox.TabIndex = 6
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(180, 114)
        Me.TransDateTextBox.MaxLength = 10
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(110, 23)
        Me.TransDateTextBox.TabIndex = 2
        Me.TransDateTextBox.Tag = ""
        '
        'TransDate
        '
        Me.TransDate.AutoSize = True
        Me.TransDate.Location = New System.Drawing.Point(21, 116)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.Size = New System.Drawing.Size(89, 13)
        Me.TransDate.TabIndex = 2
        Me.TransDate.Text = "Transaction Date"
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(184, 408)
        Me.AnalT0TextBox.MaxLength = 15
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(111, 23)
        Me.AnalT0TextBox.TabIndex = 14
        '
        'CodeTextBox
        '
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(180, 16)
        Me.CodeTextBox.MaxLength = 5
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CodeTextBox.TabIndex = 0
        Me.CodeTextBox.Visible = False
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(180, 289)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(309, 23)
        Me.DescriptionTextBox.TabIndex = 7
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(184, 440)
        Me.AnalT1TextBox.MaxLength = 15
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(111, 23)
        Me.AnalT1TextBox.TabIndex = 15
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(184, 472)
        Me.AnalT2TextBox.MaxLength = 15
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(111, 23)
        Me.AnalT2TextBox.TabIndex = 16
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(183, 504)
        Me.AnalT3TextBox.MaxLength = 15
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(111, 23)
        Me.AnalT3TextBox.TabIndex = 17
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(183, 536)
        Me.AnalT4TextBox.MaxLength = 15
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(111, 23)
        Me.AnalT4TextBox.TabIndex = 18
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(664, 408)
        Me.AnalT5TextBox.MaxLength = 15
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(113, 23)
        Me.AnalT5TextBox.TabIndex = 19
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(664, 440)
        Me.AnalT6TextBox.MaxLength = 15
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(113, 23)
        Me.AnalT6TextBox.TabIndex = 20
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(664, 472)
        Me.AnalT7TextBox.MaxLength = 15
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(113, 23)
        Me.AnalT7TextBox.TabIndex = 21
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(664, 504)
        Me.AnalT8TextBox.MaxLength = 15
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(113, 23)
        Me.AnalT8TextBox.TabIndex = 22
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(664, 536)
        Me.AnalT9TextBox.MaxLength = 15
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(113, 23)
        Me.AnalT9TextBox.TabIndex = 23
        '
        'GDCODE
        '
        Me.GDCODE.AutoSize = True
        Me.GDCODE.Location = New System.Drawing.Point(23, 17)
        Me.GDCODE.Name = "GDCODE"
        Me.GDCODE.Size = New System.Drawing.Size(32, 13)
        Me.GDCODE.TabIndex = 2
        Me.GDCODE.Text = "Code"
        Me.GDCODE.Visible = False
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(21, 289)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(60, 13)
        Me.Descriptn.TabIndex = 2
        Me.Descriptn.Text = "Description"
        '
        'AnalConsolidation
        '
        Me.AnalConsolidation.AutoSize = True
        Me.AnalConsolidation.CustomStyle = "stTitle"
        Me.AnalConsolidation.Location = New System.Drawing.Point(19, 368)
        Me.AnalConsolidation.Name = "AnalConsolidation"
        Me.AnalConsolidation.Size = New System.Drawing.Size(141, 13)
        Me.AnalConsolidation.TabIndex = 73
        Me.AnalConsolidation.Text = "Analysis Code Consolidation"
        '
        'DebitInfo
        '
        Me.DebitInfo.AutoSize = True
        Me.DebitInfo.CustomStyle = "stTitle"
        Me.DebitInfo.Location = New System.Drawing.Point(22, 43)
        Me.DebitInfo.Name = "DebitInfo"
        Me.DebitInfo.Size = New System.Drawing.Size(55, 13)
        Me.DebitInfo.TabIndex = 73
        Me.DebitInfo.Text = "Debit Info"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(331, 87)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel13.TabIndex = 87
        Me.KryptonLabel13.Text = "..."
        '
        'TDate
        '
        Me.TDate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TDate.BackColor = System.Drawing.Color.Transparent
        Me.TDate.DateTextBox = Me.TransDateTextBox
        Me.TDate.LinkLabel = Me.TransDate
        Me.TDate.Location = New System.Drawing.Point(297, 115)
        Me.TDate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TDate.Name = "TDate"
        Me.TDate.Size = New System.Drawing.Size(22, 22)
        Me.TDate.TabIndex = 76
        Me.TDate.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(821, 71)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 92
        Me.KryptonLabel11.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(821, 98)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 92
        Me.KryptonLabel12.Text = "..."
        '
        'lbT0
        '
        Me.lbT0.AutoSize = True
        Me.lbT0.ClientMode = False
        Me.lbT0.LinkColor = System.Drawing.Color.Blue
        Me.lbT0.Location = New System.Drawing.Point(21, 408)
        Me.lbT0.Name = "lbT0"
        Me.lbT0.Size = New System.Drawing.Size(83, 13)
        Me.lbT0.TabIndex = 77
        Me.lbT0.TabStop = True
        Me.lbT0.Text = "Analysis Code T"
        '
        'lbT1
        '
        Me.lbT1.AutoSize = True
        Me.lbT1.ClientMode = False
        Me.lbT1.LinkColor = System.Drawing.Color.Blue
        Me.lbT1.Location = New System.Drawing.Point(21, 440)
        Me.lbT1.Name = "lbT1"
        Me.lbT1.Size = New System.Drawing.Size(83, 13)
        Me.lbT1.TabIndex = 77
        Me.lbT1.TabStop = True
        Me.lbT1.Text = "Analysis Code T"
        '
        'lbT2
        '
        Me.lbT2.AutoSize = True
        Me.lbT2.ClientMode = False
        Me.lbT2.LinkColor = System.Drawing.Color.Blue
        Me.lbT2.Location = New System.Drawing.Point(20, 472)
        Me.lbT2.Name = "lbT2"
        Me.lbT2.Size = New System.Drawing.Size(83, 13)
        Me.lbT2.TabIndex = 77
        Me.lbT2.TabStop = True
        Me.lbT2.Text = "Analysis Code T"
        '
        'lbT3
        '
        Me.lbT3.AutoSize = True
        Me.lbT3.ClientMode = False
        Me.lbT3.LinkColor = System.Drawing.Color.Blue
        Me.lbT3.Location = New System.Drawing.Point(19, 504)
        Me.lbT3.Name = "lbT3"
        Me.lbT3.Size = New System.Drawing.Size(83, 13)
        Me.lbT3.TabIndex = 77
        Me.lbT3.TabStop = True
        Me.lbT3.Text = "Analysis Code T"
        '
        'lbT4
        '
        Me.lbT4.AutoSize = True
        Me.lbT4.ClientMode = False
        Me.lbT4.LinkColor = System.Drawing.Color.Blue
        Me.lbT4.Location = New System.Drawing.Point(20, 536)
        Me.lbT4.Name = "lbT4"
        Me.lbT4.Size = New System.Drawing.Size(83, 13)
        Me.lbT4.TabIndex = 77
        Me.lbT4.TabStop = True
        Me.lbT4.Text = "Analysis Code T"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(324, 414)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel1.TabIndex = 87
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(324, 443)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel2.TabIndex = 88
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(324, 475)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel3.TabIndex = 86
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(324, 509)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel4.TabIndex = 90
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(324, 541)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(161, 21)
        Me.KryptonLabel5.TabIndex = 89
        Me.KryptonLabel5.Text = "..."
        '
        'lbT9
        '
        Me.lbT9.AutoSize = True
        Me.lbT9.ClientMode = False
        Me.lbT9.LinkColor = System.Drawing.Color.Blue
        Me.lbT9.Location = New System.Drawing.Point(491, 536)
        Me.lbT9.Name = "lbT9"
        Me.lbT9.Size = New System.Drawing.Size(83, 13)
        Me.lbT9.TabIndex = 82
        Me.lbT9.TabStop = True
        Me.lbT9.Text = "Analysis Code T"
        '
        'lbT8
        '
        Me.lbT8.AutoSize = True
        Me.lbT8.ClientMode = False
        Me.lbT8.LinkColor = System.Drawing.Color.Blue
        Me.lbT8.Location = New System.Drawing.Point(490, 504)
        Me.lbT8.Name = "lbT8"
        Me.lbT8.Size = New System.Drawing.Size(83, 13)
        Me.lbT8.TabIndex = 83
        Me.lbT8.TabStop = True
        Me.lbT8.Text = "Analysis Code T"
        '
        'lbT7
        '
        Me.lbT7.AutoSize = True
        Me.lbT7.ClientMode = False
        Me.lbT7.LinkColor = System.Drawing.Color.Blue
        Me.lbT7.Location = New System.Drawing.Point(490, 472)
        Me.lbT7.Name = "lbT7"
        Me.lbT7.Size = New System.Drawing.Size(83, 13)
        Me.lbT7.TabIndex = 81
        Me.lbT7.TabStop = True
        Me.lbT7.Text = "Analysis Code T"
        '
        'lbT6
        '
        Me.lbT6.AutoSize = True
        Me.lbT6.ClientMode = False
        Me.lbT6.LinkColor = System.Drawing.Color.Blue
        Me.lbT6.Location = New System.Drawing.Point(491, 440)
        Me.lbT6.Name = "lbT6"
        Me.lbT6.Size = New System.Drawing.Size(83, 13)
        Me.lbT6.TabIndex = 79
        Me.lbT6.TabStop = True
        Me.lbT6.Text = "Analysis Code T"
        '
        'lbT5
        '
        Me.lbT5.AutoSize = True
        Me.lbT5.ClientMode = False
        Me.lbT5.LinkColor = System.Drawing.Color.Blue
        Me.lbT5.Location = New System.Drawing.Point(491, 408)
        Me.lbT5.Name = "lbT5"
        Me.lbT5.Size = New System.Drawing.Size(83, 13)
        Me.lbT5.TabIndex = 80
        Me.lbT5.TabStop = True
        Me.lbT5.Text = "Analysis Code T"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(811, 409)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 92
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(811, 438)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 93
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(811, 470)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 91
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(811, 504)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 95
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(811, 536)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 94
        Me.KryptonLabel6.Text = "..."
        '
        'ForexDifferenceKryptonCheckBox
        '
        Me.ForexDifferenceKryptonCheckBox.AutoSize = True
        Me.ForexDifferenceKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ForexDifferenceKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.GPBindingSource, "ForexDifference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForexDifferenceKryptonCheckBox.Location = New System.Drawing.Point(684, 43)
        Me.ForexDifferenceKryptonCheckBox.Name = "ForexDifferenceKryptonCheckBox"
        Me.ForexDifferenceKryptonCheckBox.Size = New System.Drawing.Size(107, 17)
        Me.ForexDifferenceKryptonCheckBox.TabIndex = 9
        Me.ForexDifferenceKryptonCheckBox.Text = "Forex Difference"
        '
        'commitpanel
        '
        Me.commitpanel.Controls.Add(Me.btnGenerate)
        Me.commitpanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.commitpanel.Location = New System.Drawing.Point(0, 612)
        Me.commitpanel.Name = "commitpanel"
        Me.commitpanel.Size = New System.Drawing.Size(948, 40)
        Me.commitpanel.TabIndex = 1
        '
        'btnGenerate
        '
        Me.btnGenerate.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnGenerate.Location = New System.Drawing.Point(800, 0)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(148, 40)
        Me.btnGenerate.TabIndex = 0
        Me.btnGenerate.Text = "Generate"
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(180, 144)
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(110, 23)
        Me.PeriodTextBox.TabIndex = 3
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(21, 147)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(37, 13)
        Me.PeriodLabel.TabIndex = 2
        Me.PeriodLabel.Text = "Period"
        '
        'T9Link
        '
        Me.T9Link.AutoSize = True
        Me.T9Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T9Link.BackColor = System.Drawing.Color.Transparent
        Me.T9Link.DescriptionLabel = Me.KryptonLabel6
        Me.T9Link.DescriptionTextBox = Nothing
        Me.T9Link.LinkLabel = Me.lbT9
        Me.T9Link.LinkSourceCode = "T9"
        Me.T9Link.LinkTextBox = Me.AnalT9TextBox
        Me.T9Link.Location = New System.Drawing.Point(781, 538)
        Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T9Link.Name = "T9Link"
        Me.T9Link.Prompt = "Select Consolidate Account T9"
        Me.T9Link.Size = New System.Drawing.Size(29, 20)
        Me.T9Link.TabIndex = 78
        Me.T9Link.TabStop = False
        '
        'T4Link
        '
        Me.T4Link.AutoSize = True
        Me.T4Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T4Link.BackColor = System.Drawing.Color.Transparent
        Me.T4Link.DescriptionLabel = Me.KryptonLabel5
        Me.T4Link.DescriptionTextBox = Nothing
        Me.T4Link.LinkLabel = Me.lbT4
        Me.T4Link.LinkSourceCode = "T4"
        Me.T4Link.LinkTextBox = Me.AnalT4TextBox
        Me.T4Link.Location = New System.Drawing.Point(300, 542)
        Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T4Link.Name = "T4Link"
        Me.T4Link.Prompt = "Select Consolidate Account T4"
        Me.T4Link.Size = New System.Drawing.Size(29, 20)
        Me.T4Link.TabIndex = 78
        Me.T4Link.TabStop = False
        '
        'T8Link
        '
        Me.T8Link.AutoSize = True
        Me.T8Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T8Link.BackColor = System.Drawing.Color.Transparent
        Me.T8Link.DescriptionLabel = Me.KryptonLabel7
        Me.T8Link.DescriptionTextBox = Nothing
        Me.T8Link.LinkLabel = Me.lbT8
        Me.T8Link.LinkSourceCode = "T8"
        Me.T8Link.LinkTextBox = Me.AnalT8TextBox
        Me.T8Link.Location = New System.Drawing.Point(781, 507)
        Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T8Link.Name = "T8Link"
        Me.T8Link.Prompt = "Select Consolidate Account T8"
        Me.T8Link.Size = New System.Drawing.Size(29, 20)
        Me.T8Link.TabIndex = 78
        Me.T8Link.TabStop = False
        '
        'T3Link
        '
        Me.T3Link.AutoSize = True
        Me.T3Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T3Link.BackColor = System.Drawing.Color.Transparent
        Me.T3Link.DescriptionLabel = Me.KryptonLabel4
        Me.T3Link.DescriptionTextBox = Nothing
        Me.T3Link.LinkLabel = Me.lbT3
        Me.T3Link.LinkSourceCode = "T3"
        Me.T3Link.LinkTextBox = Me.AnalT3TextBox
        Me.T3Link.Location = New System.Drawing.Point(300, 511)
        Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T3Link.Name = "T3Link"
        Me.T3Link.Prompt = "Select Consolidate Account T3"
        Me.T3Link.Size = New System.Drawing.Size(29, 20)
        Me.T3Link.TabIndex = 78
        Me.T3Link.TabStop = False
        '
        'T7Link
        '
        Me.T7Link.AutoSize = True
        Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T7Link.BackColor = System.Drawing.Color.Transparent
        Me.T7Link.DescriptionLabel = Me.KryptonLabel9
        Me.T7Link.DescriptionTextBox = Nothing
        Me.T7Link.LinkLabel = Me.lbT7
        Me.T7Link.LinkSourceCode = "T7"
        Me.T7Link.LinkTextBox = Me.AnalT7TextBox
        Me.T7Link.Location = New System.Drawing.Point(781, 473)
        Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T7Link.Name = "T7Link"
        Me.T7Link.Prompt = "Select Consolidate Account T7"
        Me.T7Link.Size = New System.Drawing.Size(29, 20)
        Me.T7Link.TabIndex = 78
        Me.T7Link.TabStop = False
        '
        'T2Link
        '
        Me.T2Link.AutoSize = True
        Me.T2Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T2Link.BackColor = System.Drawing.Color.Transparent
        Me.T2Link.DescriptionLabel = Me.KryptonLabel3
        Me.T2Link.DescriptionTextBox = Nothing
        Me.T2Link.LinkLabel = Me.lbT2
        Me.T2Link.LinkSourceCode = "T2"
        Me.T2Link.LinkTextBox = Me.AnalT2TextBox
        Me.T2Link.Location = New System.Drawing.Point(300, 477)
        Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T2Link.Name = "T2Link"
        Me.T2Link.Prompt = "Select Consolidate Account T2"
        Me.T2Link.Size = New System.Drawing.Size(29, 20)
        Me.T2Link.TabIndex = 78
        Me.T2Link.TabStop = False
        '
        'T6Link
        '
        Me.T6Link.AutoSize = True
        Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T6Link.BackColor = System.Drawing.Color.Transparent
        Me.T6Link.DescriptionLabel = Me.KryptonLabel8
        Me.T6Link.DescriptionTextBox = Nothing
        Me.T6Link.LinkLabel = Me.lbT6
        Me.T6Link.LinkSourceCode = "T6"
        Me.T6Link.LinkTextBox = Me.AnalT6TextBox
        Me.T6Link.Location = New System.Drawing.Point(781, 436)
        Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T6Link.Name = "T6Link"
        Me.T6Link.Prompt = "Select Consolidate Account T6"
        Me.T6Link.Size = New System.Drawing.Size(29, 20)
        Me.T6Link.TabIndex = 78
        Me.T6Link.TabStop = False
        '
        'T1Link
        '
        Me.T1Link.AutoSize = True
        Me.T1Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T1Link.BackColor = System.Drawing.Color.Transparent
        Me.T1Link.DescriptionLabel = Me.KryptonLabel2
        Me.T1Link.DescriptionTextBox = Nothing
        Me.T1Link.LinkLabel = Me.lbT1
        Me.T1Link.LinkSourceCode = "T1"
        Me.T1Link.LinkTextBox = Me.AnalT1TextBox
        Me.T1Link.Location = New System.Drawing.Point(300, 440)
        Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T1Link.Name = "T1Link"
        Me.T1Link.Prompt = "Select Consolidate Account T1"
        Me.T1Link.Size = New System.Drawing.Size(29, 20)
        Me.T1Link.TabIndex = 78
        Me.T1Link.TabStop = False
        '
        'T5Link
        '
        Me.T5Link.AutoSize = True
        Me.T5Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T5Link.BackColor = System.Drawing.Color.Transparent
        Me.T5Link.DescriptionLabel = Me.KryptonLabel10
        Me.T5Link.DescriptionTextBox = Nothing
        Me.T5Link.LinkLabel = Me.lbT5
        Me.T5Link.LinkSourceCode = "T5"
        Me.T5Link.LinkTextBox = Me.AnalT5TextBox
        Me.T5Link.Location = New System.Drawing.Point(781, 408)
        Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T5Link.Name = "T5Link"
        Me.T5Link.Prompt = "Select Consolidate Account T5"
        Me.T5Link.Size = New System.Drawing.Size(29, 20)
        Me.T5Link.TabIndex = 78
        Me.T5Link.TabStop = False
        '
        'T0Link
        '
        Me.T0Link.AutoSize = True
        Me.T0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T0Link.BackColor = System.Drawing.Color.Transparent
        Me.T0Link.DescriptionLabel = Me.KryptonLabel1
        Me.T0Link.DescriptionTextBox = Nothing
        Me.T0Link.LinkLabel = Me.lbT0
        Me.T0Link.LinkSourceCode = "T0"
        Me.T0Link.LinkTextBox = Me.AnalT0TextBox
        Me.T0Link.Location = New System.Drawing.Point(300, 412)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Select Consolidate Account T0"
        Me.T0Link.Size = New System.Drawing.Size(29, 20)
        Me.T0Link.TabIndex = 78
        Me.T0Link.TabStop = False
        '
        'lnkLossAcc
        '
        Me.lnkLossAcc.AutoSize = True
        Me.lnkLossAcc.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkLossAcc.BackColor = System.Drawing.Color.Transparent
        Me.lnkLossAcc.DescriptionLabel = Me.KryptonLabel12
        Me.lnkLossAcc.DescriptionTextBox = Nothing
        Me.lnkLossAcc.LinkLabel = Nothing
        Me.lnkLossAcc.LinkSourceCode = "CA"
        Me.lnkLossAcc.LinkTextBox = Me.txtLossAcc
        Me.lnkLossAcc.Location = New System.Drawing.Point(788, 99)
        Me.lnkLossAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkLossAcc.Name = "lnkLossAcc"
        Me.lnkLossAcc.Prompt = "Select Receiving Account"
        Me.lnkLossAcc.Size = New System.Drawing.Size(29, 20)
        Me.lnkLossAcc.TabIndex = 74
        Me.lnkLossAcc.TabStop = False
        '
        'lnkGainAcc
        '
        Me.lnkGainAcc.AutoSize = True
        Me.lnkGainAcc.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkGainAcc.BackColor = System.Drawing.Color.Transparent
        Me.lnkGainAcc.DescriptionLabel = Me.KryptonLabel11
        Me.lnkGainAcc.DescriptionTextBox = Nothing
        Me.lnkGainAcc.LinkLabel = Nothing
        Me.lnkGainAcc.LinkSourceCode = "CA"
        Me.lnkGainAcc.LinkTextBox = Me.txtGainAcc
        Me.lnkGainAcc.Location = New System.Drawing.Point(788, 70)
        Me.lnkGainAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGainAcc.Name = "lnkGainAcc"
        Me.lnkGainAcc.Prompt = "Select Receiving Account"
        Me.lnkGainAcc.Size = New System.Drawing.Size(29, 20)
        Me.lnkGainAcc.TabIndex = 74
        Me.lnkGainAcc.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.PeriodTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(296, 146)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Receiving Account"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 74
        Me.QueryLink1.TabStop = False
        '
        'lnkPaymentAcc
        '
        Me.lnkPaymentAcc.AutoSize = True
        Me.lnkPaymentAcc.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkPaymentAcc.BackColor = System.Drawing.Color.Transparent
        Me.lnkPaymentAcc.DescriptionLabel = Me.KryptonLabel13
        Me.lnkPaymentAcc.DescriptionTextBox = Nothing
        Me.lnkPaymentAcc.LinkLabel = Nothing
        Me.lnkPaymentAcc.LinkSourceCode = "CA"
        Me.lnkPaymentAcc.LinkTextBox = Me.txtPaymentAcc
        Me.lnkPaymentAcc.Location = New System.Drawing.Point(297, 85)
        Me.lnkPaymentAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkPaymentAcc.Name = "lnkPaymentAcc"
        Me.lnkPaymentAcc.Prompt = "Select Receiving Account"
        Me.lnkPaymentAcc.Size = New System.Drawing.Size(29, 20)
        Me.lnkPaymentAcc.TabIndex = 74
        Me.lnkPaymentAcc.TabStop = False
        '
        'SingleDebitKryptonCheckBox
        '
        Me.SingleDebitKryptonCheckBox.AutoSize = True
        Me.SingleDebitKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.SingleDebitKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.GPBindingSource, "SinglePayment", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SingleDebitKryptonCheckBox.Location = New System.Drawing.Point(180, 179)
        Me.SingleDebitKryptonCheckBox.Name = "SingleDebitKryptonCheckBox"
        Me.SingleDebitKryptonCheckBox.Size = New System.Drawing.Size(82, 17)
        Me.SingleDebitKryptonCheckBox.TabIndex = 4
        Me.SingleDebitKryptonCheckBox.Text = "Single Debit"
        '
        'AmountDifferenceTextBox
        '
        Me.AmountDifferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AmountDifference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountDifferenceTextBox.Location = New System.Drawing.Point(314, 217)
        Me.AmountDifferenceTextBox.Name = "AmountDifferenceTextBox1"
        Me.AmountDifferenceTextBox.ReadOnly = True
        Me.AmountDifferenceTextBox.Size = New System.Drawing.Size(110, 23)
        Me.AmountDifferenceTextBox.TabIndex = 2
        '
        'AmountTextBox1
        '
        Me.AmountTextBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Red)
        Me.AmountTextBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.AmountTextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountTextBox1.Location = New System.Drawing.Point(180, 217)
        Me.AmountTextBox1.Name = "AmountTextBox1"
        Me.AmountTextBox1.Size = New System.Drawing.Size(128, 23)
        Me.AmountTextBox1.TabIndex = 5
        '
        'ReceivedAmountLabel1
        '
        Me.ReceivedAmountLabel1.AutoSize = True
        Me.ReceivedAmountLabel1.Location = New System.Drawing.Point(21, 220)
        Me.ReceivedAmountLabel1.Name = "ReceivedAmountLabel1"
        Me.ReceivedAmountLabel1.Size = New System.Drawing.Size(91, 13)
        Me.ReceivedAmountLabel1.TabIndex = 2
        Me.ReceivedAmountLabel1.Text = "Received Amount"
        '
        'DifferenceLabel1
        '
        Me.DifferenceLabel1.AutoSize = True
        Me.DifferenceLabel1.Location = New System.Drawing.Point(369, 192)
        Me.DifferenceLabel1.Name = "DifferenceLabel1"
        Me.DifferenceLabel1.Size = New System.Drawing.Size(57, 13)
        Me.DifferenceLabel1.TabIndex = 2
        Me.DifferenceLabel1.Text = "Difference"
        '
        'ExtDesc0TextBox
        '
        Me.ExtDesc0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDesc0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDesc0TextBox.Location = New System.Drawing.Point(180, 318)
        Me.ExtDesc0TextBox.Name = "ExtDesc0TextBox1"
        Me.ExtDesc0TextBox.Size = New System.Drawing.Size(309, 23)
        Me.ExtDesc0TextBox.TabIndex = 8
        '
        'ExtDesc0Label
        '
        Me.ExtDesc0Label.AutoSize = True
        Me.ExtDesc0Label.Location = New System.Drawing.Point(21, 328)
        Me.ExtDesc0Label.Name = "ExtDesc0Label1"
        Me.ExtDesc0Label.Size = New System.Drawing.Size(109, 13)
        Me.ExtDesc0Label.TabIndex = 2
        Me.ExtDesc0Label.Text = "Extended Description"
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(684, 144)
        Me.ConvCodeTextBox.MaxLength = 10
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox1"
        Me.ConvCodeTextBox.ReadOnly = True
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ConvCodeTextBox.TabIndex = 12
        '
        'ConvRateTextBox
        '
        Me.ConvRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateTextBox.Location = New System.Drawing.Point(674, 173)
        Me.ConvRateTextBox.Name = "ConvRateTextBox2"
        Me.ConvRateTextBox.Size = New System.Drawing.Size(110, 23)
        Me.ConvRateTextBox.TabIndex = 13
        '
        'ConvCodeLabel
        '
        Me.ConvCodeLabel.AutoSize = True
        Me.ConvCodeLabel.Location = New System.Drawing.Point(539, 147)
        Me.ConvCodeLabel.Name = "ConvCodeLabel1"
        Me.ConvCodeLabel.Size = New System.Drawing.Size(60, 13)
        Me.ConvCodeLabel.TabIndex = 2
        Me.ConvCodeLabel.Text = "Conv Code"
        '
        'ConvRateLabel
        '
        Me.ConvRateLabel.AutoSize = True
        Me.ConvRateLabel.Location = New System.Drawing.Point(539, 179)
        Me.ConvRateLabel.Name = "ConvRateLabel2"
        Me.ConvRateLabel.Size = New System.Drawing.Size(30, 13)
        Me.ConvRateLabel.TabIndex = 2
        Me.ConvRateLabel.Text = "Rate"
        '
        'GPNavigator
        '
        Me.GPNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.GPNavigator.Controls.Add(Me.navGeneral)
        Me.GPNavigator.Controls.Add(Me.navExtDesc)
        Me.GPNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GPNavigator.Location = New System.Drawing.Point(0, 0)
        Me.GPNavigator.Name = "GPNavigator"
        Me.GPNavigator.SelectedIndex = 0
        Me.GPNavigator.Size = New System.Drawing.Size(948, 612)
        Me.GPNavigator.TabIndex = 96
        '
        'navGeneral
        '
        Me.navGeneral.Controls.Add(Me.AmountTextBox1)
        Me.navGeneral.Controls.Add(Me.ExtDesc0Label)
        Me.navGeneral.Controls.Add(Me.ConvRateLabel)
        Me.navGeneral.Controls.Add(Me.ExtDesc0TextBox)
        Me.navGeneral.Controls.Add(Me.txtPaymentAcc)
        Me.navGeneral.Controls.Add(Me.KryptonLabel6)
        Me.navGeneral.Controls.Add(Me.ConvCodeLabel)
        Me.navGeneral.Controls.Add(Me.KryptonLabel7)
        Me.navGeneral.Controls.Add(Me.txtGainAcc)
        Me.navGeneral.Controls.Add(Me.KryptonLabel8)
        Me.navGeneral.Controls.Add(Me.ConvRateTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel9)
        Me.navGeneral.Controls.Add(Me.txtLossAcc)
        Me.navGeneral.Controls.Add(Me.KryptonLabel10)
        Me.navGeneral.Controls.Add(Me.ConvCodeTextBox)
        Me.navGeneral.Controls.Add(Me.KryptonLabel5)
        Me.navGeneral.Controls.Add(Me.DebitAcc)
        Me.navGeneral.Controls.Add(Me.KryptonLabel4)
        Me.navGeneral.Controls.Add(Me.GDCODE)
        Me.navGeneral.Controls.Add(Me.KryptonLabel2)
        Me.navGeneral.Controls.Add(Me.GainAcc)
        Me.navGeneral.Controls.Add(Me.KryptonLabel3)
        Me.navGeneral.Controls.Add(Me.DifferenceLabel1)
        Me.navGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navGeneral.Controls.Add(Me.LossAcc)
        Me.navGeneral.Controls.Add(Me.ReceivedAmountLabel1)
        Me.navGeneral.Controls.Add(Me.lbT9)
        Me.navGeneral.Controls.Add(Me.TransDate)
        Me.navGeneral.Controls.Add(Me.lbT8)
        Me.navGeneral.Controls.Add(Me.PeriodLabel)
        Me.navGeneral.Controls.Add(Me.lbT7)
        Me.navGeneral.Controls.Add(Me.AmountDifferenceTextBox)
        Me.navGeneral.Controls.Add(Me.lbT6)
        Me.navGeneral.Controls.Add(Me.Treference)
        Me.navGeneral.Controls.Add(Me.lbT5)
        Me.navGeneral.Controls.Add(Me.SingleDebitKryptonCheckBox)
        Me.navGeneral.Controls.Add(Me.T9Link)
        Me.navGeneral.Controls.Add(Me.TreferenceTextBox)
        Me.navGeneral.Controls.Add(Me.T4Link)
        Me.navGeneral.Controls.Add(Me.TransDateTextBox)
        Me.navGeneral.Controls.Add(Me.T8Link)
        Me.navGeneral.Controls.Add(Me.CodeTextBox)
        Me.navGeneral.Controls.Add(Me.T3Link)
        Me.navGeneral.Controls.Add(Me.DebitInfo)
        Me.navGeneral.Controls.Add(Me.T7Link)
        Me.navGeneral.Controls.Add(Me.lnkPaymentAcc)
        Me.navGeneral.Controls.Add(Me.T2Link)
        Me.navGeneral.Controls.Add(Me.KryptonLabel12)
        Me.navGeneral.Controls.Add(Me.T6Link)
        Me.navGeneral.Controls.Add(Me.QueryLink1)
        Me.navGeneral.Controls.Add(Me.T1Link)
        Me.navGeneral.Controls.Add(Me.KryptonLabel11)
        Me.navGeneral.Controls.Add(Me.T5Link)
        Me.navGeneral.Controls.Add(Me.lnkGainAcc)
        Me.navGeneral.Controls.Add(Me.T0Link)
        Me.navGeneral.Controls.Add(Me.lnkLossAcc)
        Me.navGeneral.Controls.Add(Me.lbT4)
        Me.navGeneral.Controls.Add(Me.TDate)
        Me.navGeneral.Controls.Add(Me.lbT3)
        Me.navGeneral.Controls.Add(Me.ForexDifferenceKryptonCheckBox)
        Me.navGeneral.Controls.Add(Me.lbT2)
        Me.navGeneral.Controls.Add(Me.PeriodTextBox)
        Me.navGeneral.Controls.Add(Me.lbT1)
        Me.navGeneral.Controls.Add(Me.KryptonLabel13)
        Me.navGeneral.Controls.Add(Me.lbT0)
        Me.navGeneral.Controls.Add(Me.AnalT4TextBox)
        Me.navGeneral.Controls.Add(Me.AnalConsolidation)
        Me.navGeneral.Controls.Add(Me.Descriptn)
        Me.navGeneral.Controls.Add(Me.AnalT9TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT0TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT8TextBox)
        Me.navGeneral.Controls.Add(Me.DescriptionTextBox)
        Me.navGeneral.Controls.Add(Me.AnalT7TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT1TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT6TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT2TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT5TextBox)
        Me.navGeneral.Controls.Add(Me.AnalT3TextBox)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(4, 22)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(940, 586)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'navExtDesc
        '
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn6Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn5Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn4Label)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn3Label2)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn2Label1)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn1Label1)
        Me.navExtDesc.Controls.Add(Me.TextBox5)
        Me.navExtDesc.Controls.Add(Me.TextBox4)
        Me.navExtDesc.Controls.Add(Me.TextBox3)
        Me.navExtDesc.Controls.Add(Me.TextBox2)
        Me.navExtDesc.Controls.Add(Me.TextBox1)
        Me.navExtDesc.Controls.Add(Me.ExtDescriptn1TextBox)
        Me.navExtDesc.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navExtDesc.Location = New System.Drawing.Point(4, 22)
        Me.navExtDesc.Name = "navExtDesc"
        Me.navExtDesc.Size = New System.Drawing.Size(940, 586)
        Me.navExtDesc.TabIndex = 1
        Me.navExtDesc.Text = "ExtDesc"
        '
        'ExtDescriptn6Label
        '
        Me.ExtDescriptn6Label.AutoSize = True
        Me.ExtDescriptn6Label.Location = New System.Drawing.Point(28, 189)
        Me.ExtDescriptn6Label.Name = "ExtDescriptn6Label"
        Me.ExtDescriptn6Label.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn6Label.TabIndex = 2
        Me.ExtDescriptn6Label.Text = "ExtDescriptn6"
        Me.ExtDescriptn6Label.Visible = False
        '
        'ExtDescriptn5Label
        '
        Me.ExtDescriptn5Label.AutoSize = True
        Me.ExtDescriptn5Label.Location = New System.Drawing.Point(28, 160)
        Me.ExtDescriptn5Label.Name = "ExtDescriptn5Label"
        Me.ExtDescriptn5Label.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn5Label.TabIndex = 2
        Me.ExtDescriptn5Label.Text = "ExtDescriptn5"
        Me.ExtDescriptn5Label.Visible = False
        '
        'ExtDescriptn4Label
        '
        Me.ExtDescriptn4Label.AutoSize = True
        Me.ExtDescriptn4Label.Location = New System.Drawing.Point(28, 131)
        Me.ExtDescriptn4Label.Name = "ExtDescriptn4Label"
        Me.ExtDescriptn4Label.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn4Label.TabIndex = 2
        Me.ExtDescriptn4Label.Text = "ExtDescriptn4"
        Me.ExtDescriptn4Label.Visible = False
        '
        'ExtDescriptn3Label2
        '
        Me.ExtDescriptn3Label2.AutoSize = True
        Me.ExtDescriptn3Label2.Location = New System.Drawing.Point(28, 102)
        Me.ExtDescriptn3Label2.Name = "ExtDescriptn3Label2"
        Me.ExtDescriptn3Label2.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn3Label2.TabIndex = 2
        Me.ExtDescriptn3Label2.Text = "ExtDescriptn3"
        Me.ExtDescriptn3Label2.Visible = False
        '
        'ExtDescriptn2Label1
        '
        Me.ExtDescriptn2Label1.AutoSize = True
        Me.ExtDescriptn2Label1.Location = New System.Drawing.Point(28, 73)
        Me.ExtDescriptn2Label1.Name = "ExtDescriptn2Label1"
        Me.ExtDescriptn2Label1.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn2Label1.TabIndex = 2
        Me.ExtDescriptn2Label1.Text = "ExtDescriptn2"
        Me.ExtDescriptn2Label1.Visible = False
        '
        'ExtDescriptn1Label1
        '
        Me.ExtDescriptn1Label1.AutoSize = True
        Me.ExtDescriptn1Label1.Location = New System.Drawing.Point(28, 44)
        Me.ExtDescriptn1Label1.Name = "ExtDescriptn1Label1"
        Me.ExtDescriptn1Label1.Size = New System.Drawing.Size(32, 13)
        Me.ExtDescriptn1Label1.TabIndex = 2
        Me.ExtDescriptn1Label1.Text = "ExtDescriptn1"
        Me.ExtDescriptn1Label1.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox5.Location = New System.Drawing.Point(211, 186)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(309, 23)
        Me.TextBox5.TabIndex = 7
        '
        'TextBox4
        '
        Me.TextBox4.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox4.Location = New System.Drawing.Point(211, 157)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(309, 23)
        Me.TextBox4.TabIndex = 7
        '
        'TextBox3
        '
        Me.TextBox3.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox3.Location = New System.Drawing.Point(211, 128)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(309, 23)
        Me.TextBox3.TabIndex = 7
        '
        'TextBox2
        '
        Me.TextBox2.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox2.Location = New System.Drawing.Point(211, 99)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(309, 23)
        Me.TextBox2.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TextBox1.Location = New System.Drawing.Point(211, 70)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(309, 23)
        Me.TextBox1.TabIndex = 7
        '
        'ExtDescriptn1TextBox
        '
        Me.ExtDescriptn1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "ExtDescriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtDescriptn1TextBox.Location = New System.Drawing.Point(211, 41)
        Me.ExtDescriptn1TextBox.Name = "ExtDescriptn1TextBox"
        Me.ExtDescriptn1TextBox.Size = New System.Drawing.Size(309, 23)
        Me.ExtDescriptn1TextBox.TabIndex = 7
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        Me.ErrorProvider1.DataSource = Me.GPBindingSource
        '
        'GDUI
        '
        Me.Location = New System.Drawing.Point(0, -124)
        Me.Size = New System.Drawing.Size(950, 654)
        Me.Part.ResumeLayout(False)
        CType(Me.GPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.commitpanel.ResumeLayout(False)
        Me.GPNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navExtDesc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Treference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LossAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GainAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DebitAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtLossAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtGainAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPaymentAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents DescriptionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GDCODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalConsolidation As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DebitInfo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TDate As velvatix.UI.CalendarLink
    Friend WithEvents lnkPaymentAcc As velvatix.UI.QueryLink
    Friend WithEvents lnkLossAcc As velvatix.UI.QueryLink
    Friend WithEvents lnkGainAcc As velvatix.UI.QueryLink
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents lbT0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents T4Link As velvatix.UI.QueryLink
    Friend WithEvents T3Link As velvatix.UI.QueryLink
    Friend WithEvents T2Link As velvatix.UI.QueryLink
    Friend WithEvents T1Link As velvatix.UI.QueryLink
    Friend WithEvents lbT9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents T9Link As velvatix.UI.QueryLink
    Friend WithEvents T8Link As velvatix.UI.QueryLink
    Friend WithEvents T7Link As velvatix.UI.QueryLink
    Friend WithEvents T6Link As velvatix.UI.QueryLink
    Friend WithEvents T5Link As velvatix.UI.QueryLink
    Friend WithEvents ForexDifferenceKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents commitpanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnGenerate As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SingleDebitKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AmountTextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountDifferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DifferenceLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceivedAmountLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDesc0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GPNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navExtDesc As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExtDescriptn1Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn3Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtDescriptn2Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
