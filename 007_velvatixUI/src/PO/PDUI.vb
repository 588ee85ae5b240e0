Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Text.RegularExpressions
Imports velvatix.BO
Imports velvatix.Appl
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper

Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PDUI
  Inherits velvatix.UI.UIGenPart


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.No03 = New Gizmox.WebGUI.Forms.Label()
        Me.No04 = New Gizmox.WebGUI.Forms.Label()
        Me.No06 = New Gizmox.WebGUI.Forms.Label()
        Me.No07 = New Gizmox.WebGUI.Forms.Label()
        Me.No08 = New Gizmox.WebGUI.Forms.Label()
        Me.No09 = New Gizmox.WebGUI.Forms.Label()
        Me.No10 = New Gizmox.WebGUI.Forms.Label()
        Me.No11 = New Gizmox.WebGUI.Forms.Label()
        Me.No12 = New Gizmox.WebGUI.Forms.Label()
        Me.No13 = New Gizmox.WebGUI.Forms.Label()
        Me.No14 = New Gizmox.WebGUI.Forms.Label()
        Me.No15 = New Gizmox.WebGUI.Forms.Label()
        Me.No16 = New Gizmox.WebGUI.Forms.Label()
        Me.No17 = New Gizmox.WebGUI.Forms.Label()
        Me.LineValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.SplitValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.MatchValue1Label = New Gizmox.WebGUI.Forms.Label()
        Me.MatchValue2Label = New Gizmox.WebGUI.Forms.Label()
        Me.MatchValue3Label = New Gizmox.WebGUI.Forms.Label()
        Me.MatchValue4Label = New Gizmox.WebGUI.Forms.Label()
        Me.BudgetValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.ExpValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.StdValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LatValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AveValueLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LiCommitmentLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LiInventoryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.LiApprInvLabel = New Gizmox.WebGUI.Forms.Label()
        Me.No05 = New Gizmox.WebGUI.Forms.Label()
        Me.CalCodesLabel = New Gizmox.WebGUI.Forms.Label()
        Me.No02 = New Gizmox.WebGUI.Forms.Label()
        Me.PDBindingSource = New Gizmox.WebGUI.Forms.BindingSource(Me.components)
        Me.KryptonPanel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.TransType = New Gizmox.WebGUI.Forms.Label()
        Me.DescriptnTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.key = New Gizmox.WebGUI.Forms.Panel()
        Me.TransTypeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.OrdRet = New Gizmox.WebGUI.Forms.Label()
        Me.OrdRetTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ManualRef = New Gizmox.WebGUI.Forms.Label()
        Me.PoPrefix = New Gizmox.WebGUI.Forms.Label()
        Me.AuditDate = New Gizmox.WebGUI.Forms.Label()
        Me.UpdateStock = New Gizmox.WebGUI.Forms.Label()
        Me.ReceiptPerLine = New Gizmox.WebGUI.Forms.Label()
        Me.GRN = New Gizmox.WebGUI.Forms.Label()
        Me.AssetPerLine = New Gizmox.WebGUI.Forms.Label()
        Me.PoFormat = New Gizmox.WebGUI.Forms.Label()
        Me.AccntPerLine = New Gizmox.WebGUI.Forms.Label()
        Me.DirectPrint = New Gizmox.WebGUI.Forms.Label()
        Me.DueDatePerLine = New Gizmox.WebGUI.Forms.Label()
        Me.InvAddrCode = New Gizmox.WebGUI.Forms.Label()
        Me.OrdInvEntry = New Gizmox.WebGUI.Forms.Label()
        Me.Behaviors = New Gizmox.WebGUI.Forms.Label()
        Me.EntryRules = New Gizmox.WebGUI.Forms.Label()
        Me.PoFormatTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.PoPrefixTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ReceiptPerLineCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.AssetPerLineTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AuditDateCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DirectPrintTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ManualRefCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.InvAddrCodeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.AccntPerLineTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.DueDatePerLineCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.UpdateStockTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.GrnCheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.OrdInvEntryTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink17 = New velvatix.UI.QueryLink()
        Me.KryptonLabel17 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal17TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink16 = New velvatix.UI.QueryLink()
        Me.KryptonLabel16 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal16TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink15 = New velvatix.UI.QueryLink()
        Me.KryptonLabel15 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal15TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink8 = New velvatix.UI.QueryLink()
        Me.KryptonLabel14 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal14TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink9 = New velvatix.UI.QueryLink()
        Me.KryptonLabel13 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal13TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink10 = New velvatix.UI.QueryLink()
        Me.KryptonLabel12 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal12TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink11 = New velvatix.UI.QueryLink()
        Me.KryptonLabel11 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal11TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink12 = New velvatix.UI.QueryLink()
        Me.KryptonLabel10 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal10TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink13 = New velvatix.UI.QueryLink()
        Me.KryptonLabel9 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal09TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink14 = New velvatix.UI.QueryLink()
        Me.KryptonLabel8 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal08TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink7 = New velvatix.UI.QueryLink()
        Me.KryptonLabel7 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal07TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink6 = New velvatix.UI.QueryLink()
        Me.KryptonLabel6 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal06TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink5 = New velvatix.UI.QueryLink()
        Me.KryptonLabel5 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal05TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink4 = New velvatix.UI.QueryLink()
        Me.KryptonLabel4 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal04TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink3 = New velvatix.UI.QueryLink()
        Me.KryptonLabel3 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal03TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink2 = New velvatix.UI.QueryLink()
        Me.KryptonLabel2 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal02TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink1 = New velvatix.UI.QueryLink()
        Me.KryptonLabel1 = New Gizmox.WebGUI.Forms.Label()
        Me.Cal01TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Detail = New Gizmox.WebGUI.Forms.Label()
        Me.Header = New Gizmox.WebGUI.Forms.Label()
        Me.M9 = New Gizmox.WebGUI.Forms.Label()
        Me.M8 = New Gizmox.WebGUI.Forms.Label()
        Me.M7 = New Gizmox.WebGUI.Forms.Label()
        Me.M6 = New Gizmox.WebGUI.Forms.Label()
        Me.M5 = New Gizmox.WebGUI.Forms.Label()
        Me.M4 = New Gizmox.WebGUI.Forms.Label()
        Me.M3 = New Gizmox.WebGUI.Forms.Label()
        Me.M2 = New Gizmox.WebGUI.Forms.Label()
        Me.M1 = New Gizmox.WebGUI.Forms.Label()
        Me.M0 = New Gizmox.WebGUI.Forms.Label()
        Me.DAnalM0CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM9CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM8CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM7CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM6CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM5CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM4CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM3CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM2CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DAnalM1CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM9CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM8CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM7CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM6CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM5CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM4CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM3CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM2CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM1CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.HAnalM0CheckBox = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PDNavigator = New Gizmox.WebGUI.Forms.TabControl()
        Me.navGeneral = New Gizmox.WebGUI.Forms.TabPage()
        Me.LiApprInvKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LiInventoryKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LiCommitmentKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink33 = New velvatix.UI.QueryLink()
        Me.QueryLink32 = New velvatix.UI.QueryLink()
        Me.QueryLink31 = New velvatix.UI.QueryLink()
        Me.QueryLink19 = New velvatix.UI.QueryLink()
        Me.QueryLink18 = New velvatix.UI.QueryLink()
        Me.LILabel = New Gizmox.WebGUI.Forms.Label()
        Me.navCalculation = New Gizmox.WebGUI.Forms.TabPage()
        Me.OverrideBpcKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ControlLabel = New Gizmox.WebGUI.Forms.Label()
        Me.InventoryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.POLineLabel = New Gizmox.WebGUI.Forms.Label()
        Me.AveValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LatValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.StdValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.ExpValueKryptonTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.BudgetValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MatchValue4TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MatchValue3TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MatchValue2TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.MatchValue1TextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.SplitValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.LineValueTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal17ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal16ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal15ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal14ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal13ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal12ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal11ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal10ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal09ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal08ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal07ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal06ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal05ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal04ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal03ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal02ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.Cal01ModeTextBox = New Gizmox.WebGUI.Forms.TextBox()
        Me.QueryLink30 = New velvatix.UI.QueryLink()
        Me.KryptonLabel28 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink29 = New velvatix.UI.QueryLink()
        Me.KryptonLabel27 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink28 = New velvatix.UI.QueryLink()
        Me.KryptonLabel26 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink27 = New velvatix.UI.QueryLink()
        Me.KryptonLabel25 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink26 = New velvatix.UI.QueryLink()
        Me.KryptonLabel24 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink25 = New velvatix.UI.QueryLink()
        Me.KryptonLabel23 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink24 = New velvatix.UI.QueryLink()
        Me.KryptonLabel22 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink23 = New velvatix.UI.QueryLink()
        Me.KryptonLabel21 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink22 = New velvatix.UI.QueryLink()
        Me.KryptonLabel20 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink21 = New velvatix.UI.QueryLink()
        Me.KryptonLabel19 = New Gizmox.WebGUI.Forms.Label()
        Me.QueryLink20 = New velvatix.UI.QueryLink()
        Me.KryptonLabel18 = New Gizmox.WebGUI.Forms.Label()
        Me.EntryLabel = New Gizmox.WebGUI.Forms.Label()
        Me.labBasePurchCost = New Gizmox.WebGUI.Forms.Label()
        Me.No01 = New Gizmox.WebGUI.Forms.Label()
        Me.navAnalysis = New Gizmox.WebGUI.Forms.TabPage()
        Me.WP.SuspendLayout()
        Me.Part.SuspendLayout()
        CType(Me.PDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.key.SuspendLayout()
        CType(Me.PDNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PDNavigator.SuspendLayout()
        Me.navGeneral.SuspendLayout()
        Me.navCalculation.SuspendLayout()
        Me.navAnalysis.SuspendLayout()
        Me.SuspendLayout()
        '
        'WP
        '
        Me.WP.Controls.Add(Me.PDNavigator)
        Me.WP.Controls.Add(Me.KryptonPanel1)
        Me.WP.Size = New System.Drawing.Size(936, 700)
        '
        'Part
        '
        Me.Part.Size = New System.Drawing.Size(938, 777)
        Me.Part.Controls.SetChildIndex(Me.WP, 0)
        '
        'No03
        '
        Me.No03.Location = New System.Drawing.Point(18, 143)
        Me.No03.Name = "No03"
        Me.No03.Size = New System.Drawing.Size(40, 19)
        Me.No03.TabIndex = 4
        Me.No03.Text = "Cal03:"
        '
        'No04
        '
        Me.No04.Location = New System.Drawing.Point(18, 173)
        Me.No04.Name = "No04"
        Me.No04.Size = New System.Drawing.Size(40, 19)
        Me.No04.TabIndex = 6
        Me.No04.Text = "Cal04:"
        '
        'No06
        '
        Me.No06.Location = New System.Drawing.Point(18, 235)
        Me.No06.Name = "No06"
        Me.No06.Size = New System.Drawing.Size(40, 19)
        Me.No06.TabIndex = 10
        Me.No06.Text = "Cal06:"
        '
        'No07
        '
        Me.No07.Location = New System.Drawing.Point(18, 266)
        Me.No07.Name = "No07"
        Me.No07.Size = New System.Drawing.Size(40, 19)
        Me.No07.TabIndex = 12
        Me.No07.Text = "Cal07:"
        '
        'No08
        '
        Me.No08.Location = New System.Drawing.Point(18, 297)
        Me.No08.Name = "No08"
        Me.No08.Size = New System.Drawing.Size(40, 19)
        Me.No08.TabIndex = 14
        Me.No08.Text = "Cal08:"
        '
        'No09
        '
        Me.No09.Location = New System.Drawing.Point(18, 328)
        Me.No09.Name = "No09"
        Me.No09.Size = New System.Drawing.Size(40, 19)
        Me.No09.TabIndex = 16
        Me.No09.Text = "Cal09:"
        '
        'No10
        '
        Me.No10.Location = New System.Drawing.Point(18, 359)
        Me.No10.Name = "No10"
        Me.No10.Size = New System.Drawing.Size(40, 19)
        Me.No10.TabIndex = 18
        Me.No10.Text = "Cal10:"
        '
        'No11
        '
        Me.No11.Location = New System.Drawing.Point(18, 390)
        Me.No11.Name = "No11"
        Me.No11.Size = New System.Drawing.Size(40, 19)
        Me.No11.TabIndex = 20
        Me.No11.Text = "Cal11:"
        '
        'No12
        '
        Me.No12.Location = New System.Drawing.Point(18, 421)
        Me.No12.Name = "No12"
        Me.No12.Size = New System.Drawing.Size(40, 19)
        Me.No12.TabIndex = 22
        Me.No12.Text = "Cal12:"
        '
        'No13
        '
        Me.No13.Location = New System.Drawing.Point(18, 452)
        Me.No13.Name = "No13"
        Me.No13.Size = New System.Drawing.Size(40, 19)
        Me.No13.TabIndex = 24
        Me.No13.Text = "Cal13:"
        '
        'No14
        '
        Me.No14.Location = New System.Drawing.Point(18, 483)
        Me.No14.Name = "No14"
        Me.No14.Size = New System.Drawing.Size(40, 19)
        Me.No14.TabIndex = 26
        Me.No14.Text = "Cal14:"
        '
        'No15
        '
        Me.No15.Location = New System.Drawing.Point(18, 512)
        Me.No15.Name = "No15"
        Me.No15.Size = New System.Drawing.Size(40, 19)
        Me.No15.TabIndex = 28
        Me.No15.Text = "Cal15:"
        '
        'No16
        '
        Me.No16.Location = New System.Drawing.Point(18, 541)
        Me.No16.Name = "No16"
        Me.No16.Size = New System.Drawing.Size(40, 19)
        Me.No16.TabIndex = 30
        Me.No16.Text = "Cal16:"
        '
        'No17
        '
        Me.No17.Location = New System.Drawing.Point(18, 570)
        Me.No17.Name = "No17"
        Me.No17.Size = New System.Drawing.Size(40, 19)
        Me.No17.TabIndex = 32
        Me.No17.Text = "Cal17:"
        '
        'LineValueLabel
        '
        Me.LineValueLabel.Location = New System.Drawing.Point(486, 53)
        Me.LineValueLabel.Name = "LineValueLabel"
        Me.LineValueLabel.Size = New System.Drawing.Size(64, 19)
        Me.LineValueLabel.TabIndex = 86
        Me.LineValueLabel.Text = "Line Value:"
        '
        'SplitValueLabel
        '
        Me.SplitValueLabel.Location = New System.Drawing.Point(486, 440)
        Me.SplitValueLabel.Name = "SplitValueLabel"
        Me.SplitValueLabel.Size = New System.Drawing.Size(66, 19)
        Me.SplitValueLabel.TabIndex = 88
        Me.SplitValueLabel.Text = "Split Value:"
        '
        'MatchValue1Label
        '
        Me.MatchValue1Label.Location = New System.Drawing.Point(486, 97)
        Me.MatchValue1Label.Name = "MatchValue1Label"
        Me.MatchValue1Label.Size = New System.Drawing.Size(81, 19)
        Me.MatchValue1Label.TabIndex = 90
        Me.MatchValue1Label.Text = "Match Value1:"
        '
        'MatchValue2Label
        '
        Me.MatchValue2Label.Location = New System.Drawing.Point(486, 128)
        Me.MatchValue2Label.Name = "MatchValue2Label"
        Me.MatchValue2Label.Size = New System.Drawing.Size(81, 19)
        Me.MatchValue2Label.TabIndex = 92
        Me.MatchValue2Label.Text = "Match Value2:"
        '
        'MatchValue3Label
        '
        Me.MatchValue3Label.Location = New System.Drawing.Point(486, 159)
        Me.MatchValue3Label.Name = "MatchValue3Label"
        Me.MatchValue3Label.Size = New System.Drawing.Size(81, 19)
        Me.MatchValue3Label.TabIndex = 94
        Me.MatchValue3Label.Text = "Match Value3:"
        '
        'MatchValue4Label
        '
        Me.MatchValue4Label.Location = New System.Drawing.Point(486, 190)
        Me.MatchValue4Label.Name = "MatchValue4Label"
        Me.MatchValue4Label.Size = New System.Drawing.Size(81, 19)
        Me.MatchValue4Label.TabIndex = 96
        Me.MatchValue4Label.Text = "Match Value4:"
        '
        'BudgetValueLabel
        '
        Me.BudgetValueLabel.Location = New System.Drawing.Point(486, 474)
        Me.BudgetValueLabel.Name = "BudgetValueLabel"
        Me.BudgetValueLabel.Size = New System.Drawing.Size(80, 19)
        Me.BudgetValueLabel.TabIndex = 98
        Me.BudgetValueLabel.Text = "Budget Value:"
        '
        'ExpValueLabel
        '
        Me.ExpValueLabel.Location = New System.Drawing.Point(486, 505)
        Me.ExpValueLabel.Name = "ExpValueLabel"
        Me.ExpValueLabel.Size = New System.Drawing.Size(61, 19)
        Me.ExpValueLabel.TabIndex = 100
        Me.ExpValueLabel.Text = "Exp Value:"
        '
        'StdValueLabel
        '
        Me.StdValueLabel.Location = New System.Drawing.Point(486, 280)
        Me.StdValueLabel.Name = "StdValueLabel"
        Me.StdValueLabel.Size = New System.Drawing.Size(57, 19)
        Me.StdValueLabel.TabIndex = 102
        Me.StdValueLabel.Text = "StdValue:"
        '
        'LatValueLabel
        '
        Me.LatValueLabel.Location = New System.Drawing.Point(486, 311)
        Me.LatValueLabel.Name = "LatValueLabel"
        Me.LatValueLabel.Size = New System.Drawing.Size(55, 19)
        Me.LatValueLabel.TabIndex = 104
        Me.LatValueLabel.Text = "LatValue:"
        '
        'AveValueLabel
        '
        Me.AveValueLabel.Location = New System.Drawing.Point(486, 342)
        Me.AveValueLabel.Name = "AveValueLabel"
        Me.AveValueLabel.Size = New System.Drawing.Size(59, 19)
        Me.AveValueLabel.TabIndex = 106
        Me.AveValueLabel.Text = "AveValue:"
        '
        'LiCommitmentLabel
        '
        Me.LiCommitmentLabel.Location = New System.Drawing.Point(456, 353)
        Me.LiCommitmentLabel.Name = "LiCommitmentLabel"
        Me.LiCommitmentLabel.Size = New System.Drawing.Size(89, 19)
        Me.LiCommitmentLabel.TabIndex = 37
        Me.LiCommitmentLabel.Text = "Li Commitment:"
        '
        'LiInventoryLabel
        '
        Me.LiInventoryLabel.Location = New System.Drawing.Point(456, 384)
        Me.LiInventoryLabel.Name = "LiInventoryLabel"
        Me.LiInventoryLabel.Size = New System.Drawing.Size(71, 19)
        Me.LiInventoryLabel.TabIndex = 39
        Me.LiInventoryLabel.Text = "Li Inventory:"
        '
        'LiApprInvLabel
        '
        Me.LiApprInvLabel.Location = New System.Drawing.Point(456, 415)
        Me.LiApprInvLabel.Name = "LiApprInvLabel"
        Me.LiApprInvLabel.Size = New System.Drawing.Size(66, 19)
        Me.LiApprInvLabel.TabIndex = 41
        Me.LiApprInvLabel.Text = "Li Appr Inv:"
        '
        'No05
        '
        Me.No05.Location = New System.Drawing.Point(18, 204)
        Me.No05.Name = "No05"
        Me.No05.Size = New System.Drawing.Size(40, 19)
        Me.No05.TabIndex = 8
        Me.No05.Text = "Cal05:"
        '
        'CalCodesLabel
        '
        Me.CalCodesLabel.Location = New System.Drawing.Point(52, 13)
        Me.CalCodesLabel.Name = "CalCodesLabel"
        Me.CalCodesLabel.Size = New System.Drawing.Size(100, 19)
        Me.CalCodesLabel.TabIndex = 0
        Me.CalCodesLabel.Text = "Calculation Codes"
        '
        'No02
        '
        Me.No02.Location = New System.Drawing.Point(18, 111)
        Me.No02.Name = "No02"
        Me.No02.Size = New System.Drawing.Size(40, 19)
        Me.No02.TabIndex = 2
        Me.No02.Text = "Cal02:"
        '
        'PDBindingSource
        '
        Me.PDBindingSource.DataSource = GetType(velvatix.BO.PO.PD)
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoScroll = True
        Me.KryptonPanel1.Controls.Add(Me.TransType)
        Me.KryptonPanel1.Controls.Add(Me.DescriptnTextBox)
        Me.KryptonPanel1.Controls.Add(Me.key)
        Me.KryptonPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(936, 58)
        Me.KryptonPanel1.TabIndex = 0
        '
        'TransType
        '
        Me.TransType.Location = New System.Drawing.Point(19, 20)
        Me.TransType.Name = "TransType"
        Me.TransType.Size = New System.Drawing.Size(82, 19)
        Me.TransType.TabIndex = 4
        Me.TransType.Text = "Purchase Type"
        '
        'DescriptnTextBox
        '
        Me.DescriptnTextBox.AllowDrag = False
        Me.DescriptnTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "Descriptn", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DescriptnTextBox.Location = New System.Drawing.Point(383, 17)
        Me.DescriptnTextBox.Name = "DescriptnTextBox"
        Me.DescriptnTextBox.Size = New System.Drawing.Size(380, 22)
        Me.DescriptnTextBox.TabIndex = 1
        '
        'key
        '
        Me.key.Controls.Add(Me.TransTypeTextBox)
        Me.key.Location = New System.Drawing.Point(217, 15)
        Me.key.Name = "key"
        Me.key.Size = New System.Drawing.Size(150, 35)
        Me.key.TabIndex = 0
        '
        'TransTypeTextBox
        '
        Me.TransTypeTextBox.AllowDrag = False
        Me.TransTypeTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.TransTypeTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "TransType", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.TransTypeTextBox.Location = New System.Drawing.Point(35, 3)
        Me.TransTypeTextBox.MaxLength = 5
        Me.TransTypeTextBox.Name = "TransTypeTextBox"
        Me.TransTypeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.TransTypeTextBox.TabIndex = 0
        '
        'OrdRet
        '
        Me.OrdRet.Location = New System.Drawing.Point(30, 76)
        Me.OrdRet.Name = "OrdRet"
        Me.OrdRet.Size = New System.Drawing.Size(102, 19)
        Me.OrdRet.TabIndex = 4
        Me.OrdRet.Text = "Order/Return"
        '
        'OrdRetTextBox
        '
        Me.OrdRetTextBox.AllowDrag = False
        Me.OrdRetTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.OrdRetTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "OrdRet", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.OrdRetTextBox.Location = New System.Drawing.Point(349, 73)
        Me.OrdRetTextBox.MaxLength = 1
        Me.OrdRetTextBox.Name = "OrdRetTextBox"
        Me.OrdRetTextBox.Size = New System.Drawing.Size(54, 22)
        Me.OrdRetTextBox.TabIndex = 0
        '
        'ManualRef
        '
        Me.ManualRef.Location = New System.Drawing.Point(30, 174)
        Me.ManualRef.Name = "ManualRef"
        Me.ManualRef.Size = New System.Drawing.Size(100, 19)
        Me.ManualRef.TabIndex = 30
        Me.ManualRef.Text = "Manual Reference"
        '
        'PoPrefix
        '
        Me.PoPrefix.Location = New System.Drawing.Point(30, 144)
        Me.PoPrefix.Name = "PoPrefix"
        Me.PoPrefix.Size = New System.Drawing.Size(38, 19)
        Me.PoPrefix.TabIndex = 30
        Me.PoPrefix.Text = "Prefix"
        '
        'AuditDate
        '
        Me.AuditDate.Location = New System.Drawing.Point(30, 277)
        Me.AuditDate.Name = "AuditDate"
        Me.AuditDate.Size = New System.Drawing.Size(107, 19)
        Me.AuditDate.TabIndex = 30
        Me.AuditDate.Text = "Audit Date Per Line"
        '
        'UpdateStock
        '
        Me.UpdateStock.Location = New System.Drawing.Point(444, 241)
        Me.UpdateStock.Name = "UpdateStock"
        Me.UpdateStock.Size = New System.Drawing.Size(114, 19)
        Me.UpdateStock.TabIndex = 30
        Me.UpdateStock.Text = "Update Stock"
        '
        'ReceiptPerLine
        '
        Me.ReceiptPerLine.Location = New System.Drawing.Point(30, 251)
        Me.ReceiptPerLine.Name = "ReceiptPerLine"
        Me.ReceiptPerLine.Size = New System.Drawing.Size(139, 19)
        Me.ReceiptPerLine.TabIndex = 30
        Me.ReceiptPerLine.Text = "Receip Reference Per Line"
        '
        'GRN
        '
        Me.GRN.Location = New System.Drawing.Point(444, 215)
        Me.GRN.Name = "GRN"
        Me.GRN.Size = New System.Drawing.Size(78, 19)
        Me.GRN.TabIndex = 30
        Me.GRN.Text = "Good Receipt "
        '
        'AssetPerLine
        '
        Me.AssetPerLine.Location = New System.Drawing.Point(30, 358)
        Me.AssetPerLine.Name = "AssetPerLine"
        Me.AssetPerLine.Size = New System.Drawing.Size(160, 19)
        Me.AssetPerLine.TabIndex = 30
        Me.AssetPerLine.Text = "Asset Code Per Line"
        '
        'PoFormat
        '
        Me.PoFormat.Location = New System.Drawing.Point(444, 160)
        Me.PoFormat.Name = "PoFormat"
        Me.PoFormat.Size = New System.Drawing.Size(101, 19)
        Me.PoFormat.TabIndex = 30
        Me.PoFormat.Text = "Document Format"
        '
        'AccntPerLine
        '
        Me.AccntPerLine.Location = New System.Drawing.Point(30, 329)
        Me.AccntPerLine.Name = "AccntPerLine"
        Me.AccntPerLine.Size = New System.Drawing.Size(174, 19)
        Me.AccntPerLine.TabIndex = 30
        Me.AccntPerLine.Text = "Account Code Per Line"
        '
        'DirectPrint
        '
        Me.DirectPrint.Location = New System.Drawing.Point(444, 134)
        Me.DirectPrint.Name = "DirectPrint"
        Me.DirectPrint.Size = New System.Drawing.Size(108, 19)
        Me.DirectPrint.TabIndex = 30
        Me.DirectPrint.Text = "Direct Print"
        '
        'DueDatePerLine
        '
        Me.DueDatePerLine.Location = New System.Drawing.Point(30, 303)
        Me.DueDatePerLine.Name = "DueDatePerLine"
        Me.DueDatePerLine.Size = New System.Drawing.Size(143, 19)
        Me.DueDatePerLine.TabIndex = 30
        Me.DueDatePerLine.Text = "Delivery Due Date Per Line"
        '
        'InvAddrCode
        '
        Me.InvAddrCode.Location = New System.Drawing.Point(444, 76)
        Me.InvAddrCode.Name = "InvAddrCode"
        Me.InvAddrCode.Size = New System.Drawing.Size(118, 19)
        Me.InvAddrCode.TabIndex = 30
        Me.InvAddrCode.Text = "Invoice Address Code"
        '
        'OrdInvEntry
        '
        Me.OrdInvEntry.Location = New System.Drawing.Point(30, 105)
        Me.OrdInvEntry.Name = "OrdInvEntry"
        Me.OrdInvEntry.Size = New System.Drawing.Size(139, 19)
        Me.OrdInvEntry.TabIndex = 30
        Me.OrdInvEntry.Text = "Order/ Invoice Entry"
        '
        'Behaviors
        '
        Me.Behaviors.CustomStyle = "stTitle"
        Me.Behaviors.Location = New System.Drawing.Point(444, 22)
        Me.Behaviors.Name = "Behaviors"
        Me.Behaviors.Size = New System.Drawing.Size(93, 27)
        Me.Behaviors.TabIndex = 28
        Me.Behaviors.Text = "Behaviors"
        '
        'EntryRules
        '
        Me.EntryRules.CustomStyle = "stTitle"
        Me.EntryRules.Location = New System.Drawing.Point(30, 22)
        Me.EntryRules.Name = "EntryRules"
        Me.EntryRules.Size = New System.Drawing.Size(104, 27)
        Me.EntryRules.TabIndex = 26
        Me.EntryRules.Text = "Entry Rules"
        '
        'PoFormatTextBox
        '
        Me.PoFormatTextBox.AllowDrag = False
        Me.PoFormatTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "PoFormat", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PoFormatTextBox.Location = New System.Drawing.Point(707, 154)
        Me.PoFormatTextBox.MaxLength = 15
        Me.PoFormatTextBox.Name = "PoFormatTextBox"
        Me.PoFormatTextBox.Size = New System.Drawing.Size(100, 22)
        Me.PoFormatTextBox.TabIndex = 11
        '
        'PoPrefixTextBox
        '
        Me.PoPrefixTextBox.AllowDrag = False
        Me.PoPrefixTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "PoPrefix", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.PoPrefixTextBox.Location = New System.Drawing.Point(349, 141)
        Me.PoPrefixTextBox.MaxLength = 4
        Me.PoPrefixTextBox.Name = "PoPrefixTextBox"
        Me.PoPrefixTextBox.Size = New System.Drawing.Size(54, 22)
        Me.PoPrefixTextBox.TabIndex = 2
        '
        'ReceiptPerLineCheckBox
        '
        Me.ReceiptPerLineCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ReceiptPerLineCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "ReceiptPerLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ReceiptPerLineCheckBox.Location = New System.Drawing.Point(349, 247)
        Me.ReceiptPerLineCheckBox.Name = "ReceiptPerLineCheckBox"
        Me.ReceiptPerLineCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ReceiptPerLineCheckBox.TabIndex = 4
        Me.ReceiptPerLineCheckBox.Text = "_"
        '
        'AssetPerLineTextBox
        '
        Me.AssetPerLineTextBox.AllowDrag = False
        Me.AssetPerLineTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.AssetPerLineTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "AssetPerLine", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AssetPerLineTextBox.Location = New System.Drawing.Point(349, 354)
        Me.AssetPerLineTextBox.MaxLength = 1
        Me.AssetPerLineTextBox.Name = "AssetPerLineTextBox"
        Me.AssetPerLineTextBox.Size = New System.Drawing.Size(54, 22)
        Me.AssetPerLineTextBox.TabIndex = 8
        '
        'AuditDateCheckBox
        '
        Me.AuditDateCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.AuditDateCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "AuditDate", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.AuditDateCheckBox.Location = New System.Drawing.Point(349, 273)
        Me.AuditDateCheckBox.Name = "AuditDateCheckBox"
        Me.AuditDateCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.AuditDateCheckBox.TabIndex = 5
        Me.AuditDateCheckBox.Text = "_"
        '
        'DirectPrintTextBox
        '
        Me.DirectPrintTextBox.AllowDrag = False
        Me.DirectPrintTextBox.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.DirectPrintTextBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("Text", Me.PDBindingSource, "DirectPrint", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.DirectPrintTextBox.Location = New System.Drawing.Point(707, 128)
        Me.DirectPrintTextBox.MaxLength = 1
        Me.DirectPrintTextBox.Name = "DirectPrintTextBox"
        Me.DirectPrintTextBox.Size = New System.Drawing.Size(32, 22)
        Me.DirectPrintTextBox.TabIndex = 10
        '
        'ManualRefCheckBox
        '
        Me.ManualRefCheckBox.CheckState = Gizmox.WebGUI.Forms.CheckState.Unchecked
        Me.ManualRefCheckBox.DataBindings.Add(New Gizmox.WebGUI.Forms.Binding("CheckState", Me.PDBindingSource, "ManualRef", True, Gizmox.WebGUI.Forms.DataSourceUpdateMode.OnValidation))
        Me.ManualRefCheckBox.Location = New System.Drawing.Point(349, 170)
        Me.ManualRefCheckBox.Name = "ManualRefCheckBox"
        Me.ManualRefCheckBox.Size = New System.Drawing.Size(28, 19)
        Me.ManualRefCheckBox.TabIndex = 30
        Me.ManualRefCheckBox.Text = "_"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
