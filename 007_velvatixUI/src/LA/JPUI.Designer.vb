Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPUI
    Inherits UIGenPart

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.JOURNAL_PRESET = New Gizmox.WebGUI.Forms.Label()
        Me.LineNo = New Gizmox.WebGUI.Forms.Label()
        Me.LinePrompt = New Gizmox.WebGUI.Forms.Label()
        Me.BaseLineNo = New Gizmox.WebGUI.Forms.Label()
        Me.Period = New Gizmox.WebGUI.Forms.Label()
        Me.TransDate = New Gizmox.WebGUI.Forms.Label()
        Me.Descriptn = New Gizmox.WebGUI.Forms.Label()
        Me.DueDate = New Gizmox.WebGUI.Forms.Label()
        Me.AccntCode = New Gizmox.WebGUI.Forms.Label()
        Me.AccntType = New Gizmox.WebGUI.Forms.Label()
        Me.AssetCode = New Gizmox.WebGUI.Forms.Label()
        Me.SubCode = New Gizmox.WebGUI.Forms.Label()
        Me.VID = New Gizmox.WebGUI.Forms.Label()
        Me.ConvCode = New Gizmox.WebGUI.Forms.Label()
        Me.OtherAmt = New Gizmox.WebGUI.Forms.Label()
        Me.Amount = New Gizmox.WebGUI.Forms.Label()
        Me.ConvRate = New Gizmox.WebGUI.Forms.Label()
        Me.DebitCredit = New Gizmox.WebGUI.Forms.Label()
        Me.Force = New Gizmox.WebGUI.Forms.Label()
        Me.OnlineAlloc = New Gizmox.WebGUI.Forms.Label()
        Me.JPBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.JrnalTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LinePromptTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BaseLineNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TransDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntType1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntType2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AssetCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SubCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.VIDTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OtherAmtTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AmountTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ConvRateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DCTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ForceCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OnlineAllocTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PRESETANALCODE = New Gizmox.WebGUI.Forms.Label()
        Me.AnalT0TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT5TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT6TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT7TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT8TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AnalT9TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TRansactionPreset = New Gizmox.WebGUI.Forms.Label()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.JPLineQuery = New velvatix.UI.QueryLink()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.T0 = New Gizmox.WebGUI.Forms.Label()
        Me.T1 = New Gizmox.WebGUI.Forms.Label()
        Me.T2 = New Gizmox.WebGUI.Forms.Label()
        Me.T3 = New Gizmox.WebGUI.Forms.Label()
        Me.T4 = New Gizmox.WebGUI.Forms.Label()
        Me.T5 = New Gizmox.WebGUI.Forms.Label()
        Me.T6 = New Gizmox.WebGUI.Forms.Label()
        Me.T7 = New Gizmox.WebGUI.Forms.Label()
        Me.T8 = New Gizmox.WebGUI.Forms.Label()
        Me.T9 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.JPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.T9)
        Me.WP.Controls.Add(Me.T4)
        Me.WP.Controls.Add(Me.T8)
        Me.WP.Controls.Add(Me.T3)
        Me.WP.Controls.Add(Me.T7)
        Me.WP.Controls.Add(Me.T2)
        Me.WP.Controls.Add(Me.T6)
        Me.WP.Controls.Add(Me.T1)
        Me.WP.Controls.Add(Me.T5)
        Me.WP.Controls.Add(Me.T0)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.AnalT9TextBox)
        Me.WP.Controls.Add(Me.AnalT8TextBox)
        Me.WP.Controls.Add(Me.AnalT7TextBox)
        Me.WP.Controls.Add(Me.AnalT6TextBox)
        Me.WP.Controls.Add(Me.AnalT5TextBox)
        Me.WP.Controls.Add(Me.AnalT4TextBox)
        Me.WP.Controls.Add(Me.AnalT3TextBox)
        Me.WP.Controls.Add(Me.AnalT2TextBox)
        Me.WP.Controls.Add(Me.AnalT1TextBox)
        Me.WP.Controls.Add(Me.AnalT0TextBox)
        Me.WP.Controls.Add(Me.TRansactionPreset)
        Me.WP.Controls.Add(Me.PRESETANALCODE)
        Me.WP.Controls.Add(Me.OnlineAlloc)
        Me.WP.Controls.Add(Me.OnlineAllocTextBox)
        Me.WP.Controls.Add(Me.Force)
        Me.WP.Controls.Add(Me.ForceCheckBox)
        Me.WP.Controls.Add(Me.DebitCredit)
        Me.WP.Controls.Add(Me.DCTextBox)
        Me.WP.Controls.Add(Me.ConvRate)
        Me.WP.Controls.Add(Me.ConvRateTextBox)
        Me.WP.Controls.Add(Me.Amount)
        Me.WP.Controls.Add(Me.AmountTextBox)
        Me.WP.Controls.Add(Me.OtherAmt)
        Me.WP.Controls.Add(Me.OtherAmtTextBox)
        Me.WP.Controls.Add(Me.ConvCode)
        Me.WP.Controls.Add(Me.ConvCodeTextBox)
        Me.WP.Controls.Add(Me.VIDTextBox)
        Me.WP.Controls.Add(Me.SubCode)
        Me.WP.Controls.Add(Me.SubCodeTextBox)
        Me.WP.Controls.Add(Me.AssetCode)
        Me.WP.Controls.Add(Me.AssetCodeTextBox)
        Me.WP.Controls.Add(Me.AccntType2TextBox)
        Me.WP.Controls.Add(Me.AccntType)
        Me.WP.Controls.Add(Me.AccntType1TextBox)
        Me.WP.Controls.Add(Me.AccntCode)
        Me.WP.Controls.Add(Me.AccntCodeTextBox)
        Me.WP.Controls.Add(Me.DueDate)
        Me.WP.Controls.Add(Me.DueDateTextBox)
        Me.WP.Controls.Add(Me.Descriptn)
        Me.WP.Controls.Add(Me.DescriptnTextBox)
        Me.WP.Controls.Add(Me.TransDate)
        Me.WP.Controls.Add(Me.TransDateTextBox)
        Me.WP.Controls.Add(Me.Period)
        Me.WP.Controls.Add(Me.PeriodTextBox)
        Me.WP.Controls.Add(Me.BaseLineNo)
        Me.WP.Controls.Add(Me.BaseLineNoTextBox)
        Me.WP.Controls.Add(Me.LinePrompt)
        Me.WP.Controls.Add(Me.LinePromptTextBox)
        Me.WP.Controls.Add(Me.LineNo)
        Me.WP.Controls.Add(Me.JOURNAL_PRESET)
        Me.WP.Controls.Add(Me.VID)
        Me.WP.Size = New System.Drawing.Size(888, 555)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(890, 633)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'JOURNAL_PRESET
        '
        Me.JOURNAL_PRESET.Location = New System.Drawing.Point(15, 23)
        Me.JOURNAL_PRESET.Name = "JOURNAL_PRESET"
        Me.JOURNAL_PRESET.Size = New System.Drawing.Size(144, 20)
        Me.JOURNAL_PRESET.TabIndex = 0
        Me.JOURNAL_PRESET.Text = "JOURNAL_PRESET"
        '
        'LineNo
        '
        Me.LineNo.Location = New System.Drawing.Point(15, 49)
        Me.LineNo.Name = "LineNo"
        Me.LineNo.Size = New System.Drawing.Size(65, 20)
        Me.LineNo.TabIndex = 2
        Me.LineNo.Text = "Line No:"
        '
        'LinePrompt
        '
        Me.LinePrompt.Location = New System.Drawing.Point(466, 21)
        Me.LinePrompt.Name = "LinePrompt"
        Me.LinePrompt.Size = New System.Drawing.Size(93, 20)
        Me.LinePrompt.TabIndex = 4
        Me.LinePrompt.Text = "Line Prompt:"
        '
        'BaseLineNo
        '
        Me.BaseLineNo.Location = New System.Drawing.Point(15, 114)
        Me.BaseLineNo.Name = "BaseLineNo"
        Me.BaseLineNo.Size = New System.Drawing.Size(101, 20)
        Me.BaseLineNo.TabIndex = 6
        Me.BaseLineNo.Text = "Base Line No:"
        '
        'Period
        '
        Me.Period.Location = New System.Drawing.Point(15, 140)
        Me.Period.Name = "Period"
        Me.Period.Size = New System.Drawing.Size(57, 20)
        Me.Period.TabIndex = 8
        Me.Period.Text = "Period:"
        '
        'TransDate
        '
        Me.TransDate.Location = New System.Drawing.Point(15, 166)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.Size = New System.Drawing.Size(86, 20)
        Me.TransDate.TabIndex = 10
        Me.TransDate.Text = "Trans Date:"
        '
        'Descriptn
        '
        Me.Descriptn.Location = New System.Drawing.Point(15, 192)
        Me.Descriptn.Name = "Descriptn"
        Me.Descriptn.Size = New System.Drawing.Size(76, 20)
        Me.Descriptn.TabIndex = 12
        Me.Descriptn.Text = "Descriptn:"
        '
        'DueDate
        '
        Me.DueDate.Location = New System.Drawing.Point(466, 164)
        Me.DueDate.Name = "DueDate"
        Me.DueDate.Size = New System.Drawing.Size(76, 20)
        Me.DueDate.TabIndex = 14
        Me.DueDate.Text = "Due Date:"
        '
        'AccntCode
        '
        Me.AccntCode.Location = New System.Drawing.Point(15, 218)
        Me.AccntCode.Name = "AccntCode"
        Me.AccntCode.Size = New System.Drawing.Size(90, 20)
        Me.AccntCode.TabIndex = 16
        Me.AccntCode.Text = "Accnt Code:"
        '
        'AccntType
        '
        Me.AccntType.Location = New System.Drawing.Point(465, 218)
        Me.AccntType.Name = "AccntType"
        Me.AccntType.Size = New System.Drawing.Size(87, 20)
        Me.AccntType.TabIndex = 18
        Me.AccntType.Text = "Accnt Type:"
        '
        'AssetCode
        '
        Me.AssetCode.Location = New System.Drawing.Point(15, 244)
        Me.AssetCode.Name = "AssetCode"
        Me.AssetCode.Size = New System.Drawing.Size(90, 20)
        Me.AssetCode.TabIndex = 21
        Me.AssetCode.Text = "Asset Code:"
        '
        'SubCode
        '
        Me.SubCode.Location = New System.Drawing.Point(15, 270)
        Me.SubCode.Name = "SubCode"
        Me.SubCode.Size = New System.Drawing.Size(79, 20)
        Me.SubCode.TabIndex = 23
        Me.SubCode.Text = "Sub Code:"
        '
        'VID
        '
        Me.VID.Location = New System.Drawing.Point(465, 253)
        Me.VID.Name = "VID"
        Me.VID.Size = New System.Drawing.Size(132, 20)
        Me.VID.TabIndex = 25
        Me.VID.Text = "Depn Marker"
        '
        'ConvCode
        '
        Me.ConvCode.Location = New System.Drawing.Point(15, 296)
        Me.ConvCode.Name = "ConvCode"
        Me.ConvCode.Size = New System.Drawing.Size(87, 20)
        Me.ConvCode.TabIndex = 27
        Me.ConvCode.Text = "Conv Code:"
        '
        'OtherAmt
        '
        Me.OtherAmt.Location = New System.Drawing.Point(15, 322)
        Me.OtherAmt.Name = "OtherAmt"
        Me.OtherAmt.Size = New System.Drawing.Size(81, 20)
        Me.OtherAmt.TabIndex = 29
        Me.OtherAmt.Text = "Other Amt:"
        '
        'Amount
        '
        Me.Amount.Location = New System.Drawing.Point(15, 348)
        Me.Amount.Name = "Amount"
        Me.Amount.Size = New System.Drawing.Size(65, 20)
        Me.Amount.TabIndex = 31
        Me.Amount.Text = "Amount:"
        '
        'ConvRate
        '
        Me.ConvRate.Location = New System.Drawing.Point(465, 322)
        Me.ConvRate.Name = "ConvRate"
        Me.ConvRate.Size = New System.Drawing.Size(83, 20)
        Me.ConvRate.TabIndex = 33
        Me.ConvRate.Text = "Conv Rate:"
        '
        'DebitCredit
        '
        Me.DebitCredit.Location = New System.Drawing.Point(465, 348)
        Me.DebitCredit.Name = "DebitCredit"
        Me.DebitCredit.Size = New System.Drawing.Size(36, 20)
        Me.DebitCredit.TabIndex = 35
        Me.DebitCredit.Text = "DC:"
        '
        'Force
        '
        Me.Force.Location = New System.Drawing.Point(466, 49)
        Me.Force.Name = "Force"
        Me.Force.Size = New System.Drawing.Size(52, 20)
        Me.Force.TabIndex = 37
        Me.Force.Text = "Force:"
        '
        'OnlineAlloc
        '
        Me.OnlineAlloc.Location = New System.Drawing.Point(466, 77)
        Me.OnlineAlloc.Name = "OnlineAlloc"
        Me.OnlineAlloc.Size = New System.Drawing.Size(92, 20)
        Me.OnlineAlloc.TabIndex = 39
        Me.OnlineAlloc.Text = "Online Alloc:"
        '
        'JPBindingSource
        '
        Me.JPBindingSource.DataSource = GetType(velvatix.BO.LA.JP)
        '
        'JrnalTypeTextBox
        '
        Me.JrnalTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "JrnalType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.JrnalTypeTextBox.Location = New System.Drawing.Point(23, 5)
        Me.JrnalTypeTextBox.MaxLength = 5
        Me.JrnalTypeTextBox.Name = "JrnalTypeTextBox"
        Me.JrnalTypeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.JrnalTypeTextBox.TabIndex = 0
        '
        'LineNoTextBox
        '
        Me.LineNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoTextBox.Location = New System.Drawing.Point(23, 33)
        Me.LineNoTextBox.MaxLength = 5
        Me.LineNoTextBox.Name = "LineNoTextBox"
        Me.LineNoTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LineNoTextBox.TabIndex = 1
        '
        'LinePromptTextBox
        '
        Me.LinePromptTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "LinePrompt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LinePromptTextBox.Location = New System.Drawing.Point(574, 21)
        Me.LinePromptTextBox.Name = "LinePromptTextBox"
        Me.LinePromptTextBox.Size = New System.Drawing.Size(274, 23)
        Me.LinePromptTextBox.TabIndex = 1
        '
        'BaseLineNoTextBox
        '
        Me.BaseLineNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "BaseLineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.BaseLineNoTextBox.Location = New System.Drawing.Point(188, 111)
        Me.BaseLineNoTextBox.MaxLength = 5
        Me.BaseLineNoTextBox.Name = "BaseLineNoTextBox"
        Me.BaseLineNoTextBox.Size = New System.Drawing.Size(100, 23)
        Me.BaseLineNoTextBox.TabIndex = 4
        '
        'PeriodTextBox
        '
        Me.PeriodTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodTextBox.Location = New System.Drawing.Point(188, 137)
        Me.PeriodTextBox.MaxLength = 10
        Me.PeriodTextBox.Name = "PeriodTextBox"
        Me.PeriodTextBox.Size = New System.Drawing.Size(100, 23)
        Me.PeriodTextBox.TabIndex = 5
        '
        'TransDateTextBox
        '
        Me.TransDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "TransDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransDateTextBox.Location = New System.Drawing.Point(188, 163)
        Me.TransDateTextBox.MaxLength = 10
        Me.TransDateTextBox.Name = "TransDateTextBox"
        Me.TransDateTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TransDateTextBox.TabIndex = 6
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(188, 189)
        Me.DescriptnTextBox.MaxLength = 25
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(232, 23)
        Me.DescriptnTextBox.TabIndex = 8
        '
        'DueDateTextBox
        '
        Me.DueDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "DueDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DueDateTextBox.Location = New System.Drawing.Point(689, 160)
        Me.DueDateTextBox.MaxLength = 10
        Me.DueDateTextBox.Name = "DueDateTextBox"
        Me.DueDateTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DueDateTextBox.TabIndex = 7
        '
        'AccntCodeTextBox
        '
        Me.AccntCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AccntCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntCodeTextBox.Location = New System.Drawing.Point(188, 215)
        Me.AccntCodeTextBox.MaxLength = 10
        Me.AccntCodeTextBox.Name = "AccntCodeTextBox"
        Me.AccntCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AccntCodeTextBox.TabIndex = 9
        '
        'AccntType1TextBox
        '
        Me.AccntType1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AccntType1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntType1TextBox.Location = New System.Drawing.Point(723, 212)
        Me.AccntType1TextBox.MaxLength = 1
        Me.AccntType1TextBox.Name = "AccntType1TextBox"
        Me.AccntType1TextBox.Size = New System.Drawing.Size(27, 23)
        Me.AccntType1TextBox.TabIndex = 10
        '
        'AccntType2TextBox
        '
        Me.AccntType2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AccntType2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AccntType2TextBox.Location = New System.Drawing.Point(762, 212)
        Me.AccntType2TextBox.MaxLength = 1
        Me.AccntType2TextBox.Name = "AccntType2TextBox"
        Me.AccntType2TextBox.Size = New System.Drawing.Size(27, 23)
        Me.AccntType2TextBox.TabIndex = 11
        '
        'AssetCodeTextBox
        '
        Me.AssetCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AssetCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetCodeTextBox.Location = New System.Drawing.Point(188, 241)
        Me.AssetCodeTextBox.MaxLength = 10
        Me.AssetCodeTextBox.Name = "AssetCodeTextBox"
        Me.AssetCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AssetCodeTextBox.TabIndex = 12
        '
        'SubCodeTextBox
        '
        Me.SubCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "SubCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.SubCodeTextBox.Location = New System.Drawing.Point(188, 267)
        Me.SubCodeTextBox.MaxLength = 5
        Me.SubCodeTextBox.Name = "SubCodeTextBox"
        Me.SubCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.SubCodeTextBox.TabIndex = 13
        '
        'VIDTextBox
        '
        Me.VIDTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "VID", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.VIDTextBox.Location = New System.Drawing.Point(762, 252)
        Me.VIDTextBox.MaxLength = 1
        Me.VIDTextBox.Name = "VIDTextBox"
        Me.VIDTextBox.Size = New System.Drawing.Size(27, 23)
        Me.VIDTextBox.TabIndex = 14
        '
        'ConvCodeTextBox
        '
        Me.ConvCodeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "ConvCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvCodeTextBox.Location = New System.Drawing.Point(188, 293)
        Me.ConvCodeTextBox.MaxLength = 5
        Me.ConvCodeTextBox.Name = "ConvCodeTextBox"
        Me.ConvCodeTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ConvCodeTextBox.TabIndex = 15
        '
        'OtherAmtTextBox
        '
        Me.OtherAmtTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "OtherAmt", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OtherAmtTextBox.Location = New System.Drawing.Point(188, 319)
        Me.OtherAmtTextBox.MaxLength = 20
        Me.OtherAmtTextBox.Name = "OtherAmtTextBox"
        Me.OtherAmtTextBox.Size = New System.Drawing.Size(100, 23)
        Me.OtherAmtTextBox.TabIndex = 16
        '
        'AmountTextBox
        '
        Me.AmountTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "Amount", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AmountTextBox.Location = New System.Drawing.Point(188, 345)
        Me.AmountTextBox.MaxLength = 20
        Me.AmountTextBox.Name = "AmountTextBox"
        Me.AmountTextBox.Size = New System.Drawing.Size(100, 23)
        Me.AmountTextBox.TabIndex = 17
        '
        'ConvRateTextBox
        '
        Me.ConvRateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "ConvRate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ConvRateTextBox.Location = New System.Drawing.Point(689, 317)
        Me.ConvRateTextBox.Name = "ConvRateTextBox"
        Me.ConvRateTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ConvRateTextBox.TabIndex = 18
        '
        'DCTextBox
        '
        Me.DCTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "D_C", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DCTextBox.Location = New System.Drawing.Point(689, 343)
        Me.DCTextBox.MaxLength = 1
        Me.DCTextBox.Name = "DCTextBox"
        Me.DCTextBox.Size = New System.Drawing.Size(27, 23)
        Me.DCTextBox.TabIndex = 19
        '
        'ForceCheckBox
        '
        Me.ForceCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ForceCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.JPBindingSource, "Force", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ForceCheckBox.Location = New System.Drawing.Point(690, 49)
        Me.ForceCheckBox.Name = "ForceCheckBox"
        Me.ForceCheckBox.Size = New System.Drawing.Size(32, 20)
        Me.ForceCheckBox.TabIndex = 2
        Me.ForceCheckBox.Text = "_"
        '
        'OnlineAllocTextBox
        '
        Me.OnlineAllocTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "OnlineAlloc", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OnlineAllocTextBox.Location = New System.Drawing.Point(690, 75)
        Me.OnlineAllocTextBox.Name = "OnlineAllocTextBox"
        Me.OnlineAllocTextBox.Size = New System.Drawing.Size(27, 23)
        Me.OnlineAllocTextBox.TabIndex = 3
        '
        'PRESETANALCODE
        '
        Me.PRESETANALCODE.CustomStyle = "stTitle"
        Me.PRESETANALCODE.Location = New System.Drawing.Point(7, 382)
        Me.PRESETANALCODE.Name = "PRESETANALCODE"
        Me.PRESETANALCODE.Size = New System.Drawing.Size(173, 30)
        Me.PRESETANALCODE.TabIndex = 41
        Me.PRESETANALCODE.Text = "Analysis Preset"
        '
        'AnalT0TextBox
        '
        Me.AnalT0TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT0TextBox.Location = New System.Drawing.Point(188, 417)
        Me.AnalT0TextBox.MaxLength = 15
        Me.AnalT0TextBox.Name = "AnalT0TextBox"
        Me.AnalT0TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT0TextBox.TabIndex = 20
        '
        'AnalT1TextBox
        '
        Me.AnalT1TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT1TextBox.Location = New System.Drawing.Point(188, 443)
        Me.AnalT1TextBox.MaxLength = 15
        Me.AnalT1TextBox.Name = "AnalT1TextBox"
        Me.AnalT1TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT1TextBox.TabIndex = 21
        '
        'AnalT2TextBox
        '
        Me.AnalT2TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT2TextBox.Location = New System.Drawing.Point(188, 469)
        Me.AnalT2TextBox.MaxLength = 15
        Me.AnalT2TextBox.Name = "AnalT2TextBox"
        Me.AnalT2TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT2TextBox.TabIndex = 22
        '
        'AnalT3TextBox
        '
        Me.AnalT3TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT3TextBox.Location = New System.Drawing.Point(188, 495)
        Me.AnalT3TextBox.MaxLength = 15
        Me.AnalT3TextBox.Name = "AnalT3TextBox"
        Me.AnalT3TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT3TextBox.TabIndex = 23
        '
        'AnalT4TextBox
        '
        Me.AnalT4TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT4TextBox.Location = New System.Drawing.Point(188, 521)
        Me.AnalT4TextBox.MaxLength = 15
        Me.AnalT4TextBox.Name = "AnalT4TextBox"
        Me.AnalT4TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT4TextBox.TabIndex = 24
        '
        'AnalT5TextBox
        '
        Me.AnalT5TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT5TextBox.Location = New System.Drawing.Point(689, 415)
        Me.AnalT5TextBox.MaxLength = 15
        Me.AnalT5TextBox.Name = "AnalT5TextBox"
        Me.AnalT5TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT5TextBox.TabIndex = 25
        '
        'AnalT6TextBox
        '
        Me.AnalT6TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT6TextBox.Location = New System.Drawing.Point(689, 441)
        Me.AnalT6TextBox.MaxLength = 15
        Me.AnalT6TextBox.Name = "AnalT6TextBox"
        Me.AnalT6TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT6TextBox.TabIndex = 26
        '
        'AnalT7TextBox
        '
        Me.AnalT7TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT7TextBox.Location = New System.Drawing.Point(689, 467)
        Me.AnalT7TextBox.MaxLength = 15
        Me.AnalT7TextBox.Name = "AnalT7TextBox"
        Me.AnalT7TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT7TextBox.TabIndex = 27
        '
        'AnalT8TextBox
        '
        Me.AnalT8TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT8TextBox.Location = New System.Drawing.Point(689, 493)
        Me.AnalT8TextBox.MaxLength = 15
        Me.AnalT8TextBox.Name = "AnalT8TextBox"
        Me.AnalT8TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT8TextBox.TabIndex = 28
        '
        'AnalT9TextBox
        '
        Me.AnalT9TextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.JPBindingSource, "AnalT9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AnalT9TextBox.Location = New System.Drawing.Point(689, 519)
        Me.AnalT9TextBox.MaxLength = 15
        Me.AnalT9TextBox.Name = "AnalT9TextBox"
        Me.AnalT9TextBox.Size = New System.Drawing.Size(100, 23)
        Me.AnalT9TextBox.TabIndex = 29
        '
        'TRansactionPreset
        '
        Me.TRansactionPreset.CustomStyle = "stTitle"
        Me.TRansactionPreset.Location = New System.Drawing.Point(11, 78)
        Me.TRansactionPreset.Name = "TRansactionPreset"
        Me.TRansactionPreset.Size = New System.Drawing.Size(207, 30)
        Me.TRansactionPreset.TabIndex = 41
        Me.TRansactionPreset.Text = "Transaction Preset"
        '
        'key
        '
        Me.key.Controls.Add(Me.JPLineQuery)
        Me.key.Controls.Add(Me.QueryLink13)
        Me.key.Controls.Add(Me.LineNoTextBox)
        Me.key.Controls.Add(Me.JrnalTypeTextBox)
        Me.key.Location = New System.Drawing.Point(165, 13)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(255, 61)
        Me.key.TabIndex = 0
        '
        'JPLineQuery
        '
        Me.JPLineQuery.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.JPLineQuery.BackColor = System.Drawing.Color.Transparent
        Me.JPLineQuery.DescriptionLabel = Nothing
        Me.JPLineQuery.LinkLabel = Nothing
        Me.JPLineQuery.LinkSourceCode = "JPL"
        Me.JPLineQuery.LinkTextBox = Me.LineNoTextBox
        Me.JPLineQuery.Location = New System.Drawing.Point(125, 33)
        Me.JPLineQuery.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.JPLineQuery.Name = "JPLineQuery"
        Me.JPLineQuery.Prompt = ""
        Me.JPLineQuery.Size = New System.Drawing.Size(22, 25)
        Me.JPLineQuery.TabIndex = 5
        Me.JPLineQuery.TabStop = False
        '
        'QueryLink13
        '
        Me.QueryLink13.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink13.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink13.DescriptionLabel = Nothing
        Me.QueryLink13.LinkLabel = Nothing
        Me.QueryLink13.LinkSourceCode = "JD"
        Me.QueryLink13.LinkTextBox = Me.JrnalTypeTextBox
        Me.QueryLink13.Location = New System.Drawing.Point(125, 8)
        Me.QueryLink13.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink13.Name = "QueryLink13"
        Me.QueryLink13.Prompt = ""
        Me.QueryLink13.Size = New System.Drawing.Size(22, 21)
        Me.QueryLink13.TabIndex = 4
        Me.QueryLink13.TabStop = False
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Nothing
        Me.QueryLink1.LinkLabel = Nothing
        Me.QueryLink1.LinkSourceCode = "CA"
        Me.QueryLink1.LinkTextBox = Me.AccntCodeTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(290, 218)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink1.TabIndex = 64
        Me.QueryLink1.TabStop = False
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Nothing
        Me.QueryLink2.LinkLabel = Nothing
        Me.QueryLink2.LinkSourceCode = "AR"
        Me.QueryLink2.LinkTextBox = Me.AssetCodeTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(290, 243)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(22, 21)
        Me.QueryLink2.TabIndex = 65
        Me.QueryLink2.TabStop = False
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.TransDateTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(288, 163)
        Me.CalendarLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.CalendarLink1.Name = "CalendarLink1"
        Me.CalendarLink1.Size = New System.Drawing.Size(22, 22)
        Me.CalendarLink1.TabIndex = 66
        Me.CalendarLink1.TabStop = False
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Nothing
        Me.QueryLink3.LinkLabel = Me.T0
        Me.QueryLink3.LinkSourceCode = "T0"
        Me.QueryLink3.LinkTextBox = Me.AnalT0TextBox
        Me.QueryLink3.Location = New System.Drawing.Point(290, 419)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink3.TabIndex = 67
        Me.QueryLink3.TabStop = False
        '
        'T0
        '
        Me.T0.Location = New System.Drawing.Point(16, 417)
        Me.T0.Name = "T0"
        Me.T0.Size = New System.Drawing.Size(143, 20)
        Me.T0.TabIndex = 68
        Me.T0.Text = "Transaction analysis"
        '
        'T1
        '
        Me.T1.Location = New System.Drawing.Point(16, 444)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(143, 20)
        Me.T1.TabIndex = 68
        Me.T1.Text = "Transaction analysis"
        '
        'T2
        '
        Me.T2.Location = New System.Drawing.Point(16, 470)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(143, 20)
        Me.T2.TabIndex = 68
        Me.T2.Text = "Transaction analysis"
        '
        'T3
        '
        Me.T3.Location = New System.Drawing.Point(16, 496)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(143, 20)
        Me.T3.TabIndex = 68
        Me.T3.Text = "Transaction analysis"
        '
        'T4
        '
        Me.T4.Location = New System.Drawing.Point(16, 522)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(143, 20)
        Me.T4.TabIndex = 68
        Me.T4.Text = "Transaction analysis"
        '
        'T5
        '
        Me.T5.Location = New System.Drawing.Point(466, 417)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(143, 20)
        Me.T5.TabIndex = 68
        Me.T5.Text = "Transaction analysis"
        '
        'T6
        '
        Me.T6.Location = New System.Drawing.Point(466, 444)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(143, 20)
        Me.T6.TabIndex = 68
        Me.T6.Text = "Transaction analysis"
        '
        'T7
        '
        Me.T7.Location = New System.Drawing.Point(466, 470)
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(143, 20)
        Me.T7.TabIndex = 68
        Me.T7.Text = "Transaction analysis"
        '
        'T8
        '
        Me.T8.Location = New System.Drawing.Point(466, 496)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(143, 20)
        Me.T8.TabIndex = 68
        Me.T8.Text = "Transaction analysis"
        '
        'T9
        '
        Me.T9.Location = New System.Drawing.Point(466, 522)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(143, 20)
        Me.T9.TabIndex = 68
        Me.T9.Text = "Transaction analysis"
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Nothing
        Me.QueryLink4.LinkLabel = Me.T1
        Me.QueryLink4.LinkSourceCode = "T1"
        Me.QueryLink4.LinkTextBox = Me.AnalT1TextBox
        Me.QueryLink4.Location = New System.Drawing.Point(290, 445)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink4.TabIndex = 67
        Me.QueryLink4.TabStop = False
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Nothing
        Me.QueryLink5.LinkLabel = Me.T2
        Me.QueryLink5.LinkSourceCode = "T2"
        Me.QueryLink5.LinkTextBox = Me.AnalT2TextBox
        Me.QueryLink5.Location = New System.Drawing.Point(290, 471)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink5.TabIndex = 67
        Me.QueryLink5.TabStop = False
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Nothing
        Me.QueryLink6.LinkLabel = Me.T3
        Me.QueryLink6.LinkSourceCode = "T3"
        Me.QueryLink6.LinkTextBox = Me.AnalT3TextBox
        Me.QueryLink6.Location = New System.Drawing.Point(290, 497)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink6.TabIndex = 67
        Me.QueryLink6.TabStop = False
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Nothing
        Me.QueryLink7.LinkLabel = Me.T4
        Me.QueryLink7.LinkSourceCode = "T4"
        Me.QueryLink7.LinkTextBox = Me.AnalT4TextBox
        Me.QueryLink7.Location = New System.Drawing.Point(290, 522)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(22, 21)
        Me.QueryLink7.TabIndex = 67
        Me.QueryLink7.TabStop = False
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Nothing
        Me.QueryLink8.LinkLabel = Me.T5
        Me.QueryLink8.LinkSourceCode = "T5"
        Me.QueryLink8.LinkTextBox = Me.AnalT5TextBox
        Me.QueryLink8.Location = New System.Drawing.Point(791, 415)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink8.TabIndex = 67
        Me.QueryLink8.TabStop = False
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Nothing
        Me.QueryLink9.LinkLabel = Me.T6
        Me.QueryLink9.LinkSourceCode = "T6"
        Me.QueryLink9.LinkTextBox = Me.AnalT6TextBox
        Me.QueryLink9.Location = New System.Drawing.Point(791, 441)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink9.TabIndex = 67
        Me.QueryLink9.TabStop = False
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Nothing
        Me.QueryLink10.LinkLabel = Me.T7
        Me.QueryLink10.LinkSourceCode = "T7"
        Me.QueryLink10.LinkTextBox = Me.AnalT7TextBox
        Me.QueryLink10.Location = New System.Drawing.Point(791, 467)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(22, 20)
        Me.QueryLink10.TabIndex = 67
        Me.QueryLink10.TabStop = False
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Nothing
        Me.QueryLink11.LinkLabel = Me.T8
        Me.QueryLink11.LinkSourceCode = "T8"
        Me.QueryLink11.LinkTextBox = Me.AnalT8TextBox
        Me.QueryLink11.Location = New System.Drawing.Point(791, 493)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(22, 21)
        Me.QueryLink11.TabIndex = 67
        Me.QueryLink11.TabStop = False
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.LinkLabel = Me.T9
        Me.QueryLink12.LinkSourceCode = "T9"
        Me.QueryLink12.LinkTextBox = Me.AnalT9TextBox
        Me.QueryLink12.Location = New System.Drawing.Point(791, 518)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(22, 22)
        Me.QueryLink12.TabIndex = 67
        Me.QueryLink12.TabStop = False
        '
        'JPUI
        '
        Me.Location = New System.Drawing.Point(0, -20)
        Me.Size = New System.Drawing.Size(890, 633)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.JPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JrnalTypeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents JPBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents PeriodTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BaseLineNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LinePromptTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LineNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntType2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntType1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AccntCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DueDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TransDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT9TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT8TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT7TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT6TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT5TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT4TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT3TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT2TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT1TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AnalT0TextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PRESETANALCODE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OnlineAllocTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ForceCheckBox As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DCTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvRateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AmountTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents OtherAmtTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ConvCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents VIDTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents SubCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents AssetCodeTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TRansactionPreset As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents OnlineAlloc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Force As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DebitCredit As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvRate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Amount As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OtherAmt As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ConvCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VID As Gizmox.WebGUI.Forms.Label
    Friend WithEvents SubCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AssetCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntType As Gizmox.WebGUI.Forms.Label
    Friend WithEvents AccntCode As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DueDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Descriptn As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TransDate As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Period As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BaseLineNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LinePrompt As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents JOURNAL_PRESET As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents T9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents T0 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink13 As velvatix.UI.QueryLink
    Friend WithEvents JPLineQuery As velvatix.UI.QueryLink

End Class
End Namespace
