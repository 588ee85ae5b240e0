Namespace HR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TSHUI
    Inherits velvatix.UI.UIGenPart

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Designer generated stuff"
    Friend WithEvents Ts9KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TSHBindingSource As Gizmox.WebGUI.Forms.BindingSource
    Friend WithEvents Ts8KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts7KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts6KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Ts0KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value5KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value4KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value3KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value2KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Value1KryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents UnitKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QtyKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DescriptnKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents EmplCodeKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PeriodKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TimesheetDateKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TimesheetNoKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TsStatusKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents QueryLink7 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink11 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink5 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink10 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink4 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink9 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink3 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink8 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink2 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink6 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink1 As velvatix.UI.QueryLink
    Friend WithEvents QueryLink12 As velvatix.UI.QueryLink
    Friend WithEvents Value5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Value1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts9Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts4Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts8Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts3Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts7Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts2Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts6Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts1Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts5Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Ts0Label As Gizmox.WebGUI.Forms.Label
    Friend WithEvents KryptonLabel12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents labTimeSheetAnalysis As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UnitLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents QtyLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DescriptnLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents EmplCodeLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PeriodLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TimesheetDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TimesheetNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LineNoLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents key As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LineNoTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents readonly1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ApprNotesKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprByKryptonTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ApprByLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprDateLabel As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ApprDateTextBox As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CalendarLink1 As velvatix.UI.CalendarLink
    Friend WithEvents BindingSourceRefresh1 As BindingSourceRefresh
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LineNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TimesheetNoLabel = New Gizmox.WebGUI.Forms.Label()
        Me.TimesheetDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.PeriodLabel = New Gizmox.WebGUI.Forms.Label()
        Me.EmplCodeLabel = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnLabel = New Gizmox.WebGUI.Forms.Label()
        Me.QtyLabel = New Gizmox.WebGUI.Forms.Label()
        Me.UnitLabel = New Gizmox.WebGUI.Forms.Label()
        Me.Ts0Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts5Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts6Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts7Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts8Label = New Gizmox.WebGUI.Forms.Label()
        Me.Ts9Label = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.labTimeSheetAnalysis = New Gizmox.WebGUI.Forms.Label()
        Me.Value1Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value2Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value3Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value4Label = New Gizmox.WebGUI.Forms.Label()
        Me.Value5Label = New Gizmox.WebGUI.Forms.Label()
        Me.TSHBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.BindingSourceRefresh1 = New velvatix.UI.BindingSourceRefresh(Me.components)
        Me.TimesheetNoKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TimesheetDateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PeriodKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.EmplCodeKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DescriptnKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QtyKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.UnitKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Value5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts0KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts1KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts2KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts3KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts4KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts5KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts6KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts7KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts8KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Ts9KryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.TsStatusKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.LineNoTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.readonly1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ApprDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprNotesKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprByKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ApprByLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ApprDateLabel = New Gizmox.WebGUI.Forms.Label()
        Me.CalendarLink1 = New velvatix.UI.CalendarLink()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.TSHBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.key.SuspendLayout()
        Me.readonly1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.CalendarLink1)
        Me.WP.Controls.Add(Me.Value5KryptonTextBox)
        Me.WP.Controls.Add(Me.readonly1)
        Me.WP.Controls.Add(Me.key)
        Me.WP.Controls.Add(Me.QueryLink11)
        Me.WP.Controls.Add(Me.QueryLink5)
        Me.WP.Controls.Add(Me.KryptonLabel10)
        Me.WP.Controls.Add(Me.KryptonLabel5)
        Me.WP.Controls.Add(Me.QueryLink10)
        Me.WP.Controls.Add(Me.QueryLink4)
        Me.WP.Controls.Add(Me.KryptonLabel9)
        Me.WP.Controls.Add(Me.KryptonLabel4)
        Me.WP.Controls.Add(Me.QueryLink9)
        Me.WP.Controls.Add(Me.QueryLink3)
        Me.WP.Controls.Add(Me.KryptonLabel8)
        Me.WP.Controls.Add(Me.KryptonLabel3)
        Me.WP.Controls.Add(Me.QueryLink8)
        Me.WP.Controls.Add(Me.QueryLink2)
        Me.WP.Controls.Add(Me.KryptonLabel7)
        Me.WP.Controls.Add(Me.KryptonLabel2)
        Me.WP.Controls.Add(Me.QueryLink6)
        Me.WP.Controls.Add(Me.KryptonLabel6)
        Me.WP.Controls.Add(Me.QueryLink12)
        Me.WP.Controls.Add(Me.QueryLink1)
        Me.WP.Controls.Add(Me.KryptonLabel1)
        Me.WP.Controls.Add(Me.QueryLink7)
        Me.WP.Controls.Add(Me.KryptonLabel12)
        Me.WP.Controls.Add(Me.Ts9KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts8KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts7KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts6KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts5KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts4KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts3KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts2KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts1KryptonTextBox)
        Me.WP.Controls.Add(Me.Ts0KryptonTextBox)
        Me.WP.Controls.Add(Me.Value4KryptonTextBox)
        Me.WP.Controls.Add(Me.Value3KryptonTextBox)
        Me.WP.Controls.Add(Me.Value2KryptonTextBox)
        Me.WP.Controls.Add(Me.Value1KryptonTextBox)
        Me.WP.Controls.Add(Me.UnitKryptonTextBox)
        Me.WP.Controls.Add(Me.QtyKryptonTextBox)
        Me.WP.Controls.Add(Me.DescriptnKryptonTextBox)
        Me.WP.Controls.Add(Me.EmplCodeKryptonTextBox)
        Me.WP.Controls.Add(Me.PeriodKryptonTextBox)
        Me.WP.Controls.Add(Me.TimesheetDateKryptonTextBox)
        Me.WP.Controls.Add(Me.TimesheetNoKryptonTextBox)
        Me.WP.Controls.Add(Me.Ts9Label)
        Me.WP.Controls.Add(Me.Ts8Label)
        Me.WP.Controls.Add(Me.Ts7Label)
        Me.WP.Controls.Add(Me.Ts6Label)
        Me.WP.Controls.Add(Me.Ts5Label)
        Me.WP.Controls.Add(Me.Ts4Label)
        Me.WP.Controls.Add(Me.Ts3Label)
        Me.WP.Controls.Add(Me.Ts2Label)
        Me.WP.Controls.Add(Me.Ts1Label)
        Me.WP.Controls.Add(Me.Ts0Label)
        Me.WP.Controls.Add(Me.Value5Label)
        Me.WP.Controls.Add(Me.Value4Label)
        Me.WP.Controls.Add(Me.Value3Label)
        Me.WP.Controls.Add(Me.Value2Label)
        Me.WP.Controls.Add(Me.Value1Label)
        Me.WP.Controls.Add(Me.labTimeSheetAnalysis)
        Me.WP.Controls.Add(Me.UnitLabel)
        Me.WP.Controls.Add(Me.QtyLabel)
        Me.WP.Controls.Add(Me.DescriptnLabel)
        Me.WP.Controls.Add(Me.EmplCodeLabel)
        Me.WP.Controls.Add(Me.PeriodLabel)
        Me.WP.Controls.Add(Me.TimesheetDateLabel)
        Me.WP.Controls.Add(Me.TimesheetNoLabel)
        Me.WP.Controls.Add(Me.LineNoLabel)
        Me.WP.Size = New System.Drawing.Size(942, 558)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(944, 636)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'LineNoLabel
        '
        Me.LineNoLabel.Location = New System.Drawing.Point(23, 20)
        Me.LineNoLabel.Name = "LineNoLabel"
        Me.LineNoLabel.Size = New System.Drawing.Size(65, 20)
        Me.LineNoLabel.TabIndex = 0
        Me.LineNoLabel.Text = "Line No:"
        '
        'TimesheetNoLabel
        '
        Me.TimesheetNoLabel.Location = New System.Drawing.Point(24, 79)
        Me.TimesheetNoLabel.Name = "TimesheetNoLabel"
        Me.TimesheetNoLabel.Size = New System.Drawing.Size(105, 20)
        Me.TimesheetNoLabel.TabIndex = 2
        Me.TimesheetNoLabel.Text = "Timesheet No:"
        '
        'TimesheetDateLabel
        '
        Me.TimesheetDateLabel.Location = New System.Drawing.Point(376, 79)
        Me.TimesheetDateLabel.Name = "TimesheetDateLabel"
        Me.TimesheetDateLabel.Size = New System.Drawing.Size(96, 20)
        Me.TimesheetDateLabel.TabIndex = 4
        Me.TimesheetDateLabel.Text = "Timesheet Date:"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.Location = New System.Drawing.Point(659, 53)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(57, 20)
        Me.PeriodLabel.TabIndex = 6
        Me.PeriodLabel.Text = "Period:"
        '
        'EmplCodeLabel
        '
        Me.EmplCodeLabel.Location = New System.Drawing.Point(24, 47)
        Me.EmplCodeLabel.Name = "EmplCodeLabel"
        Me.EmplCodeLabel.Size = New System.Drawing.Size(86, 20)
        Me.EmplCodeLabel.TabIndex = 8
        Me.EmplCodeLabel.Text = "Empl Code:"
        '
        'DescriptnLabel
        '
        Me.DescriptnLabel.Location = New System.Drawing.Point(22, 108)
        Me.DescriptnLabel.Name = "DescriptnLabel"
        Me.DescriptnLabel.Size = New System.Drawing.Size(76, 20)
        Me.DescriptnLabel.TabIndex = 10
        Me.DescriptnLabel.Text = "Descriptn:"
        '
        'QtyLabel
        '
        Me.QtyLabel.Location = New System.Drawing.Point(22, 139)
        Me.QtyLabel.Name = "QtyLabel"
        Me.QtyLabel.Size = New System.Drawing.Size(38, 20)
        Me.QtyLabel.TabIndex = 12
        Me.QtyLabel.Text = "Qty:"
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(22, 173)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(41, 20)
        Me.UnitLabel.TabIndex = 14
        Me.UnitLabel.Text = "Unit:"
        '
        'Ts0Label
        '
        Me.Ts0Label.Location = New System.Drawing.Point(21, 296)
        Me.Ts0Label.Name = "Ts0Label"
        Me.Ts0Label.Size = New System.Drawing.Size(163, 20)
        Me.Ts0Label.TabIndex = 26
        Me.Ts0Label.Text = "Ts0:"
        '
        'Ts1Label
        '
        Me.Ts1Label.Location = New System.Drawing.Point(22, 322)
        Me.Ts1Label.Name = "Ts1Label"
        Me.Ts1Label.Size = New System.Drawing.Size(163, 20)
        Me.Ts1Label.TabIndex = 28
        Me.Ts1Label.Text = "Ts1:"
        '
        'Ts2Label
        '
        Me.Ts2Label.Location = New System.Drawing.Point(22, 351)
        Me.Ts2Label.Name = "Ts2Label"
        Me.Ts2Label.Size = New System.Drawing.Size(163, 20)
        Me.Ts2Label.TabIndex = 30
        Me.Ts2Label.Text = "Ts2:"
        '
        'Ts3Label
        '
        Me.Ts3Label.Location = New System.Drawing.Point(22, 380)
        Me.Ts3Label.Name = "Ts3Label"
        Me.Ts3Label.Size = New System.Drawing.Size(163, 20)
        Me.Ts3Label.TabIndex = 32
        Me.Ts3Label.Text = "Ts3:"
        '
        'Ts4Label
        '
        Me.Ts4Label.Location = New System.Drawing.Point(22, 409)
        Me.Ts4Label.Name = "Ts4Label"
        Me.Ts4Label.Size = New System.Drawing.Size(163, 20)
        Me.Ts4Label.TabIndex = 34
        Me.Ts4Label.Text = "Ts4:"
        '
        'Ts5Label
        '
        Me.Ts5Label.Location = New System.Drawing.Point(492, 296)
        Me.Ts5Label.Name = "Ts5Label"
        Me.Ts5Label.Size = New System.Drawing.Size(166, 20)
        Me.Ts5Label.TabIndex = 36
        Me.Ts5Label.Text = "Ts5:"
        '
        'Ts6Label
        '
        Me.Ts6Label.Location = New System.Drawing.Point(492, 325)
        Me.Ts6Label.Name = "Ts6Label"
        Me.Ts6Label.Size = New System.Drawing.Size(166, 20)
        Me.Ts6Label.TabIndex = 38
        Me.Ts6Label.Text = "Ts6:"
        '
        'Ts7Label
        '
        Me.Ts7Label.Location = New System.Drawing.Point(492, 354)
        Me.Ts7Label.Name = "Ts7Label"
        Me.Ts7Label.Size = New System.Drawing.Size(166, 20)
        Me.Ts7Label.TabIndex = 40
        Me.Ts7Label.Text = "Ts7:"
        '
        'Ts8Label
        '
        Me.Ts8Label.Location = New System.Drawing.Point(492, 383)
        Me.Ts8Label.Name = "Ts8Label"
        Me.Ts8Label.Size = New System.Drawing.Size(166, 20)
        Me.Ts8Label.TabIndex = 42
        Me.Ts8Label.Text = "Ts8:"
        '
        'Ts9Label
        '
        Me.Ts9Label.Location = New System.Drawing.Point(492, 412)
        Me.Ts9Label.Name = "Ts9Label"
        Me.Ts9Label.Size = New System.Drawing.Size(166, 20)
        Me.Ts9Label.TabIndex = 44
        Me.Ts9Label.Text = "Ts9:"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(333, 50)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(264, 20)
        Me.KryptonLabel12.TabIndex = 173
        Me.KryptonLabel12.Text = "..."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(340, 296)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel1.TabIndex = 173
        Me.KryptonLabel1.Text = "..."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(340, 325)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel2.TabIndex = 173
        Me.KryptonLabel2.Text = "..."
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(340, 354)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel3.TabIndex = 173
        Me.KryptonLabel3.Text = "..."
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(340, 383)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel4.TabIndex = 173
        Me.KryptonLabel4.Text = "..."
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(340, 412)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel5.TabIndex = 173
        Me.KryptonLabel5.Text = "..."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(806, 296)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel6.TabIndex = 173
        Me.KryptonLabel6.Text = "..."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(806, 325)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel7.TabIndex = 173
        Me.KryptonLabel7.Text = "..."
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(806, 354)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel8.TabIndex = 173
        Me.KryptonLabel8.Text = "..."
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(806, 383)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel9.TabIndex = 173
        Me.KryptonLabel9.Text = "..."
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(806, 412)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(23, 20)
        Me.KryptonLabel10.TabIndex = 173
        Me.KryptonLabel10.Text = "..."
        '
        'labTimeSheetAnalysis
        '
        Me.labTimeSheetAnalysis.CustomStyle = "stTitle"
        Me.labTimeSheetAnalysis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.labTimeSheetAnalysis.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labTimeSheetAnalysis.Location = New System.Drawing.Point(22, 248)
        Me.labTimeSheetAnalysis.Name = "lbTimeSheetAnalysis"
        Me.labTimeSheetAnalysis.Size = New System.Drawing.Size(230, 30)
        Me.labTimeSheetAnalysis.TabIndex = 14
        Me.labTimeSheetAnalysis.Text = "Time_Sheet Analysis "
        '
        'Value1Label
        '
        Me.Value1Label.Location = New System.Drawing.Point(471, 145)
        Me.Value1Label.Name = "Value1Label"
        Me.Value1Label.Size = New System.Drawing.Size(60, 20)
        Me.Value1Label.TabIndex = 16
        Me.Value1Label.Text = "Value1:"
        '
        'Value2Label
        '
        Me.Value2Label.Location = New System.Drawing.Point(471, 174)
        Me.Value2Label.Name = "Value2Label"
        Me.Value2Label.Size = New System.Drawing.Size(60, 20)
        Me.Value2Label.TabIndex = 18
        Me.Value2Label.Text = "Value2:"
        '
        'Value3Label
        '
        Me.Value3Label.Location = New System.Drawing.Point(471, 203)
        Me.Value3Label.Name = "Value3Label"
        Me.Value3Label.Size = New System.Drawing.Size(60, 20)
        Me.Value3Label.TabIndex = 20
        Me.Value3Label.Text = "Value3:"
        '
        'Value4Label
        '
        Me.Value4Label.Location = New System.Drawing.Point(471, 232)
        Me.Value4Label.Name = "Value4Label"
        Me.Value4Label.Size = New System.Drawing.Size(60, 20)
        Me.Value4Label.TabIndex = 22
        Me.Value4Label.Text = "Value4:"
        '
        'Value5Label
        '
        Me.Value5Label.Location = New System.Drawing.Point(471, 263)
        Me.Value5Label.Name = "Value5Label"
        Me.Value5Label.Size = New System.Drawing.Size(60, 20)
        Me.Value5Label.TabIndex = 24
        Me.Value5Label.Text = "Value5:"
        '
        'TSHBindingSource
        '
        Me.TSHBindingSource.DataSource = GetType(velvatix.BO.HR.TSH)
        '
        'BindingSourceRefresh1
        '
        Me.BindingSourceRefresh1.SetReadValuesOnChange(Me.TSHBindingSource, True)
        '
        'TimesheetNoKryptonTextBox
        '
        Me.TimesheetNoKryptonTextBox.AllowDrag = False
        Me.TimesheetNoKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "TimesheetNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimesheetNoKryptonTextBox.Location = New System.Drawing.Point(200, 79)
        Me.TimesheetNoKryptonTextBox.Name = "TimesheetNoKryptonTextBox"
        Me.TimesheetNoKryptonTextBox.Size = New System.Drawing.Size(154, 23)
        Me.TimesheetNoKryptonTextBox.TabIndex = 2
        '
        'TimesheetDateKryptonTextBox
        '
        Me.TimesheetDateKryptonTextBox.AllowDrag = False
        Me.TimesheetDateKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "TimesheetDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TimesheetDateKryptonTextBox.Location = New System.Drawing.Point(497, 76)
        Me.TimesheetDateKryptonTextBox.Name = "TimesheetDateKryptonTextBox"
        Me.TimesheetDateKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TimesheetDateKryptonTextBox.TabIndex = 3
        Me.TimesheetDateKryptonTextBox.Tag = ""
        '
        'PeriodKryptonTextBox
        '
        Me.PeriodKryptonTextBox.AllowDrag = False
        Me.PeriodKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Period", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PeriodKryptonTextBox.Location = New System.Drawing.Point(662, 76)
        Me.PeriodKryptonTextBox.Name = "PeriodKryptonTextBox"
        Me.PeriodKryptonTextBox.Size = New System.Drawing.Size(101, 23)
        Me.PeriodKryptonTextBox.TabIndex = 4
        '
        'EmplCodeKryptonTextBox
        '
        Me.EmplCodeKryptonTextBox.AllowDrag = False
        Me.EmplCodeKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "EmplCode", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.EmplCodeKryptonTextBox.Location = New System.Drawing.Point(200, 47)
        Me.EmplCodeKryptonTextBox.Name = "EmplCodeKryptonTextBox"
        Me.EmplCodeKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.EmplCodeKryptonTextBox.TabIndex = 1
        '
        'DescriptnKryptonTextBox
        '
        Me.DescriptnKryptonTextBox.AllowDrag = False
        Me.DescriptnKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnKryptonTextBox.Location = New System.Drawing.Point(200, 108)
        Me.DescriptnKryptonTextBox.Name = "DescriptnKryptonTextBox"
        Me.DescriptnKryptonTextBox.Size = New System.Drawing.Size(563, 23)
        Me.DescriptnKryptonTextBox.TabIndex = 8
        '
        'QtyKryptonTextBox
        '
        Me.QtyKryptonTextBox.AllowDrag = False
        Me.QtyKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Qty", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.QtyKryptonTextBox.Location = New System.Drawing.Point(200, 139)
        Me.QtyKryptonTextBox.Name = "QtyKryptonTextBox"
        Me.QtyKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.QtyKryptonTextBox.TabIndex = 9
        Me.QtyKryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'UnitKryptonTextBox
        '
        Me.UnitKryptonTextBox.AllowDrag = False
        Me.UnitKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Unit", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.UnitKryptonTextBox.Location = New System.Drawing.Point(200, 170)
        Me.UnitKryptonTextBox.Name = "UnitKryptonTextBox"
        Me.UnitKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.UnitKryptonTextBox.TabIndex = 10
        '
        'Value1KryptonTextBox
        '
        Me.Value1KryptonTextBox.AllowDrag = False
        Me.Value1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Value1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value1KryptonTextBox.Location = New System.Drawing.Point(620, 139)
        Me.Value1KryptonTextBox.Name = "Value1KryptonTextBox"
        Me.Value1KryptonTextBox.Size = New System.Drawing.Size(143, 23)
        Me.Value1KryptonTextBox.TabIndex = 11
        Me.Value1KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value2KryptonTextBox
        '
        Me.Value2KryptonTextBox.AllowDrag = False
        Me.Value2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Value2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value2KryptonTextBox.Location = New System.Drawing.Point(620, 168)
        Me.Value2KryptonTextBox.Name = "Value2KryptonTextBox"
        Me.Value2KryptonTextBox.Size = New System.Drawing.Size(143, 23)
        Me.Value2KryptonTextBox.TabIndex = 12
        Me.Value2KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value3KryptonTextBox
        '
        Me.Value3KryptonTextBox.AllowDrag = False
        Me.Value3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Value3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value3KryptonTextBox.Location = New System.Drawing.Point(620, 197)
        Me.Value3KryptonTextBox.Name = "Value3KryptonTextBox"
        Me.Value3KryptonTextBox.Size = New System.Drawing.Size(143, 23)
        Me.Value3KryptonTextBox.TabIndex = 13
        Me.Value3KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value4KryptonTextBox
        '
        Me.Value4KryptonTextBox.AllowDrag = False
        Me.Value4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Value4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value4KryptonTextBox.Location = New System.Drawing.Point(620, 226)
        Me.Value4KryptonTextBox.Name = "Value4KryptonTextBox"
        Me.Value4KryptonTextBox.Size = New System.Drawing.Size(143, 23)
        Me.Value4KryptonTextBox.TabIndex = 14
        Me.Value4KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Value5KryptonTextBox
        '
        Me.Value5KryptonTextBox.AllowDrag = False
        Me.Value5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Value5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Value5KryptonTextBox.Location = New System.Drawing.Point(620, 255)
        Me.Value5KryptonTextBox.Name = "Value5KryptonTextBox"
        Me.Value5KryptonTextBox.Size = New System.Drawing.Size(143, 23)
        Me.Value5KryptonTextBox.TabIndex = 15
        Me.Value5KryptonTextBox.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Ts0KryptonTextBox
        '
        Me.Ts0KryptonTextBox.AllowDrag = False
        Me.Ts0KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts0", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts0KryptonTextBox.Location = New System.Drawing.Point(200, 293)
        Me.Ts0KryptonTextBox.Name = "Ts0KryptonTextBox"
        Me.Ts0KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts0KryptonTextBox.TabIndex = 16
        '
        'Ts1KryptonTextBox
        '
        Me.Ts1KryptonTextBox.AllowDrag = False
        Me.Ts1KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts1", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts1KryptonTextBox.Location = New System.Drawing.Point(200, 322)
        Me.Ts1KryptonTextBox.Name = "Ts1KryptonTextBox"
        Me.Ts1KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts1KryptonTextBox.TabIndex = 17
        '
        'Ts2KryptonTextBox
        '
        Me.Ts2KryptonTextBox.AllowDrag = False
        Me.Ts2KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts2", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts2KryptonTextBox.Location = New System.Drawing.Point(200, 351)
        Me.Ts2KryptonTextBox.Name = "Ts2KryptonTextBox"
        Me.Ts2KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts2KryptonTextBox.TabIndex = 18
        '
        'Ts3KryptonTextBox
        '
        Me.Ts3KryptonTextBox.AllowDrag = False
        Me.Ts3KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts3", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts3KryptonTextBox.Location = New System.Drawing.Point(200, 380)
        Me.Ts3KryptonTextBox.Name = "Ts3KryptonTextBox"
        Me.Ts3KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts3KryptonTextBox.TabIndex = 19
        '
        'Ts4KryptonTextBox
        '
        Me.Ts4KryptonTextBox.AllowDrag = False
        Me.Ts4KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts4", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts4KryptonTextBox.Location = New System.Drawing.Point(200, 409)
        Me.Ts4KryptonTextBox.Name = "Ts4KryptonTextBox"
        Me.Ts4KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts4KryptonTextBox.TabIndex = 20
        '
        'Ts5KryptonTextBox
        '
        Me.Ts5KryptonTextBox.AllowDrag = False
        Me.Ts5KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts5", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts5KryptonTextBox.Location = New System.Drawing.Point(661, 293)
        Me.Ts5KryptonTextBox.Name = "Ts5KryptonTextBox"
        Me.Ts5KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts5KryptonTextBox.TabIndex = 21
        '
        'Ts6KryptonTextBox
        '
        Me.Ts6KryptonTextBox.AllowDrag = False
        Me.Ts6KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts6", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts6KryptonTextBox.Location = New System.Drawing.Point(661, 322)
        Me.Ts6KryptonTextBox.Name = "Ts6KryptonTextBox"
        Me.Ts6KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts6KryptonTextBox.TabIndex = 22
        '
        'Ts7KryptonTextBox
        '
        Me.Ts7KryptonTextBox.AllowDrag = False
        Me.Ts7KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts7", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts7KryptonTextBox.Location = New System.Drawing.Point(661, 351)
        Me.Ts7KryptonTextBox.Name = "Ts7KryptonTextBox"
        Me.Ts7KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts7KryptonTextBox.TabIndex = 23
        '
        'Ts8KryptonTextBox
        '
        Me.Ts8KryptonTextBox.AllowDrag = False
        Me.Ts8KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts8", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts8KryptonTextBox.Location = New System.Drawing.Point(661, 380)
        Me.Ts8KryptonTextBox.Name = "Ts8KryptonTextBox"
        Me.Ts8KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts8KryptonTextBox.TabIndex = 24
        '
        'Ts9KryptonTextBox
        '
        Me.Ts9KryptonTextBox.AllowDrag = False
        Me.Ts9KryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "Ts9", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.Ts9KryptonTextBox.Location = New System.Drawing.Point(661, 409)
        Me.Ts9KryptonTextBox.Name = "Ts9KryptonTextBox"
        Me.Ts9KryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.Ts9KryptonTextBox.TabIndex = 25
        '
        'TsStatusKryptonTextBox
        '
        Me.TsStatusKryptonTextBox.AllowDrag = False
        Me.TsStatusKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "TsStatus", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TsStatusKryptonTextBox.Location = New System.Drawing.Point(188, 12)
        Me.TsStatusKryptonTextBox.Name = "TsStatusKryptonTextBox"
        Me.TsStatusKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.TsStatusKryptonTextBox.TabIndex = 5
        '
        'QueryLink7
        '
        Me.QueryLink7.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink7.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink7.DescriptionLabel = Me.KryptonLabel12
        Me.QueryLink7.DescriptionTextBox = Nothing
        Me.QueryLink7.LinkLabel = Nothing
        Me.QueryLink7.LinkSourceCode = "EMP"
        Me.QueryLink7.LinkTextBox = Me.EmplCodeKryptonTextBox
        Me.QueryLink7.Location = New System.Drawing.Point(302, 47)
        Me.QueryLink7.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink7.Name = "QueryLink7"
        Me.QueryLink7.Prompt = ""
        Me.QueryLink7.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink7.TabIndex = 174
        '
        'QueryLink1
        '
        Me.QueryLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink1.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink1.DescriptionLabel = Me.KryptonLabel1
        Me.QueryLink1.DescriptionTextBox = Nothing
        Me.QueryLink1.LinkLabel = Me.Ts0Label
        Me.QueryLink1.LinkSourceCode = ""
        Me.QueryLink1.LinkTextBox = Me.Ts0KryptonTextBox
        Me.QueryLink1.Location = New System.Drawing.Point(302, 293)
        Me.QueryLink1.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink1.Name = "QueryLink1"
        Me.QueryLink1.Prompt = ""
        Me.QueryLink1.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink1.TabIndex = 174
        '
        'QueryLink2
        '
        Me.QueryLink2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink2.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink2.DescriptionLabel = Me.KryptonLabel2
        Me.QueryLink2.DescriptionTextBox = Nothing
        Me.QueryLink2.LinkLabel = Me.Ts1Label
        Me.QueryLink2.LinkSourceCode = ""
        Me.QueryLink2.LinkTextBox = Me.Ts1KryptonTextBox
        Me.QueryLink2.Location = New System.Drawing.Point(302, 322)
        Me.QueryLink2.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink2.Name = "QueryLink2"
        Me.QueryLink2.Prompt = ""
        Me.QueryLink2.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink2.TabIndex = 174
        '
        'QueryLink3
        '
        Me.QueryLink3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink3.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink3.DescriptionLabel = Me.KryptonLabel3
        Me.QueryLink3.DescriptionTextBox = Nothing
        Me.QueryLink3.LinkLabel = Me.Ts2Label
        Me.QueryLink3.LinkSourceCode = ""
        Me.QueryLink3.LinkTextBox = Me.Ts2KryptonTextBox
        Me.QueryLink3.Location = New System.Drawing.Point(302, 351)
        Me.QueryLink3.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink3.Name = "QueryLink3"
        Me.QueryLink3.Prompt = ""
        Me.QueryLink3.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink3.TabIndex = 174
        '
        'QueryLink4
        '
        Me.QueryLink4.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink4.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink4.DescriptionLabel = Me.KryptonLabel4
        Me.QueryLink4.DescriptionTextBox = Nothing
        Me.QueryLink4.LinkLabel = Me.Ts3Label
        Me.QueryLink4.LinkSourceCode = ""
        Me.QueryLink4.LinkTextBox = Me.Ts3KryptonTextBox
        Me.QueryLink4.Location = New System.Drawing.Point(302, 380)
        Me.QueryLink4.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink4.Name = "QueryLink4"
        Me.QueryLink4.Prompt = ""
        Me.QueryLink4.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink4.TabIndex = 174
        '
        'QueryLink5
        '
        Me.QueryLink5.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink5.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink5.DescriptionLabel = Me.KryptonLabel5
        Me.QueryLink5.DescriptionTextBox = Nothing
        Me.QueryLink5.LinkLabel = Me.Ts4Label
        Me.QueryLink5.LinkSourceCode = ""
        Me.QueryLink5.LinkTextBox = Me.Ts4KryptonTextBox
        Me.QueryLink5.Location = New System.Drawing.Point(302, 409)
        Me.QueryLink5.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink5.Name = "QueryLink5"
        Me.QueryLink5.Prompt = ""
        Me.QueryLink5.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink5.TabIndex = 174
        '
        'QueryLink6
        '
        Me.QueryLink6.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink6.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink6.DescriptionLabel = Me.KryptonLabel6
        Me.QueryLink6.DescriptionTextBox = Nothing
        Me.QueryLink6.LinkLabel = Me.Ts5Label
        Me.QueryLink6.LinkSourceCode = ""
        Me.QueryLink6.LinkTextBox = Me.Ts5KryptonTextBox
        Me.QueryLink6.Location = New System.Drawing.Point(768, 293)
        Me.QueryLink6.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink6.Name = "QueryLink6"
        Me.QueryLink6.Prompt = ""
        Me.QueryLink6.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink6.TabIndex = 174
        '
        'QueryLink8
        '
        Me.QueryLink8.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink8.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink8.DescriptionLabel = Me.KryptonLabel7
        Me.QueryLink8.DescriptionTextBox = Nothing
        Me.QueryLink8.LinkLabel = Me.Ts6Label
        Me.QueryLink8.LinkSourceCode = ""
        Me.QueryLink8.LinkTextBox = Me.Ts6KryptonTextBox
        Me.QueryLink8.Location = New System.Drawing.Point(768, 322)
        Me.QueryLink8.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink8.Name = "QueryLink8"
        Me.QueryLink8.Prompt = ""
        Me.QueryLink8.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink8.TabIndex = 174
        '
        'QueryLink9
        '
        Me.QueryLink9.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink9.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink9.DescriptionLabel = Me.KryptonLabel8
        Me.QueryLink9.DescriptionTextBox = Nothing
        Me.QueryLink9.LinkLabel = Me.Ts7Label
        Me.QueryLink9.LinkSourceCode = ""
        Me.QueryLink9.LinkTextBox = Me.Ts7KryptonTextBox
        Me.QueryLink9.Location = New System.Drawing.Point(768, 351)
        Me.QueryLink9.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink9.Name = "QueryLink9"
        Me.QueryLink9.Prompt = ""
        Me.QueryLink9.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink9.TabIndex = 174
        '
        'QueryLink10
        '
        Me.QueryLink10.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink10.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink10.DescriptionLabel = Me.KryptonLabel9
        Me.QueryLink10.DescriptionTextBox = Nothing
        Me.QueryLink10.LinkLabel = Me.Ts8Label
        Me.QueryLink10.LinkSourceCode = ""
        Me.QueryLink10.LinkTextBox = Me.Ts8KryptonTextBox
        Me.QueryLink10.Location = New System.Drawing.Point(768, 380)
        Me.QueryLink10.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink10.Name = "QueryLink10"
        Me.QueryLink10.Prompt = ""
        Me.QueryLink10.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink10.TabIndex = 174
        '
        'QueryLink11
        '
        Me.QueryLink11.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink11.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink11.DescriptionLabel = Me.KryptonLabel10
        Me.QueryLink11.DescriptionTextBox = Nothing
        Me.QueryLink11.LinkLabel = Me.Ts9Label
        Me.QueryLink11.LinkSourceCode = ""
        Me.QueryLink11.LinkTextBox = Me.Ts9KryptonTextBox
        Me.QueryLink11.Location = New System.Drawing.Point(768, 409)
        Me.QueryLink11.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink11.Name = "QueryLink11"
        Me.QueryLink11.Prompt = ""
        Me.QueryLink11.Size = New System.Drawing.Size(27, 23)
        Me.QueryLink11.TabIndex = 174
        '
        'QueryLink12
        '
        Me.QueryLink12.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.QueryLink12.BackColor = System.Drawing.Color.Transparent
        Me.QueryLink12.DescriptionLabel = Nothing
        Me.QueryLink12.DescriptionTextBox = Nothing
        Me.QueryLink12.LinkLabel = Nothing
        Me.QueryLink12.LinkSourceCode = "Period"
        Me.QueryLink12.LinkTextBox = Me.PeriodKryptonTextBox
        Me.QueryLink12.Location = New System.Drawing.Point(770, 76)
        Me.QueryLink12.Margin = New Gizmox.WebGUI.Forms.Padding(4)
        Me.QueryLink12.Name = "QueryLink12"
        Me.QueryLink12.Prompt = ""
        Me.QueryLink12.Size = New System.Drawing.Size(25, 23)
        Me.QueryLink12.TabIndex = 174
        '
        'LineNoTextBox
        '
        Me.LineNoTextBox.AllowDrag = False
        Me.LineNoTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "LineNo", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.LineNoTextBox.Location = New System.Drawing.Point(9, 3)
        Me.LineNoTextBox.Name = "LineNoTextBox"
        Me.LineNoTextBox.Size = New System.Drawing.Size(100, 23)
        Me.LineNoTextBox.TabIndex = 10
        '
        'key
        '
        Me.key.Controls.Add(Me.LineNoTextBox)
        Me.key.Controls.Add(Me.TsStatusKryptonTextBox)
        Me.key.Location = New System.Drawing.Point(191, 10)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(141, 30)
        Me.key.TabIndex = 176
        '
        'readonly1
        '
        Me.readonly1.Controls.Add(Me.ApprDateTextBox)
        Me.readonly1.Controls.Add(Me.ApprNotesKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprByKryptonTextBox)
        Me.readonly1.Controls.Add(Me.ApprByLabel)
        Me.readonly1.Controls.Add(Me.ApprDateLabel)
        Me.readonly1.Location = New System.Drawing.Point(27, 436)
        Me.readonly1.Name = "readonly1"
        Me.readonly1.Size = New System.Drawing.Size(858, 79)
        Me.readonly1.TabIndex = 177
        '
        'ApprDateTextBox
        '
        Me.ApprDateTextBox.AllowDrag = False
        Me.ApprDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "ApprDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprDateTextBox.Location = New System.Drawing.Point(166, 15)
        Me.ApprDateTextBox.Name = "ApprDateTextBox"
        Me.ApprDateTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ApprDateTextBox.TabIndex = 7
        '
        'ApprNotesKryptonTextBox
        '
        Me.ApprNotesKryptonTextBox.AllowDrag = False
        Me.ApprNotesKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "ApprNotes", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprNotesKryptonTextBox.Location = New System.Drawing.Point(282, 15)
        Me.ApprNotesKryptonTextBox.Multiline = True
        Me.ApprNotesKryptonTextBox.Name = "ApprNotesKryptonTextBox"
        Me.ApprNotesKryptonTextBox.Size = New System.Drawing.Size(512, 23)
        Me.ApprNotesKryptonTextBox.TabIndex = 51
        '
        'ApprByKryptonTextBox
        '
        Me.ApprByKryptonTextBox.AllowDrag = False
        Me.ApprByKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.TSHBindingSource, "ApprBy", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ApprByKryptonTextBox.Location = New System.Drawing.Point(166, 47)
        Me.ApprByKryptonTextBox.Name = "ApprByKryptonTextBox"
        Me.ApprByKryptonTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ApprByKryptonTextBox.TabIndex = 7
        '
        'ApprByLabel
        '
        Me.ApprByLabel.Location = New System.Drawing.Point(17, 47)
        Me.ApprByLabel.Name = "ApprByLabel"
        Me.ApprByLabel.Size = New System.Drawing.Size(98, 20)
        Me.ApprByLabel.TabIndex = 50
        Me.ApprByLabel.Text = "Approved By:"
        '
        'ApprDateLabel
        '
        Me.ApprDateLabel.Location = New System.Drawing.Point(17, 15)
        Me.ApprDateLabel.Name = "ApprDateLabel"
        Me.ApprDateLabel.Size = New System.Drawing.Size(77, 20)
        Me.ApprDateLabel.TabIndex = 48
        Me.ApprDateLabel.Text = "Approved:"
        '
        'CalendarLink1
        '
        Me.CalendarLink1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CalendarLink1.BackColor = System.Drawing.Color.Transparent
        Me.CalendarLink1.DateTextBox = Me.TimesheetDateKryptonTextBox
        Me.CalendarLink1.LinkLabel = Nothing
        Me.CalendarLink1.Location = New System.Drawing.Point(600, 76)
        Me.CalendarLink1.Name = "CalendarLink"
        Me.CalendarLink1.Size = New System.Drawing.Size(20, 20)
        Me.CalendarLink1.TabIndex = 178
        '
        'TSHUI
        '
        Me.Location = New System.Drawing.Point(0, -25)
        Me.Size = New System.Drawing.Size(944, 636)
        Me.WP.ResumeLayout(False)
        Me.Part.ResumeLayout(False)
        CType(Me.TSHBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.key.ResumeLayout(False)
        Me.readonly1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
