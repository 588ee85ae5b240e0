Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BKUI
	Inherits velvatix.UI.UIGenPart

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
		Me.key = New Gizmox.WebGUI.Forms.Panel()
		Me.QueryLink1 = New velvatix.UI.QueryLink()
		Me.BankCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.BKBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
		Me.BankSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.BankTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.BranchTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.SortCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.AccNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.AccNumTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.AddressCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.BANK_NAME_AND_ADDRESS = New Gizmox.WebGUI.Forms.Label()
		Me.BENEFICIARY_ACC = New Gizmox.WebGUI.Forms.Label()
		Me.OPTIONS = New Gizmox.WebGUI.Forms.Label()
		Me.TransLimitTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.TransRefTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.CommentsTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.LookupTextBox = New Gizmox.WebGUI.Forms.TextBox()
		Me.BankCode = New Gizmox.WebGUI.Forms.Label()
		Me.BankSequence = New Gizmox.WebGUI.Forms.Label()
		Me.LOOKUP = New Gizmox.WebGUI.Forms.Label()
		Me.BankName = New Gizmox.WebGUI.Forms.Label()
		Me.Branch = New Gizmox.WebGUI.Forms.Label()
		Me.BANKSORTCODE = New Gizmox.WebGUI.Forms.Label()
		Me.BEN_NAME = New Gizmox.WebGUI.Forms.Label()
		Me.BEN_ACC = New Gizmox.WebGUI.Forms.Label()
		Me.COMMENTS = New Gizmox.WebGUI.Forms.Label()
		Me.TRANS_LIMIT = New Gizmox.WebGUI.Forms.Label()
		Me.TREFERENCE = New Gizmox.WebGUI.Forms.Label()
		Me.BANKADDCODE = New Gizmox.WebGUI.Forms.Label()
		Me.NALink = New velvatix.UI.QueryLink()
		Me.WP.SuspendLayout
		Me.Part.SuspendLayout
		Me.key.SuspendLayout
		CType(Me.BKBindingSource,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'WP
		'
		Me.WP.Controls.Add(Me.NALink)
		Me.WP.Controls.Add(Me.BANKADDCODE)
		Me.WP.Controls.Add(Me.LOOKUP)
		Me.WP.Controls.Add(Me.BankSequence)
		Me.WP.Controls.Add(Me.COMMENTS)
		Me.WP.Controls.Add(Me.BANKSORTCODE)
		Me.WP.Controls.Add(Me.TREFERENCE)
		Me.WP.Controls.Add(Me.BEN_ACC)
		Me.WP.Controls.Add(Me.Branch)
		Me.WP.Controls.Add(Me.TRANS_LIMIT)
		Me.WP.Controls.Add(Me.BEN_NAME)
		Me.WP.Controls.Add(Me.BankName)
		Me.WP.Controls.Add(Me.BankCode)
		Me.WP.Controls.Add(Me.LookupTextBox)
		Me.WP.Controls.Add(Me.CommentsTextBox)
		Me.WP.Controls.Add(Me.TransRefTextBox)
		Me.WP.Controls.Add(Me.TransLimitTextBox)
		Me.WP.Controls.Add(Me.OPTIONS)
		Me.WP.Controls.Add(Me.BENEFICIARY_ACC)
		Me.WP.Controls.Add(Me.BANK_NAME_AND_ADDRESS)
		Me.WP.Controls.Add(Me.AddressCodeTextBox)
		Me.WP.Controls.Add(Me.AccNumTextBox)
		Me.WP.Controls.Add(Me.AccNameTextBox)
		Me.WP.Controls.Add(Me.SortCodeTextBox)
		Me.WP.Controls.Add(Me.BranchTextBox)
		Me.WP.Controls.Add(Me.BankTextBox)
		Me.WP.Controls.Add(Me.key)
		Me.WP.Size = New System.Drawing.Size(820, 500)
		'
		'Part
		'
		Me.Part.Size = New System.Drawing.Size(822, 578)
		Me.Part.Controls.SetChildIndex(Me.WP, 0)
		'
		'key
		'
		Me.key.Controls.Add(Me.QueryLink1)
		Me.key.Controls.Add(Me.BankCodeTextBox)
		Me.key.Controls.Add(Me.BankSequenceTextBox)
		Me.key.Location = New System.Drawing.Point(206, 16)
		Me.key.Name = "key"
		Me.key.Size = New System.Drawing.Size(380, 64)
		Me.key.TabIndex = 0
		'
		'QueryLink1
		'
		Me.QueryLink1.AutoSize = true
		Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
		Me.QueryLink1.DescriptionLabel = Nothing
		Me.QueryLink1.LinkLabel = Nothing
		Me.QueryLink1.LinkSourceCode = "BK"
		Me.QueryLink1.LinkTextBox = Me.BankCodeTextBox
		Me.QueryLink1.Location = New System.Drawing.Point(110, 3)
		Me.QueryLink1.Name = "QueryLink1"
		Me.QueryLink1.Prompt = "Select Address Code"
		Me.QueryLink1.Size = New System.Drawing.Size(27, 26)
		Me.QueryLink1.TabIndex = 32
		Me.QueryLink1.TabStop = false
		'
		'BankCodeTextBox
		'
		Me.BankCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "BankCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.BankCodeTextBox.Location = New System.Drawing.Point(4, 3)
		Me.BankCodeTextBox.MaxLength = 10
		Me.BankCodeTextBox.Name = "BankCodeTextBox"
		Me.BankCodeTextBox.Size = New System.Drawing.Size(100, 22)
		Me.BankCodeTextBox.TabIndex = 1
		'
		'BKBindingSource
		'
		Me.BKBindingSource.DataSource = GetType(velvatix.BO.LA.BK)
		'
		'BankSequenceTextBox
		'
		Me.BankSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "BankSequence", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.BankSequenceTextBox.Location = New System.Drawing.Point(4, 31)
		Me.BankSequenceTextBox.MaxLength = 5
		Me.BankSequenceTextBox.Name = "BankSequenceTextBox"
		Me.BankSequenceTextBox.Size = New System.Drawing.Size(100, 22)
		Me.BankSequenceTextBox.TabIndex = 2
		'
		'BankTextBox
		'
		Me.BankTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "Bank", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.BankTextBox.Location = New System.Drawing.Point(206, 151)
		Me.BankTextBox.MaxLength = 25
		Me.BankTextBox.Name = "BankTextBox"
		Me.BankTextBox.Size = New System.Drawing.Size(507, 22)
		Me.BankTextBox.TabIndex = 4
		'
		'BranchTextBox
		'
		Me.BranchTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "Branch", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.BranchTextBox.Location = New System.Drawing.Point(206, 179)
		Me.BranchTextBox.MaxLength = 25
		Me.BranchTextBox.Name = "BranchTextBox"
		Me.BranchTextBox.Size = New System.Drawing.Size(507, 22)
		Me.BranchTextBox.TabIndex = 5
		'
		'SortCodeTextBox
		'
		Me.SortCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "SortCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.SortCodeTextBox.Location = New System.Drawing.Point(206, 207)
		Me.SortCodeTextBox.MaxLength = 15
		Me.SortCodeTextBox.Name = "SortCodeTextBox"
		Me.SortCodeTextBox.Size = New System.Drawing.Size(100, 22)
		Me.SortCodeTextBox.TabIndex = 6
		'
		'AccNameTextBox
		'
		Me.AccNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "AccName", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.AccNameTextBox.Location = New System.Drawing.Point(206, 306)
		Me.AccNameTextBox.MaxLength = 35
		Me.AccNameTextBox.Name = "AccNameTextBox"
		Me.AccNameTextBox.Size = New System.Drawing.Size(507, 22)
		Me.AccNameTextBox.TabIndex = 8
		'
		'AccNumTextBox
		'
		Me.AccNumTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "AccNum", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.AccNumTextBox.Location = New System.Drawing.Point(206, 334)
		Me.AccNumTextBox.MaxLength = 34
		Me.AccNumTextBox.Name = "AccNumTextBox"
		Me.AccNumTextBox.Size = New System.Drawing.Size(253, 22)
		Me.AccNumTextBox.TabIndex = 9
		'
		'AddressCodeTextBox
		'
		Me.AddressCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "AddressCode", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.AddressCodeTextBox.Location = New System.Drawing.Point(206, 235)
		Me.AddressCodeTextBox.MaxLength = 10
		Me.AddressCodeTextBox.Name = "AddressCodeTextBox"
		Me.AddressCodeTextBox.Size = New System.Drawing.Size(100, 22)
		Me.AddressCodeTextBox.TabIndex = 7
		'
		'BANK_NAME_AND_ADDRESS
		'
		Me.BANK_NAME_AND_ADDRESS.CustomStyle = "stTitle"
		Me.BANK_NAME_AND_ADDRESS.Location = New System.Drawing.Point(22, 118)
		Me.BANK_NAME_AND_ADDRESS.Name = "BANK_NAME_AND_ADDRESS"
		Me.BANK_NAME_AND_ADDRESS.Size = New System.Drawing.Size(694, 27)
		Me.BANK_NAME_AND_ADDRESS.TabIndex = 15
		Me.BANK_NAME_AND_ADDRESS.Text = "Bank Name and Address"
		'
		'BENEFICIARY_ACC
		'
		Me.BENEFICIARY_ACC.CustomStyle = "stTitle"
		Me.BENEFICIARY_ACC.Location = New System.Drawing.Point(19, 268)
		Me.BENEFICIARY_ACC.Name = "BENEFICIARY_ACC"
		Me.BENEFICIARY_ACC.Size = New System.Drawing.Size(694, 27)
		Me.BENEFICIARY_ACC.TabIndex = 15
		Me.BENEFICIARY_ACC.Text = "Beneficiary Account"
		'
		'OPTIONS
		'
		Me.OPTIONS.CustomStyle = "stTitle"
		Me.OPTIONS.Location = New System.Drawing.Point(19, 401)
		Me.OPTIONS.Name = "OPTIONS"
		Me.OPTIONS.Size = New System.Drawing.Size(686, 27)
		Me.OPTIONS.TabIndex = 15
		Me.OPTIONS.Text = "Options"
		'
		'TransLimitTextBox
		'
		Me.TransLimitTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "TransLimit", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.TransLimitTextBox.Location = New System.Drawing.Point(223, 431)
		Me.TransLimitTextBox.MaxLength = 16
		Me.TransLimitTextBox.Name = "TransLimitTextBox"
		Me.TransLimitTextBox.Size = New System.Drawing.Size(100, 22)
		Me.TransLimitTextBox.TabIndex = 11
		'
		'TransRefTextBox
		'
		Me.TransRefTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "TransRef", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.TransRefTextBox.Location = New System.Drawing.Point(223, 459)
		Me.TransRefTextBox.MaxLength = 18
		Me.TransRefTextBox.Name = "TransRefTextBox"
		Me.TransRefTextBox.Size = New System.Drawing.Size(100, 22)
		Me.TransRefTextBox.TabIndex = 12
		'
		'CommentsTextBox
		'
		Me.CommentsTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "Comments", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.CommentsTextBox.Location = New System.Drawing.Point(206, 362)
		Me.CommentsTextBox.MaxLength = 15
		Me.CommentsTextBox.Name = "CommentsTextBox"
		Me.CommentsTextBox.Size = New System.Drawing.Size(507, 22)
		Me.CommentsTextBox.TabIndex = 10
		'
		'LookupTextBox
		'
		Me.LookupTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BKBindingSource, "Lookup", true, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
		Me.LookupTextBox.Location = New System.Drawing.Point(209, 86)
		Me.LookupTextBox.MaxLength = 10
		Me.LookupTextBox.Name = "LookupTextBox"
		Me.LookupTextBox.Size = New System.Drawing.Size(100, 22)
		Me.LookupTextBox.TabIndex = 3
		'
		'BankCode
		'
		Me.BankCode.Location = New System.Drawing.Point(22, 22)
		Me.BankCode.Name = "BankCode"
		Me.BankCode.Size = New System.Drawing.Size(170, 19)
		Me.BankCode.TabIndex = 27
		Me.BankCode.Text = "Bank Code"
		'
		'BankSequence
		'
		Me.BankSequence.Location = New System.Drawing.Point(22, 47)
		Me.BankSequence.Name = "BankSequence"
		Me.BankSequence.Size = New System.Drawing.Size(170, 19)
		Me.BankSequence.TabIndex = 27
		Me.BankSequence.Text = "Bank Sub Code"
		'
		'LOOKUP
		'
		Me.LOOKUP.Location = New System.Drawing.Point(22, 86)
		Me.LOOKUP.Name = "LOOKUP"
		Me.LOOKUP.Size = New System.Drawing.Size(170, 19)
		Me.LOOKUP.TabIndex = 27
		Me.LOOKUP.Text = "LookUp Code"
		'
		'BankName
		'
		Me.BankName.Location = New System.Drawing.Point(33, 153)
		Me.BankName.Name = "BankName"
		Me.BankName.Size = New System.Drawing.Size(170, 19)
		Me.BankName.TabIndex = 27
		Me.BankName.Text = "Bank Name"
		'
		'Branch
		'
		Me.Branch.Location = New System.Drawing.Point(33, 181)
		Me.Branch.Name = "Branch"
		Me.Branch.Size = New System.Drawing.Size(170, 19)
		Me.Branch.TabIndex = 27
		Me.Branch.Text = "Bank Branch"
		'
		'BANKSORTCODE
		'
		Me.BANKSORTCODE.Location = New System.Drawing.Point(33, 212)
		Me.BANKSORTCODE.Name = "BANKSORTCODE"
		Me.BANKSORTCODE.Size = New System.Drawing.Size(170, 19)
		Me.BANKSORTCODE.TabIndex = 27
		Me.BANKSORTCODE.Text = "Bank Sorting Code "
		'
		'BEN_NAME
		'
		Me.BEN_NAME.Location = New System.Drawing.Point(33, 309)
		Me.BEN_NAME.Name = "BEN_NAME"
		Me.BEN_NAME.Size = New System.Drawing.Size(170, 19)
		Me.BEN_NAME.TabIndex = 27
		Me.BEN_NAME.Text = "Benficiary Name"
		'
		'BEN_ACC
		'
		Me.BEN_ACC.Location = New System.Drawing.Point(33, 337)
		Me.BEN_ACC.Name = "BEN_ACC"
		Me.BEN_ACC.Size = New System.Drawing.Size(170, 19)
		Me.BEN_ACC.TabIndex = 27
		Me.BEN_ACC.Text = "Ben Bank Account"
		'
		'COMMENTS
		'
		Me.COMMENTS.Location = New System.Drawing.Point(33, 365)
		Me.COMMENTS.Name = "COMMENTS"
		Me.COMMENTS.Size = New System.Drawing.Size(170, 19)
		Me.COMMENTS.TabIndex = 27
		Me.COMMENTS.Text = "Comments"
		'
		'TRANS_LIMIT
		'
		Me.TRANS_LIMIT.Location = New System.Drawing.Point(27, 434)
		Me.TRANS_LIMIT.Name = "TRANS_LIMIT"
		Me.TRANS_LIMIT.Size = New System.Drawing.Size(100, 19)
		Me.TRANS_LIMIT.TabIndex = 27
		Me.TRANS_LIMIT.Text = "Transaction Limits"
		'
		'TREFERENCE
		'
		Me.TREFERENCE.Location = New System.Drawing.Point(27, 462)
		Me.TREFERENCE.Name = "TREFERENCE"
		Me.TREFERENCE.Size = New System.Drawing.Size(120, 19)
		Me.TREFERENCE.TabIndex = 27
		Me.TREFERENCE.Text = "Transaction Reference"
		'
		'BANKADDCODE
		'
		Me.BANKADDCODE.Location = New System.Drawing.Point(33, 240)
		Me.BANKADDCODE.Name = "BANKADDCODE"
		Me.BANKADDCODE.Size = New System.Drawing.Size(170, 19)
		Me.BANKADDCODE.TabIndex = 31
		Me.BANKADDCODE.Text = "Bank Address Code"
		'
		'NALink
		'
		Me.NALink.AutoSize = true
		Me.NALink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
		Me.NALink.BackColor = System.Drawing.Color.Transparent
		Me.NALink.DescriptionLabel = Nothing
		Me.NALink.LinkLabel = Me.BANKADDCODE
		Me.NALink.LinkSourceCode = "NA"
		Me.NALink.LinkTextBox = Me.AddressCodeTextBox
		Me.NALink.Location = New System.Drawing.Point(307, 236)
		Me.NALink.Name = "NALink"
		Me.NALink.Prompt = "Select Address Code"
		Me.NALink.Size = New System.Drawing.Size(27, 26)
		Me.NALink.TabIndex = 32
		Me.NALink.TabStop = false
		'
		'BKUI
		'
		Me.Size = New System.Drawing.Size(822, 578)
		Me.WP.ResumeLayout(false)
		Me.Part.ResumeLayout(false)
		Me.key.ResumeLayout(false)
		CType(Me.BKBindingSource,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)

End Sub
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BankCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BKBindingSource As Gizmox.WebGUI.Forms.BindingSource

    Friend WithEvents BankTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BankSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransRefTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransLimitTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OPTIONS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BENEFICIARY_ACC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BANK_NAME_AND_ADDRESS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AddressCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccNumTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SortCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BranchTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CommentsTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LOOKUP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankSequence As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents COMMENTS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BANKSORTCODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TREFERENCE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BEN_ACC As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Branch As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TRANS_LIMIT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BEN_NAME As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BankName As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BANKADDCODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NALink As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink

End Class
End namespace
