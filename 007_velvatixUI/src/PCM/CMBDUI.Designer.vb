Imports velvatix.BO

Namespace PCM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CMBDUI
    Inherits velvatix.UI.UIGenPart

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
        Me.BudgetQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CommitmentQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PaymentQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ForecastQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DtaSourceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.SumByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.ParameterLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.BILevelLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EfcQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PaidQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.OrderRefLabel = New Gizmox.WebGUI.Forms.Label()
        Me.VowdQDLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.BudgetQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CMBDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BudgetSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommitmentQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommitmentSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymentQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymentSumTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ForecastQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ForecastSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.BdgQueryLink = New velvatix.UI.QueryLink()
        Me.CmtQueryLink = New velvatix.UI.QueryLink()
        Me.PaymentLink = New velvatix.UI.QueryLink()
        Me.FrcQueryLink = New velvatix.UI.QueryLink()
        Me.ParameterKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BILevelKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EfcQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EfcSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaidQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaidSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EfcLink = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.PaidLink = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.OrderRefKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OrderRefLink = New velvatix.UI.QueryLink()
        Me.VowdQDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VowdSumKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VowdLink = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.CMBDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.VowdSumKryptonTextBox)
        Me.WP.Controls.Add(Me.VowdQDLabel)
        Me.WP.Controls.Add(Me.VowdQDTextBox)
        Me.WP.Controls.Add(Me.OrderRefLabel)
        Me.WP.Controls.Add(Me.OrderRefKryptonTextBox)
        Me.WP.Controls.Add(Me.PaidSumKryptonTextBox)
        Me.WP.Controls.Add(Me.PaidQDLabel)
        Me.WP.Controls.Add(Me.PaidQDTextBox)
        Me.WP.Controls.Add(Me.EfcSumKryptonTextBox)
        Me.WP.Controls.Add(Me.EfcQDLabel)
        Me.WP.Controls.Add(Me.EfcQDTextBox)
        Me.WP.Controls.Add(Me.BILevelLabel)
        Me.WP.Controls.Add(Me.BILevelKryptonTextBox)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.ParameterLabel)
        Me.WP.Controls.Add(Me.ParameterKryptonTextBox)
        Me.WP.Controls.Add(Me.FrcQueryLink)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.PaidLink)
        Me.WP.Controls.Add(Me.PaymentLink)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.EfcLink)
        Me.WP.Controls.Add(Me.VowdLink)
        Me.WP.Controls.Add(Me.OrderRefLink)
        Me.WP.Controls.Add(Me.CmtQueryLink)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.BdgQueryLink)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.ForecastSumKryptonTextBox)
        Me.WP.Controls.Add(Me.ForecastQDLabel)
        Me.WP.Controls.Add(Me.ForecastQDTextBox)
        Me.WP.Controls.Add(Me.PaymentSumTextBox)
        Me.WP.Controls.Add(Me.PaymentQDLabel)
        Me.WP.Controls.Add(Me.PaymentQDTextBox)
        Me.WP.Controls.Add(Me.CommitmentSumKryptonTextBox)
        Me.WP.Controls.Add(Me.CommitmentQDLabel)
        Me.WP.Controls.Add(Me.CommitmentQDTextBox)
        Me.WP.Controls.Add(Me.BudgetSumKryptonTextBox)
        Me.WP.Controls.Add(Me.SumByLabel)
        Me.WP.Controls.Add(Me.DescriptnLabel2)
        Me.WP.Controls.Add(Me.DtaSourceLabel)
        Me.WP.Controls.Add(Me.BudgetQDLabel)
        Me.WP.Controls.Add(Me.BudgetQDTextBox)
        Me.WP.Size = New System.Drawing.Size(919, 529)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(921, 606)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'BudgetQDLabel
        '
        Me.BudgetQDLabel.AutoSize = True
        Me.BudgetQDLabel.Location = New System.Drawing.Point(42, 50)
        Me.BudgetQDLabel.Name = "BudgetQDLabel"
        Me.BudgetQDLabel.Size = New System.Drawing.Size(86, 20)
        Me.BudgetQDLabel.TabIndex = 0
        Me.BudgetQDLabel.Text = "Budget QD:"
        '
        'CommitmentQDLabel
        '
        Me.CommitmentQDLabel.AutoSize = True
        Me.CommitmentQDLabel.Location = New System.Drawing.Point(42, 108)
        Me.CommitmentQDLabel.Name = "CommitmentQDLabel"
        Me.CommitmentQDLabel.Size = New System.Drawing.Size(122, 20)
        Me.CommitmentQDLabel.TabIndex = 4
        Me.CommitmentQDLabel.Text = "Commitment QD:"
        '
        'PaymentQDLabel
        '
        Me.PaymentQDLabel.AutoSize = True
        Me.PaymentQDLabel.Location = New System.Drawing.Point(42, 199)
        Me.PaymentQDLabel.Name = "PaymentQDLabel"
        Me.PaymentQDLabel.Size = New System.Drawing.Size(98, 20)
        Me.PaymentQDLabel.TabIndex = 8
        Me.PaymentQDLabel.Text = "Payment QD:"
        '
        'ForecastQDLabel
        '
        Me.ForecastQDLabel.AutoSize = True
        Me.ForecastQDLabel.Location = New System.Drawing.Point(42, 259)
        Me.ForecastQDLabel.Name = "ForecastQDLabel"
        Me.ForecastQDLabel.Size = New System.Drawing.Size(97, 20)
        Me.ForecastQDLabel.TabIndex = 12
        Me.ForecastQDLabel.Text = "Forecast QD:"
        '
        'DtaSourceLabel
        '
        Me.DtaSourceLabel.AutoSize = True
        Me.DtaSourceLabel.CustomStyle = "stTitle"
        Me.DtaSourceLabel.Location = New System.Drawing.Point(31, 7)
        Me.DtaSourceLabel.Name = "DtaSourceLabel"
        Me.DtaSourceLabel.Size = New System.Drawing.Size(141, 30)
        Me.DtaSourceLabel.TabIndex = 0
        Me.DtaSourceLabel.Text = "Data Source"
        '
        'DescriptnLabel2
        '
        Me.DescriptnLabel2.AutoSize = True
        Me.DescriptnLabel2.Location = New System.Drawing.Point(331, 17)
        Me.DescriptnLabel2.Name = "DescriptnLabel2"
        Me.DescriptnLabel2.Size = New System.Drawing.Size(83, 20)
        Me.DescriptnLabel2.TabIndex = 0
        Me.DescriptnLabel2.Text = "Description"
        '
        'SumByLabel
        '
        Me.SumByLabel.AutoSize = True
        Me.SumByLabel.Location = New System.Drawing.Point(649, 17)
        Me.SumByLabel.Name = "SumByLabel"
        Me.SumByLabel.Size = New System.Drawing.Size(61, 20)
        Me.SumByLabel.TabIndex = 0
        Me.SumByLabel.Text = "Sum By"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(327, 53)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel5.TabIndex = 95
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(327, 111)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel1.TabIndex = 95
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(327, 202)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel2.TabIndex = 95
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(327, 262)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel3.TabIndex = 95
        Me.KryptonLabel3.Text = "..."
        '
        'ParameterLabel
        '
        Me.ParameterLabel.AutoSize = True
        Me.ParameterLabel.Location = New System.Drawing.Point(42, 288)
        Me.ParameterLabel.Name = "ParameterLabel"
        Me.ParameterLabel.Size = New System.Drawing.Size(82, 20)
        Me.ParameterLabel.TabIndex = 96
        Me.ParameterLabel.Text = "Parameter:"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = True
        Me.KryptonLabel4.Location = New System.Drawing.Point(31, 412)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(383, 20)
        Me.KryptonLabel4.TabIndex = 96
        Me.KryptonLabel4.Text = "Query you select in boxes above must meet requirements:"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.AutoSize = True
        Me.KryptonLabel6.Location = New System.Drawing.Point(67, 438)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(744, 20)
        Me.KryptonLabel6.TabIndex = 96
        Me.KryptonLabel6.Text = "1. Have at-least one filter with From Value = Text in Parameter Box, or a wildcar" & _
    "d, consists a text in Parameter box."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.AutoSize = True
        Me.KryptonLabel7.Location = New System.Drawing.Point(68, 464)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(541, 20)
        Me.KryptonLabel7.TabIndex = 96
        Me.KryptonLabel7.Text = "2. Have at-least one Aggregate output field, which is describe in Sum By text box" & _
    "es"
        '
        'BILevelLabel
        '
        Me.BILevelLabel.AutoSize = True
        Me.BILevelLabel.Location = New System.Drawing.Point(31, 365)
        Me.BILevelLabel.Name = "BILevelLabel"
        Me.BILevelLabel.Size = New System.Drawing.Size(63, 20)
        Me.BILevelLabel.TabIndex = 97
        Me.BILevelLabel.Text = "BILevel:"
        '
        'EfcQDLabel
        '
        Me.EfcQDLabel.AutoSize = True
        Me.EfcQDLabel.Location = New System.Drawing.Point(43, 79)
        Me.EfcQDLabel.Name = "EfcQDLabel"
        Me.EfcQDLabel.Size = New System.Drawing.Size(61, 20)
        Me.EfcQDLabel.TabIndex = 98
        Me.EfcQDLabel.Text = "Efc QD:"
        '
        'PaidQDLabel
        '
        Me.PaidQDLabel.AutoSize = True
        Me.PaidQDLabel.Location = New System.Drawing.Point(42, 228)
        Me.PaidQDLabel.Name = "PaidQDLabel"
        Me.PaidQDLabel.Size = New System.Drawing.Size(70, 20)
        Me.PaidQDLabel.TabIndex = 100
        Me.PaidQDLabel.Text = "Paid QD:"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(327, 84)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel8.TabIndex = 95
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(327, 231)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel9.TabIndex = 95
        Me.KryptonLabel9.Text = "..."
        '
        'OrderRefLabel
        '
        Me.OrderRefLabel.AutoSize = True
        Me.OrderRefLabel.Location = New System.Drawing.Point(43, 138)
        Me.OrderRefLabel.Name = "OrderRefLabel"
        Me.OrderRefLabel.Size = New System.Drawing.Size(78, 20)
        Me.OrderRefLabel.TabIndex = 100
        Me.OrderRefLabel.Text = "Order Ref:"
        '
        'VowdQDLabel
        '
        Me.VowdQDLabel.AutoSize = True
        Me.VowdQDLabel.Location = New System.Drawing.Point(43, 168)
        Me.VowdQDLabel.Name = "VowdQDLabel"
        Me.VowdQDLabel.Size = New System.Drawing.Size(77, 20)
        Me.VowdQDLabel.TabIndex = 100
        Me.VowdQDLabel.Text = "Vowd QD:"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(327, 171)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(301, 20)
        Me.KryptonLabel10.TabIndex = 95
        Me.KryptonLabel10.Text = "..."
        '
        'BudgetQDTextBox
        '
        Me.BudgetQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "BudgetQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetQDTextBox.Location = New System.Drawing.Point(196, 50)
        Me.BudgetQDTextBox.Name = "BudgetQDTextBox"
        Me.BudgetQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BudgetQDTextBox.TabIndex = 0
        '
        'CMBDBindingSource
        '
        Me.CMBDBindingSource.DataSource = GetType(velvatix.BO.PCM.CMBD)
        '
        'BudgetSumKryptonTextBox
        '
        Me.BudgetSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "BudgetSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BudgetSumKryptonTextBox.Location = New System.Drawing.Point(649, 50)
        Me.BudgetSumKryptonTextBox.Name = "BudgetSumKryptonTextBox"
        Me.BudgetSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.BudgetSumKryptonTextBox.TabIndex = 1
        '
        'CommitmentQDTextBox
        '
        Me.CommitmentQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "CommitmentQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommitmentQDTextBox.Location = New System.Drawing.Point(196, 108)
        Me.CommitmentQDTextBox.Name = "CommitmentQDTextBox"
        Me.CommitmentQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CommitmentQDTextBox.TabIndex = 4
        '
        'CommitmentSumKryptonTextBox
        '
        Me.CommitmentSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "CommitmentSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommitmentSumKryptonTextBox.Location = New System.Drawing.Point(649, 110)
        Me.CommitmentSumKryptonTextBox.Name = "CommitmentSumKryptonTextBox"
        Me.CommitmentSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.CommitmentSumKryptonTextBox.TabIndex = 5
        '
        'PaymentQDTextBox
        '
        Me.PaymentQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "PaymentQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaymentQDTextBox.Location = New System.Drawing.Point(196, 199)
        Me.PaymentQDTextBox.Name = "PaymentQDTextBox"
        Me.PaymentQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PaymentQDTextBox.TabIndex = 9
        '
        'PaymentSumTextBox
        '
        Me.PaymentSumTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "PaymentSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaymentSumTextBox.Location = New System.Drawing.Point(649, 199)
        Me.PaymentSumTextBox.Name = "PaymentSumTextBox"
        Me.PaymentSumTextBox.Size = New System.Drawing.Size(221, 23)
        Me.PaymentSumTextBox.TabIndex = 10
        '
        'ForecastQDTextBox
        '
        Me.ForecastQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "ForecastQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForecastQDTextBox.Location = New System.Drawing.Point(196, 259)
        Me.ForecastQDTextBox.Name = "ForecastQDTextBox"
        Me.ForecastQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ForecastQDTextBox.TabIndex = 13
        '
        'ForecastSumKryptonTextBox
        '
        Me.ForecastSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "ForecastSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForecastSumKryptonTextBox.Location = New System.Drawing.Point(649, 259)
        Me.ForecastSumKryptonTextBox.Name = "ForecastSumKryptonTextBox"
        Me.ForecastSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.ForecastSumKryptonTextBox.TabIndex = 14
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "QD"
        Me.QueryLink2.LinkTextBox = Me.BudgetQDTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(300, 50)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 96
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "QD"
        Me.QueryLink1.LinkTextBox = Me.CommitmentQDTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(300, 108)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 96
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "QD"
        Me.QueryLink3.LinkTextBox = Me.PaymentQDTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(300, 199)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 96
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "QD"
        Me.QueryLink4.LinkTextBox = Me.ForecastQDTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(300, 259)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 96
        '
        'BdgQueryLink
        '
        Me.BdgQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BdgQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.BdgQueryLink.DescriptionLabel = Nothing
        Me.BdgQueryLink.LinkLabel = Nothing
        Me.BdgQueryLink.LinkSourceCode = "00"
        Me.BdgQueryLink.LinkTextBox = Me.BudgetSumKryptonTextBox
        Me.BdgQueryLink.Location = New System.Drawing.Point(877, 50)
        Me.BdgQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.BdgQueryLink.Name = "BdgQueryLink"
        Me.BdgQueryLink.Prompt = ""
        Me.BdgQueryLink.Size = New System.Drawing.Size(27, 23)
        Me.BdgQueryLink.TabIndex = 96
        '
        'CmtQueryLink
        '
        Me.CmtQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CmtQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.CmtQueryLink.DescriptionLabel = Nothing
        Me.CmtQueryLink.LinkLabel = Nothing
        Me.CmtQueryLink.LinkSourceCode = "00"
        Me.CmtQueryLink.LinkTextBox = Me.CommitmentSumKryptonTextBox
        Me.CmtQueryLink.Location = New System.Drawing.Point(877, 110)
        Me.CmtQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CmtQueryLink.Name = "CmtQueryLink"
        Me.CmtQueryLink.Prompt = ""
        Me.CmtQueryLink.Size = New System.Drawing.Size(27, 23)
        Me.CmtQueryLink.TabIndex = 96
        '
        'PaymentLink
        '
        Me.PaymentLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PaymentLink.BackColor = System.Drawing.Color.Transparent
        Me.PaymentLink.DescriptionLabel = Nothing
        Me.PaymentLink.LinkLabel = Nothing
        Me.PaymentLink.LinkSourceCode = "00"
        Me.PaymentLink.LinkTextBox = Me.PaymentSumTextBox
        Me.PaymentLink.Location = New System.Drawing.Point(877, 199)
        Me.PaymentLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PaymentLink.Name = "PaymentLink"
        Me.PaymentLink.Prompt = ""
        Me.PaymentLink.Size = New System.Drawing.Size(27, 23)
        Me.PaymentLink.TabIndex = 96
        '
        'FrcQueryLink
        '
        Me.FrcQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.FrcQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.FrcQueryLink.DescriptionLabel = Nothing
        Me.FrcQueryLink.LinkLabel = Nothing
        Me.FrcQueryLink.LinkSourceCode = "00"
        Me.FrcQueryLink.LinkTextBox = Me.ForecastSumKryptonTextBox
        Me.FrcQueryLink.Location = New System.Drawing.Point(877, 259)
        Me.FrcQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.FrcQueryLink.Name = "FrcQueryLink"
        Me.FrcQueryLink.Prompt = ""
        Me.FrcQueryLink.Size = New System.Drawing.Size(27, 23)
        Me.FrcQueryLink.TabIndex = 96
        '
        'ParameterKryptonTextBox
        '
        Me.ParameterKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "Parameter", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ParameterKryptonTextBox.Location = New System.Drawing.Point(196, 288)
        Me.ParameterKryptonTextBox.MaxLength = 100
        Me.ParameterKryptonTextBox.Name = "ParameterKryptonTextBox"
        Me.ParameterKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.ParameterKryptonTextBox.TabIndex = 15
        '
        'BILevelKryptonTextBox
        '
        Me.BILevelKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "BILevel", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BILevelKryptonTextBox.Location = New System.Drawing.Point(196, 362)
        Me.BILevelKryptonTextBox.MaxLength = 2
        Me.BILevelKryptonTextBox.Name = "BILevelKryptonTextBox"
        Me.BILevelKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BILevelKryptonTextBox.TabIndex = 16
        '
        'EfcQDTextBox
        '
        Me.EfcQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "EfcQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EfcQDTextBox.Location = New System.Drawing.Point(196, 79)
        Me.EfcQDTextBox.Name = "EfcQDTextBox"
        Me.EfcQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EfcQDTextBox.TabIndex = 2
        '
        'EfcSumKryptonTextBox
        '
        Me.EfcSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "EfcSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EfcSumKryptonTextBox.Location = New System.Drawing.Point(649, 79)
        Me.EfcSumKryptonTextBox.Name = "EfcSumKryptonTextBox"
        Me.EfcSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.EfcSumKryptonTextBox.TabIndex = 3
        '
        'PaidQDTextBox
        '
        Me.PaidQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "PaidQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaidQDTextBox.Location = New System.Drawing.Point(196, 228)
        Me.PaidQDTextBox.Name = "PaidQDTextBox"
        Me.PaidQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PaidQDTextBox.TabIndex = 11
        '
        'PaidSumKryptonTextBox
        '
        Me.PaidSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "PaidSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaidSumKryptonTextBox.Location = New System.Drawing.Point(649, 228)
        Me.PaidSumKryptonTextBox.Name = "PaidSumKryptonTextBox"
        Me.PaidSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.PaidSumKryptonTextBox.TabIndex = 12
        '
        'EfcLink
        '
        Me.EfcLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.EfcLink.BackColor = System.Drawing.Color.Transparent
        Me.EfcLink.DescriptionLabel = Nothing
        Me.EfcLink.LinkLabel = Nothing
        Me.EfcLink.LinkSourceCode = "00"
        Me.EfcLink.LinkTextBox = Me.EfcSumKryptonTextBox
        Me.EfcLink.Location = New System.Drawing.Point(877, 81)
        Me.EfcLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.EfcLink.Name = "EfcLink"
        Me.EfcLink.Prompt = ""
        Me.EfcLink.Size = New System.Drawing.Size(27, 23)
        Me.EfcLink.TabIndex = 96
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "QD"
        Me.QueryLink6.LinkTextBox = Me.EfcQDTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(300, 81)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 96
        '
        'PaidLink
        '
        Me.PaidLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PaidLink.BackColor = System.Drawing.Color.Transparent
        Me.PaidLink.DescriptionLabel = Nothing
        Me.PaidLink.LinkLabel = Nothing
        Me.PaidLink.LinkSourceCode = "00"
        Me.PaidLink.LinkTextBox = Me.PaidSumKryptonTextBox
        Me.PaidLink.Location = New System.Drawing.Point(877, 228)
        Me.PaidLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PaidLink.Name = "PaidLink"
        Me.PaidLink.Prompt = ""
        Me.PaidLink.Size = New System.Drawing.Size(27, 23)
        Me.PaidLink.TabIndex = 96
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "QD"
        Me.QueryLink8.LinkTextBox = Me.PaidQDTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(300, 228)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 96
        '
        'OrderRefKryptonTextBox
        '
        Me.OrderRefKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "OrderRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OrderRefKryptonTextBox.Location = New System.Drawing.Point(196, 137)
        Me.OrderRefKryptonTextBox.Name = "OrderRefKryptonTextBox"
        Me.OrderRefKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.OrderRefKryptonTextBox.TabIndex = 6
        '
        'OrderRefLink
        '
        Me.OrderRefLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.OrderRefLink.BackColor = System.Drawing.Color.Transparent
        Me.OrderRefLink.DescriptionLabel = Nothing
        Me.OrderRefLink.LinkLabel = Nothing
        Me.OrderRefLink.LinkSourceCode = "00"
        Me.OrderRefLink.LinkTextBox = Me.OrderRefKryptonTextBox
        Me.OrderRefLink.Location = New System.Drawing.Point(424, 137)
        Me.OrderRefLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.OrderRefLink.Name = "OrderRefLink"
        Me.OrderRefLink.Prompt = ""
        Me.OrderRefLink.Size = New System.Drawing.Size(27, 23)
        Me.OrderRefLink.TabIndex = 96
        '
        'VowdQDTextBox
        '
        Me.VowdQDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "VowdQD", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VowdQDTextBox.Location = New System.Drawing.Point(196, 168)
        Me.VowdQDTextBox.Name = "VowdQDTextBox"
        Me.VowdQDTextBox.Size = New System.Drawing.Size(100, 23)
        Me.VowdQDTextBox.TabIndex = 7
        '
        'VowdSumKryptonTextBox
        '
        Me.VowdSumKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CMBDBindingSource, "VowdSum", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VowdSumKryptonTextBox.Location = New System.Drawing.Point(649, 168)
        Me.VowdSumKryptonTextBox.Name = "VowdSumKryptonTextBox"
        Me.VowdSumKryptonTextBox.Size = New System.Drawing.Size(221, 23)
        Me.VowdSumKryptonTextBox.TabIndex = 8
        '
        'VowdLink
        '
        Me.VowdLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.VowdLink.BackColor = System.Drawing.Color.Transparent
        Me.VowdLink.DescriptionLabel = Nothing
        Me.VowdLink.LinkLabel = Nothing
        Me.VowdLink.LinkSourceCode = "00"
        Me.VowdLink.LinkTextBox = Me.VowdSumKryptonTextBox
        Me.VowdLink.Location = New System.Drawing.Point(877, 168)
        Me.VowdLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.VowdLink.Name = "VowdLink"
        Me.VowdLink.Prompt = ""
        Me.VowdLink.Size = New System.Drawing.Size(27, 23)
        Me.VowdLink.TabIndex = 96
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "QD"
        Me.QueryLink5.LinkTextBox = Me.VowdQDTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(300, 168)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 96
        '
        'CMBDUI
        '
        Me.Size = New System.Drawing.Size(921, 606)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.CMBDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BudgetQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CMBDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ForecastSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ForecastQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaymentSumTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaymentQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommitmentSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommitmentQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BudgetSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents FrcQueryLink As velvatix.UI.QueryLink
    Friend WithEvents PaymentLink As velvatix.UI.QueryLink
    Friend WithEvents CmtQueryLink As velvatix.UI.QueryLink
    Friend WithEvents BdgQueryLink As velvatix.UI.QueryLink
    Friend WithEvents ParameterKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BILevelKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EfcSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EfcQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaidSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaidQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents PaidLink As velvatix.UI.QueryLink
    Friend WithEvents EfcLink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents OrderRefKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OrderRefLink As velvatix.UI.QueryLink
    Friend WithEvents VowdSumKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VowdQDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents VowdLink As velvatix.UI.QueryLink
    Friend WithEvents VowdQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrderRefLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaidQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EfcQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BILevelLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ParameterLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ForecastQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymentQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CommitmentQDLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SumByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DtaSourceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BudgetQDLabel As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
