Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RQHUI
    Inherits UIGenPart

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
        Dim TaxCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim PrNoLabel As Gizmox.WebGUI.Forms.Label
        Dim RfqDateLabel As Gizmox.WebGUI.Forms.Label
        Dim VendorCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim TelephoneLabel As Gizmox.WebGUI.Forms.Label
        Dim ContactLabel As Gizmox.WebGUI.Forms.Label
        Dim EmailLabel As Gizmox.WebGUI.Forms.Label
        Dim RfqNoLabel As Gizmox.WebGUI.Forms.Label
        Dim WebLabel As Gizmox.WebGUI.Forms.Label
        Dim SentDateLabel As Gizmox.WebGUI.Forms.Label
        Dim SentByLabel As Gizmox.WebGUI.Forms.Label
        Dim AddressLabel As Gizmox.WebGUI.Forms.Label
        Dim ApprovedByLabel As Gizmox.WebGUI.Forms.Label
        Dim DueDateLabel As Gizmox.WebGUI.Forms.Label
        Me.RQHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.RfqNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PrNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RfqDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VendorCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TelephoneKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ContactKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TaxCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WebKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SentDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SentByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AddressKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprovedByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.ARLink = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.CalendarLink2 = New velvatix.UI.CalendarLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.CalendarLink3 = New velvatix.UI.CalendarLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        RfqNoLabel = New Gizmox.WebGUI.Forms.Label()
        PrNoLabel = New Gizmox.WebGUI.Forms.Label()
        RfqDateLabel = New Gizmox.WebGUI.Forms.Label()
        VendorCodeLabel = New Gizmox.WebGUI.Forms.Label()
        TelephoneLabel = New Gizmox.WebGUI.Forms.Label()
        ContactLabel = New Gizmox.WebGUI.Forms.Label()
        EmailLabel = New Gizmox.WebGUI.Forms.Label()
        TaxCodeLabel = New Gizmox.WebGUI.Forms.Label()
        WebLabel = New Gizmox.WebGUI.Forms.Label()
        SentDateLabel = New Gizmox.WebGUI.Forms.Label()
        SentByLabel = New Gizmox.WebGUI.Forms.Label()
        AddressLabel = New Gizmox.WebGUI.Forms.Label()
        ApprovedByLabel = New Gizmox.WebGUI.Forms.Label()
        DueDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.RQHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.CalendarLink3)
        Me.WP.Controls.Add(Me.CalendarLink2)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.ARLink)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(DueDateLabel)
        Me.WP.Controls.Add(Me.DueDateKryptonTextBox)
        Me.WP.Controls.Add(ApprovedByLabel)
        Me.WP.Controls.Add(Me.ApprovedByKryptonTextBox)
        Me.WP.Controls.Add(AddressLabel)
        Me.WP.Controls.Add(Me.AddressKryptonTextBox)
        Me.WP.Controls.Add(SentByLabel)
        Me.WP.Controls.Add(Me.SentByKryptonTextBox)
        Me.WP.Controls.Add(SentDateLabel)
        Me.WP.Controls.Add(Me.SentDateKryptonTextBox)
        Me.WP.Controls.Add(WebLabel)
        Me.WP.Controls.Add(Me.WebKryptonTextBox)
        Me.WP.Controls.Add(TaxCodeLabel)
        Me.WP.Controls.Add(Me.TaxCodeKryptonTextBox)
        Me.WP.Controls.Add(EmailLabel)
        Me.WP.Controls.Add(Me.EmailKryptonTextBox)
        Me.WP.Controls.Add(ContactLabel)
        Me.WP.Controls.Add(Me.ContactKryptonTextBox)
        Me.WP.Controls.Add(TelephoneLabel)
        Me.WP.Controls.Add(Me.TelephoneKryptonTextBox)
        Me.WP.Controls.Add(VendorCodeLabel)
        Me.WP.Controls.Add(Me.VendorCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.VendorKryptonTextBox)
        Me.WP.Controls.Add(RfqDateLabel)
        Me.WP.Controls.Add(Me.RfqDateKryptonTextBox)
        Me.WP.Controls.Add(PrNoLabel)
        Me.WP.Controls.Add(RfqNoLabel)
        Me.WP.Size = New System.Drawing.Size(842, 420)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(844, 502)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'RfqNoLabel
        '
        RfqNoLabel.AutoSize = True
        RfqNoLabel.Location = New System.Drawing.Point(19, 20)
        RfqNoLabel.Name = "RfqNoLabel"
        RfqNoLabel.Size = New System.Drawing.Size(48, 19)
        RfqNoLabel.TabIndex = 0
        RfqNoLabel.Text = "Rfq No:"
        '
        'PrNoLabel
        '
        PrNoLabel.AutoSize = True
        PrNoLabel.Location = New System.Drawing.Point(442, 20)
        PrNoLabel.Name = "PrNoLabel"
        PrNoLabel.Size = New System.Drawing.Size(41, 19)
        PrNoLabel.TabIndex = 2
        PrNoLabel.Text = "Pr No:"
        '
        'RfqDateLabel
        '
        RfqDateLabel.AutoSize = True
        RfqDateLabel.Location = New System.Drawing.Point(19, 72)
        RfqDateLabel.Name = "RfqDateLabel"
        RfqDateLabel.Size = New System.Drawing.Size(56, 19)
        RfqDateLabel.TabIndex = 4
        RfqDateLabel.Text = "Rfq Date:"
        '
        'VendorCodeLabel
        '
        VendorCodeLabel.AutoSize = True
        VendorCodeLabel.Location = New System.Drawing.Point(19, 175)
        VendorCodeLabel.Name = "VendorCodeLabel"
        VendorCodeLabel.Size = New System.Drawing.Size(79, 19)
        VendorCodeLabel.TabIndex = 8
        VendorCodeLabel.Text = "Vendor Code:"
        '
        'TelephoneLabel
        '
        TelephoneLabel.AutoSize = True
        TelephoneLabel.Location = New System.Drawing.Point(19, 264)
        TelephoneLabel.Name = "TelephoneLabel"
        TelephoneLabel.Size = New System.Drawing.Size(65, 19)
        TelephoneLabel.TabIndex = 9
        TelephoneLabel.Text = "Telephone:"
        '
        'ContactLabel
        '
        ContactLabel.AutoSize = True
        ContactLabel.Location = New System.Drawing.Point(19, 236)
        ContactLabel.Name = "ContactLabel"
        ContactLabel.Size = New System.Drawing.Size(51, 19)
        ContactLabel.TabIndex = 11
        ContactLabel.Text = "Contact:"
        '
        'EmailLabel
        '
        EmailLabel.AutoSize = True
        EmailLabel.Location = New System.Drawing.Point(19, 320)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(39, 19)
        EmailLabel.TabIndex = 13
        EmailLabel.Text = "Email:"
        '
        'TaxCodeLabel
        '
        TaxCodeLabel.AutoSize = True
        TaxCodeLabel.Location = New System.Drawing.Point(19, 292)
        TaxCodeLabel.Name = "TaxCodeLabel"
        TaxCodeLabel.Size = New System.Drawing.Size(59, 19)
        TaxCodeLabel.TabIndex = 15
        TaxCodeLabel.Text = "Tax Code:"
        '
        'WebLabel
        '
        WebLabel.AutoSize = True
        WebLabel.Location = New System.Drawing.Point(19, 348)
        WebLabel.Name = "WebLabel"
        WebLabel.Size = New System.Drawing.Size(36, 19)
        WebLabel.TabIndex = 17
        WebLabel.Text = "Web:"
        '
        'SentDateLabel
        '
        SentDateLabel.AutoSize = True
        SentDateLabel.Location = New System.Drawing.Point(19, 100)
        SentDateLabel.Name = "SentDateLabel"
        SentDateLabel.Size = New System.Drawing.Size(61, 19)
        SentDateLabel.TabIndex = 19
        SentDateLabel.Text = "Sent Date:"
        '
        'SentByLabel
        '
        SentByLabel.AutoSize = True
        SentByLabel.Location = New System.Drawing.Point(343, 97)
        SentByLabel.Name = "SentByLabel"
        SentByLabel.Size = New System.Drawing.Size(50, 19)
        SentByLabel.TabIndex = 21
        SentByLabel.Text = "Sent By:"
        '
        'AddressLabel
        '
        AddressLabel.AutoSize = True
        AddressLabel.Location = New System.Drawing.Point(19, 203)
        AddressLabel.Name = "AddressLabel"
        AddressLabel.Size = New System.Drawing.Size(53, 19)
        AddressLabel.TabIndex = 23
        AddressLabel.Text = "Address:"
        '
        'ApprovedByLabel
        '
        ApprovedByLabel.AutoSize = True
        ApprovedByLabel.Location = New System.Drawing.Point(343, 69)
        ApprovedByLabel.Name = "ApprovedByLabel"
        ApprovedByLabel.Size = New System.Drawing.Size(77, 19)
        ApprovedByLabel.TabIndex = 25
        ApprovedByLabel.Text = "Approved By:"
        '
        'DueDateLabel
        '
        DueDateLabel.AutoSize = True
        DueDateLabel.Location = New System.Drawing.Point(19, 128)
        DueDateLabel.Name = "DueDateLabel"
        DueDateLabel.Size = New System.Drawing.Size(59, 19)
        DueDateLabel.TabIndex = 27
        DueDateLabel.Text = "Due Date:"
        '
        'RQHBindingSource
        '
        Me.RQHBindingSource.DataSource = GetType(velvatix.BO.PO.RQH)
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.RQHBindingSource, True)
        '
        'RfqNoKryptonTextBox
        '
        Me.RfqNoKryptonTextBox.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Red)
        Me.RfqNoKryptonTextBox.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.RfqNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "RfqNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.Never))
        Me.RfqNoKryptonTextBox.Location = New System.Drawing.Point(18, 7)
        Me.RfqNoKryptonTextBox.Name = "RfqNoKryptonTextBox"
        Me.RfqNoKryptonTextBox.Size = New System.Drawing.Size(147, 26)
        Me.RfqNoKryptonTextBox.TabIndex = 1
        '
        'PrNoKryptonTextBox
        '
        Me.PrNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "PrNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PrNoKryptonTextBox.Location = New System.Drawing.Point(20, 9)
        Me.PrNoKryptonTextBox.Name = "PrNoKryptonTextBox"
        Me.PrNoKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PrNoKryptonTextBox.TabIndex = 3
        '
        'RfqDateKryptonTextBox
        '
        Me.RfqDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "RfqDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RfqDateKryptonTextBox.Location = New System.Drawing.Point(136, 72)
        Me.RfqDateKryptonTextBox.Name = "RfqDateKryptonTextBox"
        Me.RfqDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RfqDateKryptonTextBox.TabIndex = 1
        Me.RfqDateKryptonTextBox.Tag = ""
        '
        'VendorKryptonTextBox
        '
        Me.VendorKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Vendor", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorKryptonTextBox.Location = New System.Drawing.Point(269, 175)
        Me.VendorKryptonTextBox.Name = "VendorKryptonTextBox"
        Me.VendorKryptonTextBox.Size = New System.Drawing.Size(544, 22)
        Me.VendorKryptonTextBox.TabIndex = 7
        '
        'VendorCodeKryptonTextBox
        '
        Me.VendorCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "VendorCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VendorCodeKryptonTextBox.Location = New System.Drawing.Point(136, 175)
        Me.VendorCodeKryptonTextBox.Name = "VendorCodeKryptonTextBox"
        Me.VendorCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.VendorCodeKryptonTextBox.TabIndex = 6
        '
        'TelephoneKryptonTextBox
        '
        Me.TelephoneKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Telephone", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TelephoneKryptonTextBox.Location = New System.Drawing.Point(136, 264)
        Me.TelephoneKryptonTextBox.Name = "TelephoneKryptonTextBox"
        Me.TelephoneKryptonTextBox.Size = New System.Drawing.Size(413, 22)
        Me.TelephoneKryptonTextBox.TabIndex = 10
        '
        'ContactKryptonTextBox
        '
        Me.ContactKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Contact", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactKryptonTextBox.Location = New System.Drawing.Point(136, 236)
        Me.ContactKryptonTextBox.Name = "ContactKryptonTextBox"
        Me.ContactKryptonTextBox.Size = New System.Drawing.Size(413, 22)
        Me.ContactKryptonTextBox.TabIndex = 9
        '
        'EmailKryptonTextBox
        '
        Me.EmailKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Email", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmailKryptonTextBox.Location = New System.Drawing.Point(136, 320)
        Me.EmailKryptonTextBox.Name = "EmailKryptonTextBox"
        Me.EmailKryptonTextBox.Size = New System.Drawing.Size(413, 22)
        Me.EmailKryptonTextBox.TabIndex = 12
        '
        'TaxCodeKryptonTextBox
        '
        Me.TaxCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "TaxCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaxCodeKryptonTextBox.Location = New System.Drawing.Point(136, 292)
        Me.TaxCodeKryptonTextBox.Name = "TaxCodeKryptonTextBox"
        Me.TaxCodeKryptonTextBox.Size = New System.Drawing.Size(147, 22)
        Me.TaxCodeKryptonTextBox.TabIndex = 11
        '
        'WebKryptonTextBox
        '
        Me.WebKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Web", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WebKryptonTextBox.Location = New System.Drawing.Point(136, 348)
        Me.WebKryptonTextBox.Name = "WebKryptonTextBox"
        Me.WebKryptonTextBox.Size = New System.Drawing.Size(677, 22)
        Me.WebKryptonTextBox.TabIndex = 13
        '
        'SentDateKryptonTextBox
        '
        Me.SentDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "SentDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SentDateKryptonTextBox.Location = New System.Drawing.Point(136, 100)
        Me.SentDateKryptonTextBox.Name = "SentDateKryptonTextBox"
        Me.SentDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SentDateKryptonTextBox.TabIndex = 3
        Me.SentDateKryptonTextBox.Tag = ""
        '
        'SentByKryptonTextBox
        '
        Me.SentByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "SentBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SentByKryptonTextBox.Location = New System.Drawing.Point(498, 97)
        Me.SentByKryptonTextBox.Name = "SentByKryptonTextBox"
        Me.SentByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.SentByKryptonTextBox.TabIndex = 4
        '
        'AddressKryptonTextBox
        '
        Me.AddressKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "Address", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AddressKryptonTextBox.Location = New System.Drawing.Point(136, 203)
        Me.AddressKryptonTextBox.Name = "AddressKryptonTextBox"
        Me.AddressKryptonTextBox.Size = New System.Drawing.Size(677, 22)
        Me.AddressKryptonTextBox.TabIndex = 8
        '
        'ApprovedByKryptonTextBox
        '
        Me.ApprovedByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "ApprovedBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprovedByKryptonTextBox.Location = New System.Drawing.Point(498, 69)
        Me.ApprovedByKryptonTextBox.Name = "ApprovedByKryptonTextBox"
        Me.ApprovedByKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ApprovedByKryptonTextBox.TabIndex = 2
        '
        'DueDateKryptonTextBox
        '
        Me.DueDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.RQHBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateKryptonTextBox.Location = New System.Drawing.Point(136, 128)
        Me.DueDateKryptonTextBox.Name = "DueDateKryptonTextBox"
        Me.DueDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DueDateKryptonTextBox.TabIndex = 5
        Me.DueDateKryptonTextBox.Tag = ""
        '
        'BindingSourceRefresh1
        '
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.PrNoKryptonTextBox)
        Me.readonly1.Location = New System.Drawing.Point(577, 11)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(143, 45)
        Me.readonly1.TabIndex = 29
        '
        'key
        '
        Me.key.Controls.Add(Me.RfqNoKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(118, 13)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(196, 42)
        Me.key.TabIndex = 0
        '
        'ARLink
        '
        Me.ARLink.AutoSize = True
        Me.ARLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ARLink.BackColor = System.Drawing.Color.Transparent
        Me.ARLink.DescriptionLabel = Me.KryptonLabel1
        Me.ARLink.DescriptionTextBox = Nothing
        Me.ARLink.LinkLabel = Nothing
        Me.ARLink.LinkSourceCode = "EMP"
        Me.ARLink.LinkTextBox = Me.ApprovedByKryptonTextBox
        Me.ARLink.Location = New System.Drawing.Point(605, 71)
        Me.ARLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ARLink.Name = "ARLink"
        Me.ARLink.Prompt = "Select Employee code"
        Me.ARLink.Size = New System.Drawing.Size(29, 20)
        Me.ARLink.TabIndex = 91
        Me.ARLink.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(626, 70)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel1.TabIndex = 92
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.KryptonLabel2.Location = New System.Drawing.Point(626, 98)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(0, 22)
        Me.KryptonLabel2.TabIndex = 92
        Me.KryptonLabel2.Text = "..."
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "EMP"
        Me.QueryLink1.LinkTextBox = Me.SentByKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(605, 99)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Employee code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 91
        Me.QueryLink1.TabStop = False
        '
        'CalendarLink2
        '
        Me.CalendarLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink2.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink2.DateTextBox = Me.SentDateKryptonTextBox
        Me.CalendarLink2.LinkLabel = Nothing
        Me.CalendarLink2.Location = New System.Drawing.Point(236, 100)
        Me.CalendarLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink2.Name = "CalendarLink2"
        Me.CalendarLink2.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink2.TabIndex = 94
        Me.CalendarLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.RfqDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(236, 72)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 93
        Me.CalendarLink1.TabStop = False
        '
        'CalendarLink3
        '
        Me.CalendarLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink3.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink3.DateTextBox = Me.DueDateKryptonTextBox
        Me.CalendarLink3.LinkLabel = Nothing
        Me.CalendarLink3.Location = New System.Drawing.Point(236, 128)
        Me.CalendarLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink3.Name = "CalendarLink3"
        Me.CalendarLink3.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink3.TabIndex = 94
        Me.CalendarLink3.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Me.VendorKryptonTextBox
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "NA"
        Me.QueryLink2.LinkTextBox = Me.VendorCodeKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(240, 177)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Vendor code"
        Me.QueryLink2.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink2.TabIndex = 95
        Me.QueryLink2.TabStop = False
        '
        'RQHUI
        '
        Me.Size = New System.Drawing.Size(844, 502)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.RQHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RfqNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RQHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents VendorCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VendorKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RfqDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PrNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprovedByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AddressKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SentByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SentDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WebKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TaxCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmailKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContactKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TelephoneKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BindingSourceRefresh1 As BindingSourceRefresh
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ARLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CalendarLink3 As CalendarLink
    Friend WithEvents CalendarLink2 As CalendarLink
    Friend WithEvents CalendarLink1 As CalendarLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink

End Class
End Namespace
