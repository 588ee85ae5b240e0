Namespace PI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BDICUI
    Inherits UI.UIGenPart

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
        Me.RvsIssuingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.RvsReceivingLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CurrentPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.DTBNameTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.FromDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DefaultStkTakeCycleTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AllocationTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StkTakePerYearTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StkTakeToleranceTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StkTakeApprovalTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MaxPeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PERIOD_DATE_CONTROL = New Gizmox.WebGUI.Forms.Label()
        Me.TODATE = New Gizmox.WebGUI.Forms.Label()
        Me.FROMDATE = New Gizmox.WebGUI.Forms.Label()
        Me.TOPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.FROMPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.MAXPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.CURRENTPERIOD = New Gizmox.WebGUI.Forms.Label()
        Me.DTB = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label()
        Me.IntegerQty = New Gizmox.WebGUI.Forms.Label()
        Me.AllocationType = New Gizmox.WebGUI.Forms.Label()
        Me.LockBalance = New Gizmox.WebGUI.Forms.Label()
        Me.DefaultStkTakeCycle = New Gizmox.WebGUI.Forms.Label()
        Me.StkTakePerYear = New Gizmox.WebGUI.Forms.Label()
        Me.StkTakeTolerance = New Gizmox.WebGUI.Forms.Label()
        Me.StkTakeApproval = New Gizmox.WebGUI.Forms.Label()
        Me.PhysicalCountSetting = New Gizmox.WebGUI.Forms.Label()
        Me.Misc = New Gizmox.WebGUI.Forms.Label()
        Me.LedgerPostingMode = New Gizmox.WebGUI.Forms.Label()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.LockBalanceKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.IntegerQtyKryptonCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PostManual = New Gizmox.WebGUI.Forms.RadioButton()
        Me.PostImmediately = New Gizmox.WebGUI.Forms.RadioButton()
        Me.HoldImmediately = New Gizmox.WebGUI.Forms.RadioButton()
        Me.PostRoughImmediately = New Gizmox.WebGUI.Forms.RadioButton()
        Me.RvsIssuingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RvsReceivingKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.RvsIssuingLink = New velvatix.UI.QueryLink()
        Me.RvsReceivingLink = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.BDBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.RvsReceivingLink)
        Me.WP.Controls.Add(Me.RvsIssuingLink)
        Me.WP.Controls.Add(Me.RvsReceivingLabel)
        Me.WP.Controls.Add(Me.RvsReceivingKryptonTextBox)
        Me.WP.Controls.Add(Me.RvsIssuingLabel)
        Me.WP.Controls.Add(Me.RvsIssuingKryptonTextBox)
        Me.WP.Controls.Add(Me.PostRoughImmediately)
        Me.WP.Controls.Add(Me.HoldImmediately)
        Me.WP.Controls.Add(Me.PostImmediately)
        Me.WP.Controls.Add(Me.PostManual)
        Me.WP.Controls.Add(Me.IntegerQtyKryptonCheckBox)
        Me.WP.Controls.Add(Me.LockBalanceKryptonCheckBox)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.Misc)
        Me.WP.Controls.Add(Me.PhysicalCountSetting)
        Me.WP.Controls.Add(Me.StkTakeApproval)
        Me.WP.Controls.Add(Me.LockBalance)
        Me.WP.Controls.Add(Me.StkTakeTolerance)
        Me.WP.Controls.Add(Me.AllocationType)
        Me.WP.Controls.Add(Me.StkTakePerYear)
        Me.WP.Controls.Add(Me.IntegerQty)
        Me.WP.Controls.Add(Me.DefaultStkTakeCycle)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.LedgerPostingMode)
        Me.WP.Controls.Add(Me.PERIOD_DATE_CONTROL)
        Me.WP.Controls.Add(Me.TODATE)
        Me.WP.Controls.Add(Me.FROMDATE)
        Me.WP.Controls.Add(Me.TOPERIOD)
        Me.WP.Controls.Add(Me.FROMPERIOD)
        Me.WP.Controls.Add(Me.MAXPERIOD)
        Me.WP.Controls.Add(Me.CURRENTPERIOD)
        Me.WP.Controls.Add(Me.DTB)
        Me.WP.Controls.Add(Me.MaxPeriodTextBox)
        Me.WP.Controls.Add(Me.StkTakeApprovalTextBox)
        Me.WP.Controls.Add(Me.StkTakeToleranceTextBox)
        Me.WP.Controls.Add(Me.StkTakePerYearTextBox)
        Me.WP.Controls.Add(Me.AllocationTypeTextBox)
        Me.WP.Controls.Add(Me.DefaultStkTakeCycleTextBox)
        Me.WP.Controls.Add(Me.ConvCodeTextBox)
        Me.WP.Controls.Add(Me.ToDateTextBox)
        Me.WP.Controls.Add(Me.FromDateTextBox)
        Me.WP.Controls.Add(Me.ToPeriodTextBox)
        Me.WP.Controls.Add(Me.FromPeriodTextBox)
        Me.WP.Controls.Add(Me.CurrentPeriodTextBox)
        Me.WP.Size = New System.Drawing.Size(867, 523)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(869, 600)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'RvsIssuingLabel
        '
        Me.RvsIssuingLabel.AutoSize = True
        Me.RvsIssuingLabel.Location = New System.Drawing.Point(473, 342)
        Me.RvsIssuingLabel.Name = "RvsIssuingLabel"
        Me.RvsIssuingLabel.Size = New System.Drawing.Size(68, 19)
        Me.RvsIssuingLabel.TabIndex = 123
        Me.RvsIssuingLabel.Text = "Rvs Issuing:"
        '
        'RvsReceivingLabel
        '
        Me.RvsReceivingLabel.AutoSize = True
        Me.RvsReceivingLabel.Location = New System.Drawing.Point(473, 370)
        Me.RvsReceivingLabel.Name = "RvsReceivingLabel"
        Me.RvsReceivingLabel.Size = New System.Drawing.Size(81, 19)
        Me.RvsReceivingLabel.TabIndex = 124
        Me.RvsReceivingLabel.Text = "Rvs Receiving:"
        '
        'CurrentPeriodTextBox
        '
        Me.CurrentPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "CurrentPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CurrentPeriodTextBox.Location = New System.Drawing.Point(280, 144)
        Me.CurrentPeriodTextBox.Name = "CurrentPeriodTextBox"
        Me.CurrentPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CurrentPeriodTextBox.TabIndex = 2
        '
        'BDBindingSource
        '
        Me.BDBindingSource.DataSource = GetType(velvatix.BO.PI.BD)
        '
        'DTBNameTextBox
        '
        Me.DTBNameTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "DTBName", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DTBNameTextBox.Location = New System.Drawing.Point(15, 7)
        Me.DTBNameTextBox.Name = "DTBNameTextBox"
        Me.DTBNameTextBox.Size = New System.Drawing.Size(211, 22)
        Me.DTBNameTextBox.TabIndex = 0
        '
        'FromPeriodTextBox
        '
        Me.FromPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "FromPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromPeriodTextBox.Location = New System.Drawing.Point(280, 175)
        Me.FromPeriodTextBox.Name = "FromPeriodTextBox"
        Me.FromPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromPeriodTextBox.TabIndex = 3
        '
        'ToPeriodTextBox
        '
        Me.ToPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "ToPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToPeriodTextBox.Location = New System.Drawing.Point(280, 201)
        Me.ToPeriodTextBox.Name = "ToPeriodTextBox"
        Me.ToPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToPeriodTextBox.TabIndex = 4
        '
        'FromDateTextBox
        '
        Me.FromDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "FromDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromDateTextBox.Location = New System.Drawing.Point(280, 227)
        Me.FromDateTextBox.Name = "FromDateTextBox"
        Me.FromDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromDateTextBox.TabIndex = 5
        '
        'ToDateTextBox
        '
        Me.ToDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "ToDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToDateTextBox.Location = New System.Drawing.Point(280, 253)
        Me.ToDateTextBox.Name = "ToDateTextBox"
        Me.ToDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToDateTextBox.TabIndex = 6
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(703, 411)
        Me.ConvCodeTextBox.MaxLength = 2
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvCodeTextBox.TabIndex = 17
        '
        'DefaultStkTakeCycleTextBox
        '
        Me.DefaultStkTakeCycleTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "DefaultStkTakeCycle", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DefaultStkTakeCycleTextBox.Location = New System.Drawing.Point(280, 409)
        Me.DefaultStkTakeCycleTextBox.Name = "DefaultStkTakeCycleTextBox"
        Me.DefaultStkTakeCycleTextBox.Size = New System.Drawing.Size(100, 22)
        Me.DefaultStkTakeCycleTextBox.TabIndex = 11
        '
        'AllocationTypeTextBox
        '
        Me.AllocationTypeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AllocationTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "AllocationType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AllocationTypeTextBox.Location = New System.Drawing.Point(703, 463)
        Me.AllocationTypeTextBox.MaxLength = 1
        Me.AllocationTypeTextBox.Name = "AllocationTypeTextBox"
        Me.AllocationTypeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.AllocationTypeTextBox.TabIndex = 19
        '
        'StkTakePerYearTextBox
        '
        Me.StkTakePerYearTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "StkTakePerYear", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StkTakePerYearTextBox.Location = New System.Drawing.Point(280, 435)
        Me.StkTakePerYearTextBox.Name = "StkTakePerYearTextBox"
        Me.StkTakePerYearTextBox.Size = New System.Drawing.Size(100, 22)
        Me.StkTakePerYearTextBox.TabIndex = 12
        '
        'StkTakeToleranceTextBox
        '
        Me.StkTakeToleranceTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "StkTakeTolerance", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StkTakeToleranceTextBox.Location = New System.Drawing.Point(280, 461)
        Me.StkTakeToleranceTextBox.Name = "StkTakeToleranceTextBox"
        Me.StkTakeToleranceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.StkTakeToleranceTextBox.TabIndex = 13
        '
        'StkTakeApprovalTextBox
        '
        Me.StkTakeApprovalTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.StkTakeApprovalTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "StkTakeApproval", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.StkTakeApprovalTextBox.Location = New System.Drawing.Point(325, 487)
        Me.StkTakeApprovalTextBox.MaxLength = 1
        Me.StkTakeApprovalTextBox.Name = "StkTakeApprovalTextBox"
        Me.StkTakeApprovalTextBox.Size = New System.Drawing.Size(55, 22)
        Me.StkTakeApprovalTextBox.TabIndex = 14
        '
        'MaxPeriodTextBox
        '
        Me.MaxPeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "MaxPeriod", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaxPeriodTextBox.Location = New System.Drawing.Point(280, 118)
        Me.MaxPeriodTextBox.Name = "MaxPeriodTextBox"
        Me.MaxPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaxPeriodTextBox.TabIndex = 1
        '
        'PERIOD_DATE_CONTROL
        '
        Me.PERIOD_DATE_CONTROL.AutoSize = True
        Me.PERIOD_DATE_CONTROL.CustomStyle = "stTitle"
        Me.PERIOD_DATE_CONTROL.Location = New System.Drawing.Point(29, 73)
        Me.PERIOD_DATE_CONTROL.Name = "PERIOD_DATE_CONTROL"
        Me.PERIOD_DATE_CONTROL.Size = New System.Drawing.Size(188, 27)
        Me.PERIOD_DATE_CONTROL.TabIndex = 119
        Me.PERIOD_DATE_CONTROL.Text = "Period - Date Control "
        '
        'TODATE
        '
        Me.TODATE.AutoSize = True
        Me.TODATE.Location = New System.Drawing.Point(37, 260)
        Me.TODATE.Name = "TODATE"
        Me.TODATE.Size = New System.Drawing.Size(15, 19)
        Me.TODATE.TabIndex = 118
        Me.TODATE.Text = ".."
        '
        'FROMDATE
        '
        Me.FROMDATE.AutoSize = True
        Me.FROMDATE.Location = New System.Drawing.Point(37, 234)
        Me.FROMDATE.Name = "FROMDATE"
        Me.FROMDATE.Size = New System.Drawing.Size(64, 19)
        Me.FROMDATE.TabIndex = 117
        Me.FROMDATE.Text = "Open Date"
        '
        'TOPERIOD
        '
        Me.TOPERIOD.AutoSize = True
        Me.TOPERIOD.Location = New System.Drawing.Point(37, 200)
        Me.TOPERIOD.Name = "TOPERIOD"
        Me.TOPERIOD.Size = New System.Drawing.Size(15, 19)
        Me.TOPERIOD.TabIndex = 116
        Me.TOPERIOD.Text = ".."
        '
        'FROMPERIOD
        '
        Me.FROMPERIOD.AutoSize = True
        Me.FROMPERIOD.Location = New System.Drawing.Point(37, 174)
        Me.FROMPERIOD.Name = "FROMPERIOD"
        Me.FROMPERIOD.Size = New System.Drawing.Size(73, 19)
        Me.FROMPERIOD.TabIndex = 115
        Me.FROMPERIOD.Text = "Open Period "
        '
        'MAXPERIOD
        '
        Me.MAXPERIOD.AutoSize = True
        Me.MAXPERIOD.Location = New System.Drawing.Point(37, 118)
        Me.MAXPERIOD.Name = "MAXPERIOD"
        Me.MAXPERIOD.Size = New System.Drawing.Size(131, 19)
        Me.MAXPERIOD.TabIndex = 114
        Me.MAXPERIOD.Text = "Number of Periods/Year"
        '
        'CURRENTPERIOD
        '
        Me.CURRENTPERIOD.AutoSize = True
        Me.CURRENTPERIOD.Location = New System.Drawing.Point(37, 146)
        Me.CURRENTPERIOD.Name = "CURRENTPERIOD"
        Me.CURRENTPERIOD.Size = New System.Drawing.Size(137, 19)
        Me.CURRENTPERIOD.TabIndex = 113
        Me.CURRENTPERIOD.Text = "Current Period "
        '
        'DTB
        '
        Me.DTB.AutoSize = True
        Me.DTB.Location = New System.Drawing.Point(33, 37)
        Me.DTB.Name = "DTB"
        Me.DTB.Size = New System.Drawing.Size(76, 19)
        Me.DTB.TabIndex = 112
        Me.DTB.Text = "Business Unit"
        '
        'ConvCode
        '
        Me.ConvCode.AutoSize = True
        Me.ConvCode.Location = New System.Drawing.Point(476, 412)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(144, 19)
        Me.ConvCode.TabIndex = 121
        Me.ConvCode.Text = "Conversion Code"
        '
        'IntegerQty
        '
        Me.IntegerQty.AutoSize = True
        Me.IntegerQty.Location = New System.Drawing.Point(476, 438)
        Me.IntegerQty.Name = "IntegerQty"
        Me.IntegerQty.Size = New System.Drawing.Size(92, 19)
        Me.IntegerQty.TabIndex = 121
        Me.IntegerQty.Text = "Integer Quantity"
        '
        'AllocationType
        '
        Me.AllocationType.AutoSize = True
        Me.AllocationType.Location = New System.Drawing.Point(476, 464)
        Me.AllocationType.Name = "AllocationType"
        Me.AllocationType.Size = New System.Drawing.Size(163, 19)
        Me.AllocationType.TabIndex = 121
        Me.AllocationType.Text = "Allocation Type"
        '
        'LockBalance
        '
        Me.LockBalance.AutoSize = True
        Me.LockBalance.Location = New System.Drawing.Point(476, 489)
        Me.LockBalance.Name = "LockBalance"
        Me.LockBalance.Size = New System.Drawing.Size(74, 19)
        Me.LockBalance.TabIndex = 121
        Me.LockBalance.Text = "Lock Balance"
        '
        'DefaultStkTakeCycle
        '
        Me.DefaultStkTakeCycle.AutoSize = True
        Me.DefaultStkTakeCycle.Location = New System.Drawing.Point(37, 412)
        Me.DefaultStkTakeCycle.Name = "DefaultStkTakeCycle"
        Me.DefaultStkTakeCycle.Size = New System.Drawing.Size(121, 19)
        Me.DefaultStkTakeCycle.TabIndex = 121
        Me.DefaultStkTakeCycle.Text = "Default Stk Take Cycle"
        '
        'StkTakePerYear
        '
        Me.StkTakePerYear.AutoSize = True
        Me.StkTakePerYear.Location = New System.Drawing.Point(37, 438)
        Me.StkTakePerYear.Name = "StkTakePerYear"
        Me.StkTakePerYear.Size = New System.Drawing.Size(96, 19)
        Me.StkTakePerYear.TabIndex = 121
        Me.StkTakePerYear.Text = "Stk Take Per Year"
        '
        'StkTakeTolerance
        '
        Me.StkTakeTolerance.AutoSize = True
        Me.StkTakeTolerance.Location = New System.Drawing.Point(37, 464)
        Me.StkTakeTolerance.Name = "StkTakeTolerance"
        Me.StkTakeTolerance.Size = New System.Drawing.Size(104, 19)
        Me.StkTakeTolerance.TabIndex = 121
        Me.StkTakeTolerance.Text = "Stk Take Tolerance"
        '
        'StkTakeApproval
        '
        Me.StkTakeApproval.AutoSize = True
        Me.StkTakeApproval.Location = New System.Drawing.Point(37, 489)
        Me.StkTakeApproval.Name = "StkTakeApproval"
        Me.StkTakeApproval.Size = New System.Drawing.Size(158, 19)
        Me.StkTakeApproval.TabIndex = 121
        Me.StkTakeApproval.Text = "Stk Take Approval"
        '
        'PhysicalCountSetting
        '
        Me.PhysicalCountSetting.AutoSize = True
        Me.PhysicalCountSetting.CustomStyle = "stTitle"
        Me.PhysicalCountSetting.Location = New System.Drawing.Point(33, 363)
        Me.PhysicalCountSetting.Name = "PhysicalCountSetting"
        Me.PhysicalCountSetting.Size = New System.Drawing.Size(197, 27)
        Me.PhysicalCountSetting.TabIndex = 122
        Me.PhysicalCountSetting.Text = "Physical Count Setting"
        '
        'Misc
        '
        Me.Misc.AutoSize = True
        Me.Misc.CustomStyle = "stTitle"
        Me.Misc.Location = New System.Drawing.Point(465, 289)
        Me.Misc.Name = "Misc"
        Me.Misc.Size = New System.Drawing.Size(119, 27)
        Me.Misc.TabIndex = 122
        Me.Misc.Text = "Misc. Setting"
        '
        'LedgerPostingMode
        '
        Me.LedgerPostingMode.AutoSize = True
        Me.LedgerPostingMode.CustomStyle = "stTitle"
        Me.LedgerPostingMode.Location = New System.Drawing.Point(465, 75)
        Me.LedgerPostingMode.Name = "LedgerPostingMode"
        Me.LedgerPostingMode.Size = New System.Drawing.Size(189, 27)
        Me.LedgerPostingMode.TabIndex = 119
        Me.LedgerPostingMode.Text = "Ledger Posting Mode"
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.DTBNameTextBox)
        Me.readonly1.Location = New System.Drawing.Point(226, 26)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(307, 43)
        Me.readonly1.TabIndex = 0
        '
        'LockBalanceKryptonCheckBox
        '
        Me.LockBalanceKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.LockBalanceKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.BDBindingSource, "LockBalance", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LockBalanceKryptonCheckBox.Location = New System.Drawing.Point(775, 491)
        Me.LockBalanceKryptonCheckBox.Name = "LockBalanceKryptonCheckBox"
        Me.LockBalanceKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.LockBalanceKryptonCheckBox.TabIndex = 20
        Me.LockBalanceKryptonCheckBox.Text = "_"
        '
        'IntegerQtyKryptonCheckBox
        '
        Me.IntegerQtyKryptonCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.IntegerQtyKryptonCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.BDBindingSource, "IntegerQty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.IntegerQtyKryptonCheckBox.Location = New System.Drawing.Point(775, 438)
        Me.IntegerQtyKryptonCheckBox.Name = "IntegerQtyKryptonCheckBox"
        Me.IntegerQtyKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.IntegerQtyKryptonCheckBox.TabIndex = 18
        Me.IntegerQtyKryptonCheckBox.Text = "_"
        '
        'PostManual
        '
        Me.PostManual.AutoSize = True
        Me.PostManual.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.BDBindingSource, "LedgerPost_Manual", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PostManual.Location = New System.Drawing.Point(485, 118)
        Me.PostManual.Name = "PostManual"
        Me.PostManual.Size = New System.Drawing.Size(84, 19)
        Me.PostManual.TabIndex = 7
        Me.PostManual.Text = "Post Manual"
        '
        'PostImmediately
        '
        Me.PostImmediately.AutoSize = True
        Me.PostImmediately.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.BDBindingSource, "LedgerPost_Immediately", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PostImmediately.Location = New System.Drawing.Point(692, 118)
        Me.PostImmediately.Name = "PostImmediately"
        Me.PostImmediately.Size = New System.Drawing.Size(109, 19)
        Me.PostImmediately.TabIndex = 9
        Me.PostImmediately.Text = "Post Immediately"
        '
        'HoldImmediately
        '
        Me.HoldImmediately.AutoSize = True
        Me.HoldImmediately.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.BDBindingSource, "LedgerHold_Immediately", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.HoldImmediately.Location = New System.Drawing.Point(485, 147)
        Me.HoldImmediately.Name = "HoldImmediately"
        Me.HoldImmediately.Size = New System.Drawing.Size(111, 19)
        Me.HoldImmediately.TabIndex = 8
        Me.HoldImmediately.Text = "Hold Immediately"
        '
        'PostRoughImmediately
        '
        Me.PostRoughImmediately.AutoSize = True
        Me.PostRoughImmediately.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Checked", Me.BDBindingSource, "LedgerPostRough_Immediately", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PostRoughImmediately.Location = New System.Drawing.Point(692, 147)
        Me.PostRoughImmediately.Name = "PostRoughImmediately"
        Me.PostRoughImmediately.Size = New System.Drawing.Size(145, 19)
        Me.PostRoughImmediately.TabIndex = 10
        Me.PostRoughImmediately.Text = "Post Rough Immediately"
        '
        'RvsIssuingKryptonTextBox
        '
        Me.RvsIssuingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "RvsIssuing", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RvsIssuingKryptonTextBox.Location = New System.Drawing.Point(703, 342)
        Me.RvsIssuingKryptonTextBox.Name = "RvsIssuingKryptonTextBox"
        Me.RvsIssuingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RvsIssuingKryptonTextBox.TabIndex = 15
        '
        'RvsReceivingKryptonTextBox
        '
        Me.RvsReceivingKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.BDBindingSource, "RvsReceiving", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RvsReceivingKryptonTextBox.Location = New System.Drawing.Point(703, 370)
        Me.RvsReceivingKryptonTextBox.Name = "RvsReceivingKryptonTextBox"
        Me.RvsReceivingKryptonTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RvsReceivingKryptonTextBox.TabIndex = 16
        '
        'RvsIssuingLink
        '
        Me.RvsIssuingLink.AutoSize = True
        Me.RvsIssuingLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RvsIssuingLink.BackColor = System.Drawing.Color.Transparent
        Me.RvsIssuingLink.DescriptionLabel = Nothing
        Me.RvsIssuingLink.LinkLabel = Nothing
        Me.RvsIssuingLink.LinkSourceCode = "MD"
        Me.RvsIssuingLink.LinkTextBox = Me.RvsIssuingKryptonTextBox
        Me.RvsIssuingLink.Location = New System.Drawing.Point(808, 342)
        Me.RvsIssuingLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RvsIssuingLink.Name = "RvsIssuingLink"
        Me.RvsIssuingLink.Prompt = "Select Journal Type"
        Me.RvsIssuingLink.Size = New System.Drawing.Size(29, 26)
        Me.RvsIssuingLink.TabIndex = 126
        Me.RvsIssuingLink.TabStop = False
        '
        'RvsReceivingLink
        '
        Me.RvsReceivingLink.AutoSize = True
        Me.RvsReceivingLink.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.RvsReceivingLink.BackColor = System.Drawing.Color.Transparent
        Me.RvsReceivingLink.DescriptionLabel = Nothing
        Me.RvsReceivingLink.LinkLabel = Nothing
        Me.RvsReceivingLink.LinkSourceCode = "MD"
        Me.RvsReceivingLink.LinkTextBox = Me.RvsReceivingKryptonTextBox
        Me.RvsReceivingLink.Location = New System.Drawing.Point(808, 366)
        Me.RvsReceivingLink.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.RvsReceivingLink.Name = "RvsReceivingLink"
        Me.RvsReceivingLink.Prompt = "Select Journal Type"
        Me.RvsReceivingLink.Size = New System.Drawing.Size(29, 26)
        Me.RvsReceivingLink.TabIndex = 126
        Me.RvsReceivingLink.TabStop = False
        '
        'BDICUI
        '
        Me.Size = New System.Drawing.Size(869, 600)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.BDBindingSource, ComponentModel.ISupportInitialize).EndInit()
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CurrentPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BDBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents DTBNameTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaxPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StkTakeApprovalTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StkTakeToleranceTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents StkTakePerYearTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AllocationTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DefaultStkTakeCycleTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromPeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PERIOD_DATE_CONTROL As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TODATE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMDATE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TOPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents MAXPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CURRENTPERIOD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DTB As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LockBalance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AllocationType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents IntegerQty As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StkTakeApproval As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StkTakeTolerance As Gizmox.WebGUI.Forms.Label
    Friend WithEvents StkTakePerYear As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DefaultStkTakeCycle As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Misc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PhysicalCountSetting As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LedgerPostingMode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents IntegerQtyKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents LockBalanceKryptonCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PostImmediately As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents PostManual As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents PostRoughImmediately As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents HoldImmediately As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents RvsReceivingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RvsIssuingKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents RvsReceivingLink As velvatix.UI.QueryLink
    Friend WithEvents RvsIssuingLink As velvatix.UI.QueryLink
    Friend WithEvents RvsReceivingLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents RvsIssuingLabel As Gizmox.WebGUI.Forms.Label

End Class
End Namespace
