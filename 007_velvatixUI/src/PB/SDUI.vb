Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.BO.SO
Imports velvatix.UI.PS
Imports velvatix.Helper
Imports velvatix.BO.DB
Imports velvatix.BO.CO
Imports velvatix.BO.PO
Imports velvatix.BO.SF
Namespace PB
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Public Class SDUI
        Inherits UIGenPart

        'Required by the Web Form Designer
        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.Cal07 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal06 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal05 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal04 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal03 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal17 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal16 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal15 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal14 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal13 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal12 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal11 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal10 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal09 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal08 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal18 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal19 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal20 = New Gizmox.WebGUI.Forms.Label()
            Me.COGSCode = New Gizmox.WebGUI.Forms.Label()
            Me.SalesVolumeCode = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate1DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate2DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate3DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate4DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExDate5DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal1DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal2DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal3DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal4DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExVal5DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExCustCode1DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExCustCode2DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExText1DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ExText2DescLabel = New Gizmox.WebGUI.Forms.Label()
            Me.DagLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ReportTemplateLabel = New Gizmox.WebGUI.Forms.Label()
            Me.VerifyMailLabel = New Gizmox.WebGUI.Forms.Label()
            Me.ReleaseMailLabel = New Gizmox.WebGUI.Forms.Label()
            Me.RejectMailLabel = New Gizmox.WebGUI.Forms.Label()
            Me.TransTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.SDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
            Me.key = New Gizmox.WebGUI.Forms.Panel()
            Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.CredDebTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
            Me.DagKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.CredDeb = New Gizmox.WebGUI.Forms.Label()
            Me.TransType = New Gizmox.WebGUI.Forms.Label()
            Me.QueryLink26 = New velvatix.UI.QueryLink()
            Me.AccntPerLineTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.AccntPerLine = New Gizmox.WebGUI.Forms.Label()
            Me.EnterPmtDate = New Gizmox.WebGUI.Forms.Label()
            Me.EnterDelDueDate = New Gizmox.WebGUI.Forms.Label()
            Me.StkInterface = New Gizmox.WebGUI.Forms.Label()
            Me.PriceBaseDate = New Gizmox.WebGUI.Forms.Label()
            Me.InvInterface = New Gizmox.WebGUI.Forms.Label()
            Me.UpdateStock = New Gizmox.WebGUI.Forms.Label()
            Me.QuotationExpiryDays = New Gizmox.WebGUI.Forms.Label()
            Me.SeqCode = New Gizmox.WebGUI.Forms.Label()
            Me.ManualNos = New Gizmox.WebGUI.Forms.Label()
            Me.PriceBaseDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.SeqCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QuotationExpiryDaysTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.StkInterfaceTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.InvInterfaceTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.EnterPmtDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.EnterDelDueDateTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ManualNosTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.UpdateStockTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Interfacelab = New Gizmox.WebGUI.Forms.Label()
            Me.Behaviors = New Gizmox.WebGUI.Forms.Label()
            Me.EntryRules = New Gizmox.WebGUI.Forms.Label()
            Me.CogsCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.SalesVolumeCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink21 = New velvatix.UI.QueryLink()
            Me.Cal20Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal20TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink11 = New velvatix.UI.QueryLink()
            Me.Cal10Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal10TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink20 = New velvatix.UI.QueryLink()
            Me.Cal19Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal19TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink10 = New velvatix.UI.QueryLink()
            Me.Cal09Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal09TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink19 = New velvatix.UI.QueryLink()
            Me.Cal18Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal18TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink9 = New velvatix.UI.QueryLink()
            Me.Cal08Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal08TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink18 = New velvatix.UI.QueryLink()
            Me.Cal17Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal17TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink8 = New velvatix.UI.QueryLink()
            Me.Cal07Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal07TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink17 = New velvatix.UI.QueryLink()
            Me.Cal16Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal16TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink7 = New velvatix.UI.QueryLink()
            Me.Cal06Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal06TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink16 = New velvatix.UI.QueryLink()
            Me.Cal15Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal15TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink6 = New velvatix.UI.QueryLink()
            Me.Cal05Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal05TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink15 = New velvatix.UI.QueryLink()
            Me.Cal14Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal14TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink5 = New velvatix.UI.QueryLink()
            Me.Cal04Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal04TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink14 = New velvatix.UI.QueryLink()
            Me.Cal13Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal13TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink4 = New velvatix.UI.QueryLink()
            Me.Cal03Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal03TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink13 = New velvatix.UI.QueryLink()
            Me.Cal12Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal12TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink3 = New velvatix.UI.QueryLink()
            Me.Cal02Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal02TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink12 = New velvatix.UI.QueryLink()
            Me.Cal11Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal11TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink2 = New velvatix.UI.QueryLink()
            Me.Cal01Label = New Gizmox.WebGUI.Forms.Label()
            Me.Cal01TextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal20OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal19OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal18OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal17OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal16OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal15OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal14OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal13OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal12OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal11OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal10OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal09OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal08OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal07OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal06OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal05OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal04OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal03OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal02OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal01OverrideTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.Cal02 = New Gizmox.WebGUI.Forms.Label()
            Me.Cal01 = New Gizmox.WebGUI.Forms.Label()
            Me.SDNavigator = New Gizmox.WebGUI.Forms.TabControl()
            Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
            Me.RejectMailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ReleaseMailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.VerifyMailKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ReportTemplateKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.QueryLink28 = New velvatix.UI.QueryLink()
            Me.QueryLink24 = New velvatix.UI.QueryLink()
            Me.QueryLink22 = New velvatix.UI.QueryLink()
            Me.QueryLink25 = New velvatix.UI.QueryLink()
            Me.QueryLink27 = New velvatix.UI.QueryLink()
            Me.QueryLink23 = New velvatix.UI.QueryLink()
            Me.QueryLink1 = New velvatix.UI.QueryLink()
            Me.MailLabel = New Gizmox.WebGUI.Forms.Label()
            Me.navCalculations = New Gizmox.WebGUI.Forms.TabPage()
            Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
            Me.Detail = New Gizmox.WebGUI.Forms.Label()
            Me.Header = New Gizmox.WebGUI.Forms.Label()
            Me.M0 = New Gizmox.WebGUI.Forms.Label()
            Me.M9 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM0CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M8 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM1CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M7 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM2CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M6 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM3CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M5 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM4CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M4 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM5CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M3 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM6CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M2 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM7CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.M1 = New Gizmox.WebGUI.Forms.Label()
            Me.HAnalM8CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.HAnalM9CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM0CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM1CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM9CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM2CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM8CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM3CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM7CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM4CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM6CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.DAnalM5CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
            Me.navExtDesc = New Gizmox.WebGUI.Forms.TabPage()
            Me.ExText2DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExText1DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExCustCode2DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExCustCode1DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal5DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal4DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal3DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal2DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExVal1DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate5DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate4DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate3DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate2DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.ExDate1DescKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
            Me.WP.SuspendLayout()
            Me.Part.SuspendLayout()
            CType(Me.SDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.key.SuspendLayout()
            Me.KryptonPanel1.SuspendLayout()
            CType(Me.SDNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SDNavigator.SuspendLayout()
            Me.navGeneral.SuspendLayout()
            Me.navCalculations.SuspendLayout()
            Me.navAnalysis.SuspendLayout()
            Me.navExtDesc.SuspendLayout()
            Me.SuspendLayout()
            '
            'WP
            '
            Me.WP.Controls.Add(Me.SDNavigator)
            Me.WP.Controls.Add(Me.KryptonPanel1)
            Me.WP.Size = New System.Drawing.Size(855, 498)
            '
            'Part
            '
            Me.Part.Size = New System.Drawing.Size(857, 580)
            Me.Part.Controls.SetChildIndex(Me.WP, 0)
            '
            'Cal07
            '
            Me.Cal07.Location = New System.Drawing.Point(24, 183)
            Me.Cal07.Name = "Cal07"
            Me.Cal07.Size = New System.Drawing.Size(40, 19)
            Me.Cal07.TabIndex = 50
            Me.Cal07.Text = "Cal07:"
            '
            'Cal06
            '
            Me.Cal06.Location = New System.Drawing.Point(24, 155)
            Me.Cal06.Name = "Cal06"
            Me.Cal06.Size = New System.Drawing.Size(40, 19)
            Me.Cal06.TabIndex = 49
            Me.Cal06.Text = "Cal06:"
            '
            'Cal05
            '
            Me.Cal05.Location = New System.Drawing.Point(24, 127)
            Me.Cal05.Name = "Cal05"
            Me.Cal05.Size = New System.Drawing.Size(40, 19)
            Me.Cal05.TabIndex = 48
            Me.Cal05.Text = "Cal05:"
            '
            'Cal04
            '
            Me.Cal04.Location = New System.Drawing.Point(24, 99)
            Me.Cal04.Name = "Cal04"
            Me.Cal04.Size = New System.Drawing.Size(40, 19)
            Me.Cal04.TabIndex = 47
            Me.Cal04.Text = "Cal04:"
            '
            'Cal03
            '
            Me.Cal03.Location = New System.Drawing.Point(24, 71)
            Me.Cal03.Name = "Cal03"
            Me.Cal03.Size = New System.Drawing.Size(40, 19)
            Me.Cal03.TabIndex = 46
            Me.Cal03.Text = "Cal03:"
            '
            'Cal17
            '
            Me.Cal17.Location = New System.Drawing.Point(507, 182)
            Me.Cal17.Name = "Cal17"
            Me.Cal17.Size = New System.Drawing.Size(40, 19)
            Me.Cal17.TabIndex = 60
            Me.Cal17.Text = "Cal17:"
            '
            'Cal16
            '
            Me.Cal16.Location = New System.Drawing.Point(507, 154)
            Me.Cal16.Name = "Cal16"
            Me.Cal16.Size = New System.Drawing.Size(40, 19)
            Me.Cal16.TabIndex = 59
            Me.Cal16.Text = "Cal16:"
            '
            'Cal15
            '
            Me.Cal15.Location = New System.Drawing.Point(507, 126)
            Me.Cal15.Name = "Cal15"
            Me.Cal15.Size = New System.Drawing.Size(40, 19)
            Me.Cal15.TabIndex = 58
            Me.Cal15.Text = "Cal15:"
            '
            'Cal14
            '
            Me.Cal14.Location = New System.Drawing.Point(507, 98)
            Me.Cal14.Name = "Cal14"
            Me.Cal14.Size = New System.Drawing.Size(40, 19)
            Me.Cal14.TabIndex = 57
            Me.Cal14.Text = "Cal14:"
            '
            'Cal13
            '
            Me.Cal13.Location = New System.Drawing.Point(507, 70)
            Me.Cal13.Name = "Cal13"
            Me.Cal13.Size = New System.Drawing.Size(40, 19)
            Me.Cal13.TabIndex = 56
            Me.Cal13.Text = "Cal13:"
            '
            'Cal12
            '
            Me.Cal12.Location = New System.Drawing.Point(507, 42)
            Me.Cal12.Name = "Cal12"
            Me.Cal12.Size = New System.Drawing.Size(40, 19)
            Me.Cal12.TabIndex = 55
            Me.Cal12.Text = "Cal12:"
            '
            'Cal11
            '
            Me.Cal11.Location = New System.Drawing.Point(507, 14)
            Me.Cal11.Name = "Cal11"
            Me.Cal11.Size = New System.Drawing.Size(40, 19)
            Me.Cal11.TabIndex = 54
            Me.Cal11.Text = "Cal11:"
            '
            'Cal10
            '
            Me.Cal10.Location = New System.Drawing.Point(24, 266)
            Me.Cal10.Name = "Cal10"
            Me.Cal10.Size = New System.Drawing.Size(40, 19)
            Me.Cal10.TabIndex = 53
            Me.Cal10.Text = "Cal10:"
            '
            'Cal09
            '
            Me.Cal09.Location = New System.Drawing.Point(24, 238)
            Me.Cal09.Name = "Cal09"
            Me.Cal09.Size = New System.Drawing.Size(40, 19)
            Me.Cal09.TabIndex = 52
            Me.Cal09.Text = "Cal09:"
            '
            'Cal08
            '
            Me.Cal08.Location = New System.Drawing.Point(24, 210)
            Me.Cal08.Name = "Cal08"
            Me.Cal08.Size = New System.Drawing.Size(40, 19)
            Me.Cal08.TabIndex = 51
            Me.Cal08.Text = "Cal08:"
            '
            'Cal18
            '
            Me.Cal18.Location = New System.Drawing.Point(507, 209)
            Me.Cal18.Name = "Cal18"
            Me.Cal18.Size = New System.Drawing.Size(40, 19)
            Me.Cal18.TabIndex = 51
            Me.Cal18.Text = "Cal18:"
            '
            'Cal19
            '
            Me.Cal19.Location = New System.Drawing.Point(507, 237)
            Me.Cal19.Name = "Cal19"
            Me.Cal19.Size = New System.Drawing.Size(40, 19)
            Me.Cal19.TabIndex = 52
            Me.Cal19.Text = "Cal19:"
            '
            'Cal20
            '
            Me.Cal20.Location = New System.Drawing.Point(507, 265)
            Me.Cal20.Name = "Cal20"
            Me.Cal20.Size = New System.Drawing.Size(40, 19)
            Me.Cal20.TabIndex = 53
            Me.Cal20.Text = "Cal20:"
            '
            'COGSCode
            '
            Me.COGSCode.Location = New System.Drawing.Point(24, 317)
            Me.COGSCode.Name = "COGSCode"
            Me.COGSCode.Size = New System.Drawing.Size(104, 19)
            Me.COGSCode.TabIndex = 52
            Me.COGSCode.Text = "COGS Code"
            '
            'SalesVolumeCode
            '
            Me.SalesVolumeCode.Location = New System.Drawing.Point(495, 317)
            Me.SalesVolumeCode.Name = "SalesVolumeCode"
            Me.SalesVolumeCode.Size = New System.Drawing.Size(141, 19)
            Me.SalesVolumeCode.TabIndex = 52
            Me.SalesVolumeCode.Text = "Sales Volume Code"
            '
            'ExDate1DescLabel
            '
            Me.ExDate1DescLabel.Location = New System.Drawing.Point(20, 73)
            Me.ExDate1DescLabel.Name = "ExDate1DescLabel"
            Me.ExDate1DescLabel.Size = New System.Drawing.Size(80, 19)
            Me.ExDate1DescLabel.TabIndex = 0
            Me.ExDate1DescLabel.Text = "Ex Date1Desc:"
            '
            'ExDate2DescLabel
            '
            Me.ExDate2DescLabel.Location = New System.Drawing.Point(20, 101)
            Me.ExDate2DescLabel.Name = "ExDate2DescLabel"
            Me.ExDate2DescLabel.Size = New System.Drawing.Size(80, 19)
            Me.ExDate2DescLabel.TabIndex = 2
            Me.ExDate2DescLabel.Text = "Ex Date2Desc:"
            '
            'ExDate3DescLabel
            '
            Me.ExDate3DescLabel.Location = New System.Drawing.Point(20, 129)
            Me.ExDate3DescLabel.Name = "ExDate3DescLabel"
            Me.ExDate3DescLabel.Size = New System.Drawing.Size(80, 19)
            Me.ExDate3DescLabel.TabIndex = 4
            Me.ExDate3DescLabel.Text = "Ex Date3Desc:"
            '
            'ExDate4DescLabel
            '
            Me.ExDate4DescLabel.Location = New System.Drawing.Point(20, 157)
            Me.ExDate4DescLabel.Name = "ExDate4DescLabel"
            Me.ExDate4DescLabel.Size = New System.Drawing.Size(80, 19)
            Me.ExDate4DescLabel.TabIndex = 6
            Me.ExDate4DescLabel.Text = "Ex Date4Desc:"
            '
            'ExDate5DescLabel
            '
            Me.ExDate5DescLabel.Location = New System.Drawing.Point(20, 185)
            Me.ExDate5DescLabel.Name = "ExDate5DescLabel"
            Me.ExDate5DescLabel.Size = New System.Drawing.Size(80, 19)
            Me.ExDate5DescLabel.TabIndex = 8
            Me.ExDate5DescLabel.Text = "Ex Date5Desc:"
            '
            'ExVal1DescLabel
            '
            Me.ExVal1DescLabel.Location = New System.Drawing.Point(419, 70)
            Me.ExVal1DescLabel.Name = "ExVal1DescLabel"
            Me.ExVal1DescLabel.Size = New System.Drawing.Size(72, 19)
            Me.ExVal1DescLabel.TabIndex = 10
            Me.ExVal1DescLabel.Text = "Ex Val1Desc:"
            '
            'ExVal2DescLabel
            '
            Me.ExVal2DescLabel.Location = New System.Drawing.Point(419, 98)
            Me.ExVal2DescLabel.Name = "ExVal2DescLabel"
            Me.ExVal2DescLabel.Size = New System.Drawing.Size(72, 19)
            Me.ExVal2DescLabel.TabIndex = 12
            Me.ExVal2DescLabel.Text = "Ex Val2Desc:"
            '
            'ExVal3DescLabel
            '
            Me.ExVal3DescLabel.Location = New System.Drawing.Point(419, 126)
            Me.ExVal3DescLabel.Name = "ExVal3DescLabel"
            Me.ExVal3DescLabel.Size = New System.Drawing.Size(72, 19)
            Me.ExVal3DescLabel.TabIndex = 14
            Me.ExVal3DescLabel.Text = "Ex Val3Desc:"
            '
            'ExVal4DescLabel
            '
            Me.ExVal4DescLabel.Location = New System.Drawing.Point(419, 154)
            Me.ExVal4DescLabel.Name = "ExVal4DescLabel"
            Me.ExVal4DescLabel.Size = New System.Drawing.Size(72, 19)
            Me.ExVal4DescLabel.TabIndex = 16
            Me.ExVal4DescLabel.Text = "Ex Val4Desc:"
            '
            'ExVal5DescLabel
            '
            Me.ExVal5DescLabel.Location = New System.Drawing.Point(419, 182)
            Me.ExVal5DescLabel.Name = "ExVal5DescLabel"
            Me.ExVal5DescLabel.Size = New System.Drawing.Size(72, 19)
            Me.ExVal5DescLabel.TabIndex = 18
            Me.ExVal5DescLabel.Text = "Ex Val5Desc:"
            '
            'ExCustCode1DescLabel
            '
            Me.ExCustCode1DescLabel.Location = New System.Drawing.Point(20, 27)
            Me.ExCustCode1DescLabel.Name = "ExCustCode1DescLabel"
            Me.ExCustCode1DescLabel.Size = New System.Drawing.Size(108, 19)
            Me.ExCustCode1DescLabel.TabIndex = 20
            Me.ExCustCode1DescLabel.Text = "Ex Cust Code1Desc:"
            '
            'ExCustCode2DescLabel
            '
            Me.ExCustCode2DescLabel.Location = New System.Drawing.Point(419, 27)
            Me.ExCustCode2DescLabel.Name = "ExCustCode2DescLabel"
            Me.ExCustCode2DescLabel.Size = New System.Drawing.Size(108, 19)
            Me.ExCustCode2DescLabel.TabIndex = 22
            Me.ExCustCode2DescLabel.Text = "Ex Cust Code2Desc:"
            '
            'ExText1DescLabel
            '
            Me.ExText1DescLabel.Location = New System.Drawing.Point(20, 229)
            Me.ExText1DescLabel.Name = "ExText1DescLabel"
            Me.ExText1DescLabel.Size = New System.Drawing.Size(78, 19)
            Me.ExText1DescLabel.TabIndex = 24
            Me.ExText1DescLabel.Text = "Ex Text1Desc:"
            '
            'ExText2DescLabel
            '
            Me.ExText2DescLabel.Location = New System.Drawing.Point(419, 226)
            Me.ExText2DescLabel.Name = "ExText2DescLabel"
            Me.ExText2DescLabel.Size = New System.Drawing.Size(78, 19)
            Me.ExText2DescLabel.TabIndex = 26
            Me.ExText2DescLabel.Text = "Ex Text2Desc:"
            '
            'DagLabel
            '
            Me.DagLabel.Location = New System.Drawing.Point(511, 57)
            Me.DagLabel.Name = "DagLabel"
            Me.DagLabel.Size = New System.Drawing.Size(33, 19)
            Me.DagLabel.TabIndex = 43
            Me.DagLabel.Text = "Dag:"
            '
            'ReportTemplateLabel
            '
            Me.ReportTemplateLabel.Location = New System.Drawing.Point(461, 52)
            Me.ReportTemplateLabel.Name = "ReportTemplateLabel"
            Me.ReportTemplateLabel.Size = New System.Drawing.Size(96, 19)
            Me.ReportTemplateLabel.TabIndex = 64
            Me.ReportTemplateLabel.Text = "Report Template:"
            '
            'VerifyMailLabel
            '
            Me.VerifyMailLabel.Location = New System.Drawing.Point(461, 228)
            Me.VerifyMailLabel.Name = "VerifyMailLabel"
            Me.VerifyMailLabel.Size = New System.Drawing.Size(66, 19)
            Me.VerifyMailLabel.TabIndex = 64
            Me.VerifyMailLabel.Text = "Verify Mail:"
            '
            'ReleaseMailLabel
            '
            Me.ReleaseMailLabel.Location = New System.Drawing.Point(461, 256)
            Me.ReleaseMailLabel.Name = "ReleaseMailLabel"
            Me.ReleaseMailLabel.Size = New System.Drawing.Size(75, 19)
            Me.ReleaseMailLabel.TabIndex = 65
            Me.ReleaseMailLabel.Text = "Release Mail:"
            '
            'RejectMailLabel
            '
            Me.RejectMailLabel.Location = New System.Drawing.Point(461, 284)
            Me.RejectMailLabel.Name = "RejectMailLabel"
            Me.RejectMailLabel.Size = New System.Drawing.Size(68, 19)
            Me.RejectMailLabel.TabIndex = 66
            Me.RejectMailLabel.Text = "Reject Mail:"
            '
            'TransTypeTextBox
            '
            Me.TransTypeTextBox.AllowDrag = False
            Me.TransTypeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
            Me.TransTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "TransType", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.TransTypeTextBox.Location = New System.Drawing.Point(25, 8)
            Me.TransTypeTextBox.MaxLength = 5
            Me.TransTypeTextBox.Name = "TransTypeTextBox"
            Me.TransTypeTextBox.Size = New System.Drawing.Size(125, 22)
            Me.TransTypeTextBox.TabIndex = 0
            '
            'SDBindingSource
            '
            Me.SDBindingSource.DataSource = GetType(velvatix.BO.SO.SD)
            '
            'key
            '
            Me.key.Controls.Add(Me.TransTypeTextBox)
            Me.key.Location = New System.Drawing.Point(161, 6)
            Me.key.Name = "key"
            Me.key.Size = New System.Drawing.Size(164, 40)
            Me.key.TabIndex = 0
            '
            'DescriptnTextBox
            '
            Me.DescriptnTextBox.AllowDrag = False
            Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Descriptn", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DescriptnTextBox.Location = New System.Drawing.Point(331, 14)
            Me.DescriptnTextBox.MaxLength = 30
            Me.DescriptnTextBox.Name = "DescriptnTextBox"
            Me.DescriptnTextBox.Size = New System.Drawing.Size(448, 22)
            Me.DescriptnTextBox.TabIndex = 1
            '
            'CredDebTextBox
            '
            Me.CredDebTextBox.AllowDrag = False
            Me.CredDebTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
            Me.CredDebTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "CredDeb", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.CredDebTextBox.Location = New System.Drawing.Point(186, 57)
            Me.CredDebTextBox.MaxLength = 1
            Me.CredDebTextBox.Name = "CredDebTextBox"
            Me.CredDebTextBox.Size = New System.Drawing.Size(45, 22)
            Me.CredDebTextBox.TabIndex = 2
            '
            'KryptonPanel1
            '
            Me.KryptonPanel1.Controls.Add(Me.DagLabel)
            Me.KryptonPanel1.Controls.Add(Me.DagKryptonTextBox)
            Me.KryptonPanel1.Controls.Add(Me.key)
            Me.KryptonPanel1.Controls.Add(Me.CredDebTextBox)
            Me.KryptonPanel1.Controls.Add(Me.DescriptnTextBox)
            Me.KryptonPanel1.Controls.Add(Me.CredDeb)
            Me.KryptonPanel1.Controls.Add(Me.TransType)
            Me.KryptonPanel1.Controls.Add(Me.QueryLink26)
            Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
            Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
            Me.KryptonPanel1.Name = "KryptonPanel1"
            Me.KryptonPanel1.Size = New System.Drawing.Size(855, 99)
            Me.KryptonPanel1.TabIndex = 0
            '
            'DagKryptonTextBox
            '
            Me.DagKryptonTextBox.AllowDrag = False
            Me.DagKryptonTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "Dag", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.DagKryptonTextBox.Location = New System.Drawing.Point(641, 57)
            Me.DagKryptonTextBox.Name = "DagKryptonTextBox"
            Me.DagKryptonTextBox.Size = New System.Drawing.Size(100, 22)
            Me.DagKryptonTextBox.TabIndex = 44
            '
            'CredDeb
            '
            Me.CredDeb.Location = New System.Drawing.Point(24, 55)
            Me.CredDeb.Name = "CredDeb"
            Me.CredDeb.Size = New System.Drawing.Size(100, 19)
            Me.CredDeb.TabIndex = 43
            Me.CredDeb.Text = "Credit/Debit Note"
            '
            'TransType
            '
            Me.TransType.Location = New System.Drawing.Point(24, 16)
            Me.TransType.Name = "TransType"
            Me.TransType.Size = New System.Drawing.Size(95, 19)
            Me.TransType.TabIndex = 43
            Me.TransType.Text = "Transaction Type"
            '
            'QueryLink26
            '
            Me.QueryLink26.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
            Me.QueryLink26.BackColor = System.Drawing.Color.Transparent
            Me.QueryLink26.DescriptionLabel = Nothing
            Me.QueryLink26.DescriptionTextBox = Nothing
            Me.QueryLink26.LinkLabel = Nothing
            Me.QueryLink26.LinkSourceCode = "DA"
            Me.QueryLink26.LinkTextBox = Me.DagKryptonTextBox
            Me.QueryLink26.Location = New System.Drawing.Point(748, 60)
            Me.QueryLink26.Margin = New Gizmox.WebGUI.Forms.Padding(4)
            Me.QueryLink26.Name = "QueryLink26"
            Me.QueryLink26.Prompt = ""
            Me.QueryLink26.Size = New System.Drawing.Size(20, 19)
            Me.QueryLink26.TabIndex = 21
            Me.QueryLink26.TabStop = False
            '
            'AccntPerLineTextBox
            '
            Me.AccntPerLineTextBox.AllowDrag = False
            Me.AccntPerLineTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
            Me.AccntPerLineTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "AccntPerLine", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.AccntPerLineTextBox.Location = New System.Drawing.Point(309, 129)
            Me.AccntPerLineTextBox.MaxLength = 1
            Me.AccntPerLineTextBox.Name = "AccntPerLineTextBox"
            Me.AccntPerLineTextBox.Size = New System.Drawing.Size(40, 22)
            Me.AccntPerLineTextBox.TabIndex = 3
            '
            'AccntPerLine
            '
            Me.AccntPerLine.Location = New System.Drawing.Point(24, 130)
            Me.AccntPerLine.Name = "AccntPerLine"
            Me.AccntPerLine.Size = New System.Drawing.Size(171, 19)
            Me.AccntPerLine.TabIndex = 43
            Me.AccntPerLine.Text = "Account Code Per Line"
            '
            'EnterPmtDate
            '
            Me.EnterPmtDate.Location = New System.Drawing.Point(24, 104)
            Me.EnterPmtDate.Name = "EnterPmtDate"
            Me.EnterPmtDate.Size = New System.Drawing.Size(139, 19)
            Me.EnterPmtDate.TabIndex = 43
            Me.EnterPmtDate.Text = "EnterPmtDate"
            '
            'EnterDelDueDate
            '
            Me.EnterDelDueDate.Location = New System.Drawing.Point(24, 78)
            Me.EnterDelDueDate.Name = "EnterDelDueDate"
            Me.EnterDelDueDate.Size = New System.Drawing.Size(112, 19)
            Me.EnterDelDueDate.TabIndex = 43
            Me.EnterDelDueDate.Text = "EnterDelDueDate"
            '
            'StkInterface
            '
            Me.StkInterface.Location = New System.Drawing.Point(461, 157)
            Me.StkInterface.Name = "StkInterface"
            Me.StkInterface.Size = New System.Drawing.Size(69, 19)
            Me.StkInterface.TabIndex = 43
            Me.StkInterface.Text = "StkInterface"
            '
            'PriceBaseDate
            '
            Me.PriceBaseDate.Location = New System.Drawing.Point(30, 305)
            Me.PriceBaseDate.Name = "PriceBaseDate"
            Me.PriceBaseDate.Size = New System.Drawing.Size(111, 19)
            Me.PriceBaseDate.TabIndex = 43
            Me.PriceBaseDate.Text = "PriceBaseDate"
            '
            'InvInterface
            '
            Me.InvInterface.Location = New System.Drawing.Point(461, 131)
            Me.InvInterface.Name = "InvInterface"
            Me.InvInterface.Size = New System.Drawing.Size(69, 19)
            Me.InvInterface.TabIndex = 43
            Me.InvInterface.Text = "InvInterface"
            '
            'UpdateStock
            '
            Me.UpdateStock.Location = New System.Drawing.Point(30, 279)
            Me.UpdateStock.Name = "UpdateStock"
            Me.UpdateStock.Size = New System.Drawing.Size(105, 19)
            Me.UpdateStock.TabIndex = 43
            Me.UpdateStock.Text = "Update Stock"
            '
            'QuotationExpiryDays
            '
            Me.QuotationExpiryDays.Location = New System.Drawing.Point(30, 251)
            Me.QuotationExpiryDays.Name = "QuotationExpiryDays"
            Me.QuotationExpiryDays.Size = New System.Drawing.Size(121, 19)
            Me.QuotationExpiryDays.TabIndex = 43
            Me.QuotationExpiryDays.Text = "Quotation Expiry Days"
            '
            'SeqCode
            '
            Me.SeqCode.Location = New System.Drawing.Point(30, 225)
            Me.SeqCode.Name = "SeqCode"
            Me.SeqCode.Size = New System.Drawing.Size(55, 19)
            Me.SeqCode.TabIndex = 43
            Me.SeqCode.Text = "SeqCode"
            '
            'ManualNos
            '
            Me.ManualNos.Location = New System.Drawing.Point(23, 52)
            Me.ManualNos.Name = "ManualNos"
            Me.ManualNos.Size = New System.Drawing.Size(96, 19)
            Me.ManualNos.TabIndex = 43
            Me.ManualNos.Text = "ManualNos"
            '
            'PriceBaseDateTextBox
            '
            Me.PriceBaseDateTextBox.AllowDrag = False
            Me.PriceBaseDateTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
            Me.PriceBaseDateTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.SDBindingSource, "PriceBaseDate", True, Global.Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
            Me.InitializeComponentPart2()
            Me.InitializeComponentPart3()
            Me.InitializeComponentPart4()
            Me.InitializeComponentPart5()
        End Sub

    End Class
End Namespace
