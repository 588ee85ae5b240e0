Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NAUI
    Inherits velvatix.UI.UIGenPart

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.NALink = New velvatix.UI.QueryLink()
        Me.AddCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NABindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.Address1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comment1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Comment2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Address1 = New Gizmox.WebGUI.Forms.Label()
        Me.Address2 = New Gizmox.WebGUI.Forms.Label()
        Me.Address3 = New Gizmox.WebGUI.Forms.Label()
        Me.Address4 = New Gizmox.WebGUI.Forms.Label()
        Me.Address5 = New Gizmox.WebGUI.Forms.Label()
        Me.Address6 = New Gizmox.WebGUI.Forms.Label()
        Me.Comment1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbLatLong = New Gizmox.WebGUI.Forms.Label()
        Me.AddCode = New Gizmox.WebGUI.Forms.Label()
        Me.ContactTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EMailTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TelephoneTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TelexTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.WebPageTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Lookup = New Gizmox.WebGUI.Forms.Label()
        Me.Contact = New Gizmox.WebGUI.Forms.Label()
        Me.Email = New Gizmox.WebGUI.Forms.Label()
        Me.Telephone = New Gizmox.WebGUI.Forms.Label()
        Me.Telex = New Gizmox.WebGUI.Forms.Label()
        Me.WebPage = New Gizmox.WebGUI.Forms.Label()
        Me.lnkContact = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.NABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.lnkContact)
        Me.WP.Controls.Add(Me.WebPageTextBox)
        Me.WP.Controls.Add(Me.TelexTextBox)
        Me.WP.Controls.Add(Me.TelephoneTextBox)
        Me.WP.Controls.Add(Me.LookupTextBox)
        Me.WP.Controls.Add(Me.EMailTextBox)
        Me.WP.Controls.Add(Me.ContactTextBox)
        Me.WP.Controls.Add(Me.WebPage)
        Me.WP.Controls.Add(Me.lbLatLong)
        Me.WP.Controls.Add(Me.Comment1)
        Me.WP.Controls.Add(Me.Address6)
        Me.WP.Controls.Add(Me.Telex)
        Me.WP.Controls.Add(Me.Address5)
        Me.WP.Controls.Add(Me.Telephone)
        Me.WP.Controls.Add(Me.Address4)
        Me.WP.Controls.Add(Me.Email)
        Me.WP.Controls.Add(Me.Address3)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.Contact)
        Me.WP.Controls.Add(Me.Address2)
        Me.WP.Controls.Add(Me.Lookup)
        Me.WP.Controls.Add(Me.AddCode)
        Me.WP.Controls.Add(Me.Address1)
        Me.WP.Controls.Add(Me.Comment2TextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.Comment1TextBox)
        Me.WP.Controls.Add(Me.Address1TextBox)
        Me.WP.Controls.Add(Me.Address2TextBox)
        Me.WP.Controls.Add(Me.Address6TextBox)
        Me.WP.Controls.Add(Me.Address3TextBox)
        Me.WP.Controls.Add(Me.Address4TextBox)
        Me.WP.Controls.Add(Me.Address5TextBox)
        Me.WP.Size = New System.Drawing.Size(1016, 458)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(1018, 535)
        Me.Part.Text = "Heading"
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'key
        '
        Me.key.Controls.Add(Me.NALink)
        Me.key.Controls.Add(Me.AddCodeTextBox)
        Me.key.Location = New System.Drawing.Point(198, 3)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(152, 39)
        Me.key.TabIndex = 1
        '
        'NALink
        '
        Me.NALink.AutoSize = True
        Me.NALink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.NALink.BackColor = System.Drawing.Color.Transparent
        Me.NALink.DescriptionLabel = Nothing
        Me.NALink.DescriptionTextBox = Nothing
        Me.NALink.LinkLabel = Nothing
        Me.NALink.LinkSourceCode = "NA"
        Me.NALink.LinkTextBox = Me.AddCodeTextBox
        Me.NALink.Location = New System.Drawing.Point(120, 10)
        Me.NALink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.NALink.Name = "NALink"
        Me.NALink.Prompt = "Select Address Code"
        Me.NALink.Size = New System.Drawing.Size(29, 26)
        Me.NALink.TabIndex = 2
        Me.NALink.TabStop = False
        '
        'AddCodeTextBox
        '
        Me.AddCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "AddCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AddCodeTextBox.Location = New System.Drawing.Point(14, 13)
        Me.AddCodeTextBox.MaxLength = 10
        Me.AddCodeTextBox.Name = "AddCodeTextBox"
        Me.AddCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AddCodeTextBox.TabIndex = 1
        Me.AddCodeTextBox.WordWrap = False
        '
        'NABindingSource
        '
        Me.NABindingSource.AllowNew = True
        Me.NABindingSource.DataSource = GetType(Global.velvatix.BO.LA.NA)
        '
        'Address1TextBox
        '
        Me.Address1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address1TextBox.Location = New System.Drawing.Point(212, 108)
        Me.Address1TextBox.MaxLength = 35
        Me.Address1TextBox.Name = "Address1TextBox"
        Me.Address1TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address1TextBox.TabIndex = 3
        Me.Address1TextBox.WordWrap = False
        '
        'Address2TextBox
        '
        Me.Address2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address2TextBox.Location = New System.Drawing.Point(212, 136)
        Me.Address2TextBox.MaxLength = 35
        Me.Address2TextBox.Name = "Address2TextBox"
        Me.Address2TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address2TextBox.TabIndex = 4
        Me.Address2TextBox.WordWrap = False
        '
        'Address3TextBox
        '
        Me.Address3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address3TextBox.Location = New System.Drawing.Point(212, 164)
        Me.Address3TextBox.MaxLength = 35
        Me.Address3TextBox.Name = "Address3TextBox"
        Me.Address3TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address3TextBox.TabIndex = 5
        Me.Address3TextBox.WordWrap = False
        '
        'Address4TextBox
        '
        Me.Address4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address4TextBox.Location = New System.Drawing.Point(212, 192)
        Me.Address4TextBox.MaxLength = 35
        Me.Address4TextBox.Name = "Address4TextBox"
        Me.Address4TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address4TextBox.TabIndex = 6
        Me.Address4TextBox.WordWrap = False
        '
        'Address5TextBox
        '
        Me.Address5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address5TextBox.Location = New System.Drawing.Point(212, 220)
        Me.Address5TextBox.MaxLength = 35
        Me.Address5TextBox.Name = "Address5TextBox"
        Me.Address5TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address5TextBox.TabIndex = 7
        Me.Address5TextBox.WordWrap = False
        '
        'Address6TextBox
        '
        Me.Address6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Address6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Address6TextBox.Location = New System.Drawing.Point(212, 248)
        Me.Address6TextBox.MaxLength = 35
        Me.Address6TextBox.Name = "Address6TextBox"
        Me.Address6TextBox.Size = New System.Drawing.Size(442, 23)
        Me.Address6TextBox.TabIndex = 8
        Me.Address6TextBox.WordWrap = False
        '
        'Comment1TextBox
        '
        Me.Comment1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Comment1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comment1TextBox.Location = New System.Drawing.Point(212, 329)
        Me.Comment1TextBox.Name = "Comment1TextBox"
        Me.Comment1TextBox.Size = New System.Drawing.Size(782, 52)
        Me.Comment1TextBox.TabIndex = 14
        '
        'Comment2TextBox
        '
        Me.Comment2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Comment2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Comment2TextBox.Location = New System.Drawing.Point(212, 387)
        Me.Comment2TextBox.MaxLength = 30
        Me.Comment2TextBox.Name = "Comment2TextBox"
        Me.Comment2TextBox.Size = New System.Drawing.Size(247, 23)
        Me.Comment2TextBox.TabIndex = 15
        Me.Comment2TextBox.WordWrap = False
        '
        'Address1
        '
        Me.Address1.Location = New System.Drawing.Point(16, 108)
        Me.Address1.Name = "Address1"
        Me.Address1.Size = New System.Drawing.Size(107, 20)
        Me.Address1.TabIndex = 16
        Me.Address1.Text = "Address Line 1"
        '
        'Address2
        '
        Me.Address2.Location = New System.Drawing.Point(16, 133)
        Me.Address2.Name = "Address2"
        Me.Address2.Size = New System.Drawing.Size(50, 20)
        Me.Address2.TabIndex = 16
        Me.Address2.Text = "Line 2"
        '
        'Address3
        '
        Me.Address3.Location = New System.Drawing.Point(16, 161)
        Me.Address3.Name = "Address3"
        Me.Address3.Size = New System.Drawing.Size(50, 20)
        Me.Address3.TabIndex = 16
        Me.Address3.Text = "Line 3"
        '
        'Address4
        '
        Me.Address4.Location = New System.Drawing.Point(16, 189)
        Me.Address4.Name = "Address4"
        Me.Address4.Size = New System.Drawing.Size(50, 20)
        Me.Address4.TabIndex = 16
        Me.Address4.Text = "Line 4"
        '
        'Address5
        '
        Me.Address5.Location = New System.Drawing.Point(16, 217)
        Me.Address5.Name = "Address5"
        Me.Address5.Size = New System.Drawing.Size(50, 20)
        Me.Address5.TabIndex = 16
        Me.Address5.Text = "Line 5"
        '
        'Address6
        '
        Me.Address6.Location = New System.Drawing.Point(16, 245)
        Me.Address6.Name = "Address6"
        Me.Address6.Size = New System.Drawing.Size(50, 20)
        Me.Address6.TabIndex = 16
        Me.Address6.Text = "Line 6"
        '
        'Comment1
        '
        Me.Comment1.Location = New System.Drawing.Point(16, 329)
        Me.Comment1.Name = "Comment1"
        Me.Comment1.Size = New System.Drawing.Size(93, 20)
        Me.Comment1.TabIndex = 16
        Me.Comment1.Text = "Comments 1"
        '
        'lbLatLong
        '
        Me.lbLatLong.Location = New System.Drawing.Point(16, 387)
        Me.lbLatLong.Name = "lbLatLong"
        Me.lbLatLong.Size = New System.Drawing.Size(130, 20)
        Me.lbLatLong.TabIndex = 16
        Me.lbLatLong.Text = "Latitude,Longitude"
        '
        'AddCode
        '
        Me.AddCode.Location = New System.Drawing.Point(16, 19)
        Me.AddCode.Name = "AddCode"
        Me.AddCode.Size = New System.Drawing.Size(162, 20)
        Me.AddCode.TabIndex = 16
        Me.AddCode.Text = "Address"
        '
        'ContactTextBox
        '
        Me.ContactTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Contact", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ContactTextBox.Location = New System.Drawing.Point(767, 108)
        Me.ContactTextBox.MaxLength = 15
        Me.ContactTextBox.Name = "ContactTextBox"
        Me.ContactTextBox.Size = New System.Drawing.Size(150, 23)
        Me.ContactTextBox.TabIndex = 9
        Me.ContactTextBox.WordWrap = False
        '
        'EMailTextBox
        '
        Me.EMailTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "EMail", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EMailTextBox.Location = New System.Drawing.Point(767, 136)
        Me.EMailTextBox.MaxLength = 50
        Me.EMailTextBox.Name = "EMailTextBox"
        Me.EMailTextBox.Size = New System.Drawing.Size(227, 23)
        Me.EMailTextBox.TabIndex = 10
        Me.EMailTextBox.WordWrap = False
        '
        'LookupTextBox
        '
        Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupTextBox.Location = New System.Drawing.Point(212, 48)
        Me.LookupTextBox.MaxLength = 10
        Me.LookupTextBox.Name = "LookupTextBox"
        Me.LookupTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LookupTextBox.TabIndex = 2
        Me.LookupTextBox.WordWrap = False
        '
        'TelephoneTextBox
        '
        Me.TelephoneTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Telephone", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TelephoneTextBox.Location = New System.Drawing.Point(767, 164)
        Me.TelephoneTextBox.MaxLength = 15
        Me.TelephoneTextBox.Name = "TelephoneTextBox"
        Me.TelephoneTextBox.Size = New System.Drawing.Size(227, 23)
        Me.TelephoneTextBox.TabIndex = 11
        Me.TelephoneTextBox.WordWrap = False
        '
        'TelexTextBox
        '
        Me.TelexTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "Telex", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TelexTextBox.Location = New System.Drawing.Point(767, 192)
        Me.TelexTextBox.MaxLength = 15
        Me.TelexTextBox.Name = "TelexTextBox"
        Me.TelexTextBox.Size = New System.Drawing.Size(227, 23)
        Me.TelexTextBox.TabIndex = 12
        Me.TelexTextBox.WordWrap = False
        '
        'WebPageTextBox
        '
        Me.WebPageTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.NABindingSource, "WebPage", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.WebPageTextBox.Location = New System.Drawing.Point(212, 300)
        Me.WebPageTextBox.MaxLength = 124
        Me.WebPageTextBox.Name = "WebPageTextBox"
        Me.WebPageTextBox.Size = New System.Drawing.Size(782, 23)
        Me.WebPageTextBox.TabIndex = 13
        Me.WebPageTextBox.WordWrap = False
        '
        'Lookup
        '
        Me.Lookup.Location = New System.Drawing.Point(16, 48)
        Me.Lookup.Name = "Lookup"
        Me.Lookup.Size = New System.Drawing.Size(65, 20)
        Me.Lookup.TabIndex = 16
        Me.Lookup.Text = "Look Up"
        '
        'Contact
        '
        Me.Contact.Location = New System.Drawing.Point(678, 108)
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(61, 20)
        Me.Contact.TabIndex = 16
        Me.Contact.Text = "Contact"
        '
        'Email
        '
        Me.Email.Location = New System.Drawing.Point(678, 136)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(47, 20)
        Me.Email.TabIndex = 16
        Me.Email.Text = "Email"
        '
        'Telephone
        '
        Me.Telephone.Location = New System.Drawing.Point(678, 164)
        Me.Telephone.Name = "Telephone"
        Me.Telephone.Size = New System.Drawing.Size(79, 20)
        Me.Telephone.TabIndex = 16
        Me.Telephone.Text = "Telephone"
        '
        'Telex
        '
        Me.Telex.Location = New System.Drawing.Point(678, 192)
        Me.Telex.Name = "Telex"
        Me.Telex.Size = New System.Drawing.Size(47, 20)
        Me.Telex.TabIndex = 16
        Me.Telex.Text = "Telex"
        '
        'WebPage
        '
        Me.WebPage.Location = New System.Drawing.Point(16, 300)
        Me.WebPage.Name = "WebPage"
        Me.WebPage.Size = New System.Drawing.Size(77, 20)
        Me.WebPage.TabIndex = 16
        Me.WebPage.Text = "Web page"
        '
        'lnkContact
        '
        Me.lnkContact.AutoSize = True
        Me.lnkContact.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkContact.BackColor = System.Drawing.Color.Transparent
        Me.lnkContact.DescriptionLabel = Me.KryptonLabel1
        Me.lnkContact.DescriptionTextBox = Nothing
        Me.lnkContact.LinkLabel = Nothing
        Me.lnkContact.LinkSourceCode = "NA"
        Me.lnkContact.LinkTextBox = Me.ContactTextBox
        Me.lnkContact.Location = New System.Drawing.Point(924, 108)
        Me.lnkContact.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkContact.Name = "lnkContact"
        Me.lnkContact.Prompt = "Select contact"
        Me.lnkContact.Size = New System.Drawing.Size(29, 26)
        Me.lnkContact.TabIndex = 2
        Me.lnkContact.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(947, 114)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel1.TabIndex = 16
        Me.KryptonLabel1.Text = "..."
        '
        'NAUI
        '
        Me.Size = New System.Drawing.Size(1018, 535)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        Me.key.ResumeLayout(False)
        CType(Me.NABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents AddCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbLatLong As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Comment1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Address1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Comment2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NABindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Comment1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Address5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WebPageTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TelexTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TelephoneTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EMailTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ContactTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents WebPage As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Telex As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Telephone As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Email As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Contact As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Lookup As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AddCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NALink As velvatix.UI.QueryLink
    Friend WithEvents lnkContact As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
