<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DepreciateAsset
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DepnPeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DepnOptionLabel = New Gizmox.WebGUI.Forms.Label()
        Me.BSACLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PLACLabel = New Gizmox.WebGUI.Forms.Label()
        Me.lbDescriptn = New Gizmox.WebGUI.Forms.Label()
        Me.TransDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.TdateLink = New velvatix.UI.CalendarLink()
        Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PLACKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BSACKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DepnOptionKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DepnPeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbLedgerAccounts = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalSuspenseAccountLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.PlDisposalAccountLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.btnRun = New Gizmox.WebGUI.Forms.Button()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KQueryLink11 = New velvatix.UI.QueryLink()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DepnPeriodLabel
        '
        Me.DepnPeriodLabel.AutoSize = True
        Me.DepnPeriodLabel.Location = New System.Drawing.Point(22, 34)
        Me.DepnPeriodLabel.Name = "DepnPeriodLabel"
        Me.DepnPeriodLabel.Size = New System.Drawing.Size(75, 19)
        Me.DepnPeriodLabel.TabIndex = 75
        Me.DepnPeriodLabel.Text = "Depn Period:"
        '
        'DepnOptionLabel
        '
        Me.DepnOptionLabel.AutoSize = True
        Me.DepnOptionLabel.Location = New System.Drawing.Point(22, 115)
        Me.DepnOptionLabel.Name = "DepnOptionLabel"
        Me.DepnOptionLabel.Size = New System.Drawing.Size(220, 19)
        Me.DepnOptionLabel.TabIndex = 76
        Me.DepnOptionLabel.Text = "Depn Option:"
        '
        'BSACLabel
        '
        Me.BSACLabel.AutoSize = True
        Me.BSACLabel.Location = New System.Drawing.Point(22, 198)
        Me.BSACLabel.Name = "BSACLabel"
        Me.BSACLabel.Size = New System.Drawing.Size(39, 19)
        Me.BSACLabel.TabIndex = 77
        Me.BSACLabel.Text = "BSAC:"
        '
        'PLACLabel
        '
        Me.PLACLabel.AutoSize = True
        Me.PLACLabel.Location = New System.Drawing.Point(22, 228)
        Me.PLACLabel.Name = "PLACLabel"
        Me.PLACLabel.Size = New System.Drawing.Size(39, 19)
        Me.PLACLabel.TabIndex = 78
        Me.PLACLabel.Text = "PLAC:"
        '
        'lbDescriptn
        '
        Me.lbDescriptn.AutoSize = True
        Me.lbDescriptn.Location = New System.Drawing.Point(22, 81)
        Me.lbDescriptn.Name = "lbDescriptn"
        Me.lbDescriptn.Size = New System.Drawing.Size(67, 19)
        Me.lbDescriptn.TabIndex = 75
        Me.lbDescriptn.Text = "Description"
        '
        'TransDateLabel
        '
        Me.TransDateLabel.AutoSize = True
        Me.TransDateLabel.Location = New System.Drawing.Point(22, 56)
        Me.TransDateLabel.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.TransDateLabel.Name = "TransDateLabel"
        Me.TransDateLabel.Size = New System.Drawing.Size(66, 19)
        Me.TransDateLabel.TabIndex = 78
        Me.TransDateLabel.Text = "Trans Date:"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.TdateLink)
        Me.KryptonPanel.Controls.Add(Me.TransDateLabel)
        Me.KryptonPanel.Controls.Add(Me.TransDateKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.PLACLabel)
        Me.KryptonPanel.Controls.Add(Me.PLACKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.BSACLabel)
        Me.KryptonPanel.Controls.Add(Me.BSACKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DepnOptionLabel)
        Me.KryptonPanel.Controls.Add(Me.DepnOptionKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.lbDescriptn)
        Me.KryptonPanel.Controls.Add(Me.DepnPeriodLabel)
        Me.KryptonPanel.Controls.Add(Me.DepnPeriodKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.lbLedgerAccounts)
        Me.KryptonPanel.Controls.Add(Me.DisposalSuspenseAccountLabel1)
        Me.KryptonPanel.Controls.Add(Me.PlDisposalAccountLabel1)
        Me.KryptonPanel.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel.Controls.Add(Me.btnRun)
        Me.KryptonPanel.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink11)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(725, 342)
        Me.KryptonPanel.TabIndex = 0
        '
        'TdateLink
        '
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.TransDateKryptonTextBox
        Me.TdateLink.LinkLabel = Nothing
        Me.TdateLink.Location = New System.Drawing.Point(390, 56)
        Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(23, 20)
        Me.TdateLink.TabIndex = 79
        Me.TdateLink.TabStop = False
        '
        'TransDateKryptonTextBox
        '
        Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(290, 56)
        Me.TransDateKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(2)
        Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
        Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransDateKryptonTextBox.TabIndex = 1
        Me.TransDateKryptonTextBox.Tag = ""
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(290, 81)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(404, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 2
        '
        'PLACKryptonTextBox
        '
        Me.PLACKryptonTextBox.Location = New System.Drawing.Point(290, 228)
        Me.PLACKryptonTextBox.Name = "PLACKryptonTextBox"
        Me.PLACKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PLACKryptonTextBox.TabIndex = 5
        '
        'BSACKryptonTextBox
        '
        Me.BSACKryptonTextBox.Location = New System.Drawing.Point(290, 198)
        Me.BSACKryptonTextBox.Name = "BSACKryptonTextBox"
        Me.BSACKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BSACKryptonTextBox.TabIndex = 4
        '
        'DepnOptionKryptonTextBox
        '
        Me.DepnOptionKryptonTextBox.Location = New System.Drawing.Point(396, 115)
        Me.DepnOptionKryptonTextBox.Name = "DepnOptionKryptonTextBox"
        Me.DepnOptionKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DepnOptionKryptonTextBox.TabIndex = 3
        '
        'DepnPeriodKryptonTextBox
        '
        Me.DepnPeriodKryptonTextBox.Location = New System.Drawing.Point(290, 32)
        Me.DepnPeriodKryptonTextBox.Name = "DepnPeriodKryptonTextBox"
        Me.DepnPeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DepnPeriodKryptonTextBox.TabIndex = 0
        '
        'lbLedgerAccounts
        '
        Me.lbLedgerAccounts.AutoSize = True
        Me.lbLedgerAccounts.CustomStyle = "stTitle"
        Me.lbLedgerAccounts.Location = New System.Drawing.Point(22, 152)
        Me.lbLedgerAccounts.Name = "lbLedgerAccounts"
        Me.lbLedgerAccounts.Size = New System.Drawing.Size(149, 27)
        Me.lbLedgerAccounts.TabIndex = 75
        Me.lbLedgerAccounts.Text = "Ledger Accounts"
        '
        'DisposalSuspenseAccountLabel1
        '
        Me.DisposalSuspenseAccountLabel1.Location = New System.Drawing.Point(427, 232)
        Me.DisposalSuspenseAccountLabel1.Name = "DisposalSuspenseAccountLabel1"
        Me.DisposalSuspenseAccountLabel1.Size = New System.Drawing.Size(15, 19)
        Me.DisposalSuspenseAccountLabel1.TabIndex = 55
        Me.DisposalSuspenseAccountLabel1.Text = "_"
        '
        'PlDisposalAccountLabel1
        '
        Me.PlDisposalAccountLabel1.Location = New System.Drawing.Point(427, 202)
        Me.PlDisposalAccountLabel1.Name = "PlDisposalAccountLabel1"
        Me.PlDisposalAccountLabel1.Size = New System.Drawing.Size(15, 19)
        Me.PlDisposalAccountLabel1.TabIndex = 55
        Me.PlDisposalAccountLabel1.Text = "_"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(725, 22)
        Me.StatusStrip1.TabIndex = 40
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(530, 270)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(164, 32)
        Me.btnRun.TabIndex = 6
        Me.btnRun.Text = "Run"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "Period"
        Me.QueryLink2.LinkTextBox = Me.DepnPeriodKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(396, 32)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink2.TabIndex = 6
        Me.QueryLink2.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.DisposalSuspenseAccountLabel1
        Me.QueryLink1.LinkLabel = Me.DisposalSuspenseAccountLabel1
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.PLACKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(396, 228)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(25, 22)
        Me.QueryLink1.TabIndex = 6
        Me.QueryLink1.TabStop = False
        '
        'KQueryLink11
        '
        Me.KQueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink11.DescriptionLabel = Me.PlDisposalAccountLabel1
        Me.KQueryLink11.LinkLabel = Me.lbLedgerAccounts
        Me.KQueryLink11.LinkSourceCode = "CA"
        Me.KQueryLink11.LinkTextBox = Me.BSACKryptonTextBox
        Me.KQueryLink11.Location = New System.Drawing.Point(396, 198)
        Me.KQueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KQueryLink11.Name = "KQueryLink11"
        Me.KQueryLink11.Prompt = ""
        Me.KQueryLink11.Size = New System.Drawing.Size(25, 22)
        Me.KQueryLink11.TabIndex = 6
        Me.KQueryLink11.TabStop = False
        '
        'DepreciateAsset
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.Size = New System.Drawing.Size(725, 342)
        Me.Text = "Depreciate Assets"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KQueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents btnRun As Gizmox.WebGUI.Forms.Button
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents DisposalSuspenseAccountLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PlDisposalAccountLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents lbLedgerAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PLACKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BSACKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DepnOptionKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DepnPeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents DepnPeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DepnOptionLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BSACLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PLACLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDescriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDateLabel As Gizmox.WebGUI.Forms.Label
End Class
