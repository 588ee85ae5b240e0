Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDUI
    Inherits velvatix.UI.UIGenPart

    'Component overrides dispose to clean up the component list.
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
        Me.SequenceCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.IsMultiCurrencyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MddCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MovementTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.MovementType = New Gizmox.WebGUI.Forms.Label()
        Me.RitTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RefDescTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefAnalM9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost1CtrlTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost2CtrlTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cost3CtrlTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MoveAnal = New Gizmox.WebGUI.Forms.Label()
        Me.StockBalance = New Gizmox.WebGUI.Forms.Label()
        Me.MovBehaviors = New Gizmox.WebGUI.Forms.Label()
        Me.MovValues = New Gizmox.WebGUI.Forms.Label()
        Me.RIT = New Gizmox.WebGUI.Forms.Label()
        Me.OrderBalance = New Gizmox.WebGUI.Forms.Label()
        Me.PhBalance = New Gizmox.WebGUI.Forms.Label()
        Me.ManualAlloc = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM0 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM1 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM2 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM3 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM4 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM5 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM6 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM7 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM8 = New Gizmox.WebGUI.Forms.Label()
        Me.AnalM9 = New Gizmox.WebGUI.Forms.Label()
        Me.Cost1 = New Gizmox.WebGUI.Forms.Label()
        Me.Cost2 = New Gizmox.WebGUI.Forms.Label()
        Me.Cost3 = New Gizmox.WebGUI.Forms.Label()
        Me.Cost1Ctrl = New Gizmox.WebGUI.Forms.Label()
        Me.Cost2Ctrl = New Gizmox.WebGUI.Forms.Label()
        Me.Cost3Ctrl = New Gizmox.WebGUI.Forms.Label()
        Me.AccntPerLine = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCodePerLine = New Gizmox.WebGUI.Forms.Label()
        Me.PrintDoc = New Gizmox.WebGUI.Forms.Label()
        Me.PrintFormat = New Gizmox.WebGUI.Forms.Label()
        Me.ReceiptRef = New Gizmox.WebGUI.Forms.Label()
        Me.RefDesc = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.AuditDate = New Gizmox.WebGUI.Forms.Label()
        Me.ExplodeTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExplodeType = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.ReportDefinitionTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExplodePosting = New Gizmox.WebGUI.Forms.Label()
        Me.ExplodePostingTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntPerLineCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AssetCodePerLineCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PrintDocCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ReceiptRefCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AuditDateCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OrderBalanceCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PhBalanceCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ManualAllocCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lbLedgerInterface = New Gizmox.WebGUI.Forms.Label()
        Me.GlInterfaceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GlInterfaceLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.RDQueryLink = New velvatix.UI.QueryLink()
        Me.SequenceCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.IsMultiCurrencyKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.MddCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.DagTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.lbDag = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.MDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.lbDag)
        Me.WP.Controls.Add(Me.QueryLink15)
        Me.WP.Controls.Add(Me.DagTextBox)
        Me.WP.Controls.Add(Me.MddCodeLabel)
        Me.WP.Controls.Add(Me.MddCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.IsMultiCurrencyLabel)
        Me.WP.Controls.Add(Me.IsMultiCurrencyKryptonCheckBox)
        Me.WP.Controls.Add(Me.SequenceCodeLabel)
        Me.WP.Controls.Add(Me.SequenceCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.RDQueryLink)
        Me.WP.Controls.Add(Me.GlInterfaceTextBox)
        Me.WP.Controls.Add(Me.AuditDateCheckBox)
        Me.WP.Controls.Add(Me.ReceiptRefCheckBox)
        Me.WP.Controls.Add(Me.PrintDocCheckBox)
        Me.WP.Controls.Add(Me.AssetCodePerLineCheckBox)
        Me.WP.Controls.Add(Me.ManualAllocCheckBox)
        Me.WP.Controls.Add(Me.PhBalanceCheckBox)
        Me.WP.Controls.Add(Me.OrderBalanceCheckBox)
        Me.WP.Controls.Add(Me.AccntPerLineCheckBox)
        Me.WP.Controls.Add(Me.ReportDefinitionTextBox)
        Me.WP.Controls.Add(Me.ExplodePostingTextBox)
        Me.WP.Controls.Add(Me.QueryLink13)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.ExplodeTypeTextBox)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.QueryLink14)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.MovValues)
        Me.WP.Controls.Add(Me.MovBehaviors)
        Me.WP.Controls.Add(Me.StockBalance)
        Me.WP.Controls.Add(Me.lbLedgerInterface)
        Me.WP.Controls.Add(Me.MoveAnal)
        Me.WP.Controls.Add(Me.Cost3CtrlTextBox)
        Me.WP.Controls.Add(Me.Cost2CtrlTextBox)
        Me.WP.Controls.Add(Me.Cost1CtrlTextBox)
        Me.WP.Controls.Add(Me.Cost3TextBox)
        Me.WP.Controls.Add(Me.Cost2TextBox)
        Me.WP.Controls.Add(Me.Cost1TextBox)
        Me.WP.Controls.Add(Me.DefAnalM9TextBox)
        Me.WP.Controls.Add(Me.DefAnalM8TextBox)
        Me.WP.Controls.Add(Me.DefAnalM7TextBox)
        Me.WP.Controls.Add(Me.DefAnalM6TextBox)
        Me.WP.Controls.Add(Me.DefAnalM5TextBox)
        Me.WP.Controls.Add(Me.DefAnalM4TextBox)
        Me.WP.Controls.Add(Me.DefAnalM3TextBox)
        Me.WP.Controls.Add(Me.DefAnalM2TextBox)
        Me.WP.Controls.Add(Me.DefAnalM1TextBox)
        Me.WP.Controls.Add(Me.DefAnalM0TextBox)
        Me.WP.Controls.Add(Me.RefDescTextBox)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        Me.WP.Controls.Add(Me.RitTextBox)
        Me.WP.Controls.Add(Me.AnalM9)
        Me.WP.Controls.Add(Me.AnalM8)
        Me.WP.Controls.Add(Me.AnalM7)
        Me.WP.Controls.Add(Me.AnalM6)
        Me.WP.Controls.Add(Me.AnalM5)
        Me.WP.Controls.Add(Me.AnalM4)
        Me.WP.Controls.Add(Me.AnalM3)
        Me.WP.Controls.Add(Me.AnalM2)
        Me.WP.Controls.Add(Me.AnalM1)
        Me.WP.Controls.Add(Me.Cost3Ctrl)
        Me.WP.Controls.Add(Me.Cost3)
        Me.WP.Controls.Add(Me.Cost2Ctrl)
        Me.WP.Controls.Add(Me.Cost2)
        Me.WP.Controls.Add(Me.Cost1Ctrl)
        Me.WP.Controls.Add(Me.Cost1)
        Me.WP.Controls.Add(Me.AnalM0)
        Me.WP.Controls.Add(Me.ExplodePosting)
        Me.WP.Controls.Add(Me.ExplodeType)
        Me.WP.Controls.Add(Me.AuditDate)
        Me.WP.Controls.Add(Me.RefDesc)
        Me.WP.Controls.Add(Me.ReceiptRef)
        Me.WP.Controls.Add(Me.PrintFormat)
        Me.WP.Controls.Add(Me.PrintDoc)
        Me.WP.Controls.Add(Me.GlInterfaceLabel)
        Me.WP.Controls.Add(Me.ManualAlloc)
        Me.WP.Controls.Add(Me.AssetCodePerLine)
        Me.WP.Controls.Add(Me.PhBalance)
        Me.WP.Controls.Add(Me.AccntPerLine)
        Me.WP.Controls.Add(Me.OrderBalance)
        Me.WP.Controls.Add(Me.RIT)
        Me.WP.Controls.Add(Me.MovementType)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Size = New System.Drawing.Size(887, 612)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(889, 694)
        '
        'SequenceCodeLabel
        '
        Me.SequenceCodeLabel.AutoSize = True
        Me.SequenceCodeLabel.Location = New System.Drawing.Point(439, 442)
        Me.SequenceCodeLabel.Name = "SequenceCodeLabel"
        Me.SequenceCodeLabel.Size = New System.Drawing.Size(90, 19)
        Me.SequenceCodeLabel.TabIndex = 86
        Me.SequenceCodeLabel.Text = "Sequence Code:"
        '
        'IsMultiCurrencyLabel
        '
        Me.IsMultiCurrencyLabel.AutoSize = True
        Me.IsMultiCurrencyLabel.Location = New System.Drawing.Point(445, 149)
        Me.IsMultiCurrencyLabel.Name = "IsMultiCurrencyLabel"
        Me.IsMultiCurrencyLabel.Size = New System.Drawing.Size(97, 19)
        Me.IsMultiCurrencyLabel.TabIndex = 89
        Me.IsMultiCurrencyLabel.Text = "Is Multi Currency:"
        '
        'MddCodeLabel
        '
        Me.MddCodeLabel.AutoSize = True
        Me.MddCodeLabel.Location = New System.Drawing.Point(445, 122)
        Me.MddCodeLabel.Name = "MddCodeLabel"
        Me.MddCodeLabel.Size = New System.Drawing.Size(65, 19)
        Me.MddCodeLabel.TabIndex = 91
        Me.MddCodeLabel.Text = "Mdd Code:"
        '
        'MovementTypeTextBox
        '
        Me.MovementTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "MovementType", True))
        Me.MovementTypeTextBox.Location = New System.Drawing.Point(26, 5)
        Me.MovementTypeTextBox.MaxLength = 5
        Me.MovementTypeTextBox.Name = "MovementTypeTextBox"
        Me.MovementTypeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MovementTypeTextBox.TabIndex = 0
        '
        'MDBindingSource
        '
        Me.MDBindingSource.DataSource = GetType(velvatix.BO.PI.MD)
        '
        'key
        '
        Me.key.Controls.Add(Me.MovementTypeTextBox)
        Me.key.Location = New System.Drawing.Point(196, 11)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(135, 33)
        Me.key.TabIndex = 0
        '
        'MovementType
        '
        Me.MovementType.AutoSize = True
        Me.MovementType.Location = New System.Drawing.Point(20, 20)
        Me.MovementType.Name = "MovementType"
        Me.MovementType.Size = New System.Drawing.Size(91, 19)
        Me.MovementType.TabIndex = 3
        Me.MovementType.Text = "Movement Type"
        '
        'RitTextBox
        '
        Me.RitTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Rit", True))
        Me.RitTextBox.Location = New System.Drawing.Point(281, 50)
        Me.RitTextBox.MaxLength = 1
        Me.RitTextBox.Name = "RitTextBox"
        Me.RitTextBox.Size = New System.Drawing.Size(41, 22)
        Me.RitTextBox.TabIndex = 2
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Descriptn", True))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(337, 16)
        Me.DescriptnTextBox.MaxLength = 30
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(469, 22)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'RefDescTextBox
        '
        Me.RefDescTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "RefDesc", True))
        Me.RefDescTextBox.Location = New System.Drawing.Point(706, 313)
        Me.RefDescTextBox.MaxLength = 10
        Me.RefDescTextBox.Name = "RefDescTextBox"
        Me.RefDescTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RefDescTextBox.TabIndex = 25
        '
        'DefAnalM0TextBox
        '
        Me.DefAnalM0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM0", True))
        Me.DefAnalM0TextBox.Location = New System.Drawing.Point(209, 321)
        Me.DefAnalM0TextBox.MaxLength = 2
        Me.DefAnalM0TextBox.Name = "DefAnalM0TextBox"
        Me.DefAnalM0TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM0TextBox.TabIndex = 8
        '
        'DefAnalM1TextBox
        '
        Me.DefAnalM1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM1", True))
        Me.DefAnalM1TextBox.Location = New System.Drawing.Point(209, 347)
        Me.DefAnalM1TextBox.MaxLength = 2
        Me.DefAnalM1TextBox.Name = "DefAnalM1TextBox"
        Me.DefAnalM1TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM1TextBox.TabIndex = 9
        '
        'DefAnalM2TextBox
        '
        Me.DefAnalM2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM2", True))
        Me.DefAnalM2TextBox.Location = New System.Drawing.Point(209, 373)
        Me.DefAnalM2TextBox.MaxLength = 2
        Me.DefAnalM2TextBox.Name = "DefAnalM2TextBox"
        Me.DefAnalM2TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM2TextBox.TabIndex = 10
        '
        'DefAnalM3TextBox
        '
        Me.DefAnalM3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM3", True))
        Me.DefAnalM3TextBox.Location = New System.Drawing.Point(209, 399)
        Me.DefAnalM3TextBox.MaxLength = 2
        Me.DefAnalM3TextBox.Name = "DefAnalM3TextBox"
        Me.DefAnalM3TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM3TextBox.TabIndex = 11
        '
        'DefAnalM4TextBox
        '
        Me.DefAnalM4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM4", True))
        Me.DefAnalM4TextBox.Location = New System.Drawing.Point(209, 425)
        Me.DefAnalM4TextBox.MaxLength = 2
        Me.DefAnalM4TextBox.Name = "DefAnalM4TextBox"
        Me.DefAnalM4TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM4TextBox.TabIndex = 12
        '
        'DefAnalM5TextBox
        '
        Me.DefAnalM5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM5", True))
        Me.DefAnalM5TextBox.Location = New System.Drawing.Point(209, 451)
        Me.DefAnalM5TextBox.MaxLength = 2
        Me.DefAnalM5TextBox.Name = "DefAnalM5TextBox"
        Me.DefAnalM5TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM5TextBox.TabIndex = 13
        '
        'DefAnalM6TextBox
        '
        Me.DefAnalM6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM6", True))
        Me.DefAnalM6TextBox.Location = New System.Drawing.Point(209, 477)
        Me.DefAnalM6TextBox.MaxLength = 2
        Me.DefAnalM6TextBox.Name = "DefAnalM6TextBox"
        Me.DefAnalM6TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM6TextBox.TabIndex = 14
        '
        'DefAnalM7TextBox
        '
        Me.DefAnalM7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM7", True))
        Me.DefAnalM7TextBox.Location = New System.Drawing.Point(209, 503)
        Me.DefAnalM7TextBox.MaxLength = 2
        Me.DefAnalM7TextBox.Name = "DefAnalM7TextBox"
        Me.DefAnalM7TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM7TextBox.TabIndex = 15
        '
        'DefAnalM8TextBox
        '
        Me.DefAnalM8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM8", True))
        Me.DefAnalM8TextBox.Location = New System.Drawing.Point(209, 529)
        Me.DefAnalM8TextBox.MaxLength = 2
        Me.DefAnalM8TextBox.Name = "DefAnalM8TextBox"
        Me.DefAnalM8TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM8TextBox.TabIndex = 16
        '
        'DefAnalM9TextBox
        '
        Me.DefAnalM9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "AnalM9", True))
        Me.DefAnalM9TextBox.Location = New System.Drawing.Point(209, 555)
        Me.DefAnalM9TextBox.MaxLength = 2
        Me.DefAnalM9TextBox.Name = "DefAnalM9TextBox"
        Me.DefAnalM9TextBox.Size = New System.Drawing.Size(44, 22)
        Me.DefAnalM9TextBox.TabIndex = 17
        '
        'Cost1TextBox
        '
        Me.Cost1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost1", True))
        Me.Cost1TextBox.Location = New System.Drawing.Point(587, 506)
        Me.Cost1TextBox.MaxLength = 15
        Me.Cost1TextBox.Name = "Cost1TextBox"
        Me.Cost1TextBox.Size = New System.Drawing.Size(100, 22)
        Me.Cost1TextBox.TabIndex = 30
        '
        'Cost2TextBox
        '
        Me.Cost2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost2", True))
        Me.Cost2TextBox.Location = New System.Drawing.Point(587, 532)
        Me.Cost2TextBox.MaxLength = 15
        Me.Cost2TextBox.Name = "Cost2TextBox"
        Me.Cost2TextBox.Size = New System.Drawing.Size(100, 22)
        Me.Cost2TextBox.TabIndex = 32
        '
        'Cost3TextBox
        '
        Me.Cost3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost3", True))
        Me.Cost3TextBox.Location = New System.Drawing.Point(587, 558)
        Me.Cost3TextBox.MaxLength = 15
        Me.Cost3TextBox.Name = "Cost3TextBox"
        Me.Cost3TextBox.Size = New System.Drawing.Size(100, 22)
        Me.Cost3TextBox.TabIndex = 34
        '
        'Cost1CtrlTextBox
        '
        Me.Cost1CtrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost1Ctrl", True))
        Me.Cost1CtrlTextBox.Location = New System.Drawing.Point(705, 506)
        Me.Cost1CtrlTextBox.MaxLength = 1
        Me.Cost1CtrlTextBox.Name = "Cost1CtrlTextBox"
        Me.Cost1CtrlTextBox.Size = New System.Drawing.Size(26, 22)
        Me.Cost1CtrlTextBox.TabIndex = 31
        '
        'Cost2CtrlTextBox
        '
        Me.Cost2CtrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost2Ctrl", True))
        Me.Cost2CtrlTextBox.Location = New System.Drawing.Point(705, 532)
        Me.Cost2CtrlTextBox.MaxLength = 1
        Me.Cost2CtrlTextBox.Name = "Cost2CtrlTextBox"
        Me.Cost2CtrlTextBox.Size = New System.Drawing.Size(26, 22)
        Me.Cost2CtrlTextBox.TabIndex = 33
        '
        'Cost3CtrlTextBox
        '
        Me.Cost3CtrlTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Cost3Ctrl", True))
        Me.Cost3CtrlTextBox.Location = New System.Drawing.Point(705, 558)
        Me.Cost3CtrlTextBox.MaxLength = 1
        Me.Cost3CtrlTextBox.Name = "Cost3CtrlTextBox"
        Me.Cost3CtrlTextBox.Size = New System.Drawing.Size(26, 22)
        Me.Cost3CtrlTextBox.TabIndex = 35
        '
        'MoveAnal
        '
        Me.MoveAnal.AutoSize = True
        Me.MoveAnal.CustomStyle = "stTitle"
        Me.MoveAnal.Location = New System.Drawing.Point(20, 285)
        Me.MoveAnal.Name = "MoveAnal"
        Me.MoveAnal.Size = New System.Drawing.Size(173, 27)
        Me.MoveAnal.TabIndex = 55
        Me.MoveAnal.Text = "Movement Analysis"
        '
        'StockBalance
        '
        Me.StockBalance.AutoSize = True
        Me.StockBalance.CustomStyle = "stTitle"
        Me.StockBalance.Location = New System.Drawing.Point(20, 81)
        Me.StockBalance.Name = "StockBalance"
        Me.StockBalance.Size = New System.Drawing.Size(126, 27)
        Me.StockBalance.TabIndex = 57
        Me.StockBalance.Text = "Stock Balance"
        '
        'MovBehaviors
        '
        Me.MovBehaviors.AutoSize = True
        Me.MovBehaviors.CustomStyle = "stTitle"
        Me.MovBehaviors.Location = New System.Drawing.Point(440, 81)
        Me.MovBehaviors.Name = "MovBehaviors"
        Me.MovBehaviors.Size = New System.Drawing.Size(187, 27)
        Me.MovBehaviors.TabIndex = 59
        Me.MovBehaviors.Text = "Movement Behaviors"
        '
        'MovValues
        '
        Me.MovValues.AutoSize = True
        Me.MovValues.CustomStyle = "stTitle"
        Me.MovValues.Location = New System.Drawing.Point(441, 469)
        Me.MovValues.Name = "MovValues"
        Me.MovValues.Size = New System.Drawing.Size(160, 27)
        Me.MovValues.TabIndex = 61
        Me.MovValues.Text = "Movement Values"
        '
        'RIT
        '
        Me.RIT.AutoSize = True
        Me.RIT.Location = New System.Drawing.Point(19, 50)
        Me.RIT.Name = "RIT"
        Me.RIT.Size = New System.Drawing.Size(151, 19)
        Me.RIT.TabIndex = 3
        Me.RIT.Text = "Receipt/Issue/Transfer"
        '
        'OrderBalance
        '
        Me.OrderBalance.AutoSize = True
        Me.OrderBalance.Location = New System.Drawing.Point(24, 119)
        Me.OrderBalance.Name = "OrderBalance"
        Me.OrderBalance.Size = New System.Drawing.Size(99, 19)
        Me.OrderBalance.TabIndex = 3
        Me.OrderBalance.Text = "On Order Balance"
        '
        'PhBalance
        '
        Me.PhBalance.AutoSize = True
        Me.PhBalance.Location = New System.Drawing.Point(24, 149)
        Me.PhBalance.Name = "PhBalance"
        Me.PhBalance.Size = New System.Drawing.Size(91, 19)
        Me.PhBalance.TabIndex = 3
        Me.PhBalance.Text = "Physical Balance"
        '
        'ManualAlloc
        '
        Me.ManualAlloc.AutoSize = True
        Me.ManualAlloc.Location = New System.Drawing.Point(24, 179)
        Me.ManualAlloc.Name = "ManualAlloc"
        Me.ManualAlloc.Size = New System.Drawing.Size(101, 19)
        Me.ManualAlloc.TabIndex = 3
        Me.ManualAlloc.Text = "Manual Allocation"
        '
        'AnalM0
        '
        Me.AnalM0.AutoSize = True
        Me.AnalM0.Location = New System.Drawing.Point(27, 322)
        Me.AnalM0.Name = "AnalM0"
        Me.AnalM0.Size = New System.Drawing.Size(70, 19)
        Me.AnalM0.TabIndex = 3
        Me.AnalM0.Text = "Analysis M0"
        '
        'AnalM1
        '
        Me.AnalM1.AutoSize = True
        Me.AnalM1.Location = New System.Drawing.Point(27, 347)
        Me.AnalM1.Name = "AnalM1"
        Me.AnalM1.Size = New System.Drawing.Size(70, 19)
        Me.AnalM1.TabIndex = 3
        Me.AnalM1.Text = "Analysis M1"
        '
        'AnalM2
        '
        Me.AnalM2.AutoSize = True
        Me.AnalM2.Location = New System.Drawing.Point(27, 373)
        Me.AnalM2.Name = "AnalM2"
        Me.AnalM2.Size = New System.Drawing.Size(70, 19)
        Me.AnalM2.TabIndex = 3
        Me.AnalM2.Text = "Analysis M2"
        '
        'AnalM3
        '
        Me.AnalM3.AutoSize = True
        Me.AnalM3.Location = New System.Drawing.Point(27, 399)
        Me.AnalM3.Name = "AnalM3"
        Me.AnalM3.Size = New System.Drawing.Size(70, 19)
        Me.AnalM3.TabIndex = 3
        Me.AnalM3.Text = "Analysis M3"
        '
        'AnalM4
        '
        Me.AnalM4.AutoSize = True
        Me.AnalM4.Location = New System.Drawing.Point(27, 425)
        Me.AnalM4.Name = "AnalM4"
        Me.AnalM4.Size = New System.Drawing.Size(70, 19)
        Me.AnalM4.TabIndex = 3
        Me.AnalM4.Text = "Analysis M4"
        '
        'AnalM5
        '
        Me.AnalM5.AutoSize = True
        Me.AnalM5.Location = New System.Drawing.Point(27, 451)
        Me.AnalM5.Name = "AnalM5"
        Me.AnalM5.Size = New System.Drawing.Size(70, 19)
        Me.AnalM5.TabIndex = 3
        Me.AnalM5.Text = "Analysis M5"
        '
        'AnalM6
        '
        Me.AnalM6.AutoSize = True
        Me.AnalM6.Location = New System.Drawing.Point(27, 477)
        Me.AnalM6.Name = "AnalM6"
        Me.AnalM6.Size = New System.Drawing.Size(70, 19)
        Me.AnalM6.TabIndex = 3
        Me.AnalM6.Text = "Analysis M6"
        '
        'AnalM7
        '
        Me.AnalM7.AutoSize = True
        Me.AnalM7.Location = New System.Drawing.Point(27, 504)
        Me.AnalM7.Name = "AnalM7"
        Me.AnalM7.Size = New System.Drawing.Size(70, 19)
        Me.AnalM7.TabIndex = 3
        Me.AnalM7.Text = "Analysis M7"
        '
        'AnalM8
        '
        Me.AnalM8.AutoSize = True
        Me.AnalM8.Location = New System.Drawing.Point(27, 530)
        Me.AnalM8.Name = "AnalM8"
        Me.AnalM8.Size = New System.Drawing.Size(70, 19)
        Me.AnalM8.TabIndex = 3
        Me.AnalM8.Text = "Analysis M8"
        '
        'AnalM9
        '
        Me.AnalM9.AutoSize = True
        Me.AnalM9.Location = New System.Drawing.Point(27, 555)
        Me.AnalM9.Name = "AnalM9"
        Me.AnalM9.Size = New System.Drawing.Size(70, 19)
        Me.AnalM9.TabIndex = 3
        Me.AnalM9.Text = "Analysis M9"
        '
        'Cost1
        '
        Me.Cost1.AutoSize = True
        Me.Cost1.Location = New System.Drawing.Point(455, 505)
        Me.Cost1.Name = "Cost1"
        Me.Cost1.Size = New System.Drawing.Size(42, 19)
        Me.Cost1.TabIndex = 3
        Me.Cost1.Text = "Cost 1"
        '
        'Cost2
        '
        Me.Cost2.AutoSize = True
        Me.Cost2.Location = New System.Drawing.Point(455, 531)
        Me.Cost2.Name = "Cost2"
        Me.Cost2.Size = New System.Drawing.Size(42, 19)
        Me.Cost2.TabIndex = 3
        Me.Cost2.Text = "Cost 2"
        '
        'Cost3
        '
        Me.Cost3.AutoSize = True
        Me.Cost3.Location = New System.Drawing.Point(455, 557)
        Me.Cost3.Name = "Cost3"
        Me.Cost3.Size = New System.Drawing.Size(42, 19)
        Me.Cost3.TabIndex = 3
        Me.Cost3.Text = "Cost 3"
        '
        'Cost1Ctrl
        '
        Me.Cost1Ctrl.AutoSize = True
        Me.Cost1Ctrl.Location = New System.Drawing.Point(737, 508)
        Me.Cost1Ctrl.Name = "Cost1Ctrl"
        Me.Cost1Ctrl.Size = New System.Drawing.Size(96, 19)
        Me.Cost1Ctrl.TabIndex = 3
        Me.Cost1Ctrl.Text = "Cost 1"
        '
        'Cost2Ctrl
        '
        Me.Cost2Ctrl.AutoSize = True
        Me.Cost2Ctrl.Location = New System.Drawing.Point(737, 536)
        Me.Cost2Ctrl.Name = "Cost2Ctrl"
        Me.Cost2Ctrl.Size = New System.Drawing.Size(77, 19)
        Me.Cost2Ctrl.TabIndex = 3
        Me.Cost2Ctrl.Text = "Cost 2"
        '
        'Cost3Ctrl
        '
        Me.Cost3Ctrl.AutoSize = True
        Me.Cost3Ctrl.Location = New System.Drawing.Point(737, 560)
        Me.Cost3Ctrl.Name = "Cost3Ctrl"
        Me.Cost3Ctrl.Size = New System.Drawing.Size(65, 19)
        Me.Cost3Ctrl.TabIndex = 3
        Me.Cost3Ctrl.Text = "Cost 3"
        '
        'AccntPerLine
        '
        Me.AccntPerLine.AutoSize = True
        Me.AccntPerLine.Location = New System.Drawing.Point(445, 176)
        Me.AccntPerLine.Name = "AccntPerLine"
        Me.AccntPerLine.Size = New System.Drawing.Size(123, 19)
        Me.AccntPerLine.TabIndex = 3
        Me.AccntPerLine.Text = "Account Code Per Line"
        '
        'AssetCodePerLine
        '
        Me.AssetCodePerLine.AutoSize = True
        Me.AssetCodePerLine.Location = New System.Drawing.Point(445, 200)
        Me.AssetCodePerLine.Name = "AssetCodePerLine"
        Me.AssetCodePerLine.Size = New System.Drawing.Size(109, 19)
        Me.AssetCodePerLine.TabIndex = 3
        Me.AssetCodePerLine.Text = "Asset Code Per Line"
        '
        'PrintDoc
        '
        Me.PrintDoc.AutoSize = True
        Me.PrintDoc.Location = New System.Drawing.Point(445, 224)
        Me.PrintDoc.Name = "PrintDoc"
        Me.PrintDoc.Size = New System.Drawing.Size(89, 19)
        Me.PrintDoc.TabIndex = 3
        Me.PrintDoc.Text = "Print Document"
        '
        'PrintFormat
        '
        Me.PrintFormat.AutoSize = True
        Me.PrintFormat.Location = New System.Drawing.Point(445, 256)
        Me.PrintFormat.Name = "PrintFormat"
        Me.PrintFormat.Size = New System.Drawing.Size(127, 19)
        Me.PrintFormat.TabIndex = 3
        Me.PrintFormat.Text = "Print Document Format"
        '
        'ReceiptRef
        '
        Me.ReceiptRef.AutoSize = True
        Me.ReceiptRef.Location = New System.Drawing.Point(445, 288)
        Me.ReceiptRef.Name = "ReceiptRef"
        Me.ReceiptRef.Size = New System.Drawing.Size(100, 19)
        Me.ReceiptRef.TabIndex = 3
        Me.ReceiptRef.Text = "Receipt Reference"
        '
        'RefDesc
        '
        Me.RefDesc.AutoSize = True
        Me.RefDesc.Location = New System.Drawing.Point(445, 310)
        Me.RefDesc.Name = "RefDesc"
        Me.RefDesc.Size = New System.Drawing.Size(120, 19)
        Me.RefDesc.TabIndex = 3
        Me.RefDesc.Text = "Reference Description"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "NDM"
        Me.QueryLink2.LinkTextBox = Me.DefAnalM0TextBox
        Me.QueryLink2.Location = New System.Drawing.Point(256, 322)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink2.TabIndex = 63
        Me.QueryLink2.TabStop = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "NDM"
        Me.QueryLink3.LinkTextBox = Me.DefAnalM1TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(256, 349)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink3.TabIndex = 63
        Me.QueryLink3.TabStop = False
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "NDM"
        Me.QueryLink4.LinkTextBox = Me.DefAnalM2TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(256, 375)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink4.TabIndex = 63
        Me.QueryLink4.TabStop = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "NDM"
        Me.QueryLink5.LinkTextBox = Me.DefAnalM3TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(256, 401)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink5.TabIndex = 63
        Me.QueryLink5.TabStop = False
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "NDM"
        Me.QueryLink6.LinkTextBox = Me.DefAnalM4TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(256, 426)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink6.TabIndex = 63
        Me.QueryLink6.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "NDM"
        Me.QueryLink7.LinkTextBox = Me.DefAnalM5TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(256, 452)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink7.TabIndex = 63
        Me.QueryLink7.TabStop = False
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "NDM"
        Me.QueryLink8.LinkTextBox = Me.DefAnalM6TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(256, 478)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink8.TabIndex = 63
        Me.QueryLink8.TabStop = False
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "NDM"
        Me.QueryLink9.LinkTextBox = Me.DefAnalM7TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(256, 504)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(29, 23)
        Me.QueryLink9.TabIndex = 63
        Me.QueryLink9.TabStop = False
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "NDM"
        Me.QueryLink10.LinkTextBox = Me.DefAnalM8TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(256, 530)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(29, 21)
        Me.QueryLink10.TabIndex = 63
        Me.QueryLink10.TabStop = False
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoSize = True
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "NDM"
        Me.QueryLink12.LinkTextBox = Me.DefAnalM9TextBox
        Me.QueryLink12.Location = New System.Drawing.Point(256, 555)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink12.TabIndex = 63
        Me.QueryLink12.TabStop = False
        '
        'AuditDate
        '
        Me.AuditDate.AutoSize = True
        Me.AuditDate.Location = New System.Drawing.Point(445, 336)
        Me.AuditDate.Name = "AuditDate"
        Me.AuditDate.Size = New System.Drawing.Size(64, 19)
        Me.AuditDate.TabIndex = 3
        Me.AuditDate.Text = "Audit Date"
        '
        'ExplodeTypeTextBox
        '
        Me.ExplodeTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "ExplodeType", True))
        Me.ExplodeTypeTextBox.Location = New System.Drawing.Point(705, 373)
        Me.ExplodeTypeTextBox.MaxLength = 5
        Me.ExplodeTypeTextBox.Name = "ExplodeTypeTextBox"
        Me.ExplodeTypeTextBox.Size = New System.Drawing.Size(78, 22)
        Me.ExplodeTypeTextBox.TabIndex = 27
        '
        'ExplodeType
        '
        Me.ExplodeType.AutoSize = True
        Me.ExplodeType.Location = New System.Drawing.Point(439, 379)
        Me.ExplodeType.Name = "ExplodeType"
        Me.ExplodeType.Size = New System.Drawing.Size(77, 19)
        Me.ExplodeType.TabIndex = 3
        Me.ExplodeType.Text = "Explode Type"
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoSize = True
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Nothing
        Me.QueryLink11.LinkSourceCode = "MD"
        Me.QueryLink11.LinkTextBox = Me.ExplodeTypeTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(786, 374)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink11.TabIndex = 2
        Me.QueryLink11.TabStop = False
        '
        'ReportDefinitionTextBox
        '
        Me.ReportDefinitionTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "DocFormat", True))
        Me.ReportDefinitionTextBox.Location = New System.Drawing.Point(705, 258)
        Me.ReportDefinitionTextBox.MaxLength = 10
        Me.ReportDefinitionTextBox.Name = "ReportDefinitionTextBox"
        Me.ReportDefinitionTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ReportDefinitionTextBox.TabIndex = 23
        '
        'ExplodePosting
        '
        Me.ExplodePosting.AutoSize = True
        Me.ExplodePosting.Location = New System.Drawing.Point(439, 404)
        Me.ExplodePosting.Name = "ExplodePosting"
        Me.ExplodePosting.Size = New System.Drawing.Size(125, 19)
        Me.ExplodePosting.TabIndex = 3
        Me.ExplodePosting.Text = "Posting Exploded"
        '
        'ExplodePostingTextBox
        '
        Me.ExplodePostingTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "ExplodePosting", True))
        Me.ExplodePostingTextBox.Location = New System.Drawing.Point(705, 399)
        Me.ExplodePostingTextBox.Name = "ExplodePostingTextBox"
        Me.ExplodePostingTextBox.Size = New System.Drawing.Size(78, 22)
        Me.ExplodePostingTextBox.TabIndex = 28
        '
        'AccntPerLineCheckBox
        '
        Me.AccntPerLineCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AccntPerLineCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "AccntPerLine", True))
        Me.AccntPerLineCheckBox.Location = New System.Drawing.Point(706, 174)
        Me.AccntPerLineCheckBox.Name = "AccntPerLineCheckBox"
        Me.AccntPerLineCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AccntPerLineCheckBox.TabIndex = 20
        Me.AccntPerLineCheckBox.Text = "_"
        '
        'AssetCodePerLineCheckBox
        '
        Me.AssetCodePerLineCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AssetCodePerLineCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "AssetCodePerLine", True))
        Me.AssetCodePerLineCheckBox.Location = New System.Drawing.Point(706, 199)
        Me.AssetCodePerLineCheckBox.Name = "AssetCodePerLineCheckBox"
        Me.AssetCodePerLineCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AssetCodePerLineCheckBox.TabIndex = 21
        Me.AssetCodePerLineCheckBox.Text = "_"
        '
        'PrintDocCheckBox
        '
        Me.PrintDocCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.PrintDocCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "PrintDoc", True))
        Me.PrintDocCheckBox.Location = New System.Drawing.Point(706, 224)
        Me.PrintDocCheckBox.Name = "PrintDocCheckBox"
        Me.PrintDocCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.PrintDocCheckBox.TabIndex = 22
        Me.PrintDocCheckBox.Text = "_"
        '
        'ReceiptRefCheckBox
        '
        Me.ReceiptRefCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ReceiptRefCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "ReceiptRef", True))
        Me.ReceiptRefCheckBox.Location = New System.Drawing.Point(706, 291)
        Me.ReceiptRefCheckBox.Name = "ReceiptRefCheckBox"
        Me.ReceiptRefCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ReceiptRefCheckBox.TabIndex = 24
        Me.ReceiptRefCheckBox.Text = "_"
        '
        'AuditDateCheckBox
        '
        Me.AuditDateCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AuditDateCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "AuditDate", True))
        Me.AuditDateCheckBox.Location = New System.Drawing.Point(706, 339)
        Me.AuditDateCheckBox.Name = "AuditDateCheckBox"
        Me.AuditDateCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AuditDateCheckBox.TabIndex = 26
        Me.AuditDateCheckBox.Text = "_"
        '
        'OrderBalanceCheckBox
        '
        Me.OrderBalanceCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.OrderBalanceCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "OrderBalance", True))
        Me.OrderBalanceCheckBox.Location = New System.Drawing.Point(209, 119)
        Me.OrderBalanceCheckBox.Name = "OrderBalanceCheckBox"
        Me.OrderBalanceCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.OrderBalanceCheckBox.TabIndex = 4
        Me.OrderBalanceCheckBox.Text = "_"
        '
        'PhBalanceCheckBox
        '
        Me.PhBalanceCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.PhBalanceCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "PhBalance", True))
        Me.PhBalanceCheckBox.Location = New System.Drawing.Point(209, 149)
        Me.PhBalanceCheckBox.Name = "PhBalanceCheckBox"
        Me.PhBalanceCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.PhBalanceCheckBox.TabIndex = 5
        Me.PhBalanceCheckBox.Text = "_"
        '
        'ManualAllocCheckBox
        '
        Me.ManualAllocCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ManualAllocCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.MDBindingSource, "ManualAlloc", True))
        Me.ManualAllocCheckBox.Location = New System.Drawing.Point(209, 179)
        Me.ManualAllocCheckBox.Name = "ManualAllocCheckBox"
        Me.ManualAllocCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ManualAllocCheckBox.TabIndex = 6
        Me.ManualAllocCheckBox.Text = "_"
        '
        'lbLedgerInterface
        '
        Me.lbLedgerInterface.AutoSize = True
        Me.lbLedgerInterface.CustomStyle = "stTitle"
        Me.lbLedgerInterface.Location = New System.Drawing.Point(20, 210)
        Me.lbLedgerInterface.Name = "lbLedgerInterface"
        Me.lbLedgerInterface.Size = New System.Drawing.Size(147, 27)
        Me.lbLedgerInterface.TabIndex = 55
        Me.lbLedgerInterface.Text = "Ledger Interface"
        '
        'GlInterfaceTextBox
        '
        Me.GlInterfaceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "GlInterface", True))
        Me.GlInterfaceTextBox.Location = New System.Drawing.Point(209, 254)
        Me.GlInterfaceTextBox.Name = "GlInterfaceTextBox"
        Me.GlInterfaceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GlInterfaceTextBox.TabIndex = 7
        '
        'GlInterfaceLabel
        '
        Me.GlInterfaceLabel.AutoSize = True
        Me.GlInterfaceLabel.Location = New System.Drawing.Point(27, 255)
        Me.GlInterfaceLabel.Name = "GlInterfaceLabel"
        Me.GlInterfaceLabel.Size = New System.Drawing.Size(83, 19)
        Me.GlInterfaceLabel.TabIndex = 3
        Me.GlInterfaceLabel.Text = "Interface Code"
        '
        'QueryLink14
        '
        Me.QueryLink14.AutoSize = True
        Me.QueryLink14.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink14.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink14.DescriptionLabel = Nothing
        Me.QueryLink14.DescriptionTextBox = Nothing
        Me.QueryLink14.LinkLabel = Nothing
        Me.QueryLink14.LinkSourceCode = "LI"
        Me.QueryLink14.LinkTextBox = Me.GlInterfaceTextBox
        Me.QueryLink14.Location = New System.Drawing.Point(315, 256)
        Me.QueryLink14.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink14.Name = "QueryLink14"
        Me.QueryLink14.Prompt = ""
        Me.QueryLink14.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink14.TabIndex = 63
        Me.QueryLink14.TabStop = False
        '
        'RDQueryLink
        '
        Me.RDQueryLink.AutoSize = True
        Me.RDQueryLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RDQueryLink.BackColor = System.Drawing.Color.Transparent
        Me.RDQueryLink.DescriptionLabel = Nothing
        Me.RDQueryLink.DescriptionTextBox = Nothing
        Me.RDQueryLink.LinkLabel = Nothing
        Me.RDQueryLink.LinkSourceCode = "RD"
        Me.RDQueryLink.LinkTextBox = Me.ReportDefinitionTextBox
        Me.RDQueryLink.Location = New System.Drawing.Point(808, 260)
        Me.RDQueryLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RDQueryLink.Name = "RDQueryLink"
        Me.RDQueryLink.Prompt = "Select Report Code"
        Me.RDQueryLink.Size = New System.Drawing.Size(29, 20)
        Me.RDQueryLink.TabIndex = 3
        Me.RDQueryLink.TabStop = False
        '
        'SequenceCodeKryptonTextBox
        '
        Me.SequenceCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "SequenceCode", True))
        Me.SequenceCodeKryptonTextBox.Location = New System.Drawing.Point(705, 438)
        Me.SequenceCodeKryptonTextBox.Name = "SequenceCodeKryptonTextBox"
        Me.SequenceCodeKryptonTextBox.Size = New System.Drawing.Size(78, 22)
        Me.SequenceCodeKryptonTextBox.TabIndex = 29
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoSize = True
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.DescriptionTextBox = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "SN"
        Me.QueryLink13.LinkTextBox = Me.SequenceCodeKryptonTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(786, 440)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(31, 20)
        Me.QueryLink13.TabIndex = 2
        Me.QueryLink13.TabStop = False
        '
        'IsMultiCurrencyKryptonCheckBox
        '
        Me.IsMultiCurrencyKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.IsMultiCurrencyKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.MDBindingSource, "IsMultiCurrency", True))
        Me.IsMultiCurrencyKryptonCheckBox.Location = New System.Drawing.Point(706, 149)
        Me.IsMultiCurrencyKryptonCheckBox.Name = "IsMultiCurrencyKryptonCheckBox"
        Me.IsMultiCurrencyKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.IsMultiCurrencyKryptonCheckBox.TabIndex = 19
        Me.IsMultiCurrencyKryptonCheckBox.Text = "_"
        '
        'MddCodeKryptonTextBox
        '
        Me.MddCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "MddCode", True))
        Me.MddCodeKryptonTextBox.Location = New System.Drawing.Point(705, 119)
        Me.MddCodeKryptonTextBox.Name = "MddCodeKryptonTextBox"
        Me.MddCodeKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MddCodeKryptonTextBox.TabIndex = 18
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "MDD"
        Me.QueryLink1.LinkTextBox = Me.MddCodeKryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(808, 122)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = "Select Report Code"
        Me.QueryLink1.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink1.TabIndex = 3
        Me.QueryLink1.TabStop = False
        '
        'DagTextBox
        '
        Me.DagTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.MDBindingSource, "Dag", True))
        Me.DagTextBox.Location = New System.Drawing.Point(705, 50)
        Me.DagTextBox.Name = "DagTextBox"
        Me.DagTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DagTextBox.TabIndex = 3
        '
        'QueryLink15
        '
        Me.QueryLink15.AutoSize = True
        Me.QueryLink15.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink15.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink15.DescriptionLabel = Nothing
        Me.QueryLink15.DescriptionTextBox = Nothing
        Me.QueryLink15.LinkLabel = Nothing
        Me.QueryLink15.LinkSourceCode = "DA"
        Me.QueryLink15.LinkTextBox = Me.DagTextBox
        Me.QueryLink15.Location = New System.Drawing.Point(808, 50)
        Me.QueryLink15.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink15.Name = "QueryLink1"
        Me.QueryLink15.Prompt = "Select Report Code"
        Me.QueryLink15.Size = New System.Drawing.Size(29, 20)
        Me.QueryLink15.TabIndex = 3
        Me.QueryLink15.TabStop = False
        '
        'lbDag
        '
        Me.lbDag.AutoSize = True
        Me.lbDag.Location = New System.Drawing.Point(445, 50)
        Me.lbDag.Name = "lbDag"
        Me.lbDag.Size = New System.Drawing.Size(65, 19)
        Me.lbDag.TabIndex = 91
        Me.lbDag.Text = "DAG:"
        '
        'MDUI
        '
        Me.Size = New System.Drawing.Size(889, 694)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.MDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MovementTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MovementType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RitTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefAnalM0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RefDescTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StockBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MoveAnal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost3CtrlTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost2CtrlTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost1CtrlTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Cost1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MovBehaviors As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MovValues As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RIT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ManualAlloc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PhBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OrderBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AnalM0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost3Ctrl As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost2Ctrl As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Cost1Ctrl As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RefDesc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReceiptRef As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PrintFormat As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PrintDoc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCodePerLine As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntPerLine As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents AuditDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents ExplodeTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExplodeType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExplodePostingTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExplodePosting As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ReportDefinitionTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntPerLineCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PrintDocCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AssetCodePerLineCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents AuditDateCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ReceiptRefCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ManualAllocCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PhBalanceCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents OrderBalanceCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lbLedgerInterface As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GlInterfaceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink14 As velvatix.UI.QueryLink
    Friend WithEvents GlInterfaceLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RDQueryLink As velvatix.UI.QueryLink
    Friend WithEvents SequenceCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents IsMultiCurrencyKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents MddCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents MddCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IsMultiCurrencyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SequenceCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink15 As velvatix.UI.QueryLink
    Friend WithEvents DagTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lbDag As Gizmox.WebGUI.Forms.Label
End Class
End Namespace
