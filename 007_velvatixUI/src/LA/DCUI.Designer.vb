Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCUI
    Inherits velvatix.UI.UIGenPart

    'UserControl overrides dispose to clean up the component list.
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
        Me.ToAcct = New Gizmox.WebGUI.Forms.Label()
        Me.FromAcct = New Gizmox.WebGUI.Forms.Label()
        Me.ConvDate = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRate = New Gizmox.WebGUI.Forms.Label()
        Me.RateHeader = New Gizmox.WebGUI.Forms.Label()
        Me.Net1 = New Gizmox.WebGUI.Forms.Label()
        Me.Loss1 = New Gizmox.WebGUI.Forms.Label()
        Me.Gain1 = New Gizmox.WebGUI.Forms.Label()
        Me.RAccounts = New Gizmox.WebGUI.Forms.Label()
        Me.NetAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DCBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.LossAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GainAcctRealTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OperatorTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.convDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.CodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.ToAcctTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.FromAcctTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.labDescriptn = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.DCBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.ToAcct)
        Me.WP.Controls.Add(Me.FromAcct)
        Me.WP.Controls.Add(Me.ConvDate)
        Me.WP.Controls.Add(Me.labDescriptn)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.ConvRate)
        Me.WP.Controls.Add(Me.RateHeader)
        Me.WP.Controls.Add(Me.Net1)
        Me.WP.Controls.Add(Me.Loss1)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.Gain1)
        Me.WP.Controls.Add(Me.RAccounts)
        Me.WP.Controls.Add(Me.NetAcctRealTextBox)
        Me.WP.Controls.Add(Me.LossAcctRealTextBox)
        Me.WP.Controls.Add(Me.GainAcctRealTextBox)
        Me.WP.Controls.Add(Me.RateTextBox)
        Me.WP.Controls.Add(Me.OperatorTextBox)
        Me.WP.Controls.Add(Me.NameTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(864, 529)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(866, 607)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'ToAcct
        '
        Me.ToAcct.Location = New System.Drawing.Point(23, 140)
        Me.ToAcct.Name = "ToAcct"
        Me.ToAcct.Size = New System.Drawing.Size(23, 19)
        Me.ToAcct.TabIndex = 114
        Me.ToAcct.Text = "To "
        '
        'FromAcct
        '
        Me.FromAcct.Location = New System.Drawing.Point(23, 114)
        Me.FromAcct.Name = "FromAcct"
        Me.FromAcct.Size = New System.Drawing.Size(80, 19)
        Me.FromAcct.TabIndex = 113
        Me.FromAcct.Text = "Account From"
        '
        'ConvDate
        '
        Me.ConvDate.Location = New System.Drawing.Point(25, 84)
        Me.ConvDate.Name = "ConvDate"
        Me.ConvDate.Size = New System.Drawing.Size(34, 19)
        Me.ConvDate.TabIndex = 112
        Me.ConvDate.Text = "Date"
        '
        'ConvCode
        '
        Me.ConvCode.Location = New System.Drawing.Point(23, 45)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(95, 19)
        Me.ConvCode.TabIndex = 111
        Me.ConvCode.Text = "Conversion Code"
        '
        'ConvRate
        '
        Me.ConvRate.Location = New System.Drawing.Point(27, 296)
        Me.ConvRate.Name = "ConvRate"
        Me.ConvRate.Size = New System.Drawing.Size(70, 19)
        Me.ConvRate.TabIndex = 110
        Me.ConvRate.Text = "Rate"
        '
        'RateHeader
        '
        Me.RateHeader.CustomStyle = "stTitle"
        Me.RateHeader.Location = New System.Drawing.Point(23, 241)
        Me.RateHeader.Name = "RateHeader"
        Me.RateHeader.Size = New System.Drawing.Size(49, 27)
        Me.RateHeader.TabIndex = 108
        Me.RateHeader.Text = "Rate"
        '
        'Net1
        '
        Me.Net1.Location = New System.Drawing.Point(29, 441)
        Me.Net1.Name = "Net1"
        Me.Net1.Size = New System.Drawing.Size(28, 19)
        Me.Net1.TabIndex = 98
        Me.Net1.Text = "Net"
        '
        'Loss1
        '
        Me.Loss1.Location = New System.Drawing.Point(29, 416)
        Me.Loss1.Name = "Loss1"
        Me.Loss1.Size = New System.Drawing.Size(32, 19)
        Me.Loss1.TabIndex = 97
        Me.Loss1.Text = "Loss"
        '
        'Gain1
        '
        Me.Gain1.Location = New System.Drawing.Point(29, 391)
        Me.Gain1.Name = "Gain1"
        Me.Gain1.Size = New System.Drawing.Size(33, 19)
        Me.Gain1.TabIndex = 96
        Me.Gain1.Text = "Gain"
        '
        'RAccounts
        '
        Me.RAccounts.CustomStyle = "stTitle"
        Me.RAccounts.Location = New System.Drawing.Point(23, 355)
        Me.RAccounts.Name = "RAccounts"
        Me.RAccounts.Size = New System.Drawing.Size(161, 27)
        Me.RAccounts.TabIndex = 92
        Me.RAccounts.Text = "Realised Accounts"
        '
        'NetAcctRealTextBox
        '
        Me.NetAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "NetAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NetAcctRealTextBox.Location = New System.Drawing.Point(243, 443)
        Me.NetAcctRealTextBox.MaxLength = 10
        Me.NetAcctRealTextBox.Name = "NetAcctRealTextBox"
        Me.NetAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NetAcctRealTextBox.TabIndex = 10
        '
        'DCBindingSource
        '
        Me.DCBindingSource.DataSource = GetType(velvatix.BO.LA.DC)
        '
        'LossAcctRealTextBox
        '
        Me.LossAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "LossAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LossAcctRealTextBox.Location = New System.Drawing.Point(243, 417)
        Me.LossAcctRealTextBox.MaxLength = 10
        Me.LossAcctRealTextBox.Name = "LossAcctRealTextBox"
        Me.LossAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LossAcctRealTextBox.TabIndex = 9
        '
        'GainAcctRealTextBox
        '
        Me.GainAcctRealTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "GainAcctReal", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GainAcctRealTextBox.Location = New System.Drawing.Point(243, 391)
        Me.GainAcctRealTextBox.MaxLength = 10
        Me.GainAcctRealTextBox.Name = "GainAcctRealTextBox"
        Me.GainAcctRealTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GainAcctRealTextBox.TabIndex = 8
        '
        'RateTextBox
        '
        Me.RateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "Rate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RateTextBox.Location = New System.Drawing.Point(301, 293)
        Me.RateTextBox.Name = "RateTextBox"
        Me.RateTextBox.Size = New System.Drawing.Size(146, 22)
        Me.RateTextBox.TabIndex = 7
        '
        'OperatorTextBox
        '
        Me.OperatorTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "Operator", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OperatorTextBox.Location = New System.Drawing.Point(243, 293)
        Me.OperatorTextBox.Name = "OperatorTextBox"
        Me.OperatorTextBox.Size = New System.Drawing.Size(32, 22)
        Me.OperatorTextBox.TabIndex = 6
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "Name", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NameTextBox.Location = New System.Drawing.Point(243, 185)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(311, 22)
        Me.NameTextBox.TabIndex = 5
        '
        'key
        '
        Me.key.Controls.Add(Me.CalendarLink1)
        Me.key.Controls.Add(Me.QueryLink4)
        Me.key.Controls.Add(Me.CodeTextBox)
        Me.key.Controls.Add(Me.QueryLink6)
        Me.key.Controls.Add(Me.QueryLink5)
        Me.key.Controls.Add(Me.convDateTextBox)
        Me.key.Controls.Add(Me.FromAcctTextBox)
        Me.key.Controls.Add(Me.KryptonLabel3)
        Me.key.Controls.Add(Me.KryptonLabel2)
        Me.key.Controls.Add(Me.KryptonLabel1)
        Me.key.Controls.Add(Me.ToAcctTextBox)
        Me.key.Location = New System.Drawing.Point(181, 30)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(659, 137)
        Me.key.TabIndex = 82
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.convDateTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(162, 54)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 116
        Me.CalendarLink1.TabStop = False
        '
        'convDateTextBox
        '
        Me.convDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "ConvDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.convDateTextBox.Location = New System.Drawing.Point(62, 54)
        Me.convDateTextBox.MaxLength = 10
        Me.convDateTextBox.Name = "convDateTextBox"
        Me.convDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.convDateTextBox.TabIndex = 2
        Me.convDateTextBox.Tag = ""
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "CN"
        Me.QueryLink4.LinkTextBox = Me.CodeTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(163, 11)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink4.TabIndex = 75
        Me.QueryLink4.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(191, 15)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel1.TabIndex = 111
        Me.KryptonLabel1.Text = "..."
        '
        'CodeTextBox
        '
        Me.CodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.CodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "Code", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CodeTextBox.Location = New System.Drawing.Point(62, 11)
        Me.CodeTextBox.MaxLength = 3
        Me.CodeTextBox.Name = "CodeTextBox"
        Me.CodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CodeTextBox.TabIndex = 1
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "CA"
        Me.QueryLink6.LinkTextBox = Me.ToAcctTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(163, 106)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink6.TabIndex = 115
        Me.QueryLink6.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(191, 110)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel3.TabIndex = 111
        Me.KryptonLabel3.Text = "..."
        '
        'ToAcctTextBox
        '
        Me.ToAcctTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "ToAcct", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToAcctTextBox.Location = New System.Drawing.Point(62, 106)
        Me.ToAcctTextBox.MaxLength = 10
        Me.ToAcctTextBox.Name = "ToAcctTextBox"
        Me.ToAcctTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToAcctTextBox.TabIndex = 4
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "CA"
        Me.QueryLink5.LinkTextBox = Me.FromAcctTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(163, 82)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink5.TabIndex = 115
        Me.QueryLink5.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(191, 84)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel2.TabIndex = 111
        Me.KryptonLabel2.Text = "..."
        '
        'FromAcctTextBox
        '
        Me.FromAcctTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.DCBindingSource, "FromAcct", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromAcctTextBox.Location = New System.Drawing.Point(62, 80)
        Me.FromAcctTextBox.MaxLength = 10
        Me.FromAcctTextBox.Name = "FromAcctTextBox"
        Me.FromAcctTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromAcctTextBox.TabIndex = 3
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.GainAcctRealTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(343, 391)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 115
        Me.QueryLink1.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(371, 394)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel4.TabIndex = 96
        Me.KryptonLabel4.Text = "..."
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "CA"
        Me.QueryLink2.LinkTextBox = Me.LossAcctRealTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(343, 416)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink2.TabIndex = 115
        Me.QueryLink2.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(371, 419)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel5.TabIndex = 96
        Me.KryptonLabel5.Text = "..."
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "CA"
        Me.QueryLink3.LinkTextBox = Me.NetAcctRealTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(343, 443)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink3.TabIndex = 115
        Me.QueryLink3.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(371, 446)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel6.TabIndex = 96
        Me.KryptonLabel6.Text = "..."
        '
        'labDescriptn
        '
        Me.labDescriptn.Location = New System.Drawing.Point(23, 188)
        Me.labDescriptn.Name = "lbDescriptn"
        Me.labDescriptn.Size = New System.Drawing.Size(67, 19)
        Me.labDescriptn.TabIndex = 111
        Me.labDescriptn.Text = "Description"
        '
        'DCUI
        '
        Me.Size = New System.Drawing.Size(866, 607)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.DCBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToAcct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FromAcct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RateHeader As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Net1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Loss1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Gain1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NetAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LossAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GainAcctRealTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OperatorTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents convDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromAcctTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToAcctTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DCBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents labDescriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
