<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisposeAsset
    Inherits Gizmox.WebGUI.Forms.Form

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
        Me.TransDate = New Gizmox.WebGUI.Forms.Label()
        Me.Treference = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT1 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT3 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT2 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT4 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT5 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT6 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT7 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT8 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT9 = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalPeriodFromLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalPeriodToLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalSuspenseAccountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PlDisposalAccountLabel = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.TdateLink = New velvatix.UI.CalendarLink()
        Me.TransDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbLedgerAccounts = New Gizmox.WebGUI.Forms.Label()
        Me.lbProcessingRange = New Gizmox.WebGUI.Forms.Label()
        Me.ANAL_Consolidation = New Gizmox.WebGUI.Forms.Label()
        Me.DisposalSuspenseAccountLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.PlDisposalAccountLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryRange10 = New velvatix.UI.QueryLink()
        Me.DisposalPeriodFromKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PlDisposalAccountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisposalSuspenseAccountKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DisposalPeriodToKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StatusStrip1 = New Gizmox.WebGUI.Forms.StatusBar()
        Me.btnRun = New Gizmox.WebGUI.Forms.Button()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KQueryLink11 = New velvatix.UI.QueryLink()
        Me.KQueryLink10 = New velvatix.UI.QueryLink()
        Me.AnalT9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink9 = New velvatix.UI.QueryLink()
        Me.AnalT8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink8 = New velvatix.UI.QueryLink()
        Me.AnalT7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink7 = New velvatix.UI.QueryLink()
        Me.AnalT6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink6 = New velvatix.UI.QueryLink()
        Me.AnalT5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink5 = New velvatix.UI.QueryLink()
        Me.AnalT4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink4 = New velvatix.UI.QueryLink()
        Me.AnalT3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink3 = New velvatix.UI.QueryLink()
        Me.AnalT2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink2 = New velvatix.UI.QueryLink()
        Me.AnalT1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KQueryLink1 = New velvatix.UI.QueryLink()
        Me.AnalT0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TreferenceKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TransDate
        '
        Me.TransDate.AutoSize = True
        Me.TransDate.Location = New System.Drawing.Point(21, 95)
        Me.TransDate.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.Size = New System.Drawing.Size(86, 20)
        Me.TransDate.TabIndex = 4
        Me.TransDate.Text = "Trans Date:"
        '
        'Treference
        '
        Me.Treference.AutoSize = True
        Me.Treference.Location = New System.Drawing.Point(21, 60)
        Me.Treference.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Treference.Name = "Treference"
        Me.Treference.Size = New System.Drawing.Size(85, 20)
        Me.Treference.TabIndex = 6
        Me.Treference.Text = "Treference:"
        '
        'AnalT0
        '
        Me.AnalT0.AutoSize = True
        Me.AnalT0.Location = New System.Drawing.Point(602, 89)
        Me.AnalT0.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT0.Name = "AnalT0"
        Me.AnalT0.Size = New System.Drawing.Size(65, 20)
        Me.AnalT0.TabIndex = 16
        Me.AnalT0.Text = "Anal T0:"
        '
        'AnalT1
        '
        Me.AnalT1.AutoSize = True
        Me.AnalT1.Location = New System.Drawing.Point(602, 122)
        Me.AnalT1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT1.Name = "AnalT1"
        Me.AnalT1.Size = New System.Drawing.Size(65, 20)
        Me.AnalT1.TabIndex = 18
        Me.AnalT1.Text = "Anal T1:"
        '
        'AnalT3
        '
        Me.AnalT3.AutoSize = True
        Me.AnalT3.Location = New System.Drawing.Point(602, 189)
        Me.AnalT3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT3.Name = "AnalT3"
        Me.AnalT3.Size = New System.Drawing.Size(65, 20)
        Me.AnalT3.TabIndex = 20
        Me.AnalT3.Text = "Anal T3:"
        '
        'AnalT2
        '
        Me.AnalT2.AutoSize = True
        Me.AnalT2.Location = New System.Drawing.Point(602, 156)
        Me.AnalT2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT2.Name = "AnalT2"
        Me.AnalT2.Size = New System.Drawing.Size(65, 20)
        Me.AnalT2.TabIndex = 22
        Me.AnalT2.Text = "Anal T2:"
        '
        'AnalT4
        '
        Me.AnalT4.AutoSize = True
        Me.AnalT4.Location = New System.Drawing.Point(602, 222)
        Me.AnalT4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT4.Name = "AnalT4"
        Me.AnalT4.Size = New System.Drawing.Size(65, 20)
        Me.AnalT4.TabIndex = 24
        Me.AnalT4.Text = "Anal T4:"
        '
        'AnalT5
        '
        Me.AnalT5.AutoSize = True
        Me.AnalT5.Location = New System.Drawing.Point(602, 255)
        Me.AnalT5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT5.Name = "AnalT5"
        Me.AnalT5.Size = New System.Drawing.Size(65, 20)
        Me.AnalT5.TabIndex = 26
        Me.AnalT5.Text = "Anal T5:"
        '
        'AnalT6
        '
        Me.AnalT6.AutoSize = True
        Me.AnalT6.Location = New System.Drawing.Point(602, 289)
        Me.AnalT6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT6.Name = "AnalT6"
        Me.AnalT6.Size = New System.Drawing.Size(65, 20)
        Me.AnalT6.TabIndex = 28
        Me.AnalT6.Text = "Anal T6:"
        '
        'AnalT7
        '
        Me.AnalT7.AutoSize = True
        Me.AnalT7.Location = New System.Drawing.Point(602, 322)
        Me.AnalT7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT7.Name = "AnalT7"
        Me.AnalT7.Size = New System.Drawing.Size(65, 20)
        Me.AnalT7.TabIndex = 30
        Me.AnalT7.Text = "Anal T7:"
        '
        'AnalT8
        '
        Me.AnalT8.AutoSize = True
        Me.AnalT8.Location = New System.Drawing.Point(602, 355)
        Me.AnalT8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT8.Name = "AnalT8"
        Me.AnalT8.Size = New System.Drawing.Size(65, 20)
        Me.AnalT8.TabIndex = 32
        Me.AnalT8.Text = "Anal T8:"
        '
        'AnalT9
        '
        Me.AnalT9.AutoSize = True
        Me.AnalT9.Location = New System.Drawing.Point(602, 388)
        Me.AnalT9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT9.Name = "AnalT9"
        Me.AnalT9.Size = New System.Drawing.Size(65, 20)
        Me.AnalT9.TabIndex = 34
        Me.AnalT9.Text = "Anal T9:"
        '
        'DisposalPeriodFromLabel
        '
        Me.DisposalPeriodFromLabel.AutoSize = True
        Me.DisposalPeriodFromLabel.Location = New System.Drawing.Point(21, 187)
        Me.DisposalPeriodFromLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalPeriodFromLabel.Name = "DisposalPeriodFromLabel"
        Me.DisposalPeriodFromLabel.Size = New System.Drawing.Size(154, 20)
        Me.DisposalPeriodFromLabel.TabIndex = 45
        Me.DisposalPeriodFromLabel.Text = "Disposal Period From:"
        '
        'DisposalPeriodToLabel
        '
        Me.DisposalPeriodToLabel.AutoSize = True
        Me.DisposalPeriodToLabel.Location = New System.Drawing.Point(21, 221)
        Me.DisposalPeriodToLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalPeriodToLabel.Name = "DisposalPeriodToLabel"
        Me.DisposalPeriodToLabel.Size = New System.Drawing.Size(137, 20)
        Me.DisposalPeriodToLabel.TabIndex = 47
        Me.DisposalPeriodToLabel.Text = "Disposal Period To:"
        '
        'DisposalSuspenseAccountLabel
        '
        Me.DisposalSuspenseAccountLabel.AutoSize = True
        Me.DisposalSuspenseAccountLabel.Location = New System.Drawing.Point(21, 356)
        Me.DisposalSuspenseAccountLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalSuspenseAccountLabel.Name = "DisposalSuspenseAccountLabel"
        Me.DisposalSuspenseAccountLabel.Size = New System.Drawing.Size(195, 20)
        Me.DisposalSuspenseAccountLabel.TabIndex = 49
        Me.DisposalSuspenseAccountLabel.Text = "Disposal Suspense Account:"
        '
        'PlDisposalAccountLabel
        '
        Me.PlDisposalAccountLabel.AutoSize = True
        Me.PlDisposalAccountLabel.Location = New System.Drawing.Point(21, 319)
        Me.PlDisposalAccountLabel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlDisposalAccountLabel.Name = "PlDisposalAccountLabel"
        Me.PlDisposalAccountLabel.Size = New System.Drawing.Size(143, 20)
        Me.PlDisposalAccountLabel.TabIndex = 51
        Me.PlDisposalAccountLabel.Text = "Pl Disposal Account:"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoSize = True
        Me.KryptonPanel.Controls.Add(Me.TdateLink)
        Me.KryptonPanel.Controls.Add(Me.lbLedgerAccounts)
        Me.KryptonPanel.Controls.Add(Me.lbProcessingRange)
        Me.KryptonPanel.Controls.Add(Me.ANAL_Consolidation)
        Me.KryptonPanel.Controls.Add(Me.DisposalSuspenseAccountLabel1)
        Me.KryptonPanel.Controls.Add(Me.PlDisposalAccountLabel1)
        Me.KryptonPanel.Controls.Add(Me.QueryRange10)
        Me.KryptonPanel.Controls.Add(Me.PlDisposalAccountLabel)
        Me.KryptonPanel.Controls.Add(Me.PlDisposalAccountKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DisposalSuspenseAccountLabel)
        Me.KryptonPanel.Controls.Add(Me.DisposalSuspenseAccountKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DisposalPeriodToLabel)
        Me.KryptonPanel.Controls.Add(Me.DisposalPeriodToKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.DisposalPeriodFromLabel)
        Me.KryptonPanel.Controls.Add(Me.DisposalPeriodFromKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel.Controls.Add(Me.btnRun)
        Me.KryptonPanel.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink11)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink10)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink9)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink8)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink7)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink6)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink5)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink4)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink3)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink2)
        Me.KryptonPanel.Controls.Add(Me.KQueryLink1)
        Me.KryptonPanel.Controls.Add(Me.AnalT9)
        Me.KryptonPanel.Controls.Add(Me.AnalT9KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT8)
        Me.KryptonPanel.Controls.Add(Me.AnalT8KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT7)
        Me.KryptonPanel.Controls.Add(Me.AnalT7KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT6)
        Me.KryptonPanel.Controls.Add(Me.AnalT6KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT5)
        Me.KryptonPanel.Controls.Add(Me.AnalT5KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT4)
        Me.KryptonPanel.Controls.Add(Me.AnalT4KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT2)
        Me.KryptonPanel.Controls.Add(Me.AnalT2KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT3)
        Me.KryptonPanel.Controls.Add(Me.AnalT3KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT1)
        Me.KryptonPanel.Controls.Add(Me.AnalT1KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.AnalT0)
        Me.KryptonPanel.Controls.Add(Me.AnalT0KryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.Treference)
        Me.KryptonPanel.Controls.Add(Me.TreferenceKryptonTextBox)
        Me.KryptonPanel.Controls.Add(Me.TransDate)
        Me.KryptonPanel.Controls.Add(Me.TransDateKryptonTextBox)
        Me.KryptonPanel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(958, 515)
        Me.KryptonPanel.TabIndex = 0
        '
        'TdateLink
        '
        Me.TdateLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TdateLink.BackColor = System.Drawing.Color.Transparent
        Me.TdateLink.DateTextBox = Me.TransDateKryptonTextBox
        Me.TdateLink.LinkLabel = Me.TransDate
        Me.TdateLink.Location = New System.Drawing.Point(380, 95)
        Me.TdateLink.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.TdateLink.Name = "TdateLink"
        Me.TdateLink.Size = New System.Drawing.Size(23, 20)
        Me.TdateLink.TabIndex = 76
        Me.TdateLink.TabStop = False
        '
        'TransDateKryptonTextBox
        '
        Me.TransDateKryptonTextBox.Location = New System.Drawing.Point(247, 95)
        Me.TransDateKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TransDateKryptonTextBox.Name = "TransDateKryptonTextBox"
        Me.TransDateKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.TransDateKryptonTextBox.TabIndex = 2
        Me.TransDateKryptonTextBox.Tag = ""
        '
        'lbLedgerAccounts
        '
        Me.lbLedgerAccounts.AutoSize = True
        Me.lbLedgerAccounts.CustomStyle = "stTitle"
        Me.lbLedgerAccounts.Location = New System.Drawing.Point(21, 277)
        Me.lbLedgerAccounts.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbLedgerAccounts.Name = "lbLedgerAccounts"
        Me.lbLedgerAccounts.Size = New System.Drawing.Size(175, 30)
        Me.lbLedgerAccounts.TabIndex = 75
        Me.lbLedgerAccounts.Text = "Ledger Account"
        '
        'lbProcessingRange
        '
        Me.lbProcessingRange.AutoSize = True
        Me.lbProcessingRange.CustomStyle = "stTitle"
        Me.lbProcessingRange.Location = New System.Drawing.Point(21, 141)
        Me.lbProcessingRange.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lbProcessingRange.Name = "lbProcessingRange"
        Me.lbProcessingRange.Size = New System.Drawing.Size(201, 30)
        Me.lbProcessingRange.TabIndex = 75
        Me.lbProcessingRange.Text = "Processing Range"
        '
        'ANAL_Consolidation
        '
        Me.ANAL_Consolidation.AutoSize = True
        Me.ANAL_Consolidation.CustomStyle = "stTitle"
        Me.ANAL_Consolidation.Location = New System.Drawing.Point(560, 25)
        Me.ANAL_Consolidation.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.ANAL_Consolidation.Name = "ANAL_Consolidation"
        Me.ANAL_Consolidation.Size = New System.Drawing.Size(307, 30)
        Me.ANAL_Consolidation.TabIndex = 75
        Me.ANAL_Consolidation.Text = "Analysis Code Consolidation"
        '
        'DisposalSuspenseAccountLabel1
        '
        Me.DisposalSuspenseAccountLabel1.Location = New System.Drawing.Point(417, 360)
        Me.DisposalSuspenseAccountLabel1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalSuspenseAccountLabel1.Name = "DisposalSuspenseAccountLabel1"
        Me.DisposalSuspenseAccountLabel1.Size = New System.Drawing.Size(19, 20)
        Me.DisposalSuspenseAccountLabel1.TabIndex = 55
        Me.DisposalSuspenseAccountLabel1.Text = "_"
        '
        'PlDisposalAccountLabel1
        '
        Me.PlDisposalAccountLabel1.Location = New System.Drawing.Point(417, 321)
        Me.PlDisposalAccountLabel1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlDisposalAccountLabel1.Name = "PlDisposalAccountLabel1"
        Me.PlDisposalAccountLabel1.Size = New System.Drawing.Size(19, 20)
        Me.PlDisposalAccountLabel1.TabIndex = 55
        Me.PlDisposalAccountLabel1.Text = "_"
        '
        'QueryRange10
        '
        Me.QueryRange10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryRange10.BackColor = System.Drawing.Color.Transparent
        Me.QueryRange10.DescriptionLabel = Nothing
        Me.QueryRange10.LinkLabel = Nothing
        Me.QueryRange10.LinkSourceCode = "Period"
        Me.QueryRange10.LinkTextBox = Me.DisposalPeriodFromKryptonTextBox
        Me.QueryRange10.Location = New System.Drawing.Point(385, 191)
        Me.QueryRange10.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryRange10.Name = "QueryRange10"
        Me.QueryRange10.Prompt = ""
        Me.QueryRange10.Size = New System.Drawing.Size(29, 25)
        Me.QueryRange10.TabIndex = 54
        '
        'DisposalPeriodFromKryptonTextBox
        '
        Me.DisposalPeriodFromKryptonTextBox.Location = New System.Drawing.Point(247, 188)
        Me.DisposalPeriodFromKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalPeriodFromKryptonTextBox.Name = "DisposalPeriodFromKryptonTextBox"
        Me.DisposalPeriodFromKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.DisposalPeriodFromKryptonTextBox.TabIndex = 3
        '
        'PlDisposalAccountKryptonTextBox
        '
        Me.PlDisposalAccountKryptonTextBox.Location = New System.Drawing.Point(247, 321)
        Me.PlDisposalAccountKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.PlDisposalAccountKryptonTextBox.Name = "PlDisposalAccountKryptonTextBox"
        Me.PlDisposalAccountKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.PlDisposalAccountKryptonTextBox.TabIndex = 5
        '
        'DisposalSuspenseAccountKryptonTextBox
        '
        Me.DisposalSuspenseAccountKryptonTextBox.Location = New System.Drawing.Point(247, 358)
        Me.DisposalSuspenseAccountKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalSuspenseAccountKryptonTextBox.Name = "DisposalSuspenseAccountKryptonTextBox"
        Me.DisposalSuspenseAccountKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.DisposalSuspenseAccountKryptonTextBox.TabIndex = 6
        '
        'DisposalPeriodToKryptonTextBox
        '
        Me.DisposalPeriodToKryptonTextBox.Location = New System.Drawing.Point(247, 223)
        Me.DisposalPeriodToKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DisposalPeriodToKryptonTextBox.Name = "DisposalPeriodToKryptonTextBox"
        Me.DisposalPeriodToKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.DisposalPeriodToKryptonTextBox.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 489)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(958, 26)
        Me.StatusStrip1.TabIndex = 77
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(689, 435)
        Me.btnRun.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(219, 39)
        Me.btnRun.TabIndex = 17
        Me.btnRun.Text = "Run"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.DisposalSuspenseAccountLabel1
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.DisposalSuspenseAccountKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(389, 358)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(33, 27)
        Me.QueryLink1.TabIndex = 6
        Me.QueryLink1.TabStop = False
        '
        'KQueryLink11
        '
        Me.KQueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink11.DescriptionLabel = Me.PlDisposalAccountLabel1
        Me.KQueryLink11.LinkLabel = Nothing
        Me.KQueryLink11.LinkSourceCode = "CA"
        Me.KQueryLink11.LinkTextBox = Me.PlDisposalAccountKryptonTextBox
        Me.KQueryLink11.Location = New System.Drawing.Point(389, 321)
        Me.KQueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink11.Name = "KQueryLink11"
        Me.KQueryLink11.Prompt = ""
        Me.KQueryLink11.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink11.TabIndex = 6
        Me.KQueryLink11.TabStop = False
        '
        'KQueryLink10
        '
        Me.KQueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink10.DescriptionLabel = Nothing
        Me.KQueryLink10.LinkLabel = Me.AnalT9
        Me.KQueryLink10.LinkSourceCode = "T9"
        Me.KQueryLink10.LinkTextBox = Me.AnalT9KryptonTextBox
        Me.KQueryLink10.Location = New System.Drawing.Point(917, 389)
        Me.KQueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink10.Name = "KQueryLink10"
        Me.KQueryLink10.Prompt = ""
        Me.KQueryLink10.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink10.TabIndex = 37
        Me.KQueryLink10.TabStop = False
        '
        'AnalT9KryptonTextBox
        '
        Me.AnalT9KryptonTextBox.Location = New System.Drawing.Point(775, 390)
        Me.AnalT9KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT9KryptonTextBox.Name = "AnalT9KryptonTextBox"
        Me.AnalT9KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT9KryptonTextBox.TabIndex = 16
        Me.AnalT9KryptonTextBox.WordWrap = False
        '
        'KQueryLink9
        '
        Me.KQueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink9.DescriptionLabel = Nothing
        Me.KQueryLink9.LinkLabel = Me.AnalT8
        Me.KQueryLink9.LinkSourceCode = "T8"
        Me.KQueryLink9.LinkTextBox = Me.AnalT8KryptonTextBox
        Me.KQueryLink9.Location = New System.Drawing.Point(917, 356)
        Me.KQueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink9.Name = "KQueryLink9"
        Me.KQueryLink9.Prompt = ""
        Me.KQueryLink9.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink9.TabIndex = 37
        Me.KQueryLink9.TabStop = False
        '
        'AnalT8KryptonTextBox
        '
        Me.AnalT8KryptonTextBox.Location = New System.Drawing.Point(775, 357)
        Me.AnalT8KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT8KryptonTextBox.Name = "AnalT8KryptonTextBox"
        Me.AnalT8KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT8KryptonTextBox.TabIndex = 15
        Me.AnalT8KryptonTextBox.WordWrap = False
        '
        'KQueryLink8
        '
        Me.KQueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink8.DescriptionLabel = Nothing
        Me.KQueryLink8.LinkLabel = Me.AnalT7
        Me.KQueryLink8.LinkSourceCode = "T7"
        Me.KQueryLink8.LinkTextBox = Me.AnalT7KryptonTextBox
        Me.KQueryLink8.Location = New System.Drawing.Point(917, 323)
        Me.KQueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink8.Name = "KQueryLink8"
        Me.KQueryLink8.Prompt = ""
        Me.KQueryLink8.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink8.TabIndex = 37
        Me.KQueryLink8.TabStop = False
        '
        'AnalT7KryptonTextBox
        '
        Me.AnalT7KryptonTextBox.Location = New System.Drawing.Point(775, 324)
        Me.AnalT7KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT7KryptonTextBox.Name = "AnalT7KryptonTextBox"
        Me.AnalT7KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT7KryptonTextBox.TabIndex = 14
        Me.AnalT7KryptonTextBox.WordWrap = False
        '
        'KQueryLink7
        '
        Me.KQueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink7.DescriptionLabel = Nothing
        Me.KQueryLink7.LinkLabel = Me.AnalT6
        Me.KQueryLink7.LinkSourceCode = "T6"
        Me.KQueryLink7.LinkTextBox = Me.AnalT6KryptonTextBox
        Me.KQueryLink7.Location = New System.Drawing.Point(917, 289)
        Me.KQueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink7.Name = "KQueryLink7"
        Me.KQueryLink7.Prompt = ""
        Me.KQueryLink7.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink7.TabIndex = 37
        Me.KQueryLink7.TabStop = False
        '
        'AnalT6KryptonTextBox
        '
        Me.AnalT6KryptonTextBox.Location = New System.Drawing.Point(775, 291)
        Me.AnalT6KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT6KryptonTextBox.Name = "AnalT6KryptonTextBox"
        Me.AnalT6KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT6KryptonTextBox.TabIndex = 13
        Me.AnalT6KryptonTextBox.WordWrap = False
        '
        'KQueryLink6
        '
        Me.KQueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink6.DescriptionLabel = Nothing
        Me.KQueryLink6.LinkLabel = Me.AnalT5
        Me.KQueryLink6.LinkSourceCode = "T5"
        Me.KQueryLink6.LinkTextBox = Me.AnalT5KryptonTextBox
        Me.KQueryLink6.Location = New System.Drawing.Point(917, 256)
        Me.KQueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink6.Name = "KQueryLink6"
        Me.KQueryLink6.Prompt = ""
        Me.KQueryLink6.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink6.TabIndex = 37
        Me.KQueryLink6.TabStop = False
        '
        'AnalT5KryptonTextBox
        '
        Me.AnalT5KryptonTextBox.Location = New System.Drawing.Point(775, 257)
        Me.AnalT5KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT5KryptonTextBox.Name = "AnalT5KryptonTextBox"
        Me.AnalT5KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT5KryptonTextBox.TabIndex = 12
        Me.AnalT5KryptonTextBox.WordWrap = False
        '
        'KQueryLink5
        '
        Me.KQueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink5.DescriptionLabel = Nothing
        Me.KQueryLink5.LinkLabel = Me.AnalT4
        Me.KQueryLink5.LinkSourceCode = "T4"
        Me.KQueryLink5.LinkTextBox = Me.AnalT4KryptonTextBox
        Me.KQueryLink5.Location = New System.Drawing.Point(917, 223)
        Me.KQueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink5.Name = "KQueryLink5"
        Me.KQueryLink5.Prompt = ""
        Me.KQueryLink5.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink5.TabIndex = 37
        Me.KQueryLink5.TabStop = False
        '
        'AnalT4KryptonTextBox
        '
        Me.AnalT4KryptonTextBox.Location = New System.Drawing.Point(775, 224)
        Me.AnalT4KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT4KryptonTextBox.Name = "AnalT4KryptonTextBox"
        Me.AnalT4KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT4KryptonTextBox.TabIndex = 11
        Me.AnalT4KryptonTextBox.WordWrap = False
        '
        'KQueryLink4
        '
        Me.KQueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink4.DescriptionLabel = Nothing
        Me.KQueryLink4.LinkLabel = Me.AnalT3
        Me.KQueryLink4.LinkSourceCode = "T3"
        Me.KQueryLink4.LinkTextBox = Me.AnalT3KryptonTextBox
        Me.KQueryLink4.Location = New System.Drawing.Point(917, 190)
        Me.KQueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink4.Name = "KQueryLink4"
        Me.KQueryLink4.Prompt = ""
        Me.KQueryLink4.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink4.TabIndex = 37
        Me.KQueryLink4.TabStop = False
        '
        'AnalT3KryptonTextBox
        '
        Me.AnalT3KryptonTextBox.Location = New System.Drawing.Point(775, 191)
        Me.AnalT3KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT3KryptonTextBox.Name = "AnalT3KryptonTextBox"
        Me.AnalT3KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT3KryptonTextBox.TabIndex = 10
        Me.AnalT3KryptonTextBox.WordWrap = False
        '
        'KQueryLink3
        '
        Me.KQueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink3.DescriptionLabel = Nothing
        Me.KQueryLink3.LinkLabel = Me.AnalT2
        Me.KQueryLink3.LinkSourceCode = "T2"
        Me.KQueryLink3.LinkTextBox = Me.AnalT2KryptonTextBox
        Me.KQueryLink3.Location = New System.Drawing.Point(917, 156)
        Me.KQueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink3.Name = "KQueryLink3"
        Me.KQueryLink3.Prompt = ""
        Me.KQueryLink3.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink3.TabIndex = 37
        Me.KQueryLink3.TabStop = False
        '
        'AnalT2KryptonTextBox
        '
        Me.AnalT2KryptonTextBox.Location = New System.Drawing.Point(775, 158)
        Me.AnalT2KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT2KryptonTextBox.Name = "AnalT2KryptonTextBox"
        Me.AnalT2KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT2KryptonTextBox.TabIndex = 9
        Me.AnalT2KryptonTextBox.WordWrap = False
        '
        'KQueryLink2
        '
        Me.KQueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink2.DescriptionLabel = Nothing
        Me.KQueryLink2.LinkLabel = Me.AnalT1
        Me.KQueryLink2.LinkSourceCode = "T1"
        Me.KQueryLink2.LinkTextBox = Me.AnalT1KryptonTextBox
        Me.KQueryLink2.Location = New System.Drawing.Point(917, 126)
        Me.KQueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink2.Name = "KQueryLink2"
        Me.KQueryLink2.Prompt = ""
        Me.KQueryLink2.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink2.TabIndex = 37
        Me.KQueryLink2.TabStop = False
        '
        'AnalT1KryptonTextBox
        '
        Me.AnalT1KryptonTextBox.Location = New System.Drawing.Point(775, 124)
        Me.AnalT1KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT1KryptonTextBox.Name = "AnalT1KryptonTextBox"
        Me.AnalT1KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT1KryptonTextBox.TabIndex = 8
        Me.AnalT1KryptonTextBox.WordWrap = False
        '
        'KQueryLink1
        '
        Me.KQueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.KQueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.KQueryLink1.DescriptionLabel = Nothing
        Me.KQueryLink1.LinkLabel = Me.AnalT0
        Me.KQueryLink1.LinkSourceCode = "T0"
        Me.KQueryLink1.LinkTextBox = Me.AnalT0KryptonTextBox
        Me.KQueryLink1.Location = New System.Drawing.Point(917, 91)
        Me.KQueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.KQueryLink1.Name = "KQueryLink1"
        Me.KQueryLink1.Prompt = ""
        Me.KQueryLink1.Size = New System.Drawing.Size(33, 27)
        Me.KQueryLink1.TabIndex = 37
        Me.KQueryLink1.TabStop = False
        '
        'AnalT0KryptonTextBox
        '
        Me.AnalT0KryptonTextBox.Location = New System.Drawing.Point(775, 91)
        Me.AnalT0KryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.AnalT0KryptonTextBox.Name = "AnalT0KryptonTextBox"
        Me.AnalT0KryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.AnalT0KryptonTextBox.TabIndex = 7
        Me.AnalT0KryptonTextBox.WordWrap = False
        '
        'TreferenceKryptonTextBox
        '
        Me.TreferenceKryptonTextBox.Location = New System.Drawing.Point(247, 60)
        Me.TreferenceKryptonTextBox.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.TreferenceKryptonTextBox.Name = "TreferenceKryptonTextBox"
        Me.TreferenceKryptonTextBox.Size = New System.Drawing.Size(133, 23)
        Me.TreferenceKryptonTextBox.TabIndex = 1
        '
        'DisposeAsset
        '
        Me.Controls.Add(Me.KryptonPanel)
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(958, 515)
        Me.Text = "Dispose Assets"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TransDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KQueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KQueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents TreferenceKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StatusStrip1 As Gizmox.WebGUI.Forms.StatusBar
    Friend WithEvents btnRun As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PlDisposalAccountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalSuspenseAccountKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalPeriodToKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DisposalPeriodFromKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents DisposalSuspenseAccountLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PlDisposalAccountLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ANAL_Consolidation As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TdateLink As velvatix.UI.CalendarLink
    Friend WithEvents QueryRange10 As velvatix.UI.QueryLink
    Friend WithEvents BindingSourceRefresh1 As velvatix.UI.BindingSourceRefresh
    Friend WithEvents lbLedgerAccounts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbProcessingRange As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Treference As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalT9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalPeriodFromLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalPeriodToLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DisposalSuspenseAccountLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PlDisposalAccountLabel As Gizmox.WebGUI.Forms.Label

End Class
