<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreUI
    Inherits UIPart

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
        Me.btnPreview = New Gizmox.WebGUI.Forms.Button
        Me.lbBackupFile = New Gizmox.WebGUI.Forms.Label
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel
        Me.btnOK = New Gizmox.WebGUI.Forms.Button
        Me.btnCancel = New Gizmox.WebGUI.Forms.Button
        Me.DetailPanel = New Gizmox.WebGUI.Forms.Panel
        Me.chkFH = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkFG = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkFL = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkQD = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkFR = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkMAIL = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkBUS = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGK = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGJ = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGE = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGI = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGD = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGH = New Gizmox.WebGUI.Forms.CheckBox
        Me.lbHelpFiles = New Gizmox.WebGUI.Forms.Label
        Me.chkLDGC = New Gizmox.WebGUI.Forms.CheckBox
        Me.lbLogFiles = New Gizmox.WebGUI.Forms.Label
        Me.chkLDGG = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGB = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGF = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkLDGA = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkRef = New Gizmox.WebGUI.Forms.CheckBox
        Me.chkSys = New Gizmox.WebGUI.Forms.CheckBox
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label
        Me.DbIdTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.chkEverything = New Gizmox.WebGUI.Forms.CheckBox
        Me.lbEverything = New Gizmox.WebGUI.Forms.Label
        Me.lbReferenceData = New Gizmox.WebGUI.Forms.Label
        Me.lbGridViewLayouts = New Gizmox.WebGUI.Forms.Label
        Me.lbReportTemplates = New Gizmox.WebGUI.Forms.Label
        Me.lbSystem = New Gizmox.WebGUI.Forms.Label
        Me.lbBusinessTransactions = New Gizmox.WebGUI.Forms.Label
        Me.lbLedgerTransactions = New Gizmox.WebGUI.Forms.Label
        Me.lbDatabase = New Gizmox.WebGUI.Forms.Label
        Me.lbQD = New Gizmox.WebGUI.Forms.Label
        Me.lbMail = New Gizmox.WebGUI.Forms.Label
        Me.DOLLabel = New Gizmox.WebGUI.Forms.Label
        Me.chkDOC = New Gizmox.WebGUI.Forms.CheckBox
        Me.btnUpload = New Gizmox.WebGUI.Forms.Button
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.Part.SuspendLayout()
        Me.KryptonPanel1.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Part
        '
        Me.Part.Controls.Add(Me.Label1)
        Me.Part.Controls.Add(Me.btnUpload)
        Me.Part.Controls.Add(Me.DetailPanel)
        Me.Part.Controls.Add(Me.QueryLink1)
        Me.Part.Controls.Add(Me.chkDOC)
        Me.Part.Controls.Add(Me.chkSys)
        Me.Part.Controls.Add(Me.KryptonLabel9)
        Me.Part.Controls.Add(Me.chkEverything)
        Me.Part.Controls.Add(Me.lbEverything)
        Me.Part.Controls.Add(Me.lbReferenceData)
        Me.Part.Controls.Add(Me.lbGridViewLayouts)
        Me.Part.Controls.Add(Me.lbQD)
        Me.Part.Controls.Add(Me.DOLLabel)
        Me.Part.Controls.Add(Me.lbReportTemplates)
        Me.Part.Controls.Add(Me.lbSystem)
        Me.Part.Controls.Add(Me.lbMail)
        Me.Part.Controls.Add(Me.lbBusinessTransactions)
        Me.Part.Controls.Add(Me.lbLedgerTransactions)
        Me.Part.Controls.Add(Me.lbDatabase)
        Me.Part.Controls.Add(Me.DbIdTextBox)
        Me.Part.Controls.Add(Me.KryptonPanel1)
        Me.Part.Controls.Add(Me.lbBackupFile)
        Me.Part.Controls.Add(Me.btnPreview)
        Me.Part.Size = New System.Drawing.Size(911, 583)
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(730, 15)
        Me.btnPreview.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(120, 33)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "&Preview"
        '
        'lbBackupFile
        '
        Me.lbBackupFile.Location = New System.Drawing.Point(20, 25)
        Me.lbBackupFile.Name = "lbBackupFile"
        Me.lbBackupFile.Size = New System.Drawing.Size(66, 19)
        Me.lbBackupFile.TabIndex = 11
        Me.lbBackupFile.Text = "Backup File"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.btnOK)
        Me.KryptonPanel1.Controls.Add(Me.btnCancel)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 544)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(909, 37)
        Me.KryptonPanel1.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(616, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(141, 37)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnCancel.Location = New System.Drawing.Point(757, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(152, 37)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'DetailPanel
        '
        Me.DetailPanel.Controls.Add(Me.chkFH)
        Me.DetailPanel.Controls.Add(Me.chkFG)
        Me.DetailPanel.Controls.Add(Me.chkFL)
        Me.DetailPanel.Controls.Add(Me.chkQD)
        Me.DetailPanel.Controls.Add(Me.chkFR)
        Me.DetailPanel.Controls.Add(Me.chkMAIL)
        Me.DetailPanel.Controls.Add(Me.chkBUS)
        Me.DetailPanel.Controls.Add(Me.chkLDGK)
        Me.DetailPanel.Controls.Add(Me.chkLDGJ)
        Me.DetailPanel.Controls.Add(Me.chkLDGE)
        Me.DetailPanel.Controls.Add(Me.chkLDGI)
        Me.DetailPanel.Controls.Add(Me.chkLDGD)
        Me.DetailPanel.Controls.Add(Me.chkLDGH)
        Me.DetailPanel.Controls.Add(Me.lbHelpFiles)
        Me.DetailPanel.Controls.Add(Me.chkLDGC)
        Me.DetailPanel.Controls.Add(Me.lbLogFiles)
        Me.DetailPanel.Controls.Add(Me.chkLDGG)
        Me.DetailPanel.Controls.Add(Me.chkLDGB)
        Me.DetailPanel.Controls.Add(Me.chkLDGF)
        Me.DetailPanel.Controls.Add(Me.chkLDGA)
        Me.DetailPanel.Controls.Add(Me.chkRef)
        Me.DetailPanel.Location = New System.Drawing.Point(285, 155)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(550, 327)
        Me.DetailPanel.TabIndex = 7
        '
        'chkFH
        '
        Me.chkFH.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFH.Location = New System.Drawing.Point(412, 271)
        Me.chkFH.Name = "chkFH"
        Me.chkFH.Size = New System.Drawing.Size(28, 19)
        Me.chkFH.TabIndex = 11
        Me.chkFH.Text = "_"
        '
        'chkFG
        '
        Me.chkFG.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFG.Location = New System.Drawing.Point(412, 245)
        Me.chkFG.Name = "chkFG"
        Me.chkFG.Size = New System.Drawing.Size(28, 19)
        Me.chkFG.TabIndex = 10
        Me.chkFG.Text = "_"
        '
        'chkFL
        '
        Me.chkFL.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFL.Location = New System.Drawing.Point(37, 297)
        Me.chkFL.Name = "chkFL"
        Me.chkFL.Size = New System.Drawing.Size(28, 19)
        Me.chkFL.TabIndex = 9
        Me.chkFL.Text = "_"
        '
        'chkQD
        '
        Me.chkQD.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkQD.Location = New System.Drawing.Point(37, 245)
        Me.chkQD.Name = "chkQD"
        Me.chkQD.Size = New System.Drawing.Size(28, 19)
        Me.chkQD.TabIndex = 7
        Me.chkQD.Text = "_"
        '
        'chkFR
        '
        Me.chkFR.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkFR.Location = New System.Drawing.Point(37, 271)
        Me.chkFR.Name = "chkFR"
        Me.chkFR.Size = New System.Drawing.Size(28, 19)
        Me.chkFR.TabIndex = 8
        Me.chkFR.Text = "_"
        '
        'chkMAIL
        '
        Me.chkMAIL.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkMAIL.Location = New System.Drawing.Point(37, 203)
        Me.chkMAIL.Name = "chkMAIL"
        Me.chkMAIL.Size = New System.Drawing.Size(28, 19)
        Me.chkMAIL.TabIndex = 6
        Me.chkMAIL.Text = "_"
        '
        'chkBUS
        '
        Me.chkBUS.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkBUS.Location = New System.Drawing.Point(37, 167)
        Me.chkBUS.Name = "chkBUS"
        Me.chkBUS.Size = New System.Drawing.Size(28, 19)
        Me.chkBUS.TabIndex = 5
        Me.chkBUS.Text = "_"
        '
        'chkLDGK
        '
        Me.chkLDGK.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGK.Location = New System.Drawing.Point(412, 98)
        Me.chkLDGK.Name = "chkLDGK"
        Me.chkLDGK.Size = New System.Drawing.Size(67, 19)
        Me.chkLDGK.TabIndex = 11
        Me.chkLDGK.Text = "Ledger K"
        '
        'chkLDGJ
        '
        Me.chkLDGJ.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGJ.Location = New System.Drawing.Point(412, 72)
        Me.chkLDGJ.Name = "chkLDGJ"
        Me.chkLDGJ.Size = New System.Drawing.Size(65, 19)
        Me.chkLDGJ.TabIndex = 10
        Me.chkLDGJ.Text = "Ledger J"
        '
        'chkLDGE
        '
        Me.chkLDGE.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGE.Location = New System.Drawing.Point(231, 46)
        Me.chkLDGE.Name = "chkLDGE"
        Me.chkLDGE.Size = New System.Drawing.Size(66, 19)
        Me.chkLDGE.TabIndex = 5
        Me.chkLDGE.Text = "Ledger E"
        '
        'chkLDGI
        '
        Me.chkLDGI.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGI.Location = New System.Drawing.Point(412, 46)
        Me.chkLDGI.Name = "chkLDGI"
        Me.chkLDGI.Size = New System.Drawing.Size(64, 19)
        Me.chkLDGI.TabIndex = 9
        Me.chkLDGI.Text = "Ledger I"
        '
        'chkLDGD
        '
        Me.chkLDGD.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGD.Location = New System.Drawing.Point(37, 124)
        Me.chkLDGD.Name = "chkLDGD"
        Me.chkLDGD.Size = New System.Drawing.Size(69, 19)
        Me.chkLDGD.TabIndex = 4
        Me.chkLDGD.Text = "Ledger D"
        '
        'chkLDGH
        '
        Me.chkLDGH.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGH.Location = New System.Drawing.Point(231, 124)
        Me.chkLDGH.Name = "chkLDGH"
        Me.chkLDGH.Size = New System.Drawing.Size(85, 19)
        Me.chkLDGH.TabIndex = 8
        Me.chkLDGH.Text = "Hold Ledger"
        '
        'lbHelpFiles
        '
        Me.lbHelpFiles.Location = New System.Drawing.Point(231, 271)
        Me.lbHelpFiles.Name = "lbHelpFiles"
        Me.lbHelpFiles.Size = New System.Drawing.Size(58, 19)
        Me.lbHelpFiles.TabIndex = 18
        Me.lbHelpFiles.Text = "Help Files"
        '
        'chkLDGC
        '
        Me.chkLDGC.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGC.Location = New System.Drawing.Point(37, 98)
        Me.chkLDGC.Name = "chkLDGC"
        Me.chkLDGC.Size = New System.Drawing.Size(68, 19)
        Me.chkLDGC.TabIndex = 3
        Me.chkLDGC.Text = "Ledger C"
        '
        'lbLogFiles
        '
        Me.lbLogFiles.Location = New System.Drawing.Point(231, 245)
        Me.lbLogFiles.Name = "lbLogFiles"
        Me.lbLogFiles.Size = New System.Drawing.Size(54, 19)
        Me.lbLogFiles.TabIndex = 15
        Me.lbLogFiles.Text = "Log Files"
        '
        'chkLDGG
        '
        Me.chkLDGG.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGG.Location = New System.Drawing.Point(231, 98)
        Me.chkLDGG.Name = "chkLDGG"
        Me.chkLDGG.Size = New System.Drawing.Size(69, 19)
        Me.chkLDGG.TabIndex = 7
        Me.chkLDGG.Text = "Ledger G"
        '
        'chkLDGB
        '
        Me.chkLDGB.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGB.Location = New System.Drawing.Point(37, 72)
        Me.chkLDGB.Name = "chkLDGB"
        Me.chkLDGB.Size = New System.Drawing.Size(67, 19)
        Me.chkLDGB.TabIndex = 2
        Me.chkLDGB.Text = "Ledger B"
        '
        'chkLDGF
        '
        Me.chkLDGF.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGF.Location = New System.Drawing.Point(231, 72)
        Me.chkLDGF.Name = "chkLDGF"
        Me.chkLDGF.Size = New System.Drawing.Size(66, 19)
        Me.chkLDGF.TabIndex = 6
        Me.chkLDGF.Text = "Ledger F"
        '
        'chkLDGA
        '
        Me.chkLDGA.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkLDGA.Location = New System.Drawing.Point(37, 46)
        Me.chkLDGA.Name = "chkLDGA"
        Me.chkLDGA.Size = New System.Drawing.Size(54, 19)
        Me.chkLDGA.TabIndex = 1
        Me.chkLDGA.Text = "Actual"
        '
        'chkRef
        '
        Me.chkRef.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkRef.Location = New System.Drawing.Point(37, 10)
        Me.chkRef.Name = "chkRef"
        Me.chkRef.Size = New System.Drawing.Size(28, 19)
        Me.chkRef.TabIndex = 0
        Me.chkRef.Text = "_"
        '
        'chkSys
        '
        Me.chkSys.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkSys.Location = New System.Drawing.Point(319, 495)
        Me.chkSys.Name = "chkSys"
        Me.chkSys.Size = New System.Drawing.Size(28, 19)
        Me.chkSys.TabIndex = 5
        Me.chkSys.Text = "_"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(450, 78)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(18, 19)
        Me.KryptonLabel9.TabIndex = 29
        Me.KryptonLabel9.Text = "..."
        '
        'DbIdTextBox
        '
        Me.DbIdTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DbIdTextBox.Location = New System.Drawing.Point(321, 74)
        Me.DbIdTextBox.MaxLength = 3
        Me.DbIdTextBox.Name = "DbIdTextBox"
        Me.DbIdTextBox.Size = New System.Drawing.Size(98, 22)
        Me.DbIdTextBox.TabIndex = 3
        '
        'chkEverything
        '
        Me.chkEverything.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkEverything.Location = New System.Drawing.Point(321, 113)
        Me.chkEverything.Name = "chkEverything"
        Me.chkEverything.Size = New System.Drawing.Size(28, 19)
        Me.chkEverything.TabIndex = 6
        Me.chkEverything.Text = "_"
        '
        'lbEverything
        '
        Me.lbEverything.Location = New System.Drawing.Point(43, 113)
        Me.lbEverything.Name = "lbEverything"
        Me.lbEverything.Size = New System.Drawing.Size(63, 19)
        Me.lbEverything.TabIndex = 24
        Me.lbEverything.Text = "Everything"
        '
        'lbReferenceData
        '
        Me.lbReferenceData.Location = New System.Drawing.Point(43, 165)
        Me.lbReferenceData.Name = "lbReferenceData"
        Me.lbReferenceData.Size = New System.Drawing.Size(86, 19)
        Me.lbReferenceData.TabIndex = 25
        Me.lbReferenceData.Text = "Reference Data"
        '
        'lbGridViewLayouts
        '
        Me.lbGridViewLayouts.Location = New System.Drawing.Point(43, 452)
        Me.lbGridViewLayouts.Name = "lbGridViewLayouts"
        Me.lbGridViewLayouts.Size = New System.Drawing.Size(97, 19)
        Me.lbGridViewLayouts.TabIndex = 17
        Me.lbGridViewLayouts.Text = "GridView Layouts"
        '
        'lbReportTemplates
        '
        Me.lbReportTemplates.Location = New System.Drawing.Point(43, 426)
        Me.lbReportTemplates.Name = "lbReportTemplates"
        Me.lbReportTemplates.Size = New System.Drawing.Size(127, 19)
        Me.lbReportTemplates.TabIndex = 16
        Me.lbReportTemplates.Text = "Local Report Templates"
        '
        'lbSystem
        '
        Me.lbSystem.Location = New System.Drawing.Point(43, 495)
        Me.lbSystem.Name = "lbSystem"
        Me.lbSystem.Size = New System.Drawing.Size(46, 19)
        Me.lbSystem.TabIndex = 21
        Me.lbSystem.Text = "System"
        '
        'lbBusinessTransactions
        '
        Me.lbBusinessTransactions.Location = New System.Drawing.Point(43, 322)
        Me.lbBusinessTransactions.Name = "lbBusinessTransactions"
        Me.lbBusinessTransactions.Size = New System.Drawing.Size(118, 19)
        Me.lbBusinessTransactions.TabIndex = 22
        Me.lbBusinessTransactions.Text = "Business Transactions"
        '
        'lbLedgerTransactions
        '
        Me.lbLedgerTransactions.Location = New System.Drawing.Point(43, 201)
        Me.lbLedgerTransactions.Name = "lbLedgerTransactions"
        Me.lbLedgerTransactions.Size = New System.Drawing.Size(170, 19)
        Me.lbLedgerTransactions.TabIndex = 19
        Me.lbLedgerTransactions.Text = "Ledger Accounting Transactions"
        '
        'lbDatabase
        '
        Me.lbDatabase.Location = New System.Drawing.Point(43, 74)
        Me.lbDatabase.Name = "lbDatabase"
        Me.lbDatabase.Size = New System.Drawing.Size(84, 19)
        Me.lbDatabase.TabIndex = 20
        Me.lbDatabase.Text = "Business Entity"
        '
        'lbQD
        '
        Me.lbQD.Location = New System.Drawing.Point(43, 400)
        Me.lbQD.Name = "lbQD"
        Me.lbQD.Size = New System.Drawing.Size(78, 19)
        Me.lbQD.TabIndex = 16
        Me.lbQD.Text = "Query Design"
        '
        'lbMail
        '
        Me.lbMail.Location = New System.Drawing.Point(43, 358)
        Me.lbMail.Name = "lbMail"
        Me.lbMail.Size = New System.Drawing.Size(32, 19)
        Me.lbMail.TabIndex = 22
        Me.lbMail.Text = "Mail"
        '
        'DOLLabel
        '
        Me.DOLLabel.Location = New System.Drawing.Point(513, 495)
        Me.DOLLabel.Name = "DOLLabel"
        Me.DOLLabel.Size = New System.Drawing.Size(90, 19)
        Me.DOLLabel.TabIndex = 21
        Me.DOLLabel.Text = "Document Links"
        '
        'chkDOC
        '
        Me.chkDOC.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.chkDOC.Location = New System.Drawing.Point(694, 495)
        Me.chkDOC.Name = "chkDOC"
        Me.chkDOC.Size = New System.Drawing.Size(28, 19)
        Me.chkDOC.TabIndex = 5
        Me.chkDOC.Text = "_"
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(593, 15)
        Me.btnUpload.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(120, 33)
        Me.btnUpload.TabIndex = 1
        Me.btnUpload.Text = "&Upload"
        '
        'Label1
        '
        Me.Label1.Cursor = Gizmox.WebGUI.Forms.Cursors.No
        Me.Label1.Location = New System.Drawing.Point(172, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(397, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "..."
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
        Me.QueryLink1.Location = New System.Drawing.Point(421, 115)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink1.TabIndex = 30
        Me.QueryLink1.TabStop = False
        '
        'RestoreUI
        '
        Me.Size = New System.Drawing.Size(911, 583)
        Me.Part.ResumeLayout(False)
        Me.KryptonPanel1.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPreview As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbBackupFile As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCancel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DetailPanel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkFH As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFG As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFL As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFR As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkSys As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkBUS As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkRef As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DbIdTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkEverything As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbEverything As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReferenceData As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbGridViewLayouts As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbHelpFiles As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLogFiles As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbReportTemplates As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbSystem As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbBusinessTransactions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbLedgerTransactions As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbDatabase As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkLDGE As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGC As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGB As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGJ As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGI As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGH As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGG As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGF As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkLDGK As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkQD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbQD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkMAIL As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbMail As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkDOC As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DOLLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnUpload As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
End Class
