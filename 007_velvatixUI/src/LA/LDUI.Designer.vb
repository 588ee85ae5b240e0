Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LDUI
    Inherits velvatix.UI.UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DiSequenceLabel As Gizmox.WebGUI.Forms.Label
        Dim CdSequenceLabel As Gizmox.WebGUI.Forms.Label
        Dim GdSequenceLabel As Gizmox.WebGUI.Forms.Label
        Dim GpSequenceLabel As Gizmox.WebGUI.Forms.Label
        Dim BalanceByTCodeLabel As Gizmox.WebGUI.Forms.Label
        Dim OtherAmountBalancingLabel As Gizmox.WebGUI.Forms.Label
        Me.CurrentPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.FromPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SequenceNDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DayBookNDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DiscountNDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PaymentTermNDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TaxNDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvToleranceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseAmountCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.JLFormatTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaxPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConsolidateRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BalanceByTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DTBNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DTB = New Gizmox.WebGUI.Forms.Label()
        Me.BaseAmount = New Gizmox.WebGUI.Forms.Label()
        Me.CURRENTPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.MAXPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.FROMPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.TOPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.FROMDATE = New Gizmox.WebGUI.Forms.Label()
        Me.TODATE = New Gizmox.WebGUI.Forms.Label()
        Me.JLFORMAT = New Gizmox.WebGUI.Forms.Label()
        Me.FORCEJL = New Gizmox.WebGUI.Forms.Label()
        Me.FORCEJS = New Gizmox.WebGUI.Forms.Label()
        Me.CONVTOLERANCE = New Gizmox.WebGUI.Forms.Label()
        Me.ConsolidateRate = New Gizmox.WebGUI.Forms.Label()
        Me.BalanceBy = New Gizmox.WebGUI.Forms.Label()
        Me.SEQUENCEND = New Gizmox.WebGUI.Forms.Label()
        Me.DAYBOOKND = New Gizmox.WebGUI.Forms.Label()
        Me.TAXND = New Gizmox.WebGUI.Forms.Label()
        Me.PAYMENTTERMND = New Gizmox.WebGUI.Forms.Label()
        Me.DISCOUNTND = New Gizmox.WebGUI.Forms.Label()
        Me.PERIOD_DATE_CONTROL = New Gizmox.WebGUI.Forms.Label()
        Me.ListingReport = New Gizmox.WebGUI.Forms.Label()
        Me.MULTICURRENCY = New Gizmox.WebGUI.Forms.Label()
        Me.USING_ANAL = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.SYSNUMBERING = New Gizmox.WebGUI.Forms.Label()
        Me.NextAllocationReferenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.NEXTALLOCATIONREFERENCE = New Gizmox.WebGUI.Forms.Label()
        Me.CNLink = New velvatix.UI.QueryLink()
        Me.KryptonCheckBox1 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.RoughModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RoughMode = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.OtherAmountBalancingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BalanceByTCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.KryptonPanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.ForceJSKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LDNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.navSequenceNumber = New Gizmox.WebGUI.Forms.TabPage()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.GpSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.GdSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.CdSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.DiSequenceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        DiSequenceLabel = New Gizmox.WebGUI.Forms.Label()
        CdSequenceLabel = New Gizmox.WebGUI.Forms.Label()
        GdSequenceLabel = New Gizmox.WebGUI.Forms.Label()
        GpSequenceLabel = New Gizmox.WebGUI.Forms.Label()
        BalanceByTCodeLabel = New Gizmox.WebGUI.Forms.Label()
        OtherAmountBalancingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.KryptonPanel2.SuspendLayout()
        Me.LDNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navSequenceNumber.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.LDNavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(857, 547)
        '
        'Part
        '
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'DiSequenceLabel
        '
        DiSequenceLabel.Location = New System.Drawing.Point(34, 30)
        DiSequenceLabel.Name = "DiSequenceLabel"
        DiSequenceLabel.Size = New System.Drawing.Size(75, 19)
        DiSequenceLabel.TabIndex = 0
        DiSequenceLabel.Text = "Di Sequence:"
        '
        'CdSequenceLabel
        '
        CdSequenceLabel.Location = New System.Drawing.Point(34, 58)
        CdSequenceLabel.Name = "CdSequenceLabel"
        CdSequenceLabel.Size = New System.Drawing.Size(78, 19)
        CdSequenceLabel.TabIndex = 2
        CdSequenceLabel.Text = "Cd Sequence:"
        '
        'GdSequenceLabel
        '
        GdSequenceLabel.Location = New System.Drawing.Point(34, 86)
        GdSequenceLabel.Name = "GdSequenceLabel"
        GdSequenceLabel.Size = New System.Drawing.Size(79, 19)
        GdSequenceLabel.TabIndex = 4
        GdSequenceLabel.Text = "Gd Sequence:"
        '
        'GpSequenceLabel
        '
        GpSequenceLabel.Location = New System.Drawing.Point(34, 114)
        GpSequenceLabel.Name = "GpSequenceLabel"
        GpSequenceLabel.Size = New System.Drawing.Size(79, 19)
        GpSequenceLabel.TabIndex = 6
        GpSequenceLabel.Text = "Gp Sequence:"
        '
        'BalanceByTCodeLabel
        '
        BalanceByTCodeLabel.Location = New System.Drawing.Point(425, 211)
        BalanceByTCodeLabel.Name = "BalanceByTCodeLabel"
        BalanceByTCodeLabel.Size = New System.Drawing.Size(135, 19)
        BalanceByTCodeLabel.TabIndex = 127
        BalanceByTCodeLabel.Text = "Balance By TCode:"
        '
        'OtherAmountBalancingLabel
        '
        OtherAmountBalancingLabel.Location = New System.Drawing.Point(425, 271)
        OtherAmountBalancingLabel.Name = "OtherAmountBalancingLabel"
        OtherAmountBalancingLabel.Size = New System.Drawing.Size(154, 19)
        OtherAmountBalancingLabel.TabIndex = 128
        OtherAmountBalancingLabel.Text = "Other Amount Balancing:"
        '
        'CurrentPeriodTextBox
        '
        Me.CurrentPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "CurrentPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CurrentPeriodTextBox.Location = New System.Drawing.Point(244, 129)
        Me.CurrentPeriodTextBox.MaxLength = 8
        Me.CurrentPeriodTextBox.Name = "CurrentPeriodTextBox"
        Me.CurrentPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CurrentPeriodTextBox.TabIndex = 2
        '
        'LDBindingSource
        '
        Me.LDBindingSource.AllowNew = True
        Me.LDBindingSource.DataSource = GetType(velvatix.BO.LA.LD)
        '
        'FromPeriodTextBox
        '
        Me.FromPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "FromPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromPeriodTextBox.Location = New System.Drawing.Point(244, 157)
        Me.FromPeriodTextBox.MaxLength = 8
        Me.FromPeriodTextBox.Name = "FromPeriodTextBox"
        Me.FromPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromPeriodTextBox.TabIndex = 3
        '
        'ToPeriodTextBox
        '
        Me.ToPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ToPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToPeriodTextBox.Location = New System.Drawing.Point(244, 183)
        Me.ToPeriodTextBox.MaxLength = 8
        Me.ToPeriodTextBox.Name = "ToPeriodTextBox"
        Me.ToPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToPeriodTextBox.TabIndex = 4
        '
        'FromDateTextBox
        '
        Me.FromDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "FromDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromDateTextBox.Location = New System.Drawing.Point(244, 217)
        Me.FromDateTextBox.MaxLength = 10
        Me.FromDateTextBox.Name = "FromDateTextBox"
        Me.FromDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromDateTextBox.TabIndex = 5
        '
        'ToDateTextBox
        '
        Me.ToDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ToDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToDateTextBox.Location = New System.Drawing.Point(244, 243)
        Me.ToDateTextBox.MaxLength = 10
        Me.ToDateTextBox.Name = "ToDateTextBox"
        Me.ToDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToDateTextBox.TabIndex = 6
        '
        'SequenceNDTextBox
        '
        Me.SequenceNDTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.SequenceNDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "SequenceND", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SequenceNDTextBox.Location = New System.Drawing.Point(661, 42)
        Me.SequenceNDTextBox.MaxLength = 2
        Me.SequenceNDTextBox.Name = "SequenceNDTextBox"
        Me.SequenceNDTextBox.Size = New System.Drawing.Size(48, 22)
        Me.SequenceNDTextBox.TabIndex = 4
        '
        'DayBookNDTextBox
        '
        Me.DayBookNDTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DayBookNDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "DayBookND", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DayBookNDTextBox.Location = New System.Drawing.Point(661, 68)
        Me.DayBookNDTextBox.MaxLength = 2
        Me.DayBookNDTextBox.Name = "DayBookNDTextBox"
        Me.DayBookNDTextBox.Size = New System.Drawing.Size(48, 22)
        Me.DayBookNDTextBox.TabIndex = 5
        '
        'DiscountNDTextBox
        '
        Me.DiscountNDTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DiscountNDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "DiscountND", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DiscountNDTextBox.Location = New System.Drawing.Point(661, 146)
        Me.DiscountNDTextBox.MaxLength = 2
        Me.DiscountNDTextBox.Name = "DiscountNDTextBox"
        Me.DiscountNDTextBox.Size = New System.Drawing.Size(48, 22)
        Me.DiscountNDTextBox.TabIndex = 8
        '
        'PaymentTermNDTextBox
        '
        Me.PaymentTermNDTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.PaymentTermNDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "PaymentTermND", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PaymentTermNDTextBox.Location = New System.Drawing.Point(661, 120)
        Me.PaymentTermNDTextBox.MaxLength = 2
        Me.PaymentTermNDTextBox.Name = "PaymentTermNDTextBox"
        Me.PaymentTermNDTextBox.Size = New System.Drawing.Size(48, 22)
        Me.PaymentTermNDTextBox.TabIndex = 7
        '
        'TaxNDTextBox
        '
        Me.TaxNDTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TaxNDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "TaxND", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TaxNDTextBox.Location = New System.Drawing.Point(661, 94)
        Me.TaxNDTextBox.MaxLength = 2
        Me.TaxNDTextBox.Name = "TaxNDTextBox"
        Me.TaxNDTextBox.Size = New System.Drawing.Size(48, 22)
        Me.TaxNDTextBox.TabIndex = 6
        '
        'ConvToleranceTextBox
        '
        Me.ConvToleranceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ConvTolerance", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvToleranceTextBox.Location = New System.Drawing.Point(609, 124)
        Me.ConvToleranceTextBox.MaxLength = 5
        Me.ConvToleranceTextBox.Name = "ConvToleranceTextBox"
        Me.ConvToleranceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvToleranceTextBox.TabIndex = 8
        '
        'BaseAmountCodeTextBox
        '
        Me.BaseAmountCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "BaseAmountCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseAmountCodeTextBox.Location = New System.Drawing.Point(609, 98)
        Me.BaseAmountCodeTextBox.MaxLength = 3
        Me.BaseAmountCodeTextBox.Name = "BaseAmountCodeTextBox"
        Me.BaseAmountCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BaseAmountCodeTextBox.TabIndex = 7
        '
        'JLFormatTextBox
        '
        Me.JLFormatTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "JLFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JLFormatTextBox.Location = New System.Drawing.Point(249, 42)
        Me.JLFormatTextBox.MaxLength = 5
        Me.JLFormatTextBox.Name = "JLFormatTextBox"
        Me.JLFormatTextBox.Size = New System.Drawing.Size(100, 22)
        Me.JLFormatTextBox.TabIndex = 0
        '
        'MaxPeriodTextBox
        '
        Me.MaxPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "MaxPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaxPeriodTextBox.Location = New System.Drawing.Point(244, 98)
        Me.MaxPeriodTextBox.MaxLength = 3
        Me.MaxPeriodTextBox.Name = "MaxPeriodTextBox"
        Me.MaxPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaxPeriodTextBox.TabIndex = 1
        '
        'ConsolidateRateTextBox
        '
        Me.ConsolidateRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ConsolidateRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConsolidateRateTextBox.Location = New System.Drawing.Point(609, 150)
        Me.ConsolidateRateTextBox.MaxLength = 10
        Me.ConsolidateRateTextBox.Name = "ConsolidateRateTextBox"
        Me.ConsolidateRateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConsolidateRateTextBox.TabIndex = 9
        '
        'BalanceByTextBox
        '
        Me.BalanceByTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.BalanceByTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "BalanceBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BalanceByTextBox.Location = New System.Drawing.Point(660, 183)
        Me.BalanceByTextBox.MaxLength = 2
        Me.BalanceByTextBox.Name = "BalanceByTextBox"
        Me.BalanceByTextBox.Size = New System.Drawing.Size(49, 22)
        Me.BalanceByTextBox.TabIndex = 10
        '
        'DTBNameTextBox
        '
        Me.DTBNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "DTBName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DTBNameTextBox.Location = New System.Drawing.Point(197, 16)
        Me.DTBNameTextBox.Name = "DTBNameTextBox"
        Me.DTBNameTextBox.Size = New System.Drawing.Size(437, 22)
        Me.DTBNameTextBox.TabIndex = 0
        Me.DTBNameTextBox.TabStop = False
        '
        'DTB
        '
        Me.DTB.Location = New System.Drawing.Point(3, 16)
        Me.DTB.Name = "DTB"
        Me.DTB.Size = New System.Drawing.Size(76, 19)
        Me.DTB.TabIndex = 38
        Me.DTB.Text = "Business Unit"
        '
        'BaseAmount
        '
        Me.BaseAmount.Location = New System.Drawing.Point(425, 98)
        Me.BaseAmount.Name = "BaseAmount"
        Me.BaseAmount.Size = New System.Drawing.Size(33, 19)
        Me.BaseAmount.TabIndex = 39
        Me.BaseAmount.Text = "Base"
        '
        'CURRENTPERIOD
        '
        Me.CURRENTPERIOD.Location = New System.Drawing.Point(27, 126)
        Me.CURRENTPERIOD.Name = "CURRENTPERIOD"
        Me.CURRENTPERIOD.Size = New System.Drawing.Size(137, 19)
        Me.CURRENTPERIOD.TabIndex = 40
        Me.CURRENTPERIOD.Text = "Current Period "
        '
        'MAXPERIOD
        '
        Me.MAXPERIOD.Location = New System.Drawing.Point(27, 98)
        Me.MAXPERIOD.Name = "MAXPERIOD"
        Me.MAXPERIOD.Size = New System.Drawing.Size(131, 19)
        Me.MAXPERIOD.TabIndex = 41
        Me.MAXPERIOD.Text = "Number of Periods/Year"
        '
        'FROMPERIOD
        '
        Me.FROMPERIOD.Location = New System.Drawing.Point(27, 154)
        Me.FROMPERIOD.Name = "FROMPERIOD"
        Me.FROMPERIOD.Size = New System.Drawing.Size(73, 19)
        Me.FROMPERIOD.TabIndex = 42
        Me.FROMPERIOD.Text = "Open Period "
        '
        'TOPERIOD
        '
        Me.TOPERIOD.Location = New System.Drawing.Point(27, 180)
        Me.TOPERIOD.Name = "TOPERIOD"
        Me.TOPERIOD.Size = New System.Drawing.Size(15, 19)
        Me.TOPERIOD.TabIndex = 43
        Me.TOPERIOD.Text = ".."
        '
        'FROMDATE
        '
        Me.FROMDATE.Location = New System.Drawing.Point(27, 214)
        Me.FROMDATE.Name = "FROMDATE"
        Me.FROMDATE.Size = New System.Drawing.Size(64, 19)
        Me.FROMDATE.TabIndex = 44
        Me.FROMDATE.Text = "Open Date"
        '
        'TODATE
        '
        Me.TODATE.Location = New System.Drawing.Point(27, 240)
        Me.TODATE.Name = "TODATE"
        Me.TODATE.Size = New System.Drawing.Size(15, 19)
        Me.TODATE.TabIndex = 45
        Me.TODATE.Text = ".."
        '
        'JLFORMAT
        '
        Me.JLFORMAT.Location = New System.Drawing.Point(26, 43)
        Me.JLFORMAT.Name = "JLFORMAT"
        Me.JLFORMAT.Size = New System.Drawing.Size(120, 19)
        Me.JLFORMAT.TabIndex = 46
        Me.JLFORMAT.Text = "Journal Listing Format"
        '
        'FORCEJL
        '
        Me.FORCEJL.Location = New System.Drawing.Point(26, 72)
        Me.FORCEJL.Name = "FORCEJL"
        Me.FORCEJL.Size = New System.Drawing.Size(99, 19)
        Me.FORCEJL.TabIndex = 47
        Me.FORCEJL.Text = "Force Print Listing"
        '
        'FORCEJS
        '
        Me.FORCEJS.Location = New System.Drawing.Point(26, 98)
        Me.FORCEJS.Name = "FORCEJS"
        Me.FORCEJS.Size = New System.Drawing.Size(179, 19)
        Me.FORCEJS.TabIndex = 48
        Me.FORCEJS.Text = "Force Journal Source"
        '
        'CONVTOLERANCE
        '
        Me.CONVTOLERANCE.Location = New System.Drawing.Point(425, 124)
        Me.CONVTOLERANCE.Name = "CONVTOLERANCE"
        Me.CONVTOLERANCE.Size = New System.Drawing.Size(73, 19)
        Me.CONVTOLERANCE.TabIndex = 49
        Me.CONVTOLERANCE.Text = "Tolerance"
        '
        'ConsolidateRate
        '
        Me.ConsolidateRate.Location = New System.Drawing.Point(425, 150)
        Me.ConsolidateRate.Name = "ConsolidateRate"
        Me.ConsolidateRate.Size = New System.Drawing.Size(95, 19)
        Me.ConsolidateRate.TabIndex = 50
        Me.ConsolidateRate.Text = "Consolidate Rate"
        '
        'BalanceBy
        '
        Me.BalanceBy.Location = New System.Drawing.Point(425, 183)
        Me.BalanceBy.Name = "BalanceBy"
        Me.BalanceBy.Size = New System.Drawing.Size(115, 19)
        Me.BalanceBy.TabIndex = 51
        Me.BalanceBy.Text = "Balance By"
        '
        'SEQUENCEND
        '
        Me.SEQUENCEND.Location = New System.Drawing.Point(428, 44)
        Me.SEQUENCEND.Name = "SEQUENCEND"
        Me.SEQUENCEND.Size = New System.Drawing.Size(59, 19)
        Me.SEQUENCEND.TabIndex = 52
        Me.SEQUENCEND.Text = "Sequence"
        '
        'DAYBOOKND
        '
        Me.DAYBOOKND.Location = New System.Drawing.Point(428, 69)
        Me.DAYBOOKND.Name = "DAYBOOKND"
        Me.DAYBOOKND.Size = New System.Drawing.Size(55, 19)
        Me.DAYBOOKND.TabIndex = 53
        Me.DAYBOOKND.Text = "DayBook"
        '
        'TAXND
        '
        Me.TAXND.Location = New System.Drawing.Point(428, 96)
        Me.TAXND.Name = "TAXND"
        Me.TAXND.Size = New System.Drawing.Size(27, 19)
        Me.TAXND.TabIndex = 54
        Me.TAXND.Text = "Tax"
        '
        'PAYMENTTERMND
        '
        Me.PAYMENTTERMND.Location = New System.Drawing.Point(428, 122)
        Me.PAYMENTTERMND.Name = "PAYMENTTERMND"
        Me.PAYMENTTERMND.Size = New System.Drawing.Size(82, 19)
        Me.PAYMENTTERMND.TabIndex = 55
        Me.PAYMENTTERMND.Text = "Payment Term"
        '
        'DISCOUNTND
        '
        Me.DISCOUNTND.Location = New System.Drawing.Point(428, 148)
        Me.DISCOUNTND.Name = "DISCOUNTND"
        Me.DISCOUNTND.Size = New System.Drawing.Size(54, 19)
        Me.DISCOUNTND.TabIndex = 56
        Me.DISCOUNTND.Text = "Discount"
        '
        'PERIOD_DATE_CONTROL
        '
        Me.PERIOD_DATE_CONTROL.CustomStyle = "stTitle"
        Me.PERIOD_DATE_CONTROL.Location = New System.Drawing.Point(15, 53)
        Me.PERIOD_DATE_CONTROL.Name = "PERIOD_DATE_CONTROL"
        Me.PERIOD_DATE_CONTROL.Size = New System.Drawing.Size(188, 27)
        Me.PERIOD_DATE_CONTROL.TabIndex = 110
        Me.PERIOD_DATE_CONTROL.Text = "Period - Date Control "
        '
        'ListingReport
        '
        Me.ListingReport.CustomStyle = "stTitle"
        Me.ListingReport.Location = New System.Drawing.Point(4, 2)
        Me.ListingReport.Name = "ListingReport"
        Me.ListingReport.Size = New System.Drawing.Size(128, 27)
        Me.ListingReport.TabIndex = 0
        Me.ListingReport.Text = "Listing Report"
        '
        'MULTICURRENCY
        '
        Me.MULTICURRENCY.CustomStyle = "stTitle"
        Me.MULTICURRENCY.Location = New System.Drawing.Point(416, 53)
        Me.MULTICURRENCY.Name = "MULTICURRENCY"
        Me.MULTICURRENCY.Size = New System.Drawing.Size(137, 27)
        Me.MULTICURRENCY.TabIndex = 114
        Me.MULTICURRENCY.Text = "Multi-Currency"
        '
        'USING_ANAL
        '
        Me.USING_ANAL.CustomStyle = "stTitle"
        Me.USING_ANAL.Location = New System.Drawing.Point(428, 3)
        Me.USING_ANAL.Name = "USING_ANAL"
        Me.USING_ANAL.Size = New System.Drawing.Size(223, 27)
        Me.USING_ANAL.TabIndex = 116
        Me.USING_ANAL.Text = "Use Analysis Category for"
        '
        'key
        '
        Me.key.Location = New System.Drawing.Point(702, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(59, 20)
        Me.key.TabIndex = 124
        '
        'SYSNUMBERING
        '
        Me.SYSNUMBERING.CustomStyle = "stTitle"
        Me.SYSNUMBERING.Location = New System.Drawing.Point(4, 126)
        Me.SYSNUMBERING.Name = "SYSNUMBERING"
        Me.SYSNUMBERING.Size = New System.Drawing.Size(178, 27)
        Me.SYSNUMBERING.TabIndex = 125
        Me.SYSNUMBERING.Text = "Systems Numbering"
        '
        'NextAllocationReferenceTextBox
        '
        Me.NextAllocationReferenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "NextAllocationReference", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.NextAllocationReferenceTextBox.Location = New System.Drawing.Point(249, 170)
        Me.NextAllocationReferenceTextBox.Name = "NextAllocationReferenceTextBox"
        Me.NextAllocationReferenceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NextAllocationReferenceTextBox.TabIndex = 3
        '
        'NEXTALLOCATIONREFERENCE
        '
        Me.NEXTALLOCATIONREFERENCE.Location = New System.Drawing.Point(26, 170)
        Me.NEXTALLOCATIONREFERENCE.Name = "NEXTALLOCATIONREFERENCE"
        Me.NEXTALLOCATIONREFERENCE.Size = New System.Drawing.Size(139, 19)
        Me.NEXTALLOCATIONREFERENCE.TabIndex = 46
        Me.NEXTALLOCATIONREFERENCE.Text = "Next Allocation Reference"
        '
        'CNLink
        '
        Me.CNLink.AutoSize = True
        Me.CNLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CNLink.BackColor = System.Drawing.Color.Transparent
        Me.CNLink.DescriptionLabel = Nothing
        Me.CNLink.LinkLabel = Nothing
        Me.CNLink.LinkSourceCode = "CN"
        Me.CNLink.LinkTextBox = Me.BaseAmountCodeTextBox
        Me.CNLink.Location = New System.Drawing.Point(713, 98)
        Me.CNLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CNLink.Name = "CNLink"
        Me.CNLink.Prompt = ""
        Me.CNLink.Size = New System.Drawing.Size(29, 22)
        Me.CNLink.TabIndex = 127
        Me.CNLink.TabStop = False
        '
        'KryptonCheckBox1
        '
        Me.KryptonCheckBox1.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.KryptonCheckBox1.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.LDBindingSource, "ForceJL", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.KryptonCheckBox1.Location = New System.Drawing.Point(317, 69)
        Me.KryptonCheckBox1.Name = "KryptonCheckBox1"
        Me.KryptonCheckBox1.Size = New System.Drawing.Size(28, 19)
        Me.KryptonCheckBox1.TabIndex = 1
        Me.KryptonCheckBox1.Text = "_"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "RD"
        Me.QueryLink1.LinkTextBox = Me.JLFormatTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(351, 44)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink1.TabIndex = 127
        Me.QueryLink1.TabStop = False
        '
        'RoughModeTextBox
        '
        Me.RoughModeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.RoughModeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "RoughMode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RoughModeTextBox.Location = New System.Drawing.Point(660, 243)
        Me.RoughModeTextBox.Name = "RoughModeTextBox"
        Me.RoughModeTextBox.Size = New System.Drawing.Size(49, 22)
        Me.RoughModeTextBox.TabIndex = 12
        '
        'RoughMode
        '
        Me.RoughMode.Location = New System.Drawing.Point(425, 244)
        Me.RoughMode.Name = "RoughMode"
        Me.RoughMode.Size = New System.Drawing.Size(108, 19)
        Me.RoughMode.TabIndex = 51
        Me.RoughMode.Text = "Rough Mode"
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoSize = True
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "NDT"
        Me.QueryLink2.LinkTextBox = Me.SequenceNDTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(715, 42)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink2.TabIndex = 127
        Me.QueryLink2.TabStop = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoSize = True
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Nothing
        Me.QueryLink3.LinkSourceCode = "NDT"
        Me.QueryLink3.LinkTextBox = Me.DayBookNDTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(715, 67)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink3.TabIndex = 127
        Me.QueryLink3.TabStop = False
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoSize = True
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Nothing
        Me.QueryLink4.LinkSourceCode = "NDT"
        Me.QueryLink4.LinkTextBox = Me.TaxNDTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(715, 93)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink4.TabIndex = 127
        Me.QueryLink4.TabStop = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoSize = True
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.LinkLabel = Nothing
        Me.QueryLink5.LinkSourceCode = "NDT"
        Me.QueryLink5.LinkTextBox = Me.PaymentTermNDTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(715, 120)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink5.TabIndex = 127
        Me.QueryLink5.TabStop = False
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoSize = True
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.LinkLabel = Nothing
        Me.QueryLink6.LinkSourceCode = "NDT"
        Me.QueryLink6.LinkTextBox = Me.DiscountNDTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(715, 146)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink6.TabIndex = 127
        Me.QueryLink6.TabStop = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(OtherAmountBalancingLabel)
        Me.KryptonPanel1.Controls.Add(Me.OtherAmountBalancingKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(BalanceByTCodeLabel)
        Me.KryptonPanel1.Controls.Add(Me.BalanceByTCodeKryptonTextBox)
        Me.KryptonPanel1.Controls.Add(Me.PERIOD_DATE_CONTROL)
        Me.KryptonPanel1.Controls.Add(Me.RoughModeTextBox)
        Me.KryptonPanel1.Controls.Add(Me.CNLink)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Controls.Add(Me.MULTICURRENCY)
        Me.KryptonPanel1.Controls.Add(Me.RoughMode)
        Me.KryptonPanel1.Controls.Add(Me.BalanceBy)
        Me.KryptonPanel1.Controls.Add(Me.ConsolidateRate)
        Me.KryptonPanel1.Controls.Add(Me.CONVTOLERANCE)
        Me.KryptonPanel1.Controls.Add(Me.TODATE)
        Me.KryptonPanel1.Controls.Add(Me.FROMDATE)
        Me.KryptonPanel1.Controls.Add(Me.TOPERIOD)
        Me.KryptonPanel1.Controls.Add(Me.FROMPERIOD)
        Me.KryptonPanel1.Controls.Add(Me.MAXPERIOD)
        Me.KryptonPanel1.Controls.Add(Me.CURRENTPERIOD)
        Me.KryptonPanel1.Controls.Add(Me.BaseAmount)
        Me.KryptonPanel1.Controls.Add(Me.DTB)
        Me.KryptonPanel1.Controls.Add(Me.DTBNameTextBox)
        Me.KryptonPanel1.Controls.Add(Me.BalanceByTextBox)
        Me.KryptonPanel1.Controls.Add(Me.ConsolidateRateTextBox)
        Me.KryptonPanel1.Controls.Add(Me.MaxPeriodTextBox)
        Me.KryptonPanel1.Controls.Add(Me.BaseAmountCodeTextBox)
        Me.KryptonPanel1.Controls.Add(Me.ConvToleranceTextBox)
        Me.KryptonPanel1.Controls.Add(Me.ToDateTextBox)
        Me.KryptonPanel1.Controls.Add(Me.FromDateTextBox)
        Me.KryptonPanel1.Controls.Add(Me.ToPeriodTextBox)
        Me.KryptonPanel1.Controls.Add(Me.FromPeriodTextBox)
        Me.KryptonPanel1.Controls.Add(Me.CurrentPeriodTextBox)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(857, 310)
        Me.KryptonPanel1.TabIndex = 0
        '
        'OtherAmountBalancingKryptonTextBox
        '
        Me.OtherAmountBalancingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "OtherAmountBalancing", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OtherAmountBalancingKryptonTextBox.Location = New System.Drawing.Point(660, 271)
        Me.OtherAmountBalancingKryptonTextBox.Name = "OtherAmountBalancingKryptonTextBox"
        Me.OtherAmountBalancingKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.OtherAmountBalancingKryptonTextBox.TabIndex = 13
        '
        'BalanceByTCodeKryptonTextBox
        '
        Me.BalanceByTCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "BalanceByTCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BalanceByTCodeKryptonTextBox.Location = New System.Drawing.Point(660, 211)
        Me.BalanceByTCodeKryptonTextBox.Name = "BalanceByTCodeKryptonTextBox"
        Me.BalanceByTCodeKryptonTextBox.Size = New System.Drawing.Size(49, 22)
        Me.BalanceByTCodeKryptonTextBox.TabIndex = 11
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.AutoScroll = True
        Me.KryptonPanel2.Controls.Add(Me.ForceJSKryptonTextBox)
        Me.KryptonPanel2.Controls.Add(Me.KryptonCheckBox1)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink1)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink6)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink5)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink4)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink3)
        Me.KryptonPanel2.Controls.Add(Me.QueryLink2)
        Me.KryptonPanel2.Controls.Add(Me.NextAllocationReferenceTextBox)
        Me.KryptonPanel2.Controls.Add(Me.SYSNUMBERING)
        Me.KryptonPanel2.Controls.Add(Me.USING_ANAL)
        Me.KryptonPanel2.Controls.Add(Me.ListingReport)
        Me.KryptonPanel2.Controls.Add(Me.DISCOUNTND)
        Me.KryptonPanel2.Controls.Add(Me.PAYMENTTERMND)
        Me.KryptonPanel2.Controls.Add(Me.TAXND)
        Me.KryptonPanel2.Controls.Add(Me.DAYBOOKND)
        Me.KryptonPanel2.Controls.Add(Me.SEQUENCEND)
        Me.KryptonPanel2.Controls.Add(Me.FORCEJS)
        Me.KryptonPanel2.Controls.Add(Me.FORCEJL)
        Me.KryptonPanel2.Controls.Add(Me.NEXTALLOCATIONREFERENCE)
        Me.KryptonPanel2.Controls.Add(Me.JLFORMAT)
        Me.KryptonPanel2.Controls.Add(Me.JLFormatTextBox)
        Me.KryptonPanel2.Controls.Add(Me.TaxNDTextBox)
        Me.KryptonPanel2.Controls.Add(Me.PaymentTermNDTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DiscountNDTextBox)
        Me.KryptonPanel2.Controls.Add(Me.DayBookNDTextBox)
        Me.KryptonPanel2.Controls.Add(Me.SequenceNDTextBox)
        Me.KryptonPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(855, 206)
        Me.KryptonPanel2.TabIndex = 0
        '
        'ForceJSKryptonTextBox
        '
        Me.ForceJSKryptonTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ForceJSKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ForceJS", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForceJSKryptonTextBox.Location = New System.Drawing.Point(296, 98)
        Me.ForceJSKryptonTextBox.MaxLength = 1
        Me.ForceJSKryptonTextBox.Name = "ForceJSKryptonTextBox"
        Me.ForceJSKryptonTextBox.Size = New System.Drawing.Size(53, 22)
        Me.ForceJSKryptonTextBox.TabIndex = 2
        '
        'LDNavigator
        '
        Me.LDNavigator.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.LDNavigator.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.LDNavigator.Controls.Add(Me.navGeneral)
        Me.LDNavigator.Controls.Add(Me.navSequenceNumber)
        Me.LDNavigator.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LDNavigator.Location = New System.Drawing.Point(0, 310)
        Me.LDNavigator.Name = "LDNavigator"
        Me.LDNavigator.SelectedIndex = 0
        Me.LDNavigator.Size = New System.Drawing.Size(857, 237)
        Me.LDNavigator.TabIndex = 1
        Me.LDNavigator.Text = "KryptonNavigator1"
        '
        'navGeneral
        '
        Me.navGeneral.Controls.Add(Me.KryptonPanel2)
        Me.navGeneral.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navGeneral.Location = New System.Drawing.Point(0, 0)
        Me.navGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navGeneral.Name = "navGeneral"
        Me.navGeneral.Size = New System.Drawing.Size(849, 220)
        Me.navGeneral.TabIndex = 0
        Me.navGeneral.Text = "General"
        '
        'navSequenceNumber
        '
        Me.navSequenceNumber.Controls.Add(Me.QueryLink10)
        Me.navSequenceNumber.Controls.Add(Me.QueryLink9)
        Me.navSequenceNumber.Controls.Add(Me.QueryLink8)
        Me.navSequenceNumber.Controls.Add(Me.QueryLink7)
        Me.navSequenceNumber.Controls.Add(GpSequenceLabel)
        Me.navSequenceNumber.Controls.Add(Me.GpSequenceTextBox)
        Me.navSequenceNumber.Controls.Add(GdSequenceLabel)
        Me.navSequenceNumber.Controls.Add(Me.GdSequenceTextBox)
        Me.navSequenceNumber.Controls.Add(CdSequenceLabel)
        Me.navSequenceNumber.Controls.Add(Me.CdSequenceTextBox)
        Me.navSequenceNumber.Controls.Add(DiSequenceLabel)
        Me.navSequenceNumber.Controls.Add(Me.DiSequenceTextBox)
        Me.navSequenceNumber.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.navSequenceNumber.Location = New System.Drawing.Point(0, 0)
        Me.navSequenceNumber.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSequenceNumber.Name = "navSequenceNumber"
        Me.navSequenceNumber.Size = New System.Drawing.Size(849, 220)
        Me.navSequenceNumber.TabIndex = 1
        Me.navSequenceNumber.Text = "Sequence Numbers"
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoSize = True
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.LinkLabel = Nothing
        Me.QueryLink10.LinkSourceCode = "SN"
        Me.QueryLink10.LinkTextBox = Me.GpSequenceTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(349, 114)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink10.TabIndex = 128
        Me.QueryLink10.TabStop = False
        '
        'GpSequenceTextBox
        '
        Me.GpSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "GpSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GpSequenceTextBox.Location = New System.Drawing.Point(243, 114)
        Me.GpSequenceTextBox.Name = "GpSequenceTextBox"
        Me.GpSequenceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GpSequenceTextBox.TabIndex = 3
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoSize = True
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.LinkLabel = Nothing
        Me.QueryLink9.LinkSourceCode = "SN"
        Me.QueryLink9.LinkTextBox = Me.GdSequenceTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(349, 86)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink9.TabIndex = 128
        Me.QueryLink9.TabStop = False
        '
        'GdSequenceTextBox
        '
        Me.GdSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "GdSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.GdSequenceTextBox.Location = New System.Drawing.Point(243, 86)
        Me.GdSequenceTextBox.Name = "GdSequenceTextBox"
        Me.GdSequenceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.GdSequenceTextBox.TabIndex = 2
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoSize = True
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.LinkLabel = Nothing
        Me.QueryLink8.LinkSourceCode = "SN"
        Me.QueryLink8.LinkTextBox = Me.CdSequenceTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(349, 58)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink8.TabIndex = 128
        Me.QueryLink8.TabStop = False
        '
        'CdSequenceTextBox
        '
        Me.CdSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "CdSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CdSequenceTextBox.Location = New System.Drawing.Point(243, 58)
        Me.CdSequenceTextBox.Name = "CdSequenceTextBox"
        Me.CdSequenceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CdSequenceTextBox.TabIndex = 1
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoSize = True
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "SN"
        Me.QueryLink7.LinkTextBox = Me.DiSequenceTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(349, 30)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(29, 22)
        Me.QueryLink7.TabIndex = 128
        Me.QueryLink7.TabStop = False
        '
        'DiSequenceTextBox
        '
        Me.DiSequenceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "DiSequence", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DiSequenceTextBox.Location = New System.Drawing.Point(243, 30)
        Me.DiSequenceTextBox.Name = "DiSequenceTextBox"
        Me.DiSequenceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DiSequenceTextBox.TabIndex = 0
        '
        'LDUI
        '
        Me.Size = New System.Drawing.Size(859, 634)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel2.ResumeLayout(False)
        Me.LDNavigator.ResumeLayout(False)
        Me.navGeneral.ResumeLayout(False)
        Me.navSequenceNumber.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CurrentPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ToDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DiscountNDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DayBookNDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SequenceNDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseAmountCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvToleranceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TaxNDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PaymentTermNDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaxPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JLFormatTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BalanceByTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConsolidateRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DTBNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DISCOUNTND As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PAYMENTTERMND As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TAXND As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DAYBOOKND As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SEQUENCEND As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BalanceBy As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConsolidateRate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CONVTOLERANCE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FORCEJS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FORCEJL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JLFORMAT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TODATE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMDATE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TOPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MAXPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CURRENTPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseAmount As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DTB As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PERIOD_DATE_CONTROL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents USING_ANAL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MULTICURRENCY As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ListingReport As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents SYSNUMBERING As Gizmox.WebGUI.Forms.Label
    Friend WithEvents NextAllocationReferenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents NEXTALLOCATIONREFERENCE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CNLink As velvatix.UI.QueryLink
    Friend WithEvents KryptonCheckBox1 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents RoughModeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RoughMode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents LDNavigator As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents navGeneral As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents navSequenceNumber As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents KryptonPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents KryptonPanel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CdSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DiSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GpSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GdSequenceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents ForceJSKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OtherAmountBalancingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BalanceByTCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
End Class
End Namespace
