Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CLUI
    Inherits velvatix.UI.UIGenPart

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required designer variable.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BK = New Gizmox.WebGUI.Forms.Label()
        Me.CLIENT_ANAL = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CLLink = New velvatix.UI.QueryLink()
        Me.ADBCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CLBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Address1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BankCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalC0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.C1 = New Gizmox.WebGUI.Forms.Label()
        Me.C0 = New Gizmox.WebGUI.Forms.Label()
        Me.C2 = New Gizmox.WebGUI.Forms.Label()
        Me.C5 = New Gizmox.WebGUI.Forms.Label()
        Me.C6 = New Gizmox.WebGUI.Forms.Label()
        Me.C7 = New Gizmox.WebGUI.Forms.Label()
        Me.C8 = New Gizmox.WebGUI.Forms.Label()
        Me.C9 = New Gizmox.WebGUI.Forms.Label()
        Me.C3 = New Gizmox.WebGUI.Forms.Label()
        Me.C4 = New Gizmox.WebGUI.Forms.Label()
        Me.ADBCode = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ACCNT_CODE = New Gizmox.WebGUI.Forms.Label()
        Me.CreditLimTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymntDayTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymntTrmTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CREDIT_LIM = New Gizmox.WebGUI.Forms.Label()
        Me.PAYMNT_DAY = New Gizmox.WebGUI.Forms.Label()
        Me.BankSubCode = New Gizmox.WebGUI.Forms.TextBox()
        Me.BANK_SUB_CODE = New Gizmox.WebGUI.Forms.Label()
        Me.lbBK = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLinkAcc2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.C0Link = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.CADLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.readonly2 = New Gizmox.WebGUI.Forms.Panel()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.CLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.lbBK)
        Me.WP.Controls.Add(Me.readonly2)
        Me.WP.Controls.Add(Me.CADLink)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLinkAcc2)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.C0Link)
        Me.WP.Controls.Add(Me.AnalC9TextBox)
        Me.WP.Controls.Add(Me.C9)
        Me.WP.Controls.Add(Me.AnalC8TextBox)
        Me.WP.Controls.Add(Me.ACCNT_CODE)
        Me.WP.Controls.Add(Me.C8)
        Me.WP.Controls.Add(Me.AnalC4TextBox)
        Me.WP.Controls.Add(Me.AnalC7TextBox)
        Me.WP.Controls.Add(Me.AnalC3TextBox)
        Me.WP.Controls.Add(Me.AnalC6TextBox)
        Me.WP.Controls.Add(Me.C4)
        Me.WP.Controls.Add(Me.C3)
        Me.WP.Controls.Add(Me.C7)
        Me.WP.Controls.Add(Me.C6)
        Me.WP.Controls.Add(Me.C5)
        Me.WP.Controls.Add(Me.AnalC5TextBox)
        Me.WP.Controls.Add(Me.BANK_SUB_CODE)
        Me.WP.Controls.Add(Me.AnalC2TextBox)
        Me.WP.Controls.Add(Me.KryptonLabel11)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.PAYMNT_DAY)
        Me.WP.Controls.Add(Me.AnalC1TextBox)
        Me.WP.Controls.Add(Me.CREDIT_LIM)
        Me.WP.Controls.Add(Me.AnalC0TextBox)
        Me.WP.Controls.Add(Me.ADBCode)
        Me.WP.Controls.Add(Me.C2)
        Me.WP.Controls.Add(Me.PaymntTrmTextBox)
        Me.WP.Controls.Add(Me.PaymntDayTextBox)
        Me.WP.Controls.Add(Me.BankSubCode)
        Me.WP.Controls.Add(Me.C1)
        Me.WP.Controls.Add(Me.AccntCodeTextBox)
        Me.WP.Controls.Add(Me.CreditLimTextBox)
        Me.WP.Controls.Add(Me.C0)
        Me.WP.Controls.Add(Me.Address1TextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.CLIENT_ANAL)
        Me.WP.Controls.Add(Me.BK)
        Me.WP.Size = New System.Drawing.Size(962, 607)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(964, 691)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'BK
        '
        Me.BK.CustomStyle = "stTitle"
        Me.BK.Location = New System.Drawing.Point(522, 104)
        Me.BK.Name = "BK"
        Me.BK.Size = New System.Drawing.Size(370, 30)
        Me.BK.TabIndex = 0
        Me.BK.Text = "Bank Details"
        '
        'CLIENT_ANAL
        '
        Me.CLIENT_ANAL.CustomStyle = "stTitle"
        Me.CLIENT_ANAL.Location = New System.Drawing.Point(17, 256)
        Me.CLIENT_ANAL.Name = "CLIENT_ANAL"
        Me.CLIENT_ANAL.Size = New System.Drawing.Size(875, 30)
        Me.CLIENT_ANAL.TabIndex = 0
        Me.CLIENT_ANAL.Text = "Client Analysis"
        '
        'key
        '
        Me.key.Controls.Add(Me.CLLink)
        Me.key.Controls.Add(Me.ADBCodeTextBox)
        Me.key.Location = New System.Drawing.Point(185, 18)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(179, 42)
        Me.key.TabIndex = 0
        '
        'CLLink
        '
        Me.CLLink.AutoSize = True
        Me.CLLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CLLink.BackColor = System.Drawing.Color.Transparent
        Me.CLLink.DescriptionLabel = Nothing
        Me.CLLink.LinkLabel = Nothing
        Me.CLLink.LinkSourceCode = "CL"
        Me.CLLink.LinkTextBox = Me.ADBCodeTextBox
        Me.CLLink.Location = New System.Drawing.Point(140, 6)
        Me.CLLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CLLink.Name = "CLLink"
        Me.CLLink.Prompt = "Select Client Analysis Code"
        Me.CLLink.Size = New System.Drawing.Size(29, 20)
        Me.CLLink.TabIndex = 1
        Me.CLLink.TabStop = False
        '
        'ADBCodeTextBox
        '
        Me.ADBCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AdbCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ADBCodeTextBox.Location = New System.Drawing.Point(33, 6)
        Me.ADBCodeTextBox.MaxLength = 10
        Me.ADBCodeTextBox.Name = "ADBCodeTextBox"
        Me.ADBCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ADBCodeTextBox.TabIndex = 0
        '
        'CLBindingSource
        '
        Me.CLBindingSource.AllowNew = True
        Me.CLBindingSource.DataSource = GetType(velvatix.BO.LA.CL)
        '
        'Address1TextBox
        '
        Me.Address1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "Address1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address1TextBox.Location = New System.Drawing.Point(374, 24)
        Me.Address1TextBox.Name = "Address1TextBox"
        Me.Address1TextBox.Size = New System.Drawing.Size(492, 23)
        Me.Address1TextBox.TabIndex = 1
        '
        'BankCodeTextBox
        '
        Me.BankCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BankCodeTextBox.Location = New System.Drawing.Point(21, 7)
        Me.BankCodeTextBox.MaxLength = 10
        Me.BankCodeTextBox.Name = "BankCodeTextBox"
        Me.BankCodeTextBox.ReadOnly = True
        Me.BankCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BankCodeTextBox.TabIndex = 9
        Me.BankCodeTextBox.TabStop = False
        '
        'AnalC9TextBox
        '
        Me.AnalC9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC9TextBox.Location = New System.Drawing.Point(732, 421)
        Me.AnalC9TextBox.Name = "AnalC9TextBox"
        Me.AnalC9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC9TextBox.TabIndex = 20
        '
        'AnalC8TextBox
        '
        Me.AnalC8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC8TextBox.Location = New System.Drawing.Point(732, 393)
        Me.AnalC8TextBox.Name = "AnalC8TextBox"
        Me.AnalC8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC8TextBox.TabIndex = 19
        '
        'AnalC7TextBox
        '
        Me.AnalC7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC7TextBox.Location = New System.Drawing.Point(732, 365)
        Me.AnalC7TextBox.Name = "AnalC7TextBox"
        Me.AnalC7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC7TextBox.TabIndex = 18
        '
        'AnalC6TextBox
        '
        Me.AnalC6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC6TextBox.Location = New System.Drawing.Point(732, 337)
        Me.AnalC6TextBox.Name = "AnalC6TextBox"
        Me.AnalC6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC6TextBox.TabIndex = 17
        '
        'AnalC5TextBox
        '
        Me.AnalC5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC5TextBox.Location = New System.Drawing.Point(732, 309)
        Me.AnalC5TextBox.Name = "AnalC5TextBox"
        Me.AnalC5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC5TextBox.TabIndex = 16
        '
        'AnalC4TextBox
        '
        Me.AnalC4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC4TextBox.Location = New System.Drawing.Point(219, 418)
        Me.AnalC4TextBox.Name = "AnalC4TextBox"
        Me.AnalC4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC4TextBox.TabIndex = 15
        '
        'AnalC3TextBox
        '
        Me.AnalC3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC3TextBox.Location = New System.Drawing.Point(219, 390)
        Me.AnalC3TextBox.Name = "AnalC3TextBox"
        Me.AnalC3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC3TextBox.TabIndex = 14
        '
        'AnalC2TextBox
        '
        Me.AnalC2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC2TextBox.Location = New System.Drawing.Point(219, 362)
        Me.AnalC2TextBox.Name = "AnalC2TextBox"
        Me.AnalC2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC2TextBox.TabIndex = 13
        '
        'AnalC1TextBox
        '
        Me.AnalC1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC1TextBox.Location = New System.Drawing.Point(219, 334)
        Me.AnalC1TextBox.Name = "AnalC1TextBox"
        Me.AnalC1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC1TextBox.TabIndex = 12
        '
        'AnalC0TextBox
        '
        Me.AnalC0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AnalC0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalC0TextBox.Location = New System.Drawing.Point(219, 306)
        Me.AnalC0TextBox.Name = "AnalC0TextBox"
        Me.AnalC0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalC0TextBox.TabIndex = 11
        '
        'C1
        '
        Me.C1.Location = New System.Drawing.Point(26, 336)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(169, 20)
        Me.C1.TabIndex = 21
        Me.C1.Text = "Client Analysis Code C1"
        '
        'C0
        '
        Me.C0.Location = New System.Drawing.Point(26, 309)
        Me.C0.Name = "C0"
        Me.C0.Size = New System.Drawing.Size(169, 20)
        Me.C0.TabIndex = 21
        Me.C0.Text = "Client Analysis Code C0"
        '
        'C2
        '
        Me.C2.Location = New System.Drawing.Point(26, 364)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(169, 20)
        Me.C2.TabIndex = 21
        Me.C2.Text = "Client Analysis Code C2"
        '
        'C5
        '
        Me.C5.Location = New System.Drawing.Point(545, 315)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(155, 20)
        Me.C5.TabIndex = 21
        Me.C5.Text = "Client Analysis Code C5"
        '
        'C6
        '
        Me.C6.Location = New System.Drawing.Point(545, 343)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(155, 20)
        Me.C6.TabIndex = 21
        Me.C6.Text = "Client Analysis Code C6"
        '
        'C7
        '
        Me.C7.Location = New System.Drawing.Point(545, 371)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(155, 20)
        Me.C7.TabIndex = 21
        Me.C7.Text = "Client Analysis Code C7"
        '
        'C8
        '
        Me.C8.Location = New System.Drawing.Point(545, 401)
        Me.C8.Name = "C8"
        Me.C8.Size = New System.Drawing.Size(155, 20)
        Me.C8.TabIndex = 21
        Me.C8.Text = "Client Analysis Code C8"
        '
        'C9
        '
        Me.C9.Location = New System.Drawing.Point(545, 427)
        Me.C9.Name = "C9"
        Me.C9.Size = New System.Drawing.Size(155, 20)
        Me.C9.TabIndex = 21
        Me.C9.Text = "Client Analysis Code C9"
        '
        'C3
        '
        Me.C3.Location = New System.Drawing.Point(26, 393)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(169, 20)
        Me.C3.TabIndex = 21
        Me.C3.Text = "Client Analysis Code C3"
        '
        'C4
        '
        Me.C4.Location = New System.Drawing.Point(26, 421)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(169, 20)
        Me.C4.TabIndex = 21
        Me.C4.Text = "Client Analysis Code C4"
        '
        'ADBCode
        '
        Me.ADBCode.Location = New System.Drawing.Point(16, 27)
        Me.ADBCode.Name = "ADBCode"
        Me.ADBCode.Size = New System.Drawing.Size(169, 20)
        Me.ADBCode.TabIndex = 31
        Me.ADBCode.Text = "Client Code"
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(219, 67)
        Me.AccntCodeTextBox.MaxLength = 10
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AccntCodeTextBox.TabIndex = 2
        '
        'ACCNT_CODE
        '
        Me.ACCNT_CODE.Location = New System.Drawing.Point(16, 70)
        Me.ACCNT_CODE.Name = "ACCNT_CODE"
        Me.ACCNT_CODE.Size = New System.Drawing.Size(169, 20)
        Me.ACCNT_CODE.TabIndex = 31
        Me.ACCNT_CODE.Text = "Ledger Account"
        '
        'CreditLimTextBox
        '
        Me.CreditLimTextBox.Location = New System.Drawing.Point(219, 109)
        Me.CreditLimTextBox.Name = "CreditLimTextBox"
        Me.CreditLimTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CreditLimTextBox.TabIndex = 3
        '
        'PaymntDayTextBox
        '
        Me.PaymntDayTextBox.Location = New System.Drawing.Point(219, 137)
        Me.PaymntDayTextBox.Name = "PaymntDayTextBox"
        Me.PaymntDayTextBox.Size = New System.Drawing.Size(59, 23)
        Me.PaymntDayTextBox.TabIndex = 4
        '
        'PaymntTrmTextBox
        '
        Me.PaymntTrmTextBox.Location = New System.Drawing.Point(284, 137)
        Me.PaymntTrmTextBox.Name = "PaymntTrmTextBox"
        Me.PaymntTrmTextBox.Size = New System.Drawing.Size(35, 23)
        Me.PaymntTrmTextBox.TabIndex = 5
        '
        'CREDIT_LIM
        '
        Me.CREDIT_LIM.Location = New System.Drawing.Point(16, 113)
        Me.CREDIT_LIM.Name = "CREDIT_LIM"
        Me.CREDIT_LIM.Size = New System.Drawing.Size(169, 20)
        Me.CREDIT_LIM.TabIndex = 31
        Me.CREDIT_LIM.Text = "Credit Limit"
        '
        'PAYMNT_DAY
        '
        Me.PAYMNT_DAY.Location = New System.Drawing.Point(16, 141)
        Me.PAYMNT_DAY.Name = "PAYMNT_DAY"
        Me.PAYMNT_DAY.Size = New System.Drawing.Size(169, 20)
        Me.PAYMNT_DAY.TabIndex = 31
        Me.PAYMNT_DAY.Text = "Payment Terms"
        '
        'BankSubCode
        '
        Me.BankSubCode.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.CLBindingSource, "BankSubcode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BankSubCode.Location = New System.Drawing.Point(732, 193)
        Me.BankSubCode.MaxLength = 5
        Me.BankSubCode.Name = "BankSubCode"
        Me.BankSubCode.Size = New System.Drawing.Size(100, 23)
        Me.BankSubCode.TabIndex = 10
        '
        'BANK_SUB_CODE
        '
        Me.BANK_SUB_CODE.Location = New System.Drawing.Point(554, 196)
        Me.BANK_SUB_CODE.Name = "BANK_SUB_CODE"
        Me.BANK_SUB_CODE.Size = New System.Drawing.Size(155, 20)
        Me.BANK_SUB_CODE.TabIndex = 31
        Me.BANK_SUB_CODE.Text = "Sub Code"
        '
        'lbBK
        '
        Me.lbBK.Location = New System.Drawing.Point(554, 164)
        Me.lbBK.Name = "lbBK"
        Me.lbBK.Size = New System.Drawing.Size(155, 20)
        Me.lbBK.TabIndex = 32
        Me.lbBK.Text = "Ban&k Details"
        '
        'QueryLinkAcc2
        '
        Me.QueryLinkAcc2.AutoSize = True
        Me.QueryLinkAcc2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLinkAcc2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLinkAcc2.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLinkAcc2.LinkLabel = Me.C1
        Me.QueryLinkAcc2.LinkSourceCode = "C1"
        Me.QueryLinkAcc2.LinkTextBox = Me.AnalC1TextBox
        Me.QueryLinkAcc2.Location = New System.Drawing.Point(321, 334)
        Me.QueryLinkAcc2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLinkAcc2.Name = "QueryLinkAcc2"
        Me.QueryLinkAcc2.Prompt = "Select Client Analysis Code "
        Me.QueryLinkAcc2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLinkAcc2.TabIndex = 33
        Me.QueryLinkAcc2.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(357, 334)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(166, 23)
        Me.KryptonLabel3.TabIndex = 31
        Me.KryptonLabel3.Text = "..."
        '
        'C0Link
        '
        Me.C0Link.AutoSize = True
        Me.C0Link.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.C0Link.BackColor = System.Drawing.Color.Transparent
        Me.C0Link.DescriptionLabel = Me.KryptonLabel2
        Me.C0Link.LinkLabel = Me.C0
        Me.C0Link.LinkSourceCode = ""
        Me.C0Link.LinkTextBox = Me.AnalC0TextBox
        Me.C0Link.Location = New System.Drawing.Point(321, 306)
        Me.C0Link.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.C0Link.Name = "C0Link"
        Me.C0Link.Prompt = "Select Client Analysis Code "
        Me.C0Link.Size = New System.Drawing.Size(29, 26)
        Me.C0Link.TabIndex = 34
        Me.C0Link.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(357, 307)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(166, 23)
        Me.KryptonLabel2.TabIndex = 31
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink1.LinkLabel = Me.C2
        Me.QueryLink1.LinkSourceCode = "C2"
        Me.QueryLink1.LinkTextBox = Me.AnalC2TextBox
        Me.QueryLink1.Location = New System.Drawing.Point(321, 362)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Client Analysis Code "
        Me.QueryLink1.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink1.TabIndex = 34
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(357, 361)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(166, 23)
        Me.KryptonLabel4.TabIndex = 31
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Me.C3
        Me.QueryLink2.LinkSourceCode = "C3"
        Me.QueryLink2.LinkTextBox = Me.AnalC3TextBox
        Me.QueryLink2.Location = New System.Drawing.Point(321, 390)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Client Analysis Code "
        Me.QueryLink2.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink2.TabIndex = 33
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(357, 390)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(166, 23)
        Me.KryptonLabel5.TabIndex = 31
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink3.LinkLabel = Me.C4
        Me.QueryLink3.LinkSourceCode = "C4"
        Me.QueryLink3.LinkTextBox = Me.AnalC4TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(321, 418)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = "Select Client Analysis Code "
        Me.QueryLink3.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink3.TabIndex = 33
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(357, 418)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(166, 23)
        Me.KryptonLabel6.TabIndex = 31
        Me.KryptonLabel6.Text = "..."
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink4.LinkLabel = Me.C5
        Me.QueryLink4.LinkSourceCode = "C5"
        Me.QueryLink4.LinkTextBox = Me.AnalC5TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(835, 309)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = "Select Client Analysis Code "
        Me.QueryLink4.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink4.TabIndex = 34
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(869, 312)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 31
        Me.KryptonLabel7.Text = "..."
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink5.LinkLabel = Me.C6
        Me.QueryLink5.LinkSourceCode = "C6"
        Me.QueryLink5.LinkTextBox = Me.AnalC6TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(835, 337)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = "Select Client Analysis Code "
        Me.QueryLink5.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink5.TabIndex = 33
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(869, 339)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 31
        Me.KryptonLabel8.Text = "..."
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink6.LinkLabel = Me.C7
        Me.QueryLink6.LinkSourceCode = "C7"
        Me.QueryLink6.LinkTextBox = Me.AnalC7TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(835, 365)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = "Select Client Analysis Code "
        Me.QueryLink6.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink6.TabIndex = 34
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(869, 366)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 31
        Me.KryptonLabel9.Text = "..."
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink7.LinkLabel = Me.C8
        Me.QueryLink7.LinkSourceCode = "C8"
        Me.QueryLink7.LinkTextBox = Me.AnalC8TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(835, 393)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = "Select Client Analysis Code "
        Me.QueryLink7.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink7.TabIndex = 33
        Me.QueryLink7.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(869, 395)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 31
        Me.KryptonLabel10.Text = "..."
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel11
        Me.QueryLink8.LinkLabel = Me.C9
        Me.QueryLink8.LinkSourceCode = "C9"
        Me.QueryLink8.LinkTextBox = Me.AnalC9TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(835, 421)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = "Select Client Analysis Code "
        Me.QueryLink8.Size = New System.Drawing.Size(29, 26)
        Me.QueryLink8.TabIndex = 33
        Me.QueryLink8.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(869, 423)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel11.TabIndex = 31
        Me.KryptonLabel11.Text = "..."
        '
        'CADLink
        '
        Me.CADLink.AutoSize = True
        Me.CADLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CADLink.BackColor = System.Drawing.Color.Transparent
        Me.CADLink.DescriptionLabel = Me.KryptonLabel1
        Me.CADLink.LinkLabel = Nothing
        Me.CADLink.LinkSourceCode = "CA"
        Me.CADLink.LinkTextBox = Me.AccntCodeTextBox
        Me.CADLink.Location = New System.Drawing.Point(321, 67)
        Me.CADLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CADLink.Name = "CADLink"
        Me.CADLink.Prompt = "Select Ledger Account Code Link to this Client"
        Me.CADLink.Size = New System.Drawing.Size(29, 20)
        Me.CADLink.TabIndex = 1
        Me.CADLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(356, 70)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(353, 20)
        Me.KryptonLabel1.TabIndex = 31
        Me.KryptonLabel1.Text = "..."
        '
        'readonly2
        '
        Me.readonly2.Controls.Add(Me.BankCodeTextBox)
        Me.readonly2.Location = New System.Drawing.Point(711, 151)
        Me.readonly2.Name = "readonly2"
        Me.readonly2.Size = New System.Drawing.Size(135, 36)
        Me.readonly2.TabIndex = 35
        '
        'CLUI
        '
        Me.Size = New System.Drawing.Size(964, 691)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.CLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CLIENT_ANAL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BK As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ADBCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Address1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BankCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalC5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ADBCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ACCNT_CODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PAYMNT_DAY As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CREDIT_LIM As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PaymntTrmTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaymntDayTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CreditLimTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BANK_SUB_CODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankSubCode As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CLBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents C3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents C4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBK As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLinkAcc2 As velvatix.UI.QueryLink
    Friend WithEvents C0Link As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents CLLink As velvatix.UI.QueryLink
    Friend WithEvents CADLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly2 As Gizmox.WebGUI.Forms.Panel

End Class
End Namespace
