Namespace FA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RGUI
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
        Me.CurrentPeriodTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.LDBindingSource = New Global.Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.FromPeriodTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ToPeriodTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.FromDateTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ToDateTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ConvToleranceTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.BaseAmountCodeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ForceJLCheckBox = New Global.Gizmox.WebGUI.Forms.CheckBox()
        Me.ForceJSCheckBox = New Global.Gizmox.WebGUI.Forms.CheckBox()
        Me.JLFormatTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.MaxPeriodTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.ConsolidateRateTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.DTBNameTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.DTB = New Global.Gizmox.WebGUI.Forms.Label()
        Me.BASEAMOUNT = New Global.Gizmox.WebGUI.Forms.Label()
        Me.CURRENTPERIOD = New Global.Gizmox.WebGUI.Forms.Label()
        Me.MAXPERIOD = New Global.Gizmox.WebGUI.Forms.Label()
        Me.FROMPERIOD = New Global.Gizmox.WebGUI.Forms.Label()
        Me.TOPERIOD = New Global.Gizmox.WebGUI.Forms.Label()
        Me.FROMDATE = New Global.Gizmox.WebGUI.Forms.Label()
        Me.TODATE = New Global.Gizmox.WebGUI.Forms.Label()
        Me.JLFORMAT = New Global.Gizmox.WebGUI.Forms.Label()
        Me.FORCEJL = New Global.Gizmox.WebGUI.Forms.Label()
        Me.FORCEJS = New Global.Gizmox.WebGUI.Forms.Label()
        Me.CONVTOLERANCE = New Global.Gizmox.WebGUI.Forms.Label()
        Me.CONSOLIDATERATE = New Global.Gizmox.WebGUI.Forms.Label()
        Me.PERIOD_DATE_CONTROL = New Global.Gizmox.WebGUI.Forms.Label()
        Me.LISTINGREPORT = New Global.Gizmox.WebGUI.Forms.Label()
        Me.MULTICURRENCY = New Global.Gizmox.WebGUI.Forms.Label()
        Me.key = New Global.Gizmox.WebGUI.Forms.Panel()
        Me.CNLink = New velvatix.UI.QueryLink()
        Me.ExcludeFinalValueCheckBox = New Global.Gizmox.WebGUI.Forms.CheckBox()
        Me.RatioCodeTextBox = New Global.Gizmox.WebGUI.Forms.TextBox()
        Me.RatioCode = New Global.Gizmox.WebGUI.Forms.Label()
        Me.ExcludeFinalValue = New Global.Gizmox.WebGUI.Forms.Label()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox = New Global.Gizmox.WebGUI.Forms.CheckBox()
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod = New Global.Gizmox.WebGUI.Forms.Label()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.LDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox)
        Me.WP.Controls.Add(Me.RatioCodeTextBox)
        Me.WP.Controls.Add(Me.ExcludeFinalValueCheckBox)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.CNLink)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.MULTICURRENCY)
        Me.WP.Controls.Add(Me.LISTINGREPORT)
        Me.WP.Controls.Add(Me.PERIOD_DATE_CONTROL)
        Me.WP.Controls.Add(Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod)
        Me.WP.Controls.Add(Me.ExcludeFinalValue)
        Me.WP.Controls.Add(Me.RatioCode)
        Me.WP.Controls.Add(Me.CONSOLIDATERATE)
        Me.WP.Controls.Add(Me.CONVTOLERANCE)
        Me.WP.Controls.Add(Me.FORCEJS)
        Me.WP.Controls.Add(Me.FORCEJL)
        Me.WP.Controls.Add(Me.JLFORMAT)
        Me.WP.Controls.Add(Me.TODATE)
        Me.WP.Controls.Add(Me.FROMDATE)
        Me.WP.Controls.Add(Me.TOPERIOD)
        Me.WP.Controls.Add(Me.FROMPERIOD)
        Me.WP.Controls.Add(Me.MAXPERIOD)
        Me.WP.Controls.Add(Me.CURRENTPERIOD)
        Me.WP.Controls.Add(Me.BASEAMOUNT)
        Me.WP.Controls.Add(Me.DTB)
        Me.WP.Controls.Add(Me.DTBNameTextBox)
        Me.WP.Controls.Add(Me.ConsolidateRateTextBox)
        Me.WP.Controls.Add(Me.MaxPeriodTextBox)
        Me.WP.Controls.Add(Me.JLFormatTextBox)
        Me.WP.Controls.Add(Me.ForceJSCheckBox)
        Me.WP.Controls.Add(Me.ForceJLCheckBox)
        Me.WP.Controls.Add(Me.BaseAmountCodeTextBox)
        Me.WP.Controls.Add(Me.ConvToleranceTextBox)
        Me.WP.Controls.Add(Me.ToDateTextBox)
        Me.WP.Controls.Add(Me.FromDateTextBox)
        Me.WP.Controls.Add(Me.ToPeriodTextBox)
        Me.WP.Controls.Add(Me.FromPeriodTextBox)
        Me.WP.Controls.Add(Me.CurrentPeriodTextBox)
        Me.WP.Size = New System.Drawing.Size(812, 588)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(814, 670)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'CurrentPeriodTextBox
        '
        Me.CurrentPeriodTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "CurrentPeriod", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.CurrentPeriodTextBox.Location = New System.Drawing.Point(260, 129)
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
        Me.FromPeriodTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "FromPeriod", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromPeriodTextBox.Location = New System.Drawing.Point(260, 157)
        Me.FromPeriodTextBox.MaxLength = 8
        Me.FromPeriodTextBox.Name = "FromPeriodTextBox"
        Me.FromPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromPeriodTextBox.TabIndex = 3
        '
        'ToPeriodTextBox
        '
        Me.ToPeriodTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ToPeriod", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToPeriodTextBox.Location = New System.Drawing.Point(260, 183)
        Me.ToPeriodTextBox.MaxLength = 8
        Me.ToPeriodTextBox.Name = "ToPeriodTextBox"
        Me.ToPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToPeriodTextBox.TabIndex = 4
        '
        'FromDateTextBox
        '
        Me.FromDateTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "FromDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.FromDateTextBox.Location = New System.Drawing.Point(260, 217)
        Me.FromDateTextBox.MaxLength = 10
        Me.FromDateTextBox.Name = "FromDateTextBox"
        Me.FromDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.FromDateTextBox.TabIndex = 5
        '
        'ToDateTextBox
        '
        Me.ToDateTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ToDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ToDateTextBox.Location = New System.Drawing.Point(260, 243)
        Me.ToDateTextBox.MaxLength = 10
        Me.ToDateTextBox.Name = "ToDateTextBox"
        Me.ToDateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ToDateTextBox.TabIndex = 6
        '
        'ConvToleranceTextBox
        '
        Me.ConvToleranceTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ConvTolerance", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvToleranceTextBox.Location = New System.Drawing.Point(598, 124)
        Me.ConvToleranceTextBox.MaxLength = 5
        Me.ConvToleranceTextBox.Name = "ConvToleranceTextBox"
        Me.ConvToleranceTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConvToleranceTextBox.TabIndex = 11
        '
        'BaseAmountCodeTextBox
        '
        Me.BaseAmountCodeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "BaseAmountCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseAmountCodeTextBox.Location = New System.Drawing.Point(598, 98)
        Me.BaseAmountCodeTextBox.MaxLength = 3
        Me.BaseAmountCodeTextBox.Name = "BaseAmountCodeTextBox"
        Me.BaseAmountCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.BaseAmountCodeTextBox.TabIndex = 10
        '
        'ForceJLCheckBox
        '
        Me.ForceJLCheckBox.CheckState = Global.Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ForceJLCheckBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("CheckState", Me.LDBindingSource, "ForceJL", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForceJLCheckBox.Location = New System.Drawing.Point(260, 344)
        Me.ForceJLCheckBox.Name = "ForceJLCheckBox"
        Me.ForceJLCheckBox.Size = New System.Drawing.Size(35, 24)
        Me.ForceJLCheckBox.TabIndex = 8
        '
        'ForceJSCheckBox
        '
        Me.ForceJSCheckBox.CheckState = Global.Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ForceJSCheckBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("CheckState", Me.LDBindingSource, "ForceJS", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForceJSCheckBox.Location = New System.Drawing.Point(260, 367)
        Me.ForceJSCheckBox.Name = "ForceJSCheckBox"
        Me.ForceJSCheckBox.Size = New System.Drawing.Size(35, 24)
        Me.ForceJSCheckBox.TabIndex = 9
        '
        'JLFormatTextBox
        '
        Me.JLFormatTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "JLFormat", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JLFormatTextBox.Location = New System.Drawing.Point(260, 317)
        Me.JLFormatTextBox.MaxLength = 5
        Me.JLFormatTextBox.Name = "JLFormatTextBox"
        Me.JLFormatTextBox.Size = New System.Drawing.Size(100, 22)
        Me.JLFormatTextBox.TabIndex = 7
        '
        'MaxPeriodTextBox
        '
        Me.MaxPeriodTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "MaxPeriod", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.MaxPeriodTextBox.Location = New System.Drawing.Point(260, 98)
        Me.MaxPeriodTextBox.MaxLength = 3
        Me.MaxPeriodTextBox.Name = "MaxPeriodTextBox"
        Me.MaxPeriodTextBox.Size = New System.Drawing.Size(100, 22)
        Me.MaxPeriodTextBox.TabIndex = 1
        '
        'ConsolidateRateTextBox
        '
        Me.ConsolidateRateTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "ConsolidateRate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConsolidateRateTextBox.Location = New System.Drawing.Point(598, 150)
        Me.ConsolidateRateTextBox.MaxLength = 10
        Me.ConsolidateRateTextBox.Name = "ConsolidateRateTextBox"
        Me.ConsolidateRateTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ConsolidateRateTextBox.TabIndex = 12
        '
        'DTBNameTextBox
        '
        Me.DTBNameTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "DTBName", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DTBNameTextBox.Location = New System.Drawing.Point(213, 21)
        Me.DTBNameTextBox.Name = "DTBNameTextBox"
        Me.DTBNameTextBox.Size = New System.Drawing.Size(437, 22)
        Me.DTBNameTextBox.TabIndex = 0
        Me.DTBNameTextBox.TabStop = False
        '
        'DTB
        '
        Me.DTB.AutoSize = True
        Me.DTB.Location = New System.Drawing.Point(19, 21)
        Me.DTB.Name = "DTB"
        Me.DTB.Size = New System.Drawing.Size(76, 19)
        Me.DTB.TabIndex = 38
        Me.DTB.Text = "Business Unit"
        '
        'BASEAMOUNT
        '
        Me.BASEAMOUNT.AutoSize = True
        Me.BASEAMOUNT.Location = New System.Drawing.Point(432, 98)
        Me.BASEAMOUNT.Name = "BASEAMOUNT"
        Me.BASEAMOUNT.Size = New System.Drawing.Size(33, 19)
        Me.BASEAMOUNT.TabIndex = 39
        Me.BASEAMOUNT.Text = "Base"
        '
        'CURRENTPERIOD
        '
        Me.CURRENTPERIOD.AutoSize = True
        Me.CURRENTPERIOD.Location = New System.Drawing.Point(50, 130)
        Me.CURRENTPERIOD.Name = "CURRENTPERIOD"
        Me.CURRENTPERIOD.Size = New System.Drawing.Size(137, 19)
        Me.CURRENTPERIOD.TabIndex = 40
        Me.CURRENTPERIOD.Text = "Current Period "
        '
        'MAXPERIOD
        '
        Me.MAXPERIOD.AutoSize = True
        Me.MAXPERIOD.Location = New System.Drawing.Point(50, 102)
        Me.MAXPERIOD.Name = "MAXPERIOD"
        Me.MAXPERIOD.Size = New System.Drawing.Size(131, 19)
        Me.MAXPERIOD.TabIndex = 41
        Me.MAXPERIOD.Text = "Number of Periods/Year"
        '
        'FROMPERIOD
        '
        Me.FROMPERIOD.AutoSize = True
        Me.FROMPERIOD.Location = New System.Drawing.Point(50, 158)
        Me.FROMPERIOD.Name = "FROMPERIOD"
        Me.FROMPERIOD.Size = New System.Drawing.Size(73, 19)
        Me.FROMPERIOD.TabIndex = 42
        Me.FROMPERIOD.Text = "Open Period "
        '
        'TOPERIOD
        '
        Me.TOPERIOD.Location = New System.Drawing.Point(50, 184)
        Me.TOPERIOD.Name = "TOPERIOD"
        Me.TOPERIOD.Size = New System.Drawing.Size(15, 19)
        Me.TOPERIOD.TabIndex = 43
        Me.TOPERIOD.Text = ".."
        '
        'FROMDATE
        '
        Me.FROMDATE.AutoSize = True
        Me.FROMDATE.Location = New System.Drawing.Point(50, 218)
        Me.FROMDATE.Name = "FROMDATE"
        Me.FROMDATE.Size = New System.Drawing.Size(64, 19)
        Me.FROMDATE.TabIndex = 44
        Me.FROMDATE.Text = "Open Date"
        '
        'TODATE
        '
        Me.TODATE.Location = New System.Drawing.Point(50, 244)
        Me.TODATE.Name = "TODATE"
        Me.TODATE.Size = New System.Drawing.Size(15, 19)
        Me.TODATE.TabIndex = 45
        Me.TODATE.Text = ".."
        '
        'JLFORMAT
        '
        Me.JLFORMAT.AutoSize = True
        Me.JLFORMAT.Location = New System.Drawing.Point(50, 318)
        Me.JLFORMAT.Name = "JLFORMAT"
        Me.JLFORMAT.Size = New System.Drawing.Size(120, 19)
        Me.JLFORMAT.TabIndex = 46
        Me.JLFORMAT.Text = "Journal Listing Format"
        '
        'FORCEJL
        '
        Me.FORCEJL.AutoSize = True
        Me.FORCEJL.Location = New System.Drawing.Point(50, 347)
        Me.FORCEJL.Name = "FORCEJL"
        Me.FORCEJL.Size = New System.Drawing.Size(99, 19)
        Me.FORCEJL.TabIndex = 47
        Me.FORCEJL.Text = "Force Print Listing"
        '
        'FORCEJS
        '
        Me.FORCEJS.AutoSize = True
        Me.FORCEJS.Location = New System.Drawing.Point(50, 373)
        Me.FORCEJS.Name = "FORCEJS"
        Me.FORCEJS.Size = New System.Drawing.Size(114, 19)
        Me.FORCEJS.TabIndex = 48
        Me.FORCEJS.Text = "Force Journal Source"
        '
        'CONVTOLERANCE
        '
        Me.CONVTOLERANCE.AutoSize = True
        Me.CONVTOLERANCE.Location = New System.Drawing.Point(432, 124)
        Me.CONVTOLERANCE.Name = "CONVTOLERANCE"
        Me.CONVTOLERANCE.Size = New System.Drawing.Size(59, 19)
        Me.CONVTOLERANCE.TabIndex = 49
        Me.CONVTOLERANCE.Text = "Tolerance"
        '
        'CONSOLIDATERATE
        '
        Me.CONSOLIDATERATE.AutoSize = True
        Me.CONSOLIDATERATE.Location = New System.Drawing.Point(432, 150)
        Me.CONSOLIDATERATE.Name = "CONSOLIDATERATE"
        Me.CONSOLIDATERATE.Size = New System.Drawing.Size(95, 19)
        Me.CONSOLIDATERATE.TabIndex = 50
        Me.CONSOLIDATERATE.Text = "Consolidate Rate"
        '
        'PERIOD_DATE_CONTROL
        '
        Me.PERIOD_DATE_CONTROL.AutoSize = True
        Me.PERIOD_DATE_CONTROL.CustomStyle = "stTitle"
        Me.PERIOD_DATE_CONTROL.Location = New System.Drawing.Point(15, 57)
        Me.PERIOD_DATE_CONTROL.Name = "PERIOD_DATE_CONTROL"
        Me.PERIOD_DATE_CONTROL.Size = New System.Drawing.Size(188, 27)
        Me.PERIOD_DATE_CONTROL.TabIndex = 110
        Me.PERIOD_DATE_CONTROL.Text = "Period - Date Control "
        '
        'LISTINGREPORT
        '
        Me.LISTINGREPORT.AutoSize = True
        Me.LISTINGREPORT.CustomStyle = "stTitle"
        Me.LISTINGREPORT.Location = New System.Drawing.Point(15, 277)
        Me.LISTINGREPORT.Name = "LISTINGREPORT"
        Me.LISTINGREPORT.Size = New System.Drawing.Size(128, 27)
        Me.LISTINGREPORT.TabIndex = 112
        Me.LISTINGREPORT.Text = "Listing Report"
        '
        'MULTICURRENCY
        '
        Me.MULTICURRENCY.AutoSize = True
        Me.MULTICURRENCY.CustomStyle = "stTitle"
        Me.MULTICURRENCY.Location = New System.Drawing.Point(428, 57)
        Me.MULTICURRENCY.Name = "MULTICURRENCY"
        Me.MULTICURRENCY.Size = New System.Drawing.Size(137, 27)
        Me.MULTICURRENCY.TabIndex = 114
        Me.MULTICURRENCY.Text = "Multi-Currency"
        '
        'key
        '
        Me.key.Location = New System.Drawing.Point(718, 17)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(59, 20)
        Me.key.TabIndex = 124
        '
        'CNLink
        '
        Me.CNLink.AutoSize = True
        Me.CNLink.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CNLink.BackColor = System.Drawing.Color.Transparent
        Me.CNLink.DescriptionLabel = Nothing
        Me.CNLink.LinkLabel = Nothing
        Me.CNLink.LinkSourceCode = "CN"
        Me.CNLink.LinkTextBox = Me.BaseAmountCodeTextBox
        Me.CNLink.Location = New System.Drawing.Point(701, 98)
        Me.CNLink.Name = "CNLink"
        Me.CNLink.Prompt = ""
        Me.CNLink.Size = New System.Drawing.Size(23, 23)
        Me.CNLink.TabIndex = 127
        Me.CNLink.TabStop = False
        '
        'ExcludeFinalValueCheckBox
        '
        Me.ExcludeFinalValueCheckBox.CheckState = Global.Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ExcludeFinalValueCheckBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("CheckState", Me.LDBindingSource, "ExcludeFinalValue", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExcludeFinalValueCheckBox.Location = New System.Drawing.Point(598, 239)
        Me.ExcludeFinalValueCheckBox.Name = "ExcludeFinalValueCheckBox"
        Me.ExcludeFinalValueCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.ExcludeFinalValueCheckBox.TabIndex = 14
        '
        'RatioCodeTextBox
        '
        Me.RatioCodeTextBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("Text", Me.LDBindingSource, "RatioCode", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.RatioCodeTextBox.Location = New System.Drawing.Point(598, 213)
        Me.RatioCodeTextBox.Name = "RatioCodeTextBox"
        Me.RatioCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.RatioCodeTextBox.TabIndex = 13
        '
        'RatioCode
        '
        Me.RatioCode.AutoSize = True
        Me.RatioCode.Location = New System.Drawing.Point(432, 214)
        Me.RatioCode.Name = "RatioCode"
        Me.RatioCode.Size = New System.Drawing.Size(65, 19)
        Me.RatioCode.TabIndex = 50
        Me.RatioCode.Text = "Ratio Code"
        '
        'ExcludeFinalValue
        '
        Me.ExcludeFinalValue.AutoSize = True
        Me.ExcludeFinalValue.Location = New System.Drawing.Point(432, 242)
        Me.ExcludeFinalValue.Name = "ExcludeFinalValue"
        Me.ExcludeFinalValue.Size = New System.Drawing.Size(105, 19)
        Me.ExcludeFinalValue.TabIndex = 50
        Me.ExcludeFinalValue.Text = "Exclude Final Value"
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoSize = True
        Me.QueryLink1.AutoValidate = Global.Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "SR"
        Me.QueryLink1.LinkTextBox = Me.RatioCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(702, 212)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 25)
        Me.QueryLink1.TabIndex = 127
        Me.QueryLink1.TabStop = False
        '
        'ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox
        '
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.CheckState = Global.Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.DataBindings.Add(New Global.Gizmox.WebGUI.Forms.Binding("CheckState", Me.LDBindingSource, "ExtendDepnPeriodForRemainingOfTheFirstPeriod", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.Location = New System.Drawing.Point(598, 317)
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.Name = "ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox"
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.TabIndex = 128
        Me.ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox.Text = "_"
        '
        'labExtendDepnPeriodForRemainingOfTheFirstPeriod
        '
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.AutoSize = True
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.Location = New System.Drawing.Point(432, 292)
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.Name = "lbExtendDepnPeriodForRemainingOfTheFirstPeriod"
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.Size = New System.Drawing.Size(283, 19)
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.TabIndex = 50
        Me.labExtendDepnPeriodForRemainingOfTheFirstPeriod.Text = "Extend Depn Period For Remaining Of The First Period:"
        '
        'RGUI
        '
        Me.Size = New System.Drawing.Size(814, 670)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.LDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CurrentPeriodTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LDBindingSource As Global.Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents ToDateTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromDateTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToPeriodTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FromPeriodTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ForceJSCheckBox As Global.Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ForceJLCheckBox As Global.Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents BaseAmountCodeTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvToleranceTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents MaxPeriodTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JLFormatTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConsolidateRateTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DTBNameTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CONSOLIDATERATE As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents CONVTOLERANCE As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents FORCEJS As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents FORCEJL As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents JLFORMAT As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents TODATE As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMDATE As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents TOPERIOD As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents FROMPERIOD As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents MAXPERIOD As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents CURRENTPERIOD As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents BASEAMOUNT As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents DTB As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents PERIOD_DATE_CONTROL As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents MULTICURRENCY As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents LISTINGREPORT As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Global.Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CNLink As velvatix.UI.QueryLink
    Friend WithEvents RatioCodeTextBox As Global.Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ExcludeFinalValueCheckBox As Global.Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents ExcludeFinalValue As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents RatioCode As Global.Gizmox.WebGUI.Forms.Label
    Friend WithEvents ExtendDepnPeriodForRemainingOfTheFirstPeriodKryptonCheckBox As Global.Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents labExtendDepnPeriodForRemainingOfTheFirstPeriod As Global.Gizmox.WebGUI.Forms.Label

End Class
End Namespace
