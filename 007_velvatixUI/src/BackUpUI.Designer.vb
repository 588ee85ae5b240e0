<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackUpUI
    Inherits velvatix.UI.UIPart

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DbIdTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.lbDatabase = New Gizmox.WebGUI.Forms.Label()
        Me.lbLedgerTransactions = New Gizmox.WebGUI.Forms.Label()
        Me.lbReferenceData = New Gizmox.WebGUI.Forms.Label()
        Me.lbBusinessTransactions = New Gizmox.WebGUI.Forms.Label()
        Me.lbReportTemplates = New Gizmox.WebGUI.Forms.Label()
        Me.lbLogFiles = New Gizmox.WebGUI.Forms.Label()
        Me.lbGridViewLayouts = New Gizmox.WebGUI.Forms.Label()
        Me.lbEverything = New Gizmox.WebGUI.Forms.Label()
        Me.chkEverything = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkRef = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkLDG = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkBUS = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFR = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFL = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkFG = New Gizmox.WebGUI.Forms.CheckBox()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.lbHelpFiles = New Gizmox.WebGUI.Forms.Label()
        Me.chkFH = New Gizmox.WebGUI.Forms.CheckBox()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.DetailPanel = New Gizmox.WebGUI.Forms.Panel()
        Me.chkMail = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkQD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkDOC = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkSys = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbSystem = New Gizmox.WebGUI.Forms.Label()
        Me.lbQD = New Gizmox.WebGUI.Forms.Label()
        Me.lbMail = New Gizmox.WebGUI.Forms.Label()
        Me.DOLLabel = New Gizmox.WebGUI.Forms.Label()
        Me.btnDownload = New Gizmox.WebGUI.Forms.Button()
        Me.Part.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.KryptonPanel1)
        Me.Part.Controls.Add(Me.DetailPanel)
        Me.Part.Controls.Add(Me.QueryLink1)
        Me.Part.Controls.Add(Me.KryptonLabel9)
        Me.Part.Controls.Add(Me.chkEverything)
        Me.Part.Controls.Add(Me.lbEverything)
        Me.Part.Controls.Add(Me.lbReferenceData)
        Me.Part.Controls.Add(Me.lbGridViewLayouts)
        Me.Part.Controls.Add(Me.lbHelpFiles)
        Me.Part.Controls.Add(Me.lbLogFiles)
        Me.Part.Controls.Add(Me.lbMail)
        Me.Part.Controls.Add(Me.lbQD)
        Me.Part.Controls.Add(Me.lbReportTemplates)
        Me.Part.Controls.Add(Me.DOLLabel)
        Me.Part.Controls.Add(Me.lbSystem)
        Me.Part.Controls.Add(Me.lbBusinessTransactions)
        Me.Part.Controls.Add(Me.lbLedgerTransactions)
        Me.Part.Controls.Add(Me.lbDatabase)
        Me.Part.Controls.Add(Me.DbIdTextBox)
        Me.Part.Size = New System.Drawing.Size(814, 511)
        '
        'DbIdTextBox
        '
        Me.DbIdTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DbIdTextBox.Location = New System.Drawing.Point(438, 28)
        Me.DbIdTextBox.MaxLength = 3
        Me.DbIdTextBox.Name = "DbIdTextBox"
        Me.DbIdTextBox.Size = New System.Drawing.Size(98, 22)
        Me.DbIdTextBox.TabIndex = 0
        '
        'lbDatabase
        '
        Me.lbDatabase.Location = New System.Drawing.Point(43, 31)
        Me.lbDatabase.Name = "lbDatabase"
        Me.lbDatabase.Size = New System.Drawing.Size(84, 19)
        Me.lbDatabase.TabIndex = 1
        Me.lbDatabase.Text = "Business Entity"
        '
        'lbLedgerTransactions
        '
        Me.lbLedgerTransactions.Location = New System.Drawing.Point(43, 184)
        Me.lbLedgerTransactions.Name = "lbLedgerTransactions"
        Me.lbLedgerTransactions.Size = New System.Drawing.Size(170, 19)
        Me.lbLedgerTransactions.TabIndex = 1
        Me.lbLedgerTransactions.Text = "Ledger Accounting Transactions"
        '
        'lbReferenceData
        '
        Me.lbReferenceData.Location = New System.Drawing.Point(43, 159)
        Me.lbReferenceData.Name = "lbReferenceData"
        Me.lbReferenceData.Size = New System.Drawing.Size(86, 19)
        Me.lbReferenceData.TabIndex = 1
        Me.lbReferenceData.Text = "Reference Data"
        '
        'lbBusinessTransactions
        '
        Me.lbBusinessTransactions.Location = New System.Drawing.Point(43, 209)
        Me.lbBusinessTransactions.Name = "lbBusinessTransactions"
        Me.lbBusinessTransactions.Size = New System.Drawing.Size(118, 19)
        Me.lbBusinessTransactions.TabIndex = 1
        Me.lbBusinessTransactions.Text = "Business Transactions"
        '
        'lbReportTemplates
        '
        Me.lbReportTemplates.Location = New System.Drawing.Point(43, 304)
        Me.lbReportTemplates.Name = "lbReportTemplates"
        Me.lbReportTemplates.Size = New System.Drawing.Size(127, 19)
        Me.lbReportTemplates.TabIndex = 1
        Me.lbReportTemplates.Text = "Local Report Templates"
        '
        'lbLogFiles
        '
        Me.lbLogFiles.Location = New System.Drawing.Point(43, 354)
        Me.lbLogFiles.Name = "lbLogFiles"
        Me.lbLogFiles.Size = New System.Drawing.Size(54, 19)
        Me.lbLogFiles.TabIndex = 1
        Me.lbLogFiles.Text = "Log Files"
        '
        'lbGridViewLayouts
        '
        Me.lbGridViewLayouts.Location = New System.Drawing.Point(43, 329)
        Me.lbGridViewLayouts.Name = "lbGridViewLayouts"
        Me.lbGridViewLayouts.Size = New System.Drawing.Size(97, 19)
        Me.lbGridViewLayouts.TabIndex = 1
        Me.lbGridViewLayouts.Text = "GridView Layouts"
        '
        'lbEverything
        '
        Me.lbEverything.Location = New System.Drawing.Point(43, 97)
        Me.lbEverything.Name = "lbEverything"
        Me.lbEverything.Size = New System.Drawing.Size(63, 19)
        Me.lbEverything.TabIndex = 1
        Me.lbEverything.Text = "Everything"
        '
        'chkEverything
        '
        Me.chkEverything.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkEverything.Location = New System.Drawing.Point(519, 97)
        Me.chkEverything.Name = "chkEverything"
        Me.chkEverything.Size = New System.Drawing.Size(28, 19)
        Me.chkEverything.TabIndex = 1
        Me.chkEverything.Text = "_"
        '
        'chkRef
        '
        Me.chkRef.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkRef.Location = New System.Drawing.Point(37, 33)
        Me.chkRef.Name = "chkRef"
        Me.chkRef.Size = New System.Drawing.Size(28, 19)
        Me.chkRef.TabIndex = 0
        Me.chkRef.Text = "_"
        '
        'chkLDG
        '
        Me.chkLDG.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDG.Location = New System.Drawing.Point(37, 58)
        Me.chkLDG.Name = "chkLDG"
        Me.chkLDG.Size = New System.Drawing.Size(28, 19)
        Me.chkLDG.TabIndex = 1
        Me.chkLDG.Text = "_"
        '
        'chkBUS
        '
        Me.chkBUS.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkBUS.Location = New System.Drawing.Point(37, 83)
        Me.chkBUS.Name = "chkBUS"
        Me.chkBUS.Size = New System.Drawing.Size(28, 19)
        Me.chkBUS.TabIndex = 2
        Me.chkBUS.Text = "_"
        '
        'chkFR
        '
        Me.chkFR.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFR.Location = New System.Drawing.Point(37, 178)
        Me.chkFR.Name = "chkFR"
        Me.chkFR.Size = New System.Drawing.Size(28, 19)
        Me.chkFR.TabIndex = 5
        Me.chkFR.Text = "_"
        '
        'chkFL
        '
        Me.chkFL.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFL.Location = New System.Drawing.Point(37, 203)
        Me.chkFL.Name = "chkFL"
        Me.chkFL.Size = New System.Drawing.Size(28, 19)
        Me.chkFL.TabIndex = 6
        Me.chkFL.Text = "_"
        '
        'chkFG
        '
        Me.chkFG.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFG.Location = New System.Drawing.Point(37, 228)
        Me.chkFG.Name = "chkFG"
        Me.chkFG.Size = New System.Drawing.Size(28, 19)
        Me.chkFG.TabIndex = 7
        Me.chkFG.Text = "_"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(574, 32)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 10
        Me.KryptonLabel9.Text = "..."
        '
        'lbHelpFiles
        '
        Me.lbHelpFiles.Location = New System.Drawing.Point(43, 379)
        Me.lbHelpFiles.Name = "lbHelpFiles"
        Me.lbHelpFiles.Size = New System.Drawing.Size(58, 19)
        Me.lbHelpFiles.TabIndex = 1
        Me.lbHelpFiles.Text = "Help Files"
        '
        'chkFH
        '
        Me.chkFH.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFH.Location = New System.Drawing.Point(37, 253)
        Me.chkFH.Name = "chkFH"
        Me.chkFH.Size = New System.Drawing.Size(28, 19)
        Me.chkFH.TabIndex = 8
        Me.chkFH.Text = "_"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnDownload)
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 472)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(812, 37)
        Me.KryptonPanel1.TabIndex = 12
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnOK.Location = New System.Drawing.Point(519, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(141, 37)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnCancel.Location = New System.Drawing.Point(660, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(152, 37)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "DB"
        Me.QueryLink1.LinkTextBox = Me.DbIdTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(538, 30)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink1.TabIndex = 11
        Me.QueryLink1.TabStop = False
        '
        'DetailPanel
        '
        Me.DetailPanel.Controls.Add(Me.chkFH)
        Me.DetailPanel.Controls.Add(Me.chkFG)
        Me.DetailPanel.Controls.Add(Me.chkFL)
        Me.DetailPanel.Controls.Add(Me.chkMail)
        Me.DetailPanel.Controls.Add(Me.chkQD)
        Me.DetailPanel.Controls.Add(Me.chkFR)
        Me.DetailPanel.Controls.Add(Me.chkDOC)
        Me.DetailPanel.Controls.Add(Me.chkSys)
        Me.DetailPanel.Controls.Add(Me.chkBUS)
        Me.DetailPanel.Controls.Add(Me.chkLDG)
        Me.DetailPanel.Controls.Add(Me.chkRef)
        Me.DetailPanel.Location = New System.Drawing.Point(482, 126)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(123, 334)
        Me.DetailPanel.TabIndex = 2
        '
        'chkMail
        '
        Me.chkMail.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkMail.Location = New System.Drawing.Point(37, 112)
        Me.chkMail.Name = "chkMail"
        Me.chkMail.Size = New System.Drawing.Size(28, 19)
        Me.chkMail.TabIndex = 3
        Me.chkMail.Text = "_"
        '
        'chkQD
        '
        Me.chkQD.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkQD.Location = New System.Drawing.Point(37, 153)
        Me.chkQD.Name = "chkQD"
        Me.chkQD.Size = New System.Drawing.Size(28, 19)
        Me.chkQD.TabIndex = 4
        Me.chkQD.Text = "_"
        '
        'chkDOC
        '
        Me.chkDOC.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkDOC.Location = New System.Drawing.Point(37, 303)
        Me.chkDOC.Name = "chkDOC"
        Me.chkDOC.Size = New System.Drawing.Size(28, 19)
        Me.chkDOC.TabIndex = 9
        Me.chkDOC.Text = "_"
        '
        'chkSys
        '
        Me.chkSys.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkSys.Location = New System.Drawing.Point(37, 278)
        Me.chkSys.Name = "chkSys"
        Me.chkSys.Size = New System.Drawing.Size(28, 19)
        Me.chkSys.TabIndex = 9
        Me.chkSys.Text = "_"
        '
        'lbSystem
        '
        Me.lbSystem.Location = New System.Drawing.Point(43, 404)
        Me.lbSystem.Name = "lbSystem"
        Me.lbSystem.Size = New System.Drawing.Size(46, 19)
        Me.lbSystem.TabIndex = 1
        Me.lbSystem.Text = "System"
        '
        'lbQD
        '
        Me.lbQD.Location = New System.Drawing.Point(43, 279)
        Me.lbQD.Name = "lbQD"
        Me.lbQD.Size = New System.Drawing.Size(78, 19)
        Me.lbQD.TabIndex = 1
        Me.lbQD.Text = "Query Design"
        '
        'lbMail
        '
        Me.lbMail.Location = New System.Drawing.Point(43, 238)
        Me.lbMail.Name = "lbMail"
        Me.lbMail.Size = New System.Drawing.Size(32, 19)
        Me.lbMail.TabIndex = 1
        Me.lbMail.Text = "Mail"
        '
        'DOLLabel
        '
        Me.DOLLabel.Location = New System.Drawing.Point(43, 429)
        Me.DOLLabel.Name = "DOLLabel"
        Me.DOLLabel.Size = New System.Drawing.Size(86, 19)
        Me.DOLLabel.TabIndex = 1
        Me.DOLLabel.Text = "Document Link"
        '
        'btnDownload
        '
        Me.btnDownload.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.btnDownload.Location = New System.Drawing.Point(0, 0)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(141, 37)
        Me.btnDownload.TabIndex = 0
        Me.btnDownload.Text = "Download"
        '
        'BackUpUI
        '
        Me.Size = New System.Drawing.Size(814, 511)
        Me.Part.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DbIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbReferenceData As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbGridViewLayouts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLogFiles As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReportTemplates As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBusinessTransactions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLedgerTransactions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDatabase As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbEverything As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkFG As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFL As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBUS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDG As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkRef As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkEverything As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbHelpFiles As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkFH As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DetailPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbSystem As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkSys As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkQD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbQD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkMail As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbMail As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkDOC As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DOLLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnDownload As Gizmox.WebGUI.Forms.Button
End Class
