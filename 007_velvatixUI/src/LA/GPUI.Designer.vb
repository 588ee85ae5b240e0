Imports Gizmox.WebGUI.Forms
Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPUI
    Inherits velvatix.UI.UIPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtPaymentAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.GPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.txtGainAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLossAcc = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbPaymentAcc = New Gizmox.WebGUI.Forms.Label()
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
        Me.GPCode = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.AnalConsolidation = New Gizmox.WebGUI.Forms.Label()
        Me.PaymentInfo = New Gizmox.WebGUI.Forms.Label()
        Me.TDate = New velvatix.UI.CalendarLink()
        Me.lbT0 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT3 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT4 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT5 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT6 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT7 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT8 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lbT9 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.ForexDifferenceKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnGenerate = New Gizmox.WebGUI.Forms.Button()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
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
        Me.lnkPaymentAcc = New velvatix.UI.QueryLink()
        Me.SinglePaymentKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ErrorProvider1 = New Gizmox.WebGUI.Forms.ErrorProvider(Me.components)
        Me.Part.SuspendLayout()
        CType(Me.GPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.AutoSize = True
        Me.Part.Controls.Add(Me.SinglePaymentKryptonCheckBox)
        Me.Part.Controls.Add(Me.KryptonLabel6)
        Me.Part.Controls.Add(Me.KryptonLabel7)
        Me.Part.Controls.Add(Me.KryptonLabel8)
        Me.Part.Controls.Add(Me.KryptonLabel9)
        Me.Part.Controls.Add(Me.KryptonLabel12)
        Me.Part.Controls.Add(Me.KryptonLabel11)
        Me.Part.Controls.Add(Me.KryptonLabel10)
        Me.Part.Controls.Add(Me.KryptonLabel5)
        Me.Part.Controls.Add(Me.KryptonLabel4)
        Me.Part.Controls.Add(Me.KryptonLabel2)
        Me.Part.Controls.Add(Me.KryptonLabel3)
        Me.Part.Controls.Add(Me.KryptonLabel13)
        Me.Part.Controls.Add(Me.KryptonLabel1)
        Me.Part.Controls.Add(Me.QueryLink1)
        Me.Part.Controls.Add(Me.PeriodTextBox)
        Me.Part.Controls.Add(Me.KryptonPanel1)
        Me.Part.Controls.Add(Me.ForexDifferenceKryptonCheckBox)
        Me.Part.Controls.Add(Me.lbT9)
        Me.Part.Controls.Add(Me.lbT4)
        Me.Part.Controls.Add(Me.lbT8)
        Me.Part.Controls.Add(Me.lbT3)
        Me.Part.Controls.Add(Me.lbT7)
        Me.Part.Controls.Add(Me.lbT2)
        Me.Part.Controls.Add(Me.lbT6)
        Me.Part.Controls.Add(Me.lbT1)
        Me.Part.Controls.Add(Me.lbT5)
        Me.Part.Controls.Add(Me.lbT0)
        Me.Part.Controls.Add(Me.T9Link)
        Me.Part.Controls.Add(Me.T4Link)
        Me.Part.Controls.Add(Me.T8Link)
        Me.Part.Controls.Add(Me.T3Link)
        Me.Part.Controls.Add(Me.T7Link)
        Me.Part.Controls.Add(Me.T2Link)
        Me.Part.Controls.Add(Me.T6Link)
        Me.Part.Controls.Add(Me.T1Link)
        Me.Part.Controls.Add(Me.T5Link)
        Me.Part.Controls.Add(Me.T0Link)
        Me.Part.Controls.Add(Me.TDate)
        Me.Part.Controls.Add(Me.lnkLossAcc)
        Me.Part.Controls.Add(Me.lnkGainAcc)
        Me.Part.Controls.Add(Me.lnkPaymentAcc)
        Me.Part.Controls.Add(Me.PaymentInfo)
        Me.Part.Controls.Add(Me.AnalConsolidation)
        Me.Part.Controls.Add(Me.AnalT9TextBox)
        Me.Part.Controls.Add(Me.AnalT8TextBox)
        Me.Part.Controls.Add(Me.AnalT7TextBox)
        Me.Part.Controls.Add(Me.AnalT6TextBox)
        Me.Part.Controls.Add(Me.AnalT5TextBox)
        Me.Part.Controls.Add(Me.AnalT4TextBox)
        Me.Part.Controls.Add(Me.AnalT3TextBox)
        Me.Part.Controls.Add(Me.AnalT2TextBox)
        Me.Part.Controls.Add(Me.AnalT1TextBox)
        Me.Part.Controls.Add(Me.DescriptionTextBox)
        Me.Part.Controls.Add(Me.CodeTextBox)
        Me.Part.Controls.Add(Me.AnalT0TextBox)
        Me.Part.Controls.Add(Me.TransDateTextBox)
        Me.Part.Controls.Add(Me.TreferenceTextBox)
        Me.Part.Controls.Add(Me.Treference)
        Me.Part.Controls.Add(Me.PeriodLabel)
        Me.Part.Controls.Add(Me.TransDate)
        Me.Part.Controls.Add(Me.LossAcc)
        Me.Part.Controls.Add(Me.GainAcc)
        Me.Part.Controls.Add(Me.Descriptn)
        Me.Part.Controls.Add(Me.GPCode)
        Me.Part.Controls.Add(Me.lbPaymentAcc)
        Me.Part.Controls.Add(Me.txtLossAcc)
        Me.Part.Controls.Add(Me.txtGainAcc)
        Me.Part.Controls.Add(Me.txtPaymentAcc)
        Me.Part.Size = New System.Drawing.Size(1020, 655)
        '
        'txtPaymentAcc
        '
        Me.txtPaymentAcc.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "PaymentAccnt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtPaymentAcc.Location = New System.Drawing.Point(187, 86)
        Me.txtPaymentAcc.MaxLength = 10
        Me.txtPaymentAcc.Name = "txtPaymentAcc"
        Me.txtPaymentAcc.Size = New System.Drawing.Size(128, 23)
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
        Me.txtGainAcc.Location = New System.Drawing.Point(674, 114)
        Me.txtGainAcc.MaxLength = 10
        Me.txtGainAcc.Name = "txtGainAcc"
        Me.txtGainAcc.Size = New System.Drawing.Size(100, 23)
        Me.txtGainAcc.TabIndex = 7
        '
        'txtLossAcc
        '
        Me.txtLossAcc.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "LossAccount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.txtLossAcc.Location = New System.Drawing.Point(674, 141)
        Me.txtLossAcc.MaxLength = 10
        Me.txtLossAcc.Multiline = True
        Me.txtLossAcc.Name = "txtLossAcc"
        Me.txtLossAcc.Size = New System.Drawing.Size(100, 20)
        Me.txtLossAcc.TabIndex = 8
        '
        'lbPaymentAcc
        '
        Me.lbPaymentAcc.AutoSize = True
        Me.lbPaymentAcc.Location = New System.Drawing.Point(23, 87)
        Me.lbPaymentAcc.Name = "lbPaymentAcc"
        Me.lbPaymentAcc.Size = New System.Drawing.Size(124, 20)
        Me.lbPaymentAcc.TabIndex = 2
        Me.lbPaymentAcc.Text = "Payment Account"
        '
        'GainAcc
        '
        Me.GainAcc.AutoSize = True
        Me.GainAcc.Location = New System.Drawing.Point(491, 117)
        Me.GainAcc.Name = "GainAcc"
        Me.GainAcc.Size = New System.Drawing.Size(151, 20)
        Me.GainAcc.TabIndex = 2
        Me.GainAcc.Text = "FOREX Gain Account"
        '
        'LossAcc
        '
        Me.LossAcc.AutoSize = True
        Me.LossAcc.Location = New System.Drawing.Point(491, 141)
        Me.LossAcc.Name = "LossAcc"
        Me.LossAcc.Size = New System.Drawing.Size(151, 20)
        Me.LossAcc.TabIndex = 2
        Me.LossAcc.Text = "FOREX Loss Account"
        '
        'Treference
        '
        Me.Treference.AutoSize = True
        Me.Treference.Location = New System.Drawing.Point(23, 143)
        Me.Treference.Name = "Treference"
        Me.Treference.Size = New System.Drawing.Size(157, 20)
        Me.Treference.TabIndex = 2
        Me.Treference.Text = "Transaction Reference"
        '
        'TreferenceTextBox
        '
        Me.TreferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Treference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TreferenceTextBox.Location = New System.Drawing.Point(187, 141)
        Me.TreferenceTextBox.MaxLength = 10
        Me.TreferenceTextBox.Name = "TreferenceTextBox"
        Me.TreferenceTextBox.Size = New System.Drawing.Size(128, 23)
        Me.TreferenceTextBox.TabIndex = 2
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(187, 199)
        Me.TransDateTextBox.MaxLength = 10
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(128, 23)
        Me.TransDateTextBox.TabIndex = 4
        Me.TransDateTextBox.Tag = ""
        '
        'TransDate
        '
        Me.TransDate.AutoSize = True
        Me.TransDate.Location = New System.Drawing.Point(23, 201)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.Size = New System.Drawing.Size(121, 20)
        Me.TransDate.TabIndex = 2
        Me.TransDate.Text = "Transaction Date"
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(187, 327)
        Me.AnalT0TextBox.MaxLength = 15
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT0TextBox.TabIndex = 10
        '
        'CodeTextBox
        '
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(185, 6)
        Me.CodeTextBox.MaxLength = 5
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CodeTextBox.TabIndex = 0
        Me.CodeTextBox.Visible = False
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Description", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(187, 170)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(442, 23)
        Me.DescriptionTextBox.TabIndex = 3
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(187, 358)
        Me.AnalT1TextBox.MaxLength = 15
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT1TextBox.TabIndex = 11
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(187, 390)
        Me.AnalT2TextBox.MaxLength = 15
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT2TextBox.TabIndex = 12
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(187, 424)
        Me.AnalT3TextBox.MaxLength = 15
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT3TextBox.TabIndex = 13
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(187, 456)
        Me.AnalT4TextBox.MaxLength = 15
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT4TextBox.TabIndex = 14
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(674, 329)
        Me.AnalT5TextBox.MaxLength = 15
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT5TextBox.TabIndex = 15
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(674, 357)
        Me.AnalT6TextBox.MaxLength = 15
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT6TextBox.TabIndex = 16
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(674, 390)
        Me.AnalT7TextBox.MaxLength = 15
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT7TextBox.TabIndex = 17
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(674, 423)
        Me.AnalT8TextBox.MaxLength = 15
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT8TextBox.TabIndex = 18
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(674, 457)
        Me.AnalT9TextBox.MaxLength = 15
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT9TextBox.TabIndex = 19
        '
        'GPCode
        '
        Me.GPCode.AutoSize = True
        Me.GPCode.Location = New System.Drawing.Point(28, 7)
        Me.GPCode.Name = "GPCode"
        Me.GPCode.Size = New System.Drawing.Size(46, 20)
        Me.GPCode.TabIndex = 2
        Me.GPCode.Text = "Code"
        Me.GPCode.Visible = False
        '
        'Descriptn
        '
        Me.Descriptn.AutoSize = True
        Me.Descriptn.Location = New System.Drawing.Point(23, 171)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(83, 20)
        Me.Descriptn.TabIndex = 2
        Me.Descriptn.Text = "Description"
        '
        'AnalConsolidation
        '
        Me.AnalConsolidation.AutoSize = True
        Me.AnalConsolidation.CustomStyle = "stTitle"
        Me.AnalConsolidation.Location = New System.Drawing.Point(23, 280)
        Me.AnalConsolidation.Name = "AnalConsolidation"
        Me.AnalConsolidation.Size = New System.Drawing.Size(307, 30)
        Me.AnalConsolidation.TabIndex = 73
        Me.AnalConsolidation.Text = "Analysis Code Consolidation"
        '
        'PaymentInfo
        '
        Me.PaymentInfo.AutoSize = True
        Me.PaymentInfo.CustomStyle = "stTitle"
        Me.PaymentInfo.Location = New System.Drawing.Point(23, 35)
        Me.PaymentInfo.Name = "PaymentInfo"
        Me.PaymentInfo.Size = New System.Drawing.Size(149, 30)
        Me.PaymentInfo.TabIndex = 73
        Me.PaymentInfo.Text = "Payment Info"
        '
        'TDate
        '
        Me.TDate.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TDate.BackColor = System.Drawing.Color.Transparent
        Me.TDate.DateTextBox = Me.TransDateTextBox
        Me.TDate.LinkLabel = Me.TransDate
        Me.TDate.Location = New System.Drawing.Point(315, 199)
        Me.TDate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TDate.Name = "TDate"
        Me.TDate.Size = New System.Drawing.Size(22, 22)
        Me.TDate.TabIndex = 75
        Me.TDate.TabStop = False
        '
        'lbT0
        '
        Me.lbT0.AutoSize = True
        Me.lbT0.ClientMode = False
        Me.lbT0.LinkColor = System.Drawing.Color.Blue
        Me.lbT0.Location = New System.Drawing.Point(31, 329)
        Me.lbT0.Name = "lbT0"
        Me.lbT0.Size = New System.Drawing.Size(116, 20)
        Me.lbT0.TabIndex = 77
        Me.lbT0.TabStop = True
        Me.lbT0.Text = "Analysis Code T"
        '
        'lbT1
        '
        Me.lbT1.AutoSize = True
        Me.lbT1.ClientMode = False
        Me.lbT1.LinkColor = System.Drawing.Color.Blue
        Me.lbT1.Location = New System.Drawing.Point(29, 360)
        Me.lbT1.Name = "lbT1"
        Me.lbT1.Size = New System.Drawing.Size(116, 20)
        Me.lbT1.TabIndex = 77
        Me.lbT1.TabStop = True
        Me.lbT1.Text = "Analysis Code T"
        '
        'lbT2
        '
        Me.lbT2.AutoSize = True
        Me.lbT2.ClientMode = False
        Me.lbT2.LinkColor = System.Drawing.Color.Blue
        Me.lbT2.Location = New System.Drawing.Point(29, 390)
        Me.lbT2.Name = "lbT2"
        Me.lbT2.Size = New System.Drawing.Size(116, 20)
        Me.lbT2.TabIndex = 77
        Me.lbT2.TabStop = True
        Me.lbT2.Text = "Analysis Code T"
        '
        'lbT3
        '
        Me.lbT3.AutoSize = True
        Me.lbT3.ClientMode = False
        Me.lbT3.LinkColor = System.Drawing.Color.Blue
        Me.lbT3.Location = New System.Drawing.Point(29, 426)
        Me.lbT3.Name = "lbT3"
        Me.lbT3.Size = New System.Drawing.Size(116, 20)
        Me.lbT3.TabIndex = 77
        Me.lbT3.TabStop = True
        Me.lbT3.Text = "Analysis Code T"
        '
        'lbT4
        '
        Me.lbT4.AutoSize = True
        Me.lbT4.ClientMode = False
        Me.lbT4.LinkColor = System.Drawing.Color.Blue
        Me.lbT4.Location = New System.Drawing.Point(29, 456)
        Me.lbT4.Name = "lbT4"
        Me.lbT4.Size = New System.Drawing.Size(116, 20)
        Me.lbT4.TabIndex = 77
        Me.lbT4.TabStop = True
        Me.lbT4.Text = "Analysis Code T"
        '
        'lbT5
        '
        Me.lbT5.AutoSize = True
        Me.lbT5.ClientMode = False
        Me.lbT5.LinkColor = System.Drawing.Color.Blue
        Me.lbT5.Location = New System.Drawing.Point(515, 329)
        Me.lbT5.Name = "lbT5"
        Me.lbT5.Size = New System.Drawing.Size(116, 20)
        Me.lbT5.TabIndex = 77
        Me.lbT5.TabStop = True
        Me.lbT5.Text = "Analysis Code T"
        '
        'lbT6
        '
        Me.lbT6.AutoSize = True
        Me.lbT6.ClientMode = False
        Me.lbT6.LinkColor = System.Drawing.Color.Blue
        Me.lbT6.Location = New System.Drawing.Point(515, 358)
        Me.lbT6.Name = "lbT6"
        Me.lbT6.Size = New System.Drawing.Size(116, 20)
        Me.lbT6.TabIndex = 77
        Me.lbT6.TabStop = True
        Me.lbT6.Text = "Analysis Code T"
        '
        'lbT7
        '
        Me.lbT7.AutoSize = True
        Me.lbT7.ClientMode = False
        Me.lbT7.LinkColor = System.Drawing.Color.Blue
        Me.lbT7.Location = New System.Drawing.Point(515, 393)
        Me.lbT7.Name = "lbT7"
        Me.lbT7.Size = New System.Drawing.Size(116, 20)
        Me.lbT7.TabIndex = 77
        Me.lbT7.TabStop = True
        Me.lbT7.Text = "Analysis Code T"
        '
        'lbT8
        '
        Me.lbT8.AutoSize = True
        Me.lbT8.ClientMode = False
        Me.lbT8.LinkColor = System.Drawing.Color.Blue
        Me.lbT8.Location = New System.Drawing.Point(515, 424)
        Me.lbT8.Name = "lbT8"
        Me.lbT8.Size = New System.Drawing.Size(116, 20)
        Me.lbT8.TabIndex = 77
        Me.lbT8.TabStop = True
        Me.lbT8.Text = "Analysis Code T"
        '
        'lbT9
        '
        Me.lbT9.AutoSize = True
        Me.lbT9.ClientMode = False
        Me.lbT9.LinkColor = System.Drawing.Color.Blue
        Me.lbT9.Location = New System.Drawing.Point(515, 455)
        Me.lbT9.Name = "lbT9"
        Me.lbT9.Size = New System.Drawing.Size(116, 20)
        Me.lbT9.TabIndex = 77
        Me.lbT9.TabStop = True
        Me.lbT9.Text = "Analysis Code T"
        '
        'ForexDifferenceKryptonCheckBox
        '
        Me.ForexDifferenceKryptonCheckBox.AutoSize = True
        Me.ForexDifferenceKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ForexDifferenceKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.GPBindingSource, "ForexDifference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForexDifferenceKryptonCheckBox.Location = New System.Drawing.Point(674, 87)
        Me.ForexDifferenceKryptonCheckBox.Name = "ForexDifferenceKryptonCheckBox"
        Me.ForexDifferenceKryptonCheckBox.Size = New System.Drawing.Size(131, 20)
        Me.ForexDifferenceKryptonCheckBox.TabIndex = 6
        Me.ForexDifferenceKryptonCheckBox.Text = "Forex Difference"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnGenerate)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 577)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(1018, 45)
        Me.KryptonPanel1.TabIndex = 78
        '
        'btnGenerate
        '
        Me.btnGenerate.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnGenerate.Location = New System.Drawing.Point(885, 0)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(133, 45)
        Me.btnGenerate.TabIndex = 0
        Me.btnGenerate.Text = "Generate"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(804, 460)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 89
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(325, 459)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(184, 23)
        Me.KryptonLabel5.TabIndex = 84
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(804, 425)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 90
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(325, 427)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(184, 26)
        Me.KryptonLabel4.TabIndex = 85
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(804, 393)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 88
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(325, 393)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(184, 28)
        Me.KryptonLabel3.TabIndex = 81
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(804, 361)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 86
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(325, 361)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(184, 26)
        Me.KryptonLabel2.TabIndex = 83
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(804, 330)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 87
        Me.KryptonLabel10.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(325, 327)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(184, 28)
        Me.KryptonLabel1.TabIndex = 82
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(804, 141)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel12.TabIndex = 87
        Me.KryptonLabel12.Text = "..."
        Me.KryptonLabel12.Visible = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(804, 116)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 87
        Me.KryptonLabel11.Text = "..."
        Me.KryptonLabel11.Visible = False
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.GPBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(187, 227)
        Me.PeriodTextBox.MaxLength = 10
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(128, 23)
        Me.PeriodTextBox.TabIndex = 5
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.Location = New System.Drawing.Point(23, 230)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(53, 20)
        Me.PeriodLabel.TabIndex = 2
        Me.PeriodLabel.Text = "Period"
        '
        'BindingSourceRefresh1
        '
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(343, 86)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(184, 28)
        Me.KryptonLabel13.TabIndex = 82
        Me.KryptonLabel13.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "Period"
        Me.QueryLink1.LinkTextBox = Me.PeriodTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(321, 230)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Period"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 80
        Me.QueryLink1.TabStop = False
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
        Me.T9Link.Location = New System.Drawing.Point(776, 455)
        Me.T9Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T9Link.Name = "T9Link"
        Me.T9Link.Prompt = "Preset T9"
        Me.T9Link.Size = New System.Drawing.Size(29, 27)
        Me.T9Link.TabIndex = 76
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
        Me.T4Link.Location = New System.Drawing.Point(293, 460)
        Me.T4Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T4Link.Name = "T4Link"
        Me.T4Link.Prompt = "Preset T4"
        Me.T4Link.Size = New System.Drawing.Size(29, 21)
        Me.T4Link.TabIndex = 76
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
        Me.T8Link.Location = New System.Drawing.Point(776, 423)
        Me.T8Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T8Link.Name = "T8Link"
        Me.T8Link.Prompt = "Preset T8"
        Me.T8Link.Size = New System.Drawing.Size(29, 22)
        Me.T8Link.TabIndex = 76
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
        Me.T3Link.Location = New System.Drawing.Point(293, 423)
        Me.T3Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T3Link.Name = "T3Link"
        Me.T3Link.Prompt = "Preset T3"
        Me.T3Link.Size = New System.Drawing.Size(29, 21)
        Me.T3Link.TabIndex = 76
        Me.T3Link.TabStop = False
        '
        'T7Link
        '
        Me.T7Link.AutoSize = True
        Me.T7Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T7Link.BackColor = System.Drawing.Color.Transparent
        Me.T7Link.DescriptionLabel = Me.KryptonLabel8
        Me.T7Link.DescriptionTextBox = Nothing
        Me.T7Link.LinkLabel = Me.lbT7
        Me.T7Link.LinkSourceCode = "T7"
        Me.T7Link.LinkTextBox = Me.AnalT7TextBox
        Me.T7Link.Location = New System.Drawing.Point(776, 392)
        Me.T7Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T7Link.Name = "T7Link"
        Me.T7Link.Prompt = "Preset T7"
        Me.T7Link.Size = New System.Drawing.Size(29, 20)
        Me.T7Link.TabIndex = 76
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
        Me.T2Link.Location = New System.Drawing.Point(293, 391)
        Me.T2Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T2Link.Name = "T2Link"
        Me.T2Link.Prompt = "Preset T2"
        Me.T2Link.Size = New System.Drawing.Size(29, 21)
        Me.T2Link.TabIndex = 76
        Me.T2Link.TabStop = False
        '
        'T6Link
        '
        Me.T6Link.AutoSize = True
        Me.T6Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.T6Link.BackColor = System.Drawing.Color.Transparent
        Me.T6Link.DescriptionLabel = Me.KryptonLabel9
        Me.T6Link.DescriptionTextBox = Nothing
        Me.T6Link.LinkLabel = Me.lbT6
        Me.T6Link.LinkSourceCode = "T6"
        Me.T6Link.LinkTextBox = Me.AnalT6TextBox
        Me.T6Link.Location = New System.Drawing.Point(776, 359)
        Me.T6Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T6Link.Name = "T6Link"
        Me.T6Link.Prompt = "Preset T6"
        Me.T6Link.Size = New System.Drawing.Size(29, 20)
        Me.T6Link.TabIndex = 76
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
        Me.T1Link.Location = New System.Drawing.Point(293, 359)
        Me.T1Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T1Link.Name = "T1Link"
        Me.T1Link.Prompt = "Preset T1"
        Me.T1Link.Size = New System.Drawing.Size(29, 23)
        Me.T1Link.TabIndex = 76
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
        Me.T5Link.Location = New System.Drawing.Point(776, 330)
        Me.T5Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T5Link.Name = "T5Link"
        Me.T5Link.Prompt = "Preset T5"
        Me.T5Link.Size = New System.Drawing.Size(29, 21)
        Me.T5Link.TabIndex = 76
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
        Me.T0Link.Location = New System.Drawing.Point(293, 327)
        Me.T0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.T0Link.Name = "T0Link"
        Me.T0Link.Prompt = "Preset T0"
        Me.T0Link.Size = New System.Drawing.Size(29, 21)
        Me.T0Link.TabIndex = 76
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
        Me.lnkLossAcc.Location = New System.Drawing.Point(776, 141)
        Me.lnkLossAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkLossAcc.Name = "lnkLossAcc"
        Me.lnkLossAcc.Prompt = ""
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
        Me.lnkGainAcc.Location = New System.Drawing.Point(776, 113)
        Me.lnkGainAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkGainAcc.Name = "lnkGainAcc"
        Me.lnkGainAcc.Prompt = ""
        Me.lnkGainAcc.Size = New System.Drawing.Size(29, 20)
        Me.lnkGainAcc.TabIndex = 74
        Me.lnkGainAcc.TabStop = False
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
        Me.lnkPaymentAcc.Location = New System.Drawing.Point(321, 87)
        Me.lnkPaymentAcc.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkPaymentAcc.Name = "lnkPaymentAcc"
        Me.lnkPaymentAcc.Prompt = ""
        Me.lnkPaymentAcc.Size = New System.Drawing.Size(29, 22)
        Me.lnkPaymentAcc.TabIndex = 74
        Me.lnkPaymentAcc.TabStop = False
        '
        'SinglePaymentKryptonCheckBox
        '
        Me.SinglePaymentKryptonCheckBox.AutoSize = True
        Me.SinglePaymentKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.SinglePaymentKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.GPBindingSource, "SinglePayment", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SinglePaymentKryptonCheckBox.Location = New System.Drawing.Point(674, 227)
        Me.SinglePaymentKryptonCheckBox.Name = "SinglePaymentKryptonCheckBox"
        Me.SinglePaymentKryptonCheckBox.Size = New System.Drawing.Size(125, 20)
        Me.SinglePaymentKryptonCheckBox.TabIndex = 9
        Me.SinglePaymentKryptonCheckBox.Text = "Single Payment"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkRate = 3
        Me.ErrorProvider1.BlinkStyle = Gizmox.WebGUI.Forms.ErrorBlinkStyle.BlinkIfDifferentError
        '
        'GPUI
        '
        Me.Size = New System.Drawing.Size(1020, 655)
        Me.Part.ResumeLayout(False)
        CType(Me.GPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Treference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LossAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GainAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbPaymentAcc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtLossAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtGainAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPaymentAcc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TreferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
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
    Friend WithEvents GPCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalConsolidation As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymentInfo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lnkPaymentAcc As velvatix.UI.QueryLink
    Friend WithEvents TDate As velvatix.UI.CalendarLink
    Friend WithEvents T0Link As velvatix.UI.QueryLink
    Friend WithEvents lbT9 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT4 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT8 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT3 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT7 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT6 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT5 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents lbT0 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents T9Link As velvatix.UI.QueryLink
    Friend WithEvents T4Link As velvatix.UI.QueryLink
    Friend WithEvents T8Link As velvatix.UI.QueryLink
    Friend WithEvents T3Link As velvatix.UI.QueryLink
    Friend WithEvents T7Link As velvatix.UI.QueryLink
    Friend WithEvents T2Link As velvatix.UI.QueryLink
    Friend WithEvents T6Link As velvatix.UI.QueryLink
    Friend WithEvents T1Link As velvatix.UI.QueryLink
    Friend WithEvents T5Link As velvatix.UI.QueryLink
    Friend WithEvents lnkLossAcc As velvatix.UI.QueryLink
    Friend WithEvents lnkGainAcc As velvatix.UI.QueryLink
    Friend WithEvents ForexDifferenceKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnGenerate As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents KryptonLabel13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SinglePaymentKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ErrorProvider1 As Gizmox.WebGUI.Forms.ErrorProvider
End Class
End Namespace
