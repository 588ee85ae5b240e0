Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADUI
    Inherits velvatix.UI.UIGenPart
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Page = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn1 = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn2 = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn3 = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn4 = New Gizmox.WebGUI.Forms.Label()
        Me.SerialNo = New Gizmox.WebGUI.Forms.Label()
        Me.PurchaseDate = New Gizmox.WebGUI.Forms.Label()
        Me.PurchasePrice = New Gizmox.WebGUI.Forms.Label()
        Me.CommissionDate = New Gizmox.WebGUI.Forms.Label()
        Me.DecommisionDate = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalDate = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalPrice = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalRef = New Gizmox.WebGUI.Forms.Label()
        Me.InsureValue = New Gizmox.WebGUI.Forms.Label()
        Me.InsureDescr = New Gizmox.WebGUI.Forms.Label()
        Me.InsureDuePrd = New Gizmox.WebGUI.Forms.Label()
        Me.MaintenanceFreq = New Gizmox.WebGUI.Forms.Label()
        Me.MaintenanceDesc = New Gizmox.WebGUI.Forms.Label()
        Me.ADBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PageTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Descriptn4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SerialNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchaseDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PurchasePriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.CommissionDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DecommisionDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisposalDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisposalPriceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisposalRefTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsureValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsureDescrTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.InsureDuePrdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaintenanceFreqTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaintenanceDescTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.QueryPage = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.AssetCode = New Gizmox.WebGUI.Forms.Label()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.CalendarLink4 = New velvatix.UI.CalendarLink()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Lookup = New Gizmox.WebGUI.Forms.Label()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.ADBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.CalendarLink4)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.AssetCode)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.MaintenanceDesc)
        Me.WP.Controls.Add(Me.MaintenanceDescTextBox)
        Me.WP.Controls.Add(Me.MaintenanceFreq)
        Me.WP.Controls.Add(Me.MaintenanceFreqTextBox)
        Me.WP.Controls.Add(Me.InsureDuePrd)
        Me.WP.Controls.Add(Me.InsureDuePrdTextBox)
        Me.WP.Controls.Add(Me.InsureDescr)
        Me.WP.Controls.Add(Me.InsureDescrTextBox)
        Me.WP.Controls.Add(Me.InsureValue)
        Me.WP.Controls.Add(Me.InsureValueTextBox)
        Me.WP.Controls.Add(Me.DisposalRef)
        Me.WP.Controls.Add(Me.DisposalRefTextBox)
        Me.WP.Controls.Add(Me.DisposalPrice)
        Me.WP.Controls.Add(Me.DisposalPriceTextBox)
        Me.WP.Controls.Add(Me.DisposalDate)
        Me.WP.Controls.Add(Me.DisposalDateTextBox)
        Me.WP.Controls.Add(Me.DecommisionDate)
        Me.WP.Controls.Add(Me.DecommisionDateTextBox)
        Me.WP.Controls.Add(Me.CommissionDate)
        Me.WP.Controls.Add(Me.CommissionDateTextBox)
        Me.WP.Controls.Add(Me.PurchasePrice)
        Me.WP.Controls.Add(Me.PurchasePriceTextBox)
        Me.WP.Controls.Add(Me.PurchaseDate)
        Me.WP.Controls.Add(Me.PurchaseDateTextBox)
        Me.WP.Controls.Add(Me.SerialNo)
        Me.WP.Controls.Add(Me.SerialNoTextBox)
        Me.WP.Controls.Add(Me.Descriptn4)
        Me.WP.Controls.Add(Me.Descriptn4TextBox)
        Me.WP.Controls.Add(Me.Descriptn3)
        Me.WP.Controls.Add(Me.Descriptn3TextBox)
        Me.WP.Controls.Add(Me.Descriptn2)
        Me.WP.Controls.Add(Me.Descriptn2TextBox)
        Me.WP.Controls.Add(Me.Descriptn1)
        Me.WP.Controls.Add(Me.Descriptn1TextBox)
        Me.WP.Controls.Add(Me.Lookup)
        Me.WP.Controls.Add(Me.Page)
        Me.WP.Size = New System.Drawing.Size(820, 506)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(822, 583)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'Page
        '
        Me.Page.AutoSize = True
        Me.Page.Location = New System.Drawing.Point(28, 57)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(37, 19)
        Me.Page.TabIndex = 2
        Me.Page.Text = "Page:"
        '
        'Descriptn1
        '
        Me.Descriptn1.AutoSize = True
        Me.Descriptn1.Location = New System.Drawing.Point(28, 146)
        Me.Descriptn1.Name = "Descriptn1"
        Me.Descriptn1.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn1.TabIndex = 6
        Me.Descriptn1.Text = "Descriptn1:"
        '
        'Descriptn2
        '
        Me.Descriptn2.AutoSize = True
        Me.Descriptn2.Location = New System.Drawing.Point(28, 172)
        Me.Descriptn2.Name = "Descriptn2"
        Me.Descriptn2.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn2.TabIndex = 8
        Me.Descriptn2.Text = "Descriptn2:"
        '
        'Descriptn3
        '
        Me.Descriptn3.AutoSize = True
        Me.Descriptn3.Location = New System.Drawing.Point(28, 198)
        Me.Descriptn3.Name = "Descriptn3"
        Me.Descriptn3.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn3.TabIndex = 10
        Me.Descriptn3.Text = "Descriptn3:"
        '
        'Descriptn4
        '
        Me.Descriptn4.AutoSize = True
        Me.Descriptn4.Location = New System.Drawing.Point(28, 224)
        Me.Descriptn4.Name = "Descriptn4"
        Me.Descriptn4.Size = New System.Drawing.Size(66, 19)
        Me.Descriptn4.TabIndex = 12
        Me.Descriptn4.Text = "Descriptn4:"
        '
        'SerialNo
        '
        Me.SerialNo.AutoSize = True
        Me.SerialNo.Location = New System.Drawing.Point(28, 250)
        Me.SerialNo.Name = "SerialNo"
        Me.SerialNo.Size = New System.Drawing.Size(58, 19)
        Me.SerialNo.TabIndex = 14
        Me.SerialNo.Text = "Serial No:"
        '
        'PurchaseDate
        '
        Me.PurchaseDate.AutoSize = True
        Me.PurchaseDate.Location = New System.Drawing.Point(28, 290)
        Me.PurchaseDate.Name = "PurchaseDate"
        Me.PurchaseDate.Size = New System.Drawing.Size(84, 19)
        Me.PurchaseDate.TabIndex = 16
        Me.PurchaseDate.Text = "Purchase Date:"
        '
        'PurchasePrice
        '
        Me.PurchasePrice.AutoSize = True
        Me.PurchasePrice.Location = New System.Drawing.Point(28, 316)
        Me.PurchasePrice.Name = "PurchasePrice"
        Me.PurchasePrice.Size = New System.Drawing.Size(85, 19)
        Me.PurchasePrice.TabIndex = 18
        Me.PurchasePrice.Text = "Purchase Price:"
        '
        'CommissionDate
        '
        Me.CommissionDate.AutoSize = True
        Me.CommissionDate.Location = New System.Drawing.Point(28, 342)
        Me.CommissionDate.Name = "CommissionDate"
        Me.CommissionDate.Size = New System.Drawing.Size(101, 19)
        Me.CommissionDate.TabIndex = 20
        Me.CommissionDate.Text = "Commission Date:"
        '
        'DecommisionDate
        '
        Me.DecommisionDate.AutoSize = True
        Me.DecommisionDate.Location = New System.Drawing.Point(28, 368)
        Me.DecommisionDate.Name = "DecommisionDate"
        Me.DecommisionDate.Size = New System.Drawing.Size(108, 19)
        Me.DecommisionDate.TabIndex = 22
        Me.DecommisionDate.Text = "Decommision Date:"
        '
        'DisposalDate
        '
        Me.DisposalDate.AutoSize = True
        Me.DisposalDate.Location = New System.Drawing.Point(28, 394)
        Me.DisposalDate.Name = "DisposalDate"
        Me.DisposalDate.Size = New System.Drawing.Size(81, 19)
        Me.DisposalDate.TabIndex = 24
        Me.DisposalDate.Text = "Disposal Date:"
        '
        'DisposalPrice
        '
        Me.DisposalPrice.AutoSize = True
        Me.DisposalPrice.Location = New System.Drawing.Point(28, 420)
        Me.DisposalPrice.Name = "DisposalPrice"
        Me.DisposalPrice.Size = New System.Drawing.Size(82, 19)
        Me.DisposalPrice.TabIndex = 26
        Me.DisposalPrice.Text = "Disposal Price:"
        '
        'DisposalRef
        '
        Me.DisposalRef.AutoSize = True
        Me.DisposalRef.Location = New System.Drawing.Point(28, 446)
        Me.DisposalRef.Name = "DisposalRef"
        Me.DisposalRef.Size = New System.Drawing.Size(74, 19)
        Me.DisposalRef.TabIndex = 28
        Me.DisposalRef.Text = "Disposal Ref:"
        '
        'InsureValue
        '
        Me.InsureValue.AutoSize = True
        Me.InsureValue.Location = New System.Drawing.Point(445, 290)
        Me.InsureValue.Name = "InsureValue"
        Me.InsureValue.Size = New System.Drawing.Size(74, 19)
        Me.InsureValue.TabIndex = 30
        Me.InsureValue.Text = "Insure Value:"
        '
        'InsureDescr
        '
        Me.InsureDescr.AutoSize = True
        Me.InsureDescr.Location = New System.Drawing.Point(445, 316)
        Me.InsureDescr.Name = "InsureDescr"
        Me.InsureDescr.Size = New System.Drawing.Size(74, 19)
        Me.InsureDescr.TabIndex = 32
        Me.InsureDescr.Text = "Insure Descr:"
        '
        'InsureDuePrd
        '
        Me.InsureDuePrd.AutoSize = True
        Me.InsureDuePrd.Location = New System.Drawing.Point(445, 342)
        Me.InsureDuePrd.Name = "InsureDuePrd"
        Me.InsureDuePrd.Size = New System.Drawing.Size(87, 19)
        Me.InsureDuePrd.TabIndex = 34
        Me.InsureDuePrd.Text = "Insure Due Prd:"
        '
        'MaintenanceFreq
        '
        Me.MaintenanceFreq.AutoSize = True
        Me.MaintenanceFreq.Location = New System.Drawing.Point(445, 394)
        Me.MaintenanceFreq.Name = "MaintenanceFreq"
        Me.MaintenanceFreq.Size = New System.Drawing.Size(102, 19)
        Me.MaintenanceFreq.TabIndex = 36
        Me.MaintenanceFreq.Text = "Maintenance Freq:"
        '
        'MaintenanceDesc
        '
        Me.MaintenanceDesc.AutoSize = True
        Me.MaintenanceDesc.Location = New System.Drawing.Point(445, 420)
        Me.MaintenanceDesc.Name = "MaintenanceDesc"
        Me.MaintenanceDesc.Size = New System.Drawing.Size(104, 19)
        Me.MaintenanceDesc.TabIndex = 38
        Me.MaintenanceDesc.Text = "Maintenance Desc:"
        '
        'ADBindingSource
        '
        Me.ADBindingSource.DataSource = GetType(velvatix.BO.FA.AD)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.ADBindingSource, True)
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(3, 4)
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AssetCodeTextBox.TabIndex = 0
        '
        'PageTextBox
        '
        Me.PageTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Page", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.PageTextBox.Location = New System.Drawing.Point(3, 30)
        Me.PageTextBox.Name = "PageTextBox"
        Me.PageTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PageTextBox.TabIndex = 1
        '
        'Descriptn1TextBox
        '
        Me.Descriptn1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Descriptn1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn1TextBox.Location = New System.Drawing.Point(208, 143)
        Me.Descriptn1TextBox.Name = "Descriptn1TextBox"
        Me.Descriptn1TextBox.Size = New System.Drawing.Size(500, 22)
        Me.Descriptn1TextBox.TabIndex = 2
        '
        'Descriptn2TextBox
        '
        Me.Descriptn2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Descriptn2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn2TextBox.Location = New System.Drawing.Point(208, 169)
        Me.Descriptn2TextBox.Name = "Descriptn2TextBox"
        Me.Descriptn2TextBox.Size = New System.Drawing.Size(500, 22)
        Me.Descriptn2TextBox.TabIndex = 3
        '
        'Descriptn3TextBox
        '
        Me.Descriptn3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Descriptn3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn3TextBox.Location = New System.Drawing.Point(208, 195)
        Me.Descriptn3TextBox.Name = "Descriptn3TextBox"
        Me.Descriptn3TextBox.Size = New System.Drawing.Size(500, 22)
        Me.Descriptn3TextBox.TabIndex = 4
        '
        'Descriptn4TextBox
        '
        Me.Descriptn4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Descriptn4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Descriptn4TextBox.Location = New System.Drawing.Point(208, 221)
        Me.Descriptn4TextBox.Name = "Descriptn4TextBox"
        Me.Descriptn4TextBox.Size = New System.Drawing.Size(500, 22)
        Me.Descriptn4TextBox.TabIndex = 5
        '
        'SerialNoTextBox
        '
        Me.SerialNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "SerialNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SerialNoTextBox.Location = New System.Drawing.Point(208, 247)
        Me.SerialNoTextBox.Name = "SerialNoTextBox"
        Me.SerialNoTextBox.Size = New System.Drawing.Size(500, 22)
        Me.SerialNoTextBox.TabIndex = 6
        '
        'PurchaseDateTextBox
        '
        Me.PurchaseDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "PurchaseDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchaseDateTextBox.Location = New System.Drawing.Point(208, 287)
        Me.PurchaseDateTextBox.Name = "PurchaseDateTextBox"
        Me.PurchaseDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PurchaseDateTextBox.TabIndex = 7
        '
        'PurchasePriceTextBox
        '
        Me.PurchasePriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "PurchasePrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PurchasePriceTextBox.Location = New System.Drawing.Point(208, 313)
        Me.PurchasePriceTextBox.Name = "PurchasePriceTextBox"
        Me.PurchasePriceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PurchasePriceTextBox.TabIndex = 8
        '
        'CommissionDateTextBox
        '
        Me.CommissionDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "CommissionDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CommissionDateTextBox.Location = New System.Drawing.Point(208, 339)
        Me.CommissionDateTextBox.Name = "CommissionDateTextBox"
        Me.CommissionDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CommissionDateTextBox.TabIndex = 9
        '
        'DecommisionDateTextBox
        '
        Me.DecommisionDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "DecommisionDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DecommisionDateTextBox.Location = New System.Drawing.Point(208, 365)
        Me.DecommisionDateTextBox.Name = "DecommisionDateTextBox"
        Me.DecommisionDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DecommisionDateTextBox.TabIndex = 10
        '
        'DisposalDateTextBox
        '
        Me.DisposalDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "DisposalDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DisposalDateTextBox.Location = New System.Drawing.Point(208, 391)
        Me.DisposalDateTextBox.Name = "DisposalDateTextBox"
        Me.DisposalDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DisposalDateTextBox.TabIndex = 11
        '
        'DisposalPriceTextBox
        '
        Me.DisposalPriceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "DisposalPrice", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DisposalPriceTextBox.Location = New System.Drawing.Point(208, 417)
        Me.DisposalPriceTextBox.Name = "DisposalPriceTextBox"
        Me.DisposalPriceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DisposalPriceTextBox.TabIndex = 12
        '
        'DisposalRefTextBox
        '
        Me.DisposalRefTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "DisposalRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DisposalRefTextBox.Location = New System.Drawing.Point(208, 443)
        Me.DisposalRefTextBox.Name = "DisposalRefTextBox"
        Me.DisposalRefTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DisposalRefTextBox.TabIndex = 13
        '
        'InsureValueTextBox
        '
        Me.InsureValueTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "InsureValue", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InsureValueTextBox.Location = New System.Drawing.Point(608, 287)
        Me.InsureValueTextBox.Name = "InsureValueTextBox"
        Me.InsureValueTextBox.Size = New System.Drawing.Size(100, 22)
        Me.InsureValueTextBox.TabIndex = 14
        '
        'InsureDescrTextBox
        '
        Me.InsureDescrTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "InsureDescr", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InsureDescrTextBox.Location = New System.Drawing.Point(608, 313)
        Me.InsureDescrTextBox.Name = "InsureDescrTextBox"
        Me.InsureDescrTextBox.Size = New System.Drawing.Size(100, 22)
        Me.InsureDescrTextBox.TabIndex = 15
        '
        'InsureDuePrdTextBox
        '
        Me.InsureDuePrdTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "InsureDuePrd", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.InsureDuePrdTextBox.Location = New System.Drawing.Point(608, 339)
        Me.InsureDuePrdTextBox.Name = "InsureDuePrdTextBox"
        Me.InsureDuePrdTextBox.Size = New System.Drawing.Size(100, 22)
        Me.InsureDuePrdTextBox.TabIndex = 16
        '
        'MaintenanceFreqTextBox
        '
        Me.MaintenanceFreqTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "MaintenanceFreq", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaintenanceFreqTextBox.Location = New System.Drawing.Point(608, 391)
        Me.MaintenanceFreqTextBox.Name = "MaintenanceFreqTextBox"
        Me.MaintenanceFreqTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaintenanceFreqTextBox.TabIndex = 17
        '
        'MaintenanceDescTextBox
        '
        Me.MaintenanceDescTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "MaintenanceDesc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaintenanceDescTextBox.Location = New System.Drawing.Point(608, 417)
        Me.MaintenanceDescTextBox.Name = "MaintenanceDescTextBox"
        Me.MaintenanceDescTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaintenanceDescTextBox.TabIndex = 18
        '
        'key
        '
        Me.key.Controls.Add(Me.QueryPage)
        Me.key.Controls.Add(Me.QueryLink1)
        Me.key.Controls.Add(Me.PageTextBox)
        Me.key.Controls.Add(Me.AssetCodeTextBox)
        Me.key.Location = New System.Drawing.Point(205, 24)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(347, 56)
        Me.key.TabIndex = 0
        '
        'QueryPage
        '
        Me.QueryPage.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryPage.BackColor = System.Drawing.Color.Transparent
        Me.QueryPage.DescriptionLabel = Nothing
        Me.QueryPage.LinkLabel = Nothing
        Me.QueryPage.LinkSourceCode = "AD"
        Me.QueryPage.LinkTextBox = Me.PageTextBox
        Me.QueryPage.Location = New System.Drawing.Point(105, 32)
        Me.QueryPage.Name = "QueryPage"
        Me.QueryPage.Prompt = ""
        Me.QueryPage.Size = New System.Drawing.Size(22, 21)
        Me.QueryPage.TabIndex = 4
        Me.QueryPage.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "AR"
        Me.QueryLink1.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(105, 7)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 19)
        Me.QueryLink1.TabIndex = 4
        Me.QueryLink1.TabStop = False
        '
        'AssetCode
        '
        Me.AssetCode.AutoSize = True
        Me.AssetCode.Location = New System.Drawing.Point(28, 30)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(66, 19)
        Me.AssetCode.TabIndex = 41
        Me.AssetCode.Text = "Asset Code"
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.PurchaseDateTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(310, 288)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 19)
        Me.CalendarLink1.TabIndex = 42
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.CommissionDateTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(310, 339)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 19)
        Me.CalendarLink2.TabIndex = 42
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.DecommisionDateTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(310, 366)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 19)
        Me.CalendarLink3.TabIndex = 42
        Me.CalendarLink3.TabStop = False
        '
        'CalendarLink4
        '
        Me.CalendarLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink4.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink4.DateTextBox = Me.DisposalDateTextBox
        Me.CalendarLink4.LinkLabel = Nothing
        Me.CalendarLink4.Location = New System.Drawing.Point(310, 391)
        Me.CalendarLink4.Name = "CalendarLink4"
        Me.CalendarLink4.Size = New System.Drawing.Size(22, 19)
        Me.CalendarLink4.TabIndex = 42
        Me.CalendarLink4.TabStop = False
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.ADBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(208, 86)
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LookupTextBox.TabIndex = 1
        '
        'Lookup
        '
        Me.Lookup.AutoSize = True
        Me.Lookup.Location = New System.Drawing.Point(28, 87)
        Me.Lookup.Name = "Lookup"
        Me.Lookup.Size = New System.Drawing.Size(52, 19)
        Me.Lookup.TabIndex = 2
        Me.Lookup.Text = "Look Up"
        '
        'ADUI
        '
        Me.Size = New System.Drawing.Size(822, 583)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.ADBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ADBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents MaintenanceDescTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaintenanceFreqTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InsureDuePrdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InsureDescrTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents InsureValueTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalRefTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalPriceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DecommisionDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommissionDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchasePriceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PurchaseDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SerialNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Descriptn1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PageTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MaintenanceDesc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MaintenanceFreq As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsureDuePrd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsureDescr As Gizmox.WebGUI.Forms.Label
    Friend WithEvents InsureValue As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalRef As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalPrice As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DecommisionDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CommissionDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PurchasePrice As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PurchaseDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SerialNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Page As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CalendarLink4 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink3 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink2 As velvatix.UI.CalendarLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Lookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryPage As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
End Class
End Namespace
