Namespace TM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TMDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim addrTmdCode As Gizmox.WebGUI.Forms.Label
        Dim addrLookup As Gizmox.WebGUI.Forms.Label
        Dim addrKeyCols As Gizmox.WebGUI.Forms.Label
        Dim addrQdId As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel1 As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel2 As Gizmox.WebGUI.Forms.Label
        Dim dbPostingLedger As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel6 As Gizmox.WebGUI.Forms.Label
        Dim dbFinalize As Gizmox.WebGUI.Forms.Label
        Dim dbLedger As Gizmox.WebGUI.Forms.Label
        Dim dbDbId As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel4 As Gizmox.WebGUI.Forms.Label
        Dim dbSource As Gizmox.WebGUI.Forms.Label
        Dim tgtLabel As Gizmox.WebGUI.Forms.Label
        Dim KryptonLabel3 As Gizmox.WebGUI.Forms.Label
        Dim paLabel7 As Gizmox.WebGUI.Forms.Label
        Dim addrFromPeriod As Gizmox.WebGUI.Forms.Label
        Dim addrToPeriod As Gizmox.WebGUI.Forms.Label
        Dim addrExclusionRule As Gizmox.WebGUI.Forms.Label
        Me.TMDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.TmdCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.LookupKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.KeyColsKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.QdIdKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.lnkConn = New velvatix.UI.QueryLink
        Me.lnkKeyCol = New velvatix.UI.QueryLink
        Me.key = New Gizmox.WebGUI.Forms.Panel
        Me.PostingLedgerKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.QueryLink2 = New velvatix.UI.QueryLink
        Me.ShrinkKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox
        Me.QueryLink1 = New velvatix.UI.QueryLink
        Me.SourceLDGKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.DTBQueryLink = New velvatix.UI.QueryLink
        Me.SourceDTBKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.FromPeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ToPeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        Me.ExclusionRuleKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox
        addrTmdCode = New Gizmox.WebGUI.Forms.Label
        addrLookup = New Gizmox.WebGUI.Forms.Label
        addrKeyCols = New Gizmox.WebGUI.Forms.Label
        addrQdId = New Gizmox.WebGUI.Forms.Label
        KryptonLabel1 = New Gizmox.WebGUI.Forms.Label
        KryptonLabel2 = New Gizmox.WebGUI.Forms.Label
        dbPostingLedger = New Gizmox.WebGUI.Forms.Label
        KryptonLabel6 = New Gizmox.WebGUI.Forms.Label
        dbFinalize = New Gizmox.WebGUI.Forms.Label
        dbLedger = New Gizmox.WebGUI.Forms.Label
        dbDbId = New Gizmox.WebGUI.Forms.Label
        KryptonLabel4 = New Gizmox.WebGUI.Forms.Label
        dbSource = New Gizmox.WebGUI.Forms.Label
        tgtLabel = New Gizmox.WebGUI.Forms.Label
        KryptonLabel3 = New Gizmox.WebGUI.Forms.Label
        paLabel7 = New Gizmox.WebGUI.Forms.Label
        addrFromPeriod = New Gizmox.WebGUI.Forms.Label
        addrToPeriod = New Gizmox.WebGUI.Forms.Label
        addrExclusionRule = New Gizmox.WebGUI.Forms.Label
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TMDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ExclusionRuleKryptonTextBox)
        Me.WP.Controls.Add(addrFromPeriod)
        Me.WP.Controls.Add(Me.ToPeriodKryptonTextBox)
        Me.WP.Controls.Add(paLabel7)
        Me.WP.Controls.Add(Me.FromPeriodKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.DTBQueryLink)
        Me.WP.Controls.Add(dbLedger)
        Me.WP.Controls.Add(Me.SourceLDGKryptonTextBox)
        Me.WP.Controls.Add(dbDbId)
        Me.WP.Controls.Add(Me.SourceDTBKryptonTextBox)
        Me.WP.Controls.Add(dbFinalize)
        Me.WP.Controls.Add(Me.ShrinkKryptonCheckBox)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(tgtLabel)
        Me.WP.Controls.Add(KryptonLabel6)
        Me.WP.Controls.Add(Me.PostingLedgerKryptonTextBox)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.lnkKeyCol)
        Me.WP.Controls.Add(KryptonLabel2)
        Me.WP.Controls.Add(Me.lnkConn)
        Me.WP.Controls.Add(KryptonLabel1)
        Me.WP.Controls.Add(addrQdId)
        Me.WP.Controls.Add(Me.QdIdKryptonTextBox)
        Me.WP.Controls.Add(addrToPeriod)
        Me.WP.Controls.Add(dbPostingLedger)
        Me.WP.Controls.Add(addrKeyCols)
        Me.WP.Controls.Add(Me.KeyColsKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(KryptonLabel3)
        Me.WP.Controls.Add(dbSource)
        Me.WP.Controls.Add(addrExclusionRule)
        Me.WP.Controls.Add(KryptonLabel4)
        Me.WP.Controls.Add(addrLookup)
        Me.WP.Controls.Add(Me.LookupKryptonTextBox)
        Me.WP.Controls.Add(addrTmdCode)
        Me.WP.Size = New System.Drawing.Size(820, 511)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(822, 588)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'addrTmdCode
        '
        addrTmdCode.AutoSize = True
        addrTmdCode.Location = New System.Drawing.Point(20, 33)
        addrTmdCode.Name = "TmdCodeLabel"
        addrTmdCode.Size = New System.Drawing.Size(64, 19)
        addrTmdCode.TabIndex = 0
        addrTmdCode.Text = "Tmd Code:"
        '
        'addrLookup
        '
        addrLookup.AutoSize = True
        addrLookup.Location = New System.Drawing.Point(20, 72)
        addrLookup.Name = "LookupLabel"
        addrLookup.Size = New System.Drawing.Size(50, 19)
        addrLookup.TabIndex = 2
        addrLookup.Text = "Lookup:"
        '
        'addrKeyCols
        '
        addrKeyCols.AutoSize = True
        addrKeyCols.Location = New System.Drawing.Point(20, 198)
        addrKeyCols.Name = "KeyColsLabel"
        addrKeyCols.Size = New System.Drawing.Size(55, 19)
        addrKeyCols.TabIndex = 5
        addrKeyCols.Text = "Key Cols:"
        '
        'addrQdId
        '
        addrQdId.AutoSize = True
        addrQdId.Location = New System.Drawing.Point(20, 167)
        addrQdId.Name = "QdIdLabel"
        addrQdId.Size = New System.Drawing.Size(41, 19)
        addrQdId.TabIndex = 7
        addrQdId.Text = "Qd Id:"
        '
        'KryptonLabel1
        '
        KryptonLabel1.Location = New System.Drawing.Point(393, 170)
        KryptonLabel1.Name = "KryptonLabel1"
        KryptonLabel1.Size = New System.Drawing.Size(18, 19)
        KryptonLabel1.TabIndex = 22
        KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        KryptonLabel2.Location = New System.Drawing.Point(541, 209)
        KryptonLabel2.Name = "KryptonLabel2"
        KryptonLabel2.Size = New System.Drawing.Size(18, 19)
        KryptonLabel2.TabIndex = 22
        KryptonLabel2.Text = "..."
        '
        'dbPostingLedger
        '
        dbPostingLedger.AutoSize = True
        dbPostingLedger.Location = New System.Drawing.Point(21, 355)
        dbPostingLedger.Name = "PostingLedgerLabel"
        dbPostingLedger.Size = New System.Drawing.Size(85, 19)
        dbPostingLedger.TabIndex = 5
        dbPostingLedger.Text = "Posting Ledger"
        '
        'KryptonLabel6
        '
        KryptonLabel6.Location = New System.Drawing.Point(306, 351)
        KryptonLabel6.Name = "KryptonLabel6"
        KryptonLabel6.Size = New System.Drawing.Size(193, 22)
        KryptonLabel6.TabIndex = 75
        KryptonLabel6.Text = "..."
        '
        'dbFinalize
        '
        dbFinalize.AutoSize = True
        dbFinalize.Location = New System.Drawing.Point(21, 394)
        dbFinalize.Name = "ShrinkLabel"
        dbFinalize.Size = New System.Drawing.Size(44, 19)
        dbFinalize.TabIndex = 78
        dbFinalize.Text = "Shrink:"
        '
        'dbLedger
        '
        dbLedger.AutoSize = True
        dbLedger.Location = New System.Drawing.Point(20, 259)
        dbLedger.Name = "LedgerLabel"
        dbLedger.Size = New System.Drawing.Size(71, 19)
        dbLedger.TabIndex = 83
        dbLedger.Text = "Source LDG:"
        '
        'dbDbId
        '
        dbDbId.AutoSize = True
        dbDbId.Location = New System.Drawing.Point(20, 230)
        dbDbId.Name = "DbIdLabel"
        dbDbId.Size = New System.Drawing.Size(70, 19)
        dbDbId.TabIndex = 82
        dbDbId.Text = "Source DTB:"
        '
        'KryptonLabel4
        '
        KryptonLabel4.AutoSize = True
        KryptonLabel4.CustomStyle = "stTitle"
        KryptonLabel4.Location = New System.Drawing.Point(20, 116)
        KryptonLabel4.Name = "SourceLabel"
        KryptonLabel4.Size = New System.Drawing.Size(68, 27)
        KryptonLabel4.TabIndex = 2
        KryptonLabel4.Text = "Source"
        '
        'dbSource
        '
        dbSource.CustomStyle = "stTitle"
        dbSource.AutoSize = True
        dbSource.Location = New System.Drawing.Point(18, 296)
        dbSource.Name = "TargetLabel"
        dbSource.Size = New System.Drawing.Size(66, 27)
        dbSource.TabIndex = 2
        dbSource.Text = "Target"
        '
        'tgtLabel
        '
        tgtLabel.Location = New System.Drawing.Point(308, 259)
        tgtLabel.Name = "KryptonLabel3"
        tgtLabel.Size = New System.Drawing.Size(390, 22)
        tgtLabel.TabIndex = 75
        tgtLabel.Text = "..."
        '
        'KryptonLabel3
        '
        KryptonLabel3.AutoSize = True
        KryptonLabel3.Location = New System.Drawing.Point(482, 296)
        KryptonLabel3.Name = "lbOpenPeriod"
        KryptonLabel3.Size = New System.Drawing.Size(115, 27)
        KryptonLabel3.TabIndex = 2
        KryptonLabel3.Text = "Open Period"
        '
        'paLabel7
        '
        paLabel7.AutoSize = True
        paLabel7.Location = New System.Drawing.Point(493, 350)
        paLabel7.Name = "FromPeriodLabel"
        paLabel7.Size = New System.Drawing.Size(74, 19)
        paLabel7.TabIndex = 85
        paLabel7.Text = "From Period:"
        '
        'addrFromPeriod
        '
        addrFromPeriod.AutoSize = True
        addrFromPeriod.Location = New System.Drawing.Point(493, 381)
        addrFromPeriod.Name = "ToPeriodLabel"
        addrFromPeriod.Size = New System.Drawing.Size(61, 19)
        addrFromPeriod.TabIndex = 86
        addrFromPeriod.Text = "To Period:"
        '
        'addrToPeriod
        '
        addrToPeriod.AutoSize = True
        addrToPeriod.Location = New System.Drawing.Point(21, 476)
        addrToPeriod.Name = "ExclusionRuleLabel"
        addrToPeriod.Size = New System.Drawing.Size(84, 19)
        addrToPeriod.TabIndex = 5
        addrToPeriod.Text = "Exclusion Rule:"
        '
        'addrExclusionRule
        '
        addrExclusionRule.AutoSize = True
        addrExclusionRule.CustomStyle = "stTitle"
        addrExclusionRule.Location = New System.Drawing.Point(23, 432)
        addrExclusionRule.Name = "lbFinalize"
        addrExclusionRule.Size = New System.Drawing.Size(181, 27)
        addrExclusionRule.TabIndex = 2
        addrExclusionRule.Text = "Finalize"
        '
        'TMDBindingSource
        '
        Me.TMDBindingSource.DataSource = GetType(Global.velvatix.BO.TM.TMD)
        '
        'TmdCodeKryptonTextBox
        '
        Me.TmdCodeKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TmdCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "TmdCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TmdCodeKryptonTextBox.Location = New System.Drawing.Point(24, 8)
        Me.TmdCodeKryptonTextBox.MaxLength = 15
        Me.TmdCodeKryptonTextBox.Name = "TmdCodeKryptonTextBox"
        Me.TmdCodeKryptonTextBox.Size = New System.Drawing.Size(147, 22)
        Me.TmdCodeKryptonTextBox.TabIndex = 0
        '
        'LookupKryptonTextBox
        '
        Me.LookupKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "Lookup", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LookupKryptonTextBox.Location = New System.Drawing.Point(208, 72)
        Me.LookupKryptonTextBox.Name = "LookupKryptonTextBox"
        Me.LookupKryptonTextBox.Size = New System.Drawing.Size(147, 22)
        Me.LookupKryptonTextBox.TabIndex = 2
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(364, 33)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(418, 22)
        Me.DescriptnKryptonTextBox.TabIndex = 1
        '
        'KeyColsKryptonTextBox
        '
        Me.KeyColsKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "KeyCols", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.KeyColsKryptonTextBox.Location = New System.Drawing.Point(208, 198)
        Me.KeyColsKryptonTextBox.Name = "KeyColsKryptonTextBox"
        Me.KeyColsKryptonTextBox.Size = New System.Drawing.Size(302, 22)
        Me.KeyColsKryptonTextBox.TabIndex = 4
        Me.KeyColsKryptonTextBox.WordWrap = False
        '
        'QdIdKryptonTextBox
        '
        Me.QdIdKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "QdId", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QdIdKryptonTextBox.Location = New System.Drawing.Point(208, 167)
        Me.QdIdKryptonTextBox.Name = "QdIdKryptonTextBox"
        Me.QdIdKryptonTextBox.Size = New System.Drawing.Size(147, 22)
        Me.QdIdKryptonTextBox.TabIndex = 3
        Me.QdIdKryptonTextBox.WordWrap = False
        '
        'lnkConn
        '
        Me.lnkConn.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkConn.BackColor = System.Drawing.Color.Transparent
        Me.lnkConn.DescriptionLabel = KryptonLabel1
        Me.lnkConn.DescriptionTextBox = Nothing
        Me.lnkConn.LinkLabel = Nothing
        Me.lnkConn.LinkSourceCode = "QD"
        Me.lnkConn.LinkTextBox = Me.QdIdKryptonTextBox
        Me.lnkConn.Location = New System.Drawing.Point(364, 170)
        Me.lnkConn.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkConn.Name = "lnkConn"
        Me.lnkConn.Prompt = ""
        Me.lnkConn.Size = New System.Drawing.Size(27, 20)
        Me.lnkConn.TabIndex = 23
        Me.lnkConn.TabStop = False
        '
        'lnkKeyCol
        '
        Me.lnkKeyCol.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.lnkKeyCol.BackColor = System.Drawing.Color.Transparent
        Me.lnkKeyCol.DescriptionLabel = KryptonLabel2
        Me.lnkKeyCol.DescriptionTextBox = Nothing
        Me.lnkKeyCol.LinkLabel = Nothing
        Me.lnkKeyCol.LinkSourceCode = "00"
        Me.lnkKeyCol.LinkTextBox = Me.KeyColsKryptonTextBox
        Me.lnkKeyCol.Location = New System.Drawing.Point(512, 209)
        Me.lnkKeyCol.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.lnkKeyCol.Name = "lnkKeyCol"
        Me.lnkKeyCol.Prompt = ""
        Me.lnkKeyCol.Size = New System.Drawing.Size(27, 20)
        Me.lnkKeyCol.TabIndex = 23
        Me.lnkKeyCol.TabStop = False
        '
        'key
        '
        Me.key.Controls.Add(Me.TmdCodeKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(184, 25)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(174, 41)
        Me.key.TabIndex = 0
        '
        'PostingLedgerKryptonTextBox
        '
        Me.PostingLedgerKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.PostingLedgerKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "PostingLedger", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PostingLedgerKryptonTextBox.Location = New System.Drawing.Point(209, 350)
        Me.PostingLedgerKryptonTextBox.MaxLength = 1
        Me.PostingLedgerKryptonTextBox.Name = "PostingLedgerKryptonTextBox"
        Me.PostingLedgerKryptonTextBox.Size = New System.Drawing.Size(67, 22)
        Me.PostingLedgerKryptonTextBox.TabIndex = 7
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = KryptonLabel6
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "BD"
        Me.QueryLink2.LinkTextBox = Me.PostingLedgerKryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(280, 351)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = "Select Target"
        Me.QueryLink2.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink2.TabIndex = 76
        Me.QueryLink2.TabStop = False
        '
        'ShrinkKryptonCheckBox
        '
        Me.ShrinkKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ShrinkKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.TMDBindingSource, "Shrink", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ShrinkKryptonCheckBox.Location = New System.Drawing.Point(209, 394)
        Me.ShrinkKryptonCheckBox.Name = "ShrinkKryptonCheckBox"
        Me.ShrinkKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ShrinkKryptonCheckBox.TabIndex = 8
        Me.ShrinkKryptonCheckBox.Text = "_"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = tgtLabel
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "BD"
        Me.QueryLink1.LinkTextBox = Me.SourceLDGKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(282, 256)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Source DTB"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink1.TabIndex = 84
        Me.QueryLink1.TabStop = False
        '
        'SourceLDGKryptonTextBox
        '
        Me.SourceLDGKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SourceLDGKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "SourceLDG", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceLDGKryptonTextBox.Location = New System.Drawing.Point(208, 256)
        Me.SourceLDGKryptonTextBox.MaxLength = 1
        Me.SourceLDGKryptonTextBox.Name = "SourceLDGKryptonTextBox"
        Me.SourceLDGKryptonTextBox.Size = New System.Drawing.Size(70, 22)
        Me.SourceLDGKryptonTextBox.TabIndex = 6
        '
        'DTBQueryLink
        '
        Me.DTBQueryLink.AutoSize = True
        Me.DTBQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DTBQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.DTBQueryLink.DescriptionLabel = Nothing
        Me.DTBQueryLink.DescriptionTextBox = Nothing
        Me.DTBQueryLink.LinkLabel = Nothing
        Me.DTBQueryLink.LinkSourceCode = "DB"
        Me.DTBQueryLink.LinkTextBox = Me.SourceDTBKryptonTextBox
        Me.DTBQueryLink.Location = New System.Drawing.Point(362, 228)
        Me.DTBQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.DTBQueryLink.Name = "DTBQueryLink"
        Me.DTBQueryLink.Prompt = "Select Source DTB"
        Me.DTBQueryLink.Size = New System.Drawing.Size(29, 22)
        Me.DTBQueryLink.TabIndex = 85
        Me.DTBQueryLink.TabStop = False
        '
        'SourceDTBKryptonTextBox
        '
        Me.SourceDTBKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "SourceDTB", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SourceDTBKryptonTextBox.Location = New System.Drawing.Point(208, 227)
        Me.SourceDTBKryptonTextBox.MaxLength = 5
        Me.SourceDTBKryptonTextBox.Name = "SourceDTBKryptonTextBox"
        Me.SourceDTBKryptonTextBox.Size = New System.Drawing.Size(147, 22)
        Me.SourceDTBKryptonTextBox.TabIndex = 5
        Me.SourceDTBKryptonTextBox.WordWrap = False
        '
        'FromPeriodKryptonTextBox
        '
        Me.FromPeriodKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.FromPeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "FromPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromPeriodKryptonTextBox.Location = New System.Drawing.Point(680, 350)
        Me.FromPeriodKryptonTextBox.Name = "FromPeriodKryptonTextBox"
        Me.FromPeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromPeriodKryptonTextBox.TabIndex = 9
        '
        'ToPeriodKryptonTextBox
        '
        Me.ToPeriodKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ToPeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "ToPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToPeriodKryptonTextBox.Location = New System.Drawing.Point(680, 381)
        Me.ToPeriodKryptonTextBox.Name = "ToPeriodKryptonTextBox"
        Me.ToPeriodKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToPeriodKryptonTextBox.TabIndex = 10
        '
        'ExclusionRuleKryptonTextBox
        '
        Me.ExclusionRuleKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TMDBindingSource, "ExclusionRule", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExclusionRuleKryptonTextBox.Location = New System.Drawing.Point(208, 473)
        Me.ExclusionRuleKryptonTextBox.Name = "ExclusionRuleKryptonTextBox"
        Me.ExclusionRuleKryptonTextBox.Size = New System.Drawing.Size(571, 22)
        Me.ExclusionRuleKryptonTextBox.TabIndex = 11
        '
        'TMDUI
        '
        Me.Size = New System.Drawing.Size(822, 588)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.TMDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TmdCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TMDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LookupKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents KeyColsKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QdIdKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lnkConn As velvatix.UI.QueryLink
    Friend WithEvents lnkKeyCol As velvatix.UI.QueryLink
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PostingLedgerKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents ShrinkKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents SourceLDGKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DTBQueryLink As velvatix.UI.QueryLink
    Friend WithEvents SourceDTBKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToPeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromPeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExclusionRuleKryptonTextBox As Gizmox.WebGUI.Forms.TextBox

End Class
End Namespace
